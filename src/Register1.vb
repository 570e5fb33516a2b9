Imports System.IO

''' <summary>
''' Takes a licence key. The key for serial number N (50 to 74) is GetSerialKey.Index(N - 50); a
''' wrong or empty key changes nothing.
''' </summary>
Public Class Register1
    Private Sub RegisterBtn_Click(sender As Object, e As EventArgs) Handles RegisterBtn.Click
        Dim Serial As Integer = CInt(User.Decrypt(Main.CodeTable.Rows(0).Item("Code1")))
        If KeyTxBx.Text = "" Or KeyTxBx.Text <> GetSerialKey.Index(Serial - 50) Then
            MessageBox.Show("The license key is not valid for this serial number!")
            Exit Sub
        End If

        Main.CodeTable.Rows(0).Item("Code1") = User.Encrypt("1")
        Main.CodeTable.Rows(0).Item("Code2") = User.Encrypt("True")
        Dim DataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient\Settings") & "\CodeData_dt.xml"
        Permission.AllowDelete(DataPath)
        Main.CodeTable.WriteXml(DataPath)
        Permission.PreventDelete(DataPath)
        MessageBox.Show("The software is registered, please restart it for full functionality!")
    End Sub
End Class
