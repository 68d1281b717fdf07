Imports FCLib

''' <summary>
''' The tables of the month's day-by-day list of paid services: one detail row per day (date,
''' resident count, number of entries, amount, then the amount of each listed service under its
''' 課金コード), a one-row total table, and the CSV table (単価／個数／金額 per service).
''' </summary>
Public Class cデータ_月別日付毎一覧_グリッド表示用

    Public ReadOnly CstClmName_月日 As String = "月日"
    Public ReadOnly CstClmName_利用者数 As String = "利用者数"
    Public ReadOnly CstClmName_居住者_住宅版 As String = "居住者数"
    Public ReadOnly CstClmName_件数 As String = "件数"
    Public ReadOnly CstClmName_金額 As String = "金額"
    ''' <summary>1-based position of the last fixed column (金額) of the detail grid.</summary>
    Public ReadOnly CstColStart As Integer = 4

    Private mサービスリスト As List(Of cデータ_登録_有料サービスBase)
    ''' <summary>The count column: residents in the housing edition, users otherwise (as the screen names it).</summary>
    Private ReadOnly m人数列 As String = If(fc.Isサービス提供モード, CstClmName_利用者数, CstClmName_居住者_住宅版)
    Private mMeisai As New DataTable
    ''' <summary>Each row's entries, kept for the CSV.</summary>
    Private m行データ As New List(Of KeyValuePair(Of Date, List(Of cデータ_居住利用)))

    Public Sub New(ByVal iサービスリスト As List(Of cデータ_登録_有料サービスBase))
        mサービスリスト = If(iサービスリスト, New List(Of cデータ_登録_有料サービスBase))
        With mMeisai.Columns
            .Add(CstClmName_月日, GetType(Date))
            .Add(m人数列, GetType(Integer))
            .Add(CstClmName_件数, GetType(Integer))
            .Add(CstClmName_金額, GetType(Integer))
            For Each s As cデータ_登録_有料サービスBase In mサービスリスト
                If Not .Contains(s.課金コード) Then .Add(s.課金コード, GetType(Integer))
            Next
        End With
    End Sub

    ''' <summary>One day's row: its entries are counted and their amounts summed per service.</summary>
    Public Sub Set行データ(ByVal i日付 As Date, ByVal i利用者数 As Integer, ByVal iList As List(Of cデータ_居住利用))
        Dim r As DataRow = mMeisai.NewRow
        r(CstClmName_月日) = i日付
        r(m人数列) = i利用者数
        r(CstClmName_件数) = iList.Count
        r(CstClmName_金額) = cデータ_居住利用.Calc合計金額(iList)
        For Each s As cデータ_登録_有料サービスBase In mサービスリスト
            Dim sum As Integer = 0
            For Each d As cデータ_居住利用 In iList
                If d.課金コード = s.課金コード Then sum += d._金額
            Next
            r(s.課金コード) = sum
        Next
        mMeisai.Rows.Add(r)
        m行データ.Add(New KeyValuePair(Of Date, List(Of cデータ_居住利用))(i日付, iList))
    End Sub

    Public Function GetMeisaiTable() As DataTable
        Return mMeisai
    End Function

    ''' <summary>The totals of the detail rows in one row (月日 reads 合計); the total grid has no 件数.</summary>
    Public Function GetGoukeiTable() As DataTable
        Dim t As New DataTable
        t.Columns.Add(CstClmName_月日, GetType(String))
        For Each c As DataColumn In mMeisai.Columns
            If c.ColumnName <> CstClmName_月日 AndAlso c.ColumnName <> CstClmName_件数 Then t.Columns.Add(c.ColumnName, GetType(Integer))
        Next
        Dim r As DataRow = t.NewRow
        r(CstClmName_月日) = "合計"
        For Each c As DataColumn In t.Columns
            If c.ColumnName = CstClmName_月日 Then Continue For
            Dim sum As Integer = 0
            For Each m As DataRow In mMeisai.Rows
                sum += CInt(m(c.ColumnName))
            Next
            r(c.ColumnName) = sum
        Next
        t.Rows.Add(r)
        Return t
    End Function

    ''' <summary>
    ''' The CSV rows: 月日, 利用者数, 件数, 金額, then 単価／個数／金額 of each service (from 2019-10
    ''' only the services with a tax category). "税抜" takes the prices without tax.
    ''' </summary>
    Public Function GetCsvSet(ByVal iサービスリスト As List(Of cデータ_登録_有料サービスBase), ByVal i税区分名称 As String) As DataTable
        Dim is税抜 As Boolean = "税抜" = i税区分名称
        Dim t As New DataTable
        t.Columns.Add(CstClmName_月日, GetType(String))
        t.Columns.Add(CstClmName_利用者数, GetType(Integer))
        t.Columns.Add(CstClmName_件数, GetType(Integer))
        t.Columns.Add(CstClmName_金額, GetType(Integer))
        If m行データ.Count = 0 Then Return t

        Dim is201910 As Boolean = fc.d日付関係.西暦YM_Int(m行データ(0).Key) >= 201910
        Dim services As New List(Of cデータ_登録_有料サービスBase)
        For Each s As cデータ_登録_有料サービスBase In iサービスリスト
            If is201910 AndAlso Not TypeOf s Is cデータ_登録_有料サービス_201910 Then Continue For
            services.Add(s)
            t.Columns.Add(s.課金コード & "／単価", GetType(Integer))
            t.Columns.Add(s.課金コード & "／個数", GetType(Integer))
            t.Columns.Add(s.課金コード & "／金額", GetType(Integer))
        Next

        For i As Integer = 0 To m行データ.Count - 1
            Dim list As List(Of cデータ_居住利用) = m行データ(i).Value
            Dim r As DataRow = t.NewRow
            r(CstClmName_月日) = fc.d日付関係.西暦YMD(m行データ(i).Key)
            r(CstClmName_利用者数) = mMeisai.Rows(i)(m人数列)
            r(CstClmName_件数) = list.Count
            Dim total As Integer = 0
            For Each s As cデータ_登録_有料サービスBase In services
                Dim 単価 As Integer = 0, 個数 As Integer = 0, 金額 As Integer = 0
                For Each d As cデータ_居住利用 In list
                    If d.課金コード <> s.課金コード Then Continue For
                    単価 = If(is税抜, d.本体単価, d.単価)
                    個数 += d.個数
                    金額 += If(is税抜, d._金額_本体, d._金額)
                Next
                r(s.課金コード & "／単価") = 単価
                r(s.課金コード & "／個数") = 個数
                r(s.課金コード & "／金額") = 金額
                total += 金額
            Next
            r(CstClmName_金額) = total
            t.Rows.Add(r)
        Next
        Return t
    End Function

End Class
