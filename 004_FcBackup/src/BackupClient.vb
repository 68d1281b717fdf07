' Runs backup work against one SQL Server instance. The constructor builds one ConnectionFactory
' and shares it between both DAOs, and the instance methods drive backup and table truncation
' through them. A server-side backup enables xp_cmdshell, finds the executable path and backup
' folder on the server, then asks the server to write the file there; a returned error message
' becomes a BackupException. The progress-dialog methods run that work on a thread-pool thread and
' report success when the dialog records no exception. File names come from BackupStorage and can
' be edited in a dialog that repeats until the user cancels or enters a usable name.
Imports System.Reflection
Imports System.Windows.Forms
Imports FCLib

Partial Public Class BackupClient

    Public Event BackupExePathNeeded As EventHandler(Of BackupServerPathEventArgs)
    ''' <summary>
    ''' Set once in the constructor; its version goes into backup file names and it is passed to the
    ''' server-directory lookup.
    ''' </summary>
    Private ReadOnly fcExeAssembly_ As Assembly

    ''' <summary>
    ''' Server-side path whose existence PreFilestreamMigrationDataFolderExistsAsync checks.
    ''' </summary>
    Private Const PreFilestreamMigrationDataFolder As String = "C:\FirstCareVer6data\MSSQL11.FIRSTCAREV6"

#Region "プロパティ"
    Friend Overridable Property FileService As New FileService
    ''' <summary>
    ''' Set in the constructor; BuildBackupFileName also takes its ConnectionFactory from here.
    ''' </summary>
    Friend Overridable Property BackupRestoreDao As BackupRestoreDao
    Friend Overridable Property KKanriDao As KKanriDao
#End Region

#Region "静的メソッド"
    ''' <summary>
    ''' Builds a short-lived DAO on its own connection factory, so it can run without a BackupClient
    ''' instance, and returns the DAO's result unchanged.
    ''' </summary>
    Public Async Shared Function EnableCmdShellAsync(serverName As String, sqlInstanceName As String) As Task(Of Boolean)
        Return Await New BackupRestoreDao(New ConnectionFactory(serverName, sqlInstanceName)).EnableXpCmdShellAsync()
    End Function

    ''' <summary>
    ''' Returns the default name only, with no dialog and no database access.
    ''' </summary>
    Public Shared Function BuildBackupFileName(
                                             fcExeVersion As Version,
                                             jigyoshoNumber As String,
                                             edition As String,
                                             isTrialEdition As Boolean,
                                             additionalInfo As String) As String
        Dim backupStorage = New BackupStorage
        Return backupStorage.GetDefaultBackupFileName(jigyoshoNumber, edition, fcExeVersion, isTrialEdition, additionalInfo)
    End Function

    ''' <summary>
    ''' バックアップファイルのファイル名を作成します。
    ''' </summary>
    Friend Shared Function BuildBackupFileName(
                                        fcExeVersion As Version,
                                        jigyoshoNumber As String,
                                        edition As String,
                                        isTrialEdition As Boolean,
                                        additionalInfo As String,
                                        canEdit As Boolean,
                                        canChangeBackupDir As Boolean,
                                        connectionFactory As ConnectionFactory,
                                        serverExePath As String) As String

        Dim backupStorage = New BackupStorage
        Dim defaultFileName As String = backupStorage.GetDefaultBackupFileName(jigyoshoNumber, edition, fcExeVersion, isTrialEdition, additionalInfo)

        If Not canEdit Then
            Return defaultFileName
        End If

        ' Each pass shows a new dialog with the same default name. A non-OK result gives Nothing.
        ' OK with an empty name, or with a name flagged as containing invalid characters, reopens
        ' the dialog. So the caller receives either Nothing or a non-empty, accepted name.
        Dim fileName As String = Nothing
        Do
            Using fileNameDialog = New BackupFileNameDialog(defaultFileName, connectionFactory, serverExePath)
                fileNameDialog.CanChangeBackupDir = canChangeBackupDir
                Dim diagResult = fileNameDialog.ShowDialog()
                ' Cancelの場合
                If diagResult <> DialogResult.OK Then
                    ' Nothing tells the caller that the user cancelled.
                    fileName = Nothing
                    Exit Do
                End If
                ' OKの場合、ファイル名があればそれを返す
                If Not String.IsNullOrEmpty(fileNameDialog.FileName) AndAlso fileNameDialog.ContainsInvalidChar = False Then
                    fileName = fileNameDialog.FileName
                    Exit Do
                End If
            End Using
        Loop While True

        Return fileName
    End Function

