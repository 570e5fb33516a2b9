Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Options

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Keeps this machine's settings folder aside while the tests run, clears the broker's retained
''' controller topics and starts the UI thread that the program's forms live on.
''' </summary>
Public Class AppFixture
    Implements IDisposable

    Public Shared ReadOnly SettingsFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient", "Settings")
    Private ReadOnly KeptFolder As String = SettingsFolder & ".kept-by-tests"

    Public Sub New()
        ' A run that was stopped leaves the kept folder, and a test's folder where it stood.
        If Directory.Exists(KeptFolder) And Directory.Exists(SettingsFolder) Then Directory.Delete(SettingsFolder, True)
        If Directory.Exists(SettingsFolder) Then Directory.Move(SettingsFolder, KeptFolder)
        Ui.Start()
        Process.Start("mosquitto_sub", "-h 127.0.0.1 -t F4T/# -t PV/# --remove-retained -W 1").WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(SettingsFolder) Then Directory.Delete(SettingsFolder, True)
        If Directory.Exists(KeptFolder) Then Directory.Move(KeptFolder, SettingsFolder)
    End Sub
End Class

<CollectionDefinition("App")>
Public Class AppCollection
    Implements ICollectionFixture(Of AppFixture)
End Class

''' <summary>
''' One thread with a message loop, as the program has: every form call goes through Run. A timer
''' on another thread notes each message box's text and answers it with Answer, also a box that a
''' pool thread shows while the UI thread waits. While Hold is set, boxes stay open.
''' </summary>
Public Class Ui
    Public Shared Answer As DialogResult = DialogResult.OK
    Public Shared Hold As Boolean
    Public Shared ReadOnly Messages As New List(Of String)
    Private Shared Marshal As Control
    Private Shared Answerer As Threading.Timer

    Public Shared Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim failure As Exception = Nothing
        Dim loopThread As New Thread(Sub()
                                         Try
                                             Marshal = New Control()
                                             Marshal.CreateControl()
                                             Dim handle As IntPtr = Marshal.Handle
                                         Catch ex As Exception
                                             failure = ex
                                         End Try
                                         ready.Set()
                                         If failure Is Nothing Then Application.Run()
                                     End Sub) With {.IsBackground = True}
        loopThread.SetApartmentState(ApartmentState.STA)
        loopThread.Start()
        ready.WaitOne()
        If failure IsNot Nothing Then Throw New Exception("Windows Forms did not start: " & failure.GetBaseException().Message, failure)
        Answerer = New Threading.Timer(AddressOf AnswerMessageBoxes, Nothing, 100, 100)
    End Sub

    Private Shared Sub AnswerMessageBoxes(state As Object)
        If Hold Then Return
        Try
            For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
                If box.GetType().Name = "MessageBoxForm" AndAlso box.Tag Is Nothing Then
                    Dim reply As DialogResult = Answer
                    box.BeginInvoke(New Action(Sub() box.DialogResult = reply))
                    box.Tag = "answered"
                    SyncLock Messages
                        Messages.Add(CStr(box.GetType().GetProperty("UIAMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                    End SyncLock
                End If
            Next
        Catch ex As InvalidOperationException
            ' The list of open forms changed while it was read, or a box has no window yet to
            ' answer through; the next tick tries again.
        End Try
    End Sub

    Public Shared Sub Run(action As Action)
        Dim failure As Exception = Nothing
        Marshal.Invoke(New Action(Sub()
                                      Try
                                          action()
                                      Catch ex As Exception
                                          failure = ex
                                      End Try
                                  End Sub))
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Shared Function Read(Of T)(getter As Func(Of T)) As T
        Dim value As T
        Run(Sub() value = getter())
        Return value
    End Function

    Public Shared Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 15)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        While Not Read(condition)
            If DateTime.Now > deadline Then Throw New TimeoutException("The program did not get there in " & seconds & " s.")
            Thread.Sleep(50)
        End While
    End Sub

    Public Shared Function OpenBoxes() As Integer
        Return Read(Function() Application.OpenForms.Cast(Of Form).Count(Function(box) box.GetType().Name = "MessageBoxForm"))
    End Function

    Public Shared Sub Forget()
        SyncLock Messages
            Messages.Clear()
        End SyncLock
    End Sub

    Public Shared Function Said(text As String) As Boolean
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        Do
            SyncLock Messages
                If Messages.Contains(text) Then Return True
            End SyncLock
            Thread.Sleep(50)
        Loop While DateTime.Now < deadline
        Return False
    End Function
End Class

''' <summary>
''' Starts and ends the program's main form the way My.MyApplication does, each start with the
''' Shared state of a new process.
''' </summary>
Public Class App
    Public Shared Function Start(Optional answer As DialogResult = DialogResult.OK) As Main
        Ui.Answer = answer
        Ui.Hold = False
        Ui.Forget()
        ' What a failed test left open goes, as it would with its process.
        Ui.Run(Sub()
                   For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                       If TypeOf open Is Main Then Quit(open)
                       open.Close()
                   Next
               End Sub)
        Return Ui.Read(Function()
                           Main.Setting = New ServerParameters
                           Main.SavedValues = New DataTable
                           Main.ActControl = 1
                           Main.ComStatus = ""
                           Dim form As Main = ProcessViewClient.My.MyProject.Forms.Main
                           form.Show()
                           Return form
                       End Function)
    End Function

    Public Shared Sub Quit(form As Main)
        Ui.Run(Sub()
                   If form.mqClient IsNot Nothing AndAlso form.mqClient.IsConnected Then form.mqClient.DisconnectAsync().Wait()
                   form.Close()
               End Sub)
    End Sub

    ''' <summary>Writes ClientSettings.XML with the program's own XmlFile.SaveXML.</summary>
    Public Shared Sub Configure(port As Integer, enable As Boolean, Optional user As String = "tester")
        Directory.CreateDirectory(AppFixture.SettingsFolder)
        Dim setting As New ServerParameters With {.RemoteServer = "127.0.0.1", .ServerPort = port, .ServerUN = user, .ServerPW = "pw", .ServerEnable = enable}
        Assert.True(XmlFile.SaveXML(Path.Combine(AppFixture.SettingsFolder, "ClientSettings.XML"), setting, GetType(ServerParameters)))
    End Sub

    ''' <summary>Calls one of the form's event handlers, as its control would.</summary>
    Public Shared Sub Handle(form As Object, handler As String)
        Ui.Run(Sub() form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty}))
    End Sub
End Class

''' <summary>A second client on the local broker, the controllers' side of the topics.</summary>
Public Class Peer
    Implements IDisposable

    Private ReadOnly Client As MqttClient = New MqttFactory().CreateMqttClient()
    Private ReadOnly Received As New List(Of MqttApplicationMessage)

    Public Sub New(ParamArray topics() As String)
        Client.UseApplicationMessageReceivedHandler(Sub(e)
                                                        SyncLock Received
                                                            Received.Add(e.ApplicationMessage)
                                                        End SyncLock
                                                    End Sub)
        Client.ConnectAsync(New MqttClientOptionsBuilder().WithClientId("peer" & Guid.NewGuid().ToString("N")).WithTcpServer("127.0.0.1", 1883).Build()).Wait()
        For Each topic In topics
            Client.SubscribeAsync(topic).Wait()
        Next
    End Sub

    Public Sub Publish(topic As String, payload As String)
        Client.PublishAsync(New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS().WithRetainFlag(True).Build()).Wait()
    End Sub

    Public Function Message(topic As String) As MqttApplicationMessage
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        Do
            SyncLock Received
                Dim found = Received.FirstOrDefault(Function(m) m.Topic = topic)
                If found IsNot Nothing Then Return found
            End SyncLock
            Thread.Sleep(50)
        Loop While DateTime.Now < deadline
        Throw New TimeoutException("Nothing came on " & topic & ".")
    End Function

    Public Function Text(topic As String) As String
        Return Encoding.UTF8.GetString(Message(topic).Payload)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Client.DisconnectAsync().Wait()
    End Sub
