Imports System.IO
Imports MQTTnet
Imports MQTTnet.Client
Imports MQTTnet.Client.Subscribing
Imports MQTTnet.Client.Options
Imports MQTTnet.Client.Publishing

''' <summary>
''' Loads server connection settings from an XML file under the common application data folder into
''' the form's fields. It writes edited values back to the main form's shared Setting object, saves
''' that object as XML and hides the form. It also drives the main form's MQTT client: it connects
''' with a generated numeric client ID, reconnects, or disconnects after the user confirms.
''' </summary>
Public Class Config
    ''' <summary>
    ''' Joined to the ProcessViewClient\Settings folder under common application data, both when
    ''' loading and when saving.
    ''' </summary>
    Dim Filename2 = "ClientSettings.XML"
    Dim fullPath As String = ""
    Dim folderPath As String = ""
    ''' <summary>
    ''' Starts as the main form's Setting and is replaced by the file's contents at load when the
    ''' file exists. Connect calls take port, user and password from this object, not from the text
    ''' boxes.
    ''' </summary>
    Dim SettingTemp As ServerParameters = My.Forms.Main.Setting
    ''' <summary>
    ''' Untyped and Nothing until the first connect click, which is how that click is recognised.
    ''' </summary>
    Dim RandomNumber
    Private Sub Config_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If File.Exists(Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient\Settings"), Filename2)) Then
            SettingTemp = SettingsFile.Readfile(SettingTemp, Filename2)
        End If

        UrlTxBx.Text = SettingTemp.RemoteServer
        UserTxBx.Text = SettingTemp.ServerUN
        PWTxBx.Text = SettingTemp.ServerPW
        PortTxBx.Text = SettingTemp.ServerPort
        EnableCkBx.Checked = SettingTemp.ServerEnable

    End Sub

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click

        folderPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient\Settings")
        fullPath = Path.Combine(folderPath, Filename2)
        If Directory.Exists(folderPath) = False Then
            Directory.CreateDirectory(folderPath)
        End If

        ' The main form's settings are updated before serializing, so the saved file and the
        ' running settings match.
        My.Forms.Main.Setting.RemoteServer = UrlTxBx.Text
        My.Forms.Main.Setting.ServerPort = PortTxBx.Text
        My.Forms.Main.Setting.ServerPW = PWTxBx.Text
        My.Forms.Main.Setting.ServerUN = UserTxBx.Text
        My.Forms.Main.Setting.ServerEnable = EnableCkBx.Checked

        If XmlFile.SaveXML(fullPath, My.Forms.Main.Setting, GetType(ServerParameters)) = False Then
            MessageBox.Show("Error Saving XML File")
        End If
        ' Runs even after a failed save, so the form is hidden either way.
        Hide()
    End Sub

    Private Sub ShowPWBtn_Click(sender As Object, e As EventArgs) Handles ShowPWBtn.Click
        ' A green button means the password is currently shown in plain text.
        If PWTxBx.UseSystemPasswordChar Then
            ShowPWBtn.BackColor = Color.Green
            PWTxBx.UseSystemPasswordChar = False
        Else
            PWTxBx.UseSystemPasswordChar = True
            ShowPWBtn.BackColor = Color.Transparent
        End If
    End Sub
    Private Async Sub ConnectBtn_Click(sender As Object, e As EventArgs) Handles ConnectBtn.Click
        Try
            ' All four fields must be non-empty. Otherwise no connection is attempted.
            If PortTxBx.Text <> "" And UserTxBx.Text <> "" And PWTxBx.Text <> "" And UrlTxBx.Text <> "" Then
                ' On the first click the ID is drawn from 10000 to 99999, since the upper bound of
                ' Next is exclusive. For example, 48213 is sent as "48213".
                If RandomNumber = 0 Or RandomNumber Is Nothing Then
                    RandomNumber = My.Forms.Main.rnd.Next(10000, 100000)
                    My.Forms.Main.ClientID1 = RandomNumber
                    ' Wait blocks the UI thread until the connect task finishes.
                    My.Forms.Main.Connect(RandomNumber.ToString, SettingTemp.ServerPort, SettingTemp.ServerUN, SettingTemp.ServerPW).Wait()
                ElseIf Not My.Forms.Main.mqClient.IsConnected Then
                    Await My.Forms.Main.mqClient.ReconnectAsync
                    My.Forms.Main.SuccessConnect = True
                    My.Forms.Main.ReadTimer.Enabled = True
                End If
                ' This is a fallback attempt. A fresh ID is drawn only when the reconnect flag was
                ' not set, and the flag is then cleared.
                If Not My.Forms.Main.mqClient.IsConnected Then
                    If Not My.Forms.Main.SuccessConnect Then
                        RandomNumber = My.Forms.Main.rnd.Next(10000, 100000)
                        My.Forms.Main.ClientID1 = RandomNumber
                    End If
                    My.Forms.Main.Connect(RandomNumber.ToString, SettingTemp.ServerPort, SettingTemp.ServerUN, SettingTemp.ServerPW).Wait()
                    My.Forms.Main.SuccessConnect = False
                End If
                If My.Forms.Main.mqClient.IsConnected Then
                    MessageBox.Show("Client is connected to server!")
                    ' Checking the box raises CheckedChanged, but that handler acts only when the
                    ' box is unchecked.
                    EnableCkBx.Checked = True
                    My.Forms.Main.ReadTimer.Enabled = True
                Else
                    MessageBox.Show("ERROR: Client is not connected to server!")
                End If
            Else
                MessageBox.Show("Client is not properly configured, please use the Confguration Menu and configure the client settings!")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    'Disconnect Client Reconnect Required TO RECIEVE DATA
    Private Async Sub EnableCkBx_CheckedChanged(sender As Object, e As EventArgs) Handles EnableCkBx.CheckedChanged
        ' Unchecking while connected asks for confirmation. Answering No re-checks the box, which
        ' raises this handler again with Checked true, so nothing further happens.
        If EnableCkBx.Checked = False Then
            If My.Forms.Main.mqClient.IsConnected Then
                If MessageBox.Show("The Client is currently connected to the server, are you sure you want to disconnect?", "caption", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                    Await My.Forms.Main.mqClient.DisconnectAsync().ConfigureAwait(False)
                    MessageBox.Show("Client has been disconnected!")
                Else
                    EnableCkBx.Checked = True
                End If
            End If
        End If
    End Sub
End Class
