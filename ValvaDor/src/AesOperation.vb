Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Public Class AesOperation


    ''' <summary>
    ''' Encrypts plainText with AES in the class's default mode and returns it as Base64. The UTF-8
    ''' bytes of key must number 16, 24 or 32, or setting Key throws.
    ''' </summary>
    Public Shared Function EncryptString(key As String, plainText As String) As String
        Dim encrypted As Byte()
        ' DecryptString builds an identical 16-byte IV, so text round-trips only between these two
        ' methods.
        Dim iv = New Byte(15) {}

        Using aesAlg As Aes = Aes.Create()
            aesAlg.Key = Encoding.UTF8.GetBytes(key)
            aesAlg.IV = iv

            Dim encryptor As ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)
            Using msEncrypt As New MemoryStream()
                Using csEncrypt As New CryptoStream(msEncrypt, encryptor, CryptoStreamMode.Write)
                    Using swEncrypt As New StreamWriter(csEncrypt)
                        swEncrypt.Write(plainText)
                    End Using
                    ' This is read only after the writer's Using ends. Disposing the writer closes
                    ' the CryptoStream, which writes the final padded block, and ToArray still
                    ' works on the closed MemoryStream.
                    encrypted = msEncrypt.ToArray()
                End Using
            End Using
        End Using

        Return Convert.ToBase64String(encrypted)
    End Function

    Public Shared Function DecryptString(key As String, cipherText As String) As String
        Dim plaintext As String = Nothing
        Dim iv = New Byte(15) {}
        ' Invalid Base64 throws FormatException here, before any key is used.
        Dim buffer As Byte() = Convert.FromBase64String(cipherText)

        Using aes As Aes = Aes.Create()
            aes.Key = Encoding.UTF8.GetBytes(key)
            aes.IV = iv
            Dim decryptor As ICryptoTransform = aes.CreateDecryptor(aes.Key, aes.IV)
            Using msDecrypt As New MemoryStream(buffer)
                Using csDecrypt As New CryptoStream(msDecrypt, decryptor, CryptoStreamMode.Read)
                    Using srDecrypt As New StreamReader(csDecrypt)
                        ' The reader decodes UTF-8 by default, matching the StreamWriter default
                        ' used in EncryptString.
                        plaintext = srDecrypt.ReadToEnd()
                    End Using
                End Using
            End Using
        End Using

        Return plaintext
    End Function

End Class
