' Gathers the metadata for a backup of one database and records the program version. The
' constructor builds one ConnectionFactory from the instance name, and BackupRestoreDao and
' KKanriDao share it. GetKanriFields fills metaInfo_ from the database's management row and from
' BinaryMigration. ExecuteVersionStamp writes the version into metaInfo_ and into the database.
' metaInfo_ is the state these methods build up, and ExecuteFullBackupAsync hands the progress
' sink on to ExecuteAsync.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

Partial Class Backup
    Private ReadOnly bakupParameter_ As BackupParameter
    Private ReadOnly metaInfo_ As BackupMetaInfo

    ''' <summary>
    ''' These are Overridable, so a derived class can swap in its own logger, DAOs or file service.
    ''' </summary>
    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance
    Friend Overridable Property BackupRestoreDao As BackupRestoreDao
    Friend Overridable Property KKanriDao As KKanriDao
    Friend Overridable Property FileService As New FileService

    Sub New(bakupParameter As BackupParameter)
        bakupParameter_ = bakupParameter
        metaInfo_ = New BackupMetaInfo()

        Dim factory = New ConnectionFactory(Nothing, bakupParameter.InstanceName)

        Me.BackupRestoreDao = New BackupRestoreDao(factory)
        Me.KKanriDao = New KKanriDao(factory)
    End Sub




    Protected Sub GetKanriFields()
        Dim kanriRow = Me.KKanriDao.GetRow(bakupParameter_.DatabaseName)
        ' Field(Of DateTime?) yields Nothing for a DBNull install date instead of throwing.
        metaInfo_.InstallDateTime = kanriRow.Field(Of DateTime?)("インストール日時")

        metaInfo_.CurrentAuthColumnName = 認証番号フィールド名
        metaInfo_.CurrentAuthNumber = kanriRow.Field(Of String)(認証番号フィールド名)
        metaInfo_.PreviousAuthColumnName = 認証番号フィールド名_前Ver
        metaInfo_.PreviousAuthNumber = kanriRow.Field(Of String)(認証番号フィールド名_前Ver)

        Dim binMigrate As New BinaryMigration(bakupParameter_.LocalSqlInstance, bakupParameter_.DatabaseName)
        ' True when IsMigrated returns False; BinaryMigration connects through LocalSqlInstance,
        ' the ".\" form of the instance.
        metaInfo_.BinaryAsLegacyString = Not binMigrate.IsMigrated()
    End Sub


    ''' <summary>
    ''' Writes the version into both the metadata and the database, so the two stay equal.
    ''' </summary>
    ''' <summary>
    ''' 復旧前などのフルバックアップ。進捗画面の TaskFunc として渡す。
    ''' </summary>
    Public Function ExecuteFullBackupAsync(progress As IProgress(Of BackupProgressReport)) As Task
        Return ExecuteAsync(progress)
    End Function

    Protected Sub ExecuteVersionStamp()
        metaInfo_.AppVersion = bakupParameter_.FirstCareVersion.ToString()

        ' The same string goes into metaInfo_ and the database, so a FirstCareVersion of Nothing
        ' throws before either is written.
        KKanriDao.UpdateBackupVersion(bakupParameter_.DatabaseName, metaInfo_.AppVersion)
    End Sub

End Class
