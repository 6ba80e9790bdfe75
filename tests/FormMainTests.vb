''' <summary>
''' Runs FormMain end to end through Driver, which builds the form in a fresh temporary folder,
''' answers its dialogs and deletes the folder on Dispose, so each test works inside a Using block.
''' Most tests follow the form's own order: open the CSV through File &gt; Open, set the layout
''' boxes one after another, press Create, then read the CIN= rows back with Lines. The shared Csv
''' mixes clean rows with faulty ones, so one run checks both the written channels and the warning
''' text.
''' </summary>
Public Class FormMainTests

    ''' <summary>
    ''' Fields are the profile name, first row, frequency column, mode column, name column and a
    ''' format entry; 01 is what saving the kHz format produces in Profiles_SaveLoadAndDelete.
    ''' </summary>
    Const Profile = "Marine,03,03,05,01,01"
    ''' <summary>
    ''' Rows 1 and 2 are a title and a header, so data starts on row 3, with columns Name, MHz, kHz,
    ''' Raw, Mode. Raw is MHz times 10000 in eight digits: 118.7 gives 01187000. Bad_Name breaks
    ''' name, frequency and mode at once; Far exceeds 9999 MHz in the MHz and kHz columns only.
    ''' </summary>
    Const Csv = "Channel list" & vbCrLf &
                "Name,MHz,kHz,Raw,Mode" & vbCrLf &
                "Tower,118.7,118700.0,01187000,AM" & vbCrLf &
                "Approach,125.25,125250,01252500,FM" & vbCrLf &
                "Bad_Name,12x.5,12x500,012x5000,USB" & vbCrLf &
                "Far,12345.6,12345600.0,00010000,FM" & vbCrLf &
                "Radar,1296.5,1296500.0,12965000,FM"

    'Sets the CSV layout: first row 3, the given frequency column and format, mode in 5, name in 1
    Private Sub ChooseLayout(d As Driver, freqCol As String, format As String)
        ' Set in the order the form enables these boxes, each one unlocking the next.
        d.Choose("ComboBoxCSVStarts", "03")
        d.Choose("ComboBoxFreqCol", freqCol)
        d.Choose("ComboBoxModCol", "05")
        d.Choose("ComboBoxNameCol", "01")
        d.Choose("ComboBoxFreqFormat", format)
    End Sub

    Private Function Lines(file As String) As String()
        ' Only channel rows are compared; any other line in the output file is ignored.
        Return System.IO.File.ReadAllLines(file).Where(Function(l) l.StartsWith("CIN=")).ToArray()
    End Function

    <Fact>
    Public Sub Start_FillsListsAndReadsIni()
        ' Driver writes this text as the ini file in the temporary folder before the form is
        ' built, so the form starts with it.
        Using d As New Driver("ini_main_form_pos_x=40" & vbCrLf & "ini_main_form_pos_y=50" & vbCrLf & "ini_csv_profile=" & Profile & vbCrLf)
            Assert.StartsWith(FormMain.prog & " © " & FormMain.author & " " & FormMain.year & " V", d.Form.Text)
            Assert.Equal(10, CType(d.Ctl("ComboBoxBank"), ComboBox).Items.Count)
            Assert.Equal(50, CType(d.Ctl("ComboBoxBankChan"), ComboBox).Items.Count)
            Assert.Equal(500, CType(d.Ctl("ComboBoxChannel"), ComboBox).Items.Count)
            ' The target starts at the first slot: bank 01, bank channel 01, channel 001.
            Assert.Equal({"01", "01", "001"}, {d.Ctl("ComboBoxBank").Text, d.Ctl("ComboBoxBankChan").Text, d.Ctl("ComboBoxChannel").Text})
            ' One ini_csv_profile line gives one list entry, and a non-empty list is enabled.
            Assert.Equal({Profile}, CType(d.Ctl("ComboBoxLoadCSVProfile"), ComboBox).Items.Cast(Of String))
            Assert.True(d.Ctl("ComboBoxLoadCSVProfile").Enabled)
            Assert.Equal(New Drawing.Point(40, 50), d.Form.Location)
            'A profile chosen before a CSV file is opened holds for that file
            d.Choose("ComboBoxLoadCSVProfile", Profile)
            d.OpenCsv(Csv)
            d.Press("ButtonCreate")
            ' Channel 001 gives CIN=1, and the kHz column value 118700.0 is written in raw form as
            ' 01187000.
            Assert.Equal("CIN=1,Tower,01187000,AM,0,2,1,0", Lines(d.Ctl("TextBoxOutputFile").Text)(0))
        End Using
    End Sub

    <Fact>
    Public Sub Close_WritesIniWithProfilesAndPosition()
        Using d As New Driver("ini_csv_profile=" & Profile & vbCrLf)
            d.Form.Location = New Drawing.Point(60, 70)
            d.Form.Close()
            ' Closing the form writes the ini file into the current folder, which Driver set to
            ' its temporary folder.
            Dim written = File.ReadAllLines(Path.Combine(d.Folder, FormMain.ini_file))
            ' Only ini_ lines are checked, in this order: x position, y position, then the
            ' profile.
            Assert.Equal({"ini_main_form_pos_x=60", "ini_main_form_pos_y=70", "ini_csv_profile=" & Profile}, written.Where(Function(l) l.StartsWith("ini_")))
        End Using
    End Sub

    <Fact>
    Public Sub Open_ShowsFilesAndEnablesNextSteps()
        Using d As New Driver()
            ' No file is set to pick, so Driver cancels the dialog and nothing changes: there is
            ' no source file and Create stays off.
            d.Menu("OpenToolStripMenuItem").PerformClick()
            Assert.Equal("", d.Ctl("TextBoxSourceFile").Text)
            Assert.False(d.Ctl("ButtonCreate").Enabled)

            Dim csvFile = d.OpenCsv(Csv)
            Assert.Equal(csvFile, d.Ctl("TextBoxSourceFile").Text)
            ' The output name is the source's base name plus _part.txt in the same folder:
            ' list.csv gives list_part.txt.
            Assert.Equal(Path.Combine(d.Folder, "list_part.txt"), d.Ctl("TextBoxOutputFile").Text)
            Assert.Equal({"Failed to open " & csvFile}, d.Messages)
            Assert.True(d.Ctl("ComboBoxLoadCSVProfile").Enabled)
            Assert.True(d.Ctl("ComboBoxCSVStarts").Enabled)
            Assert.True(d.Ctl("ButtonCreate").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LayoutSteps_EnableInTurnAndCheckProfileName()
        Using d As New Driver()
            d.OpenCsv(Csv)
            Dim steps = {"ComboBoxCSVStarts", "ComboBoxFreqCol", "ComboBoxModCol", "ComboBoxNameCol", "ComboBoxFreqFormat"}
            For i = 0 To steps.Length - 1
                ' The last layout box unlocks the profile name box rather than another combo.
                Dim nextStep = If(i + 1 < steps.Length, steps(i + 1), "TextBoxSaveCSVProfile")
                Assert.False(d.Ctl(nextStep).Enabled, nextStep)
                d.Choose(steps(i), CType(d.Ctl(steps(i)), ComboBox).Items(1).ToString())
                Assert.True(d.Ctl(nextStep).Enabled, nextStep)
            Next
            ' Save stays off while the profile name is empty.
            Assert.False(d.Ctl("ButtonSaveProfile").Enabled)
            d.Messages.Clear()
            ' A comma is rejected at once, since the profile string itself is comma-separated, and
            ' Save stays off.
            d.Ctl("TextBoxSaveCSVProfile").Text = "Bad,"
            Assert.Equal({"Invalid character , in profile name!"}, d.Messages)
            Assert.False(d.Ctl("ButtonSaveProfile").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Profiles_SaveLoadAndDelete()
        Using d As New Driver()
            d.OpenCsv(Csv)
            ChooseLayout(d, "03", "nnnnnnn.n kHz")
            d.Ctl("TextBoxSaveCSVProfile").Text = "Marine"
            d.Press("ButtonSaveProfile")
            Dim list = CType(d.Ctl("ComboBoxLoadCSVProfile"), ComboBox)
            ' The saved entry is the name followed by the layout choices and the format, matching
            ' Profile.
            Assert.Equal({Profile}, list.Items.Cast(Of String))

            'Another layout, then the saved profile puts its own back and locks it
            ChooseLayout(d, "02", "nnnn.nnnn MHz")
            d.Choose("ComboBoxLoadCSVProfile", Profile)
            ' Loading the profile restores every layout box, including the kHz format it was saved
            ' with.
            Assert.Equal({"03", "03", "05", "01", "nnnnnnn.n kHz"},
                         {"ComboBoxCSVStarts", "ComboBoxFreqCol", "ComboBoxModCol", "ComboBoxNameCol", "ComboBoxFreqFormat"}.Select(Function(n) d.Ctl(n).Text))
            ' While a profile is loaded these boxes are off; the first-row box is not checked
            ' here.
            Assert.All({"ComboBoxFreqCol", "ComboBoxModCol", "ComboBoxNameCol", "ComboBoxFreqFormat", "TextBoxSaveCSVProfile"}, Sub(n) Assert.False(d.Ctl(n).Enabled, n))
            d.Press("ButtonCreate")
            ' Create uses the loaded kHz layout, not the MHz layout set just before, and gives the
            ' same Tower row as the start test.
            Assert.Equal("CIN=1,Tower,01187000,AM,0,2,1,0", Lines(d.Ctl("TextBoxOutputFile").Text)(0))

            Assert.True(d.Ctl("ButtonDeleteProfile").Enabled)
            d.Press("ButtonDeleteProfile")
            Assert.Empty(list.Items)
            ' Deleting the only profile empties the list, and an empty list is disabled.
            Assert.False(list.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TargetLocation_ChannelAndBankFollowEachOther()
        Using d As New Driver()
            d.Choose("ComboBoxChannel", "075")
            ' Channel 075 maps to bank (75 - 1) \ 50 + 1 = 02 and bank channel 75 - 50 = 25.
            Assert.Equal({"02", "25"}, {d.Ctl("ComboBoxBank").Text, d.Ctl("ComboBoxBankChan").Text})
            d.Choose("ComboBoxBank", "03")
            d.Choose("ComboBoxBankChan", "10")
            ' The other way round: bank 03 and bank channel 10 give (3 - 1) * 50 + 10 = 110.
            Assert.Equal("110", d.Ctl("ComboBoxChannel").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Create_WritesChannelsInEachFormatAndMendsErrors()
        Using d As New Driver()
            d.OpenCsv(Csv)
            d.Choose("ComboBoxChannel", "075")
            ' Each pass reads the same rows from the MHz, kHz or raw column, and the expected
            ' output is the same for all three.
            For Each freqLayout In {({"02", "nnnn.nnnn MHz"}), ({"03", "nnnnnnn.n kHz"}), ({"04", "nnnnnnnn  RAW"})}
                ChooseLayout(d, freqLayout(0), freqLayout(1))
                d.Messages.Clear()
                d.Press("ButtonCreate")
                ' Rows are numbered on from channel 075, one per CSV row, faulty ones included.
                ' Bad keeps the name up to the underscore, gets AUTO for USB and, like Far, is
                ' written as 00010000.
                Assert.Equal({"CIN=75,Tower,01187000,AM,0,2,1,0",
                              "CIN=76,Approach,01252500,FM,0,2,1,0",
                              "CIN=77,Bad,00010000,AUTO,0,2,1,0",
                              "CIN=78,Far,00010000,FM,0,2,1,0",
                              "CIN=79,Radar,12965000,FM,0,2,1,0"}, Lines(Path.Combine(d.Folder, "list_part.txt")))
                ' All the warnings from one Create arrive in a single message.
                Dim message = Assert.Single(d.Messages)
                Assert.Contains("Invalid character _ in Channel 77 Name!  Name truncated to Bad", message)
                Assert.Contains("Invalid character x in Channel 77 Frequency!", message)
                Assert.Contains("Mode USB in Channel 77 is not a valid mode!  Mode changed to AUTO", message)
                ' Far's raw column is already 00010000, so only the MHz and kHz passes warn about
                ' it.
                If freqLayout(1) <> "nnnnnnnn  RAW" Then Assert.Contains("in Channel 78 exceeds 9999MHz", message)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Create_StopsAtTheLastChannel()
        Using d As New Driver()
            d.OpenCsv(Csv)
            d.Choose("ComboBoxChannel", "499")
            ChooseLayout(d, "02", "nnnn.nnnn MHz")
            d.Messages.Clear()
            d.Press("ButtonCreate")
            ' Starting at 499 leaves room for only two rows, so the last three CSV rows are not
            ' written.
            Assert.Equal({"CIN=499,Tower,01187000,AM,0,2,1,0", "CIN=500,Approach,01252500,FM,0,2,1,0"}, Lines(Path.Combine(d.Folder, "list_part.txt")))
            Assert.Contains("reached maximum allowed channel number (500)", d.Messages(0))
        End Using
    End Sub

    <Fact>
    Public Sub Create_WritesUnderTheEditedOutputName()
        Using d As New Driver()
            d.OpenCsv(Csv)
            ChooseLayout(d, "02", "nnnn.nnnn MHz")
            Dim edited = Path.Combine(d.Folder, "edited.txt")
            d.Ctl("TextBoxOutputFile").Text = edited
            d.Press("ButtonCreate")
            Assert.Equal(5, Lines(edited).Length)
            ' The edited name replaces the default one rather than adding a second file.
            Assert.False(File.Exists(Path.Combine(d.Folder, "list_part.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub Help_OpensWithTheHelpTextEachTime()
        Using d As New Driver()
            For Each time In {1, 2}
                d.Menu("HelpToolStripMenuItem").PerformClick()
                ' Single fails if more than one help window is open, so each pass closes its own.
                Dim help = Application.OpenForms.OfType(Of FormHelp).Single()
                Dim text = help.Controls.Find("RichTextBoxHelp", True)(0).Text
                ' The first line of the help text ends with FormMain.webhome_url.
                Assert.EndsWith(FormMain.webhome_url, text.Split(ChrW(10))(0).TrimEnd())
                Assert.Contains("4) Select a 'Target Location'", text)
                help.Close()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsNameVersionAndCopyrightUntilOk()
        Using d As New Driver()
            d.Menu("AboutToolStripMenuItem").PerformClick()
            Dim about = Application.OpenForms.OfType(Of AboutBox).Single()
            Dim shown = about.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray()
            Assert.Contains(FormMain.prog, shown)
            Assert.Contains("Version 1.0.0.0", shown)
            Assert.Contains("© " & FormMain.author & " " & FormMain.year, shown)
            CType(about.Controls.Find("OKButton", True)(0), Button).PerformClick()
            ' OK closes the box, so no AboutBox is left among the open forms.
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox))
        End Using
    End Sub

End Class
