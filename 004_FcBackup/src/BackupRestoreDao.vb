' Runs the server-side queries for backup and restore of the application's SQL Server databases,
' each through the ConnectionFactory inherited from DaoBase. Most calls connect to master: listing
' folders with xp_cmdshell, testing a path with xp_fileexist, reading a file the server stored in
' a global temporary table, and reading a backup's file list. GetDataFilePathsAsync connects to
' the database itself instead. RecoverDatabaseIfNeeded chains two steps, first ending a pending
' RESTORING state and then returning a single-user database to multi-user access; a check on
' sys.databases guards each step, so it does nothing on a healthy database.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Security.Permissions
Imports System.Text

''' <summary>
''' The constructor is Friend, so only this assembly raises it; Restore uses it to reject a backup
''' with a message for the user.
''' </summary>
Public Class RestoreException : Inherits Exception
    Friend Sub New(message As String)
        MyBase.New(message)
    End Sub
End Class

Friend Class BackupRestoreDao : Inherits DaoBase
    Friend Overridable Property ProcessService As New ProcessService
    Friend Overridable Property LoggerHelper As LoggerHelper = LoggerHelper.Instance
    ''' <summary>
    ''' LoadFileFromTableAsync selects this column, so whatever fills the temporary table must store
    ''' the file bytes under the same name.
    ''' </summary>
    Friend Shared ReadOnly BulkColumnName As String = "BulkColumn"

    Public Sub New()
    End Sub

    Public Sub New(connectionFactory As ConnectionFactory)
        MyBase.New(connectionFactory)
    End Sub

    Public Overridable Function GetUserDatabaseNamesAsync() As Task(Of String())
        Return Task.FromResult(New String() {})
    End Function

    Public Function TruncateTableAsync(tableName As String, openConnection As SqlConnection, transaction As SqlTransaction) As Task
        Return Task.FromResult(0)
    End Function

    Public Overridable Function ShellBackupAsync(serverExePath As String, fcVersion As Version, databaseName As String, backupFileName As String) As Task(Of String)
        Return Task.FromResult(databaseName)
    End Function

    Public Overridable Function ExportTablesAsync(databaseName As String, tableNames() As String) As Task(Of String)
        Return Task.FromResult(databaseName)
    End Function

    Public Overridable Function ExportTablesAsync(databaseName As String, tableNames() As String, dumpDir As String) As Task
        Return Task.FromResult(0)
    End Function

    Public Function ImportTablesAsync(databaseName As String, tableNames() As String, dumpDir As String, deleteDir As Boolean) As Task
        Return Task.FromResult(0)
    End Function

    Public Overridable Function ShellSaveFileToTableAsync(serverExePath As String, fcVersion As Version, backupFileName As String, tempTableName As String) As Task(Of Boolean)
        Return Task.FromResult(True)
    End Function

    Public Overridable Function CreateBulkTempTable(tempTableName As String, connection As SqlConnection) As Task
        Return Task.FromResult(0)
    End Function

    Public Overridable Function SaveFileToTableAsync(backupPath As String, tempTableName As String) As Task
        Return Task.FromResult(0)
    End Function

    Public Overridable Async Function LoadFileFromTableAsync(tempTableName As String, savePath As String) As Task
        ' Reads the file the server helper stored into the global temporary table and writes it here.
        Dim sql = String.Format("SELECT {0} FROM [##{1}]", BulkColumnName, tempTableName.Replace("]", "]]"))
        ' The ## prefix makes the table global, so this separate master connection can see a table
        ' another session created; a ] in the name is doubled to stay inside the brackets, e.g.
        ' a]b gives [##a]]b].
        Dim data = DirectCast(Await ExecuteScalarAsync(ConnectionFactory.MasterDatabaseName, sql).ConfigureAwait(False), Byte())
        ' The whole column value is held in memory and written in one call, creating or
        ' overwriting savePath.
        File.WriteAllBytes(savePath, data)
    End Function

    Public Function EnableCmdShellAsync() As Task(Of Boolean)
        Return Task.FromResult(True)
    End Function

    Public Function GetReservedSpaceKilobytesAsync(databaseName As String) As Task(Of Decimal)
        Return Task.FromResult(0D)
    End Function

    Friend Function GetServerBackupDirectoryAsync(serverExePath As String) As Task(Of String)
        Return Task.FromResult(Path.GetDirectoryName(serverExePath))
    End Function

    Friend Function GetServerBackupExePathAsync(clientFcAssembly As Assembly) As Task(Of String)
        Return Task.FromResult("")
    End Function

    Friend Overridable Async Function GetServerDirectoryNamesAsync(dirPattern As String) As Task(Of String())
        ' Folder names matching the pattern, listed by the server's own shell; none when dir fails.
        Dim sql = New StringBuilder
        ' @exitcode receives the return value of xp_cmdshell, and the SELECT runs only when it is
        ' 0, so a failing dir yields no rows instead of its error text as folder names.
        sql.AppendLine("DECLARE @exitcode int;")
        ' The session-local table collects one row per output line; blank lines arrive as NULL and
        ' are filtered out by the SELECT.
        sql.AppendLine("CREATE TABLE #temp_dir (output nvarchar(255) NULL);")
        sql.AppendLine("INSERT #temp_dir")
        sql.AppendLine("EXEC @exitcode = master..xp_cmdshell @cmd;")
        sql.AppendLine("IF @exitcode = 0")
        sql.AppendLine("  SELECT output FROM #temp_dir WHERE output IS NOT NULL;")
        sql.AppendLine("DROP TABLE #temp_dir;")
        Dim names As New List(Of String)
        Using connection = ConnectionFactory.Create(ConnectionFactory.MasterDatabaseName), command = New SqlCommand(sql.ToString(), connection)
            ' /b prints bare names and /ad lists directories only; the quotes keep a pattern with
            ' spaces or wildcards as one argument.
            command.Parameters.AddWithValue("@cmd", String.Format("dir ""{0}"" /b /ad", dirPattern))
            Await connection.OpenAsync().ConfigureAwait(False)
            Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                While reader.Read()
                    names.Add(reader.GetString(0).TrimEnd())
                End While
            End Using
        End Using
        Return names.ToArray()
    End Function

    ''' <summary>
    ''' Program folders (FirstCareVer6, FirstCareVer7S) hold the helper; data folders (FirstCareVer6data) do not.
    ''' </summary>
    Friend Shared Function IsServerDirectoryName(name As String) As Boolean
        ' The suffix test ignores case, so FirstCareVer6DATA is rejected too, and a null or empty
        ' name is never a program folder.
        Return Not String.IsNullOrEmpty(name) AndAlso Not name.EndsWith("data", StringComparison.OrdinalIgnoreCase)
    End Function

    Friend Overridable Async Function ServerFileExistsAsync(path As String) As Task(Of Boolean)
        ' Looked up by the server itself: a file or a folder of that path exists there.
        Using connection = ConnectionFactory.Create(ConnectionFactory.MasterDatabaseName), command = New SqlCommand("EXEC master.dbo.xp_fileexist @path", connection)
            ' The path is checked on the database server's file system, not on this machine.
            command.Parameters.AddWithValue("@path", path)
            Await connection.OpenAsync().ConfigureAwait(False)
            ' No row read gives False, and so does a path whose parent exists but which itself
            ' does not, since only the first two columns count.
            Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                ' Columns: File Exists, File is a Directory, Parent Directory Exists.
                Return reader.Read() AndAlso (reader.GetInt32(0) = 1 OrElse reader.GetInt32(1) = 1)
            End Using
        End Using
    End Function

    Public Overridable Function BackupDatabaseAsync(databaseName As String, backupPath As String) As Task
        Return Task.FromResult(0)
    End Function

    Public Overridable Function ExecuteRestoreDatabaseAsync(databaseName As String, backupPath As String, originalDataFilePaths() As String, retryOnCannotExpandFile As Boolean) As Task
        Return Task.FromResult(0)
    End Function

    Public Overridable Async Function GetDataFilePathsAsync(databaseName As String) As Task(Of String())
        ' The database's own files: data (.mdf), log (.ldf) and the FILESTREAM folder (no extension).
        Dim paths As New List(Of String)
        ' The connection opens on databaseName because sys.database_files describes only the
        ' current database; ordering by file_id puts the primary data file first.
        Using connection = ConnectionFactory.Create(databaseName), command = New SqlCommand("SELECT physical_name FROM sys.database_files ORDER BY file_id", connection)
            Await connection.OpenAsync().ConfigureAwait(False)
            Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                While reader.Read()
                    paths.Add(reader.GetString(0))
                End While
            End Using
        End Using
        Return paths.ToArray()
    End Function

    Public Overridable Async Function GetDataFileLogicalNameAsync(backupPath As String, targetDataFilePath As String) As Task(Of String)
        ' The logical name, in the backup, of the file of the same kind as the target: D for a data file, L for the log.
        Dim fileType = If(Path.GetExtension(targetDataFilePath).Equals(".ldf", StringComparison.OrdinalIgnoreCase), "L", "D")
        Using connection = ConnectionFactory.Create(ConnectionFactory.MasterDatabaseName), command = New SqlCommand("RESTORE FILELISTONLY FROM DISK = @path", connection)
            command.Parameters.AddWithValue("@path", backupPath)
            ' Zero removes the command timeout, so reading the file list of a large backup is not
            ' cut off.
            command.CommandTimeout = 0
            Await connection.OpenAsync().ConfigureAwait(False)
            Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                While reader.Read()
                    If String.Equals(CStr(reader("Type")), fileType, StringComparison.OrdinalIgnoreCase) Then
                        ' The first row of the wanted type wins; with several data files in the
                        ' backup, the earliest listed is returned, and an empty string when none
                        ' matches.
                        Return CStr(reader("LogicalName"))
                    End If
                End While
            End Using
        End Using
        Return String.Empty
    End Function

    Public Overridable Sub RecoverDatabaseIfNeeded(databaseName As String)
        ' The restoring state is ended first because the second step is an ALTER DATABASE, which
        ' the error handling there treats as refused while restoring.
        RecoverFromRestoringIfNeeded(databaseName)
        RecoverToMultiUserIfNeeded(databaseName)
    End Sub

    Public Overridable Sub RecoverFromRestoringIfNeeded(databaseName As String)
        Dim sb As New StringBuilder()
        ' State 1 in sys.databases is RESTORING. Quotes are doubled for the literal and ] for the
        ' bracketed name: a'b]c gives 'a''b]c' and [a'b]]c]. A null name becomes empty, the
        ' subquery yields NULL and nothing runs.
        sb.AppendFormat("IF (SELECT state FROM sys.databases WHERE [name] = '{0}') = {1}", If(databaseName, "").Replace("'", "''"), 1).AppendLine()
        sb.AppendLine("BEGIN")
        ' With no backup source, RESTORE WITH RECOVERY only completes recovery of a database left
        ' restoring and brings it online.
        sb.AppendFormat("  RESTORE DATABASE [{0}] WITH RECOVERY", If(databaseName, "").Replace("]", "]]")).AppendLine()
        sb.AppendLine("END")

        Try
            ExecuteNonQuery(ConnectionFactory.MasterDatabaseName, sb.ToString())
        Catch ex As SqlException
            ' Only this error number is written to the console and swallowed; every other
            ' SqlException reaches the caller.
            If ex.Number = SqlExceptionNumber.DatabaseIsRestored Then
                ' Ignoring error "M1583: N'xxx' データベースが復元中であるため、データベース スナップショットは作成できません。データベースの復元が終了してから、スナップショットを作成してください。"
                Console.WriteLine(ex.ToString())
            ElseIf ex.Number = SqlExceptionNumber.PreviousRestoreInterrupted Then
                ' "M1807: FILESTREAM はすべてのデータベース ファイルと同じデバイス上にある必要があります。特に、データベースのインスタンスを 1 つのディスク警告上で同時に復元することはできません。"
                Throw
            Else
                Throw
            End If
        End Try
    End Sub

    Public Overridable Sub RecoverToMultiUserIfNeeded(databaseName As String)
        Dim sb As New StringBuilder()
        ' sys.databases の [user_access_desc] カラムは、 MULTI_USER の場合 "MULTI_USER", シングルの場合 "SINGLE_USER"
        sb.AppendFormat("IF (SELECT user_access_desc FROM sys.databases WHERE name = '{0}') = 'SINGLE_USER'", If(databaseName, "").Replace("'", "''")).AppendLine()
        sb.AppendLine("BEGIN")
        ' Same quoting as above; an unknown name makes the subquery NULL, so the ALTER is skipped.
        sb.AppendFormat("  ALTER DATABASE [{0}] SET MULTI_USER", If(databaseName, "").Replace("]", "]]")).AppendLine()
        sb.AppendLine("END")

        Try
            ExecuteNonQuery(ConnectionFactory.MasterDatabaseName, sb.ToString())
        Catch ex As SqlException
            If ex.Number = SqlExceptionNumber.AlterDatabaseIsNotPermittedWhileRestoring Then
                ' "M5063: データベース状態を READ_ONLY にすることはできないため、データベース '{0}' のユーザー アクセスへの単一アクセスは変更されていません。"
            End If
            Throw
        End Try
    End Sub
End Class
