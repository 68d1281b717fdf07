' Builds a per-user monthly table of 課金 items for the chosen month, shows it in three linked grids
' and writes it to CSV. When the month changes, MakeDataAll reads the 居住利用 cache for each user and
' fills m利用者別リスト. MakeSelectedData then feeds that list into a cデータ_月別利用者毎一覧_グリッド表示用, rebuilds the
' columns of the detail, header and sum grids, and binds them. The column set comes from
' makeServiceList, which also fills mカラム_非表示 and runs again whenever the service-type filter
' changes, so ClearGrid, RemoveColumn and the CSV header must all agree with it.
' mIs全エディション_ただし高齢者住宅版を除く and mIs旧保険外 decide which data classes, columns and row filters apply
' across the file.
Imports System.Runtime.CompilerServices
Imports System.Text
Imports FCLib.PropIniHenkan
Imports FirstCareV5.cデータ_月別利用者毎一覧

Public Class c利用管理_居住利用_月別利用者毎_一覧
    Inherits c画面_基本_XXリストなし

    ''' <summary>
    ''' Copied once from Isサービス提供モード when the instance is built. It selects between two layouts: one
    ''' with user name and totals only, and one with room information, room order and optional 家賃.
    ''' It also decides whether rows are filtered by Check実績.
    ''' </summary>
    Private mIs全エディション_ただし高齢者住宅版を除く As Boolean = FCLib.fc.Isサービス提供モード
    Private WithEvents クライアントForm As f利用管理_居住利用_月毎_一覧
    ''' <summary>
    ''' Ordered list of service columns. Month-unit items come first, then day-unit and 随時 items.
    ''' makeServiceList rebuilds it, and the column order in the three grids and in the CSV header
    ''' follows it.
    ''' </summary>
    Private mカラム_有料サービス_リスト As New List(Of cデータ_登録_有料サービスBase)
    ''' <summary>
    ''' Items from mカラム_有料サービス_リスト that do not match the selected service type. ClearGrid skips
    ''' them, and RemoveColumn drops their data columns from the grid tables.
    ''' </summary>
    Private mカラム_非表示 As New List(Of cデータ_登録_有料サービスBase)
    ''' <summary>
    ''' True when the base month's integer year-month is below 201910. It chooses the cデータ_登録_有料サービス
    ''' classes over the _201910 ones and must be set before makeServiceList runs.
    ''' </summary>
    Private mIs旧保険外 As Boolean = False
    ''' <summary>
    ''' Holds one cデータ_月別利用者毎一覧.取得データリスト per displayed user. It is built by MakeDataAll and reused
    ''' unchanged by MakeSelectedData when only the service-type filter changes.
    ''' </summary>
    Private m利用者別リスト As New ArrayList

    ''' <summary>
    ''' Base grid sizes in pixels. CtlData restores these values on every call before adjusting
    ''' them, so repeated refreshes do not add up.
    ''' </summary>
    Private Const mHeightDet As Integer = 422
    Private Const mWidthDet As Integer = 947
    Private Const mHeightSum As Integer = 54
    Private Const mWidthSum As Integer = 947
    ''' <summary>
    ''' Pixel allowance for a scrollbar. CtlData subtracts it from widths and heights when a grid
    ''' shows a scrollbar.
    ''' </summary>
    Private Const ScrollLength As Integer = 17
    ''' <summary>
    ''' Stays Nothing until the first MakeSelectedData call. The radio handler and the CSV export
    ''' read it without building it themselves.
    ''' </summary>
    Private DisplayData As cデータ_月別利用者毎一覧_グリッド表示用
    Private Const mode_csv As String = "CSV"
    ''' <summary>
    ''' Base date of the screen. Only its year-month is used for lookups, but the day also feeds the
    ''' day-count arithmetic in MakeDataAll and the file name.
    ''' </summary>
    Dim m基準年月 As DateTime

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Nothing
    End Function
    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

    End Function

    ''' <summary>
    ''' Creates the client form and registers it with Run before initControls wires its controls.
    ''' The data is not loaded here; that first happens when クライアントForm_Myプログラム開始 fires the
    ''' month-change handler.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f利用管理_居住利用_月毎_一覧
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        initControls()
    End Sub

    Private Sub initControls()
        With クライアントForm
            .pnlSort.Visible = True
            .pnlSort.Enabled = True

            クライアントForm.MyGridDet.ShowCellToolTips = False
            クライアントForm.MyGridSum.ShowCellToolTips = False
            クライアントForm.MyGridHeader.ShowCellToolTips = True

            .lblタイトル全利用者.Location = New Point(.My日付表示パネル1.Left + 180, .My日付表示パネル1.Top + 20)

            ' Picks the starting date in order: the shared Selected付帯サービス_基準年月日, then the user
            ' list's option month, then today. Each step is used only if the earlier one is a null
            ' date.
            Dim MyDate As DateTime
            MyDate = mFirstCare_共通情報.Selected付帯サービス_基準年月日
            If FCLib.mAdo.isNullDate(MyDate) Then
                MyDate = m利用者リスト.RiyosyaListOptionNengetu
                If FCLib.mAdo.isNullDate(MyDate) Then MyDate = FCLib.fc.d日付関係.当日(False)
            End If
            ' If the chosen month is the current month, today's date replaces it, so the day part
            ' becomes today's day.
            If FCLib.fc.d日付関係.西暦YM_Int(MyDate) = (FCLib.fc.d日付関係.西暦YM_Int(FCLib.fc.d日付関係.当日(False))) Then MyDate = FCLib.fc.d日付関係.当日(False)
            m基準年月 = MyDate

            .My日付表示パネル1._My表示パターン = My日付表示パネル.en日付表示パネル_表示パターン.年月

            c統計情報.MakeCombo基準年月(.cmb基準年月, FCLib.fc.d日付関係.西暦YM_Int(m基準年月), Nothing)
            ' The sort panel only affects the room-based layout, so it is hidden in the other
            ' edition.
            If mIs全エディション_ただし高齢者住宅版を除く Then
                .pnlSort.Visible = False
            End If
            ' A stored 居住サービス_利用者表示順 of "0" selects name order and "1" selects room order. Any
            ' other value, including empty, falls back to name order.
            If FCLib.fc.Is居住モード Then
                Select Case PropIni_.居住サービス_利用者表示順
                    Case "0"
                        .radio利用者名順.Checked = True
                    Case "1"
                        .radio居室情報登録順.Checked = True
                    Case Else
                        .radio利用者名順.Checked = True
                End Select
            End If
            ' Handlers are attached only after the combo is filled and the radio button is set.
            ' Setting them earlier would run the radio handler while DisplayData is still Nothing.
            AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_cmb基準年月Click
            AddHandler .MyGridDet.Scroll, AddressOf クライアントForm_MyGridDetScroll
            AddHandler .MyGridSum.Scroll, AddressOf クライアントForm_MyGridSumScroll
            AddHandler .radio利用者名順.CheckedChanged, AddressOf クライアントForm_radio利用者名順_居室情報登録順Click
            AddHandler .radio居室情報登録順.CheckedChanged, AddressOf クライアントForm_radio利用者名順_居室情報登録順Click
            AddHandler .btnデータCSV出力.Click, AddressOf クライアントForm_btnデータCSV出力Click
            AddHandler .Myサービス種類ボタン1.btnサービス種類Click, AddressOf クライアントForm_btnサービス種類Click
            ' The service-type selector is hidden in 居住モード and in 小規模多機能版. In that case
            ' _選択済み_サービス種類 is never changed by the user, and makeServiceList and Check実績 follow
            ' their unfiltered paths.
            If FCLib.fc.Is居住モード _
            OrElse FCLib.fc.Is小規模多機能版_認証済み Then
                .Myサービス種類ボタン1.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only the filter changes here, so the per-user data in m利用者別リスト is reused. MakeSelectedData
    ''' reruns makeServiceList to recompute the hidden columns and the Check実績 result.
    ''' </summary>
    Private Sub クライアントForm_btnサービス種類Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'ごっそり取り換え
        MakeSelectedData()
    End Sub

    ''' <summary>
    ''' Reacts to a month change in the combo. It also runs once at startup from
    ''' クライアントForm_Myプログラム開始.
    ''' </summary>
    Private Sub クライアントForm_cmb基準年月Click(ByVal sender As Object, ByVal e As System.EventArgs)
        m基準年月 = FCLib.DateJp.CDate(CType(クライアントForm.cmb基準年月.SelectedItem, FCLib.cComboData).内部キー)
        ' The shared date is overwritten only when the year-month differs. This keeps a day part
        ' already stored by other screens for the same month.
        If FCLib.fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected付帯サービス_基準年月日) <> FCLib.fc.d日付関係.西暦YM_Int(m基準年月) Then
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = m基準年月
        End If
        ' The old/new flag must be set before MakeDataAll, because makeServiceList inside it
        ' chooses its cache and list class from mIs旧保険外.
        If FCLib.fc.d日付関係.西暦YM_Int(m基準年月) < 201910 Then
            mIs旧保険外 = True
        Else
            mIs旧保険外 = False
        End If
        ' Full rebuild order: per-user data first, then grid data and columns. Last comes the date
        ' panel, which shows the new month.
        MakeDataAll()
        MakeSelectedData()
        クライアントForm.My日付表示パネル1._My日付 = m基準年月
    End Sub

    ''' <summary>
    ''' Switches between name order and room order using the already built DisplayData, with no
    ''' reload. The choice is also saved back to PropIni_.
    ''' </summary>
    Private Sub クライアントForm_radio利用者名順_居室情報登録順Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim rdo As RadioButton = CType(sender, RadioButton)
        ' CheckedChanged fires on both the radio button being cleared and the one being set.
        ' Leaving on the cleared one makes the grids rebind only once per switch.
        If rdo.Checked = False Then Exit Sub

        Dim dt As DataTable
        If クライアントForm.radio利用者名順.Checked = True Then
            dt = DisplayData.GetDispData_名前順()
            PropIni_.居住サービス_利用者表示順 = "0"
        Else
            dt = DisplayData.GetDispData_居室順()
            PropIni_.居住サービス_利用者表示順 = "1"
        End If
        クライアントForm.MyGridDet.DataSource = dt.Copy
        クライアントForm.MyGridHeader.DataSource = dt.Clone
        クライアントForm.MyGridSum.DataSource = DisplayData.GetSumTable.Copy '利用者情報以外はすべて同じなので
        ' RemoveColumn works on the bound copies. dt itself keeps ConstClmName_YoboOrJigyo so
        ' SetYoboColor can read it. Grid row i matches dt row i because both come from the same
        ' ordered table.
        RemoveColumn(CType(クライアントForm.MyGridDet.DataSource, DataTable), False)
        RemoveColumn(CType(クライアントForm.MyGridSum.DataSource, DataTable), False)
        RemoveColumn(CType(クライアントForm.MyGridHeader.DataSource, DataTable), False)
        ' SetYoboColor runs before CtlData, so the blank filler row that CtlData may add is never
        ' colored.
        SetYoboColor(dt)
        CtlData()
        クライアントForm.MyGridDet.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds mカラム_有料サービス_リスト and mカラム_非表示 from the registered 課金 items, refreshing the item
    ''' cache for the current old/new class first.
    ''' </summary>
    Private Sub makeServiceList()
        Dim MyDate As DateTime
        MyDate = m基準年月
        mカラム_有料サービス_リスト = New List(Of cデータ_登録_有料サービスBase)

        Dim temp As New List(Of cデータ_登録_有料サービスBase)
        Dim temp_guest As New List(Of cデータ_登録_有料サービスBase)
        Dim temp月 As New List(Of cデータ_登録_有料サービスBase)
        Dim temp日 As New List(Of cデータ_登録_有料サービスBase)
        ' The cache of the chosen class is rebuilt before SortedList reads from it.
        If mIs旧保険外 Then
            cデータ_登録_有料サービス.CreateCash(False)
        Else
            cデータ_登録_有料サービス_201910.CreateCash(False)
        End If

        ' The edition narrows which items are listed. 居住モード keeps unspecified and housing items,
        ' サービス提供モード keeps unspecified and care-insurance types, and any other mode keeps all.
        Dim sabisu As cデータ_登録_有料サービスBase.enサービス種類による絞込み = cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象
        If FCLib.fc.Is居住モード Then
            sabisu = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅
        ElseIf FCLib.fc.Isサービス提供モード Then
            sabisu = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類
        End If
        Dim work As New List(Of cデータ_登録_有料サービスBase)
        If mIs旧保険外 Then
            For Each gaibu As cデータ_登録_有料サービス In cデータ_登録_有料サービス.SortedList(sabisu, False)
                work.Add(gaibu)
            Next
        Else
            For Each gaibu As cデータ_登録_有料サービス_201910 In cデータ_登録_有料サービス_201910.SortedList(sabisu, False)
                work.Add(gaibu)
            Next
        End If
        ' Each item is checked twice: once against the service-type filter, which only marks it
        ' hidden, and once against its charge unit, which places it in a list. Items whose unit is
        ' neither 月単位, 日単位 nor 随時 are dropped from the columns entirely.
        For Each kibetuList As cデータ_登録_有料サービスBase In work
            ' With filter value 0 nothing is hidden. Otherwise an item stays visible when the
            ' first two characters of 対象_サービス種類 equal the filter written as two digits; for
            ' example, filter 13 matches "13…". In VB, And binds tighter than OrElse, so filter 13
            ' also keeps items whose type is exactly "03".
            If FCLib.fc.Is居住モード Then
            Else
                'サービス種類による絞込み
                If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
                ElseIf Mid(kibetuList.対象_サービス種類, 1, 2) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") OrElse クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 13 And kibetuList.対象_サービス種類 = "03" Then
                Else
                    ' Hidden items are still added to temp月 or temp日 below, so their data is still
                    ' collected; only their grid columns are removed.
                    temp_guest.Add(kibetuList)
                End If
            End If
            If kibetuList._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                temp月.Add(kibetuList)
            ElseIf kibetuList._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.日単位 OrElse kibetuList._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.随時 Then
                temp日.Add(kibetuList)
            End If
        Next

        ' Month-unit columns are placed ahead of day-unit and 随時 columns, whatever the SortedList
        ' order was.
        temp.AddRange(temp月)
        temp.AddRange(temp日)
        mカラム_有料サービス_リスト = temp
        mカラム_非表示 = temp_guest

    End Sub

    ''' <summary>
    ''' Collects, for each valid cached user, that user's charge records for the month, plus rent
    ''' and display fields, into m利用者別リスト.
    ''' </summary>
    Private Sub MakeDataAll()
        Dim MyDate As DateTime
        MyDate = m基準年月
        ' Schedule information for the month, from its first day to its last. It is used both to
        ' find each user's floor and room and by Set月単位の日割り情報 for day-prorating.
        Dim sc = New cデータ_利用者_スケジュール情報(MyDate, FCLib.fc.d日付関係.月末(MyDate), "", False)

        makeServiceList()

        ' Loads the 居住利用 cache for the month's integer year-month. The rent lookups and the
        ' day-keyed lookups below both read from this cache.
        cデータ_居住利用.CreateCashList_居住利用一覧用リスト(FCLib.fc.d日付関係.西暦YM_Int(MyDate))

        m利用者別リスト = New ArrayList

        For Each r As cCashRiyosya In mCashManager.mRiyosya
            If r Is Nothing Then Continue For
            If r.IsYuko = False Then Continue For 'キャッシュ化された時点で使える利用者ばかり
            Dim scInfo As cデータ_利用者_スケジュール情報.cスケジュール情報 = Nothing

            ' When m基準年月 is the first of a month, 終了日 is that month's last day; for a 30-day
            ' month, AddMonths(1) then AddDays(-1) gives 30. For any other day it is one day
            ' before the same day of the next month.
            Dim 開始日 As Integer = 1
            Dim 終了日 As Integer = m基準年月.AddMonths(1).AddDays(-1).Day
            If mIs全エディション_ただし高齢者住宅版を除く Then
                scInfo = New cデータ_利用者_スケジュール情報.cスケジュール情報
            Else
                ' Walks the days in order and stops at the first schedule that has floor
                ' information. If no day has any, scInfo keeps the last lookup's result, which may
                ' be Nothing.
                For i As Integer = 開始日 To 終了日
                    scInfo = sc.Find利用者(r.PK_Key, FCLib.fc.d日付関係.西暦YM_Int2Date日指定(FCLib.fc.d日付関係.西暦YM_Int(MyDate), i), False, False) '該当日付の月全体ではない、あっという間のスケジュール()
                    If scInfo Is Nothing = False AndAlso scInfo.フロア情報 <> "" Then Exit For
                Next
                ' In the room-based layout, users without a schedule or without a room name are
                ' left out of the list.
                If (scInfo Is Nothing) Then Continue For 'あるだけフロア情報なし先を検索
                If scInfo.部屋名称 = "" Then Continue For '部屋名称なしの利用者は表示対象外とする。
            End If
            Dim kaisya As Integer = 0
            Dim IsFound As Boolean = False
            If mIs全エディション_ただし高齢者住宅版を除く Then
            Else
                Dim Key As String = ""
                If mIs旧保険外 Then
                    Key = cデータ_登録_有料サービスBase.Make家賃キー(r.PK_Key, MyDate)
                Else
                    Key = cデータ_登録_有料サービスBase.Make家賃キー(r.PK_Key, MyDate)
                End If

                ' In the room-based layout a user also needs a rent entry in the cache. Without
                ' one, the user is skipped even if there are charge records.
                Dim tgt家賃 As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(Key)
                If tgt家賃 Is Nothing Then Continue For
                kaisya = FCLib.mAdo.Null2Int(CType(tgt家賃.mData, cデータ_居住利用).単価)
                IsFound = True
            End If

            ' Per-user container. Charge records go into 個別リスト, and display fields are copied in
            ' only if the user is kept.
            Dim dataList As New cデータ_月別利用者毎一覧.取得データリスト(r.PK_Key)

            For Each kibetuList As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                For j As Integer = 開始日 To 終了日
                    ' Key format: PK_Key, an underscore, the first ten characters of the day's
                    ' date text with "/" turned into "-", an underscore, then 課金コード. This must
                    ' match the keys built by CreateCashList_居住利用一覧用リスト, or no records are found.
                    Dim Date_Key As String = r.PK_Key + "_" + Replace(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(FCLib.fc.d日付関係.西暦YM_Int(MyDate), j).ToString.Substring(0, 10), "/", "-") + "_" + kibetuList.課金コード
                    Dim CashData As cCashData = cデータ_居住利用.CashList_居住利用一覧用リスト.Find(Date_Key)
                    If CashData Is Nothing = False Then
                        Dim kibetu As cデータ_居住利用 = CType(CashData.mData, cデータ_居住利用)
                        ' Prorating is applied on the cached object itself before it is wrapped
                        ' for display.
                        kibetu.Set月単位の日割り情報(sc)
                        Dim setObj As New cデータ_月別利用者毎一覧.個別データ(kibetu, False)
                        dataList.個別リスト.Add(setObj)
                    End If

                    ' Month-unit items are recorded once per month under the first day's key. The
                    ' loop stops after day 1, so later days are never looked up for them.
                    If kibetuList._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                        'For ループを抜けるため
                        Exit For
                    End If
                Next

            Next
            '★ここで先にデータをコピーしています。
            If dataList.個別リスト.Count > 0 OrElse IsFound = True Then
                dataList.氏名カナ = r.simeiKana_Trimなし
                dataList.表示用連番 = scInfo.表示用通番

                dataList.居室情報 = scInfo.フロア情報 & " " & scInfo.部屋名称
                dataList.居住利用_家賃 = kaisya
                dataList.名前 = r.Sei & " " & r.Mei
                dataList.Is家賃有 = IsFound

                ' 予防/事業 status comes from the insurance record at the start of the month. If that
                ' record has an empty 被保険者番号, a far-future date is used instead so the latest
                ' record applies.
                Dim hokenInf As cCashHokensyo = r.GetHokensyoInf(FCLib.fc.d日付関係.月初(m基準年月), False, "")
                If ("" = hokenInf.HihoNo) Then
                    hokenInf = r.GetHokensyoInf(New DateTime(2099, 12, 31), False, "")
                End If
                dataList.Is予防Or事業 = If(hokenInf.IsYobo OrElse hokenInf.IsJigyoTaisyo, True, False)
                m利用者別リスト.Add(dataList)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the grid data and columns from m利用者別リスト under the current service-type filter and
    ''' sort order, then binds and sizes the three grids.
    ''' </summary>
    Private Sub MakeSelectedData()
        クライアントForm.MyGridDet.DataSource = Nothing
        クライアントForm.MyGridHeader.DataSource = Nothing
        クライアントForm.MyGridSum.DataSource = Nothing
        ' Rerunning makeServiceList here keeps mカラム_非表示 in line with the current service-type
        ' selection before DisplayData and ClearGrid use it.
        makeServiceList()
        DisplayData = New cデータ_月別利用者毎一覧_グリッド表示用(mカラム_有料サービス_リスト, mカラム_非表示)
        ClearGrid() '戻してる

        For Each list As cデータ_月別利用者毎一覧.取得データリスト In m利用者別リスト
            Dim isOdd As Boolean = False '実績の有無
            ' Check実績 is evaluated once per user, not per item. Every item of a user therefore
            ' gets the same Is実績あり value.
            Dim IsCheckAlready As Boolean = Check実績(list.PK_KEY)
            For Each kibetuList As cデータ_月別利用者毎一覧.個別データ In list.個別リスト
                Dim kibetuData As cデータ_居住利用 = kibetuList.Data
                kibetuList.Is実績あり = IsCheckAlready
                If kibetuList.Is実績あり Then
                    isOdd = True
                End If
            Next
            ' Only this layout filters on 実績. A user is shown only when they have records and
            ' Check実績 returned True. In the room-based layout, Is実績あり is still set but rows depend
            ' only on records or rent.
            If mIs全エディション_ただし高齢者住宅版を除く Then
                If list.個別リスト.Count > 0 Then
                    If isOdd Then
                        DisplayData.Set行データ(list)
                    End If
                End If

            Else
                If list.個別リスト.Count > 0 OrElse list.Is家賃有 Then
                    DisplayData.Set行データ(list)
                End If
            End If
        Next
        ' The layout without rooms has a single order. The room-based layout follows the radio
        ' selection.
        Dim dt As DataTable
        If mIs全エディション_ただし高齢者住宅版を除く Then
            dt = DisplayData.GetDispData()
        Else
            If クライアントForm.radio利用者名順.Checked Then
                dt = DisplayData.GetDispData_名前順()
            Else
                dt = DisplayData.GetDispData_居室順()
            End If
        End If
        クライアントForm.MyGridDet.DataSource = dt.Copy
        クライアントForm.MyGridHeader.DataSource = dt.Clone
        ' The sum row is taken from the filtered totals only in the layout without rooms, because
        ' that is where the 実績 filter removes users.
        Dim sumTable As DataTable
        If mIs全エディション_ただし高齢者住宅版を除く Then
            sumTable = DisplayData.GetSumTable_絞込あり
        Else
            sumTable = DisplayData.GetSumTable
        End If
        クライアントForm.MyGridSum.DataSource = sumTable.Copy
        ' The detail table is bound as a copy and the header table as a Clone, which has structure
        ' and no rows. The header grid therefore shows only column headings and tooltips, while
        ' the original dt keeps every column for SetYoboColor.
        RemoveColumn(CType(クライアントForm.MyGridDet.DataSource, DataTable), False)
        RemoveColumn(CType(クライアントForm.MyGridSum.DataSource, DataTable), False)
        RemoveColumn(CType(クライアントForm.MyGridHeader.DataSource, DataTable), False)
        SetYoboColor(dt)
        CtlData()
        クライアントForm.MyGridDet.Focus()
        クライアントForm.MyGridDet.CurrentCell = Nothing
    End Sub

    ''' <summary>
    ''' Colors detail grid row i when dt row i has a True 予防/事業 flag. This relies on dt and the
    ''' bound copy having the same row order and count.
    ''' </summary>
    Private Sub SetYoboColor(dt As DataTable)
        '予防行の色を変える
        For i As Integer = 0 To dt.Rows.Count - 1
            ' The flag column must still exist in dt here. It is removed only from the bound
            ' copies.
            If CBool(dt.Rows(i)(DisplayData.ConstClmName_YoboOrJigyo)) Then
                クライアントForm.MyGridDet.Rows(i).DefaultCellStyle.ForeColor = FCLib.PropIni.Get介護予防_文字色()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Strips helper columns that must not appear as data columns: the 予防/事業 flag and the kana
    ''' name, and in the room-based layout the room sequence and, when room rent is not used, the
    ''' rent column. Columns.Remove throws if a name is absent, so every table passed in must
    ''' contain these columns.
    ''' </summary>
    Private Sub RemoveColumn(ByRef dt As DataTable, IsCsv As Boolean)
        '列削除
        dt.Columns.Remove(DisplayData.ConstClmName_YoboOrJigyo)
        dt.Columns.Remove("氏名カナ")
        If mIs全エディション_ただし高齢者住宅版を除く Then
        Else
            dt.Columns.Remove("居室連番")
            ' The rent column exists in the data but is shown only when room-information rent is
            ' in use, matching ClearGrid, which creates the rent grid column under the same
            ' setting.
            If mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う = False Then
                dt.Columns.Remove(DisplayData.ConstClmName_家賃_住宅版)
            End If
        End If

        ' Hidden service columns are removed only for grid tables. With IsCsv True they stay in
        ' the exported table.
        For Each s As cデータ_登録_有料サービスBase In mカラム_非表示
            If IsCsv Then
            Else
                dt.Columns.Remove(s.課金コード)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the columns of all three grids in the same order, so they stay aligned and can
    ''' share one horizontal scroll offset. The order is: name column, room column (room-based
    ''' layout only), monthly total, rent (when room rent is used), then each visible service
    ''' column.
    ''' </summary>
    Private Sub ClearGrid()
        With クライアントForm
            Dim ClmStr As String = ""
            If mIs全エディション_ただし高齢者住宅版を除く Then
                ClmStr = DisplayData.ConstClmName_利用者_提供版
            Else
                ClmStr = DisplayData.ConstClmName_居住者_住宅版
            End If

            .MyGridDet.DataSource = Nothing
            .MyGridHeader.DataSource = Nothing
            .MyGridSum.DataSource = Nothing
            ' Data sources are cleared before the columns are removed so the grids do not rebind
            ' to the old tables while the columns change.
            .MyGridDet.Columns.Clear()
            .MyGridHeader.Columns.Clear()
            .MyGridSum.Columns.Clear()
            '★利用者（居住者）名称追加 \DetGridに
            MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridDet, ClmStr, DataGridViewContentAlignment.MiddleLeft)
            MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridHeader, ClmStr, DataGridViewContentAlignment.MiddleLeft)
            ' The sum grid uses MyForeColorColumns for the name column, monthly total, rent and
            ' service columns. The room column there is a plain text column.
            MakeGridColumn(New MyForeColorColumns(), .MyGridSum, ClmStr, DataGridViewContentAlignment.MiddleCenter)


            If mIs全エディション_ただし高齢者住宅版を除く Then
            Else
                MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridDet, DisplayData.ConstClmName_居室情報_住宅版, DataGridViewContentAlignment.MiddleLeft)
                MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridHeader, DisplayData.ConstClmName_居室情報_住宅版, DataGridViewContentAlignment.MiddleLeft)
                MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridSum, DisplayData.ConstClmName_居室情報_住宅版, DataGridViewContentAlignment.MiddleLeft)

            End If

            MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridDet, DisplayData.ConstClmName_当月請求合計, DataGridViewContentAlignment.MiddleRight)
            MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridHeader, DisplayData.ConstClmName_当月請求合計, DataGridViewContentAlignment.MiddleRight)
            MakeGridColumn(New MyForeColorColumns(), .MyGridSum, DisplayData.ConstClmName_当月請求合計, DataGridViewContentAlignment.MiddleRight)

            If mIs全エディション_ただし高齢者住宅版を除く Then
            Else
                If mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う Then
                    MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridDet, DisplayData.ConstClmName_家賃_住宅版, DataGridViewContentAlignment.MiddleRight)
                    MakeGridColumn(New System.Windows.Forms.DataGridViewTextBoxColumn(), .MyGridHeader, DisplayData.ConstClmName_家賃_住宅版, DataGridViewContentAlignment.MiddleRight)
                    MakeGridColumn(New MyForeColorColumns(), .MyGridSum, DisplayData.ConstClmName_家賃_住宅版, DataGridViewContentAlignment.MiddleRight)

                End If

            End If
            ' Service columns are added with Name and DataPropertyName set to 課金コード, so binding
            ' matches them to the DisplayData table columns of the same code. Hidden items get no
            ' column in any grid.
            If Not mカラム_有料サービス_リスト Is Nothing Then
                For Each s As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                    If mカラム_非表示.Contains(s) Then
                        Continue For
                    Else
                        Dim Columx As New System.Windows.Forms.DataGridViewTextBoxColumn
                        Dim kai1 As Integer = .MyGridDet.Columns.Add(Columx)
                        .MyGridDet.Columns(kai1).Name = s.課金コード
                        .MyGridDet.Columns(kai1).DataPropertyName = s.課金コード
                        .MyGridDet.Columns(kai1).HeaderText = s.課金名称
                        .MyGridDet.Columns.Item(s.課金コード).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                        Dim Columx2 As New MyForeColorColumns
                        Dim kai2 As Integer = .MyGridSum.Columns.Add(Columx2)
                        .MyGridSum.Columns(kai2).Name = s.課金コード
                        .MyGridSum.Columns(kai2).DataPropertyName = s.課金コード
                        .MyGridSum.Columns(kai2).HeaderText = s.課金名称
                        .MyGridSum.Columns.Item(s.課金コード).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        Dim Columx3 As New System.Windows.Forms.DataGridViewTextBoxColumn
                        Dim kai3 As Integer = .MyGridHeader.Columns.Add(Columx3)
                        .MyGridHeader.Columns(kai3).Name = s.課金コード
                        .MyGridHeader.Columns(kai3).DataPropertyName = s.課金コード
                        .MyGridHeader.Columns(kai3).HeaderText = s.課金名称
                        .MyGridHeader.Columns.Item(s.課金コード).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        ' Only the header grid gets tooltips, matching ShowCellToolTips being True
                        ' only for the header grid in initControls.
                        If .MyGridHeader.Columns.Contains(s.課金コード) Then
                            .MyGridHeader.Columns(s.課金コード).HeaderCell.ToolTipText = GetToolTip(s)
                        End If
                    End If

                Next
            End If
            ' The rent column has no 課金 item of its own, so a rent item object is created from the
            ' current old/new class just to build its tooltip.
            If mIs全エディション_ただし高齢者住宅版を除く Then
            Else
                If mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う Then
                    Dim kaisyaFure As cデータ_登録_有料サービスBase = Nothing
                    If mIs旧保険外 Then
                        kaisyaFure = cデータ_登録_有料サービス.Create家賃データ
                    Else
                        kaisyaFure = cデータ_登録_有料サービス_201910.Create家賃データ
                    End If

                    .MyGridHeader.Columns(DisplayData.ConstClmName_家賃_住宅版).HeaderCell.ToolTipText = GetToolTip(kaisyaFure)
                End If
            End If
            ' The column at index col_start − 1 is frozen in each grid, so the columns up to it
            ' stay visible while the service columns scroll. A grid with fewer columns than
            ' col_start is left unfrozen.
            If .MyGridDet.Columns.Count >= DisplayData.col_start Then
                .MyGridDet.Columns(DisplayData.col_start - 1).Frozen = True
            End If
            If .MyGridHeader.Columns.Count >= DisplayData.col_start Then
                .MyGridHeader.Columns(DisplayData.col_start - 1).Frozen = True
            End If
            If .MyGridSum.Columns.Count >= DisplayData.col_start Then
                .MyGridSum.Columns(DisplayData.col_start - 1).Frozen = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds one column and sets Name, DataPropertyName and HeaderText to the same text, so a data
    ''' column with that exact name binds to it.
    ''' </summary>
    Private Sub MakeGridColumn(ByRef col As System.Windows.Forms.DataGridViewColumn, ByRef dgv As System.Windows.Forms.DataGridView, ByVal colname As String, ByVal align As DataGridViewContentAlignment)
        Dim i As Integer
        i = dgv.Columns.Add(col)
        dgv.Columns(i).Name = colname
        dgv.Columns(i).DataPropertyName = colname
        dgv.Columns(i).HeaderText = colname
        dgv.Columns(i).DefaultCellStyle.Alignment = align

    End Sub
    ''' <summary>
    ''' Resizes the grids for the current row and column counts so the detail, sum and header grids
    ''' line up when scrollbars appear or disappear.
    ''' </summary>
    Private Sub CtlData()
        Dim dt As DataTable = CType(クライアントForm.MyGridDet.DataSource, DataTable)
        With クライアントForm
            ' Sizes are reset to the constants first, so each call starts from the same base.
            .MyGridDet.Height = mHeightDet
            .MyGridDet.Width = mWidthDet
            .MyGridSum.Height = mHeightSum
            .MyGridSum.Width = mWidthSum
            'Det行数が11行を超えていたら
            If (.MyGridDet.Rows.Count > 11) Then
                ' When the detail grid has more than 11 rows, a blank row is added to its bound
                ' table. The sum grid is narrowed by 17 to sit beside the vertical scrollbar, and
                ' the detail grid grows by 53 − 17 = 36 pixels in height.
                Dim 新規行 As DataRow
                新規行 = dt.NewRow
                dt.Rows.Add(新規行)
                .MyGridSum.Width -= ScrollLength
                .MyGridDet.Height += 53
                .MyGridDet.Height -= ScrollLength
            End If

            ' When all columns fit across, there is no horizontal scrollbar, so the sum grid
            ' height drops from 54 to 37.
            If (.MyGridDet.GetTotalColumnsWidth <= .MyGridDet.Width) Then
                .MyGridSum.Height -= ScrollLength
            End If
            ' The header grid follows the sum grid's width, including the narrowing for the
            ' vertical scrollbar.
            .MyGridHeader.Width = .MyGridSum.Width
        End With

    End Sub

    ''' <summary>
    ''' Builds a multi-line header tooltip, with lines separated by vbCr: code and invoice name,
    ''' charge unit, calculation unit with price, and for _201910 items also the base price and tax
    ''' category.
    ''' </summary>
    Private Function GetToolTip(item As cデータ_登録_有料サービスBase) As String
        Dim kakakuStr As String = " 単価："
        ' When 料金計算単位 contains the name of en料金計算単位.指定, the price comes from the item's initial
        ' amount or is shown as needing to be set. Otherwise it is the amount adjusted for m基準年月,
        ' formatted with "##,##0", so 12345 becomes "12,345".
        If 0 < InStr(item.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
            If item.初期値あり Then
                kakakuStr = kakakuStr & "初期値(" & Format(item.デフォルト金額, "##,##0") & "円)"
            Else
                kakakuStr = kakakuStr & "(設定必要)"
            End If

        Else
            kakakuStr = kakakuStr & "(" & Format(item._金額_日数調整後(m基準年月, -1), "##,##0") & "円)"
        End If
        Dim notHotei As String = ""
        ' Only _201910 items carry a base price and a tax category, so the second price line
        ' appears only for them.
        If TypeOf item Is cデータ_登録_有料サービス_201910 Then
            Dim data As cデータ_登録_有料サービス_201910 = CType(item, cデータ_登録_有料サービス_201910)
            notHotei = vbCr & "本体単価："
            If 0 < InStr(data.料金計算単位, cデータ_登録_有料サービスBase.en料金計算単位.指定.ToString) Then
                If data.初期値あり Then
                    notHotei = notHotei & "初期値(" & Format(data.デフォルト金額_本体, "##,##0") & "円)"
                Else
                    notHotei = notHotei & "(設定必要)"
                End If

            Else
                notHotei = notHotei & "(" & Format(data._金額_本体_日数調整後(m基準年月, -1), "##,##0") & "円)"
            End If
            notHotei = notHotei & vbCr & "税区分：" & data.税区分
        End If
        Dim kakuteiStr As String = ""
        ' In 小規模多機能版, items copied from the previous month or bulk-copied forward are marked
        ' 【一括展開で作成】.
        If FCLib.fc.Is小規模多機能版_認証済み Then
            If item.前月から複写の対象とする OrElse item.日単位の翌月以降への一括複写対象とする Then
                kakuteiStr = "【一括展開で作成】"
            End If
        End If
        Return "コード：(" & item.課金コード & ") " & item._p利用者請求書用課金名称 & vbCr & "課金単位：" & item._p課金単位.ToString & "  " & kakuteiStr & vbCr & "料金計算単位：" & item._p料金計算単位.ToString & kakakuStr & notHotei
    End Function
    ''' <summary>
    ''' Decides whether a user counts as having 実績 under the selected service type. It returns True
    ''' at once when no type is selected. Outside the layout without rooms, it returns True without
    ''' checking.
    ''' </summary>
    Private Function Check実績(_利用者コード As String) As Boolean

        If 0 = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 Then
            Return True
        End If
        Dim kigouServiceList As _SS(Of String) = Nothing

        Dim tgt_Kongetu_sougoushien_service As Integer = 0

        ' In 小規模多機能版 the initially set service type drives the match on 対象_7X_小規模多機能_サービス種別 below.
        ' A result of 0 accepts any record.
        If FCLib.fc.Is小規模多機能版_認証済み Then
            tgt_Kongetu_sougoushien_service = PropIni_.Getサービス種類_初期セット()
        End If

        kigouServiceList = New _SS(Of String)(True)
        ' Covers the selected month from the first day to the last moment of the last day. Each
        ' qualifying record adds to scheduleCount, and outside 小規模多機能版 also adds its service-code
        ' name to kigouServiceList under its service type.
        If mIs全エディション_ただし高齢者住宅版を除く Then
            Dim syoHenMatu, syoHenStt As DateTime
            syoHenStt = FCLib.fc.d日付関係.月初(m基準年月)
            syoHenMatu = FCLib.fc.d日付関係.月末_最終時間(m基準年月)
            Dim scheduleCount As Integer = 0
            ' Single quotes in the user code are doubled before being placed into the query
            ' condition text.
            For Each ado As FCLib.cAdo In New FCLib.SelectAll("T_実績管理_居宅_月間", String.Format("[サービス開始日時] Between '{0}' And '{1}' AND FK_利用者 = '{2}'", syoHenStt, syoHenMatu, _利用者コード.Replace("'", "''")), "", FCLib.fc.AdoObj_Seq)
                Dim sg月間DB As c月間DB_データ
                Dim サービス事業所キー As String
                Dim サービス種類 As String
                Dim 開始日時 As DateTime
                Dim 終了日時 As DateTime
                サービス種類 = Mid(ado.GetString("対象_サービス種類"), 1, 2)
                開始日時 = ado.GetDate("サービス開始日時")
                終了日時 = ado.GetDate("サービス終了日時")
                サービス事業所キー = ado.GetString("FK_サービス事業所")
                ' Records from any 事業所 other than the own one for that service type are ignored.
                If サービス事業所キー <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(サービス種類) Then
                Else
                    sg月間DB = New c月間DB_データ()
                    sg月間DB.LoadData_Ado(ado, en.プランまたは実績.実績)
                    ' Edition-specific type filter: 複合型 keeps only types 77 and 99, and 小規模多機能
                    ' keeps only 73, 75 and 99. Other editions keep every type.
                    If fc_.Is複合型サービス版_認証済み Then
                        If 77 = sg月間DB.Intサービス種類 OrElse 99 = sg月間DB.Intサービス種類 Then
                        Else
                            Continue For
                        End If
                    ElseIf FCLib.fc.Is小規模多機能版_認証済み Then
                        If 73 = sg月間DB.Intサービス種類 OrElse 75 = sg月間DB.Intサービス種類 OrElse 99 = sg月間DB.Intサービス種類 Then

                        Else
                            Continue For
                        End If
                    End If
                    ' 初期加算 rows, 減算独立 rows and 単独算定可能 schedules are not counted as 実績.
                    If sg月間DB.Is地域密着型_7X_初期加算行 Then
                        Continue For
                    End If
                    If sg月間DB.Is地域密着型_7X_減算独立行 Then
                        Continue For
                    End If

                    If sg月間DB.Is単独算定可能スケジュール Then
                        Continue For
                    End If

                    If _利用者コード = sg月間DB.FK_利用者 Then
                        If FCLib.fc.Is小規模多機能版_認証済み Then
                            ' Initial set value and accepted 種別: 11 with 2, 13 with 6, 15 with 1,
                            ' 21 with 3. Any other set value counts nothing in this branch.
                            If 0 = tgt_Kongetu_sougoushien_service OrElse
                               (11 = tgt_Kongetu_sougoushien_service AndAlso 2 = FCLib.fc.ToInt(sg月間DB.対象_7X_小規模多機能_サービス種別)) OrElse
                               (13 = tgt_Kongetu_sougoushien_service AndAlso 6 = FCLib.fc.ToInt(sg月間DB.対象_7X_小規模多機能_サービス種別)) OrElse
                               (15 = tgt_Kongetu_sougoushien_service AndAlso 1 = FCLib.fc.ToInt(sg月間DB.対象_7X_小規模多機能_サービス種別)) OrElse
                               (21 = tgt_Kongetu_sougoushien_service AndAlso 3 = FCLib.fc.ToInt(sg月間DB.対象_7X_小規模多機能_サービス種別)) Then
                                scheduleCount += 1
                            End If
                        Else
                            scheduleCount += 1
                            kigouServiceList(sg月間DB.対象_サービス種類) &= sg月間DB.サービスコード名称 & ","
                        End If

                    End If
                End If

            Next

            ' Medical 実績 rows for the month are read for all users and matched to this user in
            ' code. Each match counts and is filed under service type 13.
            For Each ado As FCLib.cAdo In New FCLib.SelectAll(c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), mTBL.サービス開始日時Between(syoHenStt, syoHenMatu), "", FCLib.fc.AdoObj_Seq)
                Dim au As New c医療_月間DB_データ
                au.LoadData_Ado(ado)
                If au.is単独算定可能スケジュール Then
                    Continue For
                End If
                If _利用者コード = au.FK_利用者 Then
                    scheduleCount += 1
                    kigouServiceList(13) &= "(医療訪問看護)" & ","
                End If
            Next

            ' In 小規模多機能版 the result depends on the count; with no qualifying rows the answer is
            ' False. In 居住モード, Exit Function returns the Boolean default, False.
            If FCLib.fc.Is小規模多機能版_認証済み Then
                If scheduleCount = 0 Then
                    Return False
                End If
            Else
                If FCLib.fc.Is居住モード Then
                    Exit Function
                End If
            End If

            '外部事業所からのパクリ
            Dim shokiSet_MyJigyousyo_Flg As Boolean = False
            ' A user passes only if one of the own offices' service types has collected names and
            ' that type maps to the selected type.
            For Each myJigyou As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                Dim key As String = myJigyou.Key

                If "" <> kigouServiceList(key) Then
                    '●初期セットサービス⇒高齢者なら高齢者サービス設定時　ならそれを含む判定（現状含まれることはない
                    If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 = 78 Then
                        ' Type 78 is compared through the _For78 mappings, with the selection
                        ' written as two digits.
                        If c請求_基本.Get予防To居宅_サービス種類_For78(key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") OrElse
                        c請求_基本.Get総合支援To居宅_サービス種類_For78(key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                            shokiSet_MyJigyousyo_Flg = True
                        End If
                    Else
                        '⇒初期セットされているサービス種類にあったサービス、もしくはこのサービス種類をみるユーザーは含む
                        If c請求_基本.Get予防To居宅_サービス種類(key) = クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 OrElse c請求_基本.Get総合支援To居宅_サービス種類(key) = Format(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, "00") Then
                            ' Outside 78, the 予防→居宅 mapping is compared with the selection as a
                            ' number, and the 総合支援 mapping with the selection written as two
                            ' digits.
                            shokiSet_MyJigyousyo_Flg = True
                        End If
                    End If

                End If
            Next
            If shokiSet_MyJigyousyo_Flg Then

            Else
                Return False
            End If
        End If

        ' Reached when no type is selected is already handled above. Here it covers the room-based
        ' layout, which skips the check, and a successful office match.
        Return True
    End Function


    ''' <summary>
    ''' Startup entry. Fires the month handler with the combo's current item, which performs the
    ''' first full load.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            クライアントForm_cmb基準年月Click(.cmb基準年月, EventArgs.Empty)
        End With
    End Sub


    ''' <summary>
    ''' Mirrors the detail grid's horizontal offset to the sum grid, then the header grid copies the
    ''' sum grid, keeping all three column sets aligned.
    ''' </summary>
    Private Sub クライアントForm_MyGridDetScroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm.MyGridSum.HorizontalScrollingOffset = クライアントForm.MyGridDet.HorizontalScrollingOffset
        クライアントForm.MyGridHeader.HorizontalScrollingOffset = クライアントForm.MyGridSum.HorizontalScrollingOffset

    End Sub

    ''' <summary>
    ''' Same mirroring when the user scrolls the sum grid, which can have its own horizontal
    ''' scrollbar.
    ''' </summary>
    Private Sub クライアントForm_MyGridSumScroll(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm.MyGridDet.HorizontalScrollingOffset = クライアントForm.MyGridSum.HorizontalScrollingOffset
        クライアントForm.MyGridHeader.HorizontalScrollingOffset = クライアントForm.MyGridSum.HorizontalScrollingOffset
    End Sub

    ''' <summary>
    ''' Exports the displayed data as CSV. The user picks the tax mode (税込 or 税抜), the file and
    ''' whether to include a header row. The rows come from DisplayData in the current layout and
    ''' order.
    ''' </summary>
    Private Sub クライアントForm_btnデータCSV出力Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim filename As String = ""

        Dim dlg As New dlg居住サービスCSV出力オプション
        dlg.dlg基準年月 = m基準年月
        ' Cancelling the options dialog ends the export before the file dialog opens. The dialog
        ' is disposed on both paths.
        If dlg.ShowDialog(クライアントForm) = DialogResult.Cancel Then
            dlg.Dispose()
            Exit Sub
        End If

        Dim title As String = ""
        ' If neither radio button is checked, title stays "". createFileName then returns an empty
        ' name, and the tax suffixes are left out.
        If True = dlg.rdo税込み.Checked Then
            title = "税込"
        ElseIf True = dlg.rdo本体.Checked Then
            title = "税抜"
        End If
        dlg.Dispose()
        Try
            ' In the layout without rooms, the file name also includes the short name of the
            ' selected service type when one is chosen.
            With クライアントForm.sfdCSV出力用
                '以下パスの設定（引数にフォームパスを指定できる）
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    .Title = "有料サービス情報のCSVデータを保存するフォルダとファイル名を指定してください。"
                    .FileName = createFileName("有料サービス一覧_利用者別", title)
                    If クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類 <> 0 Then
                        .FileName = createFileName("有料サービス一覧_利用者別_" & c請求_基本.Getサービス種類名称(クライアントForm.Myサービス種類ボタン1._選択済み_サービス種類, en.Getサービス種類名称_オプション.短縮名, False), title)
                    End If
                Else
                    .Title = "居住サービス情報のCSVデータを保存するフォルダとファイル名を指定してください。"
                    .FileName = createFileName("居住サービス一覧_利用者別", title)
                End If

                .CheckPathExists = True
                .InitialDirectory = ""
                .Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"
                If .ShowDialog() = DialogResult.Cancel Then
                    Exit Sub
                End If
                filename = .FileName
            End With

            Dim flgYes As Boolean = False
            ' The header choice must be made before rows are written, because the header, when
            ' present, takes the first slot of strArray.
            If MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                flgYes = True
            End If

            Dim dt As New DataTable
            ' CSV data is taken fresh from DisplayData for the chosen tax mode, following the same
            ' order selection as the grid.
            If mIs全エディション_ただし高齢者住宅版を除く Then
                dt = DisplayData.GetCsvData(title)
            Else
                If True = クライアントForm.radio居室情報登録順.Checked Then
                    dt = DisplayData.GetCsvData_居室順(title)
                Else
                    dt = DisplayData.GetCsvData_名前順(title)
                End If

            End If

            ' With IsCsv True, hidden service columns stay in the table. Only the flag, kana, room
            ' sequence and, when unused, rent columns are removed.
            RemoveColumn(dt, True)
            ' An empty table stops the export with message 1003 before any file is written.
            If dt.Rows.Count = 0 Then
                PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            ' Holds one line per row plus the header. The ReDim below trims it to the lines
            ' written.
            Dim strArray(dt.Rows.Count) As String
            ' point is the index of the last filled slot. It starts at −1, so the first line
            ' written, header or data, goes to index 0.
            Dim point As Integer = -1


            If flgYes Then
                point += 1
                Dim strTitle As String = ""
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    strTitle = """利用者名""," & """当月請求合計" & createTaxModeName(title) & """"
                Else
                    strTitle = """居住者名""," & """居室情報""," & """当月請求合計" & createTaxModeName(title) & """"
                    If mCashManager.m初期値情報.各種登録情報_部屋情報の家賃を使う Then
                        strTitle &= ",""家賃" & createTaxTypeName("非課税") & """"
                    End If
                End If
                ' The header is assembled in the same order as the data columns. For each service
                ' there are 単価, then 日数 for month-unit or 個数 otherwise, then 金額. From 201910 the
                ' labels carry a tax-type suffix.
                For Each Sabisu As cデータ_登録_有料サービスBase In mカラム_有料サービス_リスト
                    If mIs全エディション_ただし高齢者住宅版を除く Then
                        If mカラム_非表示.Contains(Sabisu) Then
                            Continue For
                        End If
                    End If
                    ' From 201910 only _201910 items get header columns. Any other item type adds
                    ' nothing here.
                    If FCLib.fc.d日付関係.西暦YM_Int(m基準年月) >= 201910 Then
                        If TypeOf Sabisu Is cデータ_登録_有料サービス_201910 Then
                            Dim sb As cデータ_登録_有料サービス_201910 = CType(Sabisu, cデータ_登録_有料サービス_201910)

                            strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName(sb.税区分) & "／単価"""
                            If Sabisu._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                                strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName(sb.税区分) & "／日数"""
                            Else
                                strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName(sb.税区分) & "／個数"""
                            End If
                            strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName(sb.税区分) & "／金額"""
                            ' For reduced-rate food items, a second set of three columns labelled
                            ' 課税 is added only when the table has a "／個数_課税" column for that code.
                            If sb.税区分_軽減税率_食事関連項目 Then

                                If dt.Columns.Contains(Sabisu.課金コード & "／個数_課税") Then
                                    strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName("課税") & "／単価"""
                                    If Sabisu._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                                        strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName("課税") & "／日数"""
                                    Else
                                        strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName("課税") & "／個数"""
                                    End If
                                    strTitle = strTitle & ",""" & Sabisu.課金名称 & createTaxTypeName("課税") & "／金額"""
                                End If
                            End If
                        End If
                    Else
                        ' Before 201910 the same three labels are written without tax suffixes.
                        strTitle &= ",""" & Sabisu.課金名称 & "／単価"""
                        If Sabisu._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 Then
                            strTitle &= ",""" & Sabisu.課金名称 & "／日数"""
                        Else
                            strTitle &= ",""" & Sabisu.課金名称 & "／個数"""
                        End If
                        strTitle &= ",""" & Sabisu.課金名称 & "／金額"""
                    End If
                Next
                strArray(point) = strTitle
            End If
            ' Each row becomes one line: every value in double quotes, joined by commas, in table
            ' column order.
            For i As Integer = 0 To dt.Rows.Count - 1
                point += 1
                Dim dataStr As String = ""
                For oo As Integer = 0 To dt.Columns.Count - 1
                    If oo > 0 Then
                        dataStr += ","
                    End If
                    dataStr += """"
                    dataStr += dt.Rows(i)(oo).ToString
                    dataStr += """"
                Next
                strArray(point) = dataStr
            Next
            ' Without a header row, the last slot is unused, so the array is trimmed to index
            ' point before writing.
            ReDim Preserve strArray(point)
            ' Success is reported with message 3950, naming the data kind for the current layout.
            ' A False return usually means the file is open elsewhere, which the failure message
            ' tells the user.
            If FCLib.cCsvFile.WriteAll(strArray, filename, Nothing) Then
                If mIs全エディション_ただし高齢者住宅版を除く Then
                    PropMsg.Show("3950", MsgBoxStyle.OkOnly, "有料サービス情報")
                Else
                    PropMsg.Show("3950", MsgBoxStyle.OkOnly, "居住サービス情報")
                End If
            Else
                MsgBox(filename & "のCSV出力に失敗しました。" + vbCrLf + "ファイルを開いている場合は閉じてから操作してください。")
            End If

        Catch ex As Exception

            ' Errors from the dialogs, data building or writing are all reported here with the
            ' exception message.
            MsgBox("CSVファイルの書き出しに失敗しました。" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the base month as yyMM and a tax-mode suffix to the base name. Any mode other than
    ''' 税込 or 税抜 returns an empty file name.
    ''' </summary>
    Private Function createFileName(baseName As String, mode As String) As String
        Dim fileName As String = ""
        Select Case mode
            Case "税込"
                fileName = baseName & m基準年月.ToString("yyMM") & "_税込み価格"
            Case "税抜"
                fileName = baseName & m基準年月.ToString("yyMM") & "_税抜き本体価格"
        End Select
        Return fileName
    End Function
    ''' <summary>
    ''' Returns a label suffix for the monthly total from 201910 on: 税込 gives （概算） and 税抜 gives
    ''' （税抜き）. Earlier months and other modes get "".
    ''' </summary>
    Private Function createTaxModeName(mode As String) As String
        Dim kei As String = ""
        If FCLib.fc.d日付関係.西暦YM_Int(m基準年月) >= 201910 Then
            Select Case mode
                Case "税込"
                    kei = "（概算）"
                Case "税抜"
                    kei = "（税抜き）"
            End Select
        End If
        Return kei
    End Function
    ''' <summary>
    ''' Maps a tax category to a short header suffix from 201910 on: 課税 gives （課）, 非課税 gives （非）,
    ''' 軽減税率 gives （軽）, 対象外 gives （―）. Unknown categories and earlier months give "".
    ''' </summary>
    Private Function createTaxTypeName(kbn As String) As String
        Dim kei As String = ""
        If FCLib.fc.d日付関係.西暦YM_Int(m基準年月) >= 201910 Then
            Select Case kbn
                Case "課税"
                    kei = "（課）"
                Case "非課税"
                    kei = "（非）"
                Case "軽減税率"
                    kei = "（軽）"
                Case "対象外"
                    kei = "（―）"
                Case Else
                    kei = ""
            End Select
        End If
        Return kei
    End Function

End Class
