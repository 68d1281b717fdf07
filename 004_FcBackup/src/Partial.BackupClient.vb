' Restores backup data and empties user tables. RestoreTablesAsync either reuses a file left in
' the local backup directory on a local connection, or has the server program expand the backup
' file into a uniquely named global temp table and load it into tempPath. TruncateUserTablesAsync
' truncates every user table of a database inside one transaction and reports progress for each
' table.
Imports System.IO

Partial Public Class BackupClient

#Region "復元"

    Private Async Function RestoreTablesAsync(restoreFileName As String, tempPath As String) As Task
        If BackupRestoreDao.ConnectionFactory.IsLocal Then
            'ローカル接続の場合、暗号化済みが残っていれば前回バックアップ時のものなので元に戻す
            Dim localBackupFilePath = Path.Combine(New BackupStorage().GetLocalBackupDirectory(), restoreFileName)
            If File.Exists(localBackupFilePath) Then
                FileService.MoveFile(localBackupFilePath, tempPath)
                Return
            End If
        End If
        Await BackupRestoreDao.EnableXpCmdShellAsync().ConfigureAwait(False)
        ' The master connection stays open for the whole server-side restore, from creating the
        ' temp table to loading the file.
        Using connection = BackupRestoreDao.ConnectionFactory.Create(ConnectionFactory.MasterDatabaseName)
            connection.Open()
            'テーブルに展開
            Dim tempTableName = String.Format("{0}_{1}", Path.GetFileNameWithoutExtension(restoreFileName), Guid.NewGuid.ToString("N"))
            Await BackupRestoreDao.CreateGlobalTempTableAsync(connection, tempTableName).ConfigureAwait(False)
            Dim serverRestoreExePath = Await GetServerExePathAsync().ConfigureAwait(False)
            Dim completedTableInsert = Await BackupRestoreDao.ExecuteToTableAsync(serverRestoreExePath, restoreFileName, tempTableName, FCLibAccess.DB_PASSWORD).ConfigureAwait(False)
            ' A false result stops the restore before anything is loaded into tempPath.
            If Not completedTableInsert Then
                Throw New Exception("バックアップファイルのテーブル保存処理でエラーが発生しました。")
            End If
            'DBに取り込み
            Await BackupRestoreDao.LoadFileFromTableAsync(tempTableName, tempPath).ConfigureAwait(False)
        End Using
    End Function

    Private Async Function TruncateUserTablesAsync(databaseName As String, progress As IProgress(Of BackupProgressReport)) As Task
        Dim tableNames = Await BackupRestoreDao.GetUserTableNamesAsync(databaseName).ConfigureAwait(False)
        Dim totalCount = tableNames.Length
        ' The first report carries the total with zero processed, even when the table list is
        ' empty.
        progress.Report(New BackupProgressReport With {.TotalCount = totalCount, .ProcessedCount = 0})
        Dim transaction = BackupRestoreDao.BeginTransaction(databaseName)
        ' Both objects are disposed here, the transaction first. If any truncate throws, Commit is
        ' skipped and disposing the uncommitted transaction rolls it back.
        Using connection = transaction.Connection
            Using transaction
                Dim processedCount = 0
                For Each tableName In tableNames
                    ' Each table is reported twice: first with its name, then with the count
                    ' raised and the text cleared. With three tables, the processed count goes 0,
                    ' 1, 2, 3.
                    progress.Report(New BackupProgressReport With {.TotalCount = totalCount, .ProcessedCount = processedCount, .Text = tableName})
                    Await BackupRestoreDao.ExecuteTruncateAsync(tableName, connection, transaction).ConfigureAwait(False)
                    processedCount += 1
                    progress.Report(New BackupProgressReport With {.TotalCount = totalCount, .ProcessedCount = processedCount, .Text = ""})
                Next
                transaction.Commit()
            End Using
        End Using
    End Function

#End Region

End Class
