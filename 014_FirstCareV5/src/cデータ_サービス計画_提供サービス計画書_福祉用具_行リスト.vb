Imports FCLib

''' <summary>
''' The rows of one section of a welfare equipment rental plan (福祉用具貸与計画書), held in screen
''' order. They are loaded by the plan's key (FK_親キー), written and deleted with the plan, and
''' laid out for printing several to a table row. Every row class has the fields
''' FK_福祉用具貸与計画書, 表示SEQ番号, FK_利用者 and 利用者_氏名 and the properties _現在行 (its row on
''' screen, from 1) and _is削除; they are reached by name.
''' </summary>
Public MustInherit Class cデータ_サービス計画_提供サービス計画書_福祉用具_行リスト(Of T As {cデータ_基本, New})

    Public FK_親キー As Integer
    Public FK_利用者 As String = ""
    Public 利用者_氏名 As String = ""
    Private mList As New Generic.List(Of T)

    Public Property List As Generic.List(Of T)
        Get
            Return mList
        End Get
        Set(value As Generic.List(Of T))
            mList = value
        End Set
    End Property

    Protected ReadOnly Property TBL名 As String
        Get
            Return (New T).SQL_TblName
        End Get
    End Property

    Protected Shared Function Get値(ByVal item As T, ByVal name As String) As Object
        Dim fi = GetType(T).GetField(name)
        If fi IsNot Nothing Then Return fi.GetValue(item)
        Return GetType(T).GetProperty(name).GetValue(item, Nothing)
    End Function
    Protected Shared Sub Set値(ByVal item As T, ByVal name As String, ByVal value As Object)
        Dim fi = GetType(T).GetField(name)
        If fi IsNot Nothing Then
            fi.SetValue(item, value)
        Else
            GetType(T).GetProperty(name).SetValue(item, value, Nothing)
        End If
    End Sub

    Public Sub Clear()
        mList.Clear()
        FK_親キー = 0
    End Sub

    ''' <summary>Reads the plan's rows in 表示SEQ番号 order; _現在行 numbers them from 1.</summary>
    Public Function LoadDataByFK_親キー(ByVal iFK_親キー As Integer) As Boolean
        FK_親キー = iFK_親キー
        mList = New Generic.List(Of T)(cデータ_基本.MakeList(Of T)(TBL名, String.Format("[FK_福祉用具貸与計画書] = {0}", iFK_親キー), "[表示SEQ番号]"))
        For i As Integer = 0 To mList.Count - 1
            Set値(mList(i), "_現在行", i + 1)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Writes every row under the plan's key, 表示SEQ番号 taken from its screen row. Rows flagged
    ''' _is削除 are deleted (or, for a new plan, skipped). With isNew (a new plan) every row is added.
    ''' </summary>
    Public Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        For Each item In mList
            Dim is削除 = CBool(Get値(item, "_is削除"))
            If isNew AndAlso is削除 Then Continue For
            Set値(item, "FK_福祉用具貸与計画書", FK_親キー)
            Set値(item, "FK_利用者", FK_利用者)
            Set値(item, "利用者_氏名", 利用者_氏名)
            Set値(item, "表示SEQ番号", CInt(Get値(item, "_現在行")))
            Dim isNew行 As Boolean = isNew OrElse "" = item.更新キー
            If isNew行 AndAlso Not is削除 Then item.SaveData_Lock直後(adoObj, True)
            If Not item.SaveData_Ado(adoObj, isNew行) Then Return False
        Next
        Return True
    End Function

    ''' <summary>Deletes (logically) every row of the plan iFK_親キー.</summary>
    Public Function DeleteData_Ado(ByVal adoObj As cAdo, ByVal iFK_親キー As Integer) As Boolean
        Dim now As Date = fc.d日付関係.当日(False)
        adoObj.ExecCmd(String.Format("Update [{0}] Set [レコード削除情報] = @now, [レコード更新情報] = @now Where [FK_福祉用具貸与計画書] = @fk And [レコード削除情報] Is Null", TBL名),
                       True, False, False,
                       New SqlClient.SqlParameter() {New SqlClient.SqlParameter("@now", now), New SqlClient.SqlParameter("@fk", iFK_親キー)})
        Return True
    End Function

    ''' <summary>
    ''' The rows not deleted, in screen order, iPerRow to a table row: the columns are each name of
    ''' iColumns followed by 1..iPerRow, filled from iValues (one value per name).
    ''' </summary>
    Protected Function Make印刷データテーブル(ByVal iPerRow As Integer, ByVal iColumns As String(), ByVal iValues As Func(Of T, String())) As DataTable
        Dim table As New DataTable
        For n As Integer = 1 To iPerRow
            For Each c In iColumns
                table.Columns.Add(c & n, GetType(String))
            Next
        Next
        Dim rows = mList.Where(Function(x) Not CBool(Get値(x, "_is削除"))).OrderBy(Function(x) CInt(Get値(x, "_現在行"))).ToList()
        Dim row As DataRow = Nothing
        For i As Integer = 0 To rows.Count - 1
            If i Mod iPerRow = 0 Then
                row = table.NewRow
                table.Rows.Add(row)
            End If
            Dim values = iValues(rows(i))
            For c As Integer = 0 To iColumns.Length - 1
                row(iColumns(c) & (i Mod iPerRow + 1)) = values(c)
            Next
        Next
        Return table
    End Function

    ''' <summary>"■" when the stored choice is iChoice, "□" for another choice, "" when nothing was chosen.</summary>
    Protected Shared Function Checkbox(ByVal i値 As String, ByVal iChoice As String) As String
        If String.IsNullOrEmpty(i値) Then Return ""
        Return If(i値 = iChoice, "■", "□")
    End Function
End Class
