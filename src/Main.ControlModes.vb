' Sends the control mode picked in one of four mode combo boxes to an MQTT broker, with one
' handler per box. Each handler turns the box's index into a text payload and builds a topic from
' the controller chosen in ControlCmBx plus its own fixed mode suffix. It then publishes through
' the shared mqClient. All four read the shared Isloaded flag and act only while it is True, so
' index changes made before then send nothing. The client must already be connected elsewhere; if
' it is not, the user sees a message box and nothing is queued for later.
Imports MQTTnet
Imports MQTTnet.Client

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Publishes the first mode box's choice. As an Async Sub, it hands control back to the UI
    ''' thread at the Await and resumes when the publish completes.
    ''' </summary>
    Private Async Sub CModeCmBx1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx1.SelectedIndexChanged
        Try

            If Isloaded = True Then
                Dim payload As String = "Auto"
                Dim topic As String = ""

                ' Any index other than 1 or 2 leaves the default "Auto". This includes -1, the
                ' index when nothing is selected.
                Select Case CModeCmBx1.SelectedIndex
                    Case 0
                        payload = "Auto"
                    Case 1
                        payload = "Man"
                    Case 2
                        payload = "Off"
                End Select
                ' The controller box is zero-based, but the topic number is one-based. For
                ' example, controller index 2 with this box gives "F4T/C3/CMode1".
                topic = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode1"

                'if the Client is connected, we can publish messages
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


                        Await mqClient.PublishAsync(mqMessage)

                    Catch ex As Exception
                        ' Publish failures are shown to the user. Errors elsewhere in the handler
                        ' fall to the outer Catch and are dropped without notice.
                        MessageBox.Show(ex.Message)
                    End Try

                Else
                    MessageBox.Show("ProcessView Client is not connected, please establish a good connection!")
                End If


            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same flow as the first handler, for the second mode box and the CMode2 topic.
    ''' </summary>
    Private Async Sub CModeCmBx2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx2.SelectedIndexChanged
        Try

            If Isloaded = True Then
                Dim payload As String = "Auto"
                Dim topic As String = ""

                Select Case CModeCmBx2.SelectedIndex
                    Case 0
                        payload = "Auto"
                    Case 1
                        payload = "Man"
                    Case 2
                        payload = "Off"
                End Select
                ' For example, controller index 0 gives "F4T/C1/CMode2".
                topic = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode2"
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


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

    ''' <summary>
    ''' Follows the same flow for the third box, publishing to CMode3 under the selected controller.
    ''' </summary>
    Private Async Sub CModeCmBx3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx3.SelectedIndexChanged
        Try

            If Isloaded = True Then
                Dim payload As String = "Auto"
                Dim topic As String = ""

                Select Case CModeCmBx3.SelectedIndex
                    Case 0
                        payload = "Auto"
                    Case 1
                        payload = "Man"
                    Case 2
                        payload = "Off"
                End Select
                topic = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode3"
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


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

    ''' <summary>
    ''' Follows the same flow for the fourth box, publishing to CMode4 under the selected
    ''' controller.
    ''' </summary>
    Private Async Sub CModeCmBx4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CModeCmBx4.SelectedIndexChanged

        Try

            If Isloaded = True Then
                Dim payload As String = "Auto"
                Dim topic As String = ""

                Select Case CModeCmBx4.SelectedIndex
                    Case 0
                        payload = "Auto"
                    Case 1
                        payload = "Man"
                    Case 2
                        payload = "Off"
                End Select
                topic = "F4T/C" & (ControlCmBx.SelectedIndex + 1).ToString & "/CMode4"
                If mqClient.IsConnected Then


                    Try
                        ' prepare the message
                        Dim mqMessage = New MqttApplicationMessageBuilder().WithTopic(topic).WithPayload(payload).WithAtLeastOnceQoS().WithRetainFlag(False).Build()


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
