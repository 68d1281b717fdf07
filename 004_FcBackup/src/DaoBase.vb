' Gives data access classes common helpers that create a SqlConnection from ConnectionFactory by
' database name, run SQL text and dispose the connection afterwards. The helpers fill DataTables
' and run commands, scalars and readers, synchronously or asynchronously. Overloads that take an
' open connection and transaction let several statements join one transaction, as UpdateTable
' does. Shared Sql* functions turn values into SQL literal text for callers that build statements
' as strings.
Option Strict On

Imports System.Data.SqlClient
Imports System.Threading.Tasks

Friend MustInherit Class DaoBase
    ''' <summary> コネクションファクトリ </summary>
    Friend Overridable Property ConnectionFactory As ConnectionFactory

    ''' <summary>
    ''' Passes Nothing as the factory, so ConnectionFactory has to be set afterwards.
    ''' </summary>
    Protected Sub New()
        Me.New(Nothing)
    End Sub

    Protected Sub New(factory As ConnectionFactory)
        Me.ConnectionFactory = factory
    End Sub

    ''' <summary>
    ''' トランザクション開始
    ''' </summary>
    Public Overridable Function BeginTransaction(databaseName As String) As SqlTransaction
        ' The opened connection is not disposed here. The caller owns it through the returned
        ' transaction's Connection property, and UpdateTable disposes both.
        Dim connection = Me.ConnectionFactory.Create(databaseName)
        connection.Open()
        Return connection.BeginTransaction()
    End Function

    ''' <summary>
    ''' 指定された SQL を実行し、結果テーブルを返します
    ''' </summary>
    Protected Overridable Function GetTable(databaseName As String, sql As String) As DataTable
        Dim table As New DataTable()
        ' There is no explicit Open, because SqlDataAdapter.Fill opens a closed connection itself
        ' and closes it again.
        Using connection As SqlConnection = Me.ConnectionFactory.Create(databaseName)
            Using adapter As New SqlDataAdapter(sql, connection)
                adapter.Fill(table)
            End Using
        End Using
        Return table
    End Function

    ''' <summary>
    ''' 指定された SQL を実行します
    ''' </summary>
    Protected Overridable Function ExecuteNonQuery(databaseName As String, sql As String) As Integer
        Using connection As SqlConnection = Me.ConnectionFactory.Create(databaseName), command = New SqlCommand(sql, connection)
            connection.Open()
            ' Zero means no timeout, so long statements are waited on indefinitely. Every helper
            ' in this class uses the same setting.
            command.CommandTimeout = 0
            Return command.ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>
    ''' 指定された SQL を非同期に実行します
    ''' </summary>
    Protected Overridable Async Function ExecuteNonQueryAsync(databaseName As String, sql As String) As Task(Of Integer)
        Using connection As SqlConnection = Me.ConnectionFactory.Create(databaseName), command = New SqlCommand(sql, connection)
            connection.Open()
            command.CommandTimeout = 0
            Return Await command.ExecuteNonQueryAsync()
        End Using
    End Function

    ''' <summary>
    ''' 指定された SQL を非同期に実行します
    ''' </summary>
    ''' <param name="sql">SQL</param>
    ''' <param name="openConnection">接続中のコネクション</param>
    ''' <param name="transaction">トランザクション</param>
    Protected Overridable Async Function ExecuteNonQueryAsync(sql As String, openConnection As SqlConnection, transaction As SqlTransaction) As Task(Of Integer)
        ' The caller owns the connection and transaction and only the command is disposed. The
        ' connection therefore stays open for further statements in the same transaction.
        Using command = New SqlCommand(sql, openConnection, transaction)
            command.CommandTimeout = 0
            Return Await command.ExecuteNonQueryAsync()
        End Using
    End Function

    ''' <summary>
    ''' 指定された SQL を実行し、最初の行の最初の列の内容を返します
    ''' </summary>
    Protected Overridable Function ExecuteScalar(databaseName As String, sql As String) As Object
        Using connection As SqlConnection = Me.ConnectionFactory.Create(databaseName), command = New SqlCommand(sql, connection)
            connection.Open()
            command.CommandTimeout = 0
            Return command.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' 指定された SQL を非同期に実行し、最初の行の最初の列の内容を返します
    ''' </summary>
    Protected Overridable Async Function ExecuteScalarAsync(databaseName As String, sql As String) As Task(Of Object)
        Using connection As SqlConnection = Me.ConnectionFactory.Create(databaseName), command = New SqlCommand(sql, connection)
            connection.Open()
            command.CommandTimeout = 0
            Return Await command.ExecuteScalarAsync()
        End Using
    End Function

    ''' <summary>
    ''' 指定された SQL を実行し、各行に対して関数を呼びます
    ''' </summary>
    Protected Overridable Function ExecuteReaderWith(Of T) _
        (databaseName As String, sql As String, func As Func(Of IDataReader, SqlConnection, T)) As T
        ' The reader is handed over before any Read, so func decides how many rows to consume. The
        ' reader and connection are disposed as soon as func returns, so func must not keep them.
        Using connection As SqlConnection = ConnectionFactory.Create(databaseName), command = New SqlCommand(sql, connection)
            connection.Open()
            command.CommandTimeout = 0
            Using reader = command.ExecuteReader()
                Return func.Invoke(reader, connection)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' 指定された SQL を実行し、各行に対して非同期関数を呼びます
    ''' </summary>
    Protected Overridable Async Function ExecuteReaderWithEachAsync _
        (databaseName As String, query As String, asyncFunc As Func(Of IDataRecord, SqlConnection, Task)) As Task
        Using connection As SqlConnection = ConnectionFactory.Create(databaseName), command = New SqlCommand(query, connection)
            connection.Open()
            command.CommandTimeout = 0
            Using reader = command.ExecuteReader()
                ' Each row's async function is awaited before the next Read, so rows are handled
                ' one at a time on the same open connection.
                While reader.Read()
                    Await asyncFunc.Invoke(reader, connection)
                End While
            End Using
        End Using
    End Function

    ''' <summary>
    ''' 遅延ロードを解除してテーブルを更新します
    ''' </summary>
    Protected Overridable Sub UpdateTable(databaseName As String, table As DataTable, tableName As String)
        ' The order is: add a temporary clustered primary key on 更新キー, push the DataTable's
        ' changes, drop the key, then commit. SqlCommandBuilder needs a key column in the SELECT
        ' schema to generate UPDATE and DELETE statements.
        Dim transaction = BeginTransaction(databaseName)
        ' The connection from BeginTransaction is disposed here. If any step throws, the
        ' transaction is disposed without Commit and is rolled back, which also removes the
        ' temporary key.
        Using connection = transaction.Connection
            Using transaction
                Dim create As Task
                Dim alter As Task

                create = Me.ExecuteNonQueryAsync(String.Format("ALTER TABLE [{0}] ADD CONSTRAINT [PK_{0}_Temp] PRIMARY KEY CLUSTERED ([更新キー])", tableName), connection, transaction)
                ' Wait blocks until the constraint exists, so the following SELECT already sees
                ' the key.
                create.Wait()

                Using command = New SqlCommand(String.Format("SELECT * FROM [{0}]", tableName), connection, transaction)
                    Using adapter = New SqlDataAdapter(command)
                        ' The builder attaches itself to the adapter and supplies the insert,
                        ' update and delete commands that Update runs. The variable is not read
                        ' again.
                        Dim builder = New SqlCommandBuilder(adapter)
                        adapter.Update(table)
                    End Using
                End Using

                alter = Me.ExecuteNonQueryAsync(String.Format("ALTER TABLE [{0}] DROP CONSTRAINT [PK_{0}_Temp]", tableName), connection, transaction)
                alter.Wait()

                ' Commit happens only after the constraint is dropped, so a successful run leaves
                ' the table without the temporary key.
                transaction.Commit()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' 指定されたテーブルが存在するなら true を返します
    ''' </summary>
    Protected Async Function TableExistsAsync(connection As SqlConnection, transaction As SqlTransaction, tableName As String) As Task(Of Boolean)
        Dim sql As New System.Text.StringBuilder()
        sql.AppendLine("SELECT OBJECT_ID(@tableName)")
        Using command = New SqlCommand(sql.ToString(), connection, transaction)
            command.CommandTimeout = 0
            command.Parameters.Add("@tableName", SqlDbType.VarChar, -1).Value = tableName
            Dim value = Await command.ExecuteScalarAsync()

            ' OBJECT_ID yields NULL for an unknown name, which arrives as DBNull. Any other value
            ' means the object exists.
            Return Not TypeOf value Is DBNull
        End Using
    End Function

    ''' <summary>
    ''' 整数値を表す SQL の文字列表現を返します
    ''' </summary>
    Protected Shared Function SqlInt(record As IDataRecord, ordinal As Integer) As String
        ' For example, 42 gives the unquoted text 42 and a NULL column gives the keyword NULL, so
        ' the result can be spliced straight into SQL.
        If record.IsDBNull(ordinal) Then
            Return "NULL"
        Else
            Return record.GetInt32(ordinal).ToString()
        End If
    End Function

    ''' <summary>
    ''' 文字列値を表す SQL の文字列表現を返します
    ''' </summary>
    Protected Shared Function SqlString(value As String) As String
        Return SqlString(value, False)
    End Function

    ''' <summary>
    ''' 文字列値を表す SQL の文字列表現を返します
    ''' </summary>
    ''' <param name="isUnicode">ユニコード文字列なら true, そうでないなら false</param>
    Protected Shared Function SqlString(value As String, isUnicode As Boolean) As String
        If value Is Nothing Then
            Return "NULL"
        Else
            ' Single quotes are doubled: O'Brien becomes 'O''Brien', or N'O''Brien' when isUnicode
            ' is true.
            Dim escaped As String = value.Replace("'", "''")
            Return String.Format("{0}'{1}'", If(isUnicode, "N", ""), escaped)
        End If
    End Function

    ''' <summary>
    ''' 文字列値を表す SQL の文字列表現を返します
    ''' </summary>
    ''' <param name="ordinal">序数</param>
    Protected Shared Function SqlString(record As IDataRecord, ordinal As Integer) As String
        ' The value is read with GetString, so the column must hold a string type. NULL maps to
        ' Nothing and so to the literal NULL.
        Dim value As String = If(record.IsDBNull(ordinal), Nothing, record.GetString(ordinal))
        Return SqlString(value)
    End Function

    ''' <summary>
    ''' 日付時刻値を表す SQL の文字列表現を返します
    ''' </summary>
    Protected Shared Function SqlDateTime(value As Date?) As String
        If Not value.HasValue Then
            Return "NULL"
        Else
            ' Produces a quoted non-Unicode literal with a 24-hour clock and no fractional
            ' seconds.
            Return SqlString(value.Value.ToString("yyyy-MM-dd HH:mm:ss"))
        End If
    End Function

End Class
