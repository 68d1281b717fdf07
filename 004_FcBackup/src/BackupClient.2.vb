' Runs server-side backups. Each path first enables the command shell through BackupRestoreDao.
' The backup path then looks up the server backup program's directory and passes the database
' name, backup file path, that directory and the password to the DAO's backup call. When the
' server lookup returns nothing, the BackupExePathNeeded event lets a handler supply the directory
' instead.
Imports FcBackup.ConfigurationUtils

Partial Public Class BackupClient

#Region "コマンドシェル"

    Public Shared Async Function CreateAndEnableCmdShellAsync(userConfig As SectionSettingsReader(Of AppInfoUserScopeSettings),
                                                              appSettings As AppSettingsReader(Of AppInfoSettings)) As Task(Of Boolean)
        ' Builds a temporary client with Nothing as its first argument, only to reach its
        ' BackupRestoreDao.
        Dim client = New BackupClient(Nothing, userConfig, appSettings)
        Return Await client.BackupRestoreDao.EnableXpCmdShellAsync().ConfigureAwait(False)
    End Function

    Public Async Function EnableCmdShellAsync() As Task(Of Boolean)
        Return Await BackupRestoreDao.EnableXpCmdShellAsync().ConfigureAwait(False)
    End Function

#End Region

#Region "バックアップ"

    Public Async Function BeginBackupServerDb(client As ApplicationDb.ClientDatabase_Basis, progress As IProgress(Of BackupProgressReport)) As Task
        Await BackupRestoreDao.EnableXpCmdShellAsync().ConfigureAwait(False)
        Dim serverBackupExePath = Await GetServerExePathAsync().ConfigureAwait(False)
        Dim errorMessage = Await BackupRestoreDao.GetBackupCmdCodeAsync(client.DatabaseName, client.BackupFilePath, serverBackupExePath, FCLibAccess.DB_PASSWORD).ConfigureAwait(False)
        ' The DAO reports failure as text, not as an exception. A non-empty message is rethrown as
        ' a generic Exception, and an empty or null one means success.
        If Not String.IsNullOrEmpty(errorMessage) Then Throw New Exception(errorMessage)
    End Function

    Public Async Function GetServerExePathAsync() As Task(Of String)
        Dim serverPath = Await BackupRestoreDao.GetServerDirectoryAsync(fcExeAssembly_).ConfigureAwait(False)
        ' Handlers run synchronously inside RaiseEvent and may fill e.ServerPath. If none does,
        ' the lookup throws.
        If String.IsNullOrEmpty(serverPath) Then
            Dim e = New BackupServerPathEventArgs()
            RaiseEvent BackupExePathNeeded(Me, e)
            If String.IsNullOrEmpty(e.ServerPath) Then Throw New Exception("サーバーのバックアッププログラムが見つかりませんでした。")
            serverPath = e.ServerPath
        End If
        Return serverPath
    End Function

#End Region

#Region "マスターセットアップ"

    Private Async Function PreFilestreamMigrationDataExistsAsync() As Task(Of Boolean)
        ' The existence check runs on the server, not on the local file system.
        Return Await BackupRestoreDao.ServerFileExistsAsync(PreFilestreamMigrationDataFolder).ConfigureAwait(False)
    End Function

#End Region

End Class
