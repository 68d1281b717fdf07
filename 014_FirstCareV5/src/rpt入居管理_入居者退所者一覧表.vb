' Written from its callers in c入居管理_在所者集計表 (New(list of 入居者集計データ or of 退所者一覧データ, 基準日, 印刷日付, 事業所名, 事業所番号)) and the fields of those two row classes.

''' <summary>
''' The list of residents on 基準日 (入居者集計データ) or of residents who moved out (退所者一覧データ): one line
''' per stay with number, name, sex, birth date, stay dates, insurer and insured numbers, care level and
''' certification period.
''' </summary>
Public Class rpt入居管理_入居者退所者一覧表
    Inherits rpt入居管理_表_基本

    Private Shared ReadOnly 列 As New List(Of KeyValuePair(Of String, Single)) From {
        New KeyValuePair(Of String, Single)("No", 0.4!), New KeyValuePair(Of String, Single)("氏名", 1.5!),
        New KeyValuePair(Of String, Single)("性別", 0.4!), New KeyValuePair(Of String, Single)("生年月日", 1.1!),
        New KeyValuePair(Of String, Single)("入居日", 1.1!), New KeyValuePair(Of String, Single)("退居日", 1.1!),
        New KeyValuePair(Of String, Single)("保険者番号", 0.8!), New KeyValuePair(Of String, Single)("被保険者番号", 1.0!),
        New KeyValuePair(Of String, Single)("要介護度", 0.8!), New KeyValuePair(Of String, Single)("認定有効期間", 2.2!)}

    Private Shared Function NewTable() As DataTable
        Dim t As New DataTable
        For Each c In 列
            t.Columns.Add(c.Key, GetType(String))
        Next
        Return t
    End Function

    Public Sub New(ByVal list As List(Of 入居者集計データ), ByVal 基準日 As Date, ByVal 印刷日付 As Date, ByVal 事業所名 As String, ByVal 事業所番号 As String)
        Dim t As DataTable = NewTable()
        For Each d In list
            t.Rows.Add(CStr(d.連番), d.氏名, d.性別, 日付(d.生年月日), If(d.入居日印刷, 日付(d.入居日)), 日付(d.退居日),
                       d.保険者番号, d.被保険者番号, d.要介護度印刷, 日付(d.認定の有効期間_開始) & "～" & 日付(d.認定の有効期間_終了))
        Next
        Build("入居者一覧表", 基準日, 印刷日付, 事業所名, 事業所番号, 列, t)
    End Sub

    Public Sub New(ByVal list As List(Of 退所者一覧データ), ByVal 基準日 As Date, ByVal 印刷日付 As Date, ByVal 事業所名 As String, ByVal 事業所番号 As String)
        Dim t As DataTable = NewTable()
        For Each d In list
            t.Rows.Add(CStr(d.連番), d.氏名, d.性別, 日付(d.生年月日), If(d.入居日印刷, 日付(d.入居日)), If(d.退居日印刷, 日付(d.退居日)),
                       d.退居時_保険者番号, d.退居時_被保険者番号, d.退居時_要介護度印刷, 日付(d.退居時_認定の有効期間_開始) & "～" & 日付(d.退居時_認定の有効期間_終了))
        Next
        Build("退所者一覧表", 基準日, 印刷日付, 事業所名, 事業所番号, 列, t)
    End Sub
End Class
