' Uploads a backup file in two phases and reports the outcome as a single text line through
' ReturnWriteLine. Main reads the file path and a progress flag from mCmdArgs, takes the site
' number and cloud id from the local database, and sends the file to S3 in parts while a progress
' window follows the reports. After a successful S3 upload it removes the oldest S3 file under the
' same prefix and replaces the local file with a one-byte stub. It then posts the numbers, the
' file size, the client version and that stub as multipart/form-data over a hand-written HTTP/1.1
' request on a TLS stream. The written line is a four-character suffix followed by four characters
' from the server reply or the initial 0000, for example S3NG0000 or UU0000.
Option Strict On
Option Explicit On

Imports FCLib.fc.server

Partial Public Module MainAction    '20160801

    ''' <summary>
    ''' Declared WithEvents so a handler can answer its RemoteCertificationValidation event;
    ''' CreateStream only accepts the server certificate when a handler sets IsAccept to True.
    ''' </summary>
    Private WithEvents sslCreator As New SslStreamCreator

    ''' <summary>
    ''' Created fresh in Main before the S3 upload; its token is passed to putS3MultPartAsync, so
    ''' cancelling it ends the upload through the exception path there.
    ''' </summary>
    Public cts As System.Threading.CancellationTokenSource
    ''' <summary>
    ''' Module-level so the cancel button handler and the progress callback wired in Main can reach
    ''' the same window as Main.
    ''' </summary>
    Private progressWindowS3upload As cバックアップアップロード状況
    '==========================================================
    '------------------
    '戻り値=COMPLETEの場合のバックアップ結果が入る
    '------------------
    Private strBackUpResult As String
    Private strURLbkupupload As String      'バックアップUP用URL
    Private strURLupload As String          'UPされたバックアップファイル格納用URL
    ''' <summary>
    ''' Read by Main only at index 1 (backup file path) and index 2 ("1" turns on the progress bar
    ''' for the HTTP phase).
    ''' </summary>
    Private mCmdArgs() As String

    'インナー戻り値
    Private Const INNERRET_TERMINATE As String = "TM"   '外部要因による中断
    ''' <summary>
    ''' Set when strURLupload is empty after the S3 phase; in VB the comparison with an empty
    ''' literal also holds when the field is Nothing.
    ''' </summary>
    Private Const INNERRET_NOTGET_UPLOADURL As String = "UU"
    Private Const INNERRET_BKUPUPLOAD_WRONGURL As String = "UW"     '不正なURL
    Private Const INNERRET_BKUPUPLOAD_EXISTS As String = "UE"       'バックアップファイルが存在しない
    Private Const INNERRET_CRASH As String = "99"       '予期せぬエラーが発生

    'インナーエラー
    Private Const INNERRET_INCORRECT_PARAM As String = "ER"   '引数の異数 

    ''' <summary>
    ''' Set by every catch in Main and never cleared there; when True the suffix becomes 99,
    ''' overriding any UW already chosen.
    ''' </summary>
    Public is通信エラー As Boolean

    Private threadS3Abort As Object

    Async Function Main() As Task
        Dim cmdArgs() As String = mCmdArgs
        ' Starts as 0000 and is replaced only by the first four characters of the server reply, so
        ' early exits always end in 0000.
        Dim ret As String = "0000" 'サーバーからの戻り=「処理に成功した場合の戻り 4バイト or エラーコード 4バイト」
        Dim mid返却サフィックス As String = "0000"
        Dim is進捗表示 As Boolean = False
        Dim jigyoshoNum As String = ""
        Dim cloudid As String = ""
        Dim backupfile As String = ""

        ' With fewer than two arguments the path, site number and cloud id all stay empty.
        If 1 < cmdArgs.Length Then
            backupfile = cmdArgs(1)

            Using dbLocal As New SQLServerAccess(True, False)
                If 2 < cmdArgs.Length Then
                    If "1" = cmdArgs(2) Then is進捗表示 = True
                End If
                jigyoshoNum = dbLocal.GetJigyoshoNum
                cloudid = dbLocal.GetCloudId
            End Using
        End If

        progressWindowS3upload = New cバックアップアップロード状況
        With progressWindowS3upload
            .Getフォーム_クライアント.TopMost = False
            ' The bar maximum is the file size converted by BytesToKilobytes, matching the
            ' kilobyte values the S3 phase reports.
            .pbarMaximum = cバックアップアップロード状況.BytesToKilobytes(New IO.FileInfo(backupfile).Length)
            CType(.Getフォーム_クライアント, fバックアップアップロード状況).lblMsg.Text = "準備中..."
            ' The same form instance is cast twice to reach the label and the forced-stop button,
            ' which is wired to s3cancel_Click.
            AddHandler CType(.Getフォーム_クライアント, fバックアップアップロード状況).Btn強制終了.Click, AddressOf s3cancel_Click
            .Show()
        End With

        ' The asynchronous pause lets the UI thread process pending messages after Show before the
        ' upload starts.
        Await Task.Delay(100)

        cts = New System.Threading.CancellationTokenSource()
        ' The S3 folder prefix, for example cloud id A7 and site number 0042 give A7-0042; the
        ' same prefix selects what deleteOldestFileOnS3 removes.
        Dim strAppendPath = cloudid & "-" & jigyoshoNum

        Dim s3 As New S3Upload()

        ' Progress(Of T) captures the current synchronization context, so progressChanged runs on
        ' the thread that created it even though the upload continues with ConfigureAwait(False).
        Dim progressReporter = New Progress(Of S3Upload.S3UploadProgressInfo)(Sub(report) progressChanged(report))

        logger.WriteTraceLog("バックアップファイル送信開始(S3)", Nothing, "", False)
        Dim s3ret As String = Await s3.putS3MultPartAsync(backupfile, strAppendPath, progressReporter, cts.Token)
        Dim dodelete As String = ""
        ' On success putS3MultPartAsync returns the status code name, so HTTP 200 arrives as "OK";
        ' exception texts fall to Case Else and give S3NG0000.
        Select Case s3ret
            Case "OK"
                logger.WriteTraceLog("バックアップファイル送信完了(S3)", Nothing, "", False)
                dodelete = s3.deleteOldestFileOnS3(strAppendPath)
                logger.WriteTraceLog(dodelete, Nothing, "", False)
                '2024/07/31バックアップファイルを削除し容量を開ける
                System.IO.File.Delete(backupfile)
                ' The recreated file holds one byte, so the existence check below still passes and
                ' the HTTP phase sends this one-byte stub with size 1, not the original backup.
                Dim sw As System.IO.FileStream
                sw = System.IO.File.Create(backupfile)
                sw.Position = 0
                sw.WriteByte(1)
                sw.Close()
            Case Else
                logger.WriteTraceLog("サーバーへのアップロード失敗：" & s3ret, Nothing, "", False)
                mid返却サフィックス = "S3NG"
                ReturnWriteLine(mid返却サフィックス & ret)
                Exit Function
        End Select
        ' Reached only after a successful S3 upload; the second phase uses its own progress
        ' window.
        progressWindowS3upload.Getフォーム_クライアント.Dispose()
        If "" = strURLupload Then
            mid返却サフィックス = INNERRET_NOTGET_UPLOADURL
            logger.WriteTraceLog("ERROR_" & mid返却サフィックス & ret & "：URLの取得に失敗しました。", Nothing, "", False)
            ReturnWriteLine(mid返却サフィックス & ret)
            Exit Function
        End If

        Dim strFileName As String = backupfile
        Dim strFileShortName As String = System.IO.Path.GetFileName(backupfile)
        ' Checked again because the path comes straight from the command line.
        If Not FCLib.fc.fファイル関係.Isファイルが存在(strFileName) Then
            mid返却サフィックス = INNERRET_BKUPUPLOAD_EXISTS
            logger.WriteTraceLog("ERROR_" & mid返却サフィックス & ret & "：バックアップファイルが存在しません。", Nothing, "", False)
            ReturnWriteLine(mid返却サフィックス & ret)
            Exit Function
        End If

        Dim targetUri As New Uri(strURLbkupupload)                                'URL設定
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")    'バイト化処理

        Dim startTick = Environment.TickCount
        ' The multipart boundary is the tick count in decimal, for example 734512093, or a
        ' negative number such as -12345 once the counter wraps.
        Dim boundary As String = startTick.ToString()
        '送信するPOSTフォーマット文字列を作成
        Dim postData As String = ""
        postData += "--" + boundary + vbCrLf
        postData += "Content-Disposition: form-data; name=""jn""" + vbCrLf + vbCrLf
        postData += jigyoshoNum + vbCrLf
        postData += "--" + boundary + vbCrLf
        postData += "Content-Disposition: form-data; name=""ci""" + vbCrLf + vbCrLf
        postData += cloudid + vbCrLf
        postData += "--" + boundary + vbCrLf
        postData += "Content-Disposition: form-data; name=""fs""" + vbCrLf + vbCrLf
        Dim fs As New System.IO.FileStream( _
            strFileName, _
            System.IO.FileMode.Open, _
            System.IO.FileAccess.Read)
        ' The fs form field carries the byte count of the file that follows, which is 1 after the
        ' stub replacement above.
        postData += fs.Length.ToString + vbCrLf

        '2023/07/17 クライアントバージョンの取得を追加
        postData += "--" + boundary + vbCrLf
        postData += "Content-Disposition: form-data; name=""ver""" + vbCrLf + vbCrLf
        postData += My.Application.Info.Version.ToString + vbCrLf
        postData += "--" + boundary + vbCrLf
        postData += "Content-Disposition: form-data; name=""userfile""; " + _
            "filename=""" + strFileShortName + """" + vbCrLf
        postData += "Content-Type: application/octet-stream" + vbCrLf
        postData += "Content-Transfer-Encoding: binary" + vbCrLf + vbCrLf

        ' Header part and closing boundary are encoded separately so the file bytes can be
        ' streamed between them without being loaded whole.
        Dim postDataBytes As Byte() = enc.GetBytes(postData)

        '最後の境界線
        postData = vbCrLf + "--" + boundary + "--" + vbCrLf
        Dim postFooterBytes As Byte() = enc.GetBytes(postData)

        'Displayを呼び出す
        Dim FormProgressStatus As cバックアップアップロード状況
        FormProgressStatus = New cバックアップアップロード状況
        FormProgressStatus.Getフォーム_クライアント.TopMost = False
        FormProgressStatus.Show()
        If is進捗表示 = True Then
            ' Only with the argument flag set does the bar get a maximum and get updated in the
            ' send loop; the window is shown either way.
            FormProgressStatus.pbarMaximum = cバックアップアップロード状況.BytesToKilobytes(fs.Length)
            FormProgressStatus.Visible = is進捗表示
            FormProgressStatus.Show()
        End If

        '送信するファイルのサイズを計算
        Dim contentLen As Long = _
            postDataBytes.Length + postFooterBytes.Length + fs.Length

        Try
            ' CreateStream opens TCP port 443 on the URL host and completes the TLS handshake
            ' before anything is written.
            Using tls As IO.Stream = sslCreator.CreateStream(targetUri.Host)
                logger.WriteTraceLog("バックアップファイル送信開始", Nothing, "", False)

                Try
                    Dim writer As New System.IO.BinaryWriter(tls)

                    'HTTPヘッダーと本体を送信
                    writer.Write(enc.GetBytes( _
                        "POST " + targetUri.PathAndQuery + " HTTP/1.1" + vbCrLf))
                    writer.Write(enc.GetBytes( _
                        "HOST: " + targetUri.Host + vbCrLf))
                    writer.Write(enc.GetBytes( _
                        "Content-Type:multipart/form-data; " + _
                            "boundary=""" + boundary + """" + vbCrLf))
                    writer.Write(enc.GetBytes( _
                        "Content-Length:" + CStr(contentLen) + vbCrLf))
                    writer.Write(enc.GetBytes( _
                        "Connection: close" + vbCrLf))
                    writer.Write(enc.GetBytes(vbCrLf))
                    writer.Write(postDataBytes)

                    'ファイルを送信
                    Dim readBytes As Byte() = New Byte(4096) {}
                    Dim readBytesLen As Integer = 0

                    Dim cnt As Long = 0

                    Do
                        readBytesLen = fs.Read(readBytes, 0, readBytes.Length)
                        cnt += readBytesLen
                        If is進捗表示 = True Then

                            ' A True return from the bar update is taken as a stop request: the
                            ' window and file are closed and TM0000 is written at once; the check
                            ' also runs on the final zero-length read.
                            If FormProgressStatus.pbar進行状況_View(cバックアップアップロード状況.BytesToKilobytes(cnt)) = True Then
                                FormProgressStatus.Close()
                                fs.Close()
                                mid返却サフィックス = INNERRET_TERMINATE
                                ReturnWriteLine(mid返却サフィックス & ret)
                                Exit Function
                            End If
                        End If
                        If readBytesLen = 0 Then
                            Exit Do
                        End If
                        writer.Write(readBytes, 0, readBytesLen)
                    Loop
                    writer.Write(postFooterBytes, 0, postFooterBytes.Length)
                    writer.Write(enc.GetBytes(vbCrLf))
                    writer.Flush()


                    'レスポンスを受信
                    Dim reader As New System.IO.StreamReader( _
                        tls, System.Text.Encoding.Default)
                    Dim sb As New System.Text.StringBuilder
                    'ループ内で例外が発生するとループを抜けるが、
                    '先にReadToEndを呼ぶと例外発生時に受け取れない
                    Do While Not reader.EndOfStream
                        sb = New System.Text.StringBuilder
                        sb.AppendLine(reader.ReadLine())
                    Loop

                    ' A last line shorter than four characters or an empty reply makes Substring
                    ' throw ArgumentOutOfRangeException, which the ArgumentException catch below
                    ' turns into suffix 99.
                    ret = sb.ToString.Substring(0, 4)
                    FormProgressStatus.Close()
                    ' Like "####" needs exactly four digits; otherwise the suffix becomes UW but
                    ' the odd characters are still written after it.
                    If Not ret Like "####" Then
                        mid返却サフィックス = INNERRET_BKUPUPLOAD_WRONGURL
                        logger.WriteTraceLog("ERROR_" & mid返却サフィックス & ret & "：戻り値が不正です。", Nothing, "", False)
                    End If
                    logger.WriteTraceLog("バックアップファイル送信完了", Nothing, "", False)


                Catch ex As ArgumentException
                    logger.WriteTraceLog("予期せぬエラー：", ex, "", False)
                    is通信エラー = True
                End Try
            End Using

        Catch ex1 As Net.Sockets.SocketException
            logger.WriteTraceLog("予期せぬエラー：", ex1, "", False)
            is通信エラー = True
        Catch ex2 As Exception
            logger.WriteTraceLog("予期せぬエラー：", ex2, "", False)
            is通信エラー = True
        End Try
        fs.Close()
        ' Any caught exception gives 99 plus whatever ret holds, usually the initial 0000.
        If is通信エラー Then mid返却サフィックス = INNERRET_CRASH

        ReturnWriteLine(mid返却サフィックス & ret)

    End Function
End Module
