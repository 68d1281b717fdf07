' Restores a database from an encrypted backup file. ExecuteAsync decrypts it to a zip beside it,
' reads the meta info, extracts the SQL Server backup, checks the meta info against this program
' and restores through BackupRestoreDao. It then repairs licence and service fields and runs
' maintenance, reporting progress at fixed percentages. metaInfo_ is shared state: unpacking fills
' it and ValidateMetaInfo and KeepKanriAuthFields read it, so both assume ExecuteAsync has
' deserialized it first.
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Permissions
Imports FcBackup.ConfigurationUtils
Imports System.Threading

Friend Class Restore
    ReadOnly domainInvoker_ As IRestoreDomainInvoker
    ReadOnly backupParameter_ As BackupParameter
    Private metaInfo_ As BackupMetaInfo
    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance
    Friend Overridable Property BinaryMigration As BinaryMigration
    Friend Overridable Property BackupRestoreDao As BackupRestoreDao
    Friend Overridable Property KKanriDao As KKanriDao
    Friend Overridable Property MInitialDao As MInitialDao
    Private ReadOnly uiContext_ As SynchronizationContext
    Private ReadOnly keepDbAuth_ As Boolean

    Public Sub New(domainInvoker As IRestoreDomainInvoker, backupParameter As BackupParameter, uiContext As SynchronizationContext, keepDbAuth As Boolean)
        Dim f As New ConnectionFactory(Nothing, backupParameter.InstanceName)
        domainInvoker_ = domainInvoker
        backupParameter_ = backupParameter
        uiContext_ = uiContext
        keepDbAuth_ = keepDbAuth

        ' An empty instance keeps BackupMetaInfo non-null until ExecuteAsync replaces it with the
        ' deserialized one.
        metaInfo_ = New BackupMetaInfo()
        BinaryMigration = New BinaryMigration(backupParameter.LocalSqlInstance, backupParameter.DatabaseName)
        BackupRestoreDao = New BackupRestoreDao(f)
        KKanriDao = New KKanriDao(f)
        MInitialDao = New MInitialDao(f)
    End Sub

    Public ReadOnly Property BackupMetaInfo As BackupMetaInfo
        Get
            Return metaInfo_
        End Get
    End Property

    ''' <summary>
    ''' .fcbak を復号・展開し、メタ情報を検査してからデータベースを置き換え、認証項目を戻す。
    ''' </summary>
    Public Overridable Async Function ExecuteAsync(progress As IProgress(Of BackupProgressReport)) As Task
        ' Unpacked beside the backup file, where the local SQL Server reads the .bak.
        Dim bakPath = Path.ChangeExtension(backupParameter_.BackupFullPath, BackupStorage.SqlBackupFileExtension)
        ' For x.fcbak, bakPath is x with the SQL backup extension and zipPath is x.zip; both are
        ' deleted in the Finally block.
        Dim zipPath = Path.ChangeExtension(bakPath, ".zip")
        Try
            progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 10, .Text = "バックアップファイルを展開しています..."})
            ' Create overwrites a leftover zip; ReadWrite lets the decrypted data be read back as
            ' an archive.
            Using zipStream As New FileStream(zipPath, FileMode.Create, FileAccess.ReadWrite)
                Await Encryption.DecryptFromFileAsync(backupParameter_.BackupFullPath, zipStream, backupParameter_.EncryptPassword)
                ' After decryption the position is at the end, where ZipArchive would find no
                ' directory.
                zipStream.Position = 0L
                Using archive As New ZipArchive(zipStream, ZipArchiveMode.Read)
                    Using metaStream = archive.GetEntry(BackupStorage.MetaInfoFileName).Open()
                        metaInfo_ = DirectCast(New Runtime.Serialization.DataContractSerializer(GetType(BackupMetaInfo)).ReadObject(metaStream), BackupMetaInfo)
                    End Using
                    ' First throws when no entry has the backup extension, which stops the restore
                    ' before the database is touched.
                    Dim bakEntry = archive.Entries.First(Function(e) e.Name.EndsWith(BackupStorage.SqlBackupFileExtension, StringComparison.OrdinalIgnoreCase))
                    bakEntry.ExtractToFile(bakPath, True)
                End Using
            End Using

            progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 30, .Text = "バックアップの内容を確認しています..."})
            ' Validation comes before any database change, so a rejected backup leaves the current
            ' database as it was.
            ValidateMetaInfo()

            ' The licence row of the database being replaced, copied back after the restore.
            Dim originalRow = KKanriDao.GetRow(backupParameter_.DatabaseName)

            progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 40, .Text = "データベースを復旧しています..."})
            domainInvoker_._AdoObj_CloseAll()
            Await BackupRestoreDao.ExecuteRestoreCatalog(backupParameter_.DatabaseName, bakPath, Nothing, True)

            progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 80, .Text = "管理情報を更新しています..."})
            KeepKanriAuthFields(originalRow)
            ClearInitialFields()
            domainInvoker_.Is強制DBカラム更新チェック = True
            domainInvoker_.DoMaintenance()
            ApplyPatches()
            progress.Report(New BackupProgressReport With {.TotalCount = 100, .ProcessedCount = 100, .Text = "データの復旧が完了しました。"})
        Finally
            ' Runs on success and failure; File.Delete does not fail for a file that was never
            ' created.
            File.Delete(zipPath)
            File.Delete(bakPath)
        End Try
    End Function

    ''' <summary>
    ''' 復旧画面の進捗画面に TaskFunc として渡す。
    ''' </summary>
    Public Function ExecuteRestoreAsync(progress As IProgress(Of BackupProgressReport)) As Task
        Return ExecuteAsync(progress)
    End Function

    Protected Sub ValidateMetaInfo()
        Dim backupVerIf = metaInfo_.AppVersion, firstCareVer = backupParameter_.FirstCareVersion
        ' New Version throws if AppVersion is not a valid version string.
        Dim backupVer As New Version(backupVerIf)
        Dim firstCareVerOf2Elements = New Version(firstCareVer.Major, firstCareVer.Minor)
        ' Only major and minor count: a backup from 7.2.5 restores into 7.2.0, while one from
        ' 7.3.0 is rejected.
        If New Version(backupVer.Major, backupVer.Minor) > firstCareVerOf2Elements Then
            Dim errorMessage = String.Format(
            "バックアップ時のバージョン（{0}）がこのファーストケアプログラムのバージョン（{1}）より新しいため、復旧できません。",
            backupVer, firstCareVer)
            Throw New RestoreException(errorMessage)
        Else
            ' Unless the backup stores binary data as legacy strings, the target must already be
            ' migrated to FILESTREAM.
            If Not metaInfo_.BinaryAsLegacyString AndAlso Not BinaryMigration.IsMigrated() Then
                Throw New RestoreException("復旧先データベースが FILESTREAM をサポートしていません。")
            End If

            ' 居宅版Freeチェック.
            If domainInvoker_.Is居宅版Free版 Then
                Dim authNumber As String = metaInfo_.GetAuthNumber(FCLibAccess.認証番号フィールド名)
                ' Falls back to the previous version's field name when the current one is empty.
                If String.IsNullOrEmpty(authNumber) Then authNumber = metaInfo_.GetAuthNumber(FCLibAccess.認証番号フィールド名_前Ver)
                If String.IsNullOrEmpty(authNumber) Then
                    Throw New RestoreException("バックアップ時の認証番号が正しく設定されていません。")
                End If
                If metaInfo_.InstallDateTime Is Nothing Then
                    ' Without an install date, the first five characters of the auth number,
                    ' upper-cased, must contain Z: abz12… passes as ABZ12, while AB123… is
                    ' rejected because InStr returns 0.
                    If InStr(UCase(Left(authNumber, 5)), "Z", CompareMethod.Binary) = 0 Then
                        Throw New RestoreException("製品版からの復旧はできません。")
                    End If
                End If
            End If
        End If
    End Sub

    Protected Sub KeepKanriAuthFields(originalRow As DataRow)
        ' Read after the restore, so this row holds the restored database's values.
        Dim row = KKanriDao.GetRow(backupParameter_.DatabaseName)
        ' The original licence fields are copied back when the backup has no auth number or the
        ' caller asked to keep them; otherwise the backup's own values stay.
        If (String.IsNullOrEmpty(metaInfo_.GetAuthNumber(FCLibAccess.認証番号フィールド名)) OrElse keepDbAuth_) Then
            Dim fieldNames = New String() {FCLibAccess.認証番号フィールド名, "HA_認証番号", "インストール日時", "初期インストール日時", "解約コード", "解約用新規インストール日時"}
            For Each fieldName In fieldNames
                row(fieldName) = originalRow(fieldName)
            Next
        End If

        ' Cloud link fields are cleared whichever licence values are kept.
        row.SetField(Of String)("クラウドID", Nothing)
        row.SetField(Of String)("クラウドコード1", Nothing)
        row.SetField(Of String)("クラウドコード2", Nothing)

        KKanriDao.UpdateTable(backupParameter_.DatabaseName, row.Table)
    End Sub

    Protected Sub ClearInitialFields()
        Dim row = MInitialDao.GetRow(backupParameter_.DatabaseName)
        row.SetField(Of String)("利用者状況提供サービスフラグ", Nothing)
        row.SetField(Of String)("経過記録提供サービスフラグ", Nothing)
        row.SetField(Of String)("自動WEBバックアップサービスフラグ", Nothing)
        MInitialDao.UpdateTable(backupParameter_.DatabaseName, row.Table)
    End Sub

    Protected Sub ApplyPatches()
        ' Post queues the cache reload on the UI thread and returns at once, so the reload may run
        ' after the calls that follow.
        uiContext_.Post(Sub() domainInvoker_.ReloadCashData(True), Nothing)
        domainInvoker_.Patch_平成26年度4月報酬改定_請求再計算(Nothing, Nothing)
        domainInvoker_.Clear体験版IfCheck認証番号妥当()
    End Sub
End Class
