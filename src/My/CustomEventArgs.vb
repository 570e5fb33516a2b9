' Sets the application's high-DPI mode at startup. The stored mode, or SystemAware if none is
' stored, goes to the ApplyHighDpiMode handlers, which may change it. The final value is applied
' before the base startup runs.
Namespace My

    Partial Friend Class MyApplication

        Public Event ApplyHighDpiMode As ApplyHighDpiModeEventHandler

        Public Delegate Sub ApplyHighDpiModeEventHandler(sender As Object, e As ApplyHighDpiModeEventArgs)

        Private _highDpiMode As Windows.Forms.HighDpiMode?

        ''' <summary>
        ''' Reads SystemAware while nothing has been set, so the getter never touches an empty
        ''' nullable.
        ''' </summary>
        Friend Property HighDpiMode As Windows.Forms.HighDpiMode
            Get
                If _highDpiMode.HasValue Then
                    Return _highDpiMode.Value
                End If
                Return Windows.Forms.HighDpiMode.SystemAware
            End Get
            Set(value As Windows.Forms.HighDpiMode)
                _highDpiMode = value
            End Set
        End Property

        Protected Overrides Function OnInitialize(commandLineArgs As ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Dim args = New ApplyHighDpiModeEventArgs(If(_highDpiMode Is Nothing, Windows.Forms.HighDpiMode.SystemAware, _highDpiMode))
            RaiseEvent ApplyHighDpiMode(Me, args)
            ' Applies whatever mode the handlers left in args, so it must come after the event.
            ' Windows Forms only honours it before the first window is created.
            Windows.Forms.Application.SetHighDpiMode(args.HighDpiMode)

            Return MyBase.OnInitialize(commandLineArgs)
        End Function

    End Class

    Public Class ApplyHighDpiModeEventArgs
        Inherits EventArgs

        Public Property HighDpiMode As Windows.Forms.HighDpiMode

        Public Sub New(highDpiMode As Windows.Forms.HighDpiMode)
            Me.HighDpiMode = highDpiMode
        End Sub

    End Class

End Namespace
