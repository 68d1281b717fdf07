' Client for the backup web service. UploadCompletionNotice hand-writes a multipart HTTP/1.1 POST
' over a stream from SslStreamCreator and checks that the response's last line begins with four
' digits. GetMailAddress and SendMailAddress go through Post, which wraps MainAction.PostStream
' and turns its shared error flag into an exception. Server certificates are accepted only when
' there are no policy errors.
Imports FCWebAccess
Imports FCLib
Imports log4net
Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

Public Class FcWebClient
    ''' <summary>
    ''' WithEvents lets SslStreamCreator_RemoteCertificationValidation below decide on each server
    ''' certificate.
    ''' </summary>
    Private WithEvents sslCreator As New SslStreamCreator
    ''' <summary>
    ''' These log names are passed to PostStream by GetMailAddress and SendMailAddress.
    ''' </summary>
    Private Const LogNameGetMailAddress As String = "gma"
    Private Const LogNameSendMailAddress As String = "pem"

    Public Sub New()
        ' Runs on every construction, before any method below reads a MainAction URL property.
        MainAction.ReadUploadURL()
    End Sub

    Public Overridable Sub UploadCompletionNotice(jigyoshoNumber As String, cloudId As String, fcVersion As Version, editionName As String)
        LoggerHelper.Instance.WriteInfo("バックアップ完了通知を送信します。")

        Dim textEncoding As System.Text.Encoding
        Dim fileName As String
        Dim builder As System.Text.StringBuilder
        Dim boundary As String
        Dim reqFileBytes() As Byte
        Dim post As String
        Dim postBytes() As Byte

        Dim ver As String

        '送信するファイル名
        '（ファイル名らしい雰囲気であればよい）
        ver = String.Format("Ver{0}_{1}_{2:000}_{3}【{4}】", fcVersion.Major, fcVersion.Minor, fcVersion.Build, jigyoshoNumber, editionName)
        ' The file name is the local time formatted as month, day, hour and minute, followed by
        ' ".<ver>.FS_".
        fileName = String.Format("{0:MM月dd日HH時mm分}.{1}.FS_", Date.Now, ver)

        Dim url As New Uri(MainAction.BackupUploadUrl)

        '文字コードを指定する
        textEncoding = System.Text.Encoding.GetEncoding("UTF-8")

        'バウンダリー
        '適当な文字列でよい
        boundary = Environment.TickCount.ToString()

        Using FS As New System.IO.MemoryStream

            ' The payload is a single byte 1, and its length 1 is what the "fs" field carries.
            ' Rewinding is needed so the copy loop reads it from the start.
            FS.WriteByte(CByte(1))
            FS.Seek(0, SeekOrigin.Begin)

            'ヘッダー１を生成し，バイト型配列に変換する
            '（バウンダリーの前に"--"を付加する）
            post = "--" & boundary & vbCrLf &
                "Content-Disposition: form-data; name=""jn""" & vbCrLf &
                vbCrLf &
                jigyoshoNumber & vbCrLf &
                "--" & boundary & vbCrLf &
                "Content-Disposition: form-data; name=""ci""" & vbCrLf &
                vbCrLf &
                cloudId & vbCrLf &
                "--" & boundary & vbCrLf &
                "Content-Disposition: form-data; name=""fs""" & vbCrLf &
                vbCrLf &
                FS.Length.ToString() & vbCrLf &
                "--" & boundary & vbCrLf &
                "Content-Disposition: form-data; name=""ver""" & vbCrLf &
                vbCrLf &
                My.Application.Info.Version.ToString & vbCrLf &
                "--" & boundary & vbCrLf &
                "Content-Disposition: form-data; name=""userfile""; " &
                "filename=""" & fileName & """" & vbCrLf &
                "Content-Type: application/octet-stream" & vbCrLf &
                "Content-Transfer-Encoding: binary" & vbCrLf &
            vbCrLf

            reqFileBytes = textEncoding.GetBytes(post)


            'ヘッダー２を生成し，バイト型配列に変換する
            '（バウンダリーの前に"--"を付加，最後にも"--"を付加）
            post = vbCrLf & "--" & boundary & "--" & vbCrLf
            postBytes = textEncoding.GetBytes(post)

            '全体の長さを計算
            Dim allLen As Long = reqFileBytes.Length + postBytes.Length + FS.Length


            ' The request is written by hand rather than through an HTTP library. "Connection:
            ' close" makes the server end the stream, which is what lets the read loop below reach
            ' EndOfStream.
            Dim sslStream As System.IO.Stream = sslCreator.CreateStream(url.Host)
            Try
                Dim writer As New BinaryWriter(sslStream)

                writer.Write(textEncoding.GetBytes("POST " & url.PathAndQuery & " HTTP/1.1" & vbCrLf))
                writer.Write(textEncoding.GetBytes("HOST: " & url.Host & vbCrLf))
                writer.Write(textEncoding.GetBytes("Content-Type:multipart/form-data; boundary=""" & boundary & """" & vbCrLf))
                writer.Write(textEncoding.GetBytes("Content-Length:" & allLen & vbCrLf))
                writer.Write(textEncoding.GetBytes("Connection: close" & vbCrLf))
                writer.Write(textEncoding.GetBytes(vbCrLf))
                writer.Write(reqFileBytes)

                '------ストリームを書き込む------
                'ストリームから読み込むバイト数
                Dim bytes() As Byte = New Byte(4096) {}
                Dim ret As Integer = 0
                Dim resizeRequestLength As Long = 0
                Do
                    ' Copies the payload in buffer-sized chunks until Read returns 0.
                    ret = FS.Read(bytes, 0, bytes.Length)
                    resizeRequestLength += ret
                    If ret = 0 Then
                        Exit Do
                    End If
                    '書き込む
                    writer.Write(bytes, 0, ret)
                Loop

                writer.Write(postBytes, 0, postBytes.Length)

                writer.Write(textEncoding.GetBytes(vbCrLf))
                writer.Flush()

                Dim reader As New StreamReader(sslStream, System.Text.Encoding.Default)
                builder = New System.Text.StringBuilder()

                'ヘッダーを読み込むため1行ずつ読み込む  
                While reader.EndOfStream = False
                    builder = New System.Text.StringBuilder()
                    builder.AppendLine(reader.ReadLine())
                End While

                'そこから4文字を切り出す  
                Dim status As String = builder.ToString().Substring(0, 4)

                If status Like "####" = False Then
                    Throw New Exception(String.Format("戻り値が不正です。（{0}）", status))
                End If
            Finally
                ' The stream is disposed in Finally, so it is released even when the status check
                ' throws.
                If sslStream IsNot Nothing Then
                    sslStream.Dispose()
                End If
            End Try
        End Using
        LoggerHelper.Instance.WriteInfo("バックアップ完了通知を送信しました。")
    End Sub

    Public Overridable Function GetMailAddress(jigyoshoNumber As String, cloudId As String) As String

        Dim sendingUrl = New Uri(MainAction.MailGetUrl)
        Dim parameter As String = ""
        Dim res As String = Post(jigyoshoNumber, cloudId, sendingUrl, parameter, LogNameGetMailAddress)

        ' For example, "1,<address>" returns the address. A first term other than "1" or a blank
        ' second term returns Nothing, and a lone "1" with no comma makes terms(1) throw
        ' IndexOutOfRangeException.
        Dim terms As String() = res.Split(","c)

        If terms(0) = "1" Then
            If Not String.IsNullOrWhiteSpace(terms(1)) Then
                Return terms(1)
            End If
        End If

        Return Nothing

    End Function

    Public Overridable Sub SendMailAddress(jigyoshoNumber As String, cloudId As String, mailAddress As String)

        Dim sendingUrl = New Uri(MainAction.MailSetUrl)
        ' mailAddress がnullなら新規設定、nullでないなら変更
        Dim action As String = If(mailAddress IsNot Nothing, "1", "2")
        ' The address is percent-escaped, and Nothing is sent as an empty ma value.
        Dim parameter As String = $"&ma={Uri.EscapeDataString(If(mailAddress, ""))}&sm={action}"
        Dim res As String = Post(jigyoshoNumber, cloudId, sendingUrl, parameter, LogNameSendMailAddress)

        LoggerHelper.Instance.WriteInfo(String.Format("メール設定レスポンス：{0}", res))

    End Sub

    Friend Overridable Function Post(jigyoshoNumber As String, cloudId As String, url As Uri, parameter As String, logName As String) As String

        ' PostStream reports failure through this shared flag rather than an exception, so the
        ' flag is reset first; otherwise an earlier failure would make this call throw.
        FCWebAccess.MainAction.is通信エラー = False

        Dim res As String = FCWebAccess.MainAction.PostStream(jigyoshoNumber, cloudId, url, parameter, logName)

        If FCWebAccess.MainAction.is通信エラー Then
            Throw New Exception("サーバー通信時にエラーが発生しました。")
        Else
            Return res
        End If

    End Function

    Private Sub SslStreamCreator_RemoteCertificationValidation(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As SslPolicyErrors, e As RemoteCertificationValidationArgs) Handles sslCreator.RemoteCertificationValidation
        ' A certificate is accepted only when SslPolicyErrors is None; any chain or name error
        ' rejects it.
        e.IsAccept = (sslPolicyErrors = SslPolicyErrors.None)

    End Sub
End Class
