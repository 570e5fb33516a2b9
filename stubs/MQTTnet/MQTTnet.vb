' Stand-in for the MQTTnet 3.x client library, which is not served for net48 here. It holds
' only the members that ProcessView Client calls, and speaks MQTT 3.1.1 over TCP for real:
' CONNECT with the client id and credentials, SUBSCRIBE waiting for SUBACK, PUBLISH with the
' message's QoS and retain flag (at-least-once waits for PUBACK), and each incoming PUBLISH
' handed to the received handler on the client's reader thread. Keep-alive is off.
Imports System.Collections.Generic
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports System.Threading.Tasks
Imports MQTTnet.Client.Connecting
Imports MQTTnet.Client.Disconnecting
Imports MQTTnet.Client.Options

Namespace Global.MQTTnet

    Public Class MqttFactory
        ''' <summary>
        ''' Returns the concrete MqttClient here, while MQTTnet's CreateMqttClient returns the
        ''' IMqttClient interface.
        ''' </summary>
        Public Function CreateMqttClient() As Client.MqttClient
            Return New Client.MqttClient()
        End Function
    End Class

    Public Class MqttApplicationMessage
        Public Property Topic As String
        Public Property Payload As Byte()
        ''' <summary>
        ''' A plain Integer (0 or 1 from the builder) in this stub, while MQTTnet types this
        ''' property as the MqttQualityOfServiceLevel enum.
        ''' </summary>
        Public Property QualityOfServiceLevel As Integer
        Public Property Retain As Boolean
    End Class

    Public Class MqttApplicationMessageBuilder
        Private ReadOnly _message As New MqttApplicationMessage With {.Payload = New Byte() {}}

        Public Function WithTopic(topic As String) As MqttApplicationMessageBuilder
            _message.Topic = topic
            Return Me
        End Function

        Public Function WithPayload(payload As String) As MqttApplicationMessageBuilder
            _message.Payload = Encoding.UTF8.GetBytes(payload)
            Return Me
        End Function

        Public Function WithAtLeastOnceQoS() As MqttApplicationMessageBuilder
            _message.QualityOfServiceLevel = 1
            Return Me
        End Function

        Public Function WithRetainFlag(Optional value As Boolean = True) As MqttApplicationMessageBuilder
            _message.Retain = value
            Return Me
        End Function

        ''' <summary>
        ''' Hands back the same message object on every call, so builder calls made after Build also
        ''' change messages already built; MQTTnet's Build creates a new message each time.
        ''' </summary>
        Public Function Build() As MqttApplicationMessage
            Return _message
        End Function
    End Class

    Public Class MqttApplicationMessageReceivedEventArgs
        Public Sub New(applicationMessage As MqttApplicationMessage)
            Me.ApplicationMessage = applicationMessage
        End Sub

        Public ReadOnly Property ApplicationMessage As MqttApplicationMessage
    End Class

End Namespace

Namespace Global.MQTTnet.Client.Connecting
    ''' <summary>
    ''' Carries no data in this stub, while MQTTnet's connected event args report the connect
    ''' result.
    ''' </summary>
    Public Class MqttClientConnectedEventArgs
    End Class
End Namespace

Namespace Global.MQTTnet.Client.Disconnecting
    ''' <summary>
    ''' Carries no data in this stub, while MQTTnet's disconnected event args report the exception
    ''' that ended the connection.
    ''' </summary>
    Public Class MqttClientDisconnectedEventArgs
    End Class
End Namespace

Namespace Global.MQTTnet.Client.Options

    Public Class MqttClientOptions
        Public Property ClientId As String
        Public Property Server As String
        Public Property Port As Integer = 1883
        Public Property UserName As String
        Public Property Password As String
    End Class

    Public Class MqttClientOptionsBuilder
        Private ReadOnly _options As New MqttClientOptions

        Public Function WithClientId(clientId As String) As MqttClientOptionsBuilder
            _options.ClientId = clientId
            Return Me
        End Function

        Public Function WithTcpServer(server As String, Optional port As Integer? = Nothing) As MqttClientOptionsBuilder
            _options.Server = server
            If port.HasValue Then _options.Port = port.Value
            Return Me
        End Function

        Public Function WithCredentials(userName As String, password As String) As MqttClientOptionsBuilder
            _options.UserName = userName
            _options.Password = password
            Return Me
        End Function

        Public Function Build() As MqttClientOptions
            Return _options
        End Function
    End Class

End Namespace

