''' <summary>
''' Puts Main.Version into the version label when the form loads.
''' </summary>
Public Class About
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VersionLbl.Text = Main.Version
    End Sub
End Class
