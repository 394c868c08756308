''' <summary>
''' Fills the About window's caption and labels from the application's assembly information on load,
''' and closes the window when OK is clicked.
''' </summary>
Public Class AboutBox
    Private Sub AboutBox_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "About " & My.Application.Info.Title
        LblTitle.Text = My.Application.Info.Title
        LblVersion.Text = "Version " & My.Application.Info.Version.ToString
        LblDescription.Text = My.Application.Info.Description
        LblCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
