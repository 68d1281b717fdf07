' Shared async SQL Server helpers for derived data-access classes. Each instance method opens its
' own connection from ConnectionFactory for the named database and runs one command string with no
' timeout. The connection, command and reader are disposed when the method exits. The reader
' overloads pass each row to a caller callback together with the open connection, and in one
' overload the transaction as well, so the callback can issue more commands. The Shared overload
' is for running those commands inside that transaction.
Option Explicit On
Option Infer Off
Option Strict On

Imports FcMireTra.My.Resources
Imports System.Data.SqlClient

Partial Friend MustInherit Class DaoBase
    Friend Const TableNameOfKAzuketeLog As String = "K_あずけてねっと_ログ"
    ''' <summary>
    ''' A CommandTimeout of zero makes SqlCommand wait indefinitely, so long-running statements are
    ''' never cut off by the client.
    ''' </summary>
    Private Const ExecuteTimeout As Integer = 0

    Protected Async Function ExecuteScalarAsync(databaseName As String, query As String) As Task(Of Object)
        Using con As SqlConnection = ConnectionFactory.Create(databaseName)
            Await con.OpenAsync.ConfigureAwait(False)

            Using cmd As New SqlCommand(query, con)
                cmd.CommandTimeout = ExecuteTimeout

                Return Await cmd.ExecuteScalarAsync.ConfigureAwait(False)
            End Using
        End Using
    End Function

    Protected Async Function ExecuteNonQueryAsync(databaseName As String, query As String) As Task(Of Integer)
        Using con As SqlConnection = ConnectionFactory.Create(databaseName)
            Await con.OpenAsync.ConfigureAwait(False)

            Using cmd As New SqlCommand(query, con)
                cmd.CommandTimeout = ExecuteTimeout

                Return Await cmd.ExecuteNonQueryAsync.ConfigureAwait(False)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Uses the caller's already open connection instead of opening its own, so it never disposes
    ''' it. The command is enlisted in tran because SqlClient rejects commands on a connection with
    ''' a pending local transaction that lack it.
    ''' </summary>
    Protected Shared Async Function ExecuteNonQueryAsync(con As SqlConnection, query As String, tran As SqlTransaction) As Task(Of Integer)
        Using cmd As New SqlCommand(query, con, tran)
            cmd.CommandTimeout = ExecuteTimeout

            Return Await cmd.ExecuteNonQueryAsync.ConfigureAwait(False)
        End Using
    End Function

    Protected Async Function ExecuteReaderAsync( _
        databaseName As String, query As String, _
        drReaded As Func(Of IDataRecord, SqlConnection, Task)) As Task

        Using con As SqlConnection = ConnectionFactory.Create(databaseName)
            Await con.OpenAsync.ConfigureAwait(False)

            Using cmd As New SqlCommand(query, con)
                cmd.CommandTimeout = ExecuteTimeout

                Using dr As SqlDataReader = Await cmd.ExecuteReaderAsync.ConfigureAwait(False)
                    Do While Await dr.ReadAsync.ConfigureAwait(False)
                        ' The callback is awaited before the next ReadAsync, so rows are handled
                        ' one at a time in reader order.
                        Await drReaded(dr, con)
                    Loop
                End Using
            End Using
        End Using
    End Function

    Protected Async Function ExecuteReaderAsync( _
        databaseName As String, query As String, _
        drReaded As Func(Of IDataRecord, SqlConnection, SqlTransaction, Task)) As Task

        Using con As SqlConnection = ConnectionFactory.Create(databaseName)
            Await con.OpenAsync.ConfigureAwait(False)

            Using tran As SqlTransaction = con.BeginTransaction
                Using cmd As New SqlCommand(query, con, tran)
                    cmd.CommandTimeout = ExecuteTimeout

                    Using dr As SqlDataReader = Await cmd.ExecuteReaderAsync.ConfigureAwait(False)
                        Do While Await dr.ReadAsync.ConfigureAwait(False)
                            Await drReaded(dr, con, tran)
                        Loop
                    End Using
                End Using

                ' Commit runs only after every row callback finishes. If a read or callback
                ' throws, Commit is skipped and disposing the transaction rolls it back.
                tran.Commit()
            End Using
        End Using
    End Function
End Class
