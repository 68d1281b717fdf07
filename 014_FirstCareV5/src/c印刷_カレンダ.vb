''' <summary>
''' Builds the printable monthly service-schedule calendar for one care recipient as a list of
''' positioned print cells. printカレンダ first calls makeCalendarData, which rebuilds the shared
''' mCalendarData grid from the recipient's planned schedule rows through AddData. Under a debug
''' setting it also adds medical home-nursing plan entries. It then calls printCalendarPersonal,
''' which lays out the title, weekday header, a six-week day grid, footer notes, office details and
''' a list of period entries, reading the grid by day. editContents turns one grid entry into time
''' and service text for a day cell. The grid is a field that makeCalendarData resets, so for each
''' recipient the make step must run before the print step.
''' </summary>
Public Class c印刷_カレンダ

    ''' <summary>
    ''' Grid indexed by day of month (1 to 31) and slot. The print code reads slot 0 of a day for
    ''' its stay/period flag, dates and name, and slots 1 to 16 for the entries listed in that day's
    ''' cell. It reads row 0, slots 1 to 16, for month-wide period entries. Every cell is replaced
    ''' with a new object at the start of makeCalendarData.
    ''' </summary>
    Dim mCalendarData(31, 16) As c印刷_データ_カレンダ

    Public Sub New()
        '何もなし
    End Sub

    ''' <summary>
    ''' Fills the grid, lays out the cells into a fresh list and hands that list to the caller's
    ''' collections. The list is always appended to pAllDataList. When groupKeysBy印刷CellList is
    ''' given, the same list instance becomes its key. Because List(Of T) compares by reference,
    ''' each call's new list is a distinct key for Dictionary.Add.
    ''' </summary>
    Public Sub printカレンダ(ByVal i請求_利用者情報 As c請求_利用者情報, ByVal pAllDataList As List(Of List(Of c印刷_Cell)), ByVal groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), c印刷_利用提供票_別表.GroupKey))
        makeCalendarData(i請求_利用者情報)
        Dim dataList As New List(Of c印刷_Cell)
        printCalendarPersonal(i請求_利用者情報, dataList)
        ' printCalendarPersonal always adds the era-name title cell first, so Item(0) is that
        ' cell. The prefix and suffix mark where this calendar's cells start within the combined
        ' output.
        If dataList.Item(0) IsNot Nothing Then
            dataList.Item(0).prefix = "0000000000"
            dataList.Item(0).Suffix = "Calendar"
        End If
        pAllDataList.Add(dataList)
        If groupKeysBy印刷CellList IsNot Nothing Then
            ' The key marks these cells as the main table of the planned-calendar form for this
            ' recipient; the remaining key parts are passed as Nothing.
            Dim groupKey As c印刷_利用提供票_別表.GroupKey = New c印刷_利用提供票_別表.GroupKey(i請求_利用者情報, c印刷_利用提供票_別表.帳票種別.予定カレンダー, c印刷_利用提供票_別表.表種別.本表, Nothing, Nothing, Nothing)
            groupKeysBy印刷CellList.Add(dataList, groupKey)
        End If
    End Sub

    ''' <summary>
    ''' Fills mCalendarData by passing each qualifying schedule occurrence, together with the whole
    ''' grid, to AddData on the grid's origin cell; where entries land in days and slots is decided
    ''' inside AddData. Welfare-equipment rows go in once with their own start and end. Other rows
    ''' go in once per marked day of the month. Medical home-nursing entries are added afterwards,
    ''' and only when the debug setting is on.
    ''' </summary>
    Private Sub makeCalendarData(ByVal i請求_利用者情報 As c請求_利用者情報)

        Dim d As Integer
        Dim s As Integer
        Dim intHaba As Integer
        Dim d時間_From As DateTime
        Dim d時間_To As DateTime
        Dim dFrom As DateTime
        Dim dTo As DateTime
        Dim strサービス種類名称 As String

        ' Declared outside the loops and reset only inside the edition check below. When neither
        ' edition is authenticated, it stays 未定義 for every AddData call.
        Dim 小規模多機能サービス種別 As en.小規模多機能サービス種別
        '-------------------------------------------------------------------------------
        '①データ用の配列を初期化する
        '-------------------------------------------------------------------------------
        小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
        ' Replaces all 32 by 17 cells with new objects, so entries from a previous recipient
        ' cannot carry into this calendar.
        For d = 0 To 31
            For s = 0 To 16
                mCalendarData(d, s) = New c印刷_データ_カレンダ
            Next s
        Next d
        '-------------------------------------------------------------------------------
        '②構成要素よりカレンダ用データを作る
        '-------------------------------------------------------------------------------
        For Each w As c請求_基本 In i請求_利用者情報.予定_提供票リスト
            With w
                ' The type name is built before the skip checks, so it is computed even for rows
                ' that are then skipped.
                strサービス種類名称 = c請求_基本.Getサービス種類名称(.サービス種類, en.Getサービス種類名称_オプション.番号つき)
                ' Add-on, regional, staff-improvement, night-visit base and standalone-billable
                ' rows are dropped here and never reach AddData.
                If .Isオプション行 Then Continue For
                If .Is特地加算行や中山間地域行 Then Continue For
                If .Is介護職員処遇改善加算行 Then Continue For
                If .Is介護職員等特定処遇改善加算行 Then Continue For
                If .Is夜間訪問_基本_スケジュール Then Continue For
                If .Is単独算定可能スケジュール Then Continue For

                ' Welfare-equipment rows are not expanded by day: one AddData call with the row's
                ' own start and end, no period dates and unknown visiting content.
                If .Is福祉用具 Then
                    d時間_From = .サービス開始_日時
                    d時間_To = .サービス終了_日時
                    '対象サービス(あくまでaf_サービス_IDでの1行分なのだ)
                    mCalendarData(0, 0).AddData(mCalendarData, d時間_From, d時間_To, strサービス種類名称, .サービスコード, .サービス名称, .サービス名称, DateTime.MinValue, DateTime.MinValue, False, "", "", en.小規模多機能サービス種別.未定義, False, _
                        c印刷_データ_カレンダ.訪問介護看護_サービス内容.不明)
                Else
                    ' intHaba holds the previous day's count and is reset for each schedule row,
                    ' so a run of consecutive marked days is recognised only at its first day.
                    intHaba = 0 '１行でぶち抜きとかの場合幅がでる
                    For day As Integer = 1 To 31
                        ' Row 8 of the day list is read as the count for each day; a day is
                        ' processed only when that count is positive.
                        If .日付リスト.サービス日(8, day) > 0 Then
                            If mCalendarData(0, 0) Is Nothing Then
                                mCalendarData(0, 0) = New c印刷_データ_カレンダ
                            End If
                            ' Rebuilds this occurrence's start from three parts: the row's era
                            ' year and month, the loop's day number and the row's start time of
                            ' day.
                            d時間_From = DateJp.CDate(fc.d日付関係.和暦YM(.サービス開始_日時) & day & "日" & " " & fc.d日付関係.時間HM(.サービス開始_日時))

                            ' The HH:mm strings compare in time order, so an end earlier than the
                            ' start means the visit crosses midnight. Example: start 22:00 and end
                            ' 06:00 on day 5 give From = day 5 22:00 and To = day 6 06:00. Start
                            ' 09:00 and end 10:00 keep To on day 5.
                            If fc.d日付関係.時間HM(d時間_From) > fc.d日付関係.時間HM(.サービス終了_日時) Then
                                d時間_To = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(d時間_From, 1)) & " " & fc.d日付関係.時間HM(.サービス終了_日時))
                            Else
                                d時間_To = DateJp.CDate(fc.d日付関係.西暦YMD(d時間_From) & " " & fc.d日付関係.時間HM(.サービス終了_日時))
                            End If

                            ' Reset for every day, so only the first day of a run carries period
                            ' dates; other days pass the default DateTime.
                            dFrom = Nothing : dTo = Nothing
                            If .Is地域密着型_7X_初期加算行 OrElse .Is期間あり_スケジュール OrElse .Is単独算定可能スケジュール Then
                                ' intHaba still holds the previous day's count here, so this
                                ' branch runs only when the previous day was not marked.
                                If intHaba = 0 Then
                                    dFrom = DateJp.CDate(fc.d日付関係.和暦YM(.サービス開始_日時) & day & "日")

                                    ' Scans forward to the last consecutive marked day. Example:
                                    ' with days 3, 4 and 5 marked and day 6 not, day 3's pass sets
                                    ' dFrom = day 3 and dTo = day 5. On days 4 and 5 intHaba is
                                    ' positive, so both stay at their default. A run reaching day
                                    ' 31 ends there without reading index 32.
                                    For i As Integer = day To 31
                                        If i = 31 Then
                                            dTo = DateJp.CDate(fc.d日付関係.和暦YM(.サービス開始_日時) & i & "日")
                                            Exit For
                                        End If

                                        If .日付リスト.サービス日(8, i + 1) = 0 Then
                                            dTo = DateJp.CDate(fc.d日付関係.和暦YM(.サービス開始_日時) & i & "日")
                                            Exit For
                                        End If
                                    Next

                                End If
                            End If
                            Dim サービス名称 As String = .サービス名称
                            ' For uninsured services the printed name comes from the cached
                            ' uninsured-service definition. One of two lookups is used, chosen by
                            ' whether the row's year-month integer is below the threshold in the
                            ' code.
                            If .Is保険外サービス Then
                                Dim v保険外サービス情報 As cデータ_登録_保険外サービスBase = Nothing
                                If fc.d日付関係.西暦YM_Int(.サービス開始_日時) < 201910 Then
                                    v保険外サービス情報 = mCashManager.Get保険外サービス情報(.保険外コード)
                                Else
                                    v保険外サービス情報 = mCashManager.Get保険外サービス情報_201910(.保険外コード)
                                End If
                                ' Continue For here continues the day loop. This day is skipped,
                                ' and the intHaba update at the end of the loop does not run for
                                ' it.
                                If v保険外サービス情報.axf Then
                                    Continue For
                                Else
                                    サービス名称 = v保険外サービス情報.課金名称
                                End If
                            End If

                            ' Classification applies only in the two edition modes. The ElseIf
                            ' chain keeps the first matching kind. The nursing-visit check then
                            ' runs on its own and overrides whatever the chain chose.
                            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                                小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
                                If .Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.通所
                                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問
                                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊
                                ElseIf .Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.看取り
                                ElseIf .Is小規模多機能_期間_スケジュール Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.初期加算
                                ElseIf .Is小規模系短期利用スケジュール Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.短期利用
                                End If
                                If .Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                                    小規模多機能サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護
                                End If
                            End If

                            Dim enSyou As c印刷_データ_カレンダ.訪問介護看護_サービス内容 = c印刷_データ_カレンダ.訪問介護看護_サービス内容.不明
                            ' For service type 76, the visiting content comes from the monthly
                            ' plan list. The first entry matching on type, office, start and end
                            ' time of day, and day of month decides it; with no match it stays 不明.
                            If 76 = .intサービス種類 Then
                                For Each t月間DB_データ As c月間DB_データ In i請求_利用者情報.DB月間プラン_リスト
                                    If .intサービス種類 = t月間DB_データ.Intサービス種類 AndAlso .FK_事業所 = t月間DB_データ.FK_サービス事業所 AndAlso
                                        fc.d日付関係.時間HM(.サービス開始_日時) = fc.d日付関係.時間HM(t月間DB_データ.サービス開始日時) AndAlso
                                        fc.d日付関係.時間HM(.サービス終了_日時) = fc.d日付関係.時間HM(t月間DB_データ.サービス終了日時) AndAlso
                                        day = fc.d日付関係.日付D_Int(t月間DB_データ.サービス開始日時) Then

                                        ' 随時対応 is tested first because it also contains 随時;
                                        ' testing 随時 first would classify those entries as visit
                                        ' kinds.
                                        If InStr(t月間DB_データ.対象_7X_小規模多機能_サービス種別, "随時対応") > 0 Then
                                            enSyou = c印刷_データ_カレンダ.訪問介護看護_サービス内容.随時対応
                                        ElseIf t月間DB_データ.対象_76_訪問介護看護_看護サービス Then
                                            If InStr(t月間DB_データ.対象_7X_小規模多機能_サービス種別, "随時") > 0 Then
                                                enSyou = c印刷_データ_カレンダ.訪問介護看護_サービス内容.随時訪問_看護サービス
                                            Else
                                                enSyou = c印刷_データ_カレンダ.訪問介護看護_サービス内容.定期巡回_看護サービス
                                            End If
                                        Else
                                            If InStr(t月間DB_データ.対象_7X_小規模多機能_サービス種別, "随時") > 0 Then
                                                enSyou = c印刷_データ_カレンダ.訪問介護看護_サービス内容.随時訪問_介護サービス
                                            Else
                                                enSyou = c印刷_データ_カレンダ.訪問介護看護_サービス内容.定期巡回_介護サービス
                                            End If
                                        End If
                                        Exit For
                                    End If
                                Next
                            End If

                            ' The flag after the period dates is true for small-multifunction
                            ' period schedules and regional 7X initial-add rows. サービス名称 may
                            ' already hold the uninsured billing name, while .サービス名称 still passes
                            ' the row's original name.
                            mCalendarData(0, 0).AddData(mCalendarData, d時間_From, d時間_To, strサービス種類名称, .サービスコード, .サービス名称, "17syurui?", dFrom, dTo, (.Is小規模多機能_期間_スケジュール OrElse .Is地域密着型_7X_初期加算行), サービス名称, "", 小規模多機能サービス種別, False, enSyou)
                        End If
                        ' Updated for every day reached here, including days with a zero count, so
                        ' the next day can tell whether this one was marked.
                        intHaba = .日付リスト.サービス日(8, day)
                    Next day
                End If

            End With
            '-------------------------------------------------------------------------------
        Next w
        '医療保険の訪看ステーションの場合もここで処理
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            ' Adds only entries that have a medical home-nursing code and attached medical data,
            ' minus the listed codes. They use the medical data's own start and end, and pass True
            ' in the flag position where the other calls pass False.
            For Each t月間DB_データ As c月間DB_データ In i請求_利用者情報.DB月間プラン_リスト
                If mAdo_Welnolio.Is医療訪問看護_サービスコード(t月間DB_データ.対象_サービス種類, t月間DB_データ.対象_サービスコード) = False OrElse t月間DB_データ._医療_月間DB_データ Is Nothing Then
                    Continue For
                ElseIf t月間DB_データ.対象_サービスコード = c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費 OrElse t月間DB_データ.対象_サービスコード = "B402" OrElse t月間DB_データ.対象_サービスコード = "B403" OrElse t月間DB_データ.対象_サービスコード = c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費 OrElse t月間DB_データ.対象_サービスコード = "B502" Then
                    'こいつらは外す
                    Continue For
                End If
                If mCalendarData(0, 0) Is Nothing Then
                    mCalendarData(0, 0) = New c印刷_データ_カレンダ
                End If
                With t月間DB_データ._医療_月間DB_データ
                    mCalendarData(0, 0).AddData(mCalendarData, .サービス開始日時, .サービス終了日時, t月間DB_データ.対象_サービス種類, t月間DB_データ.対象_サービスコード, t月間DB_データ.対象_サービスコード名称, "", DateTime.MinValue, DateTime.MinValue, False, "", "", en.小規模多機能サービス種別.未定義, True, c印刷_データ_カレンダ.訪問介護看護_サービス内容.不明)
                End With
            Next
        End If
        '-------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Appends every print cell of the calendar page to pd. Each cell is placed either explicitly
    ''' or by CellCopy from an earlier cell in the horizontal, vertical or no direction. Several
    ''' locals hold indexes into pd so later cells can copy from the right anchor, so the order in
    ''' which cells are added matters. Period entries, gathered from day cells and from the grid's
    ''' row 0, are printed last as a list under the grid.
    ''' </summary>
    Private Sub printCalendarPersonal(ByVal i請求_利用者情報 As c請求_利用者情報, ByVal pd As List(Of c印刷_Cell))

        Dim r() As String = New String() {""}

        '-------------------------------------------------------------------------------
        '①初期処理
        '-------------------------------------------------------------------------------
        '印刷対象年月取得
        '色
        Dim c1 As Color
        ' Light gray background for day numbers whose slot-0 entry is marked IsNyusyo.
        c1 = Color.FromArgb(212, 212, 212)
        '各種値
        Dim intFontSize2 As Integer     'コンテンツのフォントサイズ
        Dim sngH曜日 As Integer
        Dim sng縦頭 As Integer

        ' Index 0 is an empty placeholder and period-entry lines are stored from index 1, so
        ' UBound equals the number of entries.
        Dim s初期加算のセル() As String = New String() {""}
        Dim 初期加算のセル番号 As Integer
        Dim 週頭のセル番号 As Integer
        Dim 前日のセル番号 As Integer

        ' Right edge of the layout; the weekday column width and the creation-date cell are both
        ' derived from it.
        Dim intW右端 As Integer = 2770
        Dim intW曜日 As Integer
        Dim sng横各日 As Integer
        Dim sng高 As Integer
        Dim sng高各日 As Integer
        Dim sng横 As Single

        sng縦頭 = 800
        sng横各日 = 1620
        sng高 = 30
        sng高各日 = 0

        Dim c As c印刷_Cell
        c = New c印刷_Cell
        pd.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = True
            .FrameBold = 0
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央揃え
            .NoFrame = True
            ' Takes the first two characters of the target month's era-year string as the era
            ' label. This cell is later kept in c2 as the style template for the 年 and 月 labels.
            .Text1 = Mid(fc.d日付関係.和暦Y(FCLib.PropRes.DlgPrintTaisyoNengetu), 1, 2)
            .left = 500
            .top = 60
            .height = 0
            .width = 100
        End With
        '"年"
        Dim c2 As c印刷_Cell
        ' c2 keeps the era cell and c3 keeps the year-number cell, so the label and number cells
        ' that follow can copy their fonts and sizes.
        c2 = c
        c = c.CellCopy(c, pd, FCLib.en.印刷セル_コピー方向.水平)

        With c
            .FontName = "Times New Roman"
            .Fontsize = 21
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央揃え
            .top = 75
            .height = 0
            .width = 110
            Dim s年 As String
            s年 = fc.d日付関係.GetJapaneseEraYearAs元Or00(FCLib.PropRes.DlgPrintTaisyoNengetu)
            ' When the year text is 元, it goes on an extra copy of this cell at 18 points instead
            ' of on the cell itself.
            If s年 = "元" Then
                With c.CellCopy(c, pd, FCLib.en.印刷セル_コピー方向.なし)
                    .Fontsize = 18
                    .Text1 = s年
                End With
            Else
                .Text1 = s年
            End If
        End With
        Dim intW1 As Integer
        ' intW1 is the running x position: each following title cell starts where the previous one
        ' ends, then advances it by its own width.
        intW1 = c.left + c.width
        Dim c3 As c印刷_Cell
        c3 = c
        c = c.CellCopy(c2, pd, FCLib.en.印刷セル_コピー方向.水平)

        With c
            .Text1 = "年"
            .left = intW1
            .width = 50
            intW1 = .left + .width
        End With
        '月
        c = c.CellCopy(c3, pd, FCLib.en.印刷セル_コピー方向.水平)
        With c
            ' The month number copies the year-number cell's style through c3 and takes two
            ' characters from position 6 of the formatted year-month string.
            .Text1 = Mid(fc.d日付関係.和暦YM_YearAsNumber(FCLib.PropRes.DlgPrintTaisyoNengetu), 6, 2)
            .left = intW1
            intW1 = .left + .width
        End With
        '"月"
        c = c.CellCopy(c2, pd, FCLib.en.印刷セル_コピー方向.水平)

        With c
            .Text1 = "月"
            .left = intW1
            .width = 50
            intW1 = .left + .width
        End With
        '名前と作成年月日
        c = New c印刷_Cell
        pd.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            ' Names longer than 8 characters drop to 12 points so the title fits on the line.
            If Len(i請求_利用者情報.氏名) > 8 Then
                .Fontsize = 12
            End If
            .FontBold = True
            .Text1 = "  " & i請求_利用者情報.氏名 & " 様 "
            ' In service-office mode, 提供 is inserted into the title.
            If FCLib.PropRes.IsServiceJigyosyoMode Then
                .Text1 = .Text1 & "提供"
            End If
            .Text1 = .Text1 & "サービス予定カレンダー"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央揃え
            .NoFrame = True
            .left = intW1
            .top = c2.top
            .height = 0
            .width = 0
        End With
        '作成日
        c = New c印刷_Cell
        pd.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FrameBold = 0
            ' Uses the dialog's print date unless it is a null date, in which case today's date is
            ' used. The zero-width, right-aligned cell is anchored at the right edge.
            .Text1 = fc.d日付関係.和暦YMD(DateJp.CDate(IIf(isNullDate(FCLib.PropRes.DlgPrintDate), fc.d日付関係.当日(False), FCLib.PropRes.DlgPrintDate))) & " 作成"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央揃え
            .left = intW右端
            .top = 65
            .height = 0
            .width = 0
            .NoFrame = True
        End With
        '-------------------------------------------------------------------------------
        '②項目（日曜や月曜や予定の内容）の作成
        '-------------------------------------------------------------------------------
        intW曜日 = CInt(Fix(intW右端 / 7))
        sngH曜日 = 270
        intFontSize2 = 2
        '１行目
        '日曜から来る
        Dim f As Date
        f = DateSerial(fc.d日付関係.西暦Y_Int(FCLib.PropRes.DlgPrintTaisyoNengetu), fc.d日付関係.西暦M_Int(FCLib.PropRes.DlgPrintTaisyoNengetu), 1)
        ' Steps back one day at a time until the date is a Sunday, so the grid starts on the
        ' Sunday on or before the 1st. Example: if the 1st is a Wednesday, f moves back three days
        ' into the previous month, and those three cells are drawn as non-current days.
        Do While DatePart("w", f) <> 1
            f = DateSerial(fc.d日付関係.西暦Y_Int(f), fc.d日付関係.西暦M_Int(f), fc.d日付関係.日付D_Int(f) - 1)
        Loop
        Dim 曜日 As String() = New String() {""}
        曜日 = Split(" /日曜日/月曜日/火曜日/水曜日/木曜日/金曜日/土曜日", "/")
        Dim sng縦 As Integer

        sng縦 = 70
        ' Sunday header cell in red. Its index is stored in 初期加算のセル番号 and becomes the anchor for
        ' the first week row.
        c = New c印刷_Cell
        pd.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = 曜日(1)
            .FontColor = Color.Red
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央揃え
            .FrameBold = intFontSize2
            .left = 0
            .top = sng縦
            .height = 50
            .width = intW曜日
            初期加算のセル番号 = pd.Count - 1
        End With
        ' Each remaining weekday header is a horizontal copy of the previous one; only i = 7 is
        ' blue.
        For i As Integer = 2 To UBound(曜日)
            c = c.CellCopy(c, pd, FCLib.en.印刷セル_コピー方向.水平)
            With c
                .Text1 = 曜日(i)
                .FrameBold = intFontSize2
                If i = 7 Then
                    .FontColor = Color.Blue
                Else
                    .FontColor = Color.Black
                End If
            End With
        Next
        'このループから以降日がかわる
        Dim bフラグ初期加算処理 As Boolean = False
        ' Six week rows of seven days. The loop breaks at week 6 day 3, so at most 37 day cells
        ' are drawn. Example: a 31-day month starting on Saturday needs 6 leading cells plus 31
        ' days, and its last day lands exactly on week 6 day 2.
        For intWeek As Integer = 1 To 6 '週
            For intDay As Integer = 1 To 7 '日
                Dim 上 As Integer
                Dim cPre As c印刷_Cell
                Dim cコンテンツ As c印刷_Cell

                ' The first day cell is a vertical copy of the Sunday header with the full day
                ' height. Each later week starts as a vertical copy of the previous week's first
                ' cell, and other days copy the previous day's frame horizontally.
                If intWeek = 1 And intDay = 1 Then
                    cPre = pd.Item(初期加算のセル番号)
                    c = c.CellCopy(cPre, pd, FCLib.en.印刷セル_コピー方向.垂直)
                    With c
                        .height = sngH曜日
                        .FrameBold = intFontSize2
                        週頭のセル番号 = pd.Count - 1
                    End With
                ElseIf intDay = 1 Then
                    cPre = pd.Item(週頭のセル番号)
                    'ケツ合わせ
                    c = c.CellCopy(cPre, pd, FCLib.en.印刷セル_コピー方向.垂直)
                    With c
                        .FrameBold = intFontSize2
                        週頭のセル番号 = pd.Count - 1
                    End With
                Else

                    cPre = pd.Item(前日のセル番号)
                    c = c.CellCopy(cPre, pd, FCLib.en.印刷セル_コピー方向.水平)
                    c.FrameBold = intFontSize2
                    ' At week 6 day 3 the frame is widened to five columns. The rest of the last
                    ' row holds the footer note and the office block instead of day cells.
                    If intWeek = 6 And intDay = 3 Then
                        c.width = c.width * 5
                        c = c.CellCopy(c, pd, FCLib.en.印刷セル_コピー方向.垂直)
                        With c
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 8
                            .FontBold = False
                            .FontColor = Color.Black
                            .height = 0
                            .top = 1500
                            .left = 2770
                            .width = 0
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え
                            ' bフラグ初期加算処理 was set while drawing earlier day cells, so the
                            ' initial-add note appears only if some day showed an initial-add or
                            ' 定期巡回 name. Otherwise, outside the small-multifunction edition, the
                            ' 通院乗降 note is printed, matching editContents showing only the start
                            ' time for those visits.
                            If fc.Is小規模多機能版_認証済み Then
                                If bフラグ初期加算処理 Then
                                    .left = 2740
                                    .Text1 = "※初期加算とは、基本的サービスをご利用されて" & vbNewLine & "　から３０日間算定ができる加算となります。"
                                Else
                                    .Text1 = ""
                                End If
                            Else
                                If bフラグ初期加算処理 Then
                                    .left = 2740
                                    .Text1 = "※初期加算とは、基本的サービスをご利用されて" & vbNewLine & "　から３０日間算定ができる加算となります。"
                                Else
                                    .Text1 = " ※通院乗降の場合は開始時間のみ印刷されます。"
                                End If
                            End If
                            .NoFrame = True
                        End With

                        Dim service種類 As Integer = 43
                        If i請求_利用者情報.保険証情報.Is予防 Then
                            service種類 = 46  '一応事業所名取得のコードについては予防では46とする(介護系では43とする)
                        End If
                        Dim 郵便番号 As String = ""
                        Dim 都道府県 As String = ""
                        Dim 市区町村 As String = ""
                        Dim その他 As String = ""
                        Dim その他2 As String = ""
                        Dim TEL As String = ""
                        Dim FAX As String = ""
                        Dim ServiceJigyosyoName As String = ""
                        Dim cサービス事業所情報 As cCashJigyosyo = Nothing
                        ' In care-plan support mode the office details are always filled.
                        ' Otherwise the own office is looked up by type, and its address, phone
                        ' and name are filled only when the calendar office-name setting is on; if
                        ' it is off they stay empty.
                        If fc.Is居宅支援モード Then
                            cサービス事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(service種類))
                            With cサービス事業所情報
                                郵便番号 = .住所_郵便番号
                                都道府県 = .住所_都道府県
                                市区町村 = .住所_市区町村
                                その他 = .住所_その他
                                その他2 = .住所_その他2
                                TEL = .TEL
                                FAX = .FAX
                                ServiceJigyosyoName = .GetKobetuMeisyo(service種類)
                            End With
                        Else
                            Dim fk_保険者 As String = ""
                            Dim fk_事業所 As String = ""
                            ' fk_保険者 and fk_事業所 are passed by reference and receive the own
                            ' office's keys for the chosen service type.
                            mCashManager.mJisyaJoho.Get_New_JikoJigyosyoNo(service種類, fk_保険者, fk_事業所)
                            cサービス事業所情報 = mCashManager.Get_サービス事業所情報_PK_Key(fk_事業所)
                            If FCLib.PropIni.Is印刷_提供モード_カレンダー事業所名印刷 Then
                                With cサービス事業所情報
                                    郵便番号 = .住所_郵便番号
                                    都道府県 = .住所_都道府県
                                    市区町村 = .住所_市区町村
                                    その他 = .住所_その他
                                    その他2 = .住所_その他2
                                    TEL = .TEL
                                    FAX = .FAX
                                    ServiceJigyosyoName = .GetKobetuMeisyo(service種類)
                                End With
                            End If
                        End If

                        Dim c施設の住所_保険外A As c印刷_Cell = New c印刷_Cell
                        pd.Add(c施設の住所_保険外A)
                        c = c施設の住所_保険外A
                        With c施設の住所_保険外A
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 9
                            .FontBold = False
                            Dim s住所s() As String
                            ' Splits the address into two lines of at most 29 characters. A first
                            ' line that is only 〒 means the postal code was empty, so it is
                            ' blanked.
                            s住所s = fc.s文字関係.住所_2行分の編集(Trim("〒" & 郵便番号), 都道府県, 市区町村, その他, その他2, 29)
                            If "〒" = Trim(s住所s(0)) Then
                                s住所s(0) = ""
                            End If

                            ' A two-line address uses Text1 and Text2; a one-line address goes in
                            ' Text2.
                            If "" <> s住所s(1) Then
                                .Text1 = s住所s(0)
                                .Text2 = s住所s(1)
                            Else
                                .Text2 = s住所s(0)
                            End If
                            .Text3 = ""
                            ' TEL and FAX are added only when present, so an office without either
                            ' prints an empty third line.
                            If "" <> TEL Then
                                .Text3 = .Text3 & "TEL:" & TEL & "    "
                            End If
                            If "" <> FAX Then
                                .Text3 = .Text3 & "FAX:" & FAX
                            End If
                            .left = 1800
                            .height = 30
                            .top = 1656
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
                            .NoFrame = True
                        End With

                        Dim c施設名称_保険外B As c印刷_Cell = New c印刷_Cell
                        pd.Add(c施設名称_保険外B)
                        c = c施設名称_保険外B
                        With c施設名称_保険外B
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 12
                            .FontBold = True
                            .Text1 = ServiceJigyosyoName
                            ' Names over 22 characters are wrapped at 22 per line. ReDim Preserve
                            ' r(3) makes index 3 readable even when the split returned fewer
                            ' lines. If a third line is still needed, the name is rewrapped at 26
                            ' per line in 10 points.
                            If Len(.Text1) > 22 Then
                                r = m印刷処理.MakeSentence(ServiceJigyosyoName, 22, vbNewLine)
                                ReDim Preserve r(3)
                                .Text1 = r(1)
                                .Text2 = r(2)
                                If "" <> r(3) Then
                                    .FontName = "ＭＳ ゴシック"
                                    .Fontsize = 10
                                    r = m印刷処理.MakeSentence(ServiceJigyosyoName, 26, vbNewLine)
                                    .Text1 = r(1)
                                    .Text2 = r(2)
                                End If
                            End If
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
                            .NoFrame = True
                            .left = 1750
                            .height = 40
                            .top = 1576
                        End With

                        ' Leaves the day loop. Week 6 is the last iteration, so the grid ends here
                        ' and f is not advanced further.
                        Exit For
                    End If
                End If
                ' cコンテンツ is the day's frame cell and 前日のセル番号 is its index. The next day copies
                ' that index horizontally, and the code below uses index + 1 to reach the
                ' date-number cell.
                cコンテンツ = c
                Dim bIs当月 As Boolean
                ' Only month numbers are compared. Leading and trailing cells belong to the
                ' neighbouring months and are drawn without service content.
                bIs当月 = (fc.d日付関係.西暦M_Int(f) = fc.d日付関係.西暦M_Int(FCLib.PropRes.DlgPrintTaisyoNengetu))
                前日のセル番号 = pd.Count - 1
                上 = c.top

                c = c.CellCopy(c, pd, FCLib.en.印刷セル_コピー方向.垂直)
                With c
                    ' sng高各日 is one seventh of the copied height, and the date cell keeps two
                    ' sevenths. With a height of 270, that gives 38 per line and 80 for the date
                    ' cell. sng高各日 is also the line height for crowded days below.
                    sng高各日 = CInt(Fix(.height / 7))
                    .height = .height - (sng高各日 * 5)
                    .top = 上 + 2
                    .left = .left
                    .width = .width
                    .FontName = "Times New Roman"
                    .Fontsize = 18
                    .FontBold = True
                    .Text1 = " " & fc.d日付関係.日付D_Int(f)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左揃え
                    .FrameBold = 0
                    .NoFrame = True
                    ' Transparent background unless the day's slot 0 is marked IsNyusyo.
                    .BackColor = Color.FromArgb(0, 0, 0, 0)
                    If bIs当月 Then
                        If mCalendarData(fc.d日付関係.日付D_Int(f), 0).IsNyusyo Then
                            .BackColor = c1
                        End If
                        'サービス名称
                        '事業所名はSYOUHINまたはSERVICE名に含めた
                        c = c.CellCopy(c, pd, FCLib.en.印刷セル_コピー方向.なし)
                        With c
                            .FontName = "ＭＳ ゴシック"
                            .Fontsize = 6
                            .FontColor = Color.Black
                            .NoFrame = True
                            .BackColor = Color.FromArgb(0, 0, 0, 0)
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右揃え
                            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央揃え
                            .Text1 = mCalendarData(fc.d日付関係.日付D_Int(f), 0).serviceMeisyo & " "
                            .height = .height - 10
                            ' An initial-add name in the small-multifunction edition, or any 定期巡回
                            ' name, sets the flag read by the footer note at week 6.
                            If fc.Is小規模多機能版_認証済み AndAlso InStr(.Text1.TrimEnd, "(初期加算)") > 0 Then
                                .Fontsize = 9
                                bフラグ初期加算処理 = True
                            End If
                            If InStr(mCalendarData(fc.d日付関係.日付D_Int(f), 0).serviceMeisyo, "定期巡回") > 0 Then
                                .Text1 = "定期巡回(初期加算) "
                                bフラグ初期加算処理 = True
                            End If
                        End With
                    Else
                        .FontColor = Color.Black
                        .Fontsize = 10
                    End If
                    '色付け(日曜月曜)
                    If fc.d日付関係.曜日_Index(f, True) <= 1 Then 'Sunday
                        .FontColor = Color.Red
                    ElseIf fc.d日付関係.曜日_Index(f, True) = 7 Then ' Saturday
                        .FontColor = Color.Blue
                    Else
                        .FontColor = Color.Black
                    End If
                    ' sng横 is 240 left of the date cell's right edge and positions a holiday name
                    ' inside the day.
                    sng横 = .left + .width - 240

                End With 'c
                '１列目はForeColor属性変更が全体で出来るので全体だけ Is祝日の場合
                c = c.CellCopy(cコンテンツ, pd, FCLib.en.印刷セル_コピー方向.なし)
                ' On a holiday, the frame copy is turned red, and the first 8 characters of the
                ' holiday name are placed at sng横, 10 above that copy's top, two line-heights
                ' tall.
                If mCashManager.Holiday.IsHoliday(f) Then
                    '祝日名表示
                    上 = c.top - 10
                    c.FontColor = Color.Red
                    c = New c印刷_Cell
                    pd.Add(c)
                    With c
                        .FontColor = Color.Red
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 8
                        .Text1 = Mid(mCashManager.Holiday.GetHolidayName(f), 1, 8)
                        .NoFrame = True

                        .left = CInt(sng横)
                        .top = 上
                        .height = sng高各日 * 2
                    End With

                End If
                '日にちのセル
                Dim c周囲外枠 As c印刷_Cell
                ' The cell right after the frame is the date-number cell. A vertical copy of it,
                ' with zero height, AttrLine set and 4 extra width, draws a rule under the date.
                c周囲外枠 = pd.Item(前日のセル番号 + 1)

                c = c.CellCopy(c周囲外枠, pd, FCLib.en.印刷セル_コピー方向.垂直)
                With c
                    .FontColor = Color.Black
                    .AttrLine = True
                    .height = 0
                    .width = .width + 4
                End With

                If bIs当月 Then
                    Dim s詳細(0) As String
                    Dim 日 As Integer
                    Dim 行 As Integer
                    Dim j As Integer
                    Dim i As Integer


                    日 = fc.d日付関係.日付D_Int(f)
                    ' A period entry line is added only when slot 0 is IsNyusyo and this day is
                    ' its FromDate, so a multi-day period is listed once.
                    If mCalendarData(日, 0).IsNyusyo Then
                        If f = mCalendarData(日, 0).FromDate Then
                            ' The small-multifunction initial-add codes are written out in full
                            ' names. 定期巡回 names get (初期加算) appended, and any other name is used as
                            ' it stands.
                            If fc.Is小規模多機能版_認証済み AndAlso _
                                (mCalendarData(日, 0).serviceMeisyo = "小(初期加算)" OrElse _
                                mCalendarData(日, 0).serviceMeisyo = "予小(初期加算)") Then
                                Dim service名 = "小規模多機能(初期加算)"
                                If mCalendarData(日, 0).serviceMeisyo = "予小(初期加算)" Then
                                    service名 = "予防小規模多機能(初期加算)"
                                End If
                                ReDim Preserve s初期加算のセル(UBound(s初期加算のセル) + 1)
                                s初期加算のセル(UBound(s初期加算のセル)) = Right(" " & Format(mCalendarData(日, 0).FromDate, "d"), 2) & "日～" & Right(" " & Format(mCalendarData(日, 0).ToDate, "d"), 2) & "日 " & service名
                            Else
                                ReDim Preserve s初期加算のセル(UBound(s初期加算のセル) + 1)
                                If InStr(mCalendarData(日, 0).serviceMeisyo, "定期巡回") > 0 Then
                                    s初期加算のセル(UBound(s初期加算のセル)) = Right(" " & Format(mCalendarData(日, 0).FromDate, "d"), 2) & "日～" & Right(" " & Format(mCalendarData(日, 0).ToDate, "d"), 2) & "日 " & mCalendarData(日, 0).serviceMeisyo & "(初期加算)"
                                Else
                                    s初期加算のセル(UBound(s初期加算のセル)) = Right(" " & Format(mCalendarData(日, 0).FromDate, "d"), 2) & "日～" & Right(" " & Format(mCalendarData(日, 0).ToDate, "d"), 2) & "日 " & mCalendarData(日, 0).serviceMeisyo
                                End If
                            End If
                        End If
                    End If
                    '
                    行 = 0
                    ' Counts slots 1 to 16 that have a non-empty serviceSyurui. The loops below
                    ' read slots 1 to 行 in order, so they expect entries packed from slot 1.
                    For i = 1 To 16
                        If "" <> mCalendarData(日, i).serviceSyurui Then
                            行 = 行 + 1
                        End If
                    Next
                    ' One or two entries are drawn large: 14 points for one, 11 points for two or
                    ' for long service text. Each is a vertical copy of the line above, starting
                    ' from the date cell.
                    If 0 < 行 And 行 <= 2 Then
                        cコンテンツ = pd.Item(前日のセル番号 + 1)
                        For j = 1 To 行
                            c = c.CellCopy(cコンテンツ, pd, FCLib.en.印刷セル_コピー方向.垂直)
                            With c
                                .BackColor = Color.FromArgb(0, 0, 0, 0)
                                .FontColor = Color.Black
                                If 行 = 1 Then
                                    .Fontsize = 14
                                    .top = .top + 10
                                Else
                                    .Fontsize = 11
                                End If
                                .FontName = "ＭＳ ゴシック"
                                .FontBold = False
                                .NoFrame = True
                                s詳細 = editContents(mCalendarData(日, j))
                                .Text1 = s詳細(1)
                                .Text2 = s詳細(2)
                                If Len(Trim(.Text2)) > 6 Then
                                    .Fontsize = 11
                                End If

                                .top = .top + 10
                            End With
                            cコンテンツ = c
                        Next
                    ElseIf 3 <= 行 Then
                        cコンテンツ = pd.Item(前日のセル番号 + 1)
                        For j = 1 To 行

                            c = c.CellCopy(cコンテンツ, pd, FCLib.en.印刷セル_コピー方向.垂直)
                            With c
                                .BackColor = Color.FromArgb(0, 0, 0, 0)
                                .FontColor = Color.Black
                                .Fontsize = 8
                                .FontName = "ＭＳ Ｐゴシック"
                                .FontBold = False
                                .NoFrame = True
                                If 1 = j Then
                                    .top = .top + 2
                                End If
                                ' With exactly five entries, j < 行 is false, so the fifth entry is
                                ' shown normally instead of the overflow line.
                                If j = 5 And j < 行 Then
                                    s詳細(1) = "*** (他 " & 行 - j + 1 & " 件）***"
                                    s詳細(2) = ""
                                Else
                                    s詳細 = editContents(mCalendarData(日, j))
                                End If
                                If 76 = fc.ToInt(mCalendarData(日, j).serviceSyurui, False) Then
                                    .Fontsize = 8
                                End If
                                ' Shortens long labels so they fit the narrow 8-point lines.
                                s詳細(2) = Replace(s詳細(2), "随時・介", "随・介")
                                s詳細(2) = Replace(s詳細(2), "随時・看", "随・看")
                                s詳細(2) = Replace(s詳細(2), "予防認知症通所介護", "予防認知症通所")
                                s詳細(2) = Replace(s詳細(2), "認知症対応通所介護", "認知症通所介護")
                                .Text1 = s詳細(1) & " " & Trim(s詳細(2))
                                .height = sng高各日
                            End With
                            cコンテンツ = c
                            If j = 5 Then
                                Exit For
                            End If
                        Next

                    End If
                End If
                ' DateSerial rolls day + 1 over month ends, so f moves continuously across month
                ' boundaries.
                f = DateSerial(fc.d日付関係.西暦Y_Int(f), fc.d日付関係.西暦M_Int(f), fc.d日付関係.日付D_Int(f) + 1)
            Next '日
        Next '週

        '-------------------------------------------------------------------------------
        '−−利用者が変わるごとにサービス種類とサービス名称を作成する
        '>>連日サービス全変更連絡済みマーク
        '-------------------------------------------------------------------------------
        For s As Integer = 1 To 16
            ' Adds month-wide period entries from row 0, slots 1 to 16. Once the list holds 8
            ' entries, (他) is appended to the last one and collection stops. Entries added earlier
            ' while drawing days count toward this limit.
            If "" <> mCalendarData(0, s).ServiceTaikei Then
                '初期加算
                If UBound(s初期加算のセル) >= 8 Then
                    s初期加算のセル(UBound(s初期加算のセル)) = s初期加算のセル(UBound(s初期加算のセル)) & " (他)"
                    Exit For
                Else
                    ReDim Preserve s初期加算のセル(UBound(s初期加算のセル) + 1)
                    s初期加算のセル(UBound(s初期加算のセル)) = Right(" " & Format(mCalendarData(0, s).FromDate, "d"), 2) & _
                        "日～" & Right(" " & Format(mCalendarData(0, s).ToDate, "d"), 2) & "日 " & mCalendarData(0, s).SyohinMei
                End If
            End If
        Next

        ' Prints the collected entries as a vertical list starting at x 800 and y 1480, at most 8
        ' lines. Any entries beyond 8 from the day pass are not printed.
        If UBound(s初期加算のセル) > 0 Then
            Dim c初期加算 As c印刷_Cell = New c印刷_Cell
            pd.Add(c初期加算)
            With c初期加算
                .FontBold = True
                .Fontsize = 8
                .FontName = "ＭＳ ゴシック"
                .NoFrame = True
                .left = sng縦頭
                .top = 1480
                .height = 30
                .Text1 = s初期加算のセル(1)
            End With
            For s As Integer = 2 To Math.Min(8, UBound(s初期加算のセル))
                c初期加算 = c初期加算.CellCopy(c初期加算, pd, FCLib.en.印刷セル_コピー方向.垂直)
                c初期加算.Text1 = s初期加算のセル(s)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns a three-element array: element 1 holds the time text, element 2 the service text,
    ''' and element 0 stays empty.
    ''' </summary>
    Private Function editContents(ByVal cd As c印刷_データ_カレンダ) As String()
        '-------------------------------------------------------------------------------
        '①引数から取得要素を作成する。データは"0000~2359"時を削除という条件ですでに
        '    作っていること
        '-------------------------------------------------------------------------------
        '結(0）時間（1）サービス内容（2）
        Dim r(2) As String
        ' All-day spans (00:00 to 23:59 or 00:00 to 00:00) and standalone-billable codes print no
        ' time.
        If (fc.d日付関係.時間HM(cd.FromDate) = "00:00" And fc.d日付関係.時間HM(cd.ToDate) = "23:59") OrElse
                (fc.d日付関係.時間HM(cd.FromDate) = "00:00" And fc.d日付関係.時間HM(cd.ToDate) = "00:00") OrElse
                請求Utility.is単独算定可能スケジュール(cd.serviceSyurui, cd.serviceCode) Then
            r(1) = ""
        Else
            r(1) = fc.d日付関係.時間HM(cd.FromDate)
            ' For service type 11 with 乗降 in the name, only the start time is shown, followed by
            ' (通乗).
            If cd.serviceSyurui = "11" And InStr(cd.サービス名称, "乗降") > 0 Then
                '訪問介護の通院乗降の場合
                r(1) = r(1) & "(通乗) "
            Else
                r(1) = r(1) & "～" & fc.d日付関係.時間HM(cd.ToDate)
            End If
        End If
        Dim strサービス内容は As String = cd.serviceMeisyo

        ' Type 99 names are cut to 11 half-width characters.
        If "99" = cd.serviceSyurui Then
            strサービス内容は = fc.s文字関係.Mid_半角文字数指定(strサービス内容は, 11, True)
        End If
        ' 認知症対応 is removed before 認知症, so no stray 対応 is left behind.
        If FCLib.PropIni.Printカレンダ_認知症印刷抑止 Then
            strサービス内容は = Replace(strサービス内容は, "認知症対応", "")
            strサービス内容は = Replace(strサービス内容は, "認知症", "")
        End If
        ' The 予防 form is replaced first. In the other order, 予防居宅療養管理指導 would become 予防居宅療養管理
        ' instead of 予防居宅療養.
        strサービス内容は = Replace(strサービス内容は, "予防居宅療養管理指導", "予防居宅療養")
        strサービス内容は = Replace(strサービス内容は, "居宅療養管理指導", "居宅療養管理")
        strサービス内容は = Replace(strサービス内容は, "訪問型サービス", "訪問型")
        strサービス内容は = Replace(strサービス内容は, "通所型サービス", "通所型")

        ' Names of up to 4 characters get 7 leading spaces and longer ones get 1, which indents
        ' short names within the cell.
        If Len(strサービス内容は) > 4 Then
            r(2) = Space(1) & strサービス内容は
        Else
            r(2) = Space(7) & strサービス内容は
        End If

        Return r
    End Function

End Class
