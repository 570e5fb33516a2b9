Imports System.Text
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Options
Imports System.Text.RegularExpressions

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one broker message. Controller topics have the form "F4T/C&lt;n&gt;/&lt;field&gt;"
    ''' for n from 1 to 10, and controller n is stored in SavedValues row n - 1. Every payload is
    ''' decoded as UTF-8 and kept as text, with no parsing or range check. For example, a message on
    ''' "F4T/C3/SP1" with payload "150.0" stores "150.0" in row 2, column "SP1".
    ''' </summary>
    Private Sub MessageRecieved(e As MQTTnet.MqttApplicationMessageReceivedEventArgs)
        ' The client calls this handler for each message it receives on any subscribed topic,
        ' because Connect registers it with UseApplicationMessageReceivedHandler next to the
        ' connected and disconnected handlers. Like those, it can run on the client's own thread.
        ' A single Try covers both the "PV/Stat" check and the controller loop, so an exception in
        ' either ends the handling of that message.
        Try
            ' "PV/Stat" has no controller prefix, so it is handled outside the loop. The loop
            ' below still runs for this topic but matches no case.
            If e.ApplicationMessage.Topic = "PV/Stat" Then
                ' Only the exact text "True" sets the status to True. Anything else sets it to
                ' False, including "true", " True" and an empty payload.
                If Encoding.UTF8.GetString(e.ApplicationMessage.Payload) = "True" Then
                    ' Each "PV/Stat" message overwrites PVClientStatus, so it holds only the
                    ' result of the latest message. No history or count is kept.
                    PVClientStatus = True
                Else
                    ' A payload that is not "True" sets False rather than leaving the flag alone,
                    ' so a True from an earlier message does not outlast a later message with any
                    ' other text.
                    PVClientStatus = False
                End If
            End If
            ' SavedValues needs at least 10 rows. Otherwise Rows(i - 1) throws for the first
            ' controller number past the last row, and the Catch below handles it. Topics for
            ' controller 0, or for 11 and above, match no case and are ignored without any
            ' message.
            For i As Integer = 1 To MaximumControllers
                ' Each case compares the whole topic, so "F4T/C1/P1" cannot match a topic for
                ' controller 10. A topic matches at most one value of i, but the loop still runs
                ' all 10 passes.
                Select Case e.ApplicationMessage.Topic
                    ' The raw status code is written before it is mapped, so "PStat" keeps the
                    ' code even when no display text exists for it.
                    Case "F4T/C" & i.ToString & "/PStat"
                        ' The row index is the controller number minus one, so controller 1 writes
                        ' row 0 and controller 10 writes row 9. Each case expression is built by
                        ' string concatenation for the current i, and Select Case tries them in
                        ' order until one matches. A topic near the end of the list is therefore
                        ' compared with most of the earlier cases on every pass.
                        SavedValues.Rows(i - 1)("PStat") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        ' Codes outside 0 to 4 have no case here, so "PSstring" keeps whatever
                        ' text it held before.
                        Select Case SavedValues.Rows(i - 1)("PStat")
                            ' The inner Select reads back the cell it has just written, so it
                            ' compares exactly the decoded text. The whole string must match, so
                            ' "01" or "1 " finds no case.
                            Case "0"
                                ' Code 0 is shown as a single space, not an empty string.
                                SavedValues.Rows(i - 1)("PSstring") = " "
                            Case "1"
                                ' PSstring has no topic of its own. It is written only here, as a
                                ' side effect of a PStat message, so the display text changes only
                                ' when a new status code arrives.
                                SavedValues.Rows(i - 1)("PSstring") = "Running"
                            Case "2"
                                ' For example, payload "2" on "F4T/C5/PStat" stores "2" in row 4,
                                ' column "PStat", and then "Paused" in column "PSstring" of the
                                ' same row.
                                SavedValues.Rows(i - 1)("PSstring") = "Paused"
                            Case "3"
                                SavedValues.Rows(i - 1)("PSstring") = "Completed"
                            Case "4"
                                SavedValues.Rows(i - 1)("PSstring") = "Terminated"
                        End Select

                    ' The step number is stored as plain text with no mapping, unlike PStat and
                    ' PType, so any reader of "PStep" gets the value exactly as sent.
                    Case "F4T/C" & i.ToString & "/PStep"
                        ' Encoding.UTF8 replaces invalid byte sequences with the replacement
                        ' character instead of throwing, so malformed bytes end up in the cell and
                        ' do not reach the Catch. The same holds for every decode in this handler.
                        SavedValues.Rows(i - 1)("PStep") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    ' The raw step-type code is stored first, then mapped to display text in
                    ' "STstring".
                    Case "F4T/C" & i.ToString & "/PType"
                        ' As with PStat, the raw code is written before the inner Select reads it
                        ' back, so "PType" keeps the code even when "STstring" gets fallback text.
                        SavedValues.Rows(i - 1)("PType") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        ' Codes 0 to 7 have fixed text. Any other value goes to Case Else.
                        Select Case SavedValues.Rows(i - 1)("PType")
                            Case "0"
                                SavedValues.Rows(i - 1)("STstring") = "Unknown"

                            Case "1"
                                ' For example, payload "1" on "F4T/C2/PType" stores "1" in row 1,
                                ' column "PType", and "Ramp Time" in column "STstring".
                                SavedValues.Rows(i - 1)("STstring") = "Ramp Time"
                            Case "2"
                                SavedValues.Rows(i - 1)("STstring") = "Soak"
                            Case "3"
                                SavedValues.Rows(i - 1)("STstring") = "Ramp Rate"
                            Case "4"
                                SavedValues.Rows(i - 1)("STstring") = "Jump"
                            Case "5"
                                SavedValues.Rows(i - 1)("STstring") = "End"
                            Case "6"
                                SavedValues.Rows(i - 1)("STstring") = "Wait For"
                            Case "7"
                                SavedValues.Rows(i - 1)("STstring") = "Inst Change"
                            ' Unlike the PStat mapping, this Select always writes "STstring", so a
                            ' PType message never leaves the step-type text from an earlier
                            ' message in place.
                            Case Else
                                ' Unlisted codes keep the raw code in the text, with no space, so
                                ' "9" shows as "Unknown9". Code 0 shows plain "Unknown", which
                                ' separates it from unlisted codes.
                                SavedValues.Rows(i - 1)("STstring") = "Unknown" & SavedValues.Rows(i - 1)("PType").ToString
                        End Select

                    ' Step and total times are stored exactly as received. Their format is not
                    ' checked here.
                    Case "F4T/C" & i.ToString & "/PSTime"
                        ' "PSTime" and "PTTime" arrive on separate topics, so one can be updated
                        ' while the other still holds the text of an earlier message.
                        SavedValues.Rows(i - 1)("PSTime") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/PTTime"
                        ' The total time is stored in its own cell and is not derived from
                        ' "PSTime" or any other column.
                        SavedValues.Rows(i - 1)("PTTime") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    ' The payload may carry a prefix and a value separated by "#". "#" has no
                    ' special meaning in a regular expression, so this is a plain split on that
                    ' character.
                    Case "F4T/C" & i.ToString & "/PAct"
                        ' The payload is decoded once into msgstring, and the split works on that
                        ' string.
                        Dim msgstring As String = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        ' answer receives the pieces of msgstring on each side of every "#",
                        ' including empty pieces when a "#" is at the start or end.
                        Dim answer() As String

                        answer = Regex.Split(msgstring, "#")
                        ' With exactly one "#", only the text after it is kept. For example,
                        ' "3#Heat" stores "Heat", "#Heat" also stores "Heat", and "Heat#" stores
                        ' an empty string. With no "#", or with two or more, the whole payload is
                        ' stored unchanged.
                        If answer.Length = 2 Then
                            ' Index 1 is the text after the single "#". The text before it is
                            ' dropped and not kept in any column.
                            SavedValues.Rows(i - 1)("PAct") = answer(1)
                        Else
                            ' This branch decodes the payload again instead of reusing msgstring.
                            ' Both give the same text, so "PAct" gets the full payload, for
                            ' example "Heat" for "Heat" and "a#b#c" for "a#b#c".
                            SavedValues.Rows(i - 1)("PAct") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        End If

                    ' Alarm states and their labels are stored as received, in columns named the
                    ' same as the topic suffix.
                    Case "F4T/C" & i.ToString & "/Alm1"
                        ' Alarm state and label arrive on separate topics, so they can be updated
                        ' in either order and neither write clears the other.
                        SavedValues.Rows(i - 1)("Alm1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/ALbl1"
                        SavedValues.Rows(i - 1)("ALbl1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Alm2"
                        ' The second alarm uses the same pattern in its own pair of columns,
                        ' "Alm2" and "ALbl2".
                        SavedValues.Rows(i - 1)("Alm2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/ALbl2"
                        SavedValues.Rows(i - 1)("ALbl2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Process values, their labels and setpoints for loops 1 to 4. Each topic
                    ' suffix is also the column name, so a new topic needs a matching column in
                    ' SavedValues. A missing column makes the DataRow indexer throw, and the Catch
                    ' below reports it.
                    Case "F4T/C" & i.ToString & "/PV1"
                        ' For example, payload "72.5" on "F4T/C2/PV1" writes "72.5" to row 1,
                        ' column "PV1". "SP1" and "PVLbl1" in that row keep their earlier text
                        ' until their own topics arrive.
                        SavedValues.Rows(i - 1)("PV1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PVLbl1"
                        ' Labels are kept per controller row, so two controllers can hold
                        ' different labels for the same loop number.
                        SavedValues.Rows(i - 1)("PVLbl1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/SP1"
                        ' The setpoint is stored as received and is not compared with "PV1" or
                        ' checked against any range here.
                        SavedValues.Rows(i - 1)("SP1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PV2"
                        ' Loops 2 to 4 repeat the loop 1 pattern, and each case writes only the
                        ' column with its own loop number.
                        SavedValues.Rows(i - 1)("PV2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PVLbl2"
                        SavedValues.Rows(i - 1)("PVLbl2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/SP2"
                        SavedValues.Rows(i - 1)("SP2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PV3"
                        SavedValues.Rows(i - 1)("PV3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PVLbl3"
                        SavedValues.Rows(i - 1)("PVLbl3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/SP3"
                        SavedValues.Rows(i - 1)("SP3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PV4"
                        SavedValues.Rows(i - 1)("PV4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/PVLbl4"
                        SavedValues.Rows(i - 1)("PVLbl4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/SP4"
                        SavedValues.Rows(i - 1)("SP4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    ' Limit value, limit state and limit label are stored as received.
                    Case "F4T/C" & i.ToString & "/LV1"
                        ' "LV1", "Lim1" and "LLbl1" are three independent topics. The columns and
                        ' cases here hold a single limit per controller.
                        SavedValues.Rows(i - 1)("LV1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Lim1"
                        SavedValues.Rows(i - 1)("Lim1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/LLbl1"
                        SavedValues.Rows(i - 1)("LLbl1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Event values 1 to 8 are stored as received. Their status texts arrive on
                    ' separate EVStat topics.
                    Case "F4T/C" & i.ToString & "/EV1"
                        ' Each event topic writes only its own numbered column. EV messages never
                        ' change the EVStat columns.
                        SavedValues.Rows(i - 1)("EV1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EV2"
                        SavedValues.Rows(i - 1)("EV2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EV3"
                        SavedValues.Rows(i - 1)("EV3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/EV4"
                        SavedValues.Rows(i - 1)("EV4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EV5"
                        SavedValues.Rows(i - 1)("EV5") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EV6"
                        SavedValues.Rows(i - 1)("EV6") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EV7"
                        SavedValues.Rows(i - 1)("EV7") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EV8"
                        SavedValues.Rows(i - 1)("EV8") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Event statuses 1 to 8 are kept in separate columns from the event values
                    ' above, so one topic can update without the other.
                    Case "F4T/C" & i.ToString & "/EVStat1"
                        ' Writing "EVStat1" leaves "EV1" unchanged, so a status can show a newer
                        ' message than the event value next to it.
                        SavedValues.Rows(i - 1)("EVStat1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EVStat2"
                        SavedValues.Rows(i - 1)("EVStat2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EVStat3"
                        SavedValues.Rows(i - 1)("EVStat3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/EVStat4"
                        SavedValues.Rows(i - 1)("EVStat4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EVStat5"
                        SavedValues.Rows(i - 1)("EVStat5") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EVStat6"
                        SavedValues.Rows(i - 1)("EVStat6") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EVStat7"
                        SavedValues.Rows(i - 1)("EVStat7") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/EVStat8"
                        SavedValues.Rows(i - 1)("EVStat8") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Batch fields are stored as received, with no check on their content.
                    Case "F4T/C" & i.ToString & "/BatchOp"
                        ' Each batch field is its own topic and column. A message for one field
                        ' leaves the others in the row unchanged.
                        SavedValues.Rows(i - 1)("BatchOp") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/BatchUOp"
                        SavedValues.Rows(i - 1)("BatchUOp") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    ' "BatchP1" and "BatchP2" are separate from the parameter columns "P1" and
                    ' "P2". The topic suffix decides which column is written, so "F4T/C1/BatchP1"
                    ' never touches "P1".
                    Case "F4T/C" & i.ToString & "/BatchP1"
                        SavedValues.Rows(i - 1)("BatchP1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/BatchP2"
                        SavedValues.Rows(i - 1)("BatchP2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/BatchB1"
                        SavedValues.Rows(i - 1)("BatchB1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Analog inputs use two digits: the first runs from 1 to 6 and the second from
                    ' 1 to 4, giving 24 value columns and 24 label columns per controller. Each
                    ' label arrives on its own topic and can be updated independently of its
                    ' value.
                    Case "F4T/C" & i.ToString & "/Ain11"
                        ' Each value case sits next to its label case, and the unit cases come
                        ' after all 24 pairs. The order of cases has no effect on the result,
                        ' because each topic string can match only one case.
                        SavedValues.Rows(i - 1)("Ain11") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl11"
                        SavedValues.Rows(i - 1)("AinLbl11") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain12"
                        SavedValues.Rows(i - 1)("Ain12") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl12"
                        SavedValues.Rows(i - 1)("AinLbl12") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain13"
                        SavedValues.Rows(i - 1)("Ain13") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl13"
                        SavedValues.Rows(i - 1)("AinLbl13") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain14"
                        SavedValues.Rows(i - 1)("Ain14") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl14"
                        SavedValues.Rows(i - 1)("AinLbl14") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Groups 2 to 6 repeat group 1 and differ only in the first digit of the
                    ' suffix.
                    Case "F4T/C" & i.ToString & "/Ain21"
                        SavedValues.Rows(i - 1)("Ain21") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl21"
                        SavedValues.Rows(i - 1)("AinLbl21") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain22"
                        SavedValues.Rows(i - 1)("Ain22") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl22"
                        SavedValues.Rows(i - 1)("AinLbl22") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    ' For example, payload "4.02" on "F4T/C1/Ain23" writes "4.02" to row 0, column
                    ' "Ain23", and leaves "AinLbl23" and "AinU23" as they were.
                    Case "F4T/C" & i.ToString & "/Ain23"
                        SavedValues.Rows(i - 1)("Ain23") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl23"
                        SavedValues.Rows(i - 1)("AinLbl23") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain24"
                        SavedValues.Rows(i - 1)("Ain24") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl24"
                        SavedValues.Rows(i - 1)("AinLbl24") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/Ain31"
                        SavedValues.Rows(i - 1)("Ain31") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl31"
                        SavedValues.Rows(i - 1)("AinLbl31") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain32"
                        SavedValues.Rows(i - 1)("Ain32") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl32"
                        SavedValues.Rows(i - 1)("AinLbl32") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain33"
                        SavedValues.Rows(i - 1)("Ain33") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl33"
                        SavedValues.Rows(i - 1)("AinLbl33") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain34"
                        SavedValues.Rows(i - 1)("Ain34") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl34"
                        SavedValues.Rows(i - 1)("AinLbl34") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/Ain41"
                        SavedValues.Rows(i - 1)("Ain41") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl41"
                        SavedValues.Rows(i - 1)("AinLbl41") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain42"
                        SavedValues.Rows(i - 1)("Ain42") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl42"
                        SavedValues.Rows(i - 1)("AinLbl42") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain43"
                        SavedValues.Rows(i - 1)("Ain43") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl43"
                        SavedValues.Rows(i - 1)("AinLbl43") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain44"
                        SavedValues.Rows(i - 1)("Ain44") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl44"
                        SavedValues.Rows(i - 1)("AinLbl44") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/Ain51"
                        SavedValues.Rows(i - 1)("Ain51") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl51"
                        SavedValues.Rows(i - 1)("AinLbl51") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain52"
                        SavedValues.Rows(i - 1)("Ain52") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl52"
                        SavedValues.Rows(i - 1)("AinLbl52") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain53"
                        SavedValues.Rows(i - 1)("Ain53") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl53"
                        SavedValues.Rows(i - 1)("AinLbl53") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain54"
                        SavedValues.Rows(i - 1)("Ain54") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl54"
                        SavedValues.Rows(i - 1)("AinLbl54") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/Ain61"
                        SavedValues.Rows(i - 1)("Ain61") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl61"
                        SavedValues.Rows(i - 1)("AinLbl61") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain62"
                        SavedValues.Rows(i - 1)("Ain62") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl62"
                        SavedValues.Rows(i - 1)("AinLbl62") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain63"
                        SavedValues.Rows(i - 1)("Ain63") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl63"
                        SavedValues.Rows(i - 1)("AinLbl63") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/Ain64"
                        SavedValues.Rows(i - 1)("Ain64") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinLbl64"
                        SavedValues.Rows(i - 1)("AinLbl64") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Units for the same 24 analog inputs, using the same two-digit numbering as
                    ' the Ain and AinLbl columns.
                    Case "F4T/C" & i.ToString & "/AinU11"
                        ' Units are written separately from values and labels, so a unit text
                        ' stays in place until another message on the same AinU topic replaces it.
                        SavedValues.Rows(i - 1)("AinU11") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU12"
                        SavedValues.Rows(i - 1)("AinU12") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU13"
                        SavedValues.Rows(i - 1)("AinU13") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU14"
                        SavedValues.Rows(i - 1)("AinU14") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/AinU21"
                        SavedValues.Rows(i - 1)("AinU21") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU22"
                        SavedValues.Rows(i - 1)("AinU22") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU23"
                        SavedValues.Rows(i - 1)("AinU23") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU24"
                        SavedValues.Rows(i - 1)("AinU24") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/AinU31"
                        SavedValues.Rows(i - 1)("AinU31") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU32"
                        SavedValues.Rows(i - 1)("AinU32") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU33"
                        SavedValues.Rows(i - 1)("AinU33") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU34"
                        SavedValues.Rows(i - 1)("AinU34") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/AinU41"
                        SavedValues.Rows(i - 1)("AinU41") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU42"
                        SavedValues.Rows(i - 1)("AinU42") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU43"
                        SavedValues.Rows(i - 1)("AinU43") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU44"
                        SavedValues.Rows(i - 1)("AinU44") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/AinU51"
                        SavedValues.Rows(i - 1)("AinU51") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU52"
                        SavedValues.Rows(i - 1)("AinU52") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU53"
                        SavedValues.Rows(i - 1)("AinU53") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU54"
                        SavedValues.Rows(i - 1)("AinU54") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' With the Ain and AinLbl columns, the unit columns give each analog input
                    ' three cells per row, each filled from its own topic.
                    Case "F4T/C" & i.ToString & "/AinU61"
                        SavedValues.Rows(i - 1)("AinU61") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU62"
                        SavedValues.Rows(i - 1)("AinU62") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU63"
                        SavedValues.Rows(i - 1)("AinU63") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/AinU64"
                        SavedValues.Rows(i - 1)("AinU64") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' Parameters P1 to P40 each have their own topic and column of the same name.
                    ' A parameter number above 40 matches no case and is ignored.
                    Case "F4T/C" & i.ToString & "/P1"
                        ' Because each case compares the whole topic, "F4T/C1/P1" does not match
                        ' the cases for "F4T/C1/P10" or "F4T/C1/P12", even though those suffixes
                        ' start with "P1".
                        SavedValues.Rows(i - 1)("P1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P2"
                        SavedValues.Rows(i - 1)("P2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P3"
                        SavedValues.Rows(i - 1)("P3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P4"
                        SavedValues.Rows(i - 1)("P4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P5"
                        SavedValues.Rows(i - 1)("P5") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P6"
                        SavedValues.Rows(i - 1)("P6") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P7"
                        SavedValues.Rows(i - 1)("P7") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P8"
                        SavedValues.Rows(i - 1)("P8") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P9"
                        SavedValues.Rows(i - 1)("P9") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    ' For example, payload "12" on "F4T/C4/P10" stores "12" in row 3, column
                    ' "P10".
                    Case "F4T/C" & i.ToString & "/P10"
                        SavedValues.Rows(i - 1)("P10") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/P11"
                        SavedValues.Rows(i - 1)("P11") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P12"
                        SavedValues.Rows(i - 1)("P12") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P13"
                        SavedValues.Rows(i - 1)("P13") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P14"
                        SavedValues.Rows(i - 1)("P14") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P15"
                        SavedValues.Rows(i - 1)("P15") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P16"
                        SavedValues.Rows(i - 1)("P16") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P17"
                        SavedValues.Rows(i - 1)("P17") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P18"
                        SavedValues.Rows(i - 1)("P18") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P19"
                        SavedValues.Rows(i - 1)("P19") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P20"
                        SavedValues.Rows(i - 1)("P20") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/P21"
                        SavedValues.Rows(i - 1)("P21") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P22"
                        SavedValues.Rows(i - 1)("P22") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P23"
                        SavedValues.Rows(i - 1)("P23") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P24"
                        SavedValues.Rows(i - 1)("P24") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P25"
                        SavedValues.Rows(i - 1)("P25") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P26"
                        SavedValues.Rows(i - 1)("P26") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P27"
                        SavedValues.Rows(i - 1)("P27") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P28"
                        SavedValues.Rows(i - 1)("P28") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P29"
                        SavedValues.Rows(i - 1)("P29") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P30"
                        SavedValues.Rows(i - 1)("P30") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/P31"
                        SavedValues.Rows(i - 1)("P31") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P32"
                        SavedValues.Rows(i - 1)("P32") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P33"
                        SavedValues.Rows(i - 1)("P33") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P34"
                        SavedValues.Rows(i - 1)("P34") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P35"
                        SavedValues.Rows(i - 1)("P35") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P36"
                        SavedValues.Rows(i - 1)("P36") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P37"
                        SavedValues.Rows(i - 1)("P37") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P38"
                        SavedValues.Rows(i - 1)("P38") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/P39"
                        SavedValues.Rows(i - 1)("P39") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    Case "F4T/C" & i.ToString & "/P40"
                        SavedValues.Rows(i - 1)("P40") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' The name goes into column "CNM", not a column named after the "NM" suffix.
                    Case "F4T/C" & i.ToString & "/NM"
                        ' Among the controller topics, this is the only case that also changes a
                        ' value outside SavedValues. The name itself is stored as received, and a
                        ' repeated or unchanged name is written again the same way.
                        SavedValues.Rows(i - 1)("CNM") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        ' NameFlag is set here and never cleared in this handler.
                        NameFlag = True

                    ' Heat and cool power for loops 1 to 4, stored as received.
                    Case "F4T/C" & i.ToString & "/HPWR1"
                        ' Heat and cool power alternate in the case order, HPWR then CPWR for each
                        ' loop, and each case writes only its own column.
                        SavedValues.Rows(i - 1)("HPWR1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/CPWR1"
                        SavedValues.Rows(i - 1)("CPWR1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/HPWR2"
                        SavedValues.Rows(i - 1)("HPWR2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/CPWR2"
                        SavedValues.Rows(i - 1)("CPWR2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/HPWR3"
                        SavedValues.Rows(i - 1)("HPWR3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/CPWR3"
                        SavedValues.Rows(i - 1)("CPWR3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/HPWR4"
                        SavedValues.Rows(i - 1)("HPWR4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                    Case "F4T/C" & i.ToString & "/CPWR4"
                        ' The power cases stop at loop 4, in step with the four PV, SP and RCMode
                        ' columns.
                        SavedValues.Rows(i - 1)("CPWR4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)

                    ' The raw mode text is always stored for the controller in the topic. Payloads
                    ' other than "Auto", "Man" and "Off" match no inner case and trigger no
                    ' further write.
                    Case "F4T/C" & i.ToString & "/RCMode1"
                        ' The three texts matched below are the ones the CModeCmBx handlers
                        ' publish on CMode topics. When one of them matches, the inner case writes
                        ' the same text back, so the column holds exactly the received payload
                        ' either way.
                        SavedValues.Rows(i - 1)("RCMode1") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        ' The cell is read back as an Object and compared with each string, so the
                        ' whole text must match. For example, "Auto " with a trailing space finds
                        ' no case and stays stored as it arrived.
                        Select Case SavedValues.Rows(i - 1)("RCMode1")
                            Case "Auto"
                                SavedValues.Rows(i - 1)("RCMode1") = "Auto"
                            Case "Man"
                                SavedValues.Rows(i - 1)("RCMode1") = "Man"
                            Case "Off"
                                SavedValues.Rows(i - 1)("RCMode1") = "Off"
                        End Select

                    ' Loops 2 to 4 repeat the loop 1 handling, each in its own RCMode column.
                    Case "F4T/C" & i.ToString & "/RCMode2"
                        SavedValues.Rows(i - 1)("RCMode2") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        Select Case SavedValues.Rows(i - 1)("RCMode2")
                            Case "Auto"
                                SavedValues.Rows(i - 1)("RCMode2") = "Auto"
                            Case "Man"
                                SavedValues.Rows(i - 1)("RCMode2") = "Man"
                            Case "Off"
                                SavedValues.Rows(i - 1)("RCMode2") = "Off"
                        End Select

                    Case "F4T/C" & i.ToString & "/RCMode3"
                        SavedValues.Rows(i - 1)("RCMode3") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        Select Case SavedValues.Rows(i - 1)("RCMode3")
                            Case "Auto"
                                SavedValues.Rows(i - 1)("RCMode3") = "Auto"
                            Case "Man"
                                SavedValues.Rows(i - 1)("RCMode3") = "Man"
                            Case "Off"
                                SavedValues.Rows(i - 1)("RCMode3") = "Off"
                        End Select

                    ' RCMode4 is the last case. A topic that matches none of the cases on a pass
                    ' leaves every row unchanged for that pass.
                    Case "F4T/C" & i.ToString & "/RCMode4"
                        SavedValues.Rows(i - 1)("RCMode4") = Encoding.UTF8.GetString(e.ApplicationMessage.Payload)
                        Select Case SavedValues.Rows(i - 1)("RCMode4")
                            Case "Auto"
                                SavedValues.Rows(i - 1)("RCMode4") = "Auto"
                            Case "Man"
                                SavedValues.Rows(i - 1)("RCMode4") = "Man"
                            Case "Off"
                                SavedValues.Rows(i - 1)("RCMode4") = "Off"
                        End Select
                End Select
            Next
        Catch ex As Exception
            ' Any exception aborts the rest of this message, including later passes of the loop,
            ' and only its text is shown. Values already written for this message stay in the
            ' table.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
