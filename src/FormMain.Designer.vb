<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.TextBox_DummyAVI = New System.Windows.Forms.TextBox()
        Me.Label_DummyAVI = New System.Windows.Forms.Label()
        Me.Button_DummyAVI = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label_ToDirectory = New System.Windows.Forms.Label()
        Me.TextBox_ToDirectory = New System.Windows.Forms.TextBox()
        Me.Button_ToDirectory = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Title = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Year = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button_Exit = New System.Windows.Forms.Button()
        Me.Button_Clear = New System.Windows.Forms.Button()
        Me.Label_ImportCSV = New System.Windows.Forms.Label()
        Me.TextBox_ImportCSV = New System.Windows.Forms.TextBox()
        Me.Button_ImportCSV = New System.Windows.Forms.Button()
        Me.CheckBox_ReplaceAll = New System.Windows.Forms.CheckBox()
        Me.Button_SaveList = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button_Create = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox_DummyAVI
        '
        Me.TextBox_DummyAVI.Location = New System.Drawing.Point(149, 10)
        Me.TextBox_DummyAVI.Name = "TextBox_DummyAVI"
        Me.TextBox_DummyAVI.Size = New System.Drawing.Size(342, 20)
        Me.TextBox_DummyAVI.TabIndex = 0
        '
        'Label_DummyAVI
        '
        Me.Label_DummyAVI.AutoSize = True
        Me.Label_DummyAVI.Location = New System.Drawing.Point(12, 13)
        Me.Label_DummyAVI.Name = "Label_DummyAVI"
        Me.Label_DummyAVI.Size = New System.Drawing.Size(108, 13)
        Me.Label_DummyAVI.TabIndex = 1
        Me.Label_DummyAVI.Text = "Insert DVD Video File"
        '
        'Button_DummyAVI
        '
        Me.Button_DummyAVI.Location = New System.Drawing.Point(497, 10)
        Me.Button_DummyAVI.Name = "Button_DummyAVI"
        Me.Button_DummyAVI.Size = New System.Drawing.Size(81, 20)
        Me.Button_DummyAVI.TabIndex = 2
        Me.Button_DummyAVI.Text = "Select File"
        Me.Button_DummyAVI.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "*.wmv"
        Me.OpenFileDialog1.FileName = "InsertDVD.wmv"
        Me.OpenFileDialog1.Filter = """WMV""|*.wmv|""AVI""|*.avi|""MPG""|*.mpg|""MOV""|*.mov|""MKV""|*.mkv|""ISO""|*.is" & _
            "o|""All Files""|*.*"
        '
        'Label_ToDirectory
        '
        Me.Label_ToDirectory.AutoSize = True
        Me.Label_ToDirectory.Location = New System.Drawing.Point(12, 37)
        Me.Label_ToDirectory.Name = "Label_ToDirectory"
        Me.Label_ToDirectory.Size = New System.Drawing.Size(92, 13)
        Me.Label_ToDirectory.TabIndex = 3
        Me.Label_ToDirectory.Text = "Destination Folder"
        '
        'TextBox_ToDirectory
        '
        Me.TextBox_ToDirectory.Location = New System.Drawing.Point(149, 37)
        Me.TextBox_ToDirectory.Name = "TextBox_ToDirectory"
        Me.TextBox_ToDirectory.Size = New System.Drawing.Size(342, 20)
        Me.TextBox_ToDirectory.TabIndex = 4
        '
        'Button_ToDirectory
        '
        Me.Button_ToDirectory.Location = New System.Drawing.Point(498, 37)
        Me.Button_ToDirectory.Name = "Button_ToDirectory"
        Me.Button_ToDirectory.Size = New System.Drawing.Size(80, 20)
        Me.Button_ToDirectory.TabIndex = 5
        Me.Button_ToDirectory.Text = "Select Folder"
        Me.Button_ToDirectory.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Title, Me.Year})
        Me.DataGridView1.Location = New System.Drawing.Point(4, 99)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(746, 309)
        Me.DataGridView1.TabIndex = 0
        '
        'Title
        '
        Me.Title.HeaderText = "Title"
        Me.Title.Name = "Title"
        Me.Title.Width = 600
        '
        'Year
        '
        Me.Year.HeaderText = "Year"
        Me.Year.Name = "Year"
        Me.Year.Width = 80
        '
        'Button_Exit
        '
        Me.Button_Exit.Location = New System.Drawing.Point(772, 37)
        Me.Button_Exit.Name = "Button_Exit"
        Me.Button_Exit.Size = New System.Drawing.Size(75, 23)
        Me.Button_Exit.TabIndex = 2
        Me.Button_Exit.Text = "Exit"
        Me.Button_Exit.UseVisualStyleBackColor = True
        '
        'Button_Clear
        '
        Me.Button_Clear.Location = New System.Drawing.Point(691, 8)
        Me.Button_Clear.Name = "Button_Clear"
        Me.Button_Clear.Size = New System.Drawing.Size(75, 22)
        Me.Button_Clear.TabIndex = 6
        Me.Button_Clear.Text = "Clear List"
        Me.Button_Clear.UseVisualStyleBackColor = True
        '
        'Label_ImportCSV
        '
        Me.Label_ImportCSV.AutoSize = True
        Me.Label_ImportCSV.Location = New System.Drawing.Point(15, 66)
        Me.Label_ImportCSV.Name = "Label_ImportCSV"
        Me.Label_ImportCSV.Size = New System.Drawing.Size(79, 13)
        Me.Label_ImportCSV.TabIndex = 7
        Me.Label_ImportCSV.Text = "Import CSV File"
        '
        'TextBox_ImportCSV
        '
        Me.TextBox_ImportCSV.Location = New System.Drawing.Point(149, 64)
        Me.TextBox_ImportCSV.Name = "TextBox_ImportCSV"
        Me.TextBox_ImportCSV.Size = New System.Drawing.Size(342, 20)
        Me.TextBox_ImportCSV.TabIndex = 8
        '
        'Button_ImportCSV
        '
        Me.Button_ImportCSV.Location = New System.Drawing.Point(497, 64)
        Me.Button_ImportCSV.Name = "Button_ImportCSV"
        Me.Button_ImportCSV.Size = New System.Drawing.Size(80, 20)
        Me.Button_ImportCSV.TabIndex = 9
        Me.Button_ImportCSV.Text = "Select File"
        Me.Button_ImportCSV.UseVisualStyleBackColor = True
        '
        'CheckBox_ReplaceAll
        '
        Me.CheckBox_ReplaceAll.AutoSize = True
        Me.CheckBox_ReplaceAll.Location = New System.Drawing.Point(691, 68)
        Me.CheckBox_ReplaceAll.Name = "CheckBox_ReplaceAll"
        Me.CheckBox_ReplaceAll.Size = New System.Drawing.Size(105, 17)
        Me.CheckBox_ReplaceAll.TabIndex = 10
        Me.CheckBox_ReplaceAll.Text = "Replace Existing"
        Me.CheckBox_ReplaceAll.UseVisualStyleBackColor = True
        '
        'Button_SaveList
        '
        Me.Button_SaveList.Location = New System.Drawing.Point(691, 37)
        Me.Button_SaveList.Name = "Button_SaveList"
        Me.Button_SaveList.Size = New System.Drawing.Size(75, 22)
        Me.Button_SaveList.TabIndex = 14
        Me.Button_SaveList.Text = "Save List"
        Me.Button_SaveList.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.CSVFile_icon
        Me.PictureBox3.InitialImage = My.Resources.Resources.CSVFile_icon
        Me.PictureBox3.Location = New System.Drawing.Point(126, 64)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox3.TabIndex = 13
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.Folder_Open_icon
        Me.PictureBox2.Location = New System.Drawing.Point(126, 38)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Play_icon
        Me.PictureBox1.InitialImage = My.Resources.Resources.Play_icon
        Me.PictureBox1.Location = New System.Drawing.Point(126, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 20)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Button_Create
        '
        Me.Button_Create.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Create.ForeColor = System.Drawing.Color.White
        Me.Button_Create.Image = My.Resources.Resources.dvdripButton
        Me.Button_Create.Location = New System.Drawing.Point(591, 8)
        Me.Button_Create.Name = "Button_Create"
        Me.Button_Create.Size = New System.Drawing.Size(94, 85)
        Me.Button_Create.TabIndex = 1
        Me.Button_Create.Text = "Create Video Files"
        Me.Button_Create.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 177)
        Me.Controls.Add(Me.Button_SaveList)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.CheckBox_ReplaceAll)
        Me.Controls.Add(Me.Button_ImportCSV)
        Me.Controls.Add(Me.TextBox_ImportCSV)
        Me.Controls.Add(Me.Label_ImportCSV)
        Me.Controls.Add(Me.Button_Clear)
        Me.Controls.Add(Me.Button_Exit)
        Me.Controls.Add(Me.Button_Create)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button_ToDirectory)
        Me.Controls.Add(Me.TextBox_ToDirectory)
        Me.Controls.Add(Me.Label_ToDirectory)
        Me.Controls.Add(Me.Button_DummyAVI)
        Me.Controls.Add(Me.Label_DummyAVI)
        Me.Controls.Add(Me.TextBox_DummyAVI)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(875, 215)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MediaPortal - Insert DVD - Creating Dummy Video Files of your DVDs/BluRays"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_DummyAVI As System.Windows.Forms.TextBox
    Friend WithEvents Label_DummyAVI As System.Windows.Forms.Label
    Friend WithEvents Button_DummyAVI As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label_ToDirectory As System.Windows.Forms.Label
    Friend WithEvents TextBox_ToDirectory As System.Windows.Forms.TextBox
    Friend WithEvents Button_ToDirectory As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Title As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Year As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button_Create As System.Windows.Forms.Button
    Friend WithEvents Button_Exit As System.Windows.Forms.Button
    Friend WithEvents Button_Clear As System.Windows.Forms.Button
    Friend WithEvents Label_ImportCSV As System.Windows.Forms.Label
    Friend WithEvents TextBox_ImportCSV As System.Windows.Forms.TextBox
    Friend WithEvents Button_ImportCSV As System.Windows.Forms.Button
    Friend WithEvents CheckBox_ReplaceAll As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_SaveList As System.Windows.Forms.Button

End Class
