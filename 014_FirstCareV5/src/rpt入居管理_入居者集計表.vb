' Written from its caller in c入居管理_在所者集計表 (New(list of 入居者集計データ, 基準日, 印刷日付, 事業所名, 事業所番号)) and the fields of 入居者集計データ.

''' <summary>
''' The summary of residents on 基準日: per care level (要介護度印刷) the number of residents, men and women,
''' their average age and average days of stay, and a total line.
''' </summary>
Public Class rpt入居管理_入居者集計表
    Inherits rpt入居管理_表_基本

    Private Shared ReadOnly 列 As New List(Of KeyValuePair(Of String, Single)) From {
        New KeyValuePair(Of String, Single)("要介護度", 2.0!), New KeyValuePair(Of String, Single)("人数", 1.0!),
        New KeyValuePair(Of String, Single)("男性", 1.0!), New KeyValuePair(Of String, Single)("女性", 1.0!),
        New KeyValuePair(Of String, Single)("平均年齢", 1.2!), New KeyValuePair(Of String, Single)("平均入居日数", 1.4!)}

    Public Sub New(ByVal list As List(Of 入居者集計データ), ByVal 基準日 As Date, ByVal 印刷日付 As Date, ByVal 事業所名 As String, ByVal 事業所番号 As String)
        Dim t As New DataTable
        For Each c In 列
            t.Columns.Add(c.Key, GetType(String))
        Next
        Dim addRow = Sub(name As String, rows As IEnumerable(Of 入居者集計データ))
                         Dim n As Integer = rows.Count
                         t.Rows.Add(name, CStr(n),
                                    CStr(rows.Count(Function(r) "男" = Microsoft.VisualBasic.Left(If(r.性別, ""), 1))),
                                    CStr(rows.Count(Function(r) "女" = Microsoft.VisualBasic.Left(If(r.性別, ""), 1))),
                                    If(n = 0, "", rows.Average(Function(r) r.年齢).ToString("0.0")),
                                    If(n = 0, "", rows.Average(Function(r) r.入居日数).ToString("0.0")))
                     End Sub
        For Each g In list.GroupBy(Function(r) If(r.要介護度印刷, "")).OrderBy(Function(g1) g1.Key)
            addRow(If("" = g.Key, "（なし）", g.Key), g)
        Next
        addRow("合計", list)
        Build("在所者集計表", 基準日, 印刷日付, 事業所名, 事業所番号, 列, t)
    End Sub
End Class
