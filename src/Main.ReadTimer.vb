' Refreshes the main form on each ReadTimer tick from shared in-memory tables. The first row of
' CodeTable decides whether the operating controls are enabled. SavedValues holds one row per
' controller, and the row at index ActControl - 1 feeds nearly every box and label. While
' FirstTime is False, the handler also publishes one retained MQTT message on a topic chosen by
' ActControl. Before any row is read, nulls in the first MaximumControllers rows are replaced by a
' single space, and the PStat and PType codes are turned into text columns before those columns
' are shown.
Imports MQTTnet
Imports MQTTnet.Client

Partial Class Main
    Inherits Form

    ''' <summary>
    ''' The handler is Async Sub, so it returns to the message loop at the Await on the publish and
    ''' finishes later on the UI thread, while the timer keeps running. It reads shared fields set
    ''' elsewhere, such as ActControl, FirstTime, NameFlag, FirstTimeProfile, Enabled1, Enabled2,
    ''' ComStatus and PVClientStatus. It also writes back into SavedValues, so the stored table
    ''' changes as well as the screen.
    ''' </summary>
    Private Async Sub ReadTimer_Tick(sender As Object, e As EventArgs) Handles ReadTimer.Tick

        Try


            'Operations needed to check if the process view client is installed and to read the main user information tables. This should only run with scheduled system
            'access interval

            If CodeTable.Rows.Count > 0 Then
                ' Only the first row of CodeTable is used, and its first two cells pass through
                ' User.Decrypt before the comparison. A DBNull cell makes CStr throw, which goes
                ' to the Catch at the end and skips the whole refresh for that tick.
                Dim QMID As String = User.Decrypt(CStr(CodeTable.Rows(0).Item(0)))
                Dim QAC As String = User.Decrypt(CStr(CodeTable.Rows(0).Item(1)))


                ' Both decrypted values must match exactly, QMID "1" and QAC "True". This block
                ' only turns controls on and nothing in this handler turns them off, so once one
                ' tick passes the test they stay enabled even if later ticks fail it.
                If QMID = "1" And QAC = "True" Then
                    ' This list covers the profile commands, setpoint, event, limit and heat/cool
                    ' boxes and the profile selector. The control-mode combo boxes are not in it;
                    ' they are enabled further down, one per non-blank mode column.
                    ActiveProfileTxBx.Enabled = True
                    ProfileStatusTxBx.Enabled = True
                    StartBtn.Enabled = True
                    StopBtn.Enabled = True
                    ResumeBtn.Enabled = True
                    PauseBtn.Enabled = True
                    StepNumTxBx.Enabled = True
                    StepTimeTxBx.Enabled = True
                    StepTypeTxBx.Enabled = True
                    TotalTimeTxBx.Enabled = True
                    Alm1TxBx.Enabled = True
                    Alm2TxBx.Enabled = True
                    ProfileCmBx.Enabled = True
                    SP1TxBx.Enabled = True
                    SP2TxBx.Enabled = True
                    SP3TxBx.Enabled = True
                    SP4TxBx.Enabled = True
                    RefreshBtn.Enabled = True
                    EventTxBx1.Enabled = True
                    EventTxBx2.Enabled = True
                    EventTxBx3.Enabled = True
                    EventTxBx4.Enabled = True
                    EventTxBx5.Enabled = True
                    EventTxBx6.Enabled = True
                    EventTxBx7.Enabled = True
                    EventTxBx8.Enabled = True
                    LimitValueTxBx.Enabled = True
                    LimStateTxBx.Enabled = True
                    HeatTxBx1.Enabled = True
                    CoolTxBx1.Enabled = True
                    HeatTxBx2.Enabled = True
                    CoolTxBx2.Enabled = True
                    HeatTxBx3.Enabled = True
                    CoolTxBx3.Enabled = True
                    HeatTxBx4.Enabled = True
                    CoolTxBx4.Enabled = True
                End If
            End If

            ' Everything else in the refresh waits until SavedValues has at least one row. The
            ' loops below index rows 0 through MaximumControllers - 1, and most reads use row
            ' ActControl - 1 directly. So the table is expected to hold at least
            ' MaximumControllers rows, with ActControl between 1 and that count. A shorter table
            ' throws out of range and the tick ends in the Catch.
            If SavedValues.Rows.Count > 0 Then
                ' ComStatus is shown as it stands, and the connection label turns green only on
                ' the exact text "Connection Opened". Any other text, including an empty one,
                ' takes the not-connected branch.
                ComStatusLbl.Text = ComStatus
                If ComStatus = "Connection Opened" Then
                    ComLbl.Text = "Connected to Server"
                    ComLbl.ForeColor = Color.DarkGreen
                    ' ClientID1 is shown only while connected; the other branch replaces it with
                    ' "N/A".
                    ClientIDLbl.Text = "Client ID#: " & ClientID1
                Else
                    ComLbl.Text = "Not Connected to Server"
                    ComLbl.ForeColor = Color.Black
                    ClientIDLbl.Text = "Client ID#: N/A"
                    PVClientStatus = False
                End If

                ' The client shows as on-line only while PVClientStatus is True, so the branch
                ' above, which clears it, shows it off-line.
                If PVClientStatus = True And ControlCmBx.Items.Count > 0 Then
                    ' Both tests must hold, so an empty ControlCmBx shows the client as off-line
                    ' even when PVClientStatus is True.
                    PVStatusLbl.Text = "ProcessView Client On-line"
                    PVStatusLbl.ForeColor = Color.DarkGreen
                Else
                    PVStatusLbl.Text = "ProcessView Client Off-line"
                    PVStatusLbl.ForeColor = Color.Red
                End If




                '**************************************************************************************************************
                'All other critical processes for the program should be executed here, this is normal operating mode
                '**************************************************************************************************************

                If FirstTime = False Then
                    ' Topic starts as a single space and keeps that value when ActControl is
                    ' outside 1 to 10, since no Case then matches. The payload is always the text
                    ' "True".
                    Dim Topic As String = " "
                    Dim Payload As String = "True"

                    ' Each controller number is placed after "C" in its topic: ActControl 3 gives
                    ' "F4T/C3/Res" and ActControl 10 gives "F4T/C10/Res". A controller numbered
                    ' above ten has no Case here.
                    Select Case ActControl

                        Case Is = 1
                            Topic = "F4T/C1/Res"

                        Case Is = 2
                            Topic = "F4T/C2/Res"

                        Case Is = 3
                            Topic = "F4T/C3/Res"

                        Case Is = 4
                            Topic = "F4T/C4/Res"

                        Case Is = 5
                            Topic = "F4T/C5/Res"

                        Case Is = 6
                            Topic = "F4T/C6/Res"

                        Case Is = 7
                            Topic = "F4T/C7/Res"

                        Case Is = 8
                            Topic = "F4T/C8/Res"

                        Case Is = 9
                            Topic = "F4T/C9/Res"

                        Case Is = 10
                            Topic = "F4T/C10/Res"

                    End Select

                    If mqClient.IsConnected Then ' Check the client is connected. 

                        ' The message is built with at-least-once delivery, so the broker may
                        ' receive it more than once. It also carries the retain flag, so the
                        ' broker keeps it as the last message on that topic and passes it to
                        ' clients that subscribe later.
                        Dim applicationMessage As MqttApplicationMessage = New MqttApplicationMessageBuilder().WithTopic(Topic).WithPayload(Payload).WithAtLeastOnceQoS.WithRetainFlag(True).Build

                        ' Control leaves the handler here until the publish completes. A publish
                        ' that throws goes to the Catch with FirstTime still False, so a later
                        ' tick reaches this block and tries again.
                        Await mqClient.PublishAsync(applicationMessage) ' Publish message to broker

                        ' FirstTime is set only after the publish returns, and nothing in this
                        ' handler sets it back to False. After that, this block is skipped on
                        ' every later tick unless other code clears the flag.
                        FirstTime = True

                    Else

                        ' When the client is not connected, the message is dropped rather than
                        ' retried. The flag is set anyway, before the box, so the ticks that run
                        ' while the box is open show no second one, and later ticks never publish
                        ' it, even once a connection exists.
                        FirstTime = True
                        MessageBox.Show("Client is not connected, please restart the software and try to get a connection!")

                    End If
                End If

                'User operations to all set and to start data captures/processing

                For j = 0 To MaximumControllers - 1
                    ' The nested loops visit every column of the first MaximumControllers rows and
                    ' write a single space into each DBNull cell. After this, string comparisons,
                    ' Trim and concatenation on those rows meet text rather than DBNull. A cell
                    ' filled this way shows as a blank box, and several tests below treat the
                    ' single space as "no value".
                    For i As Integer = 0 To SavedValues.Columns.Count - 1

                        ' The cell is written back through the same Rows and Item indexers, so the
                        ' change lands in SavedValues itself. Later ticks find a space there
                        ' instead of DBNull until the data is reloaded.
                        If SavedValues.Rows.Item(j).Item(i).GetType Is GetType(DBNull) Then
                            SavedValues.Rows.Item(j).Item(i) = " "
                        End If

                    Next
                Next

                ' The PV1 cell of row 0 decides whether any controller data is shown at all, even
                ' when ActControl selects a different row.
                If SavedValues.Rows(0).Item("PV1") IsNot DBNull.Value Then
                    If NameFlag = True Then
                        NameFlag = False       'Flag to set some functions once and one time ONLY! Setting the control name box and active controller selection is done here
                        ' The active-controller box takes its name from CNM in row 0, not from row
                        ' ActControl - 1, and is written only on this one pass.
                        ActiveCntrlTxBx.Text = SavedValues.Rows(0).Item("CNM")
                        ' Clearing the selection sets SelectedIndex to -1. That value is what lets
                        ' the search near the end of this handler select the item matching the
                        ' active profile on this same tick, provided the Enabled1/Enabled2 test
                        ' passes.
                        ProfileCmBx.SelectedIndex = -1
                    End If

                    ' This tests the same literal pair as the CodeTable check ("1" and "True"),
                    ' but reads Enabled1 and Enabled2. When it fails, the PStat conversion and the
                    ' whole profile, event, analog, alarm, limit visibility, heater and mode
                    ' section below are skipped. Only the process values, setpoints, limit text,
                    ' first heat/cool boxes and the ControlCmBx names are then refreshed.
                    If Enabled1 = "1" And Enabled2 = "True" Then

                        'Assigning the string value for the current state (Status?) of the profile. The default assignment is converted with the case function.
                        'The "PSstring" field is determined as the string to use on the display and other operations.

                        'Convert the numeric values set by the controller into string that is readable on-screen. Only done for certain devices since older
                        'devices did not use the "PStat" state change table method and this code prevents updating the message status on those older devices

                        If SavedValues.Rows(ActControl - 1).Item("PSstring") IsNot DBNull.Value Then
                            ' PStat codes "0" to "4" become a blank, "Running", "Paused",
                            ' "Completed" and "Terminated", written into PSstring of the same row;
                            ' for example, PStat "2" stores "Paused". Any other code leaves
                            ' PSstring unchanged, so the status box keeps the earlier text. The
                            ' conversion must run before PSstring is displayed further down.
                            Select Case SavedValues.Rows(ActControl - 1).Item("PStat")     'Index counter for arraylist here will be "ActControl-1"

                                Case Is = "0"
                                    SavedValues.Rows(ActControl - 1).Item("PSstring") = " "
                                Case Is = "1"
                                    SavedValues.Rows(ActControl - 1).Item("PSstring") = "Running"
                                Case Is = "2"
                                    SavedValues.Rows(ActControl - 1).Item("PSstring") = "Paused"
                                Case Is = "3"
                                    SavedValues.Rows(ActControl - 1).Item("PSstring") = "Completed"
                                Case Is = "4"
                                    SavedValues.Rows(ActControl - 1).Item("PSstring") = "Terminated"
                            End Select
                        End If
                    End If


                    ' From here on, values come from row ActControl - 1, so ActControl 1 reads row
                    ' 0. Each cell object is converted to String on assignment, and the DBNull
                    ' replacement above is what gives these cells text to convert.
                    PV1TxBx.Text = SavedValues.Rows(ActControl - 1).Item("PV1")

                    ' Each zone label is the PVLbl column plus a suffix. A PVLbl1 of "Chamber"
                    ' gives "Chamber PV:" here and "Chamber SP:" on the setpoint label.
                    Zone1Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl1") & " PV:"

                    SP1TxBx.Text = SavedValues.Rows(ActControl - 1).Item("SP1")

                    SP1Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl1") & " SP:"

                    ' The limit value and state are written on every tick, before the LV1 "Not
                    ' Used" test further down decides whether these boxes are visible. A hidden
                    ' limit box may therefore still hold the text "Not Used".
                    LimitValueTxBx.Text = SavedValues.Rows(ActControl - 1).Item("LV1")

                    LimStateTxBx.Text = SavedValues.Rows(ActControl - 1).Item("Lim1")

                    ' LLbl1 names both limit labels, and the state label puts "Status:" on a
                    ' second line through vbNewLine.
                    LimitLbl.Text = SavedValues.Rows(ActControl - 1).Item("LLbl1") & " PV:"

                    LimitStateLbl.Text = SavedValues.Rows(ActControl - 1).Item("LLbl1") & vbNewLine & "Status:"

                    HeatTxBx1.Text = SavedValues.Rows(ActControl - 1).Item("HPWR1")

                    CoolTxBx1.Text = SavedValues.Rows(ActControl - 1).Item("CPWR1")

                    ' Limit state colours work as follows. The exact text "Safe" gives white on
                    ' forest green. Text containing "Limit" gives white on dark red. Text
                    ' containing neither word gives black on white.
                    If LimStateTxBx.Text = "Safe" Then
                        LimStateTxBx.BackColor = Color.ForestGreen
                        LimStateTxBx.ForeColor = Color.White
                    End If
                    If LimStateTxBx.Text.Contains("Limit") Then
                        LimStateTxBx.BackColor = Color.DarkRed
                        LimStateTxBx.ForeColor = Color.White
                    End If

                    If LimStateTxBx.Text.Contains("Safe") = False And LimStateTxBx.Text.Contains("Limit") = False Then
                        LimStateTxBx.BackColor = Color.White
                        LimStateTxBx.ForeColor = Color.Black
                    End If

                    ' Zone 2 is hidden when PV2 holds either marker, "XXX.X" or "Not Used".
                    ' Otherwise its PV and SP boxes and labels are shown and filled the same way
                    ' as zone 1. Visibility is set again on every tick, so switching ActControl to
                    ' a controller with fewer zones updates the layout.
                    If SavedValues.Rows(ActControl - 1).Item("PV2") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("PV2") = "Not Used" Then
                        PV2TxBx.Visible = False
                        Zone2Lbl.Visible = False
                        SP2Lbl.Visible = False
                        SP2TxBx.Visible = False
                    Else
                        PV2TxBx.Visible = True
                        Zone2Lbl.Visible = True
                        SP2Lbl.Visible = True
                        SP2TxBx.Visible = True
                        PV2TxBx.Text = SavedValues.Rows(ActControl - 1).Item("PV2")

                        Zone2Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl2") & " PV:"

                        SP2TxBx.Text = SavedValues.Rows(ActControl - 1).Item("SP2")

                        SP2Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl2") & " SP:"
                    End If

                    ' Zone 3 uses the same two markers. While hidden, its boxes keep the last text
                    ' written, because only the visible branch writes them. Zone 4 below follows
                    ' the same rule.
                    If SavedValues.Rows(ActControl - 1).Item("PV3") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("PV3") = "Not Used" Then
                        PV3TxBx.Visible = False
                        Zone3Lbl.Visible = False
                        SP3Lbl.Visible = False
                        SP3TxBx.Visible = False
                    Else
                        PV3TxBx.Visible = True
                        Zone3Lbl.Visible = True
                        SP3Lbl.Visible = True
                        SP3TxBx.Visible = True


                        PV3TxBx.Text = SavedValues.Rows(ActControl - 1).Item("PV3")

                        Zone3Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl3") & " PV:"

                        SP3TxBx.Text = SavedValues.Rows(ActControl - 1).Item("SP3")

                        SP3Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl3") & " SP:"

                    End If

                    If SavedValues.Rows(ActControl - 1).Item("PV4") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("PV4") = "Not Used" Then
                        PV4TxBx.Visible = False
                        Zone4Lbl.Visible = False
                        SP4Lbl.Visible = False
                        SP4TxBx.Visible = False
                    Else
                        PV4TxBx.Visible = True
                        Zone4Lbl.Visible = True
                        SP4Lbl.Visible = True
                        SP4TxBx.Visible = True
                        PV4TxBx.Text = SavedValues.Rows(ActControl - 1).Item("PV4")

                        Zone4Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl4") & " PV:"

                        SP4TxBx.Text = SavedValues.Rows(ActControl - 1).Item("SP4")

                        SP4Lbl.Text = SavedValues.Rows(ActControl - 1).Item("PVLbl4") & " SP:"
                    End If

                    ' This is a second check of the same Enabled1/Enabled2 pair. Everything from
                    ' here down to the profile search is refreshed only while it holds.
                    If Enabled1 = "1" And Enabled2 = "True" Then
                        If SavedValues.Rows(ActControl - 1).Item("PSstring") IsNot DBNull.Value Then
                            ' PSstring holds the text left by the PStat conversion above, on this
                            ' tick or an earlier one.
                            ProfileStatusTxBx.Text = SavedValues.Rows(ActControl - 1).Item("PSstring")

                            ' Status colours: Running is white on green and Completed is white on
                            ' blue. Paused and Terminated are both black on yellow. A blank
                            ' status, empty or the single space from PStat "0" or the DBNull
                            ' replacement, is white on white. Any other text keeps the previous
                            ' colours.
                            Select Case SavedValues.Rows(ActControl - 1).Item("PSstring") 'Index counter for colors per state here will be "ActControl-1"

                                Case "", " "
                                    ProfileStatusTxBx.BackColor = Color.White
                                    ProfileStatusTxBx.ForeColor = Color.White
                                Case Is = "Running"
                                    ProfileStatusTxBx.BackColor = Color.Green
                                    ProfileStatusTxBx.ForeColor = Color.White
                                Case Is = "Paused"
                                    ProfileStatusTxBx.BackColor = Color.Yellow
                                    ProfileStatusTxBx.ForeColor = Color.Black
                                Case Is = "Completed"
                                    ProfileStatusTxBx.BackColor = Color.Blue
                                    ProfileStatusTxBx.ForeColor = Color.White
                                Case Is = "Terminated"
                                    ProfileStatusTxBx.BackColor = Color.Yellow
                                    ProfileStatusTxBx.ForeColor = Color.Black
                            End Select
                        End If


                        ' The step number is shown as stored, with no conversion.
                        StepNumTxBx.Text = SavedValues.Rows(ActControl - 1).Item("PStep")
                        'Convert the numeric values set by the controller into string that is readable on-screen. Only done for certain devices since older
                        'devices did not use the "PStat" state change table method and this code prevents updating the message status on those older devices

                        Select Case SavedValues.Rows(ActControl - 1).Item("PType")  'INPUT CURRENT STEP STATUS TO STRING HERE
                            'Index counter for arraylist here will be "ActControl-1"

                            Case Is = "0"
                                ' PType codes "0" to "7" map to step names written into STstring
                                ' of the same row. Code "0" and any unlisted code both start with
                                ' "Unknown", but Case Else appends the raw code. So PType "9"
                                ' gives "Unknown9", and a blank cell gives "Unknown " with the
                                ' space from the DBNull replacement.
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Unknown"
                            Case Is = "1"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Ramp Time"
                            Case Is = "2"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Soak"
                            Case Is = "3"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Ramp Rate"
                            Case Is = "4"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Jump"
                            Case Is = "5"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "End"
                            Case Is = "6"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Wait For"
                            Case Is = "7"
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Inst Change"
                            Case Else
                                SavedValues.Rows(ActControl - 1).Item("STstring") = "Unknown" & SavedValues.Rows(ActControl - 1).Item("PType").ToString()
                        End Select

                        ' STstring is read back after the Select, so the box shows this tick's
                        ' conversion.
                        StepTypeTxBx.Text = SavedValues.Rows(ActControl - 1).Item("STstring")

                        ' ActiveProfileTxBx is filled before the profile search below, which
                        ' compares combo items against this text.
                        ActiveProfileTxBx.Text = SavedValues.Rows(ActControl - 1).Item("PAct")

                        ' The loop reads ProfileCmBx items from index 0 up to 39 and stops at the
                        ' first one containing "Empty". Its FirstTimeProfile test selects the PAct
                        ' item at most once: on the first iteration of the first tick where item 0
                        ' lacks "Empty". If item 0 contains "Empty", the loop exits first and the
                        ' selection waits for a later tick. The loop runs before the P1 to P40
                        ' rewrite below, so it sees the list as the previous tick left it.
                        For i As Integer = 0 To 39

                            If ProfileCmBx.Items(i).ToString.Contains("Empty") Then
                                Exit For
                            End If

                            If FirstTimeProfile = False Then
                                FirstTimeProfile = True
                                ProfileCmBx.SelectedItem = SavedValues.Rows(ActControl - 1).Item("PAct")
                            End If


                        Next

                        ' Step and total times are shown as stored, with no formatting.
                        StepTimeTxBx.Text = SavedValues.Rows(ActControl - 1).Item("PSTime")
                        TotalTimeTxBx.Text = SavedValues.Rows(ActControl - 1).Item("PTTime")

                        ' All eight event labels and states are written here. The per-event blocks
                        ' further down write them again and also set visibility, so those blocks
                        ' decide what finally shows.
                        EventLbl1.Text = SavedValues.Rows(ActControl - 1).Item("EV1")
                        EventLbl2.Text = SavedValues.Rows(ActControl - 1).Item("EV2")
                        EventLbl3.Text = SavedValues.Rows(ActControl - 1).Item("EV3")
                        EventLbl4.Text = SavedValues.Rows(ActControl - 1).Item("EV4")
                        EventLbl5.Text = SavedValues.Rows(ActControl - 1).Item("EV5")
                        EventLbl6.Text = SavedValues.Rows(ActControl - 1).Item("EV6")
                        EventLbl7.Text = SavedValues.Rows(ActControl - 1).Item("EV7")
                        EventLbl8.Text = SavedValues.Rows(ActControl - 1).Item("EV8")

                        EventTxBx1.Text = SavedValues.Rows(ActControl - 1).Item("EVStat1")
                        EventTxBx2.Text = SavedValues.Rows(ActControl - 1).Item("EVStat2")
                        EventTxBx3.Text = SavedValues.Rows(ActControl - 1).Item("EVStat3")
                        EventTxBx4.Text = SavedValues.Rows(ActControl - 1).Item("EVStat4")
                        EventTxBx5.Text = SavedValues.Rows(ActControl - 1).Item("EVStat5")
                        EventTxBx6.Text = SavedValues.Rows(ActControl - 1).Item("EVStat6")
                        EventTxBx7.Text = SavedValues.Rows(ActControl - 1).Item("EVStat7")
                        EventTxBx8.Text = SavedValues.Rows(ActControl - 1).Item("EVStat8")

                        ' Input labels here, and units further down, are copied straight from the
                        ' row for all 24 inputs, without the "N/A" test used for the values. A
                        ' label or unit box therefore shows "N/A" or a blank whenever the row
                        ' holds one.
                        AinLbl11.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl11")
                        AinLbl12.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl12")
                        AinLbl13.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl13")
                        AinLbl14.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl14")
                        AinLbl21.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl21")
                        AinLbl22.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl22")
                        AinLbl23.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl23")
                        AinLbl24.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl24")
                        AinLbl31.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl31")
                        AinLbl32.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl32")
                        AinLbl33.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl33")
                        AinLbl34.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl34")
                        AinLbl41.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl41")
                        AinLbl42.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl42")
                        AinLbl43.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl43")
                        AinLbl44.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl44")
                        AinLbl51.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl51")
                        AinLbl52.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl52")
                        AinLbl53.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl53")
                        AinLbl54.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl54")
                        AinLbl61.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl61")
                        AinLbl62.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl62")
                        AinLbl63.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl63")
                        AinLbl64.Text = SavedValues.Rows(ActControl - 1).Item("AinLbl64")

                        ' Each analog value is converted with CDec and formatted to two decimals,
                        ' so "12.3456" shows as "12.35". Cells holding "N/A" or the single space
                        ' from the DBNull replacement are skipped, and the box keeps its previous
                        ' text. A value CDec cannot read under the current culture throws into the
                        ' Catch, leaving later inputs unrefreshed. The same test repeats for all
                        ' 24 inputs, Ain11 to Ain64.
                        If SavedValues.Rows(ActControl - 1).Item("Ain11").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain11").ToString <> " " Then
                            AinTxBx11.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain11")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain12").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain12").ToString <> " " Then
                            AinTxBx12.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain12")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain13").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain13").ToString <> " " Then
                            AinTxBx13.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain13")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain14").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain14").ToString <> " " Then
                            AinTxBx14.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain14")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain21").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain21").ToString <> " " Then
                            AinTxBx21.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain21")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain22").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain22").ToString <> " " Then
                            AinTxBx22.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain22")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain23").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain23").ToString <> " " Then
                            AinTxBx23.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain23")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain24").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain24").ToString <> " " Then
                            AinTxBx24.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain24")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain31").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain31").ToString <> " " Then
                            AinTxBx31.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain31")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain32").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain32").ToString <> " " Then
                            AinTxBx32.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain32")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain33").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain33").ToString <> " " Then
                            AinTxBx33.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain33")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain34").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain34").ToString <> " " Then
                            AinTxBx34.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain34")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain41").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain41").ToString <> " " Then
                            AinTxBx41.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain41")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain42").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain42").ToString <> " " Then
                            AinTxBx42.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain42")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain43").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain43").ToString <> " " Then
                            AinTxBx43.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain43")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain44").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain44").ToString <> " " Then
                            AinTxBx44.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain44")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain51").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain51").ToString <> " " Then
                            AinTxBx51.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain51")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain52").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain52").ToString <> " " Then
                            AinTxBx52.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain52")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain53").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain53").ToString <> " " Then
                            AinTxBx53.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain53")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain54").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain54").ToString <> " " Then
                            AinTxBx54.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain54")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain61").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain61").ToString <> " " Then
                            AinTxBx61.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain61")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain62").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain62").ToString <> " " Then
                            AinTxBx62.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain62")))
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Ain63").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain63").ToString <> " " Then
                            AinTxBx63.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain63")))
                        End If
                        If SavedValues.Rows(ActControl - 1).Item("Ain64").ToString <> "N/A" And SavedValues.Rows(ActControl - 1).Item("Ain64").ToString <> " " Then
                            AinTxBx64.Text = String.Format("{0:0.00}", CDec(SavedValues.Rows(ActControl - 1).Item("Ain64")))
                        End If

                        AinUTxBx11.Text = SavedValues.Rows(ActControl - 1).Item("AinU11")
                        AinUTxBx12.Text = SavedValues.Rows(ActControl - 1).Item("AinU12")
                        AinUTxBx13.Text = SavedValues.Rows(ActControl - 1).Item("AinU13")
                        AinUTxBx14.Text = SavedValues.Rows(ActControl - 1).Item("AinU14")
                        AinUTxBx21.Text = SavedValues.Rows(ActControl - 1).Item("AinU21")
                        AinUTxBx22.Text = SavedValues.Rows(ActControl - 1).Item("AinU22")
                        AinUTxBx23.Text = SavedValues.Rows(ActControl - 1).Item("AinU23")
                        AinUTxBx24.Text = SavedValues.Rows(ActControl - 1).Item("AinU24")
                        AinUTxBx31.Text = SavedValues.Rows(ActControl - 1).Item("AinU31")
                        AinUTxBx32.Text = SavedValues.Rows(ActControl - 1).Item("AinU32")
                        AinUTxBx33.Text = SavedValues.Rows(ActControl - 1).Item("AinU33")
                        AinUTxBx34.Text = SavedValues.Rows(ActControl - 1).Item("AinU34")
                        AinUTxBx41.Text = SavedValues.Rows(ActControl - 1).Item("AinU41")
                        AinUTxBx42.Text = SavedValues.Rows(ActControl - 1).Item("AinU42")
                        AinUTxBx43.Text = SavedValues.Rows(ActControl - 1).Item("AinU43")
                        AinUTxBx44.Text = SavedValues.Rows(ActControl - 1).Item("AinU44")
                        AinUTxBx51.Text = SavedValues.Rows(ActControl - 1).Item("AinU51")
                        AinUTxBx52.Text = SavedValues.Rows(ActControl - 1).Item("AinU52")
                        AinUTxBx53.Text = SavedValues.Rows(ActControl - 1).Item("AinU53")
                        AinUTxBx54.Text = SavedValues.Rows(ActControl - 1).Item("AinU54")
                        AinUTxBx61.Text = SavedValues.Rows(ActControl - 1).Item("AinU61")
                        AinUTxBx62.Text = SavedValues.Rows(ActControl - 1).Item("AinU62")
                        AinUTxBx63.Text = SavedValues.Rows(ActControl - 1).Item("AinU63")
                        AinUTxBx64.Text = SavedValues.Rows(ActControl - 1).Item("AinU64")
                        ' Each batch label is a fixed caption followed by the row text, so a blank
                        ' cell leaves just the caption visible.
                        OperatorLbl.Text = "Operator ID: " & SavedValues.Rows(ActControl - 1).Item("BatchOp")
                        UnloadLbl.Text = "Unload Operator ID: " & SavedValues.Rows(ActControl - 1).Item("BatchUOp")
                        ProductLbl1.Text = "Product ID 1: " & SavedValues.Rows(ActControl - 1).Item("BatchP1")
                        ProductLbl2.Text = "Product ID 2: " & SavedValues.Rows(ActControl - 1).Item("BatchP2")
                        BatchLbl.Text = "Batch ID: " & SavedValues.Rows(ActControl - 1).Item("BatchB1")

                        'Controlling the event color display based on the state of the event button status
                        'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 

                        If EventTxBx1.Text = "ON" Then
                            EventTxBx1.ForeColor = Color.ForestGreen
                        Else
                            EventTxBx1.ForeColor = Color.Black
                        End If

                        If EventTxBx2.Text = "ON" Then
                            EventTxBx2.ForeColor = Color.ForestGreen
                        Else
                            EventTxBx2.ForeColor = Color.Black
                        End If
                        If EventTxBx3.Text = "ON" Then
                            EventTxBx3.ForeColor = Color.ForestGreen
                        Else
                            EventTxBx3.ForeColor = Color.Black
                        End If

                        If EventTxBx4.Text = "ON" Then
                            EventTxBx4.ForeColor = Color.ForestGreen
                        Else
                            EventTxBx4.ForeColor = Color.Black
                        End If

                        ' Alarm 1 and its label are hidden when Alm1 is "Not Used". Otherwise the
                        ' text is shown and coloured: exact "Safe" gives white on forest green,
                        ' text containing "Process" gives white on dark red, and text with neither
                        ' word gives black on white.
                        If SavedValues.Rows(ActControl - 1).Item("Alm1") IsNot DBNull.Value Then
                            If SavedValues.Rows(ActControl - 1).Item("Alm1") = "Not Used" Then
                                Alm1TxBx.Visible = False
                                Alarm1Lbl.Visible = False
                            Else
                                Alm1TxBx.Visible = True
                                Alarm1Lbl.Visible = True
                                Alm1TxBx.Text = SavedValues.Rows(ActControl - 1).Item("Alm1")

                                If Alm1TxBx.Text = "Safe" Then
                                    Alm1TxBx.BackColor = Color.ForestGreen
                                    Alm1TxBx.ForeColor = Color.White
                                End If
                                If Alm1TxBx.Text.Contains("Process") Then
                                    Alm1TxBx.BackColor = Color.DarkRed
                                    Alm1TxBx.ForeColor = Color.White
                                End If

                                If Alm1TxBx.Text.Contains("Safe") = False And Alm1TxBx.Text.Contains("Process") = False Then
                                    Alm1TxBx.BackColor = Color.White
                                    Alm1TxBx.ForeColor = Color.Black
                                End If

                            End If
                        End If

                        ' ALbl1 is applied even while the alarm is hidden, and the label puts
                        ' "Status:" on a new line.
                        If SavedValues.Rows(ActControl - 1).Item("ALbl1") IsNot DBNull.Value Then
                            Alarm1Lbl.Text = SavedValues.Rows(ActControl - 1).Item("ALbl1") & vbNewLine & "Status:"
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("Alm2") IsNot DBNull.Value Then

                            ' Alarm 2 follows the same hide, show and colour rules from Alm2 and
                            ' ALbl2, independently of alarm 1.
                            If SavedValues.Rows(ActControl - 1).Item("Alm2") = "Not Used" Then
                                Alm2TxBx.Visible = False
                                Alarm2Lbl.Visible = False
                            Else
                                Alm2TxBx.Visible = True
                                Alarm2Lbl.Visible = True
                                Alm2TxBx.Text = SavedValues.Rows(ActControl - 1).Item("Alm2")

                                If Alm2TxBx.Text = "Safe" Then
                                    Alm2TxBx.BackColor = Color.ForestGreen
                                    Alm2TxBx.ForeColor = Color.White
                                End If
                                If Alm2TxBx.Text.Contains("Process") Then
                                    Alm2TxBx.BackColor = Color.DarkRed
                                    Alm2TxBx.ForeColor = Color.White
                                End If

                                If Alm2TxBx.Text.Contains("Safe") = False And Alm2TxBx.Text.Contains("Process") = False Then
                                    Alm2TxBx.BackColor = Color.White
                                    Alm2TxBx.ForeColor = Color.Black
                                End If

                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("ALbl2") IsNot DBNull.Value Then
                            Alarm2Lbl.Text = SavedValues.Rows(ActControl - 1).Item("ALbl2") & vbNewLine & "Status:"
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("LV1") IsNot DBNull.Value Then

                            ' When LV1 is "Not Used", both limit boxes and their labels are
                            ' hidden. Otherwise they are shown, and the value and state are
                            ' written again from the same row cells used earlier for the limit
                            ' colours.
                            If SavedValues.Rows(ActControl - 1).Item("LV1") = "Not Used" Then
                                LimitLbl.Visible = False
                                LimitValueTxBx.Visible = False
                                LimitStateLbl.Visible = False
                                LimStateTxBx.Visible = False
                            Else
                                LimitLbl.Visible = True
                                LimitValueTxBx.Visible = True
                                LimitStateLbl.Visible = True
                                LimStateTxBx.Visible = True


                                LimitValueTxBx.Text = SavedValues.Rows(ActControl - 1).Item("LV1")
                                LimStateTxBx.Text = SavedValues.Rows(ActControl - 1).Item("Lim1")

                            End If

                        End If


                        'Update the event labels per current operations EV value will be either a label or set to "Not Used"

                        If SavedValues.Rows(ActControl - 1).Item("EV1") IsNot DBNull.Value Then

                            ' Each event pair is hidden when its EV column is "Not Used".
                            ' Otherwise the label and state are rewritten from EVn and EVStatn,
                            ' and the state colour is set: ForestGreen for "ON" and black for
                            ' anything else. The same block repeats for events 2 to 8.
                            If SavedValues.Rows(ActControl - 1).Item("EV1") = "Not Used" Then
                                EventLbl1.Visible = False
                                EventTxBx1.Visible = False
                            Else
                                EventLbl1.Visible = True
                                EventTxBx1.Visible = True
                                EventLbl1.Text = SavedValues.Rows(ActControl - 1).Item("EV1")
                                EventTxBx1.Text = SavedValues.Rows(ActControl - 1).Item("EVStat1")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx1.Text = "ON" Then
                                    EventTxBx1.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx1.ForeColor = Color.Black
                                End If

                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV2") IsNot DBNull.Value Then

                            If SavedValues.Rows(ActControl - 1).Item("EV2") = "Not Used" Then
                                EventLbl2.Visible = False
                                EventTxBx2.Visible = False
                            Else
                                EventLbl2.Visible = True
                                EventTxBx2.Visible = True
                                EventLbl2.Text = SavedValues.Rows(ActControl - 1).Item("EV2")
                                EventTxBx2.Text = SavedValues.Rows(ActControl - 1).Item("EVStat2")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx2.Text = "ON" Then
                                    EventTxBx2.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx2.ForeColor = Color.Black
                                End If
                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV3") IsNot DBNull.Value Then

                            If SavedValues.Rows(ActControl - 1).Item("EV3") = "Not Used" Then
                                EventLbl3.Visible = False
                                EventTxBx3.Visible = False
                            Else
                                EventLbl3.Visible = True
                                EventTxBx3.Visible = True
                                EventLbl3.Text = SavedValues.Rows(ActControl - 1).Item("EV3")
                                EventTxBx3.Text = SavedValues.Rows(ActControl - 1).Item("EVStat3")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx3.Text = "ON" Then
                                    EventTxBx3.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx3.ForeColor = Color.Black
                                End If

                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV4") IsNot DBNull.Value Then

                            If SavedValues.Rows(ActControl - 1).Item("EV4") = "Not Used" Then
                                EventLbl4.Visible = False
                                EventTxBx4.Visible = False
                            Else
                                EventLbl4.Visible = True
                                EventTxBx4.Visible = True
                                EventLbl4.Text = SavedValues.Rows(ActControl - 1).Item("EV4")
                                EventTxBx4.Text = SavedValues.Rows(ActControl - 1).Item("EVStat4")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx4.Text = "ON" Then
                                    EventTxBx4.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx4.ForeColor = Color.Black
                                End If
                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV5") IsNot DBNull.Value Then

                            If SavedValues.Rows(ActControl - 1).Item("EV5") = "Not Used" Then
                                EventLbl5.Visible = False
                                EventTxBx5.Visible = False
                            Else
                                EventLbl5.Visible = True
                                EventTxBx5.Visible = True
                                EventLbl5.Text = SavedValues.Rows(ActControl - 1).Item("EV5")
                                EventTxBx5.Text = SavedValues.Rows(ActControl - 1).Item("EVStat5")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx5.Text = "ON" Then
                                    EventTxBx5.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx5.ForeColor = Color.Black
                                End If
                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV6") IsNot DBNull.Value Then

                            If SavedValues.Rows(ActControl - 1).Item("EV6") = "Not Used" Then
                                EventLbl6.Visible = False
                                EventTxBx6.Visible = False
                            Else
                                EventLbl6.Visible = True
                                EventTxBx6.Visible = True
                                EventLbl6.Text = SavedValues.Rows(ActControl - 1).Item("EV6")
                                EventTxBx6.Text = SavedValues.Rows(ActControl - 1).Item("EVStat6")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx6.Text = "ON" Then
                                    EventTxBx6.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx6.ForeColor = Color.Black
                                End If

                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV7") IsNot DBNull.Value Then


                            If SavedValues.Rows(ActControl - 1).Item("EV7") = "Not Used" Then
                                EventLbl7.Visible = False
                                EventTxBx7.Visible = False
                            Else
                                EventLbl7.Visible = True
                                EventTxBx7.Visible = True
                                EventLbl7.Text = SavedValues.Rows(ActControl - 1).Item("EV7")
                                EventTxBx7.Text = SavedValues.Rows(ActControl - 1).Item("EVStat7")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx7.Text = "ON" Then
                                    EventTxBx7.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx7.ForeColor = Color.Black
                                End If

                            End If
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("EV8") IsNot DBNull.Value Then

                            If SavedValues.Rows(ActControl - 1).Item("EV8") = "Not Used" Then
                                EventLbl8.Visible = False
                                EventTxBx8.Visible = False
                            Else
                                EventLbl8.Visible = True
                                EventTxBx8.Visible = True
                                EventLbl8.Text = SavedValues.Rows(ActControl - 1).Item("EV8")
                                EventTxBx8.Text = SavedValues.Rows(ActControl - 1).Item("EVStat8")

                                'Controlling the event color display based on the state of the event button status
                                'ON/OFF in this case is based on the EVStatx variable which can carry values of "ON" "OFF" 
                                If EventTxBx8.Text = "ON" Then
                                    EventTxBx8.ForeColor = Color.ForestGreen
                                Else
                                    EventTxBx8.ForeColor = Color.Black
                                End If
                            End If
                        End If

                        'Update the Heaters (Heat or Cool labels for each heater). If value is "XXX.X" or "Not Used"
                        'we just remove/hide the display setting

                        If SavedValues.Rows(ActControl - 1).Item("HPWR1") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("HPWR1") = "Not Used" Then
                            ' Each heat and cool output uses the same two markers as the zones.
                            ' "XXX.X" or "Not Used" hides its label and box, and anything else
                            ' shows and fills the box. Heat and cool for one output are tested
                            ' separately, so an output can show heat power alone. Outputs 1 to 4
                            ' repeat this test.
                            HeatLbl1.Visible = False
                            HeatTxBx1.Visible = False
                        Else
                            HeatLbl1.Visible = True
                            HeatTxBx1.Visible = True
                            ' HeatTxBx1 and CoolTxBx1 were already written from these same columns
                            ' before the Enabled1/Enabled2 test; these writes repeat that value
                            ' under it.
                            HeatTxBx1.Text = SavedValues.Rows(ActControl - 1).Item("HPWR1")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("CPWR1") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("CPWR1") = "Not Used" Then
                            CoolLbl1.Visible = False
                            CoolTxBx1.Visible = False
                        Else
                            CoolLbl1.Visible = True
                            CoolTxBx1.Visible = True
                            CoolTxBx1.Text = SavedValues.Rows(ActControl - 1).Item("CPWR1")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("HPWR2") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("HPWR2") = "Not Used" Then
                            HeatLbl2.Visible = False
                            HeatTxBx2.Visible = False
                        Else
                            HeatLbl2.Visible = True
                            HeatTxBx2.Visible = True
                            HeatTxBx2.Text = SavedValues.Rows(ActControl - 1).Item("HPWR2")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("CPWR2") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("CPWR2") = "Not Used" Then
                            CoolLbl2.Visible = False
                            CoolTxBx2.Visible = False
                        Else
                            CoolLbl2.Visible = True
                            CoolTxBx2.Visible = True
                            CoolTxBx2.Text = SavedValues.Rows(ActControl - 1).Item("CPWR2")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("HPWR3") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("HPWR3") = "Not Used" Then
                            HeatLbl3.Visible = False
                            HeatTxBx3.Visible = False
                        Else
                            HeatLbl3.Visible = True
                            HeatTxBx3.Visible = True
                            HeatTxBx3.Text = SavedValues.Rows(ActControl - 1).Item("HPWR3")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("CPWR3") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("CPWR3") = "Not Used" Then
                            CoolLbl3.Visible = False
                            CoolTxBx3.Visible = False
                        Else
                            CoolLbl3.Visible = True
                            CoolTxBx3.Visible = True
                            CoolTxBx3.Text = SavedValues.Rows(ActControl - 1).Item("CPWR3")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("HPWR4") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("HPWR4") = "Not Used" Then
                            HeatLbl4.Visible = False
                            HeatTxBx4.Visible = False
                        Else
                            HeatLbl4.Visible = True
                            HeatTxBx4.Visible = True
                            HeatTxBx4.Text = SavedValues.Rows(ActControl - 1).Item("HPWR4")
                        End If

                        If SavedValues.Rows(ActControl - 1).Item("CPWR4") = "XXX.X" Or SavedValues.Rows(ActControl - 1).Item("CPWR4") = "Not Used" Then
                            CoolLbl4.Visible = False
                            CoolTxBx4.Visible = False
                        Else
                            CoolLbl4.Visible = True
                            CoolTxBx4.Visible = True
                            CoolTxBx4.Text = SavedValues.Rows(ActControl - 1).Item("CPWR4")
                        End If

                        'Begin to fill in the Profile selectoor with the profiles saved by the process operator using the client
                        'The ActControl-1 is to use a shorthand way to select the correct list box item that corresponds with the
                        'correct recipe value.

                        If SavedValues.Rows(ActControl - 1).Item("P1") IsNot "1:Profile Empty" Then

                            ' Profile columns P1 to P40 fill combo items 0 to 39, so column Pn
                            ' goes to Items(n - 1); for example, P12 goes to Items(11). Writing an
                            ' item by index replaces it without changing the count. ProfileCmBx
                            ' must therefore already hold 40 entries, and a shorter list throws
                            ' out of range into the Catch, stopping the refresh at that profile.
                            ProfileCmBx.Items(0) = SavedValues.Rows(ActControl - 1).Item("P1")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P2") IsNot "2:Profile Empty" Then

                            ProfileCmBx.Items(1) = SavedValues.Rows(ActControl - 1).Item("P2")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P3") IsNot "3:Profile Empty" Then

                            ProfileCmBx.Items(2) = SavedValues.Rows(ActControl - 1).Item("P3")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P4") IsNot "4:Profile Empty" Then

                            ProfileCmBx.Items(3) = SavedValues.Rows(ActControl - 1).Item("P4")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P5") IsNot "5:Profile Empty" Then

                            ProfileCmBx.Items(4) = SavedValues.Rows(ActControl - 1).Item("P5")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P6") IsNot "6:Profile Empty" Then

                            ProfileCmBx.Items(5) = SavedValues.Rows(ActControl - 1).Item("P6")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P7") IsNot "7:Profile Empty" Then

                            ProfileCmBx.Items(6) = SavedValues.Rows(ActControl - 1).Item("P7")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P8") IsNot "8:Profile Empty" Then

                            ProfileCmBx.Items(7) = SavedValues.Rows(ActControl - 1).Item("P8")

                        End If
                        If SavedValues.Rows(ActControl - 1).Item("P9") IsNot "9:Profile Empty" Then

                            ProfileCmBx.Items(8) = SavedValues.Rows(ActControl - 1).Item("P9")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P10") IsNot "10:Profile Empty" Then

                            ProfileCmBx.Items(9) = SavedValues.Rows(ActControl - 1).Item("P10")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P11") IsNot "11:Profile Empty" Then

                            ProfileCmBx.Items(10) = SavedValues.Rows(ActControl - 1).Item("P11")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P12") IsNot "12:Profile Empty" Then

                            ProfileCmBx.Items(11) = SavedValues.Rows(ActControl - 1).Item("P12")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P13") IsNot "13:Profile Empty" Then

                            ProfileCmBx.Items(12) = SavedValues.Rows(ActControl - 1).Item("P13")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P14") IsNot "14:Profile Empty" Then

                            ProfileCmBx.Items(13) = SavedValues.Rows(ActControl - 1).Item("P14")

                        End If
                        If SavedValues.Rows(ActControl - 1).Item("P15") IsNot "15:Profile Empty" Then

                            ProfileCmBx.Items(14) = SavedValues.Rows(ActControl - 1).Item("P15")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P16") IsNot "16:Profile Empty" Then

                            ProfileCmBx.Items(15) = SavedValues.Rows(ActControl - 1).Item("P16")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P17") IsNot "17:Profile Empty" Then

                            ProfileCmBx.Items(16) = SavedValues.Rows(ActControl - 1).Item("P17")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P18") IsNot "18:Profile Empty" Then

                            ProfileCmBx.Items(17) = SavedValues.Rows(ActControl - 1).Item("P18")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P19") IsNot "19:Profile Empty" Then

                            ProfileCmBx.Items(18) = SavedValues.Rows(ActControl - 1).Item("P19")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P20") IsNot "20:Profile Empty" Then

                            ProfileCmBx.Items(19) = SavedValues.Rows(ActControl - 1).Item("P20")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P21") IsNot "21:Profile Empty" Then

                            ProfileCmBx.Items(20) = SavedValues.Rows(ActControl - 1).Item("P21")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P22") IsNot "22:Profile Empty" Then

                            ProfileCmBx.Items(21) = SavedValues.Rows(ActControl - 1).Item("P22")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P23") IsNot "23:Profile Empty" Then

                            ProfileCmBx.Items(22) = SavedValues.Rows(ActControl - 1).Item("P23")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P24") IsNot "24:Profile Empty" Then

                            ProfileCmBx.Items(23) = SavedValues.Rows(ActControl - 1).Item("P24")

                        End If
                        If SavedValues.Rows(ActControl - 1).Item("P25") IsNot "25:Profile Empty" Then

                            ProfileCmBx.Items(24) = SavedValues.Rows(ActControl - 1).Item("P25")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P26") IsNot "26:Profile Empty" Then

                            ProfileCmBx.Items(25) = SavedValues.Rows(ActControl - 1).Item("P26")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P27") IsNot "27:Profile Empty" Then

                            ProfileCmBx.Items(26) = SavedValues.Rows(ActControl - 1).Item("P27")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P28") IsNot "28:Profile Empty" Then

                            ProfileCmBx.Items(27) = SavedValues.Rows(ActControl - 1).Item("P28")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P29") IsNot "29:Profile Empty" Then

                            ProfileCmBx.Items(28) = SavedValues.Rows(ActControl - 1).Item("P29")

                        End If
                        If SavedValues.Rows(ActControl - 1).Item("P30") IsNot "30:Profile Empty" Then

                            ProfileCmBx.Items(29) = SavedValues.Rows(ActControl - 1).Item("P30")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P31") IsNot "31:Profile Empty" Then

                            ProfileCmBx.Items(30) = SavedValues.Rows(ActControl - 1).Item("P31")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P32") IsNot "32:Profile Empty" Then

                            ProfileCmBx.Items(31) = SavedValues.Rows(ActControl - 1).Item("P32")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P33") IsNot "33:Profile Empty" Then

                            ProfileCmBx.Items(32) = SavedValues.Rows(ActControl - 1).Item("P33")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P34") IsNot "34:Profile Empty" Then

                            ProfileCmBx.Items(33) = SavedValues.Rows(ActControl - 1).Item("P34")

                        End If
                        If SavedValues.Rows(ActControl - 1).Item("P35") IsNot "35:Profile Empty" Then

                            ProfileCmBx.Items(34) = SavedValues.Rows(ActControl - 1).Item("P35")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P36") IsNot "36:Profile Empty" Then

                            ProfileCmBx.Items(35) = SavedValues.Rows(ActControl - 1).Item("P36")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P37") IsNot "37:Profile Empty" Then

                            ProfileCmBx.Items(36) = SavedValues.Rows(ActControl - 1).Item("P37")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P38") IsNot "38:Profile Empty" Then

                            ProfileCmBx.Items(37) = SavedValues.Rows(ActControl - 1).Item("P38")

                        End If
                        If SavedValues.Rows(ActControl - 1).Item("P39") IsNot "39:Profile Empty" Then

                            ProfileCmBx.Items(38) = SavedValues.Rows(ActControl - 1).Item("P39")

                        End If

                        If SavedValues.Rows(ActControl - 1).Item("P40") IsNot "40:Profile Empty" Then

                            ProfileCmBx.Items(39) = SavedValues.Rows(ActControl - 1).Item("P40")

                        End If

                        'Control Mode Button Check ********************************************************************

                        'For each button for this control mode, if cmode has a value assigned then we can enable the button
                        'CurCmodeLbl will be assigned with a string (name of Control Mode) based on what value is placed in each control mode display

                        If Trim(SavedValues.Rows(ActControl - 1).Item("RCMode1")) <> "" Then

                            ' Trim turns the single space left by the DBNull replacement into an
                            ' empty string, so a blank mode column leaves its combo box untouched.
                            ' A non-blank value enables CModeCmBx1, and this handler never
                            ' disables it again.
                            CModeCmBx1.Enabled = True

                            ' Only "Auto", "Man" and "Off" change the label, with "Man" shown as
                            ' "Manual". Any other text still enables the box but leaves
                            ' CurCmodeLbl1 showing its previous mode.
                            Select Case SavedValues.Rows(ActControl - 1).Item("RCMode1")

                                Case "Auto"
                                    CurCmodeLbl1.Text = "Auto"
                                Case "Man"
                                    CurCmodeLbl1.Text = "Manual"
                                Case "Off"
                                    CurCmodeLbl1.Text = "Off"

                            End Select

                        End If

                        If Trim(SavedValues.Rows(ActControl - 1).Item("RCMode2")) <> "" Then

                            ' Mode columns 2 to 4 repeat the same test, each for its own combo box
                            ' and current-mode label.
                            CModeCmBx2.Enabled = True

                            Select Case SavedValues.Rows(ActControl - 1).Item("RCMode2")

                                Case "Auto"
                                    CurCmodeLbl2.Text = "Auto"
                                Case "Man"
                                    CurCmodeLbl2.Text = "Manual"
                                Case "Off"
                                    CurCmodeLbl2.Text = "Off"

                            End Select

                        End If

                        If Trim(SavedValues.Rows(ActControl - 1).Item("RCMode3")) <> "" Then

                            CModeCmBx3.Enabled = True

                            Select Case SavedValues.Rows(ActControl - 1).Item("RCMode3")

                                Case "Auto"
                                    CurCmodeLbl3.Text = "Auto"
                                Case "Man"
                                    CurCmodeLbl3.Text = "Manual"
                                Case "Off"
                                    CurCmodeLbl3.Text = "Off"

                            End Select

                        End If

                        If Trim(SavedValues.Rows(ActControl - 1).Item("RCMode4")) <> "" Then

                            CModeCmBx4.Enabled = True

                            Select Case SavedValues.Rows(ActControl - 1).Item("RCMode4")

                                Case "Auto"
                                    CurCmodeLbl4.Text = "Auto"
                                Case "Man"
                                    CurCmodeLbl4.Text = "Manual"
                                Case "Off"
                                    CurCmodeLbl4.Text = "Off"

                            End Select

                        End If

                        'Begin to fill in the Profile selector with the profiles saved by the process operator using the client
                        'The ActControl-1 is to use a shorthand way to select the correct list box item that corresponds with the
                        'correct recipe value.

                        If ProfileCmBx.SelectedIndex = -1 Then

                            ' The search runs only while nothing is selected, for example after
                            ' the one-time block near the top has cleared the selection. Selecting
                            ' index 0 throws if the list is empty. The loop then selects each
                            ' index in turn and stops at the first item whose text equals
                            ' ActiveProfileTxBx. With no match, it ends with the last item
                            ' selected. Each change of SelectedIndex raises SelectedIndexChanged,
                            ' so any handler on that event runs at every step.
                            ProfileCmBx.SelectedIndex = 0

                            For j = 0 To ProfileCmBx.Items.Count - 1

                                ProfileCmBx.SelectedIndex = j

                                ' ProfileCmBx.Text follows the item just selected, so an item with
                                ' empty text is passed over.
                                If ProfileCmBx.Text <> "" Then
                                    If ActiveProfileTxBx.Text = ProfileCmBx.Items(j) Then
                                        ProfileCmBx.SelectedIndex = j
                                        Exit For
                                    End If
                                End If
                            Next
                        End If

                    End If

                    ' This loop reads the first MaximumControllers rows and writes the same
                    ' ControlCmBx items, so the combo box needs that many entries. Row j is
                    ' compared with its own placeholder, for example row 2 with "3:Controller
                    ' Empty". The loop runs on every tick that has data, outside the
                    ' Enabled1/Enabled2 gates.
                    For j = 0 To MaximumControllers - 1
                        If SavedValues.Rows(j).Item("CNM") <> (j + 1).ToString() & ":Controller Empty" Then
                            ' Replacing an item by index keeps the ControlCmBx count unchanged.
                            ' The on-line test near the top needs at least one item, so it depends
                            ' on items placed in the list before this loop runs.
                            ControlCmBx.Items(j) = SavedValues.Rows(j).Item("CNM")

                        End If
                    Next
                End If
            End If

        Catch ex As Exception
            ' Any exception in the tick ends the rest of this refresh and shows only the message
            ' text. Causes include a failed publish, a bad row index or a non-numeric analog
            ' value. The timer waits while the box is open, so a lasting fault shows one box at a
            ' time; the next tick starts again from the top.
            ReadTimer.Enabled = False
            MessageBox.Show(ex.Message)
            ' Setting Enabled back to True after the box closes restarts the timer's interval, so
            ' the next tick comes one full interval later.
            ReadTimer.Enabled = True
        End Try

    End Sub

End Class
