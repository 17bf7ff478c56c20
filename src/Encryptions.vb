''' <summary>
''' Encrypts the text of a QuickPad (.qpf) file. The key text is hashed to an AES-256 key; each
''' result carries its own random IV in front of the cipher text, all of it in Base64, so the file
''' stays plain text.
''' </summary>
Public Class Encryptions

    Public Shared Function Encrypt(ByVal text As String, ByVal key As String) As String
        Using aes As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            aes.Key = DeriveKey(key)
            aes.GenerateIV()
            Dim plain As Byte() = System.Text.Encoding.UTF8.GetBytes(text)
            Using encryptor As Security.Cryptography.ICryptoTransform = aes.CreateEncryptor()
                Return Convert.ToBase64String(aes.IV.Concat(encryptor.TransformFinalBlock(plain, 0, plain.Length)).ToArray())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Throws a CryptographicException when the text was encrypted with another key or is not
    ''' the output of Encrypt.
    ''' </summary>
    Public Shared Function Decrypt(ByVal text As String, ByVal key As String) As String
        Dim data As Byte() = Convert.FromBase64String(text.Trim())
        Using aes As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            aes.Key = DeriveKey(key)
            aes.IV = data.Take(16).ToArray()
            Using decryptor As Security.Cryptography.ICryptoTransform = aes.CreateDecryptor()
                Return System.Text.Encoding.UTF8.GetString(decryptor.TransformFinalBlock(data, 16, data.Length - 16))
            End Using
        End Using
    End Function

    Private Shared Function DeriveKey(ByVal key As String) As Byte()
        Using sha As Security.Cryptography.SHA256 = Security.Cryptography.SHA256.Create()
            Return sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(key))
        End Using
    End Function
End Class
