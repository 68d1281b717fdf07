' Backs up a database into one encrypted archive and can load that archive into a table of another
' database. The facade sets the backup directory on the parameter and then hands the parameter to
' a Backup instance. ExecuteAsync checks the file extension and the free disk space, then fills
' metaInfo_ step by step. It backs the database up to a .tmp file, zips that file together with
' the serialized metaInfo_, encrypts the zip to BackupFullPath and deletes both intermediate
' files. BinaryMigration separately runs a fixed sequence of table calls against databaseName_.
Imports System.IO
Imports System.IO.Compression
Imports FCLib
Imports System.Threading.Tasks
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Text

Partial Public Class BackupRestoreFacade

    Public Async Function BackupAsync(ByVal parameter As BackupParameter) As Task(Of String)
        LoggerHelper.WriteInfo(String.Format("バックアップ開始（ファイル名：{0}）", parameter.BackupFileName))
        Dim storage As New BackupStorage()
        ' The resolved directory is written back onto the caller's parameter object, so the caller
        ' can read it after the call.
        If parameter.UseDefaultBackupDirectory Then
            parameter.BackupDirectory = FcBackupConfig.DefaultBackupDirectory
        Else
            parameter.BackupDirectory = storage.GetLocalBackupDirectory()
        End If
        LoggerHelper.WriteInfo("バックアップディレクトリ：" & parameter.BackupDirectory)
        Dim backupService As New Backup(parameter)
        ' No handler is attached to this Progress instance, so the reports sent by ExecuteAsync
        ' reach no one outside this method.
        Dim progress As New Progress(Of BackupProgressReport)()
        Await backupService.ExecuteAsync(progress).ConfigureAwait(False)
        LoggerHelper.WriteInfo(String.Format("バックアップ終了（ファイルパス：{0}）", parameter.BackupFullPath))
        ' This is reached only when every step succeeds; any exception from the backup propagates
        ' to the caller.
        Return parameter.BackupFullPath
    End Function

    Public Async Function SaveBackupToTableAsync(ByVal parameter As BackupParameter, ByVal targetDatabaseName As String) As Task
        LoggerHelper.WriteInfo(String.Format("バックアップファイルのテーブル保存を開始します。（ファイル名：{0}）", parameter.BackupFileName))
        Dim storage As New BackupStorage()
        ' The directory is resolved the same way as in BackupAsync, so BackupFullPath points at
        ' the file a backup call produced.
        If parameter.UseDefaultBackupDirectory Then
            parameter.BackupDirectory = FcBackupConfig.DefaultBackupDirectory
        Else
            parameter.BackupDirectory = storage.GetLocalBackupDirectory()
        End If
        Dim backupService As New Backup(parameter)
        ' This does not run a backup; it only inserts the file already stored at BackupFullPath.
        Await backupService.SaveToTableAsync(targetDatabaseName).ConfigureAwait(False)
        LoggerHelper.WriteInfo(String.Format("バックアップファイルのテーブル保存が終了しました。（ファイルパス：{0}）", parameter.BackupFullPath))
    End Function

End Class

