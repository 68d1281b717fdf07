' Runs the database side of backup and restore against SQL Server. It lists user tables, truncates
' them, copies table data out to and back in from .bcp files with the bcp utility, and runs full
' BACKUP DATABASE and RESTORE DATABASE. Several methods build a command line for a server-side
' backup executable and run it through xp_cmdshell inside a T-SQL batch, so xp_cmdshell must
' already be on, which EnableXpCmdShellAsync arranges, and the executable path can come from
' GetServerDirectoryAsync. Names and literals spliced into SQL go through EscapeIdentifier and
' EscapeLiteral, and xp_cmdshell arguments go through QuoteArgument.
Imports System.Text.RegularExpressions
Imports FCLib

Partial Friend Class BackupRestoreDao
    Inherits DaoBase

    ''' <summary>
    ''' ユーザーテーブルの一覧を取得する
    ''' </summary>
    ''' <returns></returns>
    Friend Async Function GetUserTableNamesAsync(catalog As String) As Task(Of String())
        Dim tableNames = New List(Of String)

        'ユーザーテーブル取得用のコマンドオブジェクトを取得
        Using connection = ConnectionFactory.Create(catalog)
            Await connection.OpenAsync().ConfigureAwait(False)
            Dim sql = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.Tables WHERE TABLE_TYPE = 'BASE TABLE' AND TABLE_CATALOG=@catalog ORDER BY TABLE_NAME"
            Using command = New SqlClient.SqlCommand(sql, connection)
                ' The parameter is bound to connection.Database rather than the catalog argument,
                ' so the filter matches the database the connection actually opened.
                command.Parameters.AddWithValue("@catalog", connection.Database)
                Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                    While reader.Read
                        ' Names are upper-cased, so a table stored as "Orders" is returned as
                        ' "ORDERS", and the check below matches sysdiagrams in any casing.
                        Dim tableName = reader.GetString(0).ToUpper()
                        ' sysdiagrams is left out, so callers that loop over this list never
                        ' truncate or bulk-copy it.
                        If tableName = "SYSDIAGRAMS" Then
                            Continue While
                        End If
                        tableNames.Add(tableName)
                    End While
                End Using
            End Using
        End Using

        Return tableNames.ToArray
    End Function

    ''' <summary>
    ''' 全てのレコードを削除する
    ''' </summary>
    ''' <param name="tableName"></param>
    ''' <returns></returns>
    Friend Async Function ExecuteTruncateAsync(tableName As String, connection As SqlClient.SqlConnection, transaction As SqlClient.SqlTransaction) As Task
        ' Closing brackets are doubled so that a name such as a]b becomes [a]]b] and cannot end
        ' the bracketed identifier early.
        Dim sql = String.Format("TRUNCATE TABLE [{0}]", EscapeIdentifier(tableName))
        Await Me.ExecuteNonQueryAsync(sql, connection, transaction).ConfigureAwait(False)
    End Function

    ''' <summary>
    ''' Runs the server executable with -backup through xp_cmdshell. It returns the console lines
    ''' only when the exit code is non-zero; on success the batch selects no rows and the result is
    ''' an empty string.
    ''' </summary>
    Friend Async Function GetBackupCmdCodeAsync(catalog As String, backupFilePath As String, serverBackupExePath As String, password As String) As Task(Of String)
        Dim backupCmd = String.Format("call {0} -backup {1} {2} {3} {4}",
                                      QuoteArgument(serverBackupExePath), QuoteArgument(ConnectionFactory.InstanceName),
                                      QuoteArgument(catalog), QuoteArgument(backupFilePath), QuoteArgument(password))

        Dim sql = New Text.StringBuilder
        sql.AppendLine("DECLARE @exitcode int;")
        sql.AppendLine()
        ' Each console line from xp_cmdshell becomes one row here. Blank lines arrive as NULL and
        ' are filtered out when the rows are selected.
        sql.AppendLine("CREATE TABLE #temp_error (output nvarchar(255) NULL);")
        sql.AppendLine()
        sql.AppendLine("INSERT #temp_error")
        ' The whole command line is passed to xp_cmdshell as a single string, and @exitcode
        ' receives the process exit code.
        sql.AppendFormat("EXEC @exitcode = master..xp_cmdshell {0};", SqlString(backupCmd)).AppendLine()
        sql.AppendLine()
        sql.AppendLine("IF @exitcode <> 0")
        sql.AppendLine("  SELECT * FROM #temp_error")
        sql.AppendLine("  WHERE Output IS NOT NULL;")
        sql.AppendLine()
        sql.AppendLine("DROP TABLE #temp_error;")

        Dim messages = New List(Of String)
        Using connection = ConnectionFactory.Create(catalog)
            connection.Open()
            Using command = New SqlClient.SqlCommand(sql.ToString, connection)
                ' A timeout of 0 means no limit, since the backup runs as long as the database
                ' needs.
                command.CommandTimeout = 0
                Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                    While reader.Read
                        messages.Add(reader.GetString(0))
                    End While
                End Using
            End Using
        End Using

        ' With no error rows, an empty list joins to an empty string.
        Return String.Join(vbNewLine, messages)
    End Function

    Friend Async Function BackupToTempDirAsync(catalog As String, tableNames() As String) As Task(Of String)
        ' The random folder name is only built here; BulkOutAsync creates the directory.
        Dim destinationDirPath = IO.Path.Combine(IO.Path.GetTempPath, IO.Path.GetRandomFileName)
        Await Me.BulkOutAsync(catalog, tableNames, destinationDirPath).ConfigureAwait(False)
        Return destinationDirPath
    End Function

    Friend Async Function BulkOutAsync(catalog As String, tableNames() As String, destFolderPath As String) As Task
        If Not IO.Directory.Exists(destFolderPath) Then
            IO.Directory.CreateDirectory(destFolderPath)
        End If

        For Each tableName In tableNames
            ' Each table goes to its own file named after the table with ".bcp" added, in
            ' character format (-c), with the sa login. BulkInAsync reads the same file names, so
            ' a folder written here can be passed to it.
            Dim cmd = String.Format("[{0}]..[{1}] out ""{2}"" -c -S{3} -Usa -P{4}",
                                    catalog, tableName, IO.Path.Combine(destFolderPath, tableName & ".bcp"),
                                    ConnectionFactory.ServerInstance, FCLibAccess.DB_PASSWORD)
            Dim result = Await ProcessService.ExecuteAsync("bcp", cmd).ConfigureAwait(False)
            If result.ExitCode <> 0 Then
                Dim message = New Text.StringBuilder
                ' Stderr is preferred, and stdout is used when stderr is blank.
                message.AppendLine(If(String.IsNullOrWhiteSpace(result.ErrorData), result.OutputData, result.ErrorData).TrimEnd())
                ' The command is repeated with the password shown as ****, so the exception text
                ' does not carry it.
                message.AppendLine(String.Concat("bcp ", String.Format("[{0}]..[{1}] out ""{2}"" -c -S{3} -Usa -P****", catalog, tableName, IO.Path.Combine(destFolderPath, tableName & ".bcp"), ConnectionFactory.ServerInstance)))
                ' The first failing table stops the loop, and files already written stay in the
                ' folder.
                Throw New Exception(message.ToString)
            End If
        Next
    End Function

    Friend Async Function BulkInAsync(catalog As String, tableNames() As String, srcFolderPath As String, deleteWhenFinished As Boolean) As Task
        For Each tableName In tableNames
            ' Each table is emptied before its load, so the import replaces rows instead of
            ' appending them. If bcp then fails, that table is left empty and the later tables are
            ' not touched.
            Await Me.ExecuteNonQueryAsync(catalog, String.Format("TRUNCATE TABLE [{0}];", EscapeIdentifier(tableName))).ConfigureAwait(False)
            Dim cmd = String.Format("[{0}]..[{1}] in ""{2}"" -c -S{3} -Usa -P{4}",
                                    catalog, tableName, IO.Path.Combine(srcFolderPath, tableName & ".bcp"),
                                    ConnectionFactory.ServerInstance, FCLibAccess.DB_PASSWORD)
            Dim result = Await ProcessService.ExecuteAsync("bcp", cmd).ConfigureAwait(False)
            If result.ExitCode <> 0 Then
                Dim message = New Text.StringBuilder
                message.AppendLine(If(String.IsNullOrWhiteSpace(result.ErrorData), result.OutputData, result.ErrorData).TrimEnd())
                message.AppendLine(String.Concat("bcp ", String.Format("[{0}]..[{1}] in ""{2}"" -c -S{3} -Usa -P****", catalog, tableName, IO.Path.Combine(srcFolderPath, tableName & ".bcp"), ConnectionFactory.ServerInstance)))
                Throw New Exception(message.ToString)
            End If
        Next
        ' The source folder is removed only after every table has loaded; after an exception it
        ' remains.
        If deleteWhenFinished Then
            IO.Directory.Delete(srcFolderPath, True)
        End If
    End Function

    ''' <summary>
    ''' Runs the executable with -totable, passing instance, file, password and table in that order.
    ''' It returns True only when the exit code is 0.
    ''' </summary>
    Friend Async Function ExecuteToTableAsync(serverBackupExePath As String, filePath As String, tableName As String, password As String) As Task(Of Boolean)
        Dim cmd = String.Format("call {0} -totable {1} {2} {3} {4}",
                                QuoteArgument(serverBackupExePath), QuoteArgument(ConnectionFactory.InstanceName),
                                QuoteArgument(filePath), QuoteArgument(password), QuoteArgument(tableName))

        Dim sql = New Text.StringBuilder
        sql.AppendLine("DECLARE @exitcode int;")
        sql.AppendLine("")
        ' NO_OUTPUT discards the console text, so the only thing returned is the exit code from
        ' the SELECT.
        sql.AppendFormat("EXEC @exitcode = master..xp_cmdshell {0}, NO_OUTPUT;", SqlString(cmd)).AppendLine()
        sql.AppendLine("SELECT @exitcode;")

        ' DirectCast needs the boxed value to be an Integer, which matches the int @exitcode.
        Dim exitcode = DirectCast(Await ExecuteScalarAsync(ConnectionFactory.MasterDatabaseName, sql.ToString).ConfigureAwait(False), Integer)
        Return exitcode = 0
    End Function

    Friend Async Function CreateGlobalTempTableAsync(connection As SqlClient.SqlConnection, tableName As String) As Task
        Dim sql = New Text.StringBuilder
        sql.AppendLine("CREATE TABLE")
        ' The ## prefix makes this a global temporary table, so a session on another connection,
        ' such as the master-database insert in InsertFileIntoGlobalTempTableAsync, can fill it.
        ' It is dropped once the creating connection closes, so the caller must keep that
        ' connection open.
        sql.AppendFormat("  [##{0}]", EscapeIdentifier(tableName)).AppendLine()
        sql.AppendLine("(")
        sql.AppendFormat("  {0} varbinary(max)", BulkColumnName).AppendLine()
        sql.AppendLine(");")
        Await Me.ExecuteNonQueryAsync(sql.ToString, connection, Nothing).ConfigureAwait(False)
    End Function

    Friend Async Function InsertFileIntoGlobalTempTableAsync(tableName As String, filePath As String) As Task
        Dim sql = New Text.StringBuilder
        sql.AppendLine("INSERT INTO")
        sql.AppendFormat("  [##{0}]", EscapeIdentifier(tableName)).AppendLine()
        sql.AppendLine("SELECT")
        ' OPENROWSET BULK with SINGLE_BLOB returns the whole file as one row with a column named
        ' BulkColumn. The alias gives it the column name used when the table was created.
        sql.AppendFormat("  BulkColumn AS {0}", BulkColumnName).AppendLine()
        sql.AppendLine("FROM")
        ' The file is read by the SQL Server service, so filePath must be reachable from the
        ' server, not just from the client.
        sql.AppendFormat("  OPENROWSET(BULK N'{0}', SINGLE_BLOB) FileRowSet;", EscapeLiteral(filePath)).AppendLine()
        ' The INSERT returns no value; the scalar result is discarded.
        Await Me.ExecuteScalarAsync(ConnectionFactory.MasterDatabaseName, sql.ToString).ConfigureAwait(False)
    End Function

    ''' <summary>
    ''' Returns False when xp_cmdshell is already on and True only when this call switched it on, so
    ''' the caller can tell whether the server configuration changed.
    ''' </summary>
    Friend Async Function EnableXpCmdShellAsync() As Task(Of Boolean)
        ' ISNULL prefers the configured value and falls back to the value in use.
        Dim sql = "SELECT CAST(ISNULL(value, value_in_use) AS int) AS config_value FROM sys.configurations WHERE name = N'xp_cmdshell'"
        Dim configValue = Await Me.ExecuteScalarAsync(ConnectionFactory.MasterDatabaseName, sql).ConfigureAwait(False)
        If CInt(configValue) > 0 Then
            Return False
        End If

        Dim configSql = New Text.StringBuilder
        ' xp_cmdshell is an advanced option, so advanced options are shown first, and each
        ' sp_configure is applied by its own RECONFIGURE.
        configSql.AppendLine("EXEC sp_configure 'show advanced options', 1;")
        configSql.AppendLine("RECONFIGURE;")
        configSql.AppendLine("")
        configSql.AppendLine("EXEC sp_configure 'xp_cmdshell', 1;")
        configSql.AppendLine("RECONFIGURE;")
        Await Me.ExecuteNonQueryAsync(ConnectionFactory.MasterDatabaseName, configSql.ToString).ConfigureAwait(False)
        Return True
    End Function

    ''' <summary>
    ''' Returns the database's reserved space in KB as reported by sp_spaceused, or 0 when that text
    ''' cannot be parsed.
    ''' </summary>
    Friend Async Function GetDatabaseSizeAsync(catalog As String) As Task(Of Decimal)
        Dim reserved As String
        Using connection = ConnectionFactory.Create(catalog)
            connection.Open()
            Using command = New SqlClient.SqlCommand("sp_spaceused", connection)
                command.CommandType = CommandType.StoredProcedure
                command.Parameters.AddWithValue("@updateusage", "TRUE")
                command.CommandTimeout = 20
                Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                    ' sp_spaceused returns two result sets; the reserved column is in the second,
                    ' so the first set is skipped.
                    Await reader.NextResultAsync().ConfigureAwait(False)
                    Await reader.ReadAsync().ConfigureAwait(False)
                    reserved = reader.GetString(reader.GetOrdinal("reserved"))
                End Using
            End Using
        End Using

        Dim size As Decimal
        ' The unit is stripped before parsing, so "123456 KB" becomes 123456. Parsing uses the
        ' current culture.
        If Decimal.TryParse(Regex.Replace(reserved, "\sKB", "", RegexOptions.IgnoreCase), size) Then
            Return size
        End If
        Return 0D
    End Function

    ''' <summary>
    ''' Runs the executable with -getbackupdir. It returns the first non-null console line with
    ''' trailing spaces trimmed, or Nothing when the exit code is non-zero or there is no output.
    ''' </summary>
    Friend Async Function GetBackupDirAsync(serverBackupExePath As String) As Task(Of String)
        Dim cmd = String.Format("call {0} -getbackupdir", QuoteArgument(serverBackupExePath))

        Dim sql = New Text.StringBuilder
        sql.AppendLine("DECLARE @exitcode int;")
        sql.AppendLine()
        sql.AppendLine("CREATE TABLE #temp_console (output nvarchar(255) NULL);")
        sql.AppendLine()
        sql.AppendLine("INSERT #temp_console")
        sql.AppendFormat("EXEC @exitcode = master..xp_cmdshell {0};", SqlString(cmd)).AppendLine()
        sql.AppendLine()
        ' Unlike the backup batch, rows are selected here only on success, because the output is
        ' the result rather than an error.
        sql.AppendLine("IF @exitcode = 0")
        sql.AppendLine("  SELECT * FROM #temp_console")
        sql.AppendLine("  WHERE Output IS NOT NULL;")
        sql.AppendLine()
        sql.AppendLine("DROP TABLE #temp_console;")

        Using connection = ConnectionFactory.Create(ConnectionFactory.MasterDatabaseName)
            connection.Open()
            Using command = New SqlClient.SqlCommand(sql.ToString, connection)
                command.CommandTimeout = 0
                Using reader = Await command.ExecuteReaderAsync().ConfigureAwait(False)
                    If reader.Read Then
                        Return reader.GetString(0).TrimEnd()
                    End If
                End Using
            End Using
        End Using

        Return Nothing
    End Function

    ''' <summary>
    ''' Collects candidate paths for a server-side copy of the running executable and returns the
    ''' first that ServerFileExistsAsync accepts. When none is found, it logs all candidates and
    ''' returns Nothing.
    ''' </summary>
    Friend Async Function GetServerDirectoryAsync(fcAssembly As Reflection.Assembly) As Task(Of String)
        'C に配置された FcBackup.exe から実行された場合
        Dim message = New Text.StringBuilder
        ' The message collects every step and candidate, but it is written out only when no path
        ' is found.
        message.AppendLine("サーバーに配置された FcBackup.exe が見つかりませんでした。")
        Dim clientBackupExePath = Reflection.Assembly.GetExecutingAssembly.Location
        message.AppendFormat("clientBackupExePath：{0}", clientBackupExePath).AppendLine()
        Dim fcMajorVersion As Integer = fcAssembly.GetName().Version.Major
        message.AppendFormat("fcMajorVersion：{0}", fcMajorVersion).AppendLine()

        'サーバーに配置された FcBackup.exe を検索するためのパスリストを生成する
        Dim clientDirectories = {"C"}
        ' The case-insensitive set drops candidates that differ only in letter case.
        Dim possiblePaths = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) 'IgnoreCase
        Dim clientRoot = IO.Path.GetPathRoot(clientBackupExePath)
        ' The running executable's own path is checked as a candidate too.
        possiblePaths.Add(clientBackupExePath) 'A に配置された FcBackup.exe から実行された場合のために一応
        For Each clientDir In clientDirectories
            ' The source drive root is removed and the drive letter from the list is put in its
            ' place. For example, D:\App\X.exe with drive "C" gives C:\App\X.exe.
            Dim restPath = clientBackupExePath.Substring(clientRoot.Length)
            possiblePaths.Add(String.Format("{0}:\{1}", clientDir, restPath))
        Next
        Dim serverBackupExeName = IO.Path.GetFileName(clientBackupExePath)
        For Each clientDir In clientDirectories
            ' The folder pattern includes the major version of the given assembly; for version 5
            ' it ends in Ver5*.
            Dim serverDirPattern = String.Format("{0}:\FirstCareVer{1}*", clientDir, fcMajorVersion)
            Dim serverDirNames = Await Me.GetServerDirectoryNamesAsync(serverDirPattern).ConfigureAwait(False)
            ' Only folder names that IsServerDirectoryName accepts add a candidate, which is the
            ' executable file name inside that folder on the same drive.
            For Each serverDirName In serverDirNames.Where(AddressOf IsServerDirectoryName)
                possiblePaths.Add(String.Format("{0}:\{1}", clientDir, IO.Path.Combine(serverDirName, serverBackupExeName)))
            Next
        Next

        '存在するパスを検索する
        For Each possiblePath In possiblePaths
            message.AppendFormat("候補：{0}", possiblePath).AppendLine()
            ' Candidates are checked in set order, and the first one that exists is returned.
            If Await Me.ServerFileExistsAsync(possiblePath).ConfigureAwait(False) Then
                Return possiblePath
            End If
        Next

        '存在するパスが見つからなかった場合はエラーログを出力する
        Me.LoggerHelper.WriteError(message.ToString, Nothing)
        ' The same text is written to both logs before the method gives up.
        FCLib.PropLog.WriteTextLog(message.ToString)
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs "dir &lt;path&gt; /b" on the server through xp_cmdshell. It returns True when dir exits
    ''' with 0, which means the SQL Server service can reach the given path.
    ''' </summary>
    Friend Async Function CanStopRemoteSqlServerAsync(remoteServer As String) As Task(Of Boolean)
        Dim cmd = String.Format("dir {0} /b", QuoteArgument(remoteServer))

        Dim sql = New Text.StringBuilder
        sql.AppendLine("DECLARE @exitcode int;")
        sql.AppendLine("")
        sql.AppendFormat("EXEC @exitcode = master..xp_cmdshell {0}, NO_OUTPUT;", SqlString(cmd)).AppendLine()
        sql.AppendLine("SELECT @exitcode;")

        Dim exitcode = DirectCast(Await ExecuteScalarAsync(ConnectionFactory.MasterDatabaseName, sql.ToString).ConfigureAwait(False), Integer)
        Return exitcode = 0
    End Function

    ''' <summary>
    ''' 指定されたデータベース名でバックアップコマンドを実行する
    ''' </summary>
    ''' <param name="catalog"></param>
    ''' <param name="backupFilePath"></param>
    ''' <returns></returns>
    Friend Async Function ExecuteBackupAsync(catalog As String, backupFilePath As String) As Task
        Dim sql = New Text.StringBuilder

        sql.AppendLine("BACKUP DATABASE")
        sql.AppendFormat("[{0}]", EscapeIdentifier(catalog)).AppendLine()
        sql.AppendFormat("TO DISK = {0}", SqlString(backupFilePath, True)).AppendLine()
        ' INIT overwrites the backup sets already in the file, SKIP skips expiration and name
        ' checks, and NOFORMAT keeps the existing media header. The file therefore holds one
        ' backup set, which the restore reads as FILE = 1.
        sql.AppendLine("WITH")
        sql.AppendLine("INIT,")
        sql.AppendLine("SKIP,")
        sql.AppendLine("NOFORMAT")

        Await Me.ExecuteNonQueryAsync(catalog, sql.ToString).ConfigureAwait(False)
    End Function

    ''' <summary>
    ''' バックアップファイルをリストアする
    ''' </summary>
    ''' <param name="catalog">リストアするデータベース名</param>
    ''' <param name="backupFilePath">バックアップ元のファイルパス</param>
    Friend Async Function ExecuteRestoreCatalog(catalog As String, backupFilePath As String, newPath As String, safeMode As Boolean) As Task
        ' The paths from GetDataFilePathsAsync become the MOVE targets below, so the restored
        ' files land at those locations rather than the ones stored in the backup.
        Dim files = Await GetDataFilePathsAsync(catalog).ConfigureAwait(False)
        Dim sql = New Text.StringBuilder
        ' The database's backup history in msdb is deleted before the restore.
        sql.AppendFormat("EXEC msdb.dbo.sp_delete_database_backuphistory @database_name = N'{0}';", EscapeLiteral(catalog)).AppendLine()
        sql.AppendLine()
        ' SINGLE_USER WITH ROLLBACK IMMEDIATE disconnects other sessions so RESTORE gets exclusive
        ' use. RecoverToMultiUserIfNeeded undoes this on success and on the failure paths that
        ' rethrow.
        sql.AppendFormat("ALTER DATABASE [{0}] SET  SINGLE_USER WITH ROLLBACK IMMEDIATE;", EscapeIdentifier(catalog)).AppendLine()
        sql.AppendLine()
        sql.AppendLine("RESTORE DATABASE")
        sql.AppendFormat("[{0}]", EscapeIdentifier(catalog)).AppendLine()
        sql.AppendFormat("FROM DISK = {0}", SqlString(backupFilePath, True)).AppendLine()
        sql.AppendLine("WITH")
        sql.AppendLine("  FILE = 1,")
        For Each file In files
            Dim extension As String = System.IO.Path.GetExtension(file)
            Dim name As String
            ' A file without an extension is mapped to the FILESTREAM logical name constant. Every
            ' other file has its logical name looked up in the backup by
            ' GetDataFileLogicalNameAsync.
            If String.IsNullOrEmpty(extension) Then
                '拡張子が無い⇒FILESTREAM_FILE_LOGICALNAMEのはず
                name = BinaryMigration.FilestreamFileLogicalName
            Else
                name = Await GetDataFileLogicalNameAsync(backupFilePath, file)
            End If
            ' Each MOVE ends in a comma, which is safe because the REPLACE option always follows.
            sql.AppendFormat("MOVE '{0}' TO '{1}',", EscapeLiteral(name), EscapeLiteral(file)).AppendLine()
        Next
        ' AppendFormat with an empty argument array appends the text unchanged.
        sql.AppendFormat("  REPLACE,", {}).AppendLine()
        sql.AppendFormat("  RECOVERY,", {}).AppendLine()
        ' The FILESTREAM directory name is set to the database name.
        sql.AppendFormat("  FILESTREAM ( DIRECTORY_NAME = N'{0}' );", EscapeLiteral(catalog)).AppendLine()
        Dim isConfigChanged = False
        Try
            Using connection = ConnectionFactory.Create(ConnectionFactory.MasterDatabaseName)
                Await connection.OpenAsync().ConfigureAwait(False)
                Using command = New Data.SqlClient.SqlCommand(cmdText:=sql.ToString, connection:=connection)
                    ' The batch runs on a master connection, because the target database is being
                    ' replaced.
                    command.CommandTimeout = 0 'FCレコード数がおおくなるとうまくリストアできなくなる問題への対応
                    command.ExecuteNonQuery()
                End Using
            End Using

            '復旧処理
            RecoverToMultiUserIfNeeded(catalog)
        Catch ex As Data.SqlClient.SqlException
            ' Error 5052 (the SINGLE_USER change refused) is only written to the console and not
            ' rethrown while the RESTORE after it in the batch did not fail too (error 3013).
            If ex.Number = SqlExceptionNumber.AlterDatabaseIsNotPermittedWhileRestoring AndAlso Not ex.Errors.Cast(Of Data.SqlClient.SqlError).Any(Function(e) e.Number = SqlExceptionNumber.RestoreTerminatedAbnormally) Then    '読み込み専用エラー
                System.Console.WriteLine(ex.ToString)
            ElseIf ex.Number = SqlExceptionNumber.CannotExpandFile Then    '排他エラー
                ' In safe mode, a CannotExpandFile error is printed, the code waits one second and
                ' then retries once with safeMode False. A second failure therefore takes the
                ' non-safe path, restores multi-user mode and rethrows.
                If safeMode Then    'セーフモードの場合
                    System.Console.WriteLine(ex.ToString)
                    System.Threading.Thread.Sleep(1000)
                    isConfigChanged = True
                Else    'セーフモードでない場合
                    ' Multi-user mode is restored before rethrowing, so the database is not left
                    ' in single-user mode.
                    RecoverToMultiUserIfNeeded(catalog)
                    Throw
                End If
            Else
                '復旧処理
                RecoverToMultiUserIfNeeded(catalog)
                Throw
            End If
        End Try

        If (isConfigChanged) Then
            ' The retry uses the same arguments with safeMode False, so at most one extra attempt
            ' is made.
            Await ExecuteRestoreCatalog(catalog, backupFilePath, newPath, False).ConfigureAwait(False)
        End If
    End Function

    Private Shared Function EscapeIdentifier(name As String) As String
        ' Nothing becomes an empty string, so the result is never Nothing.
        Return If(name, String.Empty).Replace("]", "]]")
    End Function

    Private Shared Function EscapeLiteral(value As String) As String
        ' Single quotes are doubled, so O'Brien becomes O''Brien inside an N'...' literal.
        Return If(value, String.Empty).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Wraps a value in double quotes for a command line and treats Nothing as empty. A value
    ''' containing a double quote, CR or LF throws ArgumentException rather than being escaped.
    ''' </summary>
    Private Shared Function QuoteArgument(value As String) As String
        Dim text = If(value, String.Empty)
        If text.IndexOf(""""c) >= 0 OrElse text.IndexOfAny({ControlChars.Cr, ControlChars.Lf}) >= 0 Then
            Throw New ArgumentException("Invalid character in command argument.", NameOf(value))
        End If
        ' Trailing backslashes are doubled so they do not escape the closing quote. For example,
        ' C:\Backup\ becomes "C:\Backup\\".
        Dim trailingBackslashes = text.Length - text.TrimEnd("\"c).Length
        Return """" & text & New String("\"c, trailingBackslashes) & """"
    End Function

End Class