#End Region

    ''' <summary>
    ''' Both DAOs share one ConnectionFactory, so they always target the same server and instance.
    ''' </summary>
    Public Sub New(fcExeAssembly As Reflection.Assembly, server As String, sqlInstanceName As String)
        fcExeAssembly_ = fcExeAssembly

        Dim connectionFactory = New ConnectionFactory(server, sqlInstanceName)

        BackupRestoreDao = New BackupRestoreDao(connectionFactory)
        KKanriDao = New KKanriDao(connectionFactory)
    End Sub



    ''' <summary>
    ''' バックアップファイルのファイル名を作成する
    ''' </summary>
    Public Overridable Function BuildBackupFileName(
                                             jigyoshoNumber As String,
                                             edition As String,
                                             isTrialEdition As Boolean,
                                             Optional additionalInfo As String = Nothing,
                                             Optional canEdit As Boolean = True,
                                             Optional canChangeBackupDir As Boolean = True) As String
        Dim connectionFactory = BackupRestoreDao.ConnectionFactory
        ' A remote connection needs the server's executable folder for the dialog, which is looked
        ' up synchronously. A local connection passes Nothing.
        Dim serverExePath As String =
            If(connectionFactory.IsLocal, Nothing,
            BackupRestoreDao.GetServerDirectoryAsync(fcExeAssembly_).GetAwaiter.GetResult)
        Dim fileName As String =
            BuildBackupFileName(
                fcExeAssembly_.GetName().Version,
                jigyoshoNumber,
                edition,
                isTrialEdition,
                additionalInfo,
                canEdit,
                canChangeBackupDir,
                connectionFactory,
                serverExePath)
        Return fileName
    End Function

    ''' <summary>
    ''' Daoのコマンドを実行しながら、進捗画面を表示する
    ''' </summary>
    Public Overridable Function RequestBackupWithProgressDialog(databaseName As String, backupFileName As String) As Boolean
        ' The literal Nothing for the ByRef argument discards the exception. This overload always
        ' shows exception messages.
        Return RequestBackupWithProgressDialog(databaseName, backupFileName, True, Nothing)
    End Function

    ''' <summary>
    ''' The dialog runs RequestBackup on a pool thread and passes in its own progress and
    ''' cancellation function. After the modal dialog closes, any exception it recorded is handed
    ''' back through taskException, and the result is True only when there was none.
    ''' </summary>
    Public Overridable Function RequestBackupWithProgressDialog(databaseName As String, backupFileName As String, showExceptionMessage As Boolean, ByRef taskException As Exception) _
        As Boolean
        Using dialog = New ProgressDialog
            dialog.ShowExceptionMessage = showExceptionMessage

            dialog.TaskFunc = Async Function(progress)
                                  Await Task.Run(Sub() RequestBackup(databaseName, backupFileName, progress, dialog.CancellationPendingFunc), dialog.CancellationToken)
                              End Function

            dialog.ShowDialog()

            taskException = dialog.TaskException
            Return taskException Is Nothing
        End Using
    End Function

    ''' <summary>
    ''' サーバーの FcBackup.exe に、サーバーのバックアップフォルダへのバックアップを依頼する
    ''' </summary>
    Public Overridable Async Function RequestBackupAsync(databaseName As String, backupFileName As String) As Task
        ' ConfigureAwait(False) on every await lets RequestBackup block on this method from a pool
        ' thread without resuming on the UI thread.
        Await BackupRestoreDao.EnableXpCmdShellAsync().ConfigureAwait(False)
        Dim serverExePath = Await GetServerExePathAsync().ConfigureAwait(False)
        ' Falls back to FcBackupConfig.DefaultBackupDirectory when the server reports Nothing. The
        ' file name is then joined to that server-side folder, not a local one.
        Dim serverBackupDir = If(Await BackupRestoreDao.GetBackupDirAsync(serverExePath).ConfigureAwait(False), FcBackupConfig.DefaultBackupDirectory)
        ' A non-empty returned message means the server-side backup failed. Nothing or an empty
        ' string means success.
        Dim errorMessage = Await BackupRestoreDao.GetBackupCmdCodeAsync(databaseName, IO.Path.Combine(serverBackupDir, backupFileName), serverExePath, FCLibAccess.DB_PASSWORD).ConfigureAwait(False)
        If Not String.IsNullOrEmpty(errorMessage) Then Throw New BackupException(errorMessage)
    End Function

    Private Sub RequestBackup(databaseName As String, backupFileName As String, progress As IProgress(Of BackupProgressReport), cancellationPending As Func(Of Boolean))
        ' Cancellation is checked only once, before the request is sent. Once started, the backup
        ' runs to completion.
        If cancellationPending() Then Return
        progress.Report(New BackupProgressReport With {.Text = "サーバーでデータをバックアップしています..."})
        ' Blocks this pool thread until the server backup finishes, so a BackupException reaches
        ' the dialog's task.
        RequestBackupAsync(databaseName, backupFileName).GetAwaiter().GetResult()
    End Sub

    Public Overridable Async Function DownloadAsync(backupFileName As String, savePath As String) As Task
        Await Task.Run(Sub()
                           ' RestoreTablesAsync is blocked on inside a pool thread, so the
                           ' caller's thread stays free and its exceptions surface through the
                           ' returned task.
                           RestoreTablesAsync(backupFileName, savePath).GetAwaiter().GetResult()
                       End Sub)
    End Function

    Public Overridable Function TruncateTablesWithProgressDialog(databaseName As String, preserveAuthFields As Boolean) As Boolean
        ' Captured before truncation so its values are still available to copy into the new row
        ' afterwards.
        Dim kKanriRow As DataRow = KKanriDao.GetRow(databaseName)

        Using dialog = New ProgressDialog
            dialog.TaskFunc = Function(progress) TruncateTablesAsync(databaseName, progress)

            dialog.ShowDialog()
            ' A failed truncation returns False before any fields are written back.
            If dialog.TaskException IsNot Nothing Then
                Return False
            End If
        End Using

        ' 認証項目を残す場合
        If preserveAuthFields Then
            Using kkanriTable As DataTable = KKanriDao.GetTable(databaseName)
                ' 前回取込日時, 初期インストール日時, 認証期限日付, 事業所番号, 認証番号
                Dim preservedFields = {
                    "前回取込日時",
                    "初期インストール日時",
                    "認証期限日付",
                    "事業所番号",
                    FCLibAccess.認証番号フィールド名
                }
                ' The new row takes the freshly read table's schema. Only the listed fields come
                ' from the row captured earlier; 登録番号 is set to 0 and the standard backup time to
                ' the current time.
                Dim newKKanriRow = kkanriTable.NewRow()
                For Each field In preservedFields
                    newKKanriRow(field) = kKanriRow(field)
                Next
                newKKanriRow.SetField(Of Integer)("登録番号", 0)
                newKKanriRow.SetField(Of Date)("前回標準バックアップ日時", Date.Now)
                ' 行追加
                kkanriTable.Rows.Add(newKKanriRow)
                ' Writes the table, including the added row, back to the database.
                KKanriDao.UpdateTable(databaseName, kkanriTable)

            End Using
        End If

        Return True

    End Function

    Public Overridable Async Function TruncateTablesAsync(databaseName As String, progress As IProgress(Of BackupProgressReport)) As Task
        ' Task.Run unwraps the inner task, so the returned task completes only when
        ' TruncateUserTablesAsync does.
        Await Task.Run(Function() TruncateUserTablesAsync(databaseName, progress))
    End Function

    Public Overridable Sub RecoverDatabaseIfNeeded(databaseName As String)
        BackupRestoreDao.RecoverDatabaseIfNeeded(databaseName)
    End Sub

    ''' <summary>
    ''' ファイルストリーム移行無しデータの存在確認をする
    ''' </summary>
    Public Async Function PreFilestreamMigrationDataFolderExistsAsync() As Task(Of Boolean)
        ' The path is checked on the server, not on this machine.
        Return Await BackupRestoreDao.ServerFileExistsAsync(PreFilestreamMigrationDataFolder)
    End Function

End Class
