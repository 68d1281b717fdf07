''' <summary>
''' Data access for the initial-value table M_初期値情報, built on DaoBase. GetTable loads the whole
''' table and GetRow returns its first row, throwing when the table is empty. UpdateTable writes a
''' changed DataTable back through DaoBase's temporary primary key on 更新キー.
''' </summary>
Friend Class MInitialDao
    Inherits DaoBase

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(factory As ConnectionFactory)
        MyBase.New(factory)
    End Sub

    ''' <summary>
    ''' 初期値情報テーブルのデータを返します
    ''' </summary>
    Public Overloads Function GetTable(databaseName As String) As DataTable
        Dim sql As String = "SELECT * FROM [M_初期値情報]"
        Return Me.GetTable(databaseName, sql)
    End Function

    ''' <summary>
    ''' 初期値情報テーブルの内容を返します
    ''' </summary>
    Public Overridable Function GetRow(databaseName As String) As DataRow
        Dim table As DataTable = Me.GetTable(databaseName)
        Return table.AsEnumerable().First()
    End Function

    ''' <summary>
    ''' M_初期値情報を更新します
    ''' </summary>
    Public Overridable Overloads Sub UpdateTable(databaseName As String, table As DataTable)
        Me.UpdateTable(databaseName, table, "M_初期値情報")
    End Sub

End Class
