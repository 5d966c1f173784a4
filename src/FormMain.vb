' Turns a list of disc titles into placeholder video files: every title in the grid gets its own
' copy of one dummy video, named "Title (Year)" plus the dummy's extension, in a chosen folder.
' Titles are typed into DataGridView1 or read from a CSV file. ImportList splits each line with
' DecodeCSV and uses GetHeaderColumns to find the title and year columns. One OpenFileDialog1
' serves both file pickers, and the DefaultExt set by the button that opened it decides, in the
' FileOk handler, whether the chosen path is imported as CSV or kept as the dummy video.
' Button_Create_Click copies the files, then calls Save_File to write the grid to a timestamped
' CSV and clears the grid.
Imports System.Text.RegularExpressions
Imports System.IO

Public Class FormMain

    ''' <summary>
    ''' Every field, quoted or not, is captured into the one named group "value", so its Captures
    ''' list the fields left to right. Empty fields still give a capture: "a,,b" gives three fields,
    ''' the middle one empty, and an empty line gives one empty field.
    ''' </summary>
    Public Shared Function DecodeCSV(ByVal strLine As String) As String()
        ' Rules:
        '
        ' 1. Quote any commas appearing inside a string with double-quotes.
        ' 2. Quote any quotes appearing inside a string with double-quotes.
        ' 3. If you need to quote , escape any double-quotes appearing inside the string with another doub-quote
        '
        ' Examples:
        '
        ' 100001,"Shirt, large",9.99
        '   Field 1: 100001
        '   Field 2: Shirt, large
        '   Field 3: 9.99         
        '
        ' 100002,"12"" Ball",14.88
        '   Field 1:  100002
        '   Field 2:  12" Ball
        '   Field 3;  14.88
        '
        ' See the following site for more information about the CSV format:        
        ' http://en.wikipedia.org/wiki/Comma-separated_values
        '
        Dim str As String = "^"
        ' First field: either a quoted run of doubled quotes or of any character but a quote, form
        ' feed or carriage return, captured without its outer quotes, or an unquoted run with no
        ' comma, quote, form feed or carriage return.
        str &= "(?:""(?<value>(?:""""|[^""\f\r])*)""|(?<value>[^,\f\r""]*))"
        ' Each later field follows a comma, and only a quoted field may have spaces or tabs before
        ' its opening quote. An unquoted field keeps any leading space, so " Year Released" comes
        ' back with its space.
        str &= "(?:,(?:[ \t]*""(?<value>(?:""""|[^""\f\r])*)""|(?<value>[^,\f\r""]*)))*"
        str &= "$"

        ' The ^ and $ anchors make the whole line match or nothing does, so one bad field rejects
        ' the line.
        Dim oMatch As Match = Regex.Match(strLine, str)
        If oMatch.Success Then
            Dim nGroup As Group = oMatch.Groups("value")
            Dim numCaptures As Integer = nGroup.Captures.Count
            ' A successful match always has at least one capture, because the unquoted alternative
            ' can match an empty string, so the array is never sized below one.
            Dim strRetVal(numCaptures - 1) As String
            For i As Integer = 0 To numCaptures - 1
                strRetVal(i) = nGroup.Captures(i).Value
                ' remove escape chars out of quoted strings
                strRetVal(i) = strRetVal(i).Replace("""""", """")
            Next
            Return strRetVal
        Else
            ' An unquoted field holding a quote, such as 12" Ball without the surrounding quotes,
            ' fails the match. ImportList shows this message, skips the line and imports the
            ' lines after it.
            Throw New ApplicationException("Bad CSV line: " & strLine)
        End If

    End Function


    Private Sub Button_ToDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ToDirectory.Click
        ' *******************************************************************************
        '
        ' Run Folder Dialog to Select Directory
        '
        ' *******************************************************************************
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox_ToDirectory.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Setting DefaultExt to anything but "CSV" makes the FileOk handler put the chosen path into
    ''' TextBox_DummyAVI.
    ''' </summary>
    Private Sub Button_DummyAVI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DummyAVI.Click
        ' *******************************************************************************
        '
        ' Set the filter for the dialog file selection window
        ' Load the dialog file selection window
        '
        ' *******************************************************************************
        OpenFileDialog1.Filter = "WMV|*.wmv|AVI|*.avi|MPG|*.mpg|MOV|*.mov|MKV|*.mkv|ISO|*.iso|All Files|*.*"
        OpenFileDialog1.FileName = "InsertDVD.WMV"
        OpenFileDialog1.DefaultExt = "WMV"
        OpenFileDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' The three ByRef values hold ImportList's state from one line to the next. TitleColumn must
    ''' start at -1 for the fallback below to run. For each field, a lowercased match on "title"
    ''' sets TitleColumn, and the last such field wins. Otherwise a field containing "year", or one
    ''' of exactly four numeric characters, sets YearColumn. Example: the data line
    ''' Alien,1979,Sci-Fi has no "title", so YearColumn becomes 1 and the longest field, "sci-fi" at
    ''' index 2, becomes the title.
    ''' </summary>
    Private Sub GetHeaderColumns(ByRef arLineContent() As String,
                                 ByRef TitleColumn As Integer, ByRef YearColumn As Integer, ByRef FoundHeaderRow As Boolean)
        ' *******************************************************************************
        '
        ' Extract the column header values from the first line in the CSV file.
        '
        ' First line assumes it is the HEADER records for the Spreadsheet results
        '
        ' Try to find a Title field, and then a 4 digit yeary Year field
        '
        ' Search for the first Non Blank field in the LINE and set it as the TITLE
        ' in case no header record could be found...
        '
        ' *******************************************************************************
        If Not FoundHeaderRow Then

            ' This only runs until a header is found. Once FoundHeaderRow is True, later lines
            ' leave TitleColumn and YearColumn as they are.
            Dim ColumnIndex As Integer = 0
            Dim lenTitle As Integer = 0
            Dim TitleHold As Integer = 0

            For Each strColname As String In arLineContent
                strColname = LCase(strColname)
                ' The strict < keeps the first of several fields of equal greatest length as the
                ' fallback title column.
                If lenTitle < Len(strColname) Then
                    lenTitle = Len(strColname)
                    TitleHold = ColumnIndex
                End If
                If InStr(strColname, "title") Then
                    TitleColumn = ColumnIndex
                ElseIf InStr(strColname, "year") Then
                    YearColumn = ColumnIndex
                ElseIf (IsNumeric(strColname) And Len(strColname) = 4) Then
                    YearColumn = ColumnIndex
                End If
                ColumnIndex += 1
            Next
            If TitleColumn = -1 Then
                ' A line whose fields are all empty leaves FoundHeaderRow False, so the next line
                ' is tried as the header.
                If lenTitle > 0 Then
                    TitleColumn = TitleHold
                    FoundHeaderRow = True
                End If
            Else
                FoundHeaderRow = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the whole file named in TextBox_ImportCSV and adds rows to the grid after any rows
    ''' already there.
    ''' </summary>
    Private Sub ImportList()

        If Len(TextBox_ImportCSV.Text) > 0 Then
            Dim strFilename As String = TextBox_ImportCSV.Text
            Dim arLines() As String = System.IO.File.ReadAllLines(strFilename)
            Dim arLine() As String
            ' Each added row is written at index x. Starting at RowCount - 1 matches the row
            ' Rows.Add creates when the grid keeps its trailing new-row placeholder, because Add
            ' inserts ahead of that placeholder.
            Dim x As Integer = DataGridView1.RowCount - 1
            Dim TitleColumn As Integer = -1
            Dim YearColumn As Integer = -1
            Dim FoundHeader As Boolean = False
            Dim PreviousHeader As Boolean = False
            For z As Integer = 0 To arLines.Length - 1
                Try
                    arLine = DecodeCSV(arLines(z))
                Catch ex As ApplicationException
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Line Not Imported")
                    Continue For
                End Try
                ' Comparing FoundHeader before and after the call lets through only lines that
                ' follow the one that first set it. With "Title, Year Released" then "Alien,
                ' 1979", the first line flips FoundHeader from False to True and is not added, and
                ' the second is added. A line picked by the longest-field fallback is consumed as
                ' the header in the same way.
                PreviousHeader = FoundHeader
                GetHeaderColumns(arLine, TitleColumn, YearColumn, FoundHeader)
                If FoundHeader And (PreviousHeader = FoundHeader) Then
                    With DataGridView1
                        ' Lines whose first field is empty or exactly "title" are skipped,
                        ' whichever column holds the title, and so are lines too short to hold it.
                        If Len(arLine(0)) > 0 And
                            LCase(arLine(0)) <> "title" And TitleColumn < arLine.Length Then
                            .Rows.Add(1)
                            .Rows(x).Cells(0).Value = arLine(TitleColumn)
                            ' YearColumn stays -1 when no year column was found, and then the year
                            ' cell is left empty.
                            If YearColumn >= 0 And YearColumn < arLine.Length Then
                                .Rows(x).Cells(1).Value = arLine(YearColumn)
                            End If
                            x += 1
                        End If
                    End With
                End If
            Next
            ' Clearing the path leaves PictureBox3 with nothing to open until Save_File sets it
            ' again.
            TextBox_ImportCSV.Text = Nothing
        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' *******************************************************************************
        '
        ' After file has been selected store it in the matching file textbox
        '
        ' *******************************************************************************
        If OpenFileDialog1.DefaultExt = "CSV" Then
            TextBox_ImportCSV.Text = OpenFileDialog1.FileName
            ImportList()
        Else
            TextBox_DummyAVI.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub Button_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Exit.Click
        ' *******************************************************************************
        '
        ' End Application
        '
        ' *******************************************************************************
        End
    End Sub

    ''' <summary>
    ''' Each character that Path.GetInvalidFileNameChars reports is replaced by one space, so
    ''' "Alien: Resurrection" becomes "Alien  Resurrection" with two spaces. The argument itself is
    ''' left unchanged.
    ''' </summary>
    Private Function CleanTextforFilename(ByRef CleanFrom As String) As String
        Dim InvalidChars() As Char = System.IO.Path.GetInvalidFileNameChars
        Dim CleanedText As String = CleanFrom
        For Each InvalidChar As Char In InvalidChars
            CleanedText = Replace(CleanedText, InvalidChar, Space(1))
        Next InvalidChar
        Return CleanedText
    End Function

    Private Sub Button_Create_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Create.Click
        ' *******************************************************************************
        '
        ' Create the Insert DVD video files
        '
        ' *******************************************************************************
        If Len(TextBox_DummyAVI.Text) = 0 Or Len(TextBox_ToDirectory.Text) = 0 Then
            ' Both paths are required, and the message names whichever of them is missing.
            If Len(TextBox_DummyAVI.Text) = 0 And Len(TextBox_ToDirectory.Text) = 0 Then
                MsgBox("Please Select the Dummy Insert DVD Video File, and the Destination Video Folder", MsgBoxStyle.Information, "No Video File or Destination Folder Selected")
                Exit Sub
            ElseIf Len(TextBox_DummyAVI.Text) = 0 Then
                MsgBox("Please Select the Dummy Insert DVD Video File", MsgBoxStyle.Information, "No Video File Selected")
                Exit Sub
            ElseIf Len(TextBox_ToDirectory.Text) = 0 Then
                MsgBox("Please Select the Destination Video Folder", MsgBoxStyle.Information, "No Destination Folder Selected")
                Exit Sub
            End If
        Else

            Dim SuccessFileCount As Integer = 0
            Dim SuccessFileReplacedCount As Integer = 0
            Dim FileExistCount As Integer = 0
            Dim ReturnMessage As String = Nothing
            Dim TargetFilename As String = Nothing
            Dim PeriodPos As Integer
            For zz As Integer = 0 To DataGridView1.RowCount - 1

                ' Len of an empty cell's Nothing value is 0, so rows without a title, including a
                ' new-row placeholder, produce no file.
                If Len(DataGridView1.Rows(zz).Cells(0).Value) > 0 Then
                    ' The year is added only when it has four or more characters: "1979" gives
                    ' "Alien (1979)", "79" gives "Alien". The year does not pass through
                    ' CleanTextforFilename.
                    If Len(DataGridView1.Rows(zz).Cells(1).Value) > 3 Then
                        TargetFilename = String.Format("{0} ({1})", CleanTextforFilename(DataGridView1.Rows(zz).Cells(0).Value), DataGridView1.Rows(zz).Cells(1).Value)
                    Else
                        TargetFilename = CleanTextforFilename(DataGridView1.Rows(zz).Cells(0).Value)
                    End If

                    ' The extension comes from the last period in the dummy file's path and
                    ' includes the period, so "D:\Media\InsertDVD.wmv" gives ".wmv". ".wmv" is
                    ' used when the path has no period.
                    PeriodPos = InStrRev(TextBox_DummyAVI.Text, ".")
                    If PeriodPos > 0 Then
                        TargetFilename &= Mid(TextBox_DummyAVI.Text, PeriodPos)
                    Else
                        TargetFilename &= ".wmv"
                    End If
                    ' The folder is joined with exactly one backslash, whether or not the folder
                    ' text ends in one.
                    If Mid(TextBox_ToDirectory.Text, Len(TextBox_ToDirectory.Text), 1) = "\" Then
                        TargetFilename = Trim(TextBox_ToDirectory.Text) & TargetFilename
                    Else
                        TargetFilename = String.Format("{0}\{1}", Trim(TextBox_ToDirectory.Text), TargetFilename)
                    End If
                    ' A missing target is copied without overwrite. An existing one is overwritten
                    ' only when Replace All is ticked, and otherwise it is only counted.
                    If Not System.IO.File.Exists(TargetFilename) Then
                        System.IO.File.Copy(TextBox_DummyAVI.Text, TargetFilename, False)
                        SuccessFileCount += 1
                    Else
                        If CheckBox_ReplaceAll.Checked = True Then
                            System.IO.File.Copy(TextBox_DummyAVI.Text, TargetFilename, True)
                            SuccessFileReplacedCount += 1
                        Else
                            FileExistCount += 1
                        End If
                    End If

                End If
            Next zz

            ' The summary joins only the non-zero counts, one per line. When nothing was created
            ' or replaced it suggests the Replace option instead of naming the folder.
            ReturnMessage = Nothing
            If SuccessFileCount > 0 Then
                ReturnMessage = SuccessFileCount & " Video Files created"
            End If
            If SuccessFileReplacedCount > 0 Then
                If Not ReturnMessage = Nothing Then
                    ReturnMessage += vbNewLine
                End If
                ReturnMessage = String.Format("{0}{1} Video Files replaced", ReturnMessage, SuccessFileReplacedCount)
            End If
            If FileExistCount > 0 Then
                If Not ReturnMessage = Nothing Then
                    ReturnMessage += vbNewLine
                End If
                ReturnMessage = String.Format("{0}{1} Video Files already exist", ReturnMessage, FileExistCount)
            End If
            If Not ReturnMessage = Nothing Then
                If SuccessFileReplacedCount > 0 Or SuccessFileCount > 0 Then
                    ReturnMessage += String.Format("{0}{0}In the Directory :{0}{1}", vbNewLine, TextBox_ToDirectory.Text)
                Else
                    ReturnMessage += vbNewLine + vbNewLine + "Try selecting the Replace Option"
                End If
                MsgBox(ReturnMessage, MsgBoxStyle.Information, "Insert DVD Videos Created/Replaced")
            Else
                ReturnMessage = "DVD/BluRays Entered/Imported."
                MsgBox(ReturnMessage, MsgBoxStyle.Exclamation, "No Videos Created")
            End If
            ' The grid is saved before it is cleared, so the list used for this run stays on disk.
            ' This happens even when no file was copied.
            Save_File()
            DataGridView1.Rows.Clear()
        End If
    End Sub

    ''' <summary>
    ''' TextBox_DummyAVI is filled only when it is still empty: the loop looks for InsertDVD.wmv in
    ''' the executable's folder and then in each parent folder. For C:\Apps\Tool\app.exe it checks
    ''' C:\Apps\Tool\, then C:\Apps\, then C:\. Once it reaches "C:", which has no backslash, the
    ''' loop ends and the box stays empty.
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the form Heading to display the Software Name and Build Version trapping the Version number
        Me.Text = String.Format("MediaPortal - Insert DVD - Creating Dummy Video Files of your DVDs/BluRays ({0})", Application.ProductVersion)
        ' default file selection dialogue to dummy avi if loading form first time
        If Len(TextBox_DummyAVI.Text) = 0 Then
            ' As default strip the Assembly File name to allow for InsertDVD.WMV existing in most directories
            Dim psfile As String = Application.ExecutablePath
            Dim psfileFoundReverse As Integer = InStrRev(psfile, "\")
            While psfileFoundReverse > 0
                If psfileFoundReverse > 0 Then
                    psfile = Mid(psfile, 1, psfileFoundReverse)
                End If
                Dim FullDefaultPSFile As String
                If Mid(psfile, Len(psfile), 1) = "\" Then
                    FullDefaultPSFile = Trim(psfile) & "InsertDVD.wmv"
                Else
                    FullDefaultPSFile = Trim(psfile) & "\InsertDVD.wmv"
                End If
                If File.Exists(FullDefaultPSFile) Then
                    TextBox_DummyAVI.Text = FullDefaultPSFile
                    psfileFoundReverse = 0
                Else
                    ' Dropping the trailing backslash makes the next InStrRev find the separator
                    ' before the current folder name, which moves the search up one level.
                    psfile = Mid(psfile, 1, Len(psfile) - 1)
                    psfileFoundReverse = InStrRev(psfile, "\")
                End If
            End While
        End If
        ' The default destination is "My Videos" under the user's Documents folder. When that
        ' folder does not exist, C:\Videos is used and created if missing.
        If Len(TextBox_ToDirectory.Text) = 0 Then
            ' Set up the default work directories
            TextBox_ToDirectory.Text = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            If Mid(TextBox_ToDirectory.Text, Len(TextBox_ToDirectory.Text), 1) = "\" Then
                ' Assume the My Videos directory exists..
                TextBox_ToDirectory.Text = TextBox_ToDirectory.Text & "My Videos"
            Else
                ' Assume the My Videos directory exists..
                TextBox_ToDirectory.Text = TextBox_ToDirectory.Text & "\My Videos"
            End If

            If Not System.IO.Directory.Exists(TextBox_ToDirectory.Text) Then
                TextBox_ToDirectory.Text = "C:\Videos"
                If Not System.IO.Directory.Exists(TextBox_ToDirectory.Text) Then
                    System.IO.Directory.CreateDirectory(TextBox_ToDirectory.Text)
                End If
            End If
        End If

        ' Placing the form near the top of the screen and making it 200 pixels shorter than the
        ' working area raises Resize, which then sizes the grid.
        Me.Top = 5
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height - 200

        DataGridView1.Focus()
    End Sub

    Private Sub Button_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Clear.Click
        DataGridView1.Rows.Clear()
    End Sub

    Private Sub FormMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The grid keeps its left margin on the right as well, plus 20 pixels for the window
        ' frame, and leaves 45 pixels below it.
        DataGridView1.Width = Me.Width - (DataGridView1.Left * 2 + 20)
        DataGridView1.Height = Me.Height - (DataGridView1.Top + 45)
    End Sub

    ''' <summary>
    ''' DefaultExt "CSV" is what sends the picked file to ImportList in the FileOk handler.
    ''' </summary>
    Private Sub Button_ImportCSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ImportCSV.Click
        OpenFileDialog1.Filter = "CSV|*.CSV|All Files|*.*"
        OpenFileDialog1.FileName = "DVDList.csv"
        OpenFileDialog1.DefaultExt = "CSV"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub CheckBox_ReplaceAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_ReplaceAll.CheckedChanged
        ' *******************************************************************************
        '
        ' Display an alert message when selecting this check box option
        ' as it will overwrite existing files.
        '
        ' *******************************************************************************
        If CheckBox_ReplaceAll.Checked = True Then
            MsgBox("Be Careful with this Option as you could be replacing an Actual Video File", MsgBoxStyle.Exclamation, "Warning : Overwrite Existing Video Files?")
        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If Len(TextBox_ImportCSV.Text) > 0 Then
            ' Process.Start opens the saved or imported CSV with the program the shell associates
            ' with it.
            Process.Start(TextBox_ImportCSV.Text)
        End If
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If Len(TextBox_ToDirectory.Text) > 0 Then
            ' Opens the destination folder in the shell's file browser.
            Process.Start(TextBox_ToDirectory.Text)
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If Len(TextBox_DummyAVI.Text) > 0 Then
            Process.Start(TextBox_DummyAVI.Text)
        End If
    End Sub

    ''' <summary>
    ''' Writes to the application's own folder, using the time to the second in the name. Two saves
    ''' within the same second write to the same name, and because the writer opens without append
    ''' the second save replaces the first.
    ''' </summary>
    Private Sub Save_File()
        ' HH is the 24-hour hour, so a save at 14:05:07 gives 140507 for the time part.
        Dim strCSVFilename As String = "DVDList_" & Format(Now(), "yyyyMMddHHmmss")
        Dim totalDVDTitlesWritten As Integer = 0
        ' Here the path is always joined with one backslash, with no check for a trailing one as
        ' Button_Create_Click makes.
        Dim DVDTitleFilename As String = String.Format("{0}\{1}", My.Application.Info.DirectoryPath, strCSVFilename) & ".csv"
        Dim oWriter As System.IO.StreamWriter
        oWriter = My.Computer.FileSystem.OpenTextFileWriter(DVDTitleFilename, False)
        ' Pointing TextBox_ImportCSV at the new file lets PictureBox3 open it.
        TextBox_ImportCSV.Text = DVDTitleFilename
        ' Write Column Titles
        oWriter.WriteLine("Title, Year Released")

        For eachRow As Integer = 0 To DataGridView1.RowCount - 1

            If Len(DataGridView1.Rows(eachRow).Cells(0).Value) > 0 Then
                ' Both fields are wrapped in quotes and their quotes doubled, so titles with commas
                ' or quotes read back through DecodeCSV as a single field.
                oWriter.WriteLine(String.Format("{0}{1}{0},{0}{2}{0}",
                                                Chr(34),
                                                Replace(DataGridView1.Rows(eachRow).Cells(0).Value, Chr(34), Chr(34) & Chr(34)),
                                                Replace(DataGridView1.Rows(eachRow).Cells(1).Value, Chr(34), Chr(34) & Chr(34))))
                ' Only rows with a title are counted. The header line is written even when the
                ' count stays 0, and then no message is shown.
                totalDVDTitlesWritten += 1
            End If
        Next

        oWriter.Close()
        If totalDVDTitlesWritten > 0 Then
            ' Reads the finished file back and echoes it to the console, which is useful when the
            ' program runs with a console attached.
            Console.WriteLine(My.Computer.FileSystem.ReadAllText(DVDTitleFilename))
            MsgBox(String.Format("{0} DVD Titles Saved to the File :{1}{2}", totalDVDTitlesWritten, vbNewLine, DVDTitleFilename), MsgBoxStyle.OkOnly, "DVD List Saved")
        End If

    End Sub

    Private Sub Button_SaveList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SaveList.Click
        ' Saving from the button leaves the grid as it is, unlike the save made after Create.
        Save_File()

    End Sub

End Class
