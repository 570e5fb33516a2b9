Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Imports MQTTnet
Imports MQTTnet.Client
Imports System.Threading
Imports System.Math

Partial Public Class Main
    Inherits Form

    ''' <summary>
    ''' Runs once when the form loads. It shows the splash dialog and prepares the cipher objects.
    ''' It then loads the encrypted two-cell code table, creating it on first run, and unlocks the
    ''' process controls only when that table holds the expected pair of values. After loading saved
    ''' settings, it calls mqtt_start if the server is enabled there. mqtt_start connects to the
    ''' broker, subscribes to a status topic and a fixed block of topics for each controller, pads
    ''' SavedValues with one row per controller, and then starts ReadTimer. Isloaded is set at the
    ''' very end, so it only becomes True when nothing before it threw.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        VersionLbl.Text = "ProcessView Client Software Version: " & Version
        Dim DataSavePath As String
        ' Builds CommonApplicationData\ProcessViewClient\Settings\Filename2. It is only used to
        ' test whether the settings file exists; the read further down is given just Filename2.
        DataSavePath = IO.Path.Combine(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient\Settings"), Filename2)

        ' ShowDialog blocks until the splash closes, so none of the table, settings or broker work
        ' starts before then.
        Splash1.ShowDialog()

        ' Makes the main form visible before the slower table and broker work, so its Width and
        ' Height are in place when WaitPopup is positioned from them.
        Show()
        ' 32 bytes is a 256-bit key and 16 bytes is a 128-bit IV, which matches the Rijndael block
        ' size of 128 bits.
        Dim key As Byte() = New Byte(31) {}
        Dim vector As Byte() = New Byte(15) {}

        Dim rDel As New RijndaelManaged()

        rDel.Mode = CipherMode.CBC
        rDel.Padding = PaddingMode.PKCS7

        ' enc, encryptor and decryptor are class fields rather than locals, so they stay available
        ' after this handler returns.
        enc = New UTF8Encoding()

        ' Both transforms are built from the same key and IV, so output of encryptor can be
        ' reversed by decryptor.
        encryptor = rDel.CreateEncryptor(key, vector)
        decryptor = rDel.CreateDecryptor(key, vector)

        Dim pass As String
        pass = Encrypt.PlainText("TestABC123")

        Dim temp As String
        temp = Decrypt.EncryptText(pass)

        pass = User.Encrypt("TestABC123")
        temp = User.Decrypt(pass)


        ' Empties any rows first, so Rows(0) read below is the row loaded from disk.
        CodeTable.Clear()
        Dim directorySelected2 As String = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient\Settings")

        ' CreateDirectory also creates any missing parent folders, such as ProcessViewClient.
        If Not Directory.Exists(directorySelected2) Then
            Directory.CreateDirectory(directorySelected2)
        End If

        Dim aaa As String = directorySelected2 & "\CodeData_dt.xml"
        ' Only the data file's presence decides the first-run branch, but the other branch reads
        ' both the schema file and the data file.
        If File.Exists(aaa) = False Then
            'creates code data table

            Dim DT3 As New DataTable
            DT3.TableName = "CodeData"
            DT3.Columns.Add("Code1", GetType(String))
            DT3.Columns.Add("Code2", GetType(String))
            Dim R As DataRow = DT3.NewRow
            DT3.Rows.Add(R)
            Dim Genrand As New Random
            ' Random.Next excludes its upper bound, so this yields 50 to 74. It is always two
            ' digits and can never be "1", which means a freshly created table never passes the
            ' unlock test below.
            Dim Randnum As String = Genrand.Next(50, 75).ToString
            DT3.Rows(0).Item(0) = User.Encrypt(Randnum)

            ' Shows the decrypted value, for example "Serial Number: 63".
            Register1.SerialNumLbl.Text = "Serial Number: " & User.Decrypt(DT3.Rows(0).Item(0))

            ' Code2 starts as the encrypted text "False", which makes the demo message appear
            ' later in this handler.
            DT3.Rows(0).Item(1) = User.Encrypt("False")

            Register1.SerialNumLbl.Visible = True

            'write code data table to xml file
            Dim aaaa As String = directorySelected2 & "\CodeData_sh.xml"
            Dim aaab As String = directorySelected2 & "\CodeData_dt.xml"

            ' The schema goes to its own file so ReadXmlSchema can recreate the Code1 and Code2
            ' columns before ReadXml fills them. Reading both back means CodeTable is filled the
            ' same way on first and later runs.
            DT3.WriteXmlSchema(aaaa)
            DT3.WriteXml(aaab)

            CodeTable.ReadXmlSchema(aaaa)
            CodeTable.ReadXml(aaab)
            ' Only reached on the creation path, after both files have been written and read back.
            Permission.PreventDelete(aaaa)
            Permission.PreventDelete(aaab)

        Else
            'read code data from xml file

            Dim aaaa As String = directorySelected2 & "\CodeData_sh.xml"
            Dim aaab As String = directorySelected2 & "\CodeData_dt.xml"

            CodeTable.ReadXmlSchema(aaaa)
            CodeTable.ReadXml(aaab)

        End If

        ' Rows(0)(0) and Rows(0).Item(1) use the same indexer. A data file with no rows leaves no
        ' Rows(0), and this line then throws.
        Enabled1 = User.Decrypt(CodeTable.Rows(0)(0))
        Enabled2 = User.Decrypt(CodeTable.Rows(0).Item(1))

        ' Both values must match exactly. Code1 "1" with Code2 "True" unlocks the controls. Code1
        ' "63" with any Code2 leaves every control listed here in whatever state the designer gave
        ' it.
        If Enabled1 = "1" And Enabled2 = "True" Then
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

        End If


        ' When the file is absent, SettingTemp keeps the value it had before load, and that value
        ' decides below whether the broker is contacted.
        If IO.File.Exists(DataSavePath) Then
            SettingTemp = SettingsFile.Readfile(SettingTemp, Filename2)
            Setting = SettingTemp


        End If

        ' Only Code2 is tested here, independent of Code1. String.Equals is ordinal and
        ' case-sensitive, so a decrypted "true" still counts as unregistered.
        If String.Equals(User.Decrypt(CodeTable.Rows(0)(1)), "True") = False Then
            MessageBox.Show("This version is running as a DEMO version and is not registred!  The software has limited functionality, and can only read 1 Process Value and change controllers on the network" & "You will need to a purchase licensed copy for full functionality")
        End If

        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException if the combo box has no
        ' items, so this needs at least one entry already present.
        ControlCmBx.SelectedIndex = 0

        ' mqtt_start catches its own exceptions and shows them in a message box, so the load
        ' reaches Isloaded whether or not the connection works.
        If SettingTemp.ServerEnable = True Then
            mqtt_start()
        Else
            MessageBox.Show("Client is not enabled, please use the configuration menu form to enable!")

        End If
        Isloaded = True
    End Sub


    Sub mqtt_start()
        Try

            ' Next(10000, 100000) gives 10000 to 99999, always five digits, for example "48213",
            ' used as the client id string.
            Dim clientid As Integer = rnd.Next(10000, 100000)

            ' Wait blocks the UI thread until the connection attempt finishes. A failure surfaces
            ' here as an AggregateException and lands in the Catch below.
            Connect(clientid.ToString, SettingTemp.ServerPort, SettingTemp.ServerUN, SettingTemp.ServerPW).Wait()

            ' ClientID1 is assigned only after Connect has returned, so it never holds the id of a
            ' connection that failed.
            ClientID1 = clientid.ToString
            SavedValues = GetSavedValues.Copy
            Subscribe("PV/Stat").Wait()
            Dim rowPos As Integer
            ' Appends MaximumControllers rows after any rows already in SavedValues, each with " "
            ' in its first column. For example, 4 controllers add 4 rows.
            For rowPos = 0 To MaximumControllers - 1 Step 1

                SavedValues.Rows.Add(" ")

            Next

            ' Show is non-modal, so the subscription loop keeps running while the popup is up.
            ' With a main form of 800 by 600, Left becomes 350 and Top becomes 300.
            WaitPopup.Show()
            WaitPopup.Left = (((Width) / 2) - (50))
            WaitPopup.Top = (((Height)) / 2)
            ' The bar starts at 10 and gains 10 per controller in the loop.
            WaitPopup.WaitPBar.Value = 10

            Dim cnt As Integer = 1
            ' cnt is 1-based to match the topic names, which run from "F4T/C1/..." to "F4T/C"
            ' followed by MaximumControllers.
            For cnt = 1 To MaximumControllers Step 1
                ' Each Subscribe is waited on before the next starts, so each controller's 171
                ' topics are requested strictly one after another. With 4 controllers that is 684
                ' calls, plus PV/Stat.
                Subscribe("F4T/C" & cnt.ToString & "/PStat").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PStep").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PType").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PSTime").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PTTime").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PAct").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Alm1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/ALbl1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Alm2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/ALbl2").Wait()

                ' Four triples of value, label and setpoint topics, one triple for each index from
                ' 1 to 4.
                Subscribe("F4T/C" & cnt.ToString & "/PV1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PVLbl1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/SP1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PV2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PVLbl2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/SP2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PV3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PVLbl3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/SP3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PV4").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/PVLbl4").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/SP4").Wait()


                Subscribe("F4T/C" & cnt.ToString & "/LV1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Lim1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/LLbl1").Wait()


                ' EV1 to EV8 and EVStat1 to EVStat8 give one pair of topics for each of eight
                ' events.
                Subscribe("F4T/C" & cnt.ToString & "/EV1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV4").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV5").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV6").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV7").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EV8").Wait()


                Subscribe("F4T/C" & cnt.ToString & "/EVStat1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat4").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat5").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat6").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat7").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/EVStat8").Wait()

                Subscribe("F4T/C" & cnt.ToString & "/BatchOp").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/BatchUOp").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/BatchP1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/BatchP2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/BatchB1").Wait()

                ' The AinLbl, Ain and AinU groups share a two-digit index of first digit 1 to 6
                ' and second digit 1 to 4. That makes 24 topics per group, from 11 to 64.
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl11").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl12").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl13").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl14").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl21").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl22").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl23").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl24").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl31").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl32").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl33").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl34").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl41").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl42").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl43").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl44").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl51").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl52").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl53").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl54").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl61").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl62").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl63").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinLbl64").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain11").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain12").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain13").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain14").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain21").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain22").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain23").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain24").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain31").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain32").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain33").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain34").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain41").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain42").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain43").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain44").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain51").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain52").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain53").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain54").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain61").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain62").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain63").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/Ain64").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU11").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU12").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU13").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU14").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU21").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU22").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU23").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU24").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU31").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU32").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU33").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU34").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU41").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU42").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU43").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU44").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU51").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU52").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU53").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU54").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU61").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU62").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU63").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/AinU64").Wait()
                ' P1 to P40 is a run of forty numbered topics, followed by NM.
                Subscribe("F4T/C" & cnt.ToString & "/P1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P4").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P5").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P6").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P7").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P8").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P9").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P10").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P11").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P12").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P13").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P14").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P15").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P16").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P17").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P18").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P19").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P20").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P21").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P22").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P23").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P24").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P25").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P26").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P27").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P28").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P29").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P30").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P31").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P32").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P33").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P34").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P35").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P36").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P37").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P38").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P39").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/P40").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/NM").Wait()

                ' HPWR and CPWR come as a pair for each index from 1 to 4, followed by RCMode1 to
                ' RCMode4.
                Subscribe("F4T/C" & cnt.ToString & "/HPWR1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/CPWR1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/HPWR2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/CPWR2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/HPWR3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/CPWR3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/HPWR4").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/CPWR4").Wait()

                Subscribe("F4T/C" & cnt.ToString & "/RCMode1").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/RCMode2").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/RCMode3").Wait()
                Subscribe("F4T/C" & cnt.ToString & "/RCMode4").Wait()

                ' Adds 10 per controller until the value reaches 100. For example, 3 controllers
                ' finish at 40, while 10 or more controllers stop at 100 after the ninth.
                If WaitPopup.WaitPBar.Value <> 100 Then WaitPopup.WaitPBar.Value += 10

            Next
            ' Resets the bar to 0 so the next time the popup is shown it starts from empty.
            WaitPopup.WaitPBar.Value = 0
            WaitPopup.Close()

            ' ReadTimer starts only after every Subscribe has completed. An exception at any point
            ' skips this line and leaves the timer as it was.
            ReadTimer.Enabled = True
        Catch ex As Exception
            ' Exceptions from Wait arrive wrapped in AggregateException, so ex.Message is the
            ' wrapper's general text and not the inner error's message. Subscriptions made before
            ' the failure are not undone here.
            WaitPopup.Close()
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
