' Creates a local database backup file and passes requests for a server-side backup on to
' KShellDao. BackupAsync builds a BackupParameter from the ini settings and this class's office,
' edition and trial fields, then hands it to the backup facade, which returns the path of the file
' it wrote.
Imports Amazon
Imports Amazon.CognitoIdentity
Imports Amazon.S3
Imports Amazon.S3.Model
Imports FcBackup
Imports FCLib
Imports System.Data.SqlClient
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.HttpUtility

Partial Public Class AzuketeBackup

    ''' <summary>
    ''' サーバー側でのバックアップを依頼する
    ''' </summary>
    Public Async Function ServerBackupToMireTraAsync(jigyoshoNumber As String, backupFilePath As String) As Task(Of Boolean)
        Return Await KShellDao.ServerBackupToMireTraAsync(jigyoshoNumber, backupFilePath).ConfigureAwait(False)
    End Function

    ''' <summary>
    ''' データベースのバックアップファイルを作成する
    ''' </summary>
    ''' <param name="version">バックアップ元のバージョン</param>
    ''' <returns>作成したバックアップファイルのパス</returns>
    Private Async Function BackupAsync(version As String) As Task(Of String)
        ' The version string is parsed twice, once for the file name and once for
        ' FirstCareVersion, so a malformed version throws here before any backup starts.
        Dim parameter As New BackupParameter With {
            .InstanceName = PropIni.MSEE_InstanceName,
            .DatabaseName = PropIni.MSEE_DbName,
            .UseDefaultBackupDirectory = True,
            .BackupFileName = BackupClient.BuildBackupFileName(New Version(version), jigyoshoNumber_, editionName_, isTrial_, ""),
            .FirstCareVersion = New Version(version)
        }

        Dim facade = CreateBackupRestoreFacade()
        Return Await facade.BackupAsync(parameter).ConfigureAwait(False)
    End Function

End Class
