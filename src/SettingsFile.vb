' Loads saved server parameters from an XML file in the common application-data
' ProcessViewClient\Settings folder. If the file is missing or unreadable, the object passed in
' comes back unchanged, and read errors are shown.
Imports System.IO
Imports System.Xml.Serialization

Public Class SettingsFile
    Public Shared Function Readfile(SettingTemp As ServerParameters, Filename As String)
        Dim filePath = Path.Combine(Path.Combine(Environment.GetFolderPath(
                                        Environment.SpecialFolder.CommonApplicationData), "ProcessViewClient\Settings"), Filename)
        If System.IO.File.Exists(filePath) Then
            Try
                ' Uses SettingTemp's runtime type, so a Nothing argument throws here and lands in
                ' the Catch.
                Dim ser = New XmlSerializer(SettingTemp.GetType)
                Using reader = New IO.FileStream(filePath, IO.FileMode.Open)
                    SettingTemp = CType(ser.Deserialize(reader), ServerParameters)
                    reader.Close()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.ToString())
            End Try

        End If
        Return SettingTemp
    End Function

End Class
