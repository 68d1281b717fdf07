' Shows, for a chosen month, one grid row per day with the number of people counted that day and
' the paid-service charges recorded for them, plus a totals grid and a header-only grid that
' scroll horizontally together. A month change sets the pre/post-201910 flag, rebuilds the full
' per-day, per-person cache with MakeDataAll, and then runs MakeSelectedData, which filters that
' cache by mode and selected service kind and refills the grids. The service-kind button reruns
' only MakeSelectedData on the cached m日別リスト. ClearGrid builds the columns from the filtered
' service list, and CtlData then sizes the grids. The CSV button exports the same display data
' through DispData.
Option Explicit On
Imports System.Windows.Forms
Imports FCLib
Public Class c利用管理_居住利用_月別日付毎_一覧
    Inherits c画面_基本_XXリストなし

    ''' <summary>
    ''' Holds fc.Isサービス提供モード, read once when the instance is created. True selects the branches that
    ''' skip the room and rent checks, use the user-count column name, and run the deeper
    ''' actual-results check in Check実績.
    ''' </summary>
    Dim mIs全エディション_ただし高齢者住宅版を除く As Boolean = fc.Isサービス提供モード

    Dim WithEvents クライアントForm As f利用管理_居住利用_月毎_一覧
    ''' <summary>
    ''' Every chargeable service of the month, on-demand ones first and then per-day ones, ignoring
    ''' mode and service kind. MakeDataAll collects records against these, and DispData is built
    ''' from them there.
    ''' </summary>
    Dim mカラム_有料サービス_リスト As New List(Of FirstCareV5.cデータ_登録_有料サービスBase)
    ''' <summary>
    ''' The subset actually shown after mode and service-kind filtering. It drives the grid columns,
    ''' which records count in MakeSelectedData, and the CSV header cells.
    ''' </summary>
    Dim mカラム_有料サービス_表示用 As New List(Of FirstCareV5.cデータ_登録_有料サービスBase)
    ''' <summary>
    ''' True for months before 201910. It selects which service master (cデータ_登録_有料サービス or the
    ''' _201910 one) is cached and listed, so it must be set before either service list is built.
    ''' </summary>
    Dim mIs旧保険外 As Boolean = False
    ''' <summary>
    ''' Detail grid height before CtlData adjusts it. CtlData resets all four sizes on every call
    ''' because its later changes are relative.
    ''' </summary>
    Const mHeightDet As Integer = 422 ' 364 + 53 + 5
    Const mWidthDet As Integer = 768 + 179
    Const mHeightSum As Integer = 54
    Const mWidthSum As Integer = 768 + 179
    ''' <summary>
    ''' Pixel amount CtlData subtracts from a grid size when a scroll bar takes up room.
    ''' </summary>
    Const ScrollLength = 17
    ''' <summary>
    ''' Display-table builder. It is created from a service list, so it is recreated whenever that
    ''' list changes. ClearGrid and CtlData also read its column-name constants.
    ''' </summary>
    Dim DispData As cデータ_月別日付毎一覧_グリッド表示用


    Dim m基準年月 As Date

    Dim m全利用者_居住利用リスト As List(Of c一覧表示_データクラス)

    ''' <summary>
    ''' Cache built by MakeDataAll: one 利用者一覧 per day of the month, each holding one 利用者別リスト per
    ''' qualifying person. MakeSelectedData reads it by day index, so it must be rebuilt on every
    ''' month change.
    ''' </summary>
    Dim m日別リスト As FirstCareV5.cデータ_月別日付毎一覧.日別リスト = New FirstCareV5.cデータ_月別日付毎一覧.日別リスト

    Public Overrides Function Getデータ_基本() As FirstCareV5.cデータ_基本
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
    ''' <summary>
    ''' Inside its own body, IsDataOK without parentheses names the function's return variable,
    ''' which is never assigned, so this returns False.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        Return IsDataOK
    End Function
    ''' <summary>
    ''' Creates the form and registers it with Run as loaded, then wires controls. No data is loaded
    ''' here; the first load comes from クライアントForm_Myプログラム開始.
    ''' </summary>
    Sub New()
        クライアントForm = New f利用管理_居住利用_月毎_一覧
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        initControls()

    End Sub
    Sub initControls()
        With クライアントForm
            .pnlSort.Visible = False
            .pnlSort.Enabled = False
            クライアントForm.MyGridDet.ShowCellToolTips = False
            クライアントForm.MyGridSum.ShowCellToolTips = False
            クライアントForm.MyGridHeader.ShowCellToolTips = True
            .lblタイトル全利用者.Location = New Point(.My日付表示パネル1.Left + 180, .My日付表示パネル1.Top + 20)

            ' The starting month is the date shared through Selected付帯サービス_基準年月日, else the
            ' user-list option month, else today. A date in the current month is then replaced by
            ' today itself.
            Dim wDate As Date = Selected付帯サービス_基準年月日

            If mAdo.isNullDate(wDate) Then
                wDate = m利用者リスト.RiyosyaListOptionNengetu
                If mAdo.isNullDate(wDate) Then
                    wDate = fc.d日付関係.当日(False)
                End If
            End If
            If fc.d日付関係.西暦YM_Int(wDate) = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) Then
                wDate = fc.d日付関係.当日(False)
            End If
            m基準年月 = wDate

            .My日付表示パネル1._My表示パターン = My日付表示パネル.en日付表示パネル_表示パターン.年月

            ' The month handler is attached only after the combo has been filled, so filling it
            ' does not start a load.
            c統計情報.MakeCombo基準年月(.cmb基準年月, fc.d日付関係.西暦YM_Int(m基準年月), Date.MinValue)

            クライアントForm.MyGridDet._IsShortRow = True

            AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click
            AddHandler .MyGridDet.Scroll, AddressOf クライアントForm_MyGridDetScroll
            AddHandler .MyGridSum.Scroll, AddressOf クライアントForm_MyGridSumScroll
            AddHandler .btnデータCSV出力.Click, AddressOf クライアントForm_btnデータCSV出力Click
            AddHandler .Myサービス種類ボタン1.btnサービス種類Click, AddressOf クライアントForm_btnサービス種類Click
            ' The service-kind button is hidden in residence mode or the small-scale edition. Its
            ' selected kind then stays whatever the control holds, and 0 means no kind filter.
            If fc.Is居住モード OrElse fc.Is小規模多機能版_認証済み Then
                .Myサービス種類ボタン1.Visible = False
            Else

            End If
            ' Built with the still-empty column list so ClearGrid can read the column-name
            ' constants before any month is loaded.
            DispData = New FirstCareV5.cデータ_月別日付毎一覧_グリッド表示用(mカラム_有料サービス_リスト)

            ClearGrid()

        End With
    End Sub

    ''' <summary>
    ''' Reruns only the filter and display step. It reuses the m日別リスト built by the last month
    ''' change, so no per-person data is rebuilt.
    ''' </summary>
    Private Sub クライアントForm_btnサービス種類Click(sender As Object, e As EventArgs)
        MakeSelectedData()
    End Sub
    Private Sub クライアントForm_cmb基準年月Click(ByVal sender As Object, ByVal e As EventArgs)
        ' The combo item's internal key becomes the month. The shared date is overwritten only
        ' when its year-month differs, so a matching date keeps its day part.
        m基準年月 = DateJp.CDate(CType(CType(sender, ComboBox).SelectedItem, FCLib.cComboData).内部キー)
        If fc.d日付関係.西暦YM_Int(Selected付帯サービス_基準年月日) <> fc.d日付関係.西暦YM_Int(m基準年月) Then
            Selected付帯サービス_基準年月日 = m基準年月
        End If
        ' Example: 201909 sets the old-master flag and 201910 clears it. The flag must be set
        ' before MakeDataAll and MakeSelectedData build service lists.
        If fc.d日付関係.西暦YM_Int(m基準年月) < 201910 Then
            mIs旧保険外 = True
        Else
            mIs旧保険外 = False
        End If
        MakeDataAll()
        MakeSelectedData()
        クライアントForm.My日付表示パネル1._My日付 = m基準年月
    End Sub
    ''' <summary>
    ''' CreateCash(False) loads the selected master before SortedList reads it. On-demand (随時)
    ''' services are placed before per-day ones, and services with any other charge unit are
    ''' dropped.
    ''' </summary>
    Private Function makeServiceList_All() As List(Of cデータ_登録_有料サービスBase)
        Dim wKisoDate As Date = m基準年月
        If mIs旧保険外 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If
        Dim wResult As New List(Of cデータ_登録_有料サービスBase)
        Dim wlist_日単位 As New List(Of cデータ_登録_有料サービスBase)
        Dim wlist_随時 As New List(Of cデータ_登録_有料サービスBase)
        Dim 絞込み As New cデータ_登録_有料サービスBase.enサービス種類による絞込み
        絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象

        Dim wlist_ As New List(Of cデータ_登録_有料サービスBase)
        If mIs旧保険外 Then
            For Each c In cデータ_登録_有料サービス.SortedList(絞込み, False)
                wlist_.Add(c)
            Next
        Else
            For Each c In cデータ_登録_有料サービス_201910.SortedList(絞込み, False)
                wlist_.Add(c)
            Next
        End If
        For Each c In wlist_

            If c._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 Then
                wlist_日単位.Add(c)
            ElseIf c._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then
                wlist_随時.Add(c)
            End If
        Next
        wResult.AddRange(wlist_随時)
        wResult.AddRange(wlist_日単位)

        Return wResult
    End Function
    ''' <summary>
    ''' Same source as makeServiceList_All, but the master filter depends on the mode. Outside
    ''' residence mode, a nonzero selected kind keeps only services whose target kind starts with
    ''' that kind as two digits (15 gives "15"). Per-day and on-demand services stay together in
    ''' master order.
    ''' </summary>
    Private Function makeServiceList_表示のみ() As List(Of cデータ_登録_有料サービスBase)
        Dim wKisoDate As Date = m基準年月
        If mIs旧保険外 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If
        Dim wResult As New List(Of cデータ_登録_有料サービスBase)
        Dim wlist_日単位 As New List(Of cデータ_登録_有料サービスBase)
        Dim 絞込み As New cデータ_登録_有料サービスBase.enサービス種類による絞込み
        絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象
        If fc.Is居住モード() Then
            絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅
        ElseIf fc.Isサービス提供モード() Then
            絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類
        End If
        Dim wlist_ As New List(Of cデータ_登録_有料サービスBase)
        If mIs旧保険外 Then
            For Each c In cデータ_登録_有料サービス.SortedList(絞込み, False)
                wlist_.Add(c)
            Next
        Else
            For Each c In cデータ_登録_有料サービス_201910.SortedList(絞込み, False)
                wlist_.Add(c)
            Next
        End If
        For Each c In wlist_
            If fc.Is居住モード() Then

            Else
                If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then

                Else
                    ' And binds tighter than OrElse, so the second test reads as selected kind 13
                    ' and target exactly "03".
                    If Mid(c.対象_サービス種類, 1, 2) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") _
                        OrElse クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 13 And c.対象_サービス種類 = "03" Then
                        '小規模 共有スペースの家賃もOK

                    Else
                        Continue For
                    End If
                End If
            End If

            If c._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 OrElse
                c._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then
                wlist_日単位.Add(c)
            End If
        Next

        wResult.AddRange(wlist_日単位)

        Return wResult
    End Function
    ''' <summary>
    ''' For each day and each cached person who is not Nothing and IsYuko, collects that day's
    ''' residence-use records for every service in mカラム_有料サービス_リスト into m日別リスト.
    ''' </summary>
    Private Sub MakeDataAll()
        Dim wKisoDate As Date = m基準年月
        Dim wList_スケジュール情報 As New cデータ_利用者_スケジュール情報(wKisoDate, fc.d日付関係.月末(wKisoDate), "", False)
        mカラム_有料サービス_リスト = makeServiceList_All()
        DispData = New cデータ_月別日付毎一覧_グリッド表示用(mカラム_有料サービス_リスト)

        cデータ_居住利用.CreateCashList_居住利用一覧用リスト(fc.d日付関係.西暦YM_Int(wKisoDate))
        Dim wStartDay As Integer = 1
        ' The last day of the month that follows m基準年月. Example: 2024/02/01 plus one month is
        ' 2024/03/01, minus one day is 2024/02/29, so the loop runs 1 to 29.
        Dim wLastDay As Integer = m基準年月.AddMonths(1).AddDays(-1).Day

        m日別リスト = New FirstCareV5.cデータ_月別日付毎一覧.日別リスト
        Dim wLoop As Integer
        For wLoop = wStartDay To wLastDay
            Dim w利用者一覧 As New FirstCareV5.cデータ_月別日付毎一覧.利用者一覧
            For Each r As FirstCareV5.cCashRiyosya In mCashManager.mRiyosya

                Dim wList利用者別データ As New List(Of FirstCareV5.cデータ_居住利用)
                If r Is Nothing = True Then Continue For
                If Not r.IsYuko Then Continue For
                Dim wSCH As FirstCareV5.cデータ_利用者_スケジュール情報.cスケジュール情報 = Nothing
                ' In service-provision mode every person passes with an empty schedule object.
                ' Otherwise a person needs a schedule with a room name somewhere in the month.
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    wSCH = New FirstCareV5.cデータ_利用者_スケジュール情報.cスケジュール情報
                Else
                    ' Scans the month day by day and stops at the first schedule that has floor
                    ' information. If none has any, wSCH keeps the last day's result, which may be
                    ' Nothing, and the person is skipped by the checks below.
                    For wLoop_在籍担当 As Integer = wStartDay To wLastDay
                        wSCH = wList_スケジュール情報.Find利用者(r.PK_Key, fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(wKisoDate), wLoop_在籍担当), False, False)
                        If wSCH IsNot Nothing Then
                            If "" <> wSCH.フロア情報 Then
                                Exit For
                            End If
                        End If
                    Next
                    If wSCH Is Nothing Then Continue For
                    If "" = wSCH.部屋名称 Then Continue For
                End If

                Dim w住宅費_日額 As Integer = 0
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    '老健の場合、家賃の日額表示はしていない
                Else


                    ' Both branches build the same month key. A person with no rent record under
                    ' that key is left out of every day, not just this one.
                    Dim w在籍確認用家賃キー As String = ""
                    If mIs旧保険外 Then
                        w在籍確認用家賃キー = cデータ_登録_有料サービスBase.Make家賃キー(r.PK_Key, wKisoDate)
                    Else

                        w在籍確認用家賃キー = cデータ_登録_有料サービスBase.Make家賃キー(r.PK_Key, wKisoDate)
                    End If

                    Dim wCashData As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(w在籍確認用家賃キー)
                    If wCashData Is Nothing Then
                        Continue For
                    End If
                    w住宅費_日額 = mAdo.Null2Int(CType(wCashData.mData, cデータ_居住利用).単価)
                End If

                For Each wサービス As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                    ' The key is PK, date, and charge code joined by underscores. A date string
                    ' starting "2024/02/05" gives "PK_2024-02-05_code", which must match how the
                    ' residence-use cache is keyed.
                    Dim 居住キー As String = r.PK_Key & "_" & Replace(fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(wKisoDate), wLoop).ToString.Substring(0, 10), "/", "-") & "_" & wサービス.課金コード
                    Dim wCashData As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(居住キー)
                    If wCashData IsNot Nothing Then
                        ' Only per-day and on-demand records are kept. Each gets its monthly
                        ' day-split information from the month's schedules before it is stored.
                        If CType(wCashData.mData, cデータ_居住利用)._p課金単位 = cデータ_居住利用.en課金単位.日単位 OrElse
                            CType(wCashData.mData, cデータ_居住利用)._p課金単位 = cデータ_居住利用.en課金単位.随時 Then
                            Dim w As cデータ_居住利用 = CType(wCashData.mData, cデータ_居住利用)
                            w.Set月単位の日割り情報(wList_スケジュール情報)
                            wList利用者別データ.Add(w)
                        End If
                    End If
                Next

                ' The day's date is m基準年月 plus wLoop-1 days. The entry is added even when no
                ' records were found, so each day lists every qualifying person.
                Dim w利用者別リスト As New FirstCareV5.cデータ_月別日付毎一覧.利用者別リスト(wList利用者別データ, m基準年月.AddDays(wLoop - 1), r.PK_Key)
                w利用者一覧.Add(w利用者別リスト)
            Next
            m日別リスト.Add(w利用者一覧)
        Next

    End Sub
    Private Sub MakeSelectedData()
        Dim wKisoDate As Date = m基準年月
        ' The display column list must be rebuilt before ClearGrid, because ClearGrid makes one
        ' column per entry. DispData is then recreated from the same list so its table matches
        ' those columns.
        mカラム_有料サービス_表示用 = makeServiceList_表示のみ()
        ClearGrid()
        '全データを作る
        cデータ_居住利用.CreateCashList_居住利用一覧用リスト(fc.d日付関係.西暦YM_Int(wKisoDate))
        DispData = New cデータ_月別日付毎一覧_グリッド表示用(mカラム_有料サービス_表示用)

        Dim wMinIdx As Integer = 0

        ' Row index 0 is day 1, and m基準年月.AddDays(index) gives that row's date, matching the dates
        ' MakeDataAll stored.
        For wLoop_明細行 As Integer = wMinIdx To m日別リスト.日別一覧.Count - 1
            Dim w利用者総数 As Integer = 0
            Dim wList_利用者の居住情報すべて As New List(Of cデータ_居住利用)
            For Each w利用者別リスト As FirstCareV5.cデータ_月別日付毎一覧.利用者別リスト In m日別リスト.日別一覧(wLoop_明細行).czg
                Dim w利用者データ As List(Of cデータ_居住利用) = w利用者別リスト.利用者別データ
                Dim wDate As Date = w利用者別リスト.日付
                Dim w利用者_PK_KEY As String = w利用者別リスト.PK_KEY
                Dim wList_今回の利用者に設定された居住情報 As New List(Of cデータ_居住利用)
                For Each d利用者情報 As cデータ_居住利用 In w利用者データ

                    ' A record is kept only if its charge code is one of the displayed columns.
                    ' Exit For stops a record from being added twice when codes repeat.
                    For Each c居住情報 As cデータ_登録_有料サービスBase In mカラム_有料サービス_表示用
                        Dim w As String = c居住情報.課金コード
                        If d利用者情報.課金コード = w Then
                            wList_今回の利用者に設定された居住情報.Add(d利用者情報)
                            Exit For
                        End If
                    Next
                Next
                '実績チェックを入れた
                If Check実績(w利用者_PK_KEY, wDate, wList_今回の利用者に設定された居住情報) Then
                    w利用者総数 += 1
                    wList_利用者の居住情報すべて.AddRange(wList_今回の利用者に設定された居住情報)
                End If
            Next

            ' Days where no counted person has a displayed record get no row from Set行データ.
            If wList_利用者の居住情報すべて.Count > 0 Then _
                DispData.Set行データ(m基準年月.AddDays(wLoop_明細行), w利用者総数, wList_利用者の居住情報すべて)
        Next


        ' The header grid receives a Clone, which has the same columns but no rows, so it shows
        ' only headers and their tooltips above the detail grid.
        Dim Meisai_T As DataTable = DispData.GetMeisaiTable
        クライアントForm.MyGridDet.DataSource = Meisai_T

        クライアントForm.MyGridHeader.DataSource = Meisai_T.Clone
        クライアントForm.MyGridSum.DataSource = DispData.GetGoukeiTable

        ' CtlData runs after binding because it reads the detail grid's row count and column
        ' widths.
        CtlData(Meisai_T)


        クライアントForm.MyGridDet.Focus()
        クライアントForm.MyGridDet.CurrentCell = Nothing

    End Sub

    ''' <summary>
    ''' Decides whether a person with displayed records on a day is counted. An empty list gives
    ''' False, kind 0 gives True, and outside service-provision mode any nonempty list falls through
    ''' to True. In service-provision mode it checks the day's actual-result rows from the monthly
    ''' tables against the selected kind.
    ''' </summary>
    Private Function Check実績(ByVal _利用者コード As String, ByVal _日付 As Date, ByVal _list As List(Of FirstCareV5.cデータ_居住利用)) As Boolean
        If _list.Count = 0 Then Return False
        Select Case クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
            Case 0
                Return True
            Case Else
                ''サービス提供モードは共通
                Dim w自施設対象サービス種類 As Integer = 0
                If fc.Is小規模多機能版_認証済み Then
                    w自施設対象サービス種類 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類
                End If
                ' Collects, per service-kind key, the comma-joined service names found that day.
                ' The office loop at the end matches these keys against the selected kind.
                Dim tmp_dic As New _SS(Of String)(True)

                If mIs全エディション_ただし高齢者住宅版を除く Then

                    Dim w利用者総数 As Integer = 0
                    ' Single quotes are doubled so the code can sit inside the quoted literal of
                    ' the query text.
                    Dim w利用者コード As String = Replace(_利用者コード, "'", "''")

                    ' For kind 17 the query takes rows whose period covers the whole day, from
                    ' start before the day's beginning to end after 23:59:59. It returns True at
                    ' the first surviving welfare-equipment row and False if none is found.
                    If 17 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then

                        For Each wAdo As FCLib.cAdo In New SelectAll("T_実績管理_居宅_月間",
                                                                     String.Format("[サービス開始日時] <= '{0}'" &
                                                                                   " And '{1}' <= [サービス終了日時]" &
                                                                                   " AND FK_利用者 = '{2}'",
                                                                                   _日付, _日付.ToString("yyyy/MM/dd 23:59:59"), w利用者コード),
                                                                     "",
                                                                     fc.AdoObj_Seq)


                            Dim w対象_サービス種類 As String = Mid(wAdo.GetString("対象_サービス種類"), 1, 2)

                            Dim wSDate As Date = wAdo.GetDate("サービス開始日時")
                            Dim wEDate As Date = wAdo.GetDate("サービス終了日時")
                            Dim wFK_サービス事業所 As String = wAdo.GetString("FK_サービス事業所")

                            ' Only rows whose office matches the own office listed for that row's
                            ' target kind are considered.
                            If wFK_サービス事業所 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(w対象_サービス種類) Then
                                Continue For
                            End If

                            Dim w月間 As New FirstCareV5.c月間DB_データ
                            w月間.LoadData_Ado(wAdo, FCLib.en.プランまたは実績.実績)
                            ' The composite edition keeps only kinds 77 and 99, and the
                            ' small-scale edition keeps only 73, 75 and 99.
                            If fc_.Is複合型サービス版_認証済み Then
                                If w月間.Intサービス種類 <> 77 AndAlso w月間.Intサービス種類 <> 99 Then
                                    Continue For
                                End If
                            ElseIf fc.Is小規模多機能版_認証済み Then
                                If w月間.Intサービス種類 <> 73 _
                                    AndAlso w月間.Intサービス種類 <> 75 _
                                    AndAlso w月間.Intサービス種類 <> 99 Then
                                    Continue For
                                End If
                            End If

                            ' Initial-addition rows, standalone reduction rows and separately
                            ' billable schedules are never counted.
                            If w月間.Is地域密着型_7X_初期加算行 Then Continue For
                            If w月間.Is地域密着型_7X_減算独立行 Then Continue For
                            If w月間.Is単独算定可能スケジュール Then Continue For
                            If w月間.Is福祉用具 Then
                                Return True
                            End If
                            Continue For
                        Next
                        Return False
                    End If

                    '月間テーブルから、該当利用者の該当年月の該当サービス種別の行を取り出し
                    '対象にする

                    '小規模多機能　受領はメイン実績から取る場合と月間実績から取る場合がある

                    For Each wAdo As FCLib.cAdo In New SelectAll("T_実績管理_居宅_月間",
                                                                 String.Format("[サービス開始日時] Between '{0}' And '{1}'" &
                                                                               " AND FK_利用者 = '{2}'",
                                                                               _日付, _日付.ToString("yyyy/MM/dd 23:59:59"), w利用者コード),
                                                                 "",
                                                                 fc.AdoObj_Seq)


                        ' Unlike the kind-17 query, this one takes rows whose start time falls
                        ' within the day.
                        Dim w対象_サービス種類 As String = Mid(wAdo.GetString("対象_サービス種類"), 1, 2)

                        Dim wSDate As Date = wAdo.GetDate("サービス開始日時")
                        Dim wEDate As Date = wAdo.GetDate("サービス終了日時")
                        Dim wFK_サービス事業所 As String = wAdo.GetString("FK_サービス事業所")

                        If wFK_サービス事業所 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(w対象_サービス種類) Then
                            Continue For
                        End If

                        Dim w月間 As New FirstCareV5.c月間DB_データ
                        w月間.LoadData_Ado(wAdo, FCLib.en.プランまたは実績.実績)
                        If fc_.Is複合型サービス版_認証済み Then
                            If w月間.Intサービス種類 <> 77 AndAlso w月間.Intサービス種類 <> 99 Then
                                Continue For
                            End If
                        ElseIf fc.Is小規模多機能版_認証済み Then
                            If w月間.Intサービス種類 <> 73 _
                            AndAlso w月間.Intサービス種類 <> 75 _
                            AndAlso w月間.Intサービス種類 <> 99 Then
                                Continue For
                            End If
                        End If

                        If w月間.Is地域密着型_7X_初期加算行 Then Continue For
                        If w月間.Is地域密着型_7X_減算独立行 Then Continue For
                        If w月間.Is単独算定可能スケジュール Then Continue For

                        ' A result row counts once for each record of the same person whose day
                        ' number equals the row's start day.
                        For Each w居住 In _list
                            If w居住.FK_利用者 = w月間.FK_利用者 Then
                                If w居住.日付 = w月間.サービス開始日時.Day Then
                                    '対象にする
                                    If fc.Is小規模多機能版_認証済み Then
                                        ' AndAlso binds before OrElse, so this accepts own kind 0
                                        ' or one of the pairs 11↔2, 13↔6, 15↔1, 21↔3 against the
                                        ' row's small-scale kind. The own kind is nonzero only in
                                        ' the small-scale edition.
                                        If 0 = w自施設対象サービス種類 _
                                            OrElse w自施設対象サービス種類 = 11 AndAlso fc.ToInt(w月間.対象_7X_小規模多機能_サービス種別, False) = 2 _
                                            OrElse w自施設対象サービス種類 = 13 AndAlso fc.ToInt(w月間.対象_7X_小規模多機能_サービス種別, False) = 6 _
                                            OrElse w自施設対象サービス種類 = 15 AndAlso fc.ToInt(w月間.対象_7X_小規模多機能_サービス種別, False) = 1 _
                                            OrElse w自施設対象サービス種類 = 21 AndAlso fc.ToInt(w月間.対象_7X_小規模多機能_サービス種別, False) = 3 _
                                            Then
                                            w利用者総数 += 1
                                        End If
                                        Dim www As String = ""
                                    Else

                                        w利用者総数 += 1
                                        tmp_dic(w月間.対象_サービス種類) &= w月間.サービスコード名称 & ","
                                    End If

                                End If
                            End If
                        Next
                    Next

                    ''医療訪問看護は計下のDB
                    For Each wAdo As FCLib.cAdo In New SelectAll(
                                                                 c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績),
                                                                 mTBL.サービス開始日時Between(_日付, DateJp.CDate(fc.d日付関係.西暦YMD(_日付) & " 23:59:59")) &
                                                                                         String.Format(" AND FK_利用者 = '{0}' ", w利用者コード),
                                                                 "",
                                                                 fc.AdoObj_Seq)
                        ' Medical visiting-nursing rows come from their own table. Each
                        ' non-standalone row counts once per record in the list and marks key 13,
                        ' with no office check.
                        Dim w月間 As New FirstCareV5.c医療_月間DB_データ
                        w月間.LoadData_Ado(wAdo)
                        If w月間.is単独算定可能スケジュール Then Continue For

                        For Each w居住 In _list
                            '対象にする
                            w利用者総数 += 1

                            tmp_dic(13) &= "(医療訪問看護),"


                        Next
                    Next
                    ' The small-scale edition needs at least one counted row, and residence mode
                    ' accepts outright. Other modes need an own office, including non-insurance
                    ' ones, whose key collected names and maps to the selected kind.
                    If fc.Is小規模多機能版_認証済み Then
                        If 0 = w利用者総数 Then
                            Return False
                        End If

                    ElseIf fc.Is居住モード Then
                        GoTo section_end
                    Else

                        'サービス提供モードは事業所の指定があればその事業所の対象月間サービス種別
                        '部屋代があればそれ以外であってもサービス表示
                        '部屋代があれば部屋代は表示
                        'それ以外では、介護保険以外のサービスで「サービスの提供はこの事業所か」がONだと
                        'サービス種別「無」の場合にサービス提供中のすべて
                        '指定した場合には、一致したサービス種別のサービス対象
                        Dim wThereIsServiceKagetu As Boolean = False
                        For Each w事業所info As KeyValuePair(Of String, FirstCareV5.cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                            Dim wキー As String = w事業所info.Key
                            If "" <> tmp_dic(wキー) Then
                                ' Kind 78 compares both For78 conversions with the kind as two
                                ' digits. Other kinds compare the 予防 conversion with CStr, so 5
                                ' gives "5" rather than "05", and the 総合支援 conversion with two
                                ' digits.
                                If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 78 Then
                                    If c請求_基本.Get予防To居宅_サービス種類_For78(wキー) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") _
                                        OrElse c請求_基本.Get総合支援To居宅_サービス種類_For78(wキー) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                        wThereIsServiceKagetu = True
                                    End If

                                Else
                                    If c請求_基本.Get予防To居宅_サービス種類(wキー) = CStr(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類) _
                                        OrElse c請求_基本.Get総合支援To居宅_サービス種類(wキー) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                                        wThereIsServiceKagetu = True
                                    End If
                                End If

                            End If
                        Next


                        If wThereIsServiceKagetu Then
                        Else
                            Return False
                        End If

                    End If
                End If
section_end:
                Return True
        End Select

    End Function
    ''' <summary>
    ''' Clears data sources and columns, then rebuilds the fixed columns and one column per
    ''' displayed service in all three grids. Columns are named by 課金コード so DataTable columns of the
    ''' same name bind to them.
    ''' </summary>
    Private Sub ClearGrid()
        With クライアントForm
            Dim wStr As String = ""
            If mIs全エディション_ただし高齢者住宅版を除く Then
                wStr = DispData.CstClmName_利用者数
            Else
                wStr = DispData.CstClmName_居住者_住宅版
            End If


            .MyGridDet.DataSource = Nothing
            .MyGridHeader.DataSource = Nothing
            .MyGridSum.DataSource = Nothing

            .MyGridDet.Columns.Clear()
            .MyGridHeader.Columns.Clear()
            .MyGridSum.Columns.Clear()

            MakeGridColumn(New MyDateColumns(), .MyGridDet, DispData.CstClmName_月日, DataGridViewContentAlignment.MiddleCenter)
            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridHeader, DispData.CstClmName_月日, DataGridViewContentAlignment.MiddleCenter)

            ' The summary grid gets no 件数 column, so its fixed part is one column shorter than the
            ' detail and header grids.
            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridSum, DispData.CstClmName_月日, DataGridViewContentAlignment.MiddleCenter)

            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridDet, wStr, DataGridViewContentAlignment.MiddleRight)
            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridHeader, wStr, DataGridViewContentAlignment.MiddleRight)

            MakeGridColumn(New MyForeColorColumns(), .MyGridSum, wStr, DataGridViewContentAlignment.MiddleCenter)

            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridDet, DispData.CstClmName_件数, DataGridViewContentAlignment.MiddleRight)
            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridHeader, DispData.CstClmName_件数, DataGridViewContentAlignment.MiddleRight)

            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridDet, DispData.CstClmName_金額, DataGridViewContentAlignment.MiddleRight)
            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridHeader, DispData.CstClmName_金額, DataGridViewContentAlignment.MiddleRight)
            MakeGridColumn(New DataGridViewTextBoxColumn(), .MyGridSum, DispData.CstClmName_金額, DataGridViewContentAlignment.MiddleRight)

            For Each c As FirstCareV5.cデータ_登録_有料サービスBase In mカラム_有料サービス_表示用
                Dim wC_Det As New FirstCareV5.MyForeColorColumns
                Dim wIdx As Integer = .MyGridDet.Columns.Add(wC_Det)
                .MyGridDet.Columns.Item(wIdx).Name = c.課金コード
                .MyGridDet.Columns.Item(wIdx).DataPropertyName = c.課金コード
                .MyGridDet.Columns.Item(wIdx).HeaderText = c.課金名称
                .MyGridDet.Columns.Item(c.課金コード).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


                Dim wC_Sum As New FirstCareV5.MyForeColorColumns
                Dim wIdx2 As Integer = .MyGridSum.Columns.Add(wC_Sum)
                .MyGridSum.Columns.Item(wIdx2).Name = c.課金コード
                .MyGridSum.Columns.Item(wIdx2).DataPropertyName = c.課金コード
                .MyGridSum.Columns.Item(wIdx2).HeaderText = c.課金名称
                .MyGridSum.Columns.Item(c.課金コード).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                Dim wC_Header As New FirstCareV5.MyForeColorColumns
                Dim wIdx3 As Integer = .MyGridHeader.Columns.Add(wC_Header)
                .MyGridHeader.Columns.Item(wIdx3).Name = c.課金コード
                .MyGridHeader.Columns.Item(wIdx3).DataPropertyName = c.課金コード
                .MyGridHeader.Columns.Item(wIdx3).HeaderText = c.課金名称
                .MyGridHeader.Columns.Item(c.課金コード).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If .MyGridHeader.Columns.Contains(c.課金コード) Then
                    Dim w2ndText As String = " 単価："
                    ' For unit 指定 the tooltip shows the default amount or "(設定必要)". Other units
                    ' show the month's day-adjusted amount. "##,##0" turns 12345 into "12,345".
                    If 0 < InStr(c.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
                        If c.初期値あり Then
                            w2ndText &= "初期値(" & Format(c.デフォルト金額, "##,##0") & "円)"
                        Else
                            w2ndText &= "(設定必要)"
                        End If
                    Else
                        w2ndText &= "(" & Format(c._金額_日数調整後(m基準年月, -1), "##,##0") & "円)"
                    End If
                    Dim w3rdText As String = ""
                    ' Services from the 201910 master add lines for the base (本体) price and the
                    ' tax category.
                    If TypeOf (c) Is cデータ_登録_有料サービス_201910 Then
                        Dim w29 As FirstCareV5.cデータ_登録_有料サービス_201910 = CType(c, FirstCareV5.cデータ_登録_有料サービス_201910)
                        w3rdText = vbCr & "本体単価："
                        If 0 < InStr(w29.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
                            If w29.初期値あり Then
                                w3rdText &= "初期値(" & Format(w29.デフォルト金額_本体, "##,##0") & "円)"
                            Else
                                w3rdText &= "(設定必要)"
                            End If
                        Else
                            w3rdText &= "(" & Format(w29._金額_本体_日数調整後(m基準年月, -1), "##,##0") & "円)"
                        End If
                        w3rdText &= vbCr & "税区分：" & w29.税区分
                    End If
                    Dim wSyokutakuText As String = ""

                    '小規模多機能は一括展開対象の場合、表示する
                    If fc.Is小規模多機能版_認証済み Then
                        ' In the small-scale edition, services copied from the previous month or
                        ' bulk-copied into later months are marked as created by bulk expansion.
                        If c.前月から複写の対象とする OrElse c.日単位の翌月以降への一括複写対象とする Then
                            wSyokutakuText = "【一括展開で作成】"
                        Else
                        End If
                    End If

                    Dim wStr課金単位_TooltipText As String = "コード：(" & c.課金コード & ") " & c._p利用者請求書用課金名称 & vbCr &
                        "課金単位：" & c._p課金単位.ToString & "  " &
                        wSyokutakuText & vbCr &
                        "料金計算単位：" & c._p料金計算単位.ToString & w2ndText & w3rdText

                    .MyGridHeader.Columns(c.課金コード).HeaderCell.ToolTipText = wStr課金単位_TooltipText
                End If

            Next
            ' Freezes columns up to index CstColStart-1 so the date and count columns stay put
            ' during horizontal scrolling.
            If .MyGridDet.Columns.Count >= DispData.CstColStart Then

                .MyGridDet.Columns(DispData.CstColStart - 1).Frozen = True
            Else
            End If
            If .MyGridHeader.Columns.Count >= DispData.CstColStart Then
                .MyGridHeader.Columns(DispData.CstColStart - 1).Frozen = True
            Else
            End If
            ' Because the summary grid has one fewer fixed column, it freezes up to CstColStart-2.
            If .MyGridSum.Columns.Count >= DispData.CstColStart - 2 Then
                .MyGridSum.Columns(DispData.CstColStart - 2).Frozen = True
            Else
            End If

        End With

    End Sub
    ''' <summary>
    ''' Name, data property and header all get colname, so binding depends on the DataTable having a
    ''' column with exactly that name.
    ''' </summary>
    Private Sub MakeGridColumn(ByRef col As DataGridViewColumn _
                               , ByRef dgv As DataGridView _
                               , ByVal colname As String _
                               , align As DataGridViewContentAlignment)

        Dim wIdx As Integer = dgv.Columns.Add(col)
        dgv.Columns.Item(wIdx).Name = colname
        dgv.Columns.Item(wIdx).DataPropertyName = colname
        dgv.Columns.Item(wIdx).HeaderText = colname
        dgv.Columns.Item(wIdx).DefaultCellStyle.Alignment = align

    End Sub


    Private Sub CtlData(ByRef dTable As DataTable)
        With クライアントForm
            .MyGridDet.Height = mHeightDet
            .MyGridDet.Width = mWidthDet
            .MyGridSum.Height = mHeightSum
            .MyGridSum.Width = mWidthSum
            ' With more than 22 rows a vertical scroll bar appears. A blank double-height row is
            ' appended to the bound table, the summary narrows by 17, and the detail grows by
            ' 53-17, for example from 422 to 458.
            If .MyGridDet.Rows.Count > 22 Then
                Dim row_ As DataRow
                row_ = dTable.NewRow
                dTable.Rows.Add(row_)


                .MyGridDet.Rows.Item(.MyGridDet.Rows.Count - 1).Height = .MyGridDet._RowHeight * 2


                .MyGridSum.Width -= ScrollLength
                .MyGridDet.Height += 53
                .MyGridDet.Height -= ScrollLength
            End If


            ' When all columns fit, no horizontal scroll bar shows, and the summary height drops
            ' from 54 to 37.
            If .MyGridDet.GetTotalColumnsWidth <= .MyGridDet.Width Then
                .MyGridSum.Height -= ScrollLength
            End If

            Dim wStr As String = ""
            If mIs全エディション_ただし高齢者住宅版を除く Then
                wStr = DispData.CstClmName_利用者数
            Else
                wStr = DispData.CstClmName_居住者_住宅版
            End If

            If .MyGridDet.Columns.Count > 2 Then
                .MyGridDet.Columns(DispData.CstClmName_月日).Width = 105
                .MyGridHeader.Columns(DispData.CstClmName_月日).Width = 105
                .MyGridDet.Columns(wStr).Width = 80
                .MyGridHeader.Columns(wStr).Width = 80
            End If

            If .MyGridSum.Columns.Count > 2 AndAlso .MyGridDet.Columns.Count > 2 Then

                .MyGridSum.Columns(DispData.CstClmName_月日).Width = .MyGridDet.Columns(DispData.CstClmName_月日).Width
                ' The summary's second column spans the detail's count-column width plus its 金額
                ' width, because the summary grid has no 件数 column.
                .MyGridSum.Columns(wStr).Width = .MyGridDet.Columns(wStr).Width + .MyGridDet.Columns(DispData.CstClmName_金額).Width

            End If

            ' The header grid takes the summary's width, which may already be reduced by the
            ' scroll allowance.
            .MyGridHeader.Width = .MyGridSum.Width
        End With


    End Sub
    ''' <summary>
    ''' Runs the month handler with the combo itself, which performs the first full load.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            クライアントForm_cmb基準年月Click(.cmb基準年月, EventArgs.Empty)
        End With

    End Sub

    ''' <summary>
    ''' Copying offsets both ways keeps the three grids' horizontal scroll positions equal whichever
    ''' of the two scrollable grids is moved.
    ''' </summary>
    Private Sub クライアントForm_MyGridDetScroll(sender As Object, e As EventArgs)
        クライアントForm.MyGridSum.HorizontalScrollingOffset = クライアントForm.MyGridDet.HorizontalScrollingOffset
        クライアントForm.MyGridHeader.HorizontalScrollingOffset = クライアントForm.MyGridSum.HorizontalScrollingOffset
    End Sub
    Private Sub クライアントForm_MyGridSumScroll(sender As Object, e As EventArgs)
        クライアントForm.MyGridDet.HorizontalScrollingOffset = クライアントForm.MyGridSum.HorizontalScrollingOffset
        クライアントForm.MyGridHeader.HorizontalScrollingOffset = クライアントForm.MyGridSum.HorizontalScrollingOffset
    End Sub
    ''' <summary>
    ''' Asks for tax-included or base prices, a target file and whether to write a field-name line.
    ''' It then writes DispData's CSV table, one quoted line per row.
    ''' </summary>
    Private Sub クライアントForm_btnデータCSV出力Click(sender As Object, e As EventArgs)
        Dim dlg As New dlg居住サービスCSV出力オプション
        dlg.dlg基準年月 = m基準年月

        If DialogResult.Cancel = dlg.ShowDialog(クライアントForm) Then
            dlg.Dispose()
            Exit Sub
        End If


        Dim w税区分名称_税込税抜 As String = ""

        ' Select Case True takes the first checked option. If neither is checked the name stays
        ' empty, and createFileName then returns an empty file name.
        Select Case True
            Case dlg.rdo税込み.Checked
                w税区分名称_税込税抜 = "税込"
            Case dlg.rdo本体.Checked
                w税区分名称_税込税抜 = "税抜"
        End Select
        dlg.Dispose()

        Try

            Dim ofd As SaveFileDialog = クライアントForm.sfdCSV出力用
            If mIs全エディション_ただし高齢者住宅版を除く Then
                ofd.Title = "有料サービス情報のCSVデータを保存するフォルダとファイル名を指定してください。"
                ofd.FileName = createFileName("有料サービス一覧_日付別", w税区分名称_税込税抜)
                If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 <> 0 Then
                    ofd.FileName = createFileName("有料サービス一覧_日付別_" & c請求_基本.Getサービス種類名称(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, en.Getサービス種類名称_オプション.短縮名, False) _
                                              , w税区分名称_税込税抜)
                End If
            Else
                ofd.Title = "居住サービス情報のCSVデータを保存するフォルダとファイル名を指定してください。"
                ofd.FileName = createFileName("居住サービス一覧_日付別", w税区分名称_税込税抜)
            End If
            ofd.CheckPathExists = True
            ofd.InitialDirectory = ""
            ofd.Filter =
                "CSVファイル(*.CSV)|*.CSV|" &
                "全てのファイル(*.*)|*.*"
            Dim w出力_編集中を考慮したファイル名DIR As String = ""

            If ofd.ShowDialog() = DialogResult.Cancel Then
                Exit Sub
            End If
            w出力_編集中を考慮したファイル名DIR = ofd.FileName

            Dim wFieldName出力 As Boolean = False
            If vbYes = MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) Then
                wFieldName出力 = True
            End If
            ' An empty table shows message 1003 and no file is written.
            Dim wDT As DataTable = DispData.GetCsvSet(mカラム_有料サービス_表示用, w税区分名称_税込税抜)
            If wDT.Rows.Count = 0 Then

                Call PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If

            Dim 行index As Integer = 0
            Dim 列Index As Integer
            Dim sStr As String = ""
            sStr &= """月日"",""利用者数"",""件数"",""金額" & createTaxModeName(w税区分名称_税込税抜) & """"

            For Each wサービス As cデータ_登録_有料サービスBase In mカラム_有料サービス_表示用
                ' Months from 201910 give three header cells per 201910 service, tagged with its
                ' tax marker. Reduced-rate food items add a second, taxed triple only when the
                ' table has that item's ／個数_課税 column. Earlier months use untagged triples.
                If fc.d日付関係.西暦YM_Int(m基準年月) >= 201910 Then
                    If TypeOf wサービス Is cデータ_登録_有料サービス_201910 Then
                        Dim w010 As cデータ_登録_有料サービス_201910 = CType(wサービス, cデータ_登録_有料サービス_201910)
                        sStr &= ",""" & wサービス.課金名称 & createTaxTypeName(w010.税区分) & "／単価""" _
                            & ",""" & wサービス.課金名称 & createTaxTypeName(w010.税区分) & "／個数""" _
                            & ",""" & wサービス.課金名称 & createTaxTypeName(w010.税区分) & "／金額"""
                        If w010.税区分_軽減税率_食事関連項目 Then
                            If wDT.Columns.Contains(wサービス.課金コード & "／個数_課税") Then
                                sStr &= ",""" & wサービス.課金名称 & createTaxTypeName("課税") & "／単価""" _
                                    & ",""" & wサービス.課金名称 & createTaxTypeName("課税") & "／個数""" _
                                    & ",""" & wサービス.課金名称 & createTaxTypeName("課税") & "／金額"""
                            End If
                        End If
                    End If
                Else
                    sStr &= ",""" & wサービス.課金名称 & "／単価"""
                    sStr &= ",""" & wサービス.課金名称 & "／個数"""
                    sStr &= ",""" & wサービス.課金名称 & "／金額"""
                End If
            Next

            ' 行index starts at -1 so the first line written lands at 0. ReDim Preserve then trims
            ' the buffer to the lines actually used, and at least one data row exists at this
            ' point.
            Dim vStr(1000) As String
            行index = -1

            If wFieldName出力 Then
                行index += 1
                vStr(行index) = sStr
            End If

            For r As Integer = 0 To wDT.Rows.Count - 1
                行index += 1
                sStr = ""
                For c As Integer = 0 To wDT.Columns.Count - 1
                    If c > 0 Then sStr &= ","
                    sStr &= """"
                    sStr &= wDT.Rows(r).Item(c).ToString
                    sStr &= """"
                Next
                vStr(行index) = sStr
            Next
            ReDim Preserve vStr(行index)

            ' A False result, for example when the file is open elsewhere, shows the failure
            ' message. Exceptions are caught below and shown with their message.
            If cCsvFile.WriteAll(vStr, w出力_編集中を考慮したファイル名DIR, Nothing) Then

                If mIs全エディション_ただし高齢者住宅版を除く Then
                    Call PropMsg.Show("3950", MsgBoxStyle.OkOnly, "有料サービス情報")
                Else
                    Call PropMsg.Show("3950", MsgBoxStyle.OkOnly, "居住サービス情報")
                End If
            Else

                Call MsgBox(w出力_編集中を考慮したファイル名DIR & "のCSV出力に失敗しました。" & vbCrLf &
                                "ファイルを開いている場合は閉じてから操作してください。")
            End If

        Catch ex As Exception
            Call MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Example: base "居住サービス一覧_日付別" for February 2024 in 税込 mode gives "居住サービス一覧_日付別2402_税込み価格".
    ''' Any other mode returns an empty string.
    ''' </summary>
    Private Function createFileName(ByVal baseName As String, ByVal mode As String) As String
        Dim rtnVal As String = ""

        Select Case mode
            Case "税込"
                rtnVal = baseName & m基準年月.ToString("yyMM") & "_税込み価格"
            Case "税抜"
                rtnVal = baseName & m基準年月.ToString("yyMM") & "_税抜き本体価格"
        End Select
        Return rtnVal
    End Function
    ''' <summary>
    ''' Adds a tax-mode suffix to the amount header only for months from 201910, and returns empty
    ''' before that.
    ''' </summary>
    Private Function createTaxModeName(ByVal mode As String) As String
        Dim rtnVal As String = ""
        If fc.d日付関係.西暦YM_Int(m基準年月) >= 201910 Then
            Select Case mode
                Case "税込"
                    rtnVal = "（概算）"
                Case "税抜"
                    rtnVal = "（税抜き）"
            End Select
        End If
        Return rtnVal
    End Function
    ''' <summary>
    ''' Maps a tax category to a short bracketed marker. Unknown categories get an empty string, so
    ''' the header has no suffix.
    ''' </summary>
    Private Function createTaxTypeName(ByVal kbn As String) As String
        Dim rtnVal As String = ""
        Select Case kbn
            Case "課税"
                rtnVal = "（課）"
            Case "非課税"
                rtnVal = "（非）"
            Case "軽減税率"
                rtnVal = "（軽）"
            Case "対象外"
                rtnVal = "（―）"
            Case Else
                rtnVal = ""
        End Select
        Return rtnVal
    End Function

End Class
