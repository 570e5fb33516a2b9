Imports MQTTnet
Imports MQTTnet.Client

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Publishes the mode chosen for loop 1 of the controller selected in ControlCmBx. The other
    ''' three handlers differ only in their combo box and the CMode suffix.
    ''' </summary>
    Private Async Sub CModeCmBx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx1.SelectedIndexChanged
        Try

            ' Selection changes made before Isloaded is True publish nothing.
            If Isloaded = True Then
                ' Despite the names, topic holds the payload (the mode text) and message holds the
                ' MQTT topic.
                Dim topic As String = "Auto"
                Dim message As String = ""
                Dim sender1Index As Integer = 0
                sender1Index = CModeCmBx1.SelectedIndex

                ' Index 0, 1, 2 maps to Auto, Man, Off; any other index, including -1 for no
                ' selection, leaves the default "Auto".
                Select Case sender1Index
                    Case 0
                        topic = "Auto"
                    Case 1
                        topic = "Man"
                    Case 2
                        topic = "Off"
                End Select
                ' Controllers are numbered from 1, so ControlCmBx index 0 gives "F4T/C1/CMode1";
                ' with nothing selected there, index -1 gives "F4T/C0/CMode1".
                message = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode1"

                'if the Client is connected, we can publish messages
                If mqClient.IsConnected Then


                    ' At-least-once QoS means the broker may deliver the mode more than once, and
                    ' with no retain flag a subscriber that connects later does not receive it.
                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(message).WithPayload(topic).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


                        ' Publish failures are shown to the operator; the combo box keeps the new
                        ' selection either way.
                        Await mqClient.PublishAsync(mqMessage)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
                End If


            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Async Sub CModeCmBx2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx2.SelectedIndexChanged
        Try

            If Isloaded = True Then
                Dim topic As String = "Auto"
                Dim message As String = ""
                Dim sender2Index As Integer = 0
                sender2Index = CModeCmBx2.SelectedIndex

                Select Case sender2Index
                    Case 0
                        topic = "Auto"
                    Case 1
                        topic = "Man"
                    Case 2
                        topic = "Off"
                End Select
                ' Same as the loop 1 handler, for loop 2.
                message = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode2"
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(message).WithPayload(topic).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


                        Await mqClient.PublishAsync(mqMessage)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
                End If


            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Async Sub CModeCmBx3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx3.SelectedIndexChanged
        Try

            If Isloaded = True Then
                Dim topic As String = "Auto"
                Dim message As String = ""
                Dim sender3Index As Integer = 0
                sender3Index = CModeCmBx3.SelectedIndex

                Select Case sender3Index
                    Case 0
                        topic = "Auto"
                    Case 1
                        topic = "Man"
                    Case 2
                        topic = "Off"
                End Select
                ' Same as the loop 1 handler, for loop 3.
                message = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode3"
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(message).WithPayload(topic).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


                        Await mqClient.PublishAsync(mqMessage)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
                End If


            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Async Sub CModeCmBx4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx4.SelectedIndexChanged

        Try

            If Isloaded = True Then
                Dim topic As String = "Auto"
                Dim message As String = ""
                Dim sender4Index As Integer = 0
                sender4Index = CModeCmBx4.SelectedIndex

                Select Case sender4Index
                    Case 0
                        topic = "Auto"
                    Case 1
                        topic = "Man"
                    Case 2
                        topic = "Off"
                End Select
                ' Same as the loop 1 handler, for loop 4.
                message = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode4"
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(message).WithPayload(topic).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


                        Await mqClient.PublishAsync(mqMessage)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
                End If


            End If

        Catch ex As Exception

        End Try

    End Sub
End Class
