Imports System.Reflection

''' <summary>
''' Jobs 2 to 9 against the local broker. The copy stays unregistered: the licensed handlers are
''' called as their disabled controls would call them.
''' </summary>
<Collection("App")>
Public Class ControllerTests
    ''' <summary>
    ''' Both texts are passed whole to the message assertions, so any change to the application's
    ''' wording has to be made here as well.
    ''' </summary>
    Private Const NotConfigured As String = "Client is not properly configured, please use the Confguration Menu and configure the client settings!"
    Private Const NotConnected As String = "ProcessView Client is not connected, please establish a good connection!"

    ''' <summary>
    ''' My.Forms hands back each form's default instance, so Forms.Config is the Config object the
    ''' application itself opens; once that instance is closed and disposed, the next read creates a
    ''' new one.
    ''' </summary>
    Private Shared Function Forms() As ProcessViewClient.My.MyProject.MyForms
        Return ProcessViewClient.My.MyProject.Forms
    End Function

    <Fact>
    Public Sub ConfigSavesTheSettingsThatItsNextLoadReads()
        App.Configure(1883, False)
        Dim form As Main = App.Start()
        ' The default instance is taken before it is shown, so the test asserts on the same object
        ' the clicks act on.
        Dim config As Config = Ui.Read(Function() Forms.Config)
        Ui.Run(Sub()
                   config.Show()
                   config.UrlTxBx.Text = "127.0.0.1"
                   config.PortTxBx.Text = "1884"
                   config.UserTxBx.Text = "operator"
                   config.PWTxBx.Text = "secret"
                   config.EnableCkBx.Checked = True
                   ' Save is expected both to copy the boxes into Main.Setting and to hide the
                   ' form, and the next two assertions check each effect.
                   config.SaveBtn.PerformClick()
               End Sub)
        Assert.Equal("operator", Main.Setting.ServerUN)
        Assert.False(Ui.Read(Function() config.Visible))

        ' Replacing Main.Setting and closing the form clears the in-memory copy, so the reopened
        ' instance can only show the four values if Save stored them somewhere its load reads
        ' from.
        Main.Setting = New ServerParameters
        Ui.Run(Sub() config.Close())
        config = Ui.Read(Function() Forms.Config)
        Ui.Run(Sub() config.Show())
        ' The port comes back as the text "1884", because it is read from a text box.
        Assert.Equal({"127.0.0.1", "1884", "operator", "secret"}, Ui.Read(Function() {config.UrlTxBx.Text, config.PortTxBx.Text, config.UserTxBx.Text, config.PWTxBx.Text}))
        Assert.True(Ui.Read(Function() config.EnableCkBx.Checked))

        ' The two clicks pin a toggle: the first reveals the password (UseSystemPasswordChar
        ' False), and the second masks it again.
        Ui.Run(Sub() config.ShowPWBtn.PerformClick())
        Assert.False(Ui.Read(Function() config.PWTxBx.UseSystemPasswordChar))
        Ui.Run(Sub() config.ShowPWBtn.PerformClick())
        Assert.True(Ui.Read(Function() config.PWTxBx.UseSystemPasswordChar))
        Ui.Run(Sub() config.Close())
        App.Quit(form)
    End Sub

    <Fact>
    Public Sub ConnectIsRefusedUntilConfiguredThenConnectsAndShowsABrokerThatCannotBeReached()
        App.Configure(1883, False)
        Dim form As Main = App.Start()
        ' Before the client is configured and enabled, the Test button is expected to refuse with
        ' the NotConfigured text rather than try to connect.
        Ui.Run(Sub() form.TestBtn.PerformClick())
        Assert.True(Ui.Said(NotConfigured))

        Dim config As Config = Ui.Read(Function() Forms.Config)
        Ui.Run(Sub()
                   config.Show()
                   config.ConnectBtn.PerformClick()
               End Sub)
        Assert.True(Ui.Said("Client is connected to server!"))
        ' A successful connect is expected to also enable ReadTimer, so polling starts together
        ' with the connection.
        Assert.True(Ui.Read(Function() form.mqClient.IsConnected And form.ReadTimer.Enabled))

        ' Unchecking Enable while connected asks, then disconnects.
        Ui.Answer = DialogResult.Yes
        Ui.Run(Sub() config.EnableCkBx.Checked = False)
        Assert.True(Ui.Said("Client has been disconnected!"))
        Assert.False(form.mqClient.IsConnected)

        ' The settings are changed directly, without the Config form; nothing is expected to
        ' listen on port 1, so the attempt fails with a message mentioning "refused".
        Main.Setting.ServerEnable = True
        Main.Setting.ServerPort = 1
        Ui.Run(Sub() form.TestBtn.PerformClick())
        Assert.True(Ui.Said("ERROR: Client is not connected to server!"))
        Assert.Contains(Ui.Messages, Function(m) m.Contains("refused"))

        ' Putting the port back lets the same Test button connect again, which shows that a
        ' refused attempt leaves the client able to retry.
        Main.Setting.ServerPort = 1883
        Ui.Forget()
        Ui.Run(Sub() form.TestBtn.PerformClick())
        Assert.True(Ui.Said("Client is connected to server!"))
        Ui.Run(Sub() config.Close())
        App.Quit(form)
    End Sub

    <Fact>
    Public Sub ControllerPayloadsLandInTheirRowsAndTheTickShowsTheActiveOne()
        App.Configure(1883, True)
        Using peer As New Peer()
            ' Each pair is split on "=" and only parts 0 and 1 are used, so a value containing "="
            ' would be cut short; the topic is F4T/C1/ followed by the field name.
            For Each pair In {"NM=Oven A", "PVLbl1=Top", "PV1=101.5", "SP1=100.0", "PV2=Not Used", "PV3=55.0", "PVLbl3=Bottom",
                              "LLbl1=Over Temp", "LV1=120.0", "Lim1=Limit", "HPWR1=40.0", "CPWR1=0.0",
                              "PStat=2", "PType=9", "PAct=7#Soak2", "RCMode1=Auto"}
                peer.Publish("F4T/C1/" & pair.Split("="c)(0), pair.Split("="c)(1))
            Next
            ' Controller 2 gets only two fields, which land in row 1: "a#b#c" is kept whole there,
            ' while controller 1's "7#Soak2" is stored as "Soak2".
            peer.Publish("F4T/C2/RCMode1", "Man")
            peer.Publish("F4T/C2/PAct", "a#b#c")
            peer.Publish("PV/Stat", "True")

            Dim form As Main = App.Start()
            Ui.WaitFor(Function() form.PV1TxBx.Text = "101.5")
            Ui.WaitFor(Function() form.ControlCmBx.Items(0).ToString() = "Oven A")
            Dim first As DataRow = Main.SavedValues.Rows(0)
            ' Status codes are stored as text: PStat "2" becomes "Paused", and PType "9", having
            ' no name, becomes "Unknown9".
            Assert.Equal({"Paused", "Unknown9", "Soak2", "Auto"}, {first("PSstring"), first("STstring"), first("PAct"), first("RCMode1")})
            Assert.Equal({"Man", "a#b#c"}, {Main.SavedValues.Rows(1)("RCMode1"), Main.SavedValues.Rows(1)("PAct")})
            ' PV/Stat is not controller specific; its "True" payload is expected to set
            ' PVClientStatus.
            Assert.True(form.PVClientStatus)

            ' The labels are built from the published names: PVLbl1 "Top" gives "Top PV:" and "Top
            ' SP:", and LLbl1 "Over Temp" gives "Over Temp PV:".
            Assert.Equal({"Top PV:", "100.0", "Top SP:", "120.0", "Over Temp PV:", "40.0", "0.0", "Connected to Server"},
                         Ui.Read(Function() {form.Zone1Lbl.Text, form.SP1TxBx.Text, form.SP1Lbl.Text, form.LimitValueTxBx.Text,
                                              form.LimitLbl.Text, form.HeatTxBx1.Text, form.CoolTxBx1.Text, form.ComLbl.Text}))
            ' Lim1 "Limit" is expected to turn the limit state box dark red.
            Assert.Equal(Color.DarkRed, Ui.Read(Function() form.LimStateTxBx.BackColor))
            ' PV2 "Not Used" hides both zone 2 boxes, not just the PV box.
            Assert.False(Ui.Read(Function() form.PV2TxBx.Visible Or form.SP2TxBx.Visible))
            ' Zone 3 shows its label even though PVLbl3 was published after PV3, so the order of
            ' fields does not matter.
            Assert.Equal({"55.0", "Bottom PV:"}, Ui.Read(Function() {form.PV3TxBx.Text, form.Zone3Lbl.Text}))
            App.Quit(form)
        End Using
    End Sub

    <Fact>
    Public Sub ChangingTheControllerFillsTheBoxesFromItsRowOnlyWhenConfirmed()
        App.Configure(1883, True)
        Using peer As New Peer()
            ' Only controller 2 is filled, so combo index 1 and data row 1 are the ones under
            ' test.
            For Each pair In {"NM=Chamber B", "PV1=-20.5", "SP1=-20.0", "PV2=-18.0", "SP2=-19.0", "HPWR1=0.0", "CPWR1=80.0"}
                peer.Publish("F4T/C2/" & pair.Split("="c)(0), pair.Split("="c)(1))
            Next
            Dim form As Main = App.Start()
            Ui.WaitFor(Function() form.ControlCmBx.Items(1).ToString() = "Chamber B")
            ' OnSelectionChangeCommitted is protected; it is invoked through reflection because
            ' setting SelectedIndex from code does not raise SelectionChangeCommitted.
            Dim commit As MethodInfo = GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance)

            ' With No as the answer, the active controller stays 1 even though the combo already
            ' shows index 1.
            Ui.Answer = DialogResult.No
            Ui.Run(Sub()
                       form.ControlCmBx.SelectedIndex = 1
                       commit.Invoke(form.ControlCmBx, {EventArgs.Empty})
                   End Sub)
            Assert.Equal(1, Main.ActControl)

            Ui.Answer = DialogResult.Yes
            ' Committing the same index again with Yes makes ActControl index + 1 = 2, and the
            ' boxes are filled from row 1, including the negative values.
            Ui.Run(Sub() commit.Invoke(form.ControlCmBx, {EventArgs.Empty}))
            Assert.Equal(2, Main.ActControl)
            Assert.Equal({"Chamber B", "-20.5", "-20.0", "-18.0", "-19.0", "0.0", "80.0"},
                         Ui.Read(Function() {form.ActiveCntrlTxBx.Text, form.PV1TxBx.Text, form.SP1TxBx.Text, form.PV2TxBx.Text,
                                              form.SP2TxBx.Text, form.HeatTxBx1.Text, form.CoolTxBx1.Text}))
            App.Quit(form)
        End Using
    End Sub

    <Fact>
    Public Sub TheFirstTickAndRefreshPublishARetainedTrueOnTheControllersResTopic()
        App.Configure(1883, True)
        Using peer As New Peer()
            peer.Publish("F4T/C1/Res", "")
            peer.Publish("F4T/C3/Res", "")
            Dim form As Main = App.Start()
            ' This Peer subscribes only after the form has started, so it can read "True" only if
            ' the form's publish was retained.
            Using first As New Peer("F4T/C1/Res")
                Assert.Equal("True", first.Text("F4T/C1/Res"))
            End Using

            ' ActControl is set directly, so Refresh is expected to publish to C3 because it
            ' follows ActControl and not the combo.
            Main.ActControl = 3
            App.Handle(form, "RefreshBtn_Click")
            Using later As New Peer("F4T/C3/Res")
                Assert.Equal("True", later.Text("F4T/C3/Res"))
                Assert.True(later.Message("F4T/C3/Res").Retain)
            End Using
            App.Quit(form)
        End Using
    End Sub

    <Fact>
    Public Sub ProfileAndModeCommandsArePublishedForTheActiveController()
        App.Configure(1883, True)
        Dim commands As String() = {"F4T/C1/Start", "F4T/C1/Stop", "F4T/C1/Pause", "F4T/C1/Resume", "F4T/C1/PAct", "F4T/C1/CMode1", "F4T/C1/CMode3"}
        Using peer As New Peer(commands)
            Dim form As Main = App.Start(DialogResult.Yes)
            For Each handler In {"StartBtn_Click", "StopBtn_Click", "PauseBtn_Click", "ResumeBtn_Click"}
                App.Handle(form, handler)
            Next
            ' All four commands send the same payload, the client ID, "#", and then "True".
            Dim sent As String = form.ClientID1 & "#True"
            Assert.Equal({sent, sent, sent, sent}, {peer.Text("F4T/C1/Start"), peer.Text("F4T/C1/Stop"), peer.Text("F4T/C1/Pause"), peer.Text("F4T/C1/Resume")})

            ' A "Running" status blocks the profile change with a message, and "Completed" lets
            ' the same handler publish.
            Ui.Run(Sub() form.ProfileStatusTxBx.Text = "Running")
            App.Handle(form, "ProfileCmBx_SelectionChangeCommitted")
            Assert.True(Ui.Said("You cannot change an Active Profile while the current profile is running or paused!  Please wait until the profile is done or terminated!"))
            Ui.Run(Sub()
                       form.ProfileStatusTxBx.Text = "Completed"
                       ' Index 2 is sent as "3: Profile Empty", so the profile number is the index
                       ' + 1.
                       form.ProfileCmBx.SelectedIndex = 2
                   End Sub)
            App.Handle(form, "ProfileCmBx_SelectionChangeCommitted")
            Assert.Equal(form.ClientID1 & "#3: Profile Empty", peer.Text("F4T/C1/PAct"))

            Ui.Run(Sub()
                       ' The mode combos publish when their index changes, without a commit event;
                       ' index 1 gives "Man" and index 2 gives "Off".
                       form.CModeCmBx1.SelectedIndex = 1
                       form.CModeCmBx3.SelectedIndex = 2
                   End Sub)
            Assert.Equal({"Man", "Off"}, {peer.Text("F4T/C1/CMode1"), peer.Text("F4T/C1/CMode3")})

            ' After the client disconnects, a command is expected to show the NotConnected text
            ' instead of publishing.
            Ui.Run(Sub() form.mqClient.DisconnectAsync().Wait())
            App.Handle(form, "StopBtn_Click")
            Assert.True(Ui.Said(NotConnected))
            App.Quit(form)
        End Using
    End Sub

    <Fact>
    Public Sub ACommandIntoADroppedConnectionIsShown()
        App.Configure(1883, False)
        Dim form As Main = App.Start(DialogResult.Yes)
        For Each handler In {"StopBtn_Click", "PauseBtn_Click", "ResumeBtn_Click", "RefreshBtn_Click"}
            ' Each handler gets its own DroppingBroker and a fresh connection, so the same
            ' closed-connection message is required from all four.
            Main.Setting.ServerPort = New DroppingBroker(0).Port
            Ui.Run(Sub() form.Connect("1", "", "", "").Wait())
            Ui.Forget()
            App.Handle(form, handler)
            Assert.True(Ui.Said("The connection to the MQTT server was closed."), handler)
        Next
        App.Quit(form)
    End Sub

    <Fact>
    Public Sub AFailedTickShowsOneBoxAtATime()
        ' The first tick's publish is dropped; the next ticks find the client not connected.
        App.Configure(New DroppingBroker(Integer.MaxValue).Port, True)
        Dim form As Main = Nothing
        ' Hold is set on the same UI call that starts the form, before the first tick can run.
        Ui.Run(Sub()
                   form = App.Start()
                   Ui.Hold = True
               End Sub)
        ' The 1600 ms sleep leaves room for more than one tick, and a count of one shows that
        ' later failures add no box while the first is still open.
        Threading.Thread.Sleep(1600)
        Assert.Equal(1, Ui.OpenBoxes())
        Ui.Hold = False
        Assert.True(Ui.Said("The connection to the MQTT server was closed."))
        App.Quit(form)
    End Sub

End Class
