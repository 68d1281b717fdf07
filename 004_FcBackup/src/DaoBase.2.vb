' Async helpers for derived data-access classes that run SQL against SQL Server. Overloads taking
' a database name create and open their own connection through ConnectionFactory and dispose it
' when the call ends. Overloads taking a connection and transaction run inside ones the caller
' owns, which must already be open. Every command here except the table check sets no time limit.
' SelectAsync hands each row, along with its open connection, to a callback.
Imports System.Text
Imports System.Data.SqlClient

Partial Friend MustInherit Class DaoBase

    Protected Overloads Async Function ExecSqlAsync(ByVal database As String, ByVal sql As String) As Task(Of Integer)
        Using c = ConnectionFactory.Create(database)
            Await c.OpenAsync().ConfigureAwait(False)
            Using cmd As New SqlCommand(sql, c)
                ' A timeout of 0 makes the command wait indefinitely, so long statements are never
                ' cut off.
                cmd.CommandTimeout = 0
                Return Await cmd.ExecuteNonQueryAsync().ConfigureAwait(False)
            End Using
        End Using
    End Function

    ''' <summary>SQL文を実行します</summary>
    Protected Overloads Async Function ExecSqlAsync(ByVal connection As SqlConnection, ByVal sql As String, ByVal transaction As SqlTransaction) As Task(Of Integer)

        ' The connection is neither opened nor disposed here, and the transaction must belong to
        ' it.
        Using cmd As New SqlCommand(sql, connection, transaction)
            cmd.CommandTimeout = 0
            Return Await cmd.ExecuteNonQueryAsync().ConfigureAwait(False)
        End Using

    End Function

    Protected Overloads Async Function ExecSqlScalarAsync(ByVal database As String, ByVal sql As String) As Task(Of Object)

        Using c = ConnectionFactory.Create(database)
            Await c.OpenAsync().ConfigureAwait(False)
            Using cmd As New SqlCommand(sql, c)
                cmd.CommandTimeout = 0
                ' This yields the first column of the first row: Nothing when there are no rows,
                ' and DBNull when that value is NULL.
                Return Await cmd.ExecuteScalarAsync().ConfigureAwait(False)
            End Using
        End Using

    End Function

    Protected Async Function SelectAsync(database As String, sql As String, action As Func(Of IDataRecord, SqlConnection, Task)) As Task

        Using c = ConnectionFactory.Create(database)
            Await c.OpenAsync().ConfigureAwait(False)
            Using cmd As New SqlCommand(sql, c)
                cmd.CommandTimeout = 0

                Using r = Await cmd.ExecuteReaderAsync().ConfigureAwait(False)
                    While Await r.ReadAsync().ConfigureAwait(False)
                        ' The reader stays open while the callback runs, so any command it runs on
                        ' c needs multiple active result sets enabled.
                        Await action(r, c)
                    End While
                End Using
            End Using
        End Using

    End Function

    Protected Async Function TableExistsAsync(connection As SqlConnection, tableName As String, transaction As SqlTransaction) As Task(Of Boolean)

        Dim sql As New StringBuilder

        sql.AppendLine("IF (EXISTS (")
        sql.AppendLine("  SELECT *")
        sql.AppendLine("  FROM INFORMATION_SCHEMA.TABLES ")
        sql.AppendLine("  WHERE TABLE_SCHEMA = 'dbo' ")
        ' Only the dbo schema is searched, and the name is bound as a parameter rather than
        ' concatenated.
        sql.AppendLine("  AND   TABLE_NAME = @tableName)")
        sql.AppendLine(")")
        sql.AppendLine("BEGIN")
        sql.AppendLine("  SELECT CAST(1 AS bit)")
        sql.AppendLine("END")
        sql.AppendLine("ELSE")
        sql.AppendLine("BEGIN")
        sql.AppendLine("  SELECT CAST(0 AS bit)")
        sql.AppendLine("END;")

        Using cmd As New SqlCommand(sql.ToString, connection, transaction)
            ' A Nothing name becomes NULL, which matches no row, so the result is False.
            cmd.Parameters.AddWithValue("@tableName", If(CObj(tableName), DBNull.Value))
            Return CBool(Await cmd.ExecuteScalarAsync().ConfigureAwait(False))
        End Using
    End Function

End Class
