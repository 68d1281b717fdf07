Imports System.Data.SqlClient

''' <summary>
''' 003's DAOs stand on 004's DaoBase (the ConnectionFactory property, SqlString, SqlDateTime) and its ConnectionFactory.
''' </summary>
Partial Friend MustInherit Class DaoBase
    Inherits FcBackup.DaoBase

    Protected Sub New(factory As FcBackup.ConnectionFactory)
        MyBase.New(factory)
    End Sub

    ''' <summary>The value written into レコード作成情報/レコード更新情報.</summary>
    Friend Shared Function GetTimestamp() As String
        Return DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
    End Function

    ''' <summary>The value written into 更新ユーザー情報: this computer and user.</summary>
    Friend Shared Function GetUserName() As String
        Return Environment.MachineName & "\" & Environment.UserName
    End Function

    ''' <summary>Runs one statement whose values come as parameters (@p0, @p1, ...).</summary>
    Protected Function ExecuteNonQueryWith(databaseName As String, query As String, ParamArray values As Object()) As Integer
        Using con As SqlConnection = ConnectionFactory.Create(databaseName)
            con.Open()
            Using cmd As New SqlCommand(query, con)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(values(i), DBNull.Value))
                Next
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function
End Class

''' <summary>The SQL Server of this program: 004's ConnectionFactory under this part's name.</summary>
Friend Class ConnectionFactory
    Inherits FcBackup.ConnectionFactory

    Public Sub New(server As String, instanceName As String)
        MyBase.New(server, instanceName)
    End Sub
End Class
