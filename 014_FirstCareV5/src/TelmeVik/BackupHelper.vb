Imports FirstCareV5
Imports FCLib
Imports FcBackup
Friend Module BackupHelper

#Region "■■■ 内部プロパティ ■■■"
    ''' <summary>
    ''' Created on first read and shared by every caller of this module.
    ''' </summary>
    Private mBackupClient As BackupRestoreFacade
    Friend ReadOnly Property BackupClient() As BackupRestoreFacade
        Get
            If mBackupClient Is Nothing Then
                mBackupClient = New BackupRestoreFacade()
            End If
            Return mBackupClient
        End Get
    End Property

#End Region

#Region "■■■ FcBackupにてバックアップ、リストア ■■■"

    ''' <summary>
    ''' フォルダ選択のダイアログを表示してリストアする
    ''' </summary>
    ''' <returns>True when the restore form was closed after restoring (OK).</returns>
    Public Function ShowRestoreDialog() As Boolean
        Return BackupClient.ShowRestoreDialog(New cRestoreDomainInvoker(), PropIni.MSEE_InstanceName, PropIni.MSEE_DbName, False)
    End Function

    ''' <summary>
    ''' 標準の手順でデータベースをバックアップする
    ''' </summary>
    ''' <returns>無事にバックアップが完了した場合にTrue</returns>
    Public Async Function AutomatonBackupDatabase(flatClient As FcBackup.BackupClient, dbSpecifiedDatabaseName As String, dbSpecifiedCustomDatabaseName As String) As Task(Of Boolean)
        Dim fileName = BuildBackupFileName(flatClient, dbSpecifiedDatabaseName, dbSpecifiedCustomDatabaseName)
        If String.IsNullOrWhiteSpace(fileName) Then
            'ユーザーがデータベースフォルダを選択しなかった場合
            Return False
        End If

        ' The database backed up is always PropIni.MSEE_DbName; the names passed in only shape the
        ' file name.
        Await flatClient.RequestBackupAsync(PropIni.MSEE_DbName, fileName).ConfigureAwait(True)

        ' True means the request returned without throwing.
        Return True
    End Function

    ''' <summary>
    ''' 起動後にすぐに実行するタスク: -backup [instance] [database] [file] takes a backup, the
    ''' recovery switch shows the restore dialog. True means the run was such a command-line run and
    ''' the program ends without its normal start.
    ''' </summary>
    ''' <returns></returns>
    Public Async Function BackupOrRestoreByCommandLine() As Task(Of Boolean)
        'コマンドライン引数で-backupがある場合のみバックアップモード
        'FC起動ショートカットではこのパラメーターは付与されていない
        Dim backupIdx = My.Application.CommandLineArgs.IndexOf("-backup")
        ' IndexOf matches "-backup" exactly and case-sensitively, unlike the case-insensitive
        ' recovery check below.
        If backupIdx >= 0 Then

            '--- 実行ファイルパスを除去する
            ' The values after -backup, up to the next switch.
            Dim optionAry = My.Application.CommandLineArgs.Skip(backupIdx + 1).TakeWhile(
            Function([option])
                Return Not [option].StartsWith("-")
            End Function).ToArray()


            Try
                Dim bkupParam As New BackupParameter
                bkupParam.InstanceName = optionAry.Skip(0).FirstOrDefault
                bkupParam.DatabaseName = optionAry.Skip(1).FirstOrDefault
                bkupParam.BackupFileName = optionAry.Skip(2).FirstOrDefault

                '*** 起動コマンドから来たものは発行元のVeltaTixVersion値を使用する ***
                bkupParam.VeltaTixVersion = Reflection.Assembly.GetExecutingAssembly.GetName.Version
                Dim actualBkupParam = bkupParam
                ' Blank instance or database falls back to the ini settings.
                If String.IsNullOrWhiteSpace(actualBkupParam.InstanceName) Then
                    actualBkupParam.InstanceName = PropIni.MSEE_InstanceName
                End If
                If String.IsNullOrWhiteSpace(actualBkupParam.DatabaseName) Then
                    actualBkupParam.DatabaseName = PropIni.MSEE_DbName
                End If
                If String.IsNullOrWhiteSpace(actualBkupParam.BackupFileName) Then
                    'FcReportでPropRes.SQL_Instance名からバックアップ名称を生成している
                    'この処理には、事業所情報を決定してから行わないと、「FCメイン」がバックアップファイル名となってしまう
                    fc_._Init()
                    fc._AdoObj_CloseAll()
                    ' The server is always "." here, whatever MSEE_ServerIsLocal holds.
                    PropRes.SQL_ServerName = "."
                    PropRes.SQL_Instance = actualBkupParam.InstanceName
                    PropRes.SQL_DbName = actualBkupParam.DatabaseName
                    ' Must come after the PropRes values above, since the file name is built from
                    ' them.
                    actualBkupParam.BackupFileName = CreateBackupClient().BuildBackupFileName(PropDB.FC_認証時の事業所番号(False),
                                                                                              actualBkupParam.DatabaseName,
                                                                                              fc.Is体験版ボタン押下による体験版モード,
                                                                                              Nothing,
                                                                                              False,
                                                                                              PropIni.MSEE_ServerIsLocal)
                End If
                Dim bkupClient As New BackupRestoreFacade()
                Await bkupClient.BackupAsync(actualBkupParam).ConfigureAwait(False)
            Catch ex As Exception
                ' The error is logged and exit code 2 set. True is still returned, meaning backup
                ' mode was handled, not that it succeeded.
                PropLog.WriteTextLog(ex.ToString())
                '--- 失敗した場合
                Environment.ExitCode = 2
            End Try
            Return True

            '*** アプリケーションを終了するのはBackupAsyncメソッド内で行っている
        ElseIf My.Application.CommandLineArgs.Any(
            Function(opt) opt.Equals(recoveryParamString, StringComparison.OrdinalIgnoreCase)) Then

            '--- リカバリモード(バックアップからの復元)
            Application.EnableVisualStyles()

            ' Recovery mode initialises, logs in and reloads the cache before the restore dialog
            ' is shown.
            fc_._Init()
            If Not Login() Then Return True

            mCashManager.ReloadCashData(True)

            BackupHelper.ShowRestoreDialog()

            ' True so the caller skips normal startup.
            Return True
        Else
            '--- 通常起動である
            Return False
        End If
    End Function

    ''' <summary>
    ''' サーバークライアント構成に対応したバックアップクライアントを作成する
    ''' </summary>
    ''' <returns></returns>
    Public Function CreateBackupClient() As FcBackup.BackupClient
        Return New FcBackup.BackupClient(Reflection.Assembly.GetExecutingAssembly(), PropIni.MSEE_ServerName, PropIni.MSEE_InstanceName)
    End Function

    ''' <summary>
    ''' バックアップファイル名を決定する
    ''' </summary>
    ''' <returns></returns>
    Private Function BuildBackupFileName(flatClient As FcBackup.BackupClient, dbSpecifiedDatabaseName As String, dbSpecifiedCustomDatabaseName As String) As String

#If DEBUG Then
        '--- 開発では「FC」までにする
        Return flatClient.BuildBackupFileName("FC", "", True, Nothing, False, True)
#Else
        ' Release builds use the authenticated office number and the trial-mode flag. Debug builds
        ' use a fixed "FC".
        Return flatClient.BuildBackupFileName(PropDB.FC_認証時の事業所番号, dbSpecifiedDatabaseName, fc.Is体験版ボタン押下による体験版モード, Nothing, False, True)
#End If
    End Function
#End Region

#Region "■■■ BackupModeで実行されているか ■■■"

    Private Function ExistsInstanceParam() As Boolean
        Return False
    End Function
#End Region

#Region "■■■ 外部への導線 ■■■"

    ''' <summary>
    ''' ファイルストリーム移行前のデータフォルダが存在するかを調べる
    ''' </summary>
    ''' <returns>移行前のデータフォルダが存在する場合にTrue</returns>
    Public Async Function PreFilestreamMigrationDataFolderExistsAsync() As Task(Of Boolean)
        Dim remoteClient = CreateBackupClient()
        ' A fault here is rethrown by Await, so the folder check runs only after the cmd shell
        ' call completes.
        Await remoteClient.EnableCmdShellAsync().ConfigureAwait(False)
        Return Await remoteClient.PreFilestreamMigrationDataFolderExistsAsync().ConfigureAwait(False)
    End Function

    ''' <summary>
    ''' Recovers the database on the server when it is left in a restoring or suspect state. The
    ''' login calls it before its own probe: when the backup client cannot reach the server, that is
    ''' logged and the probe decides.
    ''' </summary>
    Public Sub RecoverDatabaseIfNeeded()
        Try
            CreateBackupClient().RecoverDatabaseIfNeeded(PropIni.MSEE_DbName)
        Catch ex As System.Data.SqlClient.SqlException
            PropLog.WriteTextLog("データベースの復旧確認ができませんでした。 - " & ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Backs the database up on the server with a progress dialog. Without additionalInfo the
    ''' user may edit the file name (Nothing = cancelled, False).
    ''' </summary>
    Public Function RequestBackupWithProgressDialog(backupClient As FcBackup.BackupClient, Optional additionalInfo As String = Nothing) As Boolean
        Dim fileName As String = BuildBackupFileNameFor(backupClient, additionalInfo, additionalInfo Is Nothing)
        If String.IsNullOrEmpty(fileName) Then Return False
        Return backupClient.RequestBackupWithProgressDialog(PropIni.MSEE_DbName, fileName)
    End Function

    ''' <summary>
    ''' Backs the database up on the server without a dialog of its own. False when no file name
    ''' was given.
    ''' </summary>
    Public Async Function RequestBackupAsync(backupClient As FcBackup.BackupClient, additionalInfo As String, canEdit As Boolean) As Task(Of Boolean)
        Dim fileName As String = BuildBackupFileNameFor(backupClient, additionalInfo, canEdit)
        If String.IsNullOrEmpty(fileName) Then Return False
        Await backupClient.RequestBackupAsync(PropIni.MSEE_DbName, fileName).ConfigureAwait(True)
        Return True
    End Function

    ''' <summary>
    ''' Backs the database up on the server under the chosen file's name, then copies the file to
    ''' localPath on this PC. Errors are logged and shown over owner; the result is False.
    ''' </summary>
    Public Function BackupAndDownload(backupClient As FcBackup.BackupClient, localPath As String, owner As IWin32Window) As Boolean
        Dim fileName As String = IO.Path.GetFileName(localPath)
        Dim taskException As Exception = Nothing
        If Not backupClient.RequestBackupWithProgressDialog(PropIni.MSEE_DbName, fileName, True, taskException) Then Return False
        Try
            backupClient.DownloadAsync(fileName, localPath).GetAwaiter().GetResult()
        Catch ex As Exception
            PropLog.WriteTextLog("バックアップファイルのダウンロードでエラーが発生しました。" & vbCrLf & ex.ToString)
            MessageBox.Show(owner, "バックアップファイルのダウンロードに失敗しました。" & vbCrLf & vbCrLf & ex.Message)
            Return False
        End Try
        Return True
    End Function

    Private Function BuildBackupFileNameFor(backupClient As FcBackup.BackupClient, additionalInfo As String, canEdit As Boolean) As String
        Return backupClient.BuildBackupFileName(PropDB.FC_認証時の事業所番号(False), fc_.__Edition文字列(), fc_.Is体験版モード, additionalInfo, canEdit, PropIni.MSEE_ServerIsLocal)
    End Function

#End Region

#Region "■■■ リカバリモード ■■■"
    ''' <summary>
    ''' Command-line switch that starts the program in recovery mode (restore from a backup).
    ''' </summary>
    Private Const recoveryParamString As String = "-recovery"

    ''' <summary>
    ''' Login for recovery mode: the start's login (the dialog checks the server and the database, then
    ''' the user's password).
    ''' </summary>
    Private Function Login() As Boolean
        Return mログイン.Login()
    End Function
#End Region

End Module