Namespace Global.MQTTnet.Client

    Public Class MqttClient
        Private _options As MqttClientOptions
        Private _tcp As TcpClient
        Private _stream As NetworkStream
        Private _nextPacketId As Integer
        Private ReadOnly _writeLock As New Object
        Private ReadOnly _pending As New Dictionary(Of Integer, TaskCompletionSource(Of Byte()))
        Private _received As Action(Of MqttApplicationMessageReceivedEventArgs)
        Private _connected As Action(Of MqttClientConnectedEventArgs)
        Private _disconnected As Action(Of MqttClientDisconnectedEventArgs)

        Public ReadOnly Property IsConnected As Boolean

        Public Sub UseApplicationMessageReceivedHandler(handler As Action(Of MqttApplicationMessageReceivedEventArgs))
            _received = handler
        End Sub

        Public Sub UseConnectedHandler(handler As Action(Of MqttClientConnectedEventArgs))
            _connected = handler
        End Sub

        Public Sub UseDisconnectedHandler(handler As Action(Of MqttClientDisconnectedEventArgs))
            _disconnected = handler
        End Sub

        ''' <summary>
        ''' Runs on a pool thread, so a caller may Wait on it from the UI thread. Throws when the
        ''' broker can't be reached or refuses the CONNECT.
        ''' </summary>
        Public Function ConnectAsync(options As MqttClientOptions) As Task
            ' Returns a plain Task, and a refused CONNECT throws InvalidOperationException with
            ' the reason in its text; MQTTnet returns a Task of MqttClientConnectResult and throws
            ' MqttConnectingFailedException instead.
            _options = options
            Return Task.Run(AddressOf Open)
        End Function

        Public Function ReconnectAsync() As Task
            If _options Is Nothing Then Throw New InvalidOperationException("The client has never been connected.")
            Return Task.Run(AddressOf Open)
        End Function

        Public Function DisconnectAsync() As Task
            Return Task.Run(Sub()
                                If Not IsConnected Then Return
                                WritePacket(&HE0, New List(Of Byte))
                                _IsConnected = False
                                _tcp.Close()
                            End Sub)
        End Function

        Public Async Function SubscribeAsync(topic As String) As Task
            Dim id As Integer = NextPacketId()
            Dim body As New List(Of Byte) From {CByte(id >> 8), CByte(id And &HFF)}
            AddString(body, topic)
            body.Add(0)
            Dim ack As Byte() = Await SendAndWait(&H82, body, id).ConfigureAwait(False)
            ' A failure code in the SUBACK throws here, while MQTTnet's SubscribeAsync returns a
            ' result that lists each topic's code and does not throw for a refused topic.
            If ack(2) = &H80 Then Throw New InvalidOperationException("The server refused the subscription to " & topic & ".")
        End Function

        Public Function PublishAsync(topic As String, payload As String) As Task
            Return PublishAsync(New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).Build())
        End Function

        Public Async Function PublishAsync(message As MqttApplicationMessage) As Task
            Dim header As Integer = &H30 Or (message.QualityOfServiceLevel << 1) Or If(message.Retain, 1, 0)
            Dim body As New List(Of Byte)
            AddString(body, message.Topic)
            If message.QualityOfServiceLevel = 0 Then
                body.AddRange(message.Payload)
                EnsureConnected()
                WritePacket(header, body)
            Else
                Dim id As Integer = NextPacketId()
                body.Add(CByte(id >> 8))
                body.Add(CByte(id And &HFF))
                body.AddRange(message.Payload)
                Await SendAndWait(header, body, id).ConfigureAwait(False)
            End If
        End Function

        Private Sub Open()
            Dim tcp As New TcpClient()
            tcp.Connect(_options.Server, _options.Port)
            Dim stream As NetworkStream = tcp.GetStream()
            Dim body As New List(Of Byte)
            AddString(body, "MQTT")
            body.Add(4)
            Dim flags As Integer = 2
            If _options.UserName IsNot Nothing Then flags = flags Or &H80
            If _options.UserName IsNot Nothing And _options.Password IsNot Nothing Then flags = flags Or &H40
            body.AddRange({CByte(flags), 0, 0})
            AddString(body, _options.ClientId)
            If (flags And &H80) <> 0 Then AddString(body, _options.UserName)
            If (flags And &H40) <> 0 Then AddString(body, _options.Password)
            Dim ack As Byte() = Nothing
            Try
                Write(stream, &H10, body)
                If ReadPacket(stream, ack) >> 4 <> 2 OrElse ack(1) <> 0 Then
                    Throw New InvalidOperationException("Connecting with MQTT server failed (" & RefusalReason(If(ack.Length > 1, ack(1), 0)) & ").")
                End If
            Catch
                tcp.Close()
                Throw
            End Try
            _tcp = tcp
            _stream = stream
            _IsConnected = True
            Dim reader As New Thread(Sub() ReadLoop(stream)) With {.IsBackground = True}
            reader.Start()
            If _connected IsNot Nothing Then _connected(New MqttClientConnectedEventArgs())
        End Sub

        Private Shared Function RefusalReason(code As Integer) As String
            Select Case code
                Case 1
                    Return "UnacceptableProtocolVersion"
                Case 2
                    Return "IdentifierRejected"
                Case 3
                    Return "ServerUnavailable"
                Case 4
                    Return "BadUserNameOrPassword"
                Case 5
                    Return "NotAuthorized"
            End Select
            Return "UnexpectedReply"
        End Function

        Private Sub ReadLoop(stream As NetworkStream)
            Try
                Do
                    Dim body As Byte() = Nothing
                    Dim header As Integer = ReadPacket(stream, body)
                    Select Case header >> 4
                        Case 3
                            Dim qos As Integer = (header >> 1) And 3
                            Dim topicLength As Integer = body(0) * 256 + body(1)
                            Dim position As Integer = 2 + topicLength
                            If qos > 0 Then
                                WritePacket(&H40, New List(Of Byte) From {body(position), body(position + 1)})
                                position += 2
                            End If
                            Dim payload(body.Length - position - 1) As Byte
                            Array.Copy(body, position, payload, 0, payload.Length)
                            Dim message As New MqttApplicationMessage With {
                                .Topic = Encoding.UTF8.GetString(body, 2, topicLength), .Payload = payload,
                                .QualityOfServiceLevel = qos, .Retain = (header And 1) = 1}
                            If _received IsNot Nothing Then _received(New MqttApplicationMessageReceivedEventArgs(message))
                        Case 4, 9
                            Dim waiter As TaskCompletionSource(Of Byte()) = Nothing
                            SyncLock _pending
                                If _pending.TryGetValue(body(0) * 256 + body(1), waiter) Then _pending.Remove(body(0) * 256 + body(1))
                            End SyncLock
                            If waiter IsNot Nothing Then waiter.TrySetResult(body)
                    End Select
                Loop
            Catch
            End Try
            If stream IsNot _stream Then Return
            _IsConnected = False
            _tcp.Close()
            SyncLock _pending
                For Each waiter In _pending.Values
                    waiter.TrySetException(New InvalidOperationException("The connection to the MQTT server was closed."))
                Next
                _pending.Clear()
            End SyncLock
            If _disconnected IsNot Nothing Then _disconnected(New MqttClientDisconnectedEventArgs())
        End Sub

        Private Function SendAndWait(header As Integer, body As List(Of Byte), id As Integer) As Task(Of Byte())
            EnsureConnected()
            Dim waiter As New TaskCompletionSource(Of Byte())(TaskCreationOptions.RunContinuationsAsynchronously)
            SyncLock _pending
                _pending(id) = waiter
            End SyncLock
            WritePacket(header, body)
            Return waiter.Task
        End Function

        Private Sub EnsureConnected()
            If Not IsConnected Then Throw New InvalidOperationException("The MQTT client is not connected.")
        End Sub

        Private Function NextPacketId() As Integer
            Return Interlocked.Increment(_nextPacketId) Mod 65535 + 1
        End Function

        Private Sub WritePacket(header As Integer, body As List(Of Byte))
            SyncLock _writeLock
                Write(_stream, header, body)
            End SyncLock
        End Sub

        Private Shared Sub Write(stream As NetworkStream, header As Integer, body As List(Of Byte))
            Dim packet As New List(Of Byte) From {CByte(header)}
            Dim remaining As Integer = body.Count
            Do
                Dim digit As Integer = remaining Mod 128
                remaining \= 128
                packet.Add(CByte(If(remaining > 0, digit Or 128, digit)))
            Loop While remaining > 0
            packet.AddRange(body)
            stream.Write(packet.ToArray(), 0, packet.Count)
        End Sub

        Private Shared Function ReadPacket(stream As NetworkStream, ByRef body As Byte()) As Integer
            Dim header As Integer = ReadByte(stream)
            Dim length As Integer = 0
            Dim multiplier As Integer = 1
            Dim digit As Integer
            Do
                digit = ReadByte(stream)
                length += (digit And 127) * multiplier
                multiplier *= 128
            Loop While (digit And 128) <> 0
            body = New Byte(length - 1) {}
            Dim done As Integer = 0
            While done < length
                Dim count As Integer = stream.Read(body, done, length - done)
                If count = 0 Then Throw New InvalidOperationException("The MQTT server closed the connection.")
                done += count
            End While
            Return header
        End Function

        Private Shared Function ReadByte(stream As NetworkStream) As Integer
            Dim value As Integer = stream.ReadByte()
            If value < 0 Then Throw New InvalidOperationException("The MQTT server closed the connection.")
            Return value
        End Function

        Private Shared Sub AddString(body As List(Of Byte), text As String)
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(text)
            body.Add(CByte(bytes.Length >> 8))
            body.Add(CByte(bytes.Length And &HFF))
            body.AddRange(bytes)
        End Sub
    End Class

End Namespace
