Imports System.Configuration
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Text passed encrypted between the programs (005's zip password on its command line): Base64 of a
''' 16-byte IV followed by AES-256-CBC cipher text of the UTF-8 text, the key being SHA-256 of the
''' passphrase in the program's .config (appSettings TextCryptionKey). The repo holds no passphrase:
''' without one configured nothing is decrypted.
''' </summary>
Public Class TextCryption
    Public Const KeySetting As String = "TextCryptionKey"

    Public Shared Function Decrypt(ByVal cipherText As String) As String
        Dim pass As String = ConfigurationManager.AppSettings(KeySetting)
        If String.IsNullOrEmpty(pass) Then Throw New InvalidOperationException("TextCryption: appSettings " & KeySetting & " is not set.")
        Dim data() As Byte = Convert.FromBase64String(cipherText)
        If data.Length < 17 Then Throw New CryptographicException("TextCryption: the text is too short.")
        Using aes As Aes = Aes.Create(), sha As SHA256 = SHA256.Create()
            aes.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(pass))
            aes.IV = data.Take(16).ToArray()
            aes.Mode = CipherMode.CBC
            aes.Padding = PaddingMode.PKCS7
            Using dec = aes.CreateDecryptor()
                Dim plain() As Byte = dec.TransformFinalBlock(data, 16, data.Length - 16)
                Return Encoding.UTF8.GetString(plain)
            End Using
        End Using
    End Function
End Class
