' Reads and updates the management table K_管理情報, which is treated as holding one row. It loads the
' table, writes it back, and stamps the backup version and time. It also tracks whether binary
' data has moved to FILESTREAM, using an optional varchar column.
' AddBinaryMigrationColumnIfNotExists creates that column and SetBinaryMigrationFlag fills it with
' a 済 prefix plus a timestamp. IsMigratedToFilestream reads it back, but only after checking that
' the database has a FILESTREAM file.
Imports System.Text

''' <summary>
''' 管理テーブル用データアクセスオブジェクト
''' </summary>
Friend Class KKanriDao
    Inherits DaoBase

    ''' <summary>データベースをファイルストリーム対応したことを表すカラムのカラム名</summary>
    Public Shared ReadOnly BinaryMigrationColumnName As String = "データ更新情報_バイナリ_FS移行"
    
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(factory As ConnectionFactory)
        MyBase.New(factory)
    End Sub

    ''' <summary>
    ''' 管理テーブルのデータを返します
    ''' </summary>
    Public Overloads Function GetTable(databaseName As String) As DataTable
        Dim sql As String = "SELECT * FROM [K_管理情報]"
        Return Me.GetTable(databaseName, sql)
    End Function

    ''' <summary>
    ''' 管理テーブルの内容を返します
    ''' </summary>
    Public Overridable Function GetRow(databaseName As String) As DataRow
        Dim table As DataTable = Me.GetTable(databaseName)
        ' First throws when the table has no rows. With several rows, only the first is returned.
        Return table.AsEnumerable().First()
    End Function

    ''' <summary>
    ''' K_管理情報を更新します
    ''' </summary>
    Public Overridable Overloads Sub UpdateTable(databaseName As String, table As DataTable)
        ' Delegates to DaoBase.UpdateTable, so K_管理情報 needs a 更新キー column for the temporary
        ' primary key.
        Me.UpdateTable(databaseName, table, "K_管理情報")
    End Sub

    ''' <summary>
    ''' バックアップ時点の FirstCare のバージョンを記録します
    ''' </summary>
    Public Overridable Sub UpdateBackupVersion(databaseName As String, appVersion As String)
        ' A Nothing version is written as an empty string literal instead of NULL. Quotes in the
        ' version are doubled by SqlString.
        Dim sql As String = String.Format("UPDATE [K_管理情報] SET [バックアップ時のバージョン] = {0}", SqlString(If(appVersion, String.Empty)))
        ExecuteNonQuery(databaseName, sql)
    End Sub

    ''' <summary>
    ''' [前回標準バックアップ日時] を更新し、その値を返します
    ''' </summary>
    Public Overridable Function UpdateBackupDateTime(databaseName As String) As Date
        ' The time is taken once on the server with GETDATE and written to every row. It is then
        ' selected back in the same batch, so the returned Date matches the stored value exactly.
        Dim sql = New StringBuilder()
        sql.AppendLine("DECLARE @CurrentDateTime datetime")
        sql.AppendLine("SET @CurrentDateTime = GETDATE()")
        sql.AppendLine("")
        sql.AppendLine("UPDATE [K_管理情報] SET [前回標準バックアップ日時] = @CurrentDateTime")
        sql.AppendLine("")
        sql.AppendLine("SELECT @CurrentDateTime")
        Return DirectCast(ExecuteScalar(databaseName, sql.ToString()), Date)
    End Function

    ''' <summary>
    ''' バイナリデータがファイルストリームに移行済なら true を返します
    ''' </summary>
    Public Overridable Function IsMigratedToFilestream(databaseName As String) As Boolean
        ' 未対応のデータベースなら移行されていないものとする
        If Not DatabaseSupportsFilestream(databaseName) Then
            Return False
        End If

        Return DoWithReader(databaseName,
            Function(reader, connection)
                ' Finds the column by name, ignoring case. If the column has not been added yet,
                ' the method answers False without reading any row.
                Dim indices = Enumerable.ToArray(
                    Enumerable.Where(Enumerable.Range(0, reader.FieldCount),
                        Function(i) reader.GetName(i).Equals(BinaryMigrationColumnName, StringComparison.OrdinalIgnoreCase)))
                If Not indices.Any() Then Return False

                ' Moves to the first row, and only that row is examined.
                reader.Read()
                Dim index = indices.First()

                If reader.IsDBNull(index) Then Return False

                Dim value As String = reader.GetString(index)
                ' Only the first character counts, so text written by SetBinaryMigrationFlag, such
                ' as 済 followed by a comma and a time, yields True.
                Return Mid(value, 1, 1) = "済"
            End Function)
    End Function


    ''' <summary>
    ''' データ更新情報_バイナリ_FS移行 カラムが存在しなければ追加します
    ''' </summary>
    Public Overridable Sub AddBinaryMigrationColumnIfNotExists(databaseName As String)
        Dim sql = New StringBuilder()
        sql.AppendLine("IF NOT EXISTS(SELECT * FROM INFORMATION_SCHEMA.COLUMNS")
        sql.AppendFormat("    WHERE TABLE_NAME = 'K_管理情報' AND COLUMN_NAME = '{0}')", BinaryMigrationColumnName).AppendLine()
        sql.AppendLine("BEGIN")
        sql.AppendLine("    ALTER TABLE [K_管理情報] ADD")
        sql.AppendFormat("        [{0}] varchar(50) NULL", BinaryMigrationColumnName).AppendLine()
        sql.AppendLine("END")

        Me.ExecuteNonQuery(databaseName, sql.ToString())
    End Sub

    ''' <summary>
    ''' データ更新情報_バイナリ_FS移行 カラムに、移行済みであることを表す値を設定します
    ''' </summary>
    Public Overridable Sub SetBinaryMigrationFlag(databaseName As String)
        Dim sql = New StringBuilder()
        sql.AppendLine("UPDATE")
        sql.AppendLine("  [K_管理情報]")
        sql.AppendLine("SET")
        ' The stored text is 済, a comma and the client's local time in yyyy-MM-dd HH:mm:ss form.
        ' The statement has no WHERE, so every row is updated.
        sql.AppendFormat("  [{0}] = '{1},{2:yyyy-MM-dd HH:mm:ss}'", BinaryMigrationColumnName, "済", DateTime.Now).AppendLine()

        Me.ExecuteNonQuery(databaseName, sql.ToString())
    End Sub


    ''' <summary>
    ''' データベースがファイルストリームに対応しているなら true を返します
    ''' </summary>
    Protected Function DatabaseSupportsFilestream(databaseName As String) As Boolean
        ' FILESTREAM グループがあればファイルストリーム対応しているとみなす
        Using connection = Me.ConnectionFactory.Create(databaseName)
            connection.Open()
            Using command = New System.Data.SqlClient.SqlCommand("SELECT COUNT(*) FROM sys.database_files WHERE type = 2", connection)
                ' In sys.database_files, type 2 marks FILESTREAM files. COUNT(*) returns an int,
                ' which comes back as Integer, so the DirectCast holds.
                Return DirectCast(command.ExecuteScalar(), Integer) > 0
            End Using
        End Using
    End Function

    ''' <summary>
    ''' K_管理情報テーブルのレコードへの読み込みに対して、T 型の値を作成する関数を作成します
    ''' </summary>
    Protected Overridable Function DoWithReader(Of T) _
            (databaseName As String,
             func As Func(Of IDataReader, System.Data.SqlClient.SqlConnection, T)) As T

        Dim sql = New StringBuilder()
        sql.AppendLine("SELECT")
        sql.AppendLine("  *")
        sql.AppendLine("FROM")
        sql.AppendLine("  [K_管理情報]")

        Return Me.ExecuteReaderWith(databaseName, sql.ToString(), func)
    End Function

End Class
