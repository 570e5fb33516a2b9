''' <summary>
''' Shown with ShowDialog at the start of Main_Load. SplashTimer runs while it is visible and
''' closes it at the first tick, so the start goes on.
''' </summary>
Public Class Splash1
    Private Sub Splash1_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        SplashTimer.Enabled = Visible
    End Sub

    Private Sub SplashTimer_Tick(sender As Object, e As EventArgs) Handles SplashTimer.Tick
        Close()
    End Sub
End Class
