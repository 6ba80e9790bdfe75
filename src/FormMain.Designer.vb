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
        Me.components = New System.ComponentModel.Container()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TextBoxSourceFile = New System.Windows.Forms.TextBox()
        Me.LabelSourceFile = New System.Windows.Forms.Label()
        Me.LabelOutputFile = New System.Windows.Forms.Label()
        Me.TextBoxOutputFile = New System.Windows.Forms.TextBox()
        Me.ComboBoxCSVStarts = New System.Windows.Forms.ComboBox()
        Me.LabelCSVStarts = New System.Windows.Forms.Label()
        Me.LabelFreqCol = New System.Windows.Forms.Label()
        Me.ComboBoxFreqCol = New System.Windows.Forms.ComboBox()
        Me.LabelModulationCol = New System.Windows.Forms.Label()
        Me.ComboBoxModCol = New System.Windows.Forms.ComboBox()
        Me.ComboBoxNameCol = New System.Windows.Forms.ComboBox()
        Me.LabelNameTagCol = New System.Windows.Forms.Label()
        Me.LabelFreqFormat = New System.Windows.Forms.Label()
        Me.ComboBoxFreqFormat = New System.Windows.Forms.ComboBox()
        Me.LabelSaveCSVProfile = New System.Windows.Forms.Label()
        Me.TextBoxSaveCSVProfile = New System.Windows.Forms.TextBox()
        Me.ComboBoxLoadCSVProfile = New System.Windows.Forms.ComboBox()
        Me.ButtonSaveProfile = New System.Windows.Forms.Button()
        Me.ButtonDeleteProfile = New System.Windows.Forms.Button()
        Me.GroupBoxCSVFileFormats = New System.Windows.Forms.GroupBox()
        Me.LabelProfileName = New System.Windows.Forms.Label()
        Me.GroupBoxSelectCVSProfile = New System.Windows.Forms.GroupBox()
        Me.ButtonCreate = New System.Windows.Forms.Button()
        Me.ComboBoxBank = New System.Windows.Forms.ComboBox()
        Me.ComboBoxBankChan = New System.Windows.Forms.ComboBox()
        Me.ComboBoxChannel = New System.Windows.Forms.ComboBox()
        Me.GroupBoxTargetChannel = New System.Windows.Forms.GroupBox()
        Me.LabelOr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBoxCSVFileFormats.SuspendLayout()
        Me.GroupBoxSelectCVSProfile.SuspendLayout()
        Me.GroupBoxTargetChannel.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(445, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStripMain"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.ToolTipText = "File Open and Save Menu"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        Me.AboutToolStripMenuItem.ToolTipText = "About Information"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.ToolTipText = "Help Information"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'TextBoxSourceFile
        '
        Me.TextBoxSourceFile.Location = New System.Drawing.Point(12, 40)
        Me.TextBoxSourceFile.Name = "TextBoxSourceFile"
        Me.TextBoxSourceFile.ReadOnly = True
        Me.TextBoxSourceFile.Size = New System.Drawing.Size(420, 20)
        Me.TextBoxSourceFile.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBoxSourceFile, "Source CSV File Specification")
        '
        'LabelSourceFile
        '
        Me.LabelSourceFile.AutoSize = True
        Me.LabelSourceFile.Location = New System.Drawing.Point(12, 24)
        Me.LabelSourceFile.Name = "LabelSourceFile"
        Me.LabelSourceFile.Size = New System.Drawing.Size(84, 13)
        Me.LabelSourceFile.TabIndex = 2
        Me.LabelSourceFile.Text = "Source CSV File"
        Me.ToolTip1.SetToolTip(Me.LabelSourceFile, "CSV Source File Specification")
        '
        'LabelOutputFile
        '
        Me.LabelOutputFile.AutoSize = True
        Me.LabelOutputFile.Location = New System.Drawing.Point(12, 72)
        Me.LabelOutputFile.Name = "LabelOutputFile"
        Me.LabelOutputFile.Size = New System.Drawing.Size(104, 13)
        Me.LabelOutputFile.TabIndex = 3
        Me.LabelOutputFile.Text = "Scan125 Output File"
        Me.ToolTip1.SetToolTip(Me.LabelOutputFile, "Scan125 Output Filename (edit as required)")
        '
        'TextBoxOutputFile
        '
        Me.TextBoxOutputFile.Location = New System.Drawing.Point(12, 88)
        Me.TextBoxOutputFile.Name = "TextBoxOutputFile"
        Me.TextBoxOutputFile.Size = New System.Drawing.Size(420, 20)
        Me.TextBoxOutputFile.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TextBoxOutputFile, "Scan125 Output Filename (edit as required)")
        '
        'ComboBoxCSVStarts
        '
        Me.ComboBoxCSVStarts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxCSVStarts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCSVStarts.FormattingEnabled = True
        Me.ComboBoxCSVStarts.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50"})
        Me.ComboBoxCSVStarts.Location = New System.Drawing.Point(293, 15)
        Me.ComboBoxCSVStarts.Name = "ComboBoxCSVStarts"
        Me.ComboBoxCSVStarts.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxCSVStarts.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ComboBoxCSVStarts, "Select Row Number of 1st CSV record")
        '
        'LabelCSVStarts
        '
        Me.LabelCSVStarts.AutoSize = True
        Me.LabelCSVStarts.Location = New System.Drawing.Point(9, 23)
        Me.LabelCSVStarts.Name = "LabelCSVStarts"
        Me.LabelCSVStarts.Size = New System.Drawing.Size(164, 13)
        Me.LabelCSVStarts.TabIndex = 6
        Me.LabelCSVStarts.Text = "CSV Data Starts on Row Number"
        Me.ToolTip1.SetToolTip(Me.LabelCSVStarts, "Select Row Number of 1st CSV record")
        '
        'LabelFreqCol
        '
        Me.LabelFreqCol.AutoSize = True
        Me.LabelFreqCol.Location = New System.Drawing.Point(9, 50)
        Me.LabelFreqCol.Name = "LabelFreqCol"
        Me.LabelFreqCol.Size = New System.Drawing.Size(158, 13)
        Me.LabelFreqCol.TabIndex = 7
        Me.LabelFreqCol.Text = "Frequency Is In Column Number"
        Me.ToolTip1.SetToolTip(Me.LabelFreqCol, "Select Column Number of Frequency Field")
        '
        'ComboBoxFreqCol
        '
        Me.ComboBoxFreqCol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxFreqCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFreqCol.FormattingEnabled = True
        Me.ComboBoxFreqCol.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.ComboBoxFreqCol.Location = New System.Drawing.Point(293, 42)
        Me.ComboBoxFreqCol.Name = "ComboBoxFreqCol"
        Me.ComboBoxFreqCol.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFreqCol.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.ComboBoxFreqCol, "Select Column Number of Frequency Field")
        '
        'LabelModulationCol
        '
        Me.LabelModulationCol.AutoSize = True
        Me.LabelModulationCol.Location = New System.Drawing.Point(9, 77)
        Me.LabelModulationCol.Name = "LabelModulationCol"
        Me.LabelModulationCol.Size = New System.Drawing.Size(160, 13)
        Me.LabelModulationCol.TabIndex = 9
        Me.LabelModulationCol.Text = "Modulation Is In Column Number"
        Me.ToolTip1.SetToolTip(Me.LabelModulationCol, "Select Column Number of Modulation Field")
        '
        'ComboBoxModCol
        '
        Me.ComboBoxModCol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxModCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxModCol.FormattingEnabled = True
        Me.ComboBoxModCol.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.ComboBoxModCol.Location = New System.Drawing.Point(293, 69)
        Me.ComboBoxModCol.Name = "ComboBoxModCol"
        Me.ComboBoxModCol.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxModCol.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.ComboBoxModCol, "Select Column Number of Modulation Field")
        '
        'ComboBoxNameCol
        '
        Me.ComboBoxNameCol.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxNameCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxNameCol.FormattingEnabled = True
        Me.ComboBoxNameCol.Items.AddRange(New Object() {"01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.ComboBoxNameCol.Location = New System.Drawing.Point(293, 97)
        Me.ComboBoxNameCol.Name = "ComboBoxNameCol"
        Me.ComboBoxNameCol.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxNameCol.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.ComboBoxNameCol, "Select Column Number of Name/Alpha Tag Field")
        '
        'LabelNameTagCol
        '
        Me.LabelNameTagCol.AutoSize = True
        Me.LabelNameTagCol.Location = New System.Drawing.Point(9, 105)
        Me.LabelNameTagCol.Name = "LabelNameTagCol"
        Me.LabelNameTagCol.Size = New System.Drawing.Size(190, 13)
        Me.LabelNameTagCol.TabIndex = 12
        Me.LabelNameTagCol.Text = "Name/Alpha Is Tag In Column Number"
        Me.ToolTip1.SetToolTip(Me.LabelNameTagCol, "Select Column Number of Name/Alpha Tag Field")
        '
        'LabelFreqFormat
        '
        Me.LabelFreqFormat.AutoSize = True
        Me.LabelFreqFormat.Location = New System.Drawing.Point(9, 133)
        Me.LabelFreqFormat.Name = "LabelFreqFormat"
        Me.LabelFreqFormat.Size = New System.Drawing.Size(143, 13)
        Me.LabelFreqFormat.TabIndex = 13
        Me.LabelFreqFormat.Text = "Frequency Format Is Of Form"
        Me.ToolTip1.SetToolTip(Me.LabelFreqFormat, "Select Frequency Format")
        '
        'ComboBoxFreqFormat
        '
        Me.ComboBoxFreqFormat.AutoCompleteCustomSource.AddRange(New String() {"nnnnnnnn - (Scanner Raw Format)", "nnn.n kHz - (kilo hertz)", "nnn.n MHz - (mega hertz)"})
        Me.ComboBoxFreqFormat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxFreqFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFreqFormat.FormattingEnabled = True
        Me.ComboBoxFreqFormat.Items.AddRange(New Object() {"nnnnnnnn  RAW", "nnnnnnn.n kHz", "nnnn.nnnn MHz"})
        Me.ComboBoxFreqFormat.Location = New System.Drawing.Point(293, 125)
        Me.ComboBoxFreqFormat.Name = "ComboBoxFreqFormat"
        Me.ComboBoxFreqFormat.Size = New System.Drawing.Size(121, 21)
        Me.ComboBoxFreqFormat.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.ComboBoxFreqFormat, "Select Frequency Format")
        '
        'LabelSaveCSVProfile
        '
        Me.LabelSaveCSVProfile.AutoSize = True
        Me.LabelSaveCSVProfile.Location = New System.Drawing.Point(9, 186)
        Me.LabelSaveCSVProfile.Name = "LabelSaveCSVProfile"
        Me.LabelSaveCSVProfile.Size = New System.Drawing.Size(91, 13)
        Me.LabelSaveCSVProfile.TabIndex = 15
        Me.LabelSaveCSVProfile.Text = "CSV Profile Name"
        '
        'TextBoxSaveCSVProfile
        '
        Me.TextBoxSaveCSVProfile.Location = New System.Drawing.Point(106, 183)
        Me.TextBoxSaveCSVProfile.Name = "TextBoxSaveCSVProfile"
        Me.TextBoxSaveCSVProfile.Size = New System.Drawing.Size(216, 20)
        Me.TextBoxSaveCSVProfile.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.TextBoxSaveCSVProfile, "Enter a Name for the above CSV profile settings")
        '
        'ComboBoxLoadCSVProfile
        '
        Me.ComboBoxLoadCSVProfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxLoadCSVProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxLoadCSVProfile.FormattingEnabled = True
        Me.ComboBoxLoadCSVProfile.Location = New System.Drawing.Point(9, 19)
        Me.ComboBoxLoadCSVProfile.Name = "ComboBoxLoadCSVProfile"
        Me.ComboBoxLoadCSVProfile.Size = New System.Drawing.Size(324, 21)
        Me.ComboBoxLoadCSVProfile.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.ComboBoxLoadCSVProfile, "Select Saved CSV Profile")
        '
        'ButtonSaveProfile
        '
        Me.ButtonSaveProfile.Location = New System.Drawing.Point(339, 181)
        Me.ButtonSaveProfile.Name = "ButtonSaveProfile"
        Me.ButtonSaveProfile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonSaveProfile.TabIndex = 19
        Me.ButtonSaveProfile.Text = "Save Profile"
        Me.ToolTip1.SetToolTip(Me.ButtonSaveProfile, "Save Named Profile")
        Me.ButtonSaveProfile.UseVisualStyleBackColor = True
        '
        'ButtonDeleteProfile
        '
        Me.ButtonDeleteProfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDeleteProfile.Location = New System.Drawing.Point(339, 19)
        Me.ButtonDeleteProfile.Name = "ButtonDeleteProfile"
        Me.ButtonDeleteProfile.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDeleteProfile.TabIndex = 20
        Me.ButtonDeleteProfile.Text = "Delete Profile"
        Me.ToolTip1.SetToolTip(Me.ButtonDeleteProfile, "Delete Selected CSV Profile")
        Me.ButtonDeleteProfile.UseVisualStyleBackColor = True
        '
        'GroupBoxCSVFileFormats
        '
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelProfileName)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelCSVStarts)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelFreqCol)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelModulationCol)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.ButtonSaveProfile)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelNameTagCol)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelFreqFormat)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.LabelSaveCSVProfile)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.TextBoxSaveCSVProfile)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.ComboBoxCSVStarts)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.ComboBoxFreqCol)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.ComboBoxModCol)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.ComboBoxFreqFormat)
        Me.GroupBoxCSVFileFormats.Controls.Add(Me.ComboBoxNameCol)
        Me.GroupBoxCSVFileFormats.Location = New System.Drawing.Point(12, 178)
        Me.GroupBoxCSVFileFormats.Name = "GroupBoxCSVFileFormats"
        Me.GroupBoxCSVFileFormats.Size = New System.Drawing.Size(420, 212)
        Me.GroupBoxCSVFileFormats.TabIndex = 26
        Me.GroupBoxCSVFileFormats.TabStop = False
        Me.GroupBoxCSVFileFormats.Text = "CSV File Data Information"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCSVFileFormats, "CSV File Profile/Format Settings")
        '
        'LabelProfileName
        '
        Me.LabelProfileName.AutoSize = True
        Me.LabelProfileName.Location = New System.Drawing.Point(9, 160)
        Me.LabelProfileName.Name = "LabelProfileName"
        Me.LabelProfileName.Size = New System.Drawing.Size(357, 13)
        Me.LabelProfileName.TabIndex = 20
        Me.LabelProfileName.Text = "Give the Above CVS Data a Profile Name and Save for Future Use/Recall"
        Me.ToolTip1.SetToolTip(Me.LabelProfileName, "CSV Profile Name and Saving")
        '
        'GroupBoxSelectCVSProfile
        '
        Me.GroupBoxSelectCVSProfile.Controls.Add(Me.ComboBoxLoadCSVProfile)
        Me.GroupBoxSelectCVSProfile.Controls.Add(Me.ButtonDeleteProfile)
        Me.GroupBoxSelectCVSProfile.Location = New System.Drawing.Point(12, 114)
        Me.GroupBoxSelectCVSProfile.Name = "GroupBoxSelectCVSProfile"
        Me.GroupBoxSelectCVSProfile.Size = New System.Drawing.Size(420, 58)
        Me.GroupBoxSelectCVSProfile.TabIndex = 27
        Me.GroupBoxSelectCVSProfile.TabStop = False
        Me.GroupBoxSelectCVSProfile.Text = "Select CVS Profile"
        Me.ToolTip1.SetToolTip(Me.GroupBoxSelectCVSProfile, "Saved CSV Profile Name")
        '
        'ButtonCreate
        '
        Me.ButtonCreate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCreate.Location = New System.Drawing.Point(12, 473)
        Me.ButtonCreate.Name = "ButtonCreate"
        Me.ButtonCreate.Size = New System.Drawing.Size(420, 23)
        Me.ButtonCreate.TabIndex = 28
        Me.ButtonCreate.Text = "Create Scan125 Data Format File (to load into Scan125 program)"
        Me.ToolTip1.SetToolTip(Me.ButtonCreate, "Create Output File from Soruce CSV File")
        Me.ButtonCreate.UseVisualStyleBackColor = True
        '
        'ComboBoxBank
        '
        Me.ComboBoxBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBank.FormattingEnabled = True
        Me.ComboBoxBank.Location = New System.Drawing.Point(12, 36)
        Me.ComboBoxBank.Name = "ComboBoxBank"
        Me.ComboBoxBank.Size = New System.Drawing.Size(70, 21)
        Me.ComboBoxBank.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.ComboBoxBank, "Select Target Bank Number")
        '
        'ComboBoxBankChan
        '
        Me.ComboBoxBankChan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxBankChan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBankChan.FormattingEnabled = True
        Me.ComboBoxBankChan.Location = New System.Drawing.Point(106, 36)
        Me.ComboBoxBankChan.Name = "ComboBoxBankChan"
        Me.ComboBoxBankChan.Size = New System.Drawing.Size(70, 21)
        Me.ComboBoxBankChan.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.ComboBoxBankChan, "Select Target Bank Channel Number")
        '
        'ComboBoxChannel
        '
        Me.ComboBoxChannel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxChannel.FormattingEnabled = True
        Me.ComboBoxChannel.Location = New System.Drawing.Point(344, 36)
        Me.ComboBoxChannel.Name = "ComboBoxChannel"
        Me.ComboBoxChannel.Size = New System.Drawing.Size(70, 21)
        Me.ComboBoxChannel.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.ComboBoxChannel, "Select Target Absolute Channel Number")
        '
        'GroupBoxTargetChannel
        '
        Me.GroupBoxTargetChannel.Controls.Add(Me.LabelOr)
        Me.GroupBoxTargetChannel.Controls.Add(Me.Label3)
        Me.GroupBoxTargetChannel.Controls.Add(Me.Label2)
        Me.GroupBoxTargetChannel.Controls.Add(Me.Label1)
        Me.GroupBoxTargetChannel.Controls.Add(Me.ComboBoxBank)
        Me.GroupBoxTargetChannel.Controls.Add(Me.ComboBoxChannel)
        Me.GroupBoxTargetChannel.Controls.Add(Me.ComboBoxBankChan)
        Me.GroupBoxTargetChannel.Location = New System.Drawing.Point(12, 396)
        Me.GroupBoxTargetChannel.Name = "GroupBoxTargetChannel"
        Me.GroupBoxTargetChannel.Size = New System.Drawing.Size(420, 71)
        Me.GroupBoxTargetChannel.TabIndex = 33
        Me.GroupBoxTargetChannel.TabStop = False
        Me.GroupBoxTargetChannel.Text = "Scan125 Target Location"
        Me.ToolTip1.SetToolTip(Me.GroupBoxTargetChannel, "Scan125 Target Channel Information")
        '
        'LabelOr
        '
        Me.LabelOr.AutoSize = True
        Me.LabelOr.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOr.Location = New System.Drawing.Point(232, 26)
        Me.LabelOr.Name = "LabelOr"
        Me.LabelOr.Size = New System.Drawing.Size(57, 31)
        Me.LabelOr.TabIndex = 36
        Me.LabelOr.Text = "OR"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(341, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Channel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(103, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Bank Channel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Bank"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 508)
        Me.Controls.Add(Me.GroupBoxTargetChannel)
        Me.Controls.Add(Me.ButtonCreate)
        Me.Controls.Add(Me.GroupBoxSelectCVSProfile)
        Me.Controls.Add(Me.GroupBoxCSVFileFormats)
        Me.Controls.Add(Me.TextBoxOutputFile)
        Me.Controls.Add(Me.LabelOutputFile)
        Me.Controls.Add(Me.LabelSourceFile)
        Me.Controls.Add(Me.TextBoxSourceFile)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(465, 550)
        Me.Name = "FormMain"
        Me.Text = "FormMain"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBoxCSVFileFormats.ResumeLayout(False)
        Me.GroupBoxCSVFileFormats.PerformLayout()
        Me.GroupBoxSelectCVSProfile.ResumeLayout(False)
        Me.GroupBoxTargetChannel.ResumeLayout(False)
        Me.GroupBoxTargetChannel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBoxSourceFile As System.Windows.Forms.TextBox
    Friend WithEvents LabelSourceFile As System.Windows.Forms.Label
    Friend WithEvents LabelOutputFile As System.Windows.Forms.Label
    Friend WithEvents TextBoxOutputFile As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCSVStarts As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCSVStarts As System.Windows.Forms.Label
    Friend WithEvents LabelFreqCol As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFreqCol As System.Windows.Forms.ComboBox
    Friend WithEvents LabelModulationCol As System.Windows.Forms.Label
    Friend WithEvents ComboBoxModCol As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxNameCol As System.Windows.Forms.ComboBox
    Friend WithEvents LabelNameTagCol As System.Windows.Forms.Label
    Friend WithEvents LabelFreqFormat As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFreqFormat As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSaveCSVProfile As System.Windows.Forms.Label
    Friend WithEvents TextBoxSaveCSVProfile As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxLoadCSVProfile As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSaveProfile As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteProfile As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCSVFileFormats As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSelectCVSProfile As System.Windows.Forms.GroupBox
    Friend WithEvents LabelProfileName As System.Windows.Forms.Label
    Friend WithEvents ButtonCreate As System.Windows.Forms.Button
    Friend WithEvents ComboBoxBank As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxBankChan As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxChannel As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxTargetChannel As System.Windows.Forms.GroupBox
    Friend WithEvents LabelOr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
