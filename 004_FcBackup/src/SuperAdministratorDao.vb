Imports System.Data.SqlClient

''' <summary>
''' sa の既定接続を作る。開くのは呼び出し側。
''' </summary>
Friend Class SuperAdministratorDao
    Public Shared Function CreateDefaultConnection(factory As ConnectionFactory, databaseName As String) As Task(Of SqlConnection)
        Return Task.FromResult(factory.Create(databaseName))
    End Function
End Class
