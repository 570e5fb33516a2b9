' Turns the profile buttons and the profile drop-down on this form into MQTT commands for one
' controller, the one numbered by ActControl (1 to 10). Each handler maps ActControl to a topic of
' the form "F4T/C{n}/{command}", builds a text payload and publishes it through the shared
' mqClient with at-least-once QoS, but only while that client reports it is connected. The Start,
' Stop, Pause, Resume and profile-change commands ask for confirmation and prefix their payload
' with ClientID1 and "#". Refresh publishes a bare "True" with no prompt.
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Options
Imports System.Security.Cryptography

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Publishes a refresh request for the current controller. There is no confirmation and no
    ''' message when disconnected, so a click made while offline does nothing visible. For example,
    ''' ActControl = 3 gives the topic "F4T/C3/Res".
    ''' </summary>
    Private Async Sub RefreshBtn_Click(sender As Object, e As EventArgs) Handles RefreshBtn.Click
        ' Keeps this single-space value as the topic if ActControl is outside 1 to 10, because no
        ' Case matches then.
        Dim topic As String = " "
        Dim payload As String = "True"
        Select Case ActControl
            Case 1
                topic = "F4T/C1/Res"
            Case 2
                topic = "F4T/C2/Res"
            Case 3
                topic = "F4T/C3/Res"
            Case 4
                topic = "F4T/C4/Res"
            Case 5
                topic = "F4T/C5/Res"
            Case 6
                topic = "F4T/C6/Res"
            Case 7
                topic = "F4T/C7/Res"
            Case 8
                topic = "F4T/C8/Res"
            Case 9
                topic = "F4T/C9/Res"
            Case 10
                topic = "F4T/C10/Res"
        End Select
        If mqClient.IsConnected Then
            Try
                ' The retain flag is set here only, so the broker keeps this message as the
                ' topic's last value and hands it to clients that subscribe later. The command
                ' handlers below publish unretained messages.
                Dim message = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS.WithRetainFlag(True).Build()
                ' Because this is an Async Sub event handler, control returns to the UI at this
                ' Await. The continuation resumes on the UI thread, so the MessageBox in the Catch
                ' can be shown directly.
                Await mqClient.PublishAsync(message)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If


    End Sub
    ''' <summary>
    ''' Sends the start command after a Yes/No prompt. Unlike Stop, Pause and Resume, the Try here
    ''' wraps the whole handler, including the prompt and the topic choice, so any failure along the
    ''' way ends in one message box.
    ''' </summary>
    Private Async Sub StartBtn_Click(sender As Object, e As EventArgs) Handles StartBtn.Click
        Try
            If MessageBox.Show("Are you sure you want to start the Profile?", "Start Profile",
                        MessageBoxButtons.YesNo) = DialogResult.Yes Then

                ' Stays empty if ActControl is outside 1 to 10.
                Dim topic As String = ""
                Dim payload As String
                Select Case ActControl
                    Case 1
                        topic = "F4T/C1/Start"
                    Case 2
                        topic = "F4T/C2/Start"
                    Case 3
                        topic = "F4T/C3/Start"
                    Case 4
                        topic = "F4T/C4/Start"
                    Case 5
                        topic = "F4T/C5/Start"
                    Case 6
                        topic = "F4T/C6/Start"
                    Case 7
                        topic = "F4T/C7/Start"
                    Case 8
                        topic = "F4T/C8/Start"
                    Case 9
                        topic = "F4T/C9/Start"
                    Case 10
                        topic = "F4T/C10/Start"
                End Select
                ' Tags the command with this client's ID, using "#" as the separator. For example,
                ' if ClientID1 is "abc", the payload becomes "abc#True".
                payload = ClientID1 & "#True"

                ' Checking IsConnected before publishing turns an offline click into a readable
                ' prompt instead of an exception text. The later handlers repeat this check.
                If mqClient.IsConnected Then
                    Dim message = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS.WithRetainFlag(False).Build()
                    Await mqClient.PublishAsync(message)
                Else
                    MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sends the stop command the same way Start does, but the Try covers only the
    ''' build-and-publish step. An error from the prompt or the topic choice is therefore not caught
    ''' here.
    ''' </summary>
    Private Async Sub StopBtn_Click(sender As Object, e As EventArgs) Handles StopBtn.Click
        If MessageBox.Show("Are you sure you want to stop the Profile?", "Stop Profile",
                       MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim topic As String = ""
            Dim payload As String
            Select Case ActControl
                Case 1
                    topic = "F4T/C1/Stop"
                Case 2
                    topic = "F4T/C2/Stop"
                Case 3
                    topic = "F4T/C3/Stop"
                Case 4
                    topic = "F4T/C4/Stop"
                Case 5
                    topic = "F4T/C5/Stop"
                Case 6
                    topic = "F4T/C6/Stop"
                Case 7
                    topic = "F4T/C7/Stop"
                Case 8
                    topic = "F4T/C8/Stop"
                Case 9
                    topic = "F4T/C9/Stop"
                Case 10
                    topic = "F4T/C10/Stop"
            End Select
            ' The payload matches Start's: the client ID, then "#True". Only the topic's last
            ' segment tells the commands apart.
            payload = ClientID1 & "#True"
            If mqClient.IsConnected Then
                Try
                    Dim message = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS.WithRetainFlag(False).Build()
                    Await mqClient.PublishAsync(message)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
            End If


        End If
    End Sub

    ''' <summary>
    ''' Sends the pause command. The topic is declared before the prompt, but it is only given a
    ''' value after the user answers Yes.
    ''' </summary>
    Private Async Sub PauseBtn_Click(sender As Object, e As EventArgs) Handles PauseBtn.Click
        Dim topic As String = ""
        If MessageBox.Show("Are you sure you want to Pause the Profile?", "Pause Profile",
                       MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Select Case ActControl
                Case 1
                    topic = "F4T/C1/Pause"
                Case 2
                    topic = "F4T/C2/Pause"
                Case 3
                    topic = "F4T/C3/Pause"
                Case 4
                    topic = "F4T/C4/Pause"
                Case 5
                    topic = "F4T/C5/Pause"
                Case 6
                    topic = "F4T/C6/Pause"
                Case 7
                    topic = "F4T/C7/Pause"
                Case 8
                    topic = "F4T/C8/Pause"
                Case 9
                    topic = "F4T/C9/Pause"
                Case 10
                    topic = "F4T/C10/Pause"
            End Select
            ' Again the client ID followed by "#True". With ActControl = 10, the message goes to
            ' "F4T/C10/Pause".
            Dim payload As String = ClientID1 & "#True"
            If mqClient.IsConnected Then
                Try
                    Dim message = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS.WithRetainFlag(False).Build()
                    Await mqClient.PublishAsync(message)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sends the resume command, built the same way as Pause, to the "Resume" topic.
    ''' </summary>
    Private Async Sub ResumeBtn_Click(sender As Object, e As EventArgs) Handles ResumeBtn.Click
        Dim topic As String = ""
        If MessageBox.Show("Are you sure you want to Resume the Profile?", "Resume Profile",
                       MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Select Case ActControl
                Case 1
                    topic = "F4T/C1/Resume"
                Case 2
                    topic = "F4T/C2/Resume"
                Case 3
                    topic = "F4T/C3/Resume"
                Case 4
                    topic = "F4T/C4/Resume"
                Case 5
                    topic = "F4T/C5/Resume"
                Case 6
                    topic = "F4T/C6/Resume"
                Case 7
                    topic = "F4T/C7/Resume"
                Case 8
                    topic = "F4T/C8/Resume"
                Case 9
                    topic = "F4T/C9/Resume"
                Case 10
                    topic = "F4T/C10/Resume"
            End Select

            ' Same payload as the other commands, sent to "F4T/C{n}/Resume".
            Dim payload As String = ClientID1 & "#True"
            If mqClient.IsConnected Then
                Try
                    Dim message = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS.WithRetainFlag(False).Build()
                    Await mqClient.PublishAsync(message)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Asks the controller to switch its active profile to the item the user just picked.
    ''' SelectionChangeCommitted is raised by the user's choice, not by code that sets the
    ''' selection, so changing the selection from code sends nothing.
    ''' </summary>
    Private Async Sub ProfileCmBx_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ProfileCmBx.SelectionChangeCommitted
        Dim topic As String = ""
        ' Reads the status text box as the profile state. Only the exact texts "Running" and
        ' "Paused" block the change, so any other status lets it through.
        If ProfileStatusTxBx.Text = "Running" Or ProfileStatusTxBx.Text = "Paused" Then
            MessageBox.Show("You cannot change an Active Profile while the current profile is running or paused!  Please wait until the profile is done or terminated!")
            ' Leaving here publishes nothing, but the drop-down still shows the item just picked.
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you want to Change the Active Profile?", "Active Profile",
                       MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim FN As String = ""
            ' The selected item's text becomes the profile name sent to the controller.
            FN = ProfileCmBx.SelectedItem.ToString
            Select Case ActControl
                Case 1
                    topic = "F4T/C1/PAct"
                Case 2
                    topic = "F4T/C2/PAct"
                Case 3
                    topic = "F4T/C3/PAct"
                Case 4
                    topic = "F4T/C4/PAct"
                Case 5
                    topic = "F4T/C5/PAct"
                Case 6
                    topic = "F4T/C6/PAct"
                Case 7
                    topic = "F4T/C7/PAct"
                Case 8
                    topic = "F4T/C8/PAct"
                Case 9
                    topic = "F4T/C9/PAct"
                Case 10
                    topic = "F4T/C10/PAct"
            End Select
            ' Puts the profile name where the other commands put "True". For example, ClientID1
            ' "abc" and item "Ramp1" give "abc#Ramp1" on "F4T/C{n}/PAct".
            Dim payload As String = ClientID1 & "#" & FN

            If mqClient.IsConnected Then
                Try
                    Dim message = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS.WithRetainFlag(False).Build()
                    Await mqClient.PublishAsync(message)
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Else
                MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
            End If


        End If
    End Sub


End Class
