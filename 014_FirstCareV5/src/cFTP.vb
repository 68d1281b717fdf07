''' <summary>
''' Moves files between the local disk and an FTP server through WebRequest, copying each stream in
''' chunks until a read returns zero. The download uses a fixed URL, credentials and local file
''' name, and lets any failure propagate as an exception, so True only means the copy finished. The
''' upload builds its target from its arguments and turns a WebException into a debug line, a
''' message box and False. The methods share no state.
''' </summary>
Public Class cFTP
    Public Shared Function FTP_DownloadFile() As Boolean
        Dim localFile As String
        Dim request As System.Net.WebRequest
        Dim url As String = "ftp://servername/pub/secret.png"
        localFile = "tmp.png"
        request = System.Net.WebRequest.Create(url)
        request.Credentials = New System.Net.NetworkCredential("user01", "mypassword")
        ' RETR is the FTP retrieve command, and GetResponse below sends it.
        request.Method = "RETR"
        Using response As System.Net.WebResponse = request.GetResponse()
            Using responseStream As System.IO.Stream = response.GetResponseStream()
                ' FileMode.Create overwrites any existing local file of the same name.
                Using fileStream As New System.IO.FileStream(localFile, System.IO.FileMode.Create)
                    ' VB array bounds are inclusive, so this buffer holds 1025 bytes.
                    Dim buffer(1024) As Byte
                    Dim readSize As Integer = 0
                    Do
                        ' A zero-byte read marks end of stream; writing those zero bytes adds
                        ' nothing.
                        readSize = responseStream.Read(buffer, 0, buffer.Length)
                        fileStream.Write(buffer, 0, readSize)
                    Loop While readSize <> 0
                End Using
            End Using
        End Using
        Return True
    End Function

    Public Shared Function FTP_UploadFile(ByVal iUrl As String, ByVal iWeb上の出力ファイル名 As String, ByVal iBasic認証用のログインID As String, ByVal iBasic認証用のパスワード As String, ByVal iディスク上の入力ファイル名 As String) As Boolean
        Dim inputFile, password As String
        Dim request As System.Net.WebRequest
        Dim loginId As String
        Dim url As String = iUrl & iWeb上の出力ファイル名
        inputFile = iディスク上の入力ファイル名
        loginId = iBasic認証用のログインID
        password = iBasic認証用のパスワード
        request = System.Net.WebRequest.Create(url)
        request.Credentials = New System.Net.NetworkCredential(loginId, password)
        request.Method = "STOR"
        Try
            ' GetRequestStream connects and sends STOR, so login and path errors surface here as
            ' the WebException caught below.
            Using requestStream As System.IO.Stream = request.GetRequestStream()
                ' A missing input file raises an IO exception, which the Catch does not handle, so
                ' it reaches the caller.
                Using fileStream As New System.IO.FileStream(inputFile, System.IO.FileMode.Open)
                    Dim buffer(1024) As Byte
                    Dim readSize As Integer = 0
                    Do
                        readSize = fileStream.Read(buffer, 0, buffer.Length)
                        requestStream.Write(buffer, 0, readSize)
                    Loop While readSize <> 0
                    fileStream.Flush()
                End Using
                requestStream.Flush()
            End Using
        Catch ex As System.Net.WebException
            ' ex.Response is Nothing when no FTP reply arrived, so the exception message is used
            ' instead.
            Dim ftpResponse As System.Net.FtpWebResponse = CType(ex.Response, System.Net.FtpWebResponse)
            Dim description As String = ex.Message
            If ftpResponse IsNot Nothing Then description = ftpResponse.StatusDescription
            Debug.Print("FTP UploadFile error - " & description)
            MsgBox("ファイルのアップロードでエラーが発生しました。- " & description, MsgBoxStyle.OkOnly)
            Return False
        End Try
        Return True
    End Function
End Class
