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
        ' The server side is asked to run the backup for this office number and file path; the
        ' result reports whether it was accepted.
        Return Await KShellDao.ServerBackupToMireTraAsync(jigyoshoNumber, backupFilePath).ConfigureAwait(False)
    End Function

    ''' <summary>
    ''' バックアップファイルを作成し、アップロードする
    ''' </summary>
    ''' <param name="skipUpload">アップロードを行わない場合はTrue</param>
    ''' <param name="progress">進捗通知先</param>
    Private Async Function ExecuteCoreAsync(skipUpload As Boolean, progress As IProgress(Of BackupProgressReport)) As Task
        ' Reports half done on a 100-point scale while the backup runs; the later report only
        ' moves ProcessedCount to 100.
        progress.Report(New BackupProgressReport With {
            .Text = "バックアップファイルを作成しています...",
            .TotalCount = 100,
            .ProcessedCount = 50
        })

        ' The same version names the backup file and is passed to the upload.
        Dim version = GetFcExeVersion()
        Dim backupFilePath As String = Await BackupAsync(version).ConfigureAwait(False)

        progress.Report(New BackupProgressReport With {
            .Text = "バックアップファイルを作成しています...",
            .ProcessedCount = 100
        })

        If Not skipUpload Then
            Await UploadAsync(backupFilePath, version, progress).ConfigureAwait(False)
            ' The local file is deleted only after the upload finishes; if the upload throws,
            ' the file stays, and with skipUpload it is always kept.
            File.Delete(backupFilePath)
        End If
    End Function

    ''' <summary>
    ''' データベースのバックアップファイルを作成する
    ''' </summary>
    ''' <param name="version">バックアップ元のバージョン</param>
    ''' <returns>作成したバックアップファイルのパス</returns>
    Private Async Function BackupAsync(version As String) As Task(Of String)
        Dim parameter As New BackupParameter With {
            .InstanceName = PropIni.MSEE_InstanceName,
            .DatabaseName = PropIni.MSEE_DbName,
            .UseDefaultBackupDirectory = True,
            .BackupFileName = BackupClient.BuildBackupFileName(version, jigyoshoNumber_, editionName_, isTrial_, ""),
            .FirstCareVersion = version
        }

        Dim facade = CreateBackupRestoreFacade()
        Return Await facade.BackupAsync(parameter).ConfigureAwait(False)
    End Function

End Class
