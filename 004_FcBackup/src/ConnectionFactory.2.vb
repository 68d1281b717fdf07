Option Strict On

Imports System.Data.SqlClient

''' <summary>
''' Each call must return a new connection, because the helpers in DaoBase dispose the one they
''' receive.
''' </summary>
Friend MustInherit Class ConnectionFactory
    ''' <summary>
    ''' 指定された名前のデータベースに対する接続コネクションを作成します
    ''' </summary>
    Public MustOverride Function Create(databaseName As String) As SqlConnection
End Class
