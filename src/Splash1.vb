''' <summary>
''' Shown with ShowDialog at the start of Main_Load. It closes itself when SplashTimer first ticks,
''' and the start goes on.
''' </summary>
Public Class Splash1
    Private Sub SplashTimer_Tick(sender As Object, e As EventArgs) Handles SplashTimer.Tick
        SplashTimer.Enabled = False
        Close()
    End Sub
End Class
