Imports FCLib

''' <summary>
''' The tables of the month's per-resident list of paid services: one row per resident (name,
''' room in the housing edition, the month's total, rent, then the amount of each service under its
''' 課金コード), the total row, and the CSV table (単価／日数 or 個数／金額 per service). The
''' helper columns (予防 flag, 氏名カナ, 居室連番) are left for the screen to remove.
''' </summary>
Public Class cデータ_月別利用者毎一覧_グリッド表示用

    Public ReadOnly ConstClmName_利用者_提供版 As String = "利用者名"
    Public ReadOnly ConstClmName_居住者_住宅版 As String = "居住者名"
    Public ReadOnly ConstClmName_居室情報_住宅版 As String = "居室情報"
    Public ReadOnly ConstClmName_当月請求合計 As String = "当月請求合計"
    Public ReadOnly ConstClmName_家賃_住宅版 As String = "家賃"
    Public ReadOnly ConstClmName_YoboOrJigyo As String = "予防Or事業"
    Private Const ClmName_氏名カナ As String = "氏名カナ"
    Private Const ClmName_居室連番 As String = "居室連番"

    Private ReadOnly mIs提供版 As Boolean = fc.Isサービス提供モード
    Private mサービスリスト As List(Of cデータ_登録_有料サービスBase)
    Private m非表示 As List(Of cデータ_登録_有料サービスBase)
    Private mRows As New List(Of cデータ_月別利用者毎一覧.取得データリスト)

    Public Sub New(ByVal iサービスリスト As List(Of cデータ_登録_有料サービスBase), ByVal i非表示 As List(Of cデータ_登録_有料サービスBase))
        mサービスリスト = If(iサービスリスト, New List(Of cデータ_登録_有料サービスBase))
        m非表示 = If(i非表示, New List(Of cデータ_登録_有料サービスBase))
    End Sub

    ''' <summary>1-based count of the fixed columns: the name (and room in the housing edition) and the total.</summary>
    Public ReadOnly Property col_start As Integer
        Get
            Return If(mIs提供版, 2, 3)
        End Get
    End Property

    Private ReadOnly Property 氏名列 As String
        Get
            Return If(mIs提供版, ConstClmName_利用者_提供版, ConstClmName_居住者_住宅版)
        End Get
    End Property

    Private ReadOnly Property Is家賃を使う As Boolean
        Get
            Return Not mIs提供版 AndAlso mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う
        End Get
    End Property

    Public Sub Set行データ(ByVal iList As cデータ_月別利用者毎一覧.取得データリスト)
        mRows.Add(iList)
    End Sub

    Private Function 金額(ByVal r As cデータ_月別利用者毎一覧.取得データリスト, ByVal i課金コード As String, ByVal is実績のみ As Boolean, ByVal is税抜 As Boolean) As Integer
        Dim sum As Integer = 0
        For Each k As cデータ_月別利用者毎一覧.個別データ In r.個別リスト
            If is実績のみ AndAlso Not k.Is実績あり Then Continue For
            If k.Data.課金コード = i課金コード Then sum += If(is税抜, k.Data._金額_本体, k.Data._金額)
        Next
        Return sum
    End Function

    ''' <summary>The columns common to the display and CSV tables, before the service columns.</summary>
    Private Function new表(ByVal t As DataTable) As DataTable
        t.Columns.Add(氏名列, GetType(String))
        If Not mIs提供版 Then t.Columns.Add(ConstClmName_居室情報_住宅版, GetType(String))
        t.Columns.Add(ConstClmName_当月請求合計, GetType(Integer))
        If Not mIs提供版 Then t.Columns.Add(ConstClmName_家賃_住宅版, GetType(Integer))
        Return t
    End Function

    Private Sub add補助列(ByVal t As DataTable)
        t.Columns.Add(ConstClmName_YoboOrJigyo, GetType(Boolean))
        t.Columns.Add(ClmName_氏名カナ, GetType(String))
        If Not mIs提供版 Then t.Columns.Add(ClmName_居室連番, GetType(Integer))
    End Sub

    Private Sub set共通(ByVal row As DataRow, ByVal r As cデータ_月別利用者毎一覧.取得データリスト, ByVal 合計 As Integer)
        row(氏名列) = r.名前
        If Not mIs提供版 Then
            row(ConstClmName_居室情報_住宅版) = r.居室情報
            row(ConstClmName_家賃_住宅版) = r.居住利用_家賃
            If Is家賃を使う Then 合計 += r.居住利用_家賃
        End If
        row(ConstClmName_当月請求合計) = 合計
        row(ConstClmName_YoboOrJigyo) = r.Is予防Or事業
        row(ClmName_氏名カナ) = r.氏名カナ
        If Not mIs提供版 Then row(ClmName_居室連番) = r.表示用連番
    End Sub

    ''' <summary>One row per resident in the order they were set.</summary>
    Public Function GetDispData() As DataTable
        Dim t As DataTable = new表(New DataTable)
        For Each s As cデータ_登録_有料サービスBase In mサービスリスト
            If Not t.Columns.Contains(s.課金コード) Then t.Columns.Add(s.課金コード, GetType(Integer))
        Next
        add補助列(t)
        For Each r As cデータ_月別利用者毎一覧.取得データリスト In mRows
            Dim row As DataRow = t.NewRow
            Dim 合計 As Integer = 0
            For Each s As cデータ_登録_有料サービスBase In mサービスリスト
                Dim v As Integer = 金額(r, s.課金コード, False, False)
                row(s.課金コード) = v
                ' Hidden services are not part of the shown total.
                If Not m非表示.Contains(s) Then 合計 += v
            Next
            set共通(row, r, 合計)
            t.Rows.Add(row)
        Next
        Return t
    End Function

    Public Function GetDispData_名前順() As DataTable
        Return sorted(GetDispData(), ClmName_氏名カナ)
    End Function

    Public Function GetDispData_居室順() As DataTable
        Return sorted(GetDispData(), ClmName_居室連番)
    End Function

    Private Function sorted(ByVal t As DataTable, ByVal col As String) As DataTable
        If Not t.Columns.Contains(col) Then Return t
        Dim v As New DataView(t)
        v.Sort = col
        Return v.ToTable
    End Function

    ''' <summary>The total row of every resident's amounts.</summary>
    Public Function GetSumTable() As DataTable
        Return sum表(False)
    End Function

    ''' <summary>The total row of the amounts with results (実績) only.</summary>
    Public Function GetSumTable_絞込あり() As DataTable
        Return sum表(True)
    End Function

    Private Function sum表(ByVal is実績のみ As Boolean) As DataTable
        Dim t As DataTable = new表(New DataTable)
        For Each s As cデータ_登録_有料サービスBase In mサービスリスト
            If Not t.Columns.Contains(s.課金コード) Then t.Columns.Add(s.課金コード, GetType(Integer))
        Next
        add補助列(t)
        Dim row As DataRow = t.NewRow
        Dim total As Integer = 0
        Dim 家賃 As Integer = 0
        For Each s As cデータ_登録_有料サービスBase In mサービスリスト
            Dim v As Integer = 0
            For Each r As cデータ_月別利用者毎一覧.取得データリスト In mRows
                v += 金額(r, s.課金コード, is実績のみ, False)
            Next
            row(s.課金コード) = v
            If Not m非表示.Contains(s) Then total += v
        Next
        For Each r As cデータ_月別利用者毎一覧.取得データリスト In mRows
            家賃 += r.居住利用_家賃
        Next
        row(氏名列) = "合計（" & mRows.Count & "名）"
        If Not mIs提供版 Then
            row(ConstClmName_居室情報_住宅版) = ""
            row(ConstClmName_家賃_住宅版) = 家賃
            If Is家賃を使う Then total += 家賃
            row(ClmName_居室連番) = 0
        End If
        row(ConstClmName_当月請求合計) = total
        row(ConstClmName_YoboOrJigyo) = False
        row(ClmName_氏名カナ) = ""
        t.Rows.Add(row)
        Return t
    End Function

    ''' <summary>
    ''' The CSV rows: the fixed columns, then 単価, 日数 (monthly charges) or 個数, and 金額 of each
    ''' service (the 2019-10 registry's services when the list holds them; hidden services are left
    ''' out in the service-provision edition, as the header does). "税抜" takes prices without tax.
    ''' </summary>
    Public Function GetCsvData(ByVal title As String) As DataTable
        Dim is税抜 As Boolean = "税抜" = title
        Dim t As DataTable = new表(New DataTable)
        Dim has201910 As Boolean = mサービスリスト.Exists(Function(s) TypeOf s Is cデータ_登録_有料サービス_201910)
        Dim services As New List(Of cデータ_登録_有料サービスBase)
        For Each s As cデータ_登録_有料サービスBase In mサービスリスト
            If mIs提供版 AndAlso m非表示.Contains(s) Then Continue For
            If has201910 AndAlso Not TypeOf s Is cデータ_登録_有料サービス_201910 Then Continue For
            services.Add(s)
            t.Columns.Add(s.課金コード & "／単価", GetType(Integer))
            t.Columns.Add(s.課金コード & "／個数", GetType(Integer))
            t.Columns.Add(s.課金コード & "／金額", GetType(Integer))
        Next
        add補助列(t)
        For Each r As cデータ_月別利用者毎一覧.取得データリスト In mRows
            Dim row As DataRow = t.NewRow
            Dim 合計 As Integer = 0
            For Each s As cデータ_登録_有料サービスBase In services
                Dim 単価 As Integer = 0, 数 As Integer = 0, 額 As Integer = 0
                For Each k As cデータ_月別利用者毎一覧.個別データ In r.個別リスト
                    If k.Data.課金コード <> s.課金コード Then Continue For
                    単価 = If(is税抜, k.Data.本体単価, k.Data.単価)
                    数 += If(s._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位, k.Data.居住日数, k.Data.個数)
                    額 += If(is税抜, k.Data._金額_本体, k.Data._金額)
                Next
                row(s.課金コード & "／単価") = 単価
                row(s.課金コード & "／個数") = 数
                row(s.課金コード & "／金額") = 額
                合計 += 額
            Next
            set共通(row, r, 合計)
            t.Rows.Add(row)
        Next
        Return t
    End Function

    Public Function GetCsvData_名前順(ByVal title As String) As DataTable
        Return sorted(GetCsvData(title), ClmName_氏名カナ)
    End Function

    Public Function GetCsvData_居室順(ByVal title As String) As DataTable
        Return sorted(GetCsvData(title), ClmName_居室連番)
    End Function

End Class