Partial Class Backup

    Public Async Function ExecuteAsync(ByVal progress As IProgress(Of BackupProgressReport)) As Task
        If Not BackupStorage.ValidateFileExtension(bakupParameter_.BackupFullPath) Then
            Dim message As String = String.Format("バックアップファイルの拡張子が不正です。（{0}）", bakupParameter_.BackupFullPath)
            LoggerHelper.WriteError(message, Nothing)
            Throw New BackupException(message)
        End If

        LoggerHelper.WriteInfo("空き容量を確認します。")
        ' The drive is taken as the first character of the directory, so a path such as
        ' "D:\Backup" gives "D".
        Dim driveLetter As String = bakupParameter_.BackupDirectory.Substring(0, 1)
        LoggerHelper.WriteInfo("ドライブレター：" & driveLetter)
        Dim freeMegabytes As Decimal = FileService.GetDriveAvailableFreeMegabytes(driveLetter)
        LoggerHelper.WriteInfo("ドライブ空き容量：" & freeMegabytes.ToString())
        Dim reservedMegabytes As Decimal = 0D
        ' If the size query fails, reservedMegabytes stays 0 and the free-space check below is
        ' skipped instead of stopping the backup.
        Try
            Dim reservedKilobytes As Decimal = Await BackupRestoreDao.GetDatabaseSizeAsync(bakupParameter_.DatabaseName).ConfigureAwait(False)
            ' For example, 2,097,152 KB / 1024 = 2048 MB.
            reservedMegabytes = reservedKilobytes / 1024D
            LoggerHelper.WriteInfo("データベース予約サイズ：" & reservedMegabytes.ToString())
        Catch ex As Exception
            LoggerHelper.WriteWarn("データベース予約サイズを取得できなかったため、容量チェックをスキップします。", ex)
        End Try

        If reservedMegabytes > 0D Then
            ' Free space must be at least twice the database size: a 2048 MB database needs 4096
            ' MB free, so 4000 MB free throws.
            If freeMegabytes < reservedMegabytes * 2D Then
                Dim sb As New StringBuilder()
                sb.AppendFormat("保存先ディスク（{0}ドライブ）に十分な空き容量がありません。", driveLetter).AppendLine()
                sb.AppendLine("不要なファイル等削除して再実行してください。")
                Throw New BackupException(sb.ToString())
            End If
        End If

        LoggerHelper.WriteInfo("バックアップを開始します。")
        ' The progress values are fixed steps out of 100 and do not reflect measured work.
        progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 10, .Text = "バージョンを登録しています..."})
        ' The version, management fields and data file paths must be collected before
        ' CompressFile, because CompressFile serializes metaInfo_ as it stands at that point.
        ExecuteVersionStamp()
        LoggerHelper.WriteInfo("アプリケーションバージョン：" & metaInfo_.AppVersion)

        progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 20, .Text = "管理情報を取得しています..."})
        GetKanriFields()
        LoggerHelper.WriteInfo("管理情報を取得しました。")

        progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 30, .Text = "データベースのメタ情報を取得しています..."})
        Await GetDatabaseMetaInfo().ConfigureAwait(False)
        LoggerHelper.WriteInfo("データベースメタ情報を取得しました。")

        progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 50, .Text = "データをバックアップしています..."})
        ' For example, "D:\Backup\a.xyz" becomes "D:\Backup\a.tmp".
        Dim tempFilePath As String = Path.ChangeExtension(bakupParameter_.BackupFullPath, "tmp")
        Await BackupRestoreDao.ExecuteBackupAsync(bakupParameter_.DatabaseName, tempFilePath).ConfigureAwait(False)
        LoggerHelper.WriteInfo("BACKUP DATABASE が完了しました。")

        ' The .tmp file is removed whether compression succeeds or fails. If ExecuteBackupAsync
        ' throws, this block is never reached.
        Try
            progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 80, .Text = "バックアップファイルを圧縮しています..."})
            Await CompressFile(tempFilePath).ConfigureAwait(False)
        Finally
            File.Delete(tempFilePath)
        End Try
        LoggerHelper.WriteInfo("ファイルの圧縮が完了しました。")

        progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 90, .Text = "バックアップ日時を更新しています..."})
        ' The backup time is set after the archive has been written, so the metadata inside the
        ' archive does not contain it.
        metaInfo_.BackupDateTime = KKanriDao.UpdateBackupDateTime(bakupParameter_.DatabaseName)
        LoggerHelper.WriteInfo("バックアップが終了しました。")

        progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 100, .Text = "バックアップが終了しました。"})
    End Function

    Public Async Function SaveToTableAsync(ByVal targetDatabaseName As String) As Task
        Await BackupRestoreDao.InsertFileIntoGlobalTempTableAsync(targetDatabaseName, bakupParameter_.BackupFullPath).ConfigureAwait(False)
    End Function

    Private Async Function CompressFile(ByVal sourceFilePath As String) As Task
        Dim zipFilePath As String = Path.ChangeExtension(sourceFilePath, ".zip")
        Try
            ' CreateNew throws if the zip already exists. Even then, the Finally below deletes
            ' that existing file.
            Using zipStream As New FileStream(zipFilePath, FileMode.CreateNew)
                ' leaveOpen is True so that zipStream stays usable after the archive is disposed.
                ' Disposing the archive finishes writing the zip data before the stream is rewound
                ' for encryption.
                Using archive As New ZipArchive(zipStream, ZipArchiveMode.Create, True)
                    ' The entry is named after the final file, with the SQL backup extension in
                    ' place of its own.
                    Dim backupEntry As ZipArchiveEntry = archive.CreateEntry(Path.GetFileName(Path.ChangeExtension(bakupParameter_.BackupFullPath, BackupStorage.SqlBackupFileExtension)))
                    Using entryStream As Stream = backupEntry.Open()
                        Using sourceStream As New FileStream(sourceFilePath, FileMode.Open, FileAccess.Read)
                            sourceStream.Position = 0L
                            Await sourceStream.CopyToAsync(entryStream).ConfigureAwait(False)
                        End Using
                    End Using

                    Dim metaEntry As ZipArchiveEntry = archive.CreateEntry(BackupStorage.MetaInfoFileName)
                    Dim serializer As New DataContractSerializer(GetType(BackupMetaInfo))
                    ' UTF8Encoding(True) writes a byte order mark at the start of the metadata
                    ' entry.
                    Dim settings As New XmlWriterSettings With {.Encoding = New UTF8Encoding(True)}
                    Using writer As XmlWriter = XmlWriter.Create(metaEntry.Open(), settings)
                        serializer.WriteObject(writer, metaInfo_)
                    End Using
                End Using

                ' The stream is rewound so that encryption reads the whole zip from its first
                ' byte.
                zipStream.Position = 0L
                Await Encryption.EncryptToFileAsync(zipStream, bakupParameter_.BackupFullPath, bakupParameter_.EncryptPassword).ConfigureAwait(False)
            End Using
        Finally
            ' The zip is always deleted, so only the encrypted file at BackupFullPath remains.
            File.Delete(zipFilePath)
        End Try
    End Function

    Private Async Function GetDatabaseMetaInfo() As Task
        metaInfo_.DataFilePaths = Await BackupRestoreDao.GetDataFilePathsAsync(bakupParameter_.DatabaseName).ConfigureAwait(False)
    End Function

End Class

Partial Class Restore
End Class

Partial Public Class BinaryMigration

    Public Async Function MigrateAsync(ByVal truncateOldTables As Boolean) As Task
        ' The calls run in this order, and the done flag is set only after the conversion
        ' finishes. Old tables are truncated only when truncateOldTables is True, and only after
        ' the flag is set.
        BinaryTableDao.CreateFilestreamTablesIfNotExists(databaseName_)
        Await BinaryTableDao.ConvertToFilestreamRowsAsync(databaseName_).ConfigureAwait(False)
        SetDoneFlag()
        If truncateOldTables Then BinaryTableDao.TruncateOldBinaryTables(databaseName_)
    End Function

End Class
