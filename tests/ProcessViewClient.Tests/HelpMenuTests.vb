''' <summary>
''' Drives the main form's Help menu items. A wrong or empty registration key must produce the
''' invalid-key message and leave both the code table row and CodeData_dt.xml byte for byte as they
''' were. About must show the version, and Exit must ask first, keeping the form when answered No
''' and disposing it on Yes. The App collection runs these tests one at a time with the other
''' classes that share it.
''' </summary>
<Collection("App")>
Public Class HelpMenuTests

    <Fact>
    Public Sub RegistrationRefusesAWrongOrEmptyKeyAndChangesNothing()
        App.Configure(1883, False)
        Dim form As Main = App.Start()
        Dim dataFile As String = Path.Combine(AppFixture.SettingsFolder, "CodeData_dt.xml")
        ' The file bytes and the row are captured once before the loop, so every attempt is
        ' compared with the original state and not with the previous attempt.
        Dim before As Byte() = File.ReadAllBytes(dataFile)
        Dim codes As Object() = form.CodeTable.Rows(0).ItemArray
        Dim register As Register1 = Ui.Read(Function() ProcessViewClient.My.MyProject.Forms.Register1)
        Ui.Run(Sub() form.RegistrationToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() register.Visible))

        For Each key In {"<SERIAL_KEY>", ""}
            Ui.Forget()
            Ui.Run(Sub()
                       register.KeyTxBx.Text = key
                       register.RegisterBtn.PerformClick()
                   End Sub)
            Assert.True(Ui.Said("The license key is not valid for this serial number!"))
            Assert.Equal(codes, form.CodeTable.Rows(0).ItemArray)
            Assert.Equal(before, File.ReadAllBytes(dataFile))
        Next
        Ui.Run(Sub() register.Close())
        App.Quit(form)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndExitAnsweredNoKeepsTheProgram()
        App.Configure(1883, False)
        Dim form As Main = App.Start(DialogResult.No)
        Ui.Run(Sub() form.AboutToolStripMenuItem.PerformClick())
        ' The version "1.11" matches the one the start tests expect on the main form's label.
        Assert.Equal("1.11", Ui.Read(Function() ProcessViewClient.My.MyProject.Forms.About.VersionLbl.Text))

        Ui.Run(Sub() form.ExitToolStripMenuItem.PerformClick())
        Assert.True(Ui.Said("Are you sure you exit and close the Remote PC Client?"))
        Assert.True(Ui.Read(Function() form.Visible And Not form.IsDisposed))

        Ui.Answer = DialogResult.Yes
        Ui.Run(Sub() form.ExitToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() form.IsDisposed))
    End Sub

End Class
