''' <summary>
''' Fills the About window when it loads, using the program name, author, year and website held as
''' shared members of FormMain and the running assembly's version. The OK button closes the window.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        'Show the program details held by the main form
        Me.Text = "About " & FormMain.prog
        LabelProductName.Text = FormMain.prog
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelCopyright.Text = "© " & FormMain.author & " " & FormMain.year
        LabelWebsite.Text = FormMain.website_url
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
