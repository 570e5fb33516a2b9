' Handles the main form's MQTT broker connection and its menu actions. Connect builds a client
' from mqFactory, registers the message, disconnect and connect handlers, then connects with host,
' port and credentials from SettingTemp. The connect and disconnect handlers only update
' ComStatus. TestBtn_Click checks the settings, calls mqtt_start when there is no client or it is
' disconnected, and reports the outcome from IsConnected. Publish and Subscribe need the mqClient
' that Connect creates, and the controller combo box passes that client to Data.Refresh.
Imports System.IO
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Disconnecting
Imports MQTTnet.Client.Publishing
Imports MQTTnet.Client.Subscribing
Imports MQTTnet.Client.Connecting
Imports MQTTnet.Client.Options

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Handles the connection opened event and sets the connection status when the client successfully connects to the broker
    Private Sub ConnectionOpened(e As MqttClientConnectedEventArgs)
        ' Connect registers this handler through UseConnectedHandler; only ComStatus changes, and
        ' the event arguments are not read.
        ComStatus = "Connection Opened"
    End Sub
    'Handles the connection lost event and sets the connection status when the client loses its connection to the broker
    Private Sub ConnectionClosed(e As MqttClientDisconnectedEventArgs)
        ' Connect registers this handler through UseDisconnectedHandler; it records the status and
        ' does not try to reconnect.
        ComStatus = "Connection Closed"
    End Sub
    'Controller Profile Setup and Execution
    'Changes the reporting controller
    Private Sub ControlCmBx_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ControlCmBx.SelectionChangeCommitted
        Dim Confirm As Integer
        ' The DialogResult is stored as an Integer, so only Yes passes the test below, and both No
        ' and Cancel leave ActControl and the data source unchanged.
        Confirm = MessageBox.Show("Are you sure you would like to change the controller on the network to read data from?", "caption", MessageBoxButtons.YesNoCancel)
        If Confirm = DialogResult.Yes Then
            ' SelectedIndex is zero-based, while ActControl is one-based: the first entry, index
            ' 0, gives controller 1.
            ActControl = ControlCmBx.SelectedIndex + 1
            ' The current mqClient is passed as it is, so Data.Refresh gets whatever client
            ' Connect last created, or Nothing if Connect has not yet run.
            Data.Refresh(ActControl, mqClient)
            ActiveCntrlTxBx.Text = ControlCmBx.SelectedItem
            ' An index of -1 leaves no profile selected after the active controller changes.
            ProfileCmBx.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' Builds a new, empty table that has columns and no rows, and every column is typed String.
    ''' The order of the Add calls sets each column's ordinal, so adding a column in the middle
    ''' moves every column after it. The analog-input groups use two-digit suffixes from 11 to 64,
    ''' six groups of four, for the label, value and unit columns alike.
    ''' </summary>
    Private Function GetSavedValues() As DataTable
        Dim NewDat As DataTable = New DataTable 'declares variable names in the table for referencing
        With NewDat.Columns
            .Add("CNM", GetType(String))
            .Add("PStat", GetType(String))
            .Add("PStep", GetType(String))
            .Add("PType", GetType(String))
            .Add("PSTime", GetType(String))
            .Add("PTTime", GetType(String))
            .Add("PAct", GetType(String))
            .Add("Alm1", GetType(String))
            .Add("ALbl1", GetType(String))
            .Add("Alm2", GetType(String))
            .Add("ALbl2", GetType(String))
            .Add("PV1", GetType(String))
            .Add("PVLbl1", GetType(String))
            .Add("SP1", GetType(String))
            .Add("PV2", GetType(String))
            .Add("PVLbl2", GetType(String))
            .Add("SP2", GetType(String))
            .Add("PV3", GetType(String))
            .Add("PVLbl3", GetType(String))
            .Add("SP3", GetType(String))
            .Add("PV4", GetType(String))
            .Add("PVLbl4", GetType(String))
            .Add("SP4", GetType(String))
            .Add("LV1", GetType(String))
            .Add("Lim1", GetType(String))
            .Add("LLbl1", GetType(String))
            .Add("EV1", GetType(String))
            .Add("EV2", GetType(String))
            .Add("EV3", GetType(String))
            .Add("EV4", GetType(String))
            .Add("EV5", GetType(String))
            .Add("EV6", GetType(String))
            .Add("EV7", GetType(String))
            .Add("EV8", GetType(String))
            .Add("EVStat1", GetType(String))
            .Add("EVStat2", GetType(String))
            .Add("EVStat3", GetType(String))
            .Add("EVStat4", GetType(String))
            .Add("EVStat5", GetType(String))
            .Add("EVStat6", GetType(String))
            .Add("EVStat7", GetType(String))
            .Add("EVStat8", GetType(String))
            .Add("BatchOp", GetType(String))
            .Add("BatchUOp", GetType(String))
            .Add("BatchP1", GetType(String))
            .Add("BatchP2", GetType(String))
            .Add("BatchB1", GetType(String))
            .Add("AinLbl11", GetType(String))
            .Add("AinLbl12", GetType(String))
            .Add("AinLbl13", GetType(String))
            .Add("AinLbl14", GetType(String))
            .Add("AinLbl21", GetType(String))
            .Add("AinLbl22", GetType(String))
            .Add("AinLbl23", GetType(String))
            .Add("AinLbl24", GetType(String))
            .Add("AinLbl31", GetType(String))
            .Add("AinLbl32", GetType(String))
            .Add("AinLbl33", GetType(String))
            .Add("AinLbl34", GetType(String))
            .Add("AinLbl41", GetType(String))
            .Add("AinLbl42", GetType(String))
            .Add("AinLbl43", GetType(String))
            .Add("AinLbl44", GetType(String))
            .Add("AinLbl51", GetType(String))
            .Add("AinLbl52", GetType(String))
            .Add("AinLbl53", GetType(String))
            .Add("AinLbl54", GetType(String))
            .Add("AinLbl61", GetType(String))
            .Add("AinLbl62", GetType(String))
            .Add("AinLbl63", GetType(String))
            .Add("AinLbl64", GetType(String))
            .Add("Ain11", GetType(String))
            .Add("Ain12", GetType(String))
            .Add("Ain13", GetType(String))
            .Add("Ain14", GetType(String))
            .Add("Ain21", GetType(String))
            .Add("Ain22", GetType(String))
            .Add("Ain23", GetType(String))
            .Add("Ain24", GetType(String))
            .Add("Ain31", GetType(String))
            .Add("Ain32", GetType(String))
            .Add("Ain33", GetType(String))
            .Add("Ain34", GetType(String))
            .Add("Ain41", GetType(String))
            .Add("Ain42", GetType(String))
            .Add("Ain43", GetType(String))
            .Add("Ain44", GetType(String))
            .Add("Ain51", GetType(String))
            .Add("Ain52", GetType(String))
            .Add("Ain53", GetType(String))
            .Add("Ain54", GetType(String))
            .Add("Ain61", GetType(String))
            .Add("Ain62", GetType(String))
            .Add("Ain63", GetType(String))
            .Add("Ain64", GetType(String))
            .Add("AinU11", GetType(String))
            .Add("AinU12", GetType(String))
            .Add("AinU13", GetType(String))
            .Add("AinU14", GetType(String))
            .Add("AinU21", GetType(String))
            .Add("AinU22", GetType(String))
            .Add("AinU23", GetType(String))
            .Add("AinU24", GetType(String))
            .Add("AinU31", GetType(String))
            .Add("AinU32", GetType(String))
            .Add("AinU33", GetType(String))
            .Add("AinU34", GetType(String))
            .Add("AinU41", GetType(String))
            .Add("AinU42", GetType(String))
            .Add("AinU43", GetType(String))
            .Add("AinU44", GetType(String))
            .Add("AinU51", GetType(String))
            .Add("AinU52", GetType(String))
            .Add("AinU53", GetType(String))
            .Add("AinU54", GetType(String))
            .Add("AinU61", GetType(String))
            .Add("AinU62", GetType(String))
            .Add("AinU63", GetType(String))
            .Add("AinU64", GetType(String))
            .Add("P1", GetType(String))
            .Add("P2", GetType(String))
            .Add("P3", GetType(String))
            .Add("P4", GetType(String))
            .Add("P5", GetType(String))
            .Add("P6", GetType(String))
            .Add("P7", GetType(String))
            .Add("P8", GetType(String))
            .Add("P9", GetType(String))
            .Add("P10", GetType(String))
            .Add("P11", GetType(String))
            .Add("P12", GetType(String))
            .Add("P13", GetType(String))
            .Add("P14", GetType(String))
            .Add("P15", GetType(String))
            .Add("P16", GetType(String))
            .Add("P17", GetType(String))
            .Add("P18", GetType(String))
            .Add("P19", GetType(String))
            .Add("P20", GetType(String))
            .Add("P21", GetType(String))
            .Add("P22", GetType(String))
            .Add("P23", GetType(String))
            .Add("P24", GetType(String))
            .Add("P25", GetType(String))
            .Add("P26", GetType(String))
            .Add("P27", GetType(String))
            .Add("P28", GetType(String))
            .Add("P29", GetType(String))
            .Add("P30", GetType(String))
            .Add("P31", GetType(String))
            .Add("P32", GetType(String))
            .Add("P33", GetType(String))
            .Add("P34", GetType(String))
            .Add("P35", GetType(String))
            .Add("P36", GetType(String))
            .Add("P37", GetType(String))
            .Add("P38", GetType(String))
            .Add("P39", GetType(String))
            .Add("P40", GetType(String))
            .Add("PSstring", GetType(String))
            .Add("STstring", GetType(String))
            .Add("HPWR1", GetType(String))
            .Add("CPWR1", GetType(String))
            .Add("HPWR2", GetType(String))
            .Add("CPWR2", GetType(String))
            .Add("HPWR3", GetType(String))
            .Add("CPWR3", GetType(String))
            .Add("HPWR4", GetType(String))
            .Add("CPWR4", GetType(String))
            .Add("RCMode1", GetType(String))
            .Add("RCMode2", GetType(String))
            .Add("RCMode3", GetType(String))
            .Add("RCMode4", GetType(String))
        End With
        ' Each call returns a separate table, so callers share no rows or state through it.
        Return NewDat 'Returns the created dummy table
    End Function
    Private Sub ConfigurationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigurationMenuItem.Click
        Config.Show() 'Launches the Configuration Form
    End Sub
    Private Sub RegistrationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegistrationToolStripMenuItem.Click
        Try
            ' Any exception raised while showing the form is discarded, and no message is shown.
            Register1.Show() 'Launches the Registration form to enter license keys
        Catch
        End Try
    End Sub
    Private Sub TestBtn_Click(sender As Object, e As EventArgs) Handles TestBtn.Click
        Try
            ' Both conditions must hold: a non-empty server user name and the enable flag. Because
            ' this uses And rather than AndAlso, both sides are always evaluated.
            If SettingTemp.ServerUN <> "" And SettingTemp.ServerEnable = True Then
                ' If there is no client yet, the first start attempt runs here. If mqtt_start
                ' leaves mqClient as Nothing, reading IsConnected below throws a
                ' NullReferenceException, and the Catch at the end reports its message.
                If mqClient Is Nothing = True Then
                    mqtt_start()
                End If
                ' If the first attempt left the client disconnected, this check calls mqtt_start a
                ' second time in the same click.
                If mqClient.IsConnected = False Then
                    mqtt_start()
                End If
                ' The result is judged by IsConnected after the start attempts, not by whether
                ' mqtt_start threw.
                If mqClient.IsConnected = True Then
                    MessageBox.Show("Client is connected to server!")
                    ' The Config form's enable box is checked and the read timer is started only
                    ' when the connection is confirmed.
                    Config.EnableCkBx.Checked = True
                    ReadTimer.Enabled = True
                Else
                    MessageBox.Show("ERROR: Client is not connected to server!")
                End If
            Else
                MessageBox.Show("Client is not properly configured, please use the Confguration Menu and configure the client settings!")
            End If
        Catch ex As Exception
            ' Any exception in the test, including one from a start attempt, appears as a plain
            ' message box, and the handler returns normally.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Dim response As Integer
        ' The result is compared as an Integer with DialogResult.Yes, so closing needs an explicit
        ' Yes.
        response = MessageBox.Show("Are you sure you exit and close the Remote PC Client?", "Close Client", MessageBoxButtons.YesNo)
        If response = DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        About.Show()
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem1.Click
        ' The help file is looked for at a fixed subpath under the Program Files (x86) special
        ' folder, and the code does not check that it exists before use.
        Dim helpPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86), "ProcessViewClient\RemotePC.chm")
        Me.HelpProvider1.HelpNamespace = helpPath
        ' Opens the compiled help file at the topic named by the HelpProvider keyword set for this
        ' form.
        Help.ShowHelp(Me, helpPath, HelpNavigator.Topic, Me.HelpProvider1.GetHelpKeyword(Me))
    End Sub

    ''' <summary>
    ''' Every call replaces mqClient with a new client and does not disconnect the old one here. A
    ''' connection failure is shown in a message box and not rethrown, so the returned task
    ''' completes normally, and callers must check IsConnected to learn the outcome.
    ''' </summary>
    Async Function Connect(Client As String, Server As String, User As String, Password As String) As Task
        Try
            'Define a function for recieving messages from the server, build the client options, and start the connection
            mqClient = mqFactory.CreateMqttClient
            ' All three handlers are registered before ConnectAsync, so the connected event that
            ' ConnectAsync raises already reaches ConnectionOpened.
            mqClient.UseApplicationMessageReceivedHandler(New Action(Of MqttApplicationMessageReceivedEventArgs)(AddressOf MessageRecieved))
            mqClient.UseDisconnectedHandler(New Action(Of MqttClientDisconnectedEventArgs)(AddressOf ConnectionClosed))
            mqClient.UseConnectedHandler(New Action(Of MqttClientConnectedEventArgs)(AddressOf ConnectionOpened))
            Dim options = New MqttClientOptionsBuilder()
            ' The client id comes from the Client argument, while host, port, user name and
            ' password are read from SettingTemp.
            options.WithClientId(Client) _
                   .WithTcpServer(SettingTemp.RemoteServer, SettingTemp.ServerPort) _
                   .WithCredentials(SettingTemp.ServerUN, SettingTemp.ServerPW)
            ' ConfigureAwait(False) lets the code after the await, including the Catch block,
            ' resume on a thread-pool thread rather than the UI thread.
            Await mqClient.ConnectAsync(options.Build).ConfigureAwait(False)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Async Function Publish(Topic As String, Payload As String) As Task
        ' This has no error handling, so publish failures reach the awaiting caller, and a
        ' NullReferenceException is thrown if Connect has not yet set mqClient.
        Await mqClient.PublishAsync(Topic, Payload).ConfigureAwait(False)
    End Function
    Async Function Subscribe(Topic As String) As Task
        ' Messages on the subscribed topic are delivered to the MessageRecieved handler that
        ' Connect registered. As with Publish, mqClient must already exist, and any failure
        ' reaches the caller.
        Await mqClient.SubscribeAsync(Topic).ConfigureAwait(False)
    End Function
End Class