End Class

''' <summary>
''' A broker on a free local port for one client: it takes the CONNECT and the first
''' subscriptions, then drops the connection at the next SUBSCRIBE or at the first PUBLISH.
''' </summary>
Public Class DroppingBroker
    Private ReadOnly Listener As New TcpListener(IPAddress.Loopback, 0)
    Public ReadOnly Port As Integer

    Public Sub New(subscriptions As Integer)
        Listener.Start()
        Port = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Dim serving As New Thread(Sub() Serve(subscriptions)) With {.IsBackground = True}
        serving.Start()
    End Sub

    Private Sub Serve(subscriptions As Integer)
        Try
            Using client As TcpClient = Listener.AcceptTcpClient()
                Listener.Stop()
                Dim stream As NetworkStream = client.GetStream()
                Do
                    Dim header As Integer = stream.ReadByte()
                    Dim length As Integer = 0, shift As Integer = 0, digit As Integer
                    Do
                        digit = stream.ReadByte()
                        length += (digit And 127) << shift
                        shift += 7
                    Loop While digit >= 128
                    Dim body As Byte() = New BinaryReader(stream).ReadBytes(length)
                    If header >> 4 = 1 Then
                        stream.Write({&H20, 2, 0, 0}, 0, 4)
                    ElseIf header >> 4 = 8 And subscriptions > 0 And body.Length = length Then
                        subscriptions -= 1
                        stream.Write({&H90, 3, body(0), body(1), 0}, 0, 5)
                    Else
                        Exit Do
                    End If
                Loop
            End Using
        Catch ex As IOException
            ' The client went first.
        End Try
    End Sub
End Class
