' Runs a local backup and, unless told to skip, uploads it to Amazon S3 and posts a completion
' notice, while keeping a cloud status flag in the log table. ExecuteAsync decides whether
' ExecuteCoreAsync runs inside a ProgressForm. ExecuteCoreAsync reads the main executable's
' version, marks the flag as uploading and prunes old log rows, then calls BackupAsync and
' UploadAsync in that order. It sets the flag to success at the end, or to failure on any
' exception before rethrowing. The version names the S3 folder and goes into the notice.
' ServerExecuteAsync then checks the stored backup record and may launch a separate executable.
Imports FCWebAccess
Imports System.IO
Imports FCLib
Imports FcBackup

Partial Public Class AzuketeBackup

    ''' <summary>
    ''' Overridable so a subclass can swap the DAOs. This one builds its connection with Nothing as
    ''' server name and only the instance name, unlike KShellDao below.
    ''' </summary>
    Friend Overridable Property KAzuketeLogDao As KAzuketeLogDao = New KAzuketeLogDao(New ConnectionFactory(Nothing, PropIni.MSEE_InstanceName))
    Friend Overridable Property KShellDao As ShellDao = New ShellDao(New ConnectionFactory(PropIni.MSEE_ServerName, PropIni.MSEE_InstanceName))

    ''' <summary>
    ''' Fixed at construction. The edition name, cloud ID and office number are passed unchanged to
    ''' the completion notice in UploadAsync.
    ''' </summary>
    Private ReadOnly editionName_ As String
    Private ReadOnly cloudId_ As String
    Private ReadOnly jigyoshoNumber_ As String
    Private ReadOnly isTrial_ As Boolean

    ''' <summary>
    ''' The office as the licence module and PropDB hold it: edition name, cloud ID, office number, trial mode.
    ''' </summary>
    Public Sub New()
        ' Delegates to the Friend overload, which only stores the four values without checking
        ' them.
        Me.New(m認証.Getエディション名(PropDB.FC_認証番号), PropDB.FC_クラウドID, PropDB.FC_認証時の事業所番号, fc.Is体験版ボタン押下による体験版モード)
    End Sub

    Friend Sub New(editionName As String, cloudId As String, jigyoshoNumber As String, isTrial As Boolean)
        Me.editionName_ = editionName
        Me.cloudId_ = cloudId
        Me.jigyoshoNumber_ = jigyoshoNumber
        Me.isTrial_ = isTrial
    End Sub

    ''' <summary>
    ''' With showProgress the core task is handed to ProgressForm as a lambda and nothing is awaited
    ''' in that branch. Otherwise it runs with a Nothing reporter, so every progress report is
    ''' dropped.
    ''' </summary>
    Public Async Function ExecuteAsync(skipUpload As Boolean, showProgress As Boolean) As Task

        If showProgress Then
            Dim progressForm = New ProgressForm()
            progressForm.InitializeAndShow(Async Function(p As IProgress(Of BackupProgressReport)) As Task
                                               Await ExecuteCoreAsync(skipUpload, p)
                                           End Function)

        Else
            Await ExecuteCoreAsync(skipUpload, Nothing)
        End If

    End Function

    ''' <summary>「あずけてねっとサーバー」処理有り版</summary>
    ''' <param name="serverMireTraExePath">管理用アプリのパス、「FcMireTra_Server.exe」です</param>
    ''' <param name="skipUpload">バックアップのアップロードをスキップする場合、True</param>
    ''' <returns>あずけてねっと「バックアップ失敗ログ」に文字列をセットしたときTrue</returns>
    Public Async Function ServerExecuteAsync(serverMireTraExePath As String, skipUpload As Boolean) As Task(Of Boolean)

        ' The backup runs first with the progress form; only afterwards is the stored backup
        ' record read.
        Await ExecuteAsync(skipUpload, showProgress:=True)

        Dim backupDao = New KBackupDao
        Dim data As List(Of KBackup) = backupDao.GetData().ToList()

        ' An empty result is replaced by a new KBackup, so First() below cannot throw.
        If Not data.Any Then
            data.Add(New KBackup())
        End If

        Dim backup As KBackup = data.First()

        If backup.IsFailure = 1 Then

            ' Builds "<exe path> <Key>=<Value> <OpenBackupFailureForm>" and runs it through the
            ' shell DAO; True tells the caller the failure path was taken.
            Dim cmd = String.Format("{0} {1} {2}", serverMireTraExePath, String.Format("{0}={1}", IpcCommand.Key, IpcCommand.Value), IpcCommand.OpenBackupFailureForm)
            KShellDao.Execute(cmd)


            Return True
        End If

        Return False
    End Function

    Private Async Function ExecuteCoreAsync(skipUpload As Boolean, reporter As IProgress(Of BackupProgressReport)) As Task

        ' One step fewer when the upload is skipped, e.g. 4 instead of 5.
        Dim totalCount = If(skipUpload, 4, 5)

        Dim totalProgressReport = New BackupProgressReport With {
            .ProcessedCount = 0,
            .TotalCount = totalCount
        }

        ' Each incoming report adds one to the shared ProcessedCount and only its Text is copied;
        ' its own counts are ignored. For example, with TotalCount 5 the third report arrives as
        ' 3/5. When skipUpload is True this object is never passed on, so the reporter hears
        ' nothing.
        Dim totalProgress = New Progress(Of BackupProgressReport)(
            Sub(report)
                totalProgressReport.ProcessedCount += 1
                totalProgressReport.Text = report.Text
                If reporter IsNot Nothing Then
                    reporter.Report(totalProgressReport)
                End If
            End Sub)


        LoggerHelper.Instance.WriteInfo("必須ファイル存在チェック開始")

        Try

            ' Runs inside the Try, so a failure to get the version also sets the failure flag.
            Dim fcExeVersion = GetFcExeVersion()

            LoggerHelper.Instance.WriteInfo("必須ファイル存在チェック終了")

            ' Flag and log cleanup happen before the backup, so a failure in any later step still
            ' leaves a flag set by the Catch.
            KAzuketeLogDao.SetCloudFlag(KAzuketeLog.CloudFlagUploading)
            KAzuketeLogDao.DeleteByYear(DateTime.Now.Year)
            KAzuketeLogDao.DeleteOldestMonth()

            ' The facade returns the path of the backup file it wrote; that path is what
            ' UploadAsync sends.
            Dim backupFilePath = Await BackupAsync(fcExeVersion)

            If Not skipUpload Then
                Await UploadAsync(backupFilePath, fcExeVersion, totalProgress)
            End If

            KAzuketeLogDao.SetCloudFlag(KAzuketeLog.CloudFlagSuccess)

            LoggerHelper.Instance.WriteInfo("「あずけてねっと」処理が終了しました。")

        Catch ex As Exception
            ' Records failure and then rethrows the same exception, so callers still see it.
            KAzuketeLogDao.SetCloudFlag(KAzuketeLog.CloudFlagFailure)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' The facade comes from the overridable factory, which lets a subclass replace it.
    ''' </summary>
    Friend Async Function BackupAsync(fcExeVersion As Version) As Task(Of String)
        Dim facade = CreateBackupRestoreFacade()

        Return Await facade.ExecuteAsync(fcExeVersion:=fcExeVersion)
    End Function

    Friend Async Function UploadAsync(backupFilePath As String, fcExeVersion As Version, totalProgress As IProgress(Of BackupProgressReport)) As Task
        LoggerHelper.Instance.WriteInfo("「あずけてねっと」処理を開始します。")

        Dim loginUri As String = FCWebAccess.MainAction.CloudLoginUrl

        ' S3の中はバージョンごとにフォルダ分け
        Dim folder = fcExeVersion.ToString()
        Dim s3 As S3Upload = CreateS3Upload()
        Dim s3Progress = New Progress(Of S3UploadProgressInfo)()
        AddHandler s3Progress.ProgressChanged, Sub(s, e)

                                                   ' For example, "<message>（512 KB / 2048 KB）" is
                                                   ' logged for every S3 event, even when totalProgress
                                                   ' is Nothing.
                                                   Dim reportText = String.Format("{0}（{1} KB / {2} KB）", e.Message, e.ProcessedKb, e.MaximumKb)
                                                   LoggerHelper.Instance.WriteInfo(reportText)

                                                   If totalProgress IsNot Nothing Then

                                                       ' This report carries KB counts, but the handler in
                                                       ' ExecuteCoreAsync ignores them and just counts the
                                                       ' call.
                                                       Dim report = New BackupProgressReport() With {
                                                           .Text = e.Message,
                                                           .TotalCount = e.MaximumKb,
                                                           .ProcessedCount = e.ProcessedKb
                                                       }

                                                       totalProgress.Report(report)
                                                   End If
                                               End Sub

        ' Uploading comes before pruning, so the new file is among the objects that
        ' DeleteOldBackupFileAsync ranks. Passing CancellationToken.None means the upload cannot
        ' be cancelled.
        Await s3.UploadMultipartAsync(backupFilePath, folder, s3Progress, Threading.CancellationToken.None)
        Await s3.DeleteOldBackupFileAsync(folder, s3Progress)

        Dim fcWeb = CreateFcWebUpload()
        ' The notice is sent only after both S3 steps finish without throwing.
        fcWeb.UploadCompletionNotice(jigyoshoNumber:=jigyoshoNumber_, cloudId:=cloudId_, fcVersion:=fcExeVersion, editionName:=editionName_)

    End Function

    ''' <summary>
    ''' FirstCareのアセンブリを読み込みます
    ''' </summary>
    ''' <returns>読み込まれた時、アセンブリを返し、読み込まれなかった場合、Nothingが返ります</returns>
    Friend Overridable Function GetFirstCareExeAssembly() As System.Runtime.InteropServices._Assembly
        ' Looks beside the executing assembly for one of two executable names, chosen by fc.Is居宅版.
        Dim azuketeExeDir = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
        Dim firstCareAssemblyName As String

        If fc.Is居宅版 Then
            firstCareAssemblyName = "FirstCareV7.exe"
        Else
            firstCareAssemblyName = "FirstCareV7S.exe"
        End If

        Dim firstCareExePath = System.IO.Path.Combine(azuketeExeDir, firstCareAssemblyName)

        If IO.File.Exists(firstCareExePath) = False Then
            Return Nothing
        End If

        ' Assembly.LoadFile loads the executable into this process, so its name and version can be
        ' read.
        Return Reflection.Assembly.LoadFile(firstCareExePath)

    End Function

    Friend Function GetFcExeVersion() As Version

        Dim firstCareAssembly As System.Runtime.InteropServices._Assembly = GetFirstCareExeAssembly()
        Dim fcExeVersion As Version

        If firstCareAssembly Is Nothing Then
            ' When the executable is absent, the version falls back to PropDB.
            Dim lastUploadDate As Date = PropDB.FC_プログラムアップロード日付
            ' マイナーバージョンが含まれていないので
            fcExeVersion = New Version(PropDB.FC_プログラムバージョン, 0)
        Else
            fcExeVersion = firstCareAssembly.GetName().Version
        End If

        Return fcExeVersion
    End Function

    ''' <summary>
    ''' The factories below are Overridable so a subclass can supply substitutes for the facade, the
    ''' S3 uploader and the web client.
    ''' </summary>
    Friend Overridable Function CreateBackupRestoreFacade() As FcBackup.BackupRestoreFacade
        Return New FcBackup.BackupRestoreFacade()
    End Function

    Friend Overridable Function CreateS3Upload() As S3Upload
        Return New S3Upload()
    End Function

    Friend Overridable Function CreateFcWebUpload() As FcWebClient
        Return New FcWebClient()
    End Function

End Class
