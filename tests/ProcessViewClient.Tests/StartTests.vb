''' <summary>
''' Checks the application's startup path. A first start in an emptied settings folder must create
''' an unregistered serial from 50 to 74, store it encrypted in CodeData_dt.xml and write
''' CodeData_sh.xml. A second start must read the same serial back and leave the data file
''' unchanged. Another start whose connection drops while subscribing must not leave a WaitPopup
''' open, and the default high DPI mode is checked on a fresh MyApplication.
''' </summary>
<Collection("App")>
Public Class StartTests

    <Fact>
    Public Sub FirstStartMakesAnUnregisteredSerialThatTheNextStartReadsBack()
        Directory.CreateDirectory(AppFixture.SettingsFolder)
        ' Deleting every file in the settings folder forces the first-start branch that creates
        ' the serial.
        For Each oldFile In Directory.GetFiles(AppFixture.SettingsFolder)
            File.Delete(oldFile)
        Next
        Dim dataFile As String = Path.Combine(AppFixture.SettingsFolder, "CodeData_dt.xml")

        Dim form As Main = App.Start()
        ' The row's cells hold encrypted text: cell 0 decrypts to the serial and cell 1 to
        ' "False", meaning unregistered.
        Dim serial As Integer = CInt(User.Decrypt(form.CodeTable.Rows(0)(0)))
        Assert.InRange(serial, 50, 74)
        Assert.Equal("False", User.Decrypt(form.CodeTable.Rows(0)(1)))
        Assert.True(File.Exists(Path.Combine(AppFixture.SettingsFolder, "CodeData_sh.xml")))
        Assert.Equal("Serial Number: " & serial, Ui.Read(Function() ProcessViewClient.My.MyProject.Forms.Register1.SerialNumLbl.Text))
        Assert.Contains(Ui.Messages, Function(m) m.StartsWith("This version is running as a DEMO version"))
        Assert.True(Ui.Said("Client is not enabled, please use the configuration menu form to enable!"))
        Assert.Equal("ProcessView Client Software Version: 1.11", Ui.Read(Function() form.VersionLbl.Text))
        Dim written As Byte() = File.ReadAllBytes(dataFile)
        App.Quit(form)

        form = App.Start()
        Assert.Equal(serial, CInt(User.Decrypt(form.CodeTable.Rows(0)(0))))
        ' Byte equality shows that the second start only reads the data file and does not write it
        ' again.
        Assert.Equal(written, File.ReadAllBytes(dataFile))
        Assert.Equal("False", Main.Enabled2)
        App.Quit(form)
    End Sub

    <Fact>
    Public Sub AStartWhoseConnectionDropsWhileSubscribingClosesTheWaitPopup()
        App.Configure(New DroppingBroker(1).Port, True)
        Dim form As Main = App.Start()
        Assert.Contains(Ui.Messages, Function(m) m.Contains("The connection to the MQTT server was closed."))
        Assert.False(Ui.Read(Function() Application.OpenForms.OfType(Of WaitPopup).Any()))
        App.Quit(form)
    End Sub

    <Fact>
    Public Sub TheHighDpiModeIsSystemAwareUntilOneIsSet()
        ' A new MyApplication on which no mode has been set reports SystemAware.
        Assert.Equal(ProcessViewClient.Windows.Forms.HighDpiMode.SystemAware, New ProcessViewClient.My.MyApplication().HighDpiMode)
    End Sub

End Class
