Imports System.IO
Imports System.Security.Cryptography

''' <summary>
''' バックアップファイル (.fcbak) の暗号化と復号。AES-256、鍵はパスワードから PBKDF2 で作り、
''' ファイルの先頭に salt と IV を置く。
''' </summary>
Friend Class Encryption
    Private Const SaltSize As Integer = 16
    Private Const Iterations As Integer = 10000

    Public Shared Async Function EncryptToFileAsync(source As Stream, filePath As String, password As String) As Task
        Dim salt(SaltSize - 1) As Byte
        Using rng = RandomNumberGenerator.Create()
            rng.GetBytes(salt)
        End Using
        Using aes = CreateAes(password, salt), output As New FileStream(filePath, FileMode.Create, FileAccess.Write)
            aes.GenerateIV()
            Await output.WriteAsync(salt, 0, salt.Length).ConfigureAwait(False)
            Await output.WriteAsync(aes.IV, 0, aes.IV.Length).ConfigureAwait(False)
            Using crypto As New CryptoStream(output, aes.CreateEncryptor(), CryptoStreamMode.Write)
                Await source.CopyToAsync(crypto).ConfigureAwait(False)
            End Using
        End Using
    End Function

    Public Shared Async Function DecryptFromFileAsync(filePath As String, destination As Stream, password As String) As Task
        Using input As New FileStream(filePath, FileMode.Open, FileAccess.Read)
            Dim salt(SaltSize - 1) As Byte
            Await input.ReadAsync(salt, 0, salt.Length).ConfigureAwait(False)
            Using aes = CreateAes(password, salt)
                Dim iv(aes.BlockSize \ 8 - 1) As Byte
                Await input.ReadAsync(iv, 0, iv.Length).ConfigureAwait(False)
                aes.IV = iv
                Using crypto As New CryptoStream(input, aes.CreateDecryptor(), CryptoStreamMode.Read)
                    Await crypto.CopyToAsync(destination).ConfigureAwait(False)
                End Using
            End Using
        End Using
    End Function

    Private Shared Function CreateAes(password As String, salt As Byte()) As Aes
        Dim aes = System.Security.Cryptography.Aes.Create()
        Using derive As New Rfc2898DeriveBytes(If(password, ""), salt, Iterations)
            aes.Key = derive.GetBytes(32)
        End Using
        Return aes
    End Function
End Class
