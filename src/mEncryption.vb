Imports System.Security.Cryptography
Imports System.Text

Module mEncryption

    ''' <summary>
    ''' Encrypts short texts, such as the Select.live password kept in the site file, with AES. The
    ''' key and the IV seed are SHA-256 digests of the key text given to New, so the same key text
    ''' must be used to encrypt and to decrypt. The result is Base64 text of the IV followed by the
    ''' cipher bytes.
    ''' </summary>
    Friend Class TextEncrypter

        Private ReadOnly CipherKey() As Byte
        Private ReadOnly FixedIV() As Byte

        Friend Sub New(ByVal Key As String)
            Using Hasher As SHA256 = SHA256.Create()
                CipherKey = Hasher.ComputeHash(Encoding.UTF8.GetBytes(Key))
                ' The fixed IV is the first 16 bytes of a second digest, so it differs from the key.
                FixedIV = New Byte(15) {}
                Array.Copy(Hasher.ComputeHash(CipherKey), FixedIV, 16)
            End Using
        End Sub

        ''' <summary>
        ''' Returns "" for an empty text. With UseRandomIV a new IV is drawn for every call, so the
        ''' same text encrypts differently each time; without it the IV comes from the key, so the
        ''' same text always gives the same result. DecryptData reads either form.
        ''' </summary>
        Friend Function EncryptData(ByVal PlainText As String, ByVal UseRandomIV As Boolean) As String
            If String.IsNullOrEmpty(PlainText) Then Return ""
            Using Cipher As Aes = Aes.Create()
                Cipher.Key = CipherKey
                If UseRandomIV Then
                    Cipher.GenerateIV()
                Else
                    Cipher.IV = FixedIV
                End If
                Dim PlainBytes() As Byte = Encoding.UTF8.GetBytes(PlainText)
                Dim CipherBytes() As Byte = Cipher.CreateEncryptor().TransformFinalBlock(PlainBytes, 0, PlainBytes.Length)
                Dim Result(Cipher.IV.Length + CipherBytes.Length - 1) As Byte
                Array.Copy(Cipher.IV, Result, Cipher.IV.Length)
                Array.Copy(CipherBytes, 0, Result, Cipher.IV.Length, CipherBytes.Length)
                Return Convert.ToBase64String(Result)
            End Using
        End Function

        ''' <summary>
        ''' Returns "" for an empty text and for any text this class did not make with the same key
        ''' (not Base64, not whole blocks, or failing to decrypt), so a damaged or foreign site file
        ''' row only loses the password.
        ''' </summary>
        Friend Function DecryptData(ByVal EncryptedText As String) As String
            If String.IsNullOrEmpty(EncryptedText) Then Return ""
            Try
                Dim AllBytes() As Byte = Convert.FromBase64String(EncryptedText)
                ' The IV block and at least one whole cipher block, or it is not this class's text.
                If AllBytes.Length <= 16 OrElse AllBytes.Length Mod 16 <> 0 Then Return ""
                Using Cipher As Aes = Aes.Create()
                    Cipher.Key = CipherKey
                    Dim IV(15) As Byte
                    Array.Copy(AllBytes, IV, 16)
                    Cipher.IV = IV
                    Dim PlainBytes() As Byte = Cipher.CreateDecryptor().TransformFinalBlock(AllBytes, 16, AllBytes.Length - 16)
                    Return Encoding.UTF8.GetString(PlainBytes)
                End Using
            Catch ex As FormatException
                Return ""
            Catch ex As CryptographicException
                Return ""
            End Try
        End Function

    End Class

End Module
