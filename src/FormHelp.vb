''' <summary>
''' Help window class, opened from FormMain's Help menu to show RichTextBoxHelp's text.
''' </summary>
Public Class FormHelp

End Class
