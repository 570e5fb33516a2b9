''' <summary>
''' Decrypts a Base64 string with the shared Main.decryptor and turns the bytes back into text with
''' Main.enc. Input that is Nothing or empty, that holds one of four marker words, that is not valid
''' Base64 or that fails to decrypt gives back the string "False" and does not throw.
''' </summary>
Public Class Decrypt
    Public Shared Function EncryptText(ByVal EncryptedText As String)
        Try
            If EncryptedText IsNot Nothing Then
                ' Values that hold these words are never decrypted, and they come back as "False",
                ' the same as a failure.
                If (EncryptedText <> "") And (EncryptedText.Contains("Password") = False) _
                    And (EncryptedText.Contains("SUPAdmin") = False) _
                    And (EncryptedText.Contains("False") = False) _
                    And (EncryptedText.Contains("True") = False) Then
                    Dim bytesToBeDecrypted As Byte() = Convert.FromBase64String(EncryptedText)
                    Dim encryptTransferStream As New IO.MemoryStream(bytesToBeDecrypted)
                    Dim decrypt As New Security.Cryptography.CryptoStream(encryptTransferStream, Main.decryptor,
                                                                           Security.Cryptography.CryptoStreamMode.Read)
                    ' VB sizes the array by its upper bound, so it has Length + 1 bytes, and only
                    ' the count that Read returns is decoded.
                    Dim decryptBytes(bytesToBeDecrypted.Length) As Byte
                    Dim fromDecryption As Integer

                    Try
                        fromDecryption = decrypt.Read(decryptBytes, 0, decryptBytes.Length)
                        encryptTransferStream.Close()
                        decrypt.Close()
                        Return Main.enc.GetString(decryptBytes, 0, fromDecryption)
                    Catch
                        Return "False"
                    End Try
                Else
                    Return "False"
                End If
            Else
                Return "False"
            End If
        Catch
            Return "False"
        End Try
    End Function
End Class
