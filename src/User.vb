Imports System
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class User
    Public Shared Function Decrypt(cipherText As String) As String

        ' Initialize the key
        Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"

        ' Convert to byte array
        Dim cipherBytes As Byte() = Convert.FromBase64String(cipherText)

        ' Create the deccryption keys
        Using encryptor As Aes = Aes.Create()
            Dim pdb As New Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0, &H0, &H0,
         &H0, &H0, &H0, &H0, &H0,
         &H0, &H0})
            encryptor.Key = pdb.GetBytes(32)
            encryptor.IV = pdb.GetBytes(16)
            Using ms As New MemoryStream()

                ' Descrypt the ciphertext
                Using cs As New CryptoStream(ms, encryptor.CreateDecryptor(), CryptoStreamMode.Write)
                    cs.Write(cipherBytes, 0, cipherBytes.Length)
                    cs.Close()
                End Using
                cipherText = Encoding.Unicode.GetString(ms.ToArray())
            End Using
        End Using

        ' return the decrypted cipherText
        Return cipherText
    End Function

    Public Shared Function Encrypt(clearText As String) As String

        ' Initialize the key
        Dim EncryptionKey As String = "ENCRYPTION_KEY_PLACEHOLDER"

        ' Convert to byte array
        Dim clearBytes As Byte() = Encoding.Unicode.GetBytes(clearText)

        ' Create the encryption keys
        Using encryptor As Aes = Aes.Create()
            Dim pdb As New Rfc2898DeriveBytes(EncryptionKey, New Byte() {&H0, &H0, &H0, &H0, &H0, &H0,
         &H0, &H0, &H0, &H0, &H0,
         &H0, &H0})
            encryptor.Key = pdb.GetBytes(32)
            encryptor.IV = pdb.GetBytes(16)
            Using ms As New MemoryStream()

                '  Encrypt the clear text and write to memory stream
                Using cs As New CryptoStream(ms, encryptor.CreateEncryptor(), CryptoStreamMode.Write)
                    cs.Write(clearBytes, 0, clearBytes.Length)
                    cs.Close()
                End Using
                clearText = Convert.ToBase64String(ms.ToArray())
            End Using
        End Using

        ' return the encrypted cipherText
        Return clearText
    End Function
End Class
