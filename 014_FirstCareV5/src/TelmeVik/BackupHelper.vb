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
    ''' <returns></returns>
    Public Async Function ShowRestoreDialog() As Task(Of Boolean)
        Dim remoteClient = CreateBackupClient()
        ' Resumes on the caller's synchronization context.
        Dim result = Await remoteClient.ShowRestoreDialogAsync().ConfigureAwait(True)
        Select Case result
            ' Only these two results count as failure; every other result value is treated as
            ' success.
            Case ComplateResult.Abort, ComplateResult.TargetNotFound
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' 標準の手順でデータベースをバックアップする
    ''' </summary>
    ''' <returns>無事にバックアップが完了した場合にTrue</returns>
    Public Async Function AutomatonBackupDatabase(flatClient As BackupRestoreFacade, dbSpecifiedDatabaseName As String, dbSpecifiedCustomDatabaseName As String) As Task(Of Boolean)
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
    ''' 起動後にすぐに実行するタスク
    ''' </summary>
    ''' <returns></returns>
    Public Async Function DoIdleTaskAsync() As Task(Of Boolean)
        'コマンドライン引数で-backupがある場合のみバックアップモード
        'FC起動ショートカットではこのパラメーターは付与されていない
        Dim backupIdx = My.Application.CommandLineArgs.IndexOf("-backup")
        ' IndexOf matches "-backup" exactly and case-sensitively, unlike the case-insensitive
        ' recovery check below.
        If backupIdx >= 0 Then

            '--- 実行ファイルパスを除去する
            Dim optionAry = My.Application.CommandLineArgs.Skip(backupIdx + 1).TakeWhile(
            Function([option])
                Return [option].StartsWith("-")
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
            Login()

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
    Public Function CreateBackupClient() As BackupRestoreFacade
        Return New BackupRestoreFacade()
    End Function

    ''' <summary>
    ''' バックアップファイル名を決定する
    ''' </summary>
    ''' <returns></returns>
    Private Function BuildBackupFileName(flatClient As BackupRestoreFacade, dbSpecifiedDatabaseName As String, dbSpecifiedCustomDatabaseName As String) As String

#If DEBUG Then
        '--- 開発では「FC」までにする
        Return flatClient.BuildBackupFileName("FC", "", True, Nothing, False, True)
#Else
        ' Release builds use the authenticated office number and the trial-mode flag. Debug builds
        ' use a fixed "FC".
        Return flatClient.BuildBackupFileName(PropDB.FC_認証時の事業所番号, dbSpecifiedDatabaseName, fc.Is体験版ボタン押下による体験版モード)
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
    Public Async Function MigDataFolderAsync() As Task(Of Boolean)
        Dim remoteClient = CreateBackupClient()
        ' A fault here is rethrown by Await, so the folder check runs only after the cmd shell
        ' call completes.
        Await remoteClient.EnableCmdShellAsync().ConfigureAwait(False)
        Return Await remoteClient.PreFilestreamMigrationDataFolderExistsAsync().ConfigureAwait(False)
    End Function

#End Region

End Module
