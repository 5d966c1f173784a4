Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports Xunit

' Each test builds FormMain and shows it as the program does, then drives it through its
' controls. Message boxes and file dialogs are closed from here, and their captions returned.
Public Class FormMainTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own form and
    ''' its own temporary folder.
    ''' </summary>
    Private ReadOnly form As New FormMain
    Private ReadOnly work As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly dest As String = Path.Combine(work, "dest")
    Private ReadOnly template As String = Path.Combine(work, "InsertDVD.avi")

    ''' <summary>
    ''' CreateDirectory also creates the work folder above dest. The template's text is "template",
    ''' so later asserts can tell a copied file from an older file with other text.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dest)
        File.WriteAllText(template, "template")
        form.Show()
    End Sub

    ''' <summary>
    ''' The form is disposed before the folder is deleted. The folder is deleted recursively, so
    ''' anything written under work goes with it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(work, True)
    End Sub

    ''' <summary>
    ''' Run starts a 50 ms timer, runs the action, and returns the captions of every form other than
    ''' the main form that was open at a tick, closing each one. The timer's Tick only fires while
    ''' messages are pumped, as a modal loop does inside the action. If the action opens no window,
    ''' no tick runs and the list comes back empty.
    ''' </summary>
    Private Function Run(action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub()
                                        ' The open forms are copied to a list first because Close
                                        ' changes Application.OpenForms while the loop is still
                                        ' walking it.
                                        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                            If dialog IsNot form Then captions.Add(dialog.Text) : dialog.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
        Return captions
    End Function

    ' The user picks a file in the dialog that the button opened.
    Private Function ChooseFile(button As Button, fileName As String) As List(Of String)
        ' The first run clicks the button and closes the dialog it opens, and its captions are
        ' discarded. Then FileName is set, and FileDialog's non-public OnFileOk is called through
        ' reflection to raise FileOk as if the user had confirmed. Only captions shown while that
        ' handler runs are returned.
        Run(AddressOf button.PerformClick)
        form.OpenFileDialog1.FileName = fileName
        Return Run(Sub() GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(form.OpenFileDialog1, {New CancelEventArgs}))
    End Function

    ''' <summary>
    ''' The grid's new-row placeholder is skipped. A Nothing cell concatenates as an empty string,
    ''' so a row with no year reads as "Ran|".
    ''' </summary>
    Private Function GridRows() As String()
        Return form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).
            Select(Function(r) CStr(r.Cells(0).Value & "|" & r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Every call writes to the same list.csv, so a second call replaces the first file.
    ''' </summary>
    Private Function WriteCsv(ParamArray lines() As String) As String
        Dim csv As String = Path.Combine(work, "list.csv")
        File.WriteAllLines(csv, lines)
        Return csv
    End Function

    ''' <summary>
    ''' "AC/DC Live" is expected as "AC DC Live (1991).avi" with the slash turned into a space. "Up"
    ''' with year "123" gets no year in its name. The row with no title produces no file and is not
    ''' saved.
    ''' </summary>
    <Fact>
    Public Sub CreateCopiesTheTemplateOncePerTitledRowThenSavesAndClears()
        form.TextBox_DummyAVI.Text = template
        form.TextBox_ToDirectory.Text = dest
        form.DataGridView1.Rows.Add("AC/DC Live", "1991")
        form.DataGridView1.Rows.Add("Up", "123")
        form.DataGridView1.Rows.Add(Nothing, "2000")

        Dim captions = Run(AddressOf form.Button_Create.PerformClick)

        Assert.Equal({"AC DC Live (1991).avi", "Up.avi"},
                     Directory.GetFiles(dest).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        Assert.Equal("template", File.ReadAllText(Path.Combine(dest, "Up.avi")))
        Assert.Equal({"Insert DVD Videos Created/Replaced", "DVD List Saved"}, captions)
        Assert.Equal({"Title, Year Released", """AC/DC Live"",""1991""", """Up"",""123"""},
                     File.ReadAllLines(form.TextBox_ImportCSV.Text))
        Assert.Empty(GridRows())
    End Sub

    ''' <summary>
    ''' Each missing-input combination shows exactly one message. The grid is left as it was,
    ''' whereas a successful Create clears it.
    ''' </summary>
    <Fact>
    Public Sub CreateWithoutTemplateOrFolderSaysSoAndCopiesNothing()
        form.DataGridView1.Rows.Add("Heat", "1995")
        Dim cases = {({"", ""}, "No Video File or Destination Folder Selected"),
                     ({"", dest}, "No Video File Selected"),
                     ({template, ""}, "No Destination Folder Selected")}
        For Each c In cases
            form.TextBox_DummyAVI.Text = c.Item1(0)
            form.TextBox_ToDirectory.Text = c.Item1(1)
            Assert.Equal({c.Item2}, Run(AddressOf form.Button_Create.PerformClick))
        Next
        Assert.Empty(Directory.GetFiles(dest))
        Assert.Equal({"Heat|1995"}, GridRows())
    End Sub

    <Fact>
    Public Sub ReplaceExistingDecidesWhetherAnExistingFileIsOverwritten()
        Dim existing As String = Path.Combine(dest, "Heat (1995).avi")
        File.WriteAllText(existing, "old")
        form.TextBox_DummyAVI.Text = template
        form.TextBox_ToDirectory.Text = dest

        form.DataGridView1.Rows.Add("Heat", "1995")
        ' With the replace box unchecked, the existing file keeps its "old" text.
        Run(AddressOf form.Button_Create.PerformClick)
        Assert.Equal("old", File.ReadAllText(existing))

        ' Checking the box shows a warning by itself. The row is added again because the
        ' successful Create above emptied the grid.
        Assert.Equal({"Warning : Overwrite Existing Video Files?"}, Run(Sub() form.CheckBox_ReplaceAll.Checked = True))
        form.DataGridView1.Rows.Add("Heat", "1995")
        Run(AddressOf form.Button_Create.PerformClick)
        Assert.Equal("template", File.ReadAllText(existing))
    End Sub

    <Fact>
    Public Sub ImportCsvTakesTheTitleAndYearColumnsBelowTheHeader()
        Dim csv As String = WriteCsv("Id,Movie Title,Year", "1,Heat,1995", ",Ghost,1990", "2,""Alien, The"",1979",
                                     "3,Ran", "4", "5,12"" Ball,2000", "6,Up,2009")

        ' Of the seven data lines, only the one with a bare quote inside an unquoted field raises
        ' a message. The ",Ghost,1990" and "4" lines are dropped without one. "Ran" has no year
        ' and still comes through with an empty year.
        Assert.Equal({"Line Not Imported"}, ChooseFile(form.Button_ImportCSV, csv))

        Assert.Equal({"Heat|1995", "Alien, The|1979", "Ran|", "Up|2009"}, GridRows())
        Assert.Equal("", form.TextBox_ImportCSV.Text)
    End Sub

    <Fact>
    Public Sub DecodeCsvSplitsQuotedAndEmptyFieldsAndRejectsBareQuotes()
        Assert.Equal({"100001", "Shirt, large", "9.99"}, FormMain.DecodeCSV("100001,""Shirt, large"",9.99"))
        ' A space before the opening quote is allowed, and a doubled quote inside a quoted field
        ' becomes one quote.
        Assert.Equal({"100002", "12"" Ball", "14.88"}, FormMain.DecodeCSV("100002, ""12"""" Ball"",14.88"))
        Assert.Equal({"a", "", "b"}, FormMain.DecodeCSV("a,,b"))
        Assert.Throws(Of ApplicationException)(Function() FormMain.DecodeCSV("12"" Ball,14.88"))
    End Sub

    <Fact>
    Public Sub WithoutATitleHeaderTheFirstLongestFieldAndAFourDigitYearAreUsed()
        ' With a header that has no title field, only "Ran,1985" is expected to reach the grid.
        Dim csv As String = WriteCsv(",", "Heat,1995", "Ran,1985")

        ChooseFile(form.Button_ImportCSV, csv)

        Assert.Equal({"Ran|1985"}, GridRows())
    End Sub

    <Fact>
    Public Sub SaveListWritesACsvBesideTheProgramThatImportsBack()
        form.DataGridView1.Rows.Add("Heat", "1995")
        form.DataGridView1.Rows.Add("Alien, The", "1979")
        form.DataGridView1.Rows.Add("12"" Ball", Nothing)

        ' Saving does not clear the grid, so the re-import below appends a second copy of all
        ' three rows.
        Assert.Equal({"DVD List Saved"}, Run(AddressOf form.Button_SaveList.PerformClick))

        Dim saved As String = form.TextBox_ImportCSV.Text
        ' The pattern expects a backslash separator and 14 digits after "DVDList_". The file sits
        ' beside the program's assembly, outside the work folder, so it is deleted by hand at the
        ' end.
        Dim name As Match = Regex.Match(saved, "^(.*)\\DVDList_\d{14}\.csv$")
        Assert.Equal(Path.GetDirectoryName(GetType(FormMain).Assembly.Location), name.Groups(1).Value)
        ' Every field is quoted, an inner quote is doubled, and a Nothing year becomes an empty
        ' quoted field.
        Assert.Equal({"Title, Year Released", """Heat"",""1995""", """Alien, The"",""1979""", """12"""" Ball"","""""}, File.ReadAllLines(saved))
        ChooseFile(form.Button_ImportCSV, saved)
        Assert.Equal({"Heat|1995", "Alien, The|1979", "12"" Ball|", "Heat|1995", "Alien, The|1979", "12"" Ball|"}, GridRows())
        File.Delete(saved)
    End Sub

    <Fact>
    Public Sub ClearListEmptiesTheGrid()
        form.DataGridView1.Rows.Add("Heat", "1995")
        form.Button_Clear.PerformClick()
        Assert.Empty(GridRows())
    End Sub

    <Fact>
    Public Sub ChoosingTheTemplateFillsItsBoxAndImportsNothing()
        ' ChooseFile drives OpenFileDialog1 for both buttons. After Button_DummyAVI opens it,
        ' confirming a file only fills the template box and adds nothing to the grid.
        ChooseFile(form.Button_DummyAVI, template)
        Assert.Equal(template, form.TextBox_DummyAVI.Text)
        Assert.Empty(GridRows())
    End Sub
End Class
