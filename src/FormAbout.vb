''' <summary>
''' Shows the running assembly's version number in the About box's label.
''' </summary>
Public Class FormAbout

    Private Sub FormAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub
End Class
