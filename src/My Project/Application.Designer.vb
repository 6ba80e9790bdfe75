Namespace My

    'Application start: FormMain is the main window
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FormMain
        End Sub

    End Class

End Namespace
