Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports FCLib

''' <summary>
''' The rest of MainAction: the command dispatcher behind the start (Program.Main), the server URLs, the form post
''' over TLS that 003 also uses, the result line and the upload window's handlers.
''' Every command answers with one line on standard output: a suffix ("0000" when done, else a code below)
''' followed by four characters (the server's code, a count or flags), e.g. "00000000", "NC0000", "ER0000".
''' </summary>
Partial Public Module MainAction

    ' Command words (args(0)); 014 starts "fcc <事業所番号> <クラウドID>".
    Public Const CMD_FCC As String = "fcc"             ' 事業所のクラウド認証
    Public Const CMD_UPLOAD As String = "upload"       ' upload <backup file> [1 = show progress]
    Public Const CMD_EXPORT As String = "export"       ' export <前回更新日時>: Web連携ファイルを Temp\ に作成
    Public Const CMD_IMPORT As String = "import"       ' import: Temp\ のWeb連携ファイルをDBに書き込む
    Public Const CMD_FLAGS As String = "flags"         ' flags [<利用者状況> <経過記録> <自動バックアップ>]
    Public Const CMD_UPDATE As String = "update"       ' update <現在のバージョン>: 常駐ソフトの更新を取り出す
    Public Const CMD_SCHEMA As String = "schema"       ' schema [<出力ファイル>]: DB定義出力

    Private Const INNERRET_OK As String = "0000"
    Private Const INNERRET_NOT_CERTIFIED As String = "NC"   '認証されていない
    Private Const INNERRET_COMMUNICATION As String = "CE"   'サーバー通信エラー

    Private Const DefaultWebUrl As String = "https://www.vendor.example/fcweb/"
    Private strURLmailget As String
    Private strURLmailset As String
    Private strURLcloudlogin As String

    ''' <summary>Runs the command in args and writes its result line; returns the exit code (0, or 1 for ER/99).</summary>
    Public Function Dispatch(args() As String) As Integer
        mCmdArgs = args
        Try
            ReadUploadURL()
            Dim result As String = Nothing
            Select Case If(args.Length = 0, "", args(0).ToLowerInvariant())
                Case CMD_FCC
                    If args.Length < 3 Then Exit Select
                    result = FccCert(args(1), args(2))
                Case CMD_UPLOAD
                    If args.Length < 2 Then Exit Select
                    RunInMessageLoop(AddressOf Main)
                    Return 0        ' Main writes its own result line
                Case CMD_EXPORT
                    If args.Length < 2 Then Exit Select
                    result = WebExport(args(1))
                Case CMD_IMPORT
                    result = WebImport()
                Case CMD_FLAGS
                    If args.Length <> 1 AndAlso args.Length <> 4 Then Exit Select
                    result = ServiceFlags(args)
                Case CMD_UPDATE
                    If args.Length < 2 Then Exit Select
                    result = SelfUpdate(args(1))
                Case CMD_SCHEMA
                    Dim script As String = mMaintenance.DB定義出力(If(args.Length > 1, args(1), ""))
                    result = INNERRET_OK & CountOf(script, "CREATE TABLE ").ToString("D4")
            End Select
            If result Is Nothing Then
                logger.WriteTraceLog("引数が正しくありません：" & String.Join(" ", args), Nothing, "", False)
                ReturnWriteLine(INNERRET_INCORRECT_PARAM & "0000")
                Return 1
            End If
            ReturnWriteLine(result)
            Return 0
        Catch ex As Exception
            logger.WriteTraceLog("予期せぬエラー：", ex, "", False)
            ReturnWriteLine(INNERRET_CRASH & "0000")
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Runs an upload on this thread with WinForms messages pumped until it ends: its windows and the awaits
    ''' after them continue here. A failure is thrown again here.
    ''' </summary>
    Private Sub RunInMessageLoop(work As Func(Of Task))
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Dim running As Task = work()
        Do Until running.IsCompleted
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        running.GetAwaiter().GetResult()
    End Sub

    ''' <summary>
    ''' fcc: certifies the office with the licence number the database holds (FcLicense); an office whose licence
    ''' grants no service ends with NC. A certified office then logs in to the cloud with its cloud ID, and the
    ''' server's four-digit answer follows "0000".
    ''' </summary>
    Private Function FccCert(事業所番号 As String, クラウドID As String) As String
        Dim param As FcLicense.LicenseParamater = (New FcLicense.LicenseCertification()).certify(事業所番号, PropDB.FC_認証番号, Nothing)
        If param.serviceList Is Nothing OrElse Not param.serviceList.Contains(True) Then
            logger.WriteTraceLog("認証されていません。事業所番号：" & 事業所番号, Nothing, "", False)
            Return INNERRET_NOT_CERTIFIED & "0000"
        End If
        is通信エラー = False
        Dim res As String = PostStream(事業所番号, クラウドID, New Uri(CloudLoginUrl), "", "fcc")
        If is通信エラー Then Return INNERRET_COMMUNICATION & "0000"
        If Not res Like "####" Then Return INNERRET_BKUPUPLOAD_WRONGURL & Left(res & "0000", 4)
        Return INNERRET_OK & res
    End Function

    ''' <summary>
    ''' export: writes the web-sync files of what changed after luDate into Temp\ beside the exe, for the services
    ''' the office has turned on (利用者状況: users, staff and their binaries; 経過記録: records, their binaries and
    ''' the choice-item history). Answers the number of files written.
    ''' </summary>
    Private Function WebExport(luDate As String) As String
        Dim tempFolder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Temp")
        IO.Directory.CreateDirectory(tempFolder)
        Dim before As Integer = IO.Directory.GetFiles(tempFolder).Length
        Using db As New SQLServerAccess(True, False)
            Dim userinfo As String = "0", process As String = "0", autobkup As String = "0"
            db.GetServiceFlags(userinfo, process, autobkup)
            If userinfo = "1" Then
                db.GetAndMakeFiles_UserInfo(luDate)
                db.GetAndMakeFiles_StaffInfo(luDate)
                db.GetAndMakeFiles_BinaryData(1, luDate)
                db.GetAndMakeFiles_BinaryData(3, luDate)
            End If
            If process = "1" Then
                db.GetAndMakeFiles_KeikaKiroku(luDate Like "1*", luDate)
                db.GetAndMakeFiles_BinaryData(2, luDate)
                db.GetAndMakeFiles_history(luDate)
            End If
        End Using
        Return INNERRET_OK & (IO.Directory.GetFiles(tempFolder).Length - before).ToString("D4")
    End Function

    ''' <summary>
    ''' import: writes the web-sync files in Temp\ into their tables (.bif binaries, .kif records with the users'
    ''' plan dates, .hif choice items) and deletes the files read. Answers the number of rows that failed.
    ''' </summary>
    Private Function WebImport() As String
        Dim tempFolder As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "Temp")
        IO.Directory.CreateDirectory(tempFolder)
        Dim errors As Integer = 0
        Using db As New SQLServerAccess(True, False)
            For Each ext As String In {SQLServerAccess.EXT_BINARY, SQLServerAccess.EXT_KEIKA, SQLServerAccess.EXT_HISTORY}
                Dim files() As String = IO.Directory.GetFiles(tempFolder, "*" & ext)
                If files.Length = 0 Then Continue For
                Dim csvList As List(Of String()) = files.Select(Function(f) SplitCsvLine(IO.File.ReadAllText(f, System.Text.Encoding.UTF8))).ToList()
                Dim table As String = If(ext = SQLServerAccess.EXT_BINARY, If(db.IsMigratedToFilestream(), db.TBL_BINARY_FS, db.TBL_BINARY),
                                      If(ext = SQLServerAccess.EXT_KEIKA, db.TBL_KEIKA, db.TBL_SELECTION))
                Dim schema As New DataTable(table)
                Using adapter As New SqlClient.SqlDataAdapter("SELECT * FROM [" & table & "] WHERE 1 = 0", db.Cn)
                    adapter.FillSchema(schema, SchemaType.Source)
                End Using
                Dim done As New List(Of String)
                If ext = SQLServerAccess.EXT_HISTORY Then
                    errors += db.履歴CSVリストToDB書き込み(csvList, schema, New List(Of String), done, ext)
                Else
                    errors += db.CSVリストToDB書き込み(csvList, schema, New List(Of String), done, ext)
                End If
                If ext = SQLServerAccess.EXT_KEIKA Then db.M_利用者_個人_更新処理(csvList, schema)
                For Each f As String In files
                    IO.File.Delete(f)
                Next
            Next
        End Using
        Return INNERRET_OK & Math.Min(errors, 9999).ToString("D4")
    End Function

    ''' <summary>Splits one line of "quoted","fields" at the commas outside quotes, keeping the quotes (SQLValue strips them).</summary>
    Friend Function SplitCsvLine(line As String) As String()
        Dim fields As New List(Of String)
        Dim current As New System.Text.StringBuilder
        Dim quoted As Boolean = False
        For Each c As Char In line.TrimEnd(ControlChars.Cr, ControlChars.Lf)
            If c = """"c Then quoted = Not quoted
            If c = ","c AndAlso Not quoted Then
                fields.Add(current.ToString())
                current.Clear()
            Else
                current.Append(c)
            End If
        Next
        fields.Add(current.ToString())
        Return fields.ToArray()
    End Function

    ''' <summary>flags: "0000" and "0" + the three service flags (利用者状況, 経過記録, 自動バックアップ); with three values, sets them first.</summary>
    Private Function ServiceFlags(args() As String) As String
        Using db As New SQLServerAccess(True, False)
            If args.Length = 4 AndAlso Not db.SetServiceFlags(args(1), args(2), args(3)) Then Return Nothing
            Dim userinfo As String = "0", process As String = "0", autobkup As String = "0"
            db.GetServiceFlags(userinfo, process, autobkup)
            Return INNERRET_OK & "0" & userinfo & process & autobkup
        End Using
    End Function

    ''' <summary>update: when the database holds a newer resident-software version, unpacks it into Web_Download\; answers 0001 (unpacked), 0000 (up to date) or 0002 (unpacking failed).</summary>
    Private Function SelfUpdate(currentVersion As String) As String
        Using db As New SQLServerAccess(True, False)
            Dim nextVersion As String = ""
            If Not db.GetIsUpdateBySQLServer_Ver(currentVersion, nextVersion) Then Return INNERRET_OK & "0000"
            logger.WriteTraceLog("更新版を取り出します：" & nextVersion, Nothing, "", False)
            Return INNERRET_OK & If(db.ExtractUpdateFromSQLServer(), "0001", "0002")
        End Using
    End Function

    Private Function CountOf(text As String, word As String) As Integer
        Dim n As Integer = 0
        Dim i As Integer = text.IndexOf(word, StringComparison.Ordinal)
        Do While i >= 0
            n += 1
            i = text.IndexOf(word, i + word.Length, StringComparison.Ordinal)
        Loop
        Return Math.Min(n, 9999)
    End Function

    ''' <summary>
    ''' Reads the vendor server's URLs: the setting WebUrl of the program's .config is their base (the vendor's
    ''' host when it is blank).
    ''' </summary>
    Public Sub ReadUploadURL()
        Dim baseUrl As String = My.Settings.WebUrl
        If String.IsNullOrEmpty(baseUrl) Then baseUrl = DefaultWebUrl
        If Not baseUrl.EndsWith("/") Then baseUrl &= "/"
        strURLbkupupload = baseUrl & "backup_upload"
        strURLupload = baseUrl & "backup/"
        strURLmailget = baseUrl & "mail_get"
        strURLmailset = baseUrl & "mail_set"
        strURLcloudlogin = baseUrl & "login"
    End Sub

    ''' <summary>Where a backup upload (or its completion notice) is posted.</summary>
    Public ReadOnly Property BackupUploadUrl As String
        Get
            Return strURLbkupupload
        End Get
    End Property

    Public ReadOnly Property MailGetUrl As String
        Get
            Return strURLmailget
        End Get
    End Property

    Public ReadOnly Property MailSetUrl As String
        Get
            Return strURLmailset
        End Get
    End Property

    Public ReadOnly Property CloudLoginUrl As String
        Get
            Return strURLcloudlogin
        End Get
    End Property

    ''' <summary>
    ''' Posts the form jn=&lt;jn&gt;&amp;ci=&lt;ci&gt; followed by parameter (already "&amp;key=value") to url as raw HTTP/1.1 over
    ''' TLS, and returns the reply body. A failed connection or a status other than 200 sets is通信エラー and
    ''' returns "". logName names the request in the log.
    ''' </summary>
    Public Function PostStream(jn As String, ci As String, url As Uri, parameter As String, logName As String) As String
        Dim enc As System.Text.Encoding = System.Text.Encoding.UTF8
        Dim body As Byte() = enc.GetBytes("jn=" & Uri.EscapeDataString(jn) & "&ci=" & Uri.EscapeDataString(ci) & parameter)
        Try
            Using tls As IO.Stream = sslCreator.CreateStream(url.Host)
                logger.WriteTraceLog("送信開始（" & logName & "）", Nothing, "", False)
                Dim writer As New IO.BinaryWriter(tls)
                writer.Write(enc.GetBytes("POST " & url.PathAndQuery & " HTTP/1.1" & vbCrLf))
                writer.Write(enc.GetBytes("HOST: " & url.Host & vbCrLf))
                writer.Write(enc.GetBytes("Content-Type:application/x-www-form-urlencoded" & vbCrLf))
                writer.Write(enc.GetBytes("Content-Length:" & body.Length & vbCrLf))
                writer.Write(enc.GetBytes("Connection: close" & vbCrLf))
                writer.Write(enc.GetBytes(vbCrLf))
                writer.Write(body)
                writer.Flush()

                Dim response As String = New IO.StreamReader(tls, enc).ReadToEnd()
                Dim statusLine As String = response.Split({vbCrLf}, StringSplitOptions.None)(0)
                Dim headerEnd As Integer = response.IndexOf(vbCrLf & vbCrLf)
                Dim res As String = If(headerEnd < 0, "", response.Substring(headerEnd + 4)).Trim()
                If statusLine.Split(" "c).ElementAtOrDefault(1) <> "200" Then
                    logger.WriteTraceLog("サーバーエラー（" & logName & "）：" & statusLine & " " & res, Nothing, "", False)
                    is通信エラー = True
                    Return ""
                End If
                logger.WriteTraceLog("受信（" & logName & "）：" & res, Nothing, "", False)
                Return res
            End Using
        Catch ex As Exception
            logger.WriteTraceLog("通信エラー（" & logName & "）：", ex, "", False)
            is通信エラー = True
            Return ""
        End Try
    End Function

    ''' <summary>Writes the result line that the caller (014's ExecFCCert, or a script) reads from standard output.</summary>
    Public Sub ReturnWriteLine(value As String)
        logger.WriteTraceLog("戻り値：" & value, Nothing, "", False)
        Console.WriteLine(value)
    End Sub

    ''' <summary>Shows an S3 upload report in the upload window: its text and the kilobytes sent.</summary>
    Private Sub progressChanged(report As S3Upload.S3UploadProgressInfo)
        With progressWindowS3upload
            CType(.Getフォーム_クライアント, fバックアップアップロード状況).lblMsg.Text = report.ProgressMessage
            .pbar進行状況_View(report.ProgressStatus)
        End With
    End Sub

    ''' <summary>The upload window's force-stop button: cancels the S3 upload.</summary>
    Private Sub s3cancel_Click(sender As Object, e As EventArgs)
        logger.WriteTraceLog("アップロードを中断します。", Nothing, "", False)
        cts?.Cancel()
    End Sub

    ''' <summary>The server certificate is accepted only when it has no policy errors.</summary>
    Private Sub sslCreator_RemoteCertificationValidation(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As SslPolicyErrors, e As RemoteCertificationValidationArgs) Handles sslCreator.RemoteCertificationValidation
        e.IsAccept = (sslPolicyErrors = SslPolicyErrors.None)
    End Sub

End Module
