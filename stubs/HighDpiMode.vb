' Stand-in, compiled into the program: .NET 5+ Windows Forms has HighDpiMode and
' Application.SetHighDpiMode, which My/CustomEventArgs.vb calls; net48 under Mono has neither.
' Visual Basic finds Windows.Forms in the root namespace before the imports, so this is what
' that file uses. The mode is never applied, and SetHighDpiMode says so.
Namespace Windows.Forms

    Public Enum HighDpiMode
        DpiUnaware
        SystemAware
        PerMonitor
        PerMonitorV2
        DpiUnawareGdiScaled
    End Enum

    Public Class Application
        Public Shared Function SetHighDpiMode(highDpiMode As HighDpiMode) As Boolean
            Return False
        End Function
    End Class

End Namespace
