' Encodes text with Main.enc, encrypts it with the shared Main.encryptor and returns Base64 that
' Decrypt.EncryptText can reverse. Nothing or empty input comes back unchanged.
Imports System.IO
Imports System.Security.Cryptography

Public Class Encrypt
    Public Shared Function PlainText(sPlainText As String)
        If Not String.IsNullOrEmpty(sPlainText) Then
            Dim encryptTransferStream As New MemoryStream()
            Dim encrypt As New CryptoStream(encryptTransferStream, Main.encryptor, CryptoStreamMode.Write)
            encrypt.Write(Main.enc.GetBytes(sPlainText), 0, sPlainText.Length)
            ' Writes out the final block before the stream's bytes are read.
            encrypt.FlushFinalBlock()
            sPlainText = Convert.ToBase64String(encryptTransferStream.ToArray())
            encryptTransferStream.Close()
            encrypt.Close()
        End If
        Return sPlainText
    End Function
End Class
