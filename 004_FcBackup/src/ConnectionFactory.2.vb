Option Strict On

Imports System.Data.SqlClient

''' <summary>
''' Each call must return a new connection, because the helpers in DaoBase dispose the one they
''' receive.
''' </summary>
Partial Friend Class ConnectionFactory
End Class
