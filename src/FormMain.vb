Partial Public Class FormMain

    'Window Variables
    '================

    'Key Application Details
    Public Const prog As String = "Scan125 Convert Program"                 'Program Name
    Public Const author As String = "Sam Carter"                            'Author/Copyright
    Public Const year As String = "2014-2015"                               'Copyright Year - MUST BE GREATER THAN YEAR PROGRAM FIRST WRITTEN
    Public Const website_url As String = "http://www.scanner-tools.example"     'Author Web site URL
    Public Const webemail_url As String = "http://www.scanner-tools.example/scan125"         'Program Email Address
    Public Const webhome_url As String = "http://www.scanner-tools.example/scan125/"                'Program Home Page (if applicable) 
    Public Const webupdatecheck_url As String = "http://www.scanner-tools.example/scan125/current_version.html"    'Update Check File URL

    Public version As String                        'Variable holding program version number
    Public program_banner As String = ""            'Variable holding the program banner message
    Public banner_txt As String = ""                'Variable holding the program banner message (version and copyright info)
    Public banner_msg As String = ""                'Variable holding additional line for the program banner (if any)

    Public today As Integer = 0                     'Todays date in raw number format
    Public update_last_checked As Integer = 0       'Date of last update check in raw format
    Public update_check_period As Integer = 5       'Number of days between checks in raw format (default)
    Public update_check_enabled As Boolean = False  'Flags if updates checking is enabled/disabled
    Public update_check_auto As Boolean = False     'Flag to control automatic or manual (through Help menu) update checking (manual by default)

    'My character padding variables
    Public rc As Integer            'Return Code from function, Browse File Folder or Directory requester
    Public pad_zero As Char = "0"   'Character used to pad numbers with leading zeros
    Public pad_hash As Char = "#"   'Character used to pad numbers with Hashs
    Public pad_star As Char = "*"   'Character used to pad numbers with Asterix

    'Scan125 Convert Main Control Variables
    Public Const ini_file As String = "scan125convert-ini.ini"                               'INI filename 

    Public valid_file_header_convert As String = "#scan125convert#"    'Validation header for the Scan125Convert Program INI File
    Public valid_file_header As String = "#scan125#"                   'Validation header for the Scan125 Converted Scanner Data file
    Public valid_file_data_full As String = "#full#"                   'Validation header for the Scan125 Converted File Full Data File Type
    Public valid_file_data_part As String = "#part#"                   'Validation header for the Scan125 Converted File Partial Data File Type
    Public file_copyright_header As String = ""                        'Copyright line to be put into output data files
    Public valid_comment_chars As String = "!*'"                       'Valid comment lines start characters

    Public number_channels As Integer = 500                 'Maximum number of channels
    Public number_banks As Integer = 10                     'Number of maximum number of banks
    Public number_bank_channels As Integer = 50                 'Number of channles in a bank
    Public target_bank As Integer = 1                       'Destination start bank number
    Public target_bank_chan As Integer = 1                  'Destination start bank channel number
    Public target_channel As Integer = 1                    'Destination start channel number
    Public current_channel As Integer = 1                   'Current channel being processed
    Public program_directory As String = ""                 'Directory program being run in
    Public file_directory As String = ""                    'Directory of input/output data file 

    'Source csv data file variables
    Public csv_max_number_lines As Integer = number_channels + 100      'Maximum number of lines allowed in the CSV data file
    Public csv_data(csv_max_number_lines) As String     'Array to hold the csv data
    Public csv_file As String = "CSV Input File Specification"                  'Csv input file specification
    Public csv_start_row As Integer = 0                 'Number of first row with csv data format
    Public csv_freq_col As Integer = 0                  'Column number holding frequency datafield
    Public csv_mod_col As Integer = 0                   'Column number holding modulation mode datafield
    Public csv_name_col As Integer = 0                  'Column number holding name/alpha tag datafield
    Public csv_last_col As Integer = 0                  'Column number holding last required datafield based on above
    Public csv_freq_index As Integer = -1               'Index number for selected frequency format list (-1 invalid)
    Public csv_freq_raw As Boolean = False              'Flag to indiacte if source frequency is in RAW format
    Public csv_freq_khz As Boolean = False              'Flag to indiacte if source frequency is in kHz format
    Public csv_freq_mhz As Boolean = False              'Flag to indiacte if source frequency is in MHz format
    Public csv_number_lines As Integer = 0              'Number of data lines read ion from the CSV data file
    Public csv_number_records As Integer = 0            'Number of valid data records read in from the CSV data file
    Public cvs_profile_selected As Boolean = False      'Flags if a saved profile has been selected
    Public csv_prof_name As String = ""                 'Cvs profile name as selected
    Public Const csv_profile_max_num As Integer = 50    'Maximum number of profiles that can be stored
    Public csv_profile(csv_profile_max_num) As String   'Holds an array of CSV profiles saved
    Public csv_profile_count As Integer = 0             'Number of csv profiles stored

    'Scan125 output file variables
    Public scan125_file As String = ""                           'Output Scan125 file specification
    Public scan125_chan(number_channels) As String               'Array to hold the channel number
    Public scan125_chan_name(number_channels) As String          'Array to hold the channel name/tag
    Public scan125_freq(number_channels) As String               'Array to hold the channel frequency
    Public scan125_mod(number_channels) As String                'Array to hold the channel modulation mode
    Public scan125_tone(number_channels) As String               'Array to hold the channel CTCSS/DCS code
    Public scan125_delay(number_channels) As String              'Array to hold the channel delay timer
    Public scan125_lout(number_channels) As String               'Array to hold the channel Lock out flag
    Public scan125_pri(number_channels) As String                'Array to hold the channel Priority Flag

    'Other global variables
    Dim errors_actions As String = ""                                               'Variable used to build errors and actions taken/required text output
    Public valid_name_chars As String = " ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz1234567890!@#$%&*()-/<>.?"    'Valid characters for programming the Scanner Tag Names
    Public valid_chars As String = " 1234567890-=!£$%^&*()_+qwertyuiop[]QWERTYUIOP{}asdfghjkl;'#ASDFGHJKL:@~\zxcvbnm,./|ZXCVBNM<>?"
    Public valid_freq_raw_digits As String = "0123456789"                           'Valid digits for a raw format frequency string  
    Public valid_freq_digits As String = ".0123456789"                              'Valid digits for a frequency string 
    Public valid_modes As String = "AM FM AUTO"                                     'Validl Modes for a program 

    Public main_form_pos_x As Integer = 10              'Default screen possition of the main form
    Public main_form_pos_y As Integer = 10

    Public myproces As System.Diagnostics.Process
    Public process_name As System.Diagnostics.ProcessStartInfo

    'My Procedures
    '=============

    'Form Close Event Sub Routine
    Private Sub Form_FormClosing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) _
        Handles MyBase.FormClosing
        'Ensure INI file is updated on exist
        WriteProgramIniFile()
    End Sub

    Public Sub New()
        'Initialise form controls
        InitializeComponent()
    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        Dim index As Integer
        'Set program directory into configuration variable
        program_directory = My.Application.Info.DirectoryPath
        'Set the starting file directory
        file_directory = My.Application.Info.DirectoryPath

        'Extracts the Version Number
        version = My.Application.Info.Version.ToString
        'Build Program Banner
        banner_txt = prog & " © " & author & " " & year & " V" & version
        file_copyright_header = "! " & banner_txt
        program_banner = banner_txt & banner_msg
        'Applys program banner to form label
        Me.Text = program_banner

        'Show the form
        Me.Show()

        'Initialise form controls
        InitControls()
        'Read in the program Ini File
        ReadProgramIniFile()
        'Add the Banks
        For index = 1 To number_banks
            ComboBoxBank.Items.Add(CStr(index).PadLeft(2, pad_zero))
        Next
        'Add the Bank Channels
        For index = 1 To number_bank_channels
            ComboBoxBankChan.Items.Add(CStr(index).PadLeft(2, pad_zero))
        Next
        'Add the Channels
        For index = 1 To number_channels
            ComboBoxChannel.Items.Add(CStr(index).PadLeft(3, pad_zero))
        Next

        'Set the bank, bank channel and channel numbers to reflect next empty position, or for a new file to the start of the bank list
        ComboBoxBank.Text = CStr(target_bank).PadLeft(2, pad_zero)
        ComboBoxBankChan.Text = CStr(target_bank_chan).PadLeft(2, pad_zero)
        ComboBoxChannel.Text = CStr(target_channel).PadLeft(3, pad_zero)

    End Sub

    'Help Menu Drop-down Sub Routine
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dim help_msg = "Hello"

        help_msg = "Scan125Convert          http://www.scanner-tools.example/scan125/" & vbCr & vbLf & _
         "============== " & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "This is a simple utility program that can read CSV files and create Scan125 Control Program data files." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "The program has mouse over hover help information for all controls and input fields. " & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "This is a simple and sequential process and the controls/fields will be enabled in sequence guiding you through the process." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "The process has the following steps:" & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "1) Use the 'File' Menu Item to open a chosen CSV file.  The 'Source CSV File' field will display the full file specification.  In addition the 'Scan125 Output File' field will display the path and name of the output file to be created.  You can change this.  Note!  If you have not already selected a 'CSV Profile' then the source file will be opened/displayed in your computer's default program for CSV files so you can see on which line/row the first proper CSV data entry starts and in which columns the various data fields are located." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "2) Select a 'CSV Profile' (if you have one stored) or use the 'Row' and 'Column' drop-down selections to select the appropriate values for the CSV file format you have.  In addition you must select the correct 'Frequency Format Form." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "3) If you are not using a saved CSV profile then you can choose to save the data you have justed entered as a new profile.  Up to " & csv_profile_max_num & " profiles can be saved." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "4) Select a 'Target Location' for the data to be stored in the scanner.  You can do by 'Bank' and 'Bank Channel' or by absolute 'Channel' number." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "5) Press the 'Create Scan125 Data Format File' button.  During the create process the data is validated and any errors encountered will be displayed along with the action taken by the program." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "6) The created file can now be loaded into the Scan125 Control Program via that program's 'Load Scanner Settings' menu item." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "As mentioned above the program will check for data errors during the conversion process.  Those errors found will be indicated along with the action taken by the program.  Some examples are:  An Tag/Alpha name this is too long will be truncated, an incorrect frequency will be changed to 1.0000MHz, an invalid modulation will be changed to AUTO, etc.  Please carefully check all errors and correct as appropriate." & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         "Happy scanning :) " & vbCr & vbLf & _
         " " & vbCr & vbLf & _
         ""

        FormHelp.RichTextBoxHelp.Text = help_msg
        FormHelp.Show()
    End Sub

    'File Menu Drop Down Option Press Procedures
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click

        'Initialise form controls
        InitControls()

        'Open the requested file
        Do
            OpenFileDialog.InitialDirectory = file_directory
            OpenFileDialog.FileName = ""
            OpenFileDialog.Filter = "CSV Data File (*.csv)|*.csv"
            OpenFileDialog.AddExtension = True
            OpenFileDialog.ValidateNames = True
            OpenFileDialog.ShowDialog()
            Dim selected_file As String
            If Not IsNothing(OpenFileDialog.FileName) Then
                'Save selected file details
                selected_file = OpenFileDialog.FileName
                If selected_file = "" Then
                    'If no csv file specified then return
                    Exit Sub
                End If
                'File exists so path and file specification is correct
                file_directory = System.IO.Path.GetDirectoryName(selected_file)
                csv_file = selected_file
                'Read csv file data and parse
                ReadCsvFile(csv_file)
                If Not cvs_profile_selected Then
                    'If a valid csv profile is being used (the same file format) then we don't have to display the file in a text editor
                    'Now open the source file in the computers default app for csv files so the user can see the correct start and field locations
                    Try
                        Process.Start(csv_file)
                        Me.BringToFront()
                    Catch
                        MsgBox("Failed to open " & csv_file)
                    End Try
                End If
                Exit Do
            End If
        Loop
        'Write the source and output file details to the window controls
        TextBoxSourceFile.Text = csv_file
        TextBoxSourceFile.Enabled = True
        'Derive the scan125 file spec from the csv file spec and then update the control
        scan125_file = Mid(csv_file, 1, Len(csv_file) - 4) & "_part.txt"
        TextBoxOutputFile.Text = scan125_file
        TextBoxOutputFile.Enabled = True
        'Enbable/Disable controls to allow next steps
        ComboBoxLoadCSVProfile.Enabled = True
        ComboBoxCSVStarts.Enabled = True
        ButtonCreate.Enabled = True
    End Sub

    'Combobox CSV Data Starts index change event
    Private Sub ComboBoxCSVStarts_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxCSVStarts.SelectedIndexChanged
        'Save the value selected
        csv_start_row = CInt(ComboBoxCSVStarts.Text)
        'Enable next step
        ComboBoxFreqCol.Enabled = True
    End Sub

    'Combobox Frequency Column index change event
    Private Sub ComboBoxFreqCol_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxFreqCol.SelectedIndexChanged
        'Save the value selected
        csv_freq_col = CInt(ComboBoxFreqCol.Text)
        If csv_freq_col >= csv_last_col Then
            csv_last_col = csv_freq_col
        End If
        'Enable next step
        ComboBoxModCol.Enabled = True
    End Sub

    'Combobox Modulation Column index change event
    Private Sub ComboBoxModCol_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxModCol.SelectedIndexChanged
        'Save the value selected
        csv_mod_col = CInt(ComboBoxModCol.Text)
        If csv_mod_col >= csv_last_col Then
            csv_last_col = csv_mod_col
        End If
        'Enable next step
        ComboBoxNameCol.Enabled = True
    End Sub

    'Combobox Name/Alpha Tag Column index change event
    Private Sub ComboBoxNameCol_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxNameCol.SelectedIndexChanged
        'Save the value selected
        csv_name_col = CInt(ComboBoxNameCol.Text)
        If csv_name_col >= csv_last_col Then
            csv_last_col = csv_name_col
        End If
        'Enable next step
        ComboBoxFreqFormat.Enabled = True
    End Sub

    'Combobox Frequency Format index change event
    Private Sub ComboBoxFreqFormat_SelectedIndexChanged(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) Handles ComboBoxFreqFormat.SelectedIndexChanged
        'Get the drop down index value selected
        csv_freq_index = ComboBoxFreqFormat.SelectedIndex
        'Assign index value to variables and flags
        Select Case csv_freq_index
            Case 0
                csv_freq_raw = True
                csv_freq_khz = False
                csv_freq_mhz = False
            Case 1
                csv_freq_raw = False
                csv_freq_khz = True
                csv_freq_mhz = False
            Case 2
                csv_freq_raw = False
                csv_freq_khz = False
                csv_freq_mhz = True
            Case Else
                MsgBox("Frequency Format not selected or unknown!")
        End Select
        'Enable the save profile textbox
        TextBoxSaveCSVProfile.Enabled = True
    End Sub

    'Initialise key controls
    Private Sub InitControls()
        'Disable all controls
        TextBoxSourceFile.Enabled = False
        TextBoxOutputFile.Enabled = False
        ComboBoxLoadCSVProfile.Enabled = False
        ComboBoxFreqCol.Enabled = False
        ComboBoxModCol.Enabled = False
        ComboBoxNameCol.Enabled = False
        ComboBoxFreqFormat.Enabled = False
        TextBoxSaveCSVProfile.Enabled = False
        If Not cvs_profile_selected Then
            'A selected profile keeps its frequency format for the next file
            csv_freq_raw = False
            csv_freq_khz = False
            csv_freq_mhz = False
        End If
        ButtonSaveProfile.Enabled = False
        ButtonDeleteProfile.Enabled = False
        ButtonCreate.Enabled = False
    End Sub


    Private Sub ComboBoxLoadCSVProfile_SelectedIndexChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ComboBoxLoadCSVProfile.SelectedIndexChanged
        'Load the selected profile setting
        Dim profile As String
        Dim position As Integer
        'Save profile name
        csv_prof_name = ComboBoxLoadCSVProfile.Text
        cvs_profile_selected = True

        profile = ComboBoxLoadCSVProfile.Text
        position = InStr(profile, ",")

        ComboBoxCSVStarts.Text = Mid(profile, position + 1, 2)
        csv_start_row = CInt(Mid(profile, position + 1, 2))
        position = position + 3

        ComboBoxFreqCol.Text = Mid(profile, position + 1, 2)
        csv_freq_col = CInt(Mid(profile, position + 1, 2))
        position = position + 3

        ComboBoxModCol.Text = Mid(profile, position + 1, 2)
        csv_mod_col = CInt(Mid(profile, position + 1, 2))
        position = position + 3

        ComboBoxNameCol.Text = Mid(profile, position + 1, 2)
        csv_name_col = CInt(Mid(profile, position + 1, 2))
        position = position + 3

        'Retrieve the drop down index value
        csv_freq_index = CInt(Mid(profile, position + 1, 2))
        Select Case csv_freq_index
            Case 0
                ComboBoxFreqFormat.Text = "nnnnnnnn  RAW"
                csv_freq_raw = True
                csv_freq_khz = False
                csv_freq_mhz = False
            Case 1
                ComboBoxFreqFormat.Text = "nnnnnnn.n kHz"
                csv_freq_raw = False
                csv_freq_khz = True
                csv_freq_mhz = False
            Case 2
                ComboBoxFreqFormat.Text = "nnnn.nnnn MHz"
                csv_freq_raw = False
                csv_freq_khz = False
                csv_freq_mhz = True
            Case Else
                MsgBox("Frequency Format not selected or unknown!")
        End Select

        ButtonDeleteProfile.Enabled = True

        'Disable all controls
        ComboBoxFreqCol.Enabled = False
        ComboBoxModCol.Enabled = False
        ComboBoxNameCol.Enabled = False
        ComboBoxFreqFormat.Enabled = False
        TextBoxSaveCSVProfile.Enabled = False

    End Sub

    Private Sub TextBoxSaveCSVProfile_TextChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles TextBoxSaveCSVProfile.TextChanged
        Dim profile_text As String
        Dim index As Integer
        profile_text = ""
        'Get text from box
        profile_text = TextBoxSaveCSVProfile.Text
        If profile_text <> "" Then
            ButtonSaveProfile.Enabled = True
        Else
            ButtonSaveProfile.Enabled = False
        End If
        'Check if characters typed in are valid
        For index = 1 To Len(profile_text)
            If InStr(valid_name_chars, Mid(profile_text, index, 1)) = 0 Then
                'Character is invalid
                MsgBox("Invalid character " & Mid(profile_text, index, 1) & " in profile name!")
                ButtonSaveProfile.Enabled = False
                Exit For
            End If
        Next
        'Build the profile string
        SaveCsvProfile(profile_text)
    End Sub

    Private Sub SaveCsvProfile(ByVal profile_name As String)
        csv_prof_name = profile_name & "," & CStr(csv_start_row).PadLeft(2, pad_zero) & "," & CStr(csv_freq_col).PadLeft(2, pad_zero) & "," & CStr(csv_mod_col).PadLeft(2, pad_zero) & "," & CStr(csv_name_col).PadLeft(2, pad_zero) & "," & CStr(csv_freq_index).PadLeft(2, pad_zero)
        Exit Sub
    End Sub

    Private Sub ButtonSaveProfile_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ButtonSaveProfile.Click
        'Save a new csv profile to the profile array
        If csv_profile_count = csv_profile_max_num Then
            MsgBox("You already have maximum number of " & csv_profile_max_num & " profiles defined!")
            Exit Sub
        End If
        csv_profile_count = csv_profile_count + 1
        csv_profile(csv_profile_count) = csv_prof_name
        ComboBoxLoadCSVProfile.Items.Add(csv_prof_name)
        ComboBoxLoadCSVProfile.Enabled = True
    End Sub

    Private Sub WriteProgramIniFile()
        'Subroutine to write out the program ini file
        Dim file_text As String
        Dim index As Integer

        'Build Ini File 
        file_text = ""

        'Write out the program identification text
        file_text = "! Scan125Convert Program Ini File " & valid_file_header_convert & vbCrLf
        'Program copyright line
        file_text = file_text & file_copyright_header & vbCrLf
        'Set comments in INI File warning 
        file_text = file_text & "! Comments added to this file will be removed!" & vbCrLf

        'Write settings
        file_text = file_text & "ini_main_form_pos_x=" & CStr(Me.Location.X) & vbCrLf
        file_text = file_text & "ini_main_form_pos_y=" & CStr(Me.Location.Y) & vbCrLf
        If csv_profile_count > 0 Then
            'Write all stored profiles
            For index = 1 To csv_profile_count
                file_text = file_text & "ini_csv_profile=" & csv_profile(index) & vbCrLf
            Next
        End If
        'Writes the file out to disk
        Try
            My.Computer.FileSystem.WriteAllText(ini_file, file_text, False)
        Catch exp As Exception
            MsgBox("File Write Error : " & exp.Message)
        End Try
    End Sub

    Private Sub ReadProgramIniFile()
        'Subrotine to read in the program Ini file
        Dim ini_text As String          'String holding content of file
        Dim ch As String                'One character from the string
        Dim index As Integer
        Dim max As Integer
        Dim line As String
        Dim valid_line_chars As String = valid_chars & vbCr & vbLf
        Dim string_value As String
        Dim comma_location As Integer

        If My.Computer.FileSystem.FileExists(ini_file) Then
            'Ini File Exists
            'Read in file
            Try
                ini_text = My.Computer.FileSystem.ReadAllText(ini_file)
            Catch exp As Exception
                MsgBox("File Read Error : " & exp.Message)
                Exit Sub
            End Try
            'Parse file
            max = Len(ini_text)
            line = ""
            For index = 1 To max
                'Extract a line
                ch = Mid(ini_text, index, 1)
                If InStr(valid_line_chars, ch) > 0 Then
                    'Character is valid
                    If (ch = ";") Or (ch = vbCr) Or (ch = vbLf) Or (ch = ChrW(3)) Then
                        'Command termination character so act on completed line
                        line = LTrim(line)
                        'Note: Keyword and value must not have spaces between them
                        If Mid(line, 1, 20) = "ini_main_form_pos_x=" Then
                            main_form_pos_x = CInt(Val(Mid(line, 21)))
                            If main_form_pos_x <= 0 Then
                                main_form_pos_x = 10
                            End If
                        ElseIf Mid(line, 1, 20) = "ini_main_form_pos_y=" Then
                            main_form_pos_y = CInt(Val(Mid(line, 21)))
                            If main_form_pos_y <= 0 Then
                                main_form_pos_y = 10
                            End If
                        ElseIf Mid(line, 1, 16) = "ini_csv_profile=" Then
                            If csv_profile_count + 1 > csv_profile_max_num Then
                                MsgBox("You already have maximum number of " & csv_profile_max_num & " profiles defined!")
                            Else
                                string_value = Mid(line, 17)
                                If string_value = "" Then
                                    'Ignore empty profiles
                                Else
                                    'Valid profile
                                    csv_profile_count = csv_profile_count + 1
                                    comma_location = InStr(string_value, ",")
                                    csv_profile(csv_profile_count) = string_value
                                    ComboBoxLoadCSVProfile.Items.Add(string_value)

                                    csv_start_row = CInt(Mid(string_value, comma_location + 1, 2))
                                    comma_location = comma_location + 3
                                    csv_freq_col = CInt(Mid(string_value, comma_location + 1, 2))
                                    comma_location = comma_location + 3
                                    csv_mod_col = CInt(Mid(string_value, comma_location + 1, 2))
                                    comma_location = comma_location + 3
                                    csv_name_col = CInt(Mid(string_value, comma_location + 1, 2))
                                    comma_location = comma_location + 3
                                    csv_freq_index = CInt(Mid(string_value, comma_location + 1, 2))
                                    ComboBoxLoadCSVProfile.Enabled = True

                                End If
                            End If
                        ElseIf InStr(valid_comment_chars, Mid(line, 1, 1)) > 0 Then
                            'Ignore comment lines
                        ElseIf Mid(line, 1, 19) = "ini_file_directory=" Then
                            'File Saved Directory
                            file_directory = Mid(line, 20)
                        End If
                        line = ""
                    Else
                        line = line & ch
                    End If
                End If
            Next
            Me.Location = New Point(main_form_pos_x, main_form_pos_y)
        Else
            'No ini file found
            ini_text = ""
        End If

    End Sub

    Private Sub ButtonDeleteProfile_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ButtonDeleteProfile.Click
        Dim index As Integer
        Dim max As Integer
        Dim selected_text As String
        'Delete the currently selected profile name from the menu and saved list
        If ComboBoxLoadCSVProfile.Text = "" Then
            'No profile selected
            ButtonDeleteProfile.Enabled = False
            Exit Sub
        End If
        'Profile selected
        ButtonDeleteProfile.Enabled = True
        selected_text = ComboBoxLoadCSVProfile.Text
        For index = 1 To csv_profile_count
            If selected_text = csv_profile(index) Then
                'Match found
                Exit For
            End If
        Next
        For max = index To (csv_profile_count - 1)
            csv_profile(max) = csv_profile(max + 1)
        Next
        'Set last enrty to a blank
        csv_profile(csv_profile_max_num) = ""
        'Decrement culumative number of saved profiles
        csv_profile_count = csv_profile_count - 1
        'Reassign profile names to drop down controls
        ComboBoxLoadCSVProfile.Items.Clear()
        For index = 1 To csv_profile_count
            ComboBoxLoadCSVProfile.Items.Add(csv_profile(index))
        Next
        'Clear all controls as no profile is selected
        ComboBoxLoadCSVProfile.Text = ""
        ComboBoxCSVStarts.Text = ""
        ComboBoxFreqCol.Text = ""
        ComboBoxModCol.Text = ""
        ComboBoxNameCol.Text = ""
        ComboBoxFreqFormat.Text = ""
        TextBoxSaveCSVProfile.Text = ""
        If csv_profile_count = 0 Then
            'If no profile left then disable 
            ComboBoxLoadCSVProfile.Enabled = False
        End If
    End Sub

    Private Function make_bank_channel_text(ByVal channel As Integer) As String
        'Provide the bank channel text from the given absolute channel number
        Dim bank_text As String
        Dim bank_number As Integer
        Dim bank_channel As Integer
        '1-50 Bank 1
        'Work out Bank Number
        If (channel > 0) And (channel <= number_bank_channels) Then
            'Bank 1
            bank_number = 1
            bank_channel = channel - 0
        End If
        If (channel > number_bank_channels) And (channel <= 100) Then
            bank_number = 2
            bank_channel = channel - number_bank_channels
        End If
        If (channel > 100) And (channel <= 150) Then
            bank_number = 3
            bank_channel = channel - 100
        End If
        If (channel > 150) And (channel <= 200) Then
            bank_number = 4
            bank_channel = channel - 150
        End If
        If (channel > 200) And (channel <= 250) Then
            bank_number = 5
            bank_channel = channel - 200
        End If
        If (channel > 250) And (channel <= 300) Then
            bank_number = 6
            bank_channel = channel - 250
        End If
        If (channel > 300) And (channel <= 350) Then
            bank_number = 7
            bank_channel = channel - 300
        End If
        If (channel > 350) And (channel <= 400) Then
            bank_number = 8
            bank_channel = channel - 350
        End If
        If (channel > 400) And (channel <= 450) Then
            bank_number = 9
            bank_channel = channel - 400
        End If
        If (channel > 450) And (channel <= 500) Then
            bank_number = 10
            bank_channel = channel - 450
        End If
        bank_text = CStr(bank_number) & " - " & CStr(bank_channel)
        ComboBoxBank.Text = CStr(bank_number).PadLeft(2, pad_zero)
        ComboBoxBankChan.Text = CStr(bank_channel).PadLeft(2, pad_zero)

        make_bank_channel_text = bank_text
    End Function

    Private Function make_channel_number(ByVal bank As Integer, ByVal bank_channel As Integer) As Integer
        'Provide the channel number from the given bank and bank channels
        Dim channel As Integer = 0
        channel = ((bank - 1) * number_bank_channels) + bank_channel
        make_channel_number = channel
    End Function

    Private Sub ComboBoxBank_SelectedIndexChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ComboBoxBank.SelectedIndexChanged
        'Set the bank, bank channel and channel numbers to reflect next empty position, then block user adjustments to Channel control
        target_bank = CInt(ComboBoxBank.Text)
        ComboBoxBankChan.Text = CStr(target_bank_chan).PadLeft(2, pad_zero)
        ComboBoxChannel.Text = CStr(make_channel_number(target_bank, target_bank_chan)).PadLeft(3, pad_zero)
    End Sub

    Private Sub ComboBoxBankChan_SelectedIndexChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ComboBoxBankChan.SelectedIndexChanged
        'Set the bank, bank channel and channel numbers to reflect next empty position, then block user adjustments to Channel control
        target_bank_chan = CInt(ComboBoxBankChan.Text)
        ComboBoxChannel.Text = CStr(make_channel_number(target_bank, target_bank_chan)).PadLeft(3, pad_zero)
    End Sub

    Private Sub ComboBoxChannel_SelectedIndexChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ComboBoxChannel.SelectedIndexChanged
        'Set the Bank number and Bank Channel number as required
        Dim bank_text As String = ""
        target_channel = CInt(ComboBoxChannel.Text)
        bank_text = make_bank_channel_text(target_channel)
    End Sub

    Function Freq_to_Raw(ByVal frequency As String, ByVal output_channel As Integer) As String
        'Convert a frequency (of any format) to the equivalent Raw Scanner Frequency
        'If the freqeuncy is invalid or too high then a frequency of 1.0000 MHz is assigned
        Dim raw_frequency As String = ""
        Dim int_limit As Integer
        Dim max_characters As Integer
        Dim max_characters_frac As Integer
        Dim pos As Integer = 0
        Dim frac As String
        Dim int As String = ""

        frac = ""
        int_limit = 0
        max_characters = 4
        max_characters_frac = 4

        If csv_freq_khz Then
            int_limit = 8
            max_characters = 7
            max_characters_frac = 1
        End If
        If csv_freq_mhz Then
            int_limit = 4
            max_characters = 4
            max_characters_frac = 4
        End If

        'Find the "." character
        pos = InStr(frequency, ".")
        If (pos = 0) Or (pos - 1 > max_characters) Then
            If (Len(frequency) > int_limit) Or (pos - 1 > max_characters) Then
                'Frequency is outside range
                errors_actions = errors_actions & "Frequency " & frequency & " in Channel " & output_channel & " exceeds 9999MHz. Frequency changed to 1.0000 MHz." & vbCrLf
                raw_frequency = "00010000"
            Else
                'Frequency has no .
                raw_frequency = frequency.PadLeft(max_characters, pad_zero)
                raw_frequency = raw_frequency.PadRight(max_characters + max_characters_frac, pad_zero)
            End If
        Else
            int = Mid(frequency, 1, pos - 1)
            int = int.PadLeft(max_characters, pad_zero)
            frac = Mid(frequency, pos + 1)
            frac = frac.PadRight(max_characters_frac, pad_zero)
            'Make output raw frequency
            raw_frequency = int & frac
            'Ensure raw frequency is limited to 8 characters
            raw_frequency = Mid(raw_frequency, 1, 8)
        End If

        Freq_to_Raw = raw_frequency

    End Function

    Private Sub WriteScan125PartialDataFile(ByVal data_file As String)
        'For use with CVS File Import
        Dim field_num As Integer
        Dim value As String
        Dim end_location As Integer
        Dim field_length As Integer
        Dim start_location As Integer
        Dim file_data As String = ""
        Dim index2 As Integer
        Dim chan_num As Integer
        Dim line_data As String
        Dim valid_chars As String = ""
        Dim valid_data As Boolean = True
        Dim index As Integer
        Dim name_index As Integer
        Dim freq_index As Integer

        file_data = "! Scan125 Scanner Data File - " & valid_file_header & " - " & valid_file_data_part & vbCrLf
        file_data = file_data & file_copyright_header & vbCrLf
        file_data = file_data & "! Comments added to this file will be removed!" & vbCrLf
        file_data = file_data & "! PLEASE DO NOT EDIT OR MESS WITH THIS FILE" & vbCrLf

        field_num = 0
        start_location = 0
        end_location = 0
        field_length = 0
        index2 = 0
        value = ""
        line_data = ""
        chan_num = 0
        errors_actions = ""

        'Initialise loop vars
        csv_number_records = 0
        current_channel = 0
        start_location = 1
        end_location = 1
        field_length = end_location - start_location

        For index = csv_start_row To csv_number_lines
            csv_number_records = csv_number_records + 1

            current_channel = current_channel + 1
            field_num = 0
            start_location = 1
            end_location = 1
            field_length = end_location - start_location
            'Write Out Channel Number
            chan_num = target_channel - 1 + current_channel
            scan125_chan(current_channel) = CStr(chan_num)

            'Terminate the line so the last field is also processed
            line_data = csv_data(index) & ","
            For index2 = 1 To Len(line_data)
                If Mid(line_data, index2, 1) = "," Then
                    'End of field
                    field_num = field_num + 1
                    'Extract field data
                    end_location = index2 - 1
                    field_length = end_location - start_location + 1
                    value = Mid(line_data, start_location, field_length)
                    'Write field data
                    If field_num = csv_name_col Then
                        scan125_chan_name(current_channel) = value
                        'Write name/alpha tag field
                        For name_index = 1 To Len(value)
                            If InStr(valid_name_chars, Mid(value, name_index, 1)) = 0 Then
                                'Character is invalid
                                errors_actions = errors_actions & "Invalid character " & Mid(value, name_index, 1) & " in Channel " & chan_num & " Name!  Name truncated to " & Mid(value, 1, name_index - 1) & vbCrLf
                                scan125_chan_name(current_channel) = Mid(value, 1, name_index - 1)
                                Exit For
                            End If
                        Next
                    ElseIf field_num = csv_freq_col Then
                        scan125_freq(current_channel) = value
                        'Write frequency field
                        If (csv_freq_raw) Then
                            valid_chars = valid_freq_raw_digits
                        Else
                            valid_chars = valid_freq_digits
                        End If
                        valid_data = True
                        For freq_index = 1 To Len(value)
                            If InStr(valid_chars, Mid(value, freq_index, 1)) = 0 Then
                                'Character is invalid
                                errors_actions = errors_actions & "Invalid character " & Mid(value, freq_index, 1) & " in Channel " & chan_num & " Frequency!  Frequency changed to 1.0000 MHz." & vbCrLf
                                valid_data = False
                                Exit For
                            End If
                        Next
                        If valid_data Then
                            If csv_freq_raw Then
                                scan125_freq(current_channel) = value.PadLeft(8, pad_zero)
                            Else
                                scan125_freq(current_channel) = Freq_to_Raw(value, chan_num)
                            End If
                        Else
                            scan125_freq(current_channel) = "00010000"
                        End If
                    ElseIf field_num = csv_mod_col Then
                        scan125_mod(current_channel) = value
                        'Write modulation mode field
                        If (value <> "FM") And (value <> "AM") And (value <> "NFM") And (value <> "AUTO") Then
                            'Mode is not correct
                            errors_actions = errors_actions & "Mode " & value & " in Channel " & chan_num & " is not a valid mode!  Mode changed to AUTO" & vbCrLf
                            scan125_mod(current_channel) = "AUTO"
                        End If
                    End If
                    scan125_tone(current_channel) = "0"
                    scan125_delay(current_channel) = "2"
                    scan125_lout(current_channel) = "1"
                    scan125_pri(current_channel) = "0"

                    'Start at new field location
                    start_location = index2 + 1
                    end_location = index2 + 1
                    field_length = end_location - start_location + 1

                End If

            Next
            If chan_num = number_channels Then
                MsgBox("Target Channel (" & target_channel & ") and channels to be processed have reached maximum allowed channel number (" & number_channels & ")!" & vbCrLf & "Converstion will continue but some channel data will be lost!")
                Exit For
            End If
        Next

        For index2 = 1 To csv_number_records
            file_data = file_data & "CIN=" & scan125_chan(index2) & "," & scan125_chan_name(index2) & "," & scan125_freq(index2) & "," & scan125_mod(index2) & "," & scan125_tone(index2) & "," & scan125_delay(index2) & "," & scan125_lout(index2) & "," & scan125_pri(index2) & vbCrLf
            If CInt(scan125_chan(index2)) = number_channels Then Exit For
        Next
        'Writes the file out to disk
        Try
            My.Computer.FileSystem.WriteAllText(data_file, file_data, False)
            'Display Errors/Actions for Information
            If errors_actions <> "" Then
                MsgBox(errors_actions)
            End If
        Catch exp As Exception
            MsgBox("File Write Error : " & exp.Message)
            Exit Sub
        End Try
        errors_actions = ""

    End Sub

    'Read csv data into an string array
    Private Sub ReadCsvFile(ByVal data_file As String)
        'Subroutine to read csv file and extracts entires to be used into config arrays
        Dim program_data As String      'String holding content of file
        Dim ch As String                'One character from the string
        Dim index As Integer
        Dim index2 As Integer
        Dim max As Integer
        Dim line As String = ""
        Dim line_skip As Boolean = False
        Dim valid_line_chars As String

        csv_number_lines = 0
        'Clear csv data string array
        For index2 = 1 To csv_max_number_lines
            csv_data(index2) = ""
        Next
        valid_line_chars = valid_chars & vbCr & vbLf
        If My.Computer.FileSystem.FileExists(data_file) Then
            'File Exists
            'Read in file
            Try
                program_data = My.Computer.FileSystem.ReadAllText(data_file)
            Catch exp As Exception
                MsgBox("File Read Error : " & exp.Message)
                Exit Sub
            End Try

            'Parse file
            max = Len(program_data)
            line = ""
            For index = 1 To max
                'Extract a line
                ch = Mid(program_data, index, 1)
                If InStr(valid_line_chars, ch) > 0 Then
                    'Character is valid
                    If (ch = ";") Or (ch = vbCr) Or (ch = vbLf) Then
                        'Command termination character so act on completed line
                        If Not line_skip Then
                            'Line is a proper data line so add line to csv data array
                            csv_number_lines = csv_number_lines + 1
                            csv_data(csv_number_lines) = line
                            If csv_number_lines = csv_max_number_lines Then
                                MsgBox("Maximum number of allowed CSV file lines (" & csv_max_number_lines & ") has been reached!" & vbCrLf & "These can still be converted but excess channel data will not be processed!")
                                Exit Sub
                            End If
                            line = ""
                            line_skip = True
                            Continue For
                        End If
                    Else
                        'Character is a valid character but not a terminator so extract it
                        line = line & ch
                    End If
                    line_skip = False
                End If
            Next
            If line <> "" Then
                'Store the last line when the file does not end with a line break
                csv_number_lines = csv_number_lines + 1
                csv_data(csv_number_lines) = line
            End If
        Else
            'No file found
            program_data = ""
        End If
    End Sub


    'Perform Convert Button Press Event
    Private Sub ButtonCreate_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles ButtonCreate.Click

        'Write the partial Scan125 data file under the name the output field shows
        scan125_file = TextBoxOutputFile.Text
        WriteScan125PartialDataFile(scan125_file)
    End Sub

    'About Menu Drop-down Sub Routine
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox.Show()
    End Sub

End Class
