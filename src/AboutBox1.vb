''' <summary>
''' Fills the About form's caption and labels from the application's assembly information when it
''' loads, and closes the form when OK is clicked.
''' </summary>
Public Class AboutBox1
    Private Sub AboutBox1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Text = "About " & My.Application.Info.Title
        LabelTitle.Text = My.Application.Info.Title
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString
        LabelDescription.Text = My.Application.Info.Description
    End Sub
    Private Sub OKButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
