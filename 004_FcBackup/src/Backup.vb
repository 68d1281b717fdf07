Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Collects database metadata into a BackupMetaInfo and packs a backup folder into a .fcbak
''' archive.
''' </summary>
Class Backup
    Private ReadOnly bakupParameter_ As BackupParameter
    Private ReadOnly metaInfo_ As BackupMetaInfo

    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance
    Friend Overridable Property BackupRestoreDao As BackupRestoreDao
    Friend Overridable Property KKanriDao As KKanriDao
    Friend Overridable Property FileService As New FileService

    Sub New(bakupParameter As BackupParameter)
        bakupParameter_ = bakupParameter
        metaInfo_ = New BackupMetaInfo()

        ' Both DAOs share one connection factory built from the instance name alone.
        Dim factory = New ConnectionFactory(Nothing, bakupParameter.InstanceName)

        Me.BackupRestoreDao = New BackupRestoreDao(factory)
        Me.KKanriDao = New KKanriDao(factory)
    End Sub

    ''' <summary>
    ''' Only gathers metadata before reporting completion; progress must not be Nothing.
    ''' </summary>
    Overridable Async Function ExecuteAsync(progress As IProgress(Of BackupProgressReport)) As Task
        Await GetDatabaseMetaInfo()

        progress.Report(New BackupProgressReport() With {.Text = "データベースのバックアップが完了しました。"})
    End Function

    Overridable Async Function SaveToTableAsync(tempTableName As String) As Task
        Await GetDatabaseMetaInfo()
    End Function

    ''' <summary>
    ''' Zip形式の圧縮と、拡張子変更を行う。
    ''' </summary>
    Friend Async Function CompressFile(backupPath As String) As Task
        ' The zip is built from this whole folder, recursively and with an empty filter, so every
        ' file in it goes into the archive.
        Dim parentDir = Path.GetDirectoryName(backupPath)

        Dim fastZipEvents = New FastZipEvents With {
            .Progress =
                    Sub(fileName, progressPercentage)
                    End Sub}

        Dim tempPath = Await Task.Run(
            Function()
                ' バックアップファイル作成
                Dim fullBackupPath = $"{backupPath}.bak"
                Dim fastZip = New FastZip(fastZipEvents)
                ' Example: backupPath "C:\Bk\DB_1\data" gives "C:\Bk\DB_1\data.bak.zip".
                Dim zippedPath = $"{fullBackupPath}.zip"

                fastZip.CreateZip(zippedPath, parentDir, True, "")

                ' Blocking here only holds a thread-pool thread, because this lambda runs under
                ' Task.Run.
                LoggerHelper.WriteAsync($"データをバックアップしています…[{zippedPath}]").Wait()

                'rootFileNameをすべて小文字にして取得する
                Dim rootFileName = Path.GetFileName(backupPath).ToLower()

                'ファイル名を作成する
                Dim uri = Path.Combine(parentDir, rootFileName & BackupStorage.FcBackupFileExtension)

                Dim bak = fullBackupPath

                'ファイル名を変更する
                File.Move(zippedPath, uri)
                File.Delete(bak)

                ' DB_XXXディレクトリを削除する
                Directory.Delete(parentDir, True)

                Return uri
            End Function)

    End Function

    ''' <summary>
    ''' Stores each auth column name beside its value so GetAuthNumber can later match by name.
    ''' Field returns Nothing for DBNull.
    ''' </summary>
    Protected Sub GetKanriFields()
        Dim kanriRow = Me.KKanriDao.GetRow(bakupParameter_.DatabaseName)
        metaInfo_.InstallDateTime = kanriRow.Field(Of DateTime?)("インストール日時")

        metaInfo_.CurrentAuthColumnName = 認証番号フィールド名
        metaInfo_.CurrentAuthNumber = kanriRow.Field(Of String)(認証番号フィールド名)
        metaInfo_.PreviousAuthColumnName = 認証番号フィールド名_前Ver
        metaInfo_.PreviousAuthNumber = kanriRow.Field(Of String)(認証番号フィールド名_前Ver)

        Dim binMigrate As New BinaryMigration(bakupParameter_.LocalSqlInstance, bakupParameter_.DatabaseName)
        ' True means the filestream migration has not been done on this database.
        metaInfo_.BinaryAsLegacyString = Not binMigrate.IsMigrated()
    End Sub

    Protected Async Function GetDatabaseMetaInfo() As Task
        Await Me.KKanriDao.GetDatabaseMetaInfoAsync(metaInfo_)
    End Function

    ''' <summary>
    ''' Writes the version into both the metadata and the database, so the two stay equal.
    ''' </summary>
    Protected Sub ExecuteVersionStamp()
        metaInfo_.AppVersion = bakupParameter_.FirstCareVersion.ToString()

        KKanriDao.UpdateBackupVersion(bakupParameter_.DatabaseName, metaInfo_.AppVersion)
    End Sub

End Class
