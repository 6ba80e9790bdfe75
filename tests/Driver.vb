<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Drives a real FormMain in a temporary working folder and answers its modal dialogs as a user would
Public Class Driver
    Implements IDisposable

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Messages As New List(Of String)
    Public FileToPick As String = ""
    Public ReadOnly Form As FormMain
    Private ReadOnly OldFolder As String = Environment.CurrentDirectory
    Private WithEvents DialogTimer As New Timer With {.Interval = 20}

    Public Sub New(Optional ini As String = Nothing)
        Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        If ini IsNot Nothing Then File.WriteAllText(FormMain.ini_file, ini)
        'The timer answers each modal dialog that the form opens, as a user would
        DialogTimer.Start()
        Form = New FormMain()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Function Ctl(name As String) As Control
        Return Form.Controls.Find(name, True)(0)
    End Function

    'Picks an entry of a drop-down list as a user would
    Public Sub Choose(name As String, entry As String)
        Ctl(name).Text = entry
    End Sub

    'Presses a button as a user would
    Public Sub Press(name As String)
        CType(Ctl(name), Button).PerformClick()
    End Sub

    'Writes a CSV file into the folder and opens it through File > Open
    Public Function OpenCsv(csv As String) As String
        FileToPick = Path.Combine(Folder, "list.csv")
        File.WriteAllText(FileToPick, csv)
        Menu("OpenToolStripMenuItem").PerformClick()
        Return FileToPick
    End Function

    Public Function Menu(name As String) As ToolStripMenuItem
        Dim items = Form.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)
        Return items.Concat(items.SelectMany(Function(i) i.DropDownItems.Cast(Of ToolStripMenuItem))).First(Function(i) i.Name = name)
    End Function

    Private Sub DialogTimer_Tick(sender As Object, e As EventArgs) Handles DialogTimer.Tick
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Dim text = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(dialog)))
                dialog.Close()
            ElseIf dialog.GetType().Name = "DialogForm" Then
                'The file dialog: type the file name and press Open, or Cancel when there is none
                Dim buttons = AllControls(dialog).OfType(Of Button)
                If FileToPick = "" Then
                    buttons.First(Function(b) b.Text = "Cancel").PerformClick()
                Else
                    AllControls(dialog).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileToPick
                    buttons.First(Function(b) b.Text = "Open").PerformClick()
                End If
            End If
        Next
    End Sub

    Private Function AllControls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Form.IsDisposed Then Form.Close()
        DialogTimer.Dispose()
        Environment.CurrentDirectory = OldFolder
        Directory.Delete(Folder, True)
    End Sub

End Class
