' Turns one user's monthly service plan into a list of positioned print cells that lay out a
' one-page schedule calendar: a title, an hour ruler, one row per day from 1 to 31, and a footer
' naming the responsible office and care manager. Print月間予定表 is the entry point: makeCalendarData
' first sorts the user's plan entries into per-day buckets in mCalendarData, then
' printItiranhyoPersonal builds the page by calling printHeader, printDetail利用者用日付別一覧 once per
' day, and printFooter in that order. The vertical position is threaded through ByRef integers, so
' each block starts where the previous one ended. The finished cell list is added to the caller's
' collection and, when a dictionary is given, registered under a group key.
Imports FCLib

Public Class c印刷_利用者月間予定表

#Region "変数"
    ''' <summary>
    ''' Indexed by day of month; slots 1 to 31 are filled by makeCalendarData and read by the detail
    ''' rows, and slot 0 is never used. It must be rebuilt before each print because printDetail
    ''' reads it directly.
    ''' </summary>
    Private mCalendarData(31) As List(Of c月間DB_データ) '// 月間一覧表作成用（１～３１日分）

#End Region


#Region "Print月間予定表"
    ''' <summary>
    ''' makeCalendarData must run before the layout, because the detail rows read the buckets it
    ''' fills.
    ''' </summary>
    Public Sub Print月間予定表(ByVal i請求_利用者情報 As c請求_利用者情報, is保険外サービスは印刷しない As Boolean, pAllDataList As List(Of List(Of c印刷_Cell)), groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), c印刷_利用提供票_別表.GroupKey))

        '//save
        makeCalendarData(i請求_利用者情報, is保険外サービスは印刷しない)

        ' Every cell of this user's page is collected here, so the whole page can be handed over
        ' as one list.
        Dim data保存用 = New List(Of c印刷_Cell)
        '// 個人用の１つの一覧表の作成
        printItiranhyoPersonal(i請求_利用者情報, data保存用)
        ' printHeader always adds the title cell first, so index 0 exists and is the title.
        Dim cell先頭 = data保存用(0)
        If cell先頭 IsNot Nothing Then
            cell先頭.prefix = "0000000000"
            cell先頭.Suffix = "calendar"
        End If

        ' The caller's list gets one entry per call to this method, one page per user.
        pAllDataList.Add(data保存用)
        ' Dictionary.Add throws on a duplicate key, but data保存用 is a new list on every call, so
        ' each registration uses a fresh key.
        If groupKeysBy印刷CellList IsNot Nothing Then
            ' //別表のフォーマットでは結合するつもりが無いが、キー紐付け.
            Call groupKeysBy印刷CellList.Add(data保存用, New c印刷_利用提供票_別表.GroupKey(i請求_利用者情報, c印刷_利用提供票_別表.帳票種別.予定表, c印刷_利用提供票_別表.表種別.本表, Nothing, Nothing, Nothing))
        End If
    End Sub

    ''' <summary>
    ''' Fills the day buckets from the user's plan, dropping entries the calendar does not show and
    ''' expanding multi-day entries into one copy per day.
    ''' </summary>
    Private Sub makeCalendarData(ByVal i請求_利用者情報 As c請求_利用者情報, is保険外サービスは印刷しない As Boolean)
        Dim dts As c月間DB_データ
        '// 月間一覧表作成用（１～３１日分の箱）
        For i = 1 To 31
            ' The buckets are recreated on every call, so entries from a previous user cannot leak
            ' into this page.
            mCalendarData(i) = New List(Of c月間DB_データ)
        Next

        For Each a_dts As c月間DB_データ In i請求_利用者情報.DB月間プラン_リスト
            With a_dts
                '//saveカレンダー
                Dim data_base As cデータ_登録_保険外サービスBase
                ' Uninsured entries are dropped up front when the caller asked not to print them;
                ' otherwise they go on to the master lookup below.
                If .Is保険外_スケジュール Then
                    If is保険外サービスは印刷しない = True Then Continue For
                End If
                data_base = Nothing
                ' The uninsured-service master is read from one of two sources, split at the
                ' year-month integer 201910 of the entry's start. The lookup runs for every entry,
                ' not only uninsured ones.
                If fc.d日付関係.西暦YM_Int(.サービス開始日時) < 201910 Then
                    data_base = mCashManager.Get保険外サービス情報(.対象_99_保険外コード)
                Else
                    data_base = mCashManager.Get保険外サービス情報_201910(.対象_99_保険外コード)
                End If

                ' An uninsured entry whose master record has axf set is not placed on the
                ' calendar.
                If .Is保険外_スケジュール AndAlso data_base.axf Then
                    Continue For
                End If

                If .Is福祉用具 OrElse .Is夜間訪問_基本 Then
                    '// 月単位サービスは記載しない
                    Continue For
                Else
                    If .Is地域密着型_7X_初期加算行 Then
                        Continue For
                    End If
                End If

                ' Entries matching Is単独算定可能スケジュール get no calendar slot either.
                If .Is単独算定可能スケジュール Then
                    Continue For
                End If

                '// 期間あり
                If .Is期間あり_スケジュール Then
                    ' For a period entry, the start and end day numbers bound the loop. For
                    ' example, an entry from day 3 to day 5 yields three copies, in buckets 3, 4
                    ' and 5.
                    Dim start日D As Integer = fc.d日付関係.西暦D_Int(.サービス開始日時)
                    Dim end日D As Integer = fc.d日付関係.西暦D_Int(.サービス終了日時)
                    For i = start日D To end日D
                        dts = New c月間DB_データ
                        With dts
                            ' Each copy spans the whole day, 0:00 to 23:59:59. The detail row then
                            ' clamps it to the drawn window, so it draws as a full-width bar.
                            .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(a_dts.サービス開始日時), i)) & " 0:00")
                            .サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(a_dts.サービス終了日時), i)) & " 23:59:59")
                            .対象_サービス種類 = a_dts.対象_サービス種類
                            .対象_サービスコード = a_dts.対象_サービスコード
                            .対象_サービスコード名称 = a_dts.対象_サービスコード名称
                            .FK_サービス事業所 = a_dts.FK_サービス事業所
                            .FK_利用者 = a_dts.FK_利用者
                            .FK_XXメイン = a_dts.FK_XXメイン
                        End With
                        ' Inserting at index 0 puts period copies before the single-day entries of
                        ' the same day; later period entries end up ahead of earlier ones.
                        mCalendarData(i).Insert(0, dts)
                    Next
                Else
                    '// saveカレンダー
                    mCalendarData(fc.d日付関係.西暦D_Int(.サービス開始日時)).Add(a_dts)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Lays out one user's page. It keeps headerTop as a running vertical cursor, and each row call
    ''' moves it down by its row height.
    ''' </summary>
    Private Sub printItiranhyoPersonal(ByVal i請求_利用者情報 As c請求_利用者情報, ByVal pdList As List(Of c印刷_Cell))
        Dim sDetailTopHead As Integer
        ' 時間数 is not read below; the loop bound 31 is written out separately.
        Const 時間数 As Integer = 31
        ' Height in print units of one day row, passed to every detail row.
        Const 一行の高さ As Integer = 52
        ' Total printable width shared by the header, rows and footer.
        Const printWidth As Integer = 2760
        Dim headerTop As Integer = 0
        Dim detailWidth As Integer = 0
        Dim NameWidth As Integer = 0
        Dim jikanWidth As Integer = 0
        Dim kaisiJikan As Integer = 0
        Dim jikanSu As Integer = 0

        '//------------------------------------------------------------------------------------------------------------------------------------------------
        '// 残りの対象利用者がある場合の帳票ヘッダーの作成
        '// 帳票ヘッダー作成（月間表）
        printHeader(i請求_利用者情報, pdList, printWidth, headerTop, detailWidth, NameWidth, jikanWidth, kaisiJikan, jikanSu)

        '// 明細作成(月間表)
        sDetailTopHead = headerTop '// 基準となる上位発生位置の保存（背景色つけ用）

        ' One row is drawn for every day 1 to 31, whatever the month length; rows for days outside
        ' the billing month get an empty date label.
        For i As Integer = 1 To 31
            Call printDetail利用者用日付別一覧(pdList, printWidth, i, i請求_利用者情報, headerTop, detailWidth, NameWidth, jikanWidth, kaisiJikan, jikanSu, (1 = (i Mod 2)), 一行の高さ)
        Next

        '// 背景カラーはプリンターに関係なく印刷するため明細作成が終わったら罫線をつける
        pdList.Add(New c印刷_Cell)
        ' The bold outer frame is added after all rows, so it covers the full detail block. Its
        ' height is the total distance the cursor moved, e.g. 31 rows that each advance 52 give
        ' 1612.
        With pdList(pdList.Count - 1)
            .FrameBold = 4
            .left = 0
            .width = detailWidth
            .top = sDetailTopHead
            .height = headerTop - sDetailTopHead
        End With

        '--------------------------------------------------------------------------
        '// フッター
        printFooter(i請求_利用者情報, pdList, printWidth, headerTop, 1, 0)
        '--------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Builds the title, print date, 「日付」 column head and hour ruler. It returns through ByRef the
    ''' layout values every detail row needs: the cursor below the header, total grid width, name
    ''' column width, width per hour, first hour and hour count.
    ''' </summary>
    Private Sub printHeader(ByVal i請求_利用者情報 As c請求_利用者情報, ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, _
                        ByRef oHeaderTop As Integer, _
                        ByRef oWidth As Integer, _
                        ByRef oNameWidth As Integer, _
                        ByRef oJikanWidth As Integer, _
                        ByRef oKaisiJikan As Integer, _
                        ByRef oJikanSu As Integer)

        '//-------------------------------------------------
        '// タイトル作成
        '//-------------------------------------------------
        Dim cell As c印刷_Cell = Nothing
        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True
            .top = 10
            .height = 80
            .width = printWidth
            ' The title joins the billing month in era year-month form, the user's name and the
            ' fixed heading text.
            .Text1 = fc.d日付関係.和暦YM(i請求_利用者情報.請求年月_月初) & "分　" & i請求_利用者情報.氏名 & "様　サービス予定表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Middle '//中央揃え
        End With

        ' The print-date cell shares the title cell's position and is right-aligned, so it sits at
        ' the right end of the title band.
        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.同位置)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            ' The date printed is the dialog's print date, or today when that value is a null
            ' date.
            .Text1 = fc.d日付関係.和暦YMD(DateJp.CDate(IIf(mAdo.isNullDate(PropRes.DlgPrintDate), fc.d日付関係.当日(), PropRes.DlgPrintDate))) & " 印刷"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With
        '//-------------------------------------------------
        '// タイトル作成終了
        '//-------------------------------------------------

        Dim start As c印刷_Cell = cell

        '//-------------------------------------------------
        '// 項目名部分の作成
        '//-------------------------------------------------
        oNameWidth = 150 '// 項目名部分の幅を求める
        ' The 「日付」 head is a copy of the print-date cell moved down by that cell's height (80), so
        ' it starts just under the title band.
        cell = cell.CellCopy(start, pdList, en.印刷セル_コピー方向.同位置)
        With cell
            .NoFrame = False
            .FrameBold = 4
            .FontBold = False
            .top += .height
            .height = 50
            .width = oNameWidth
            .Text1 = "日付"

            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
        End With


        '//-------------------------------------------------
        '//　時間数部分の作成
        '//-------------------------------------------------
        oJikanSu = 24
        ' The ruler covers 24 hours starting at hour 0. All clamping in the detail rows measures
        ' against kaisiJikan and kaisiJikan + jikanSu.
        oKaisiJikan = 0 '// 時間の始まり時間

        '// 時間数部分の値設定用
        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.右)
        With cell
            ' The time area is rounded down to a whole multiple of the hour count. For example,
            ' (2760 - 150) / 24 = 108.75, so Fix gives 108, and 108 × 24 = 2592.
            .width = CType(Fix((printWidth - oNameWidth) / oJikanSu), Integer) * oJikanSu
        End With

        start = cell ' 時間部分の開始点を保存
        ' With the width rounded as above, this division is exact: 2592 / 24 = 108 units per hour.
        oJikanWidth = start.width / oJikanSu ' 一時間分の幅を計算する

        ' Hour labels are drawn in the loop below, one per hour.
        For i As Integer = 0 To oJikanSu - 1
            cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.右)

            With cell
                .FontName = "Times New Roman"
                .Fontsize = 14
                .FontBold = True
                .NoFrame = True
                .top = start.top + 10
                ' Each label is shifted 35 units left of its hour line, so the number sits over
                ' the boundary rather than inside the hour cell.
                .left = start.left + (oJikanWidth * i) - 35
                .width = oJikanWidth
                .Text1 = Format(i + oKaisiJikan, "00")
                ' The label for hour 0 is blanked because it would fall on the left edge next to
                ' the date column.
                If .Text1 = "00" OrElse .Text1 = "24" Then
                    .Text1 = ""
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            End With

        Next

        '//-------------------------------------------------
        '//罫線部分の作成
        '//-------------------------------------------------
        '// 一番上の罫線の作成
        cell = cell.CellCopy(start, pdList, en.印刷セル_コピー方向.下)
        ' A thin 8-unit band below the time head spans the date column plus the time area and
        ' closes the header.
        With cell
            .NoFrame = False
            .width = oNameWidth + .width
            .left = 0
            .height = 8
            ' The detail rows start at the bottom of this band. The width returned is 150 + 2592 =
            ' 2742 for the sizes above.
            oHeaderTop = .top + .height
            oWidth = .width

        End With

    End Sub

    ''' <summary>
    ''' Draws one day row: the background, date label and hour grid, then one bar or box for each of
    ''' the day's entries. At the end it moves oTop down by the row height.
    ''' </summary>
    Private Sub printDetail利用者用日付別一覧(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByVal days As Integer, _
                          ByVal i請求_利用者情報 As c請求_利用者情報, _
                          ByRef oTop As Integer, _
                          ByVal width As Integer, _
                          ByVal nameWidth As Integer, _
                          ByVal jikanWidth As Integer, _
                          ByVal kaisiJikan As Integer, _
                          ByVal jikanSu As Integer, _
                          ByVal isBackColor As Boolean, lineHeight As Integer)

        '//-------------------------------------------------
        '// 項目名部分の作成
        '//-------------------------------------------------
        Dim cell = New c印刷_Cell
        ' This full-width cell is the row background. Its color is set below from the date; the
        ' name and hour cells drawn over it are white.
        pdList.Add(cell)
        With cell
            .left = 0
            .top = oTop
            .height = lineHeight
            .width = nameWidth + (jikanWidth * jikanSu)
        End With

        Dim 現在日付 As Date
        現在日付 = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月初), days)
        ' Holidays and days whose weekday name starts with 火, 木, 土 or 日 get a light gray
        ' background; all other days stay white.
        If mCashManager.Holiday.IsHoliday(現在日付) OrElse _
            Mid(fc.d日付関係.曜日_String(現在日付), 1, 1) = "火" OrElse _
            Mid(fc.d日付関係.曜日_String(現在日付), 1, 1) = "木" OrElse _
            Mid(fc.d日付関係.曜日_String(現在日付), 1, 1) = "土" OrElse _
            Mid(fc.d日付関係.曜日_String(現在日付), 1, 1) = "日" Then
            cell.BackColor = Color.FromArgb(240, 240, 240)
        Else
            cell.BackColor = Color.White
        End If

        '// ２列目の作成
        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.同位置)
        ' The date column cell keeps the row's top and height but has a frame and a white fill.
        With cell
            .NoFrame = False
            .width = nameWidth
            .BackColor = Color.White
        End With

        ' start is kept so the hour cells can be chained to the right of the date column.
        Dim start = cell ' 項目部分の開始点を保存
        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.同位置)
        With cell
            .NoFrame = True
            .top += 0
            ' The date label is nudged 4 units left inside the date column.
            .left -= 4
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            Dim wkDate As Date = fc.d日付関係.西暦YM_Int2Date日指定(fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月初), days)
            ' The leading space and Right(…, 6) align one- and two-digit days. For example, "
            ' 5日(月)" keeps its space, while " 15日(月)" drops it to become "15日(月)".
            .Text1 = Right(" " & fc.d日付関係.西暦D_Int(wkDate) & "日(" & Mid(fc.d日付関係.曜日_String(wkDate), 1, 1) & ")", 6)
            ' If the computed date is not in the billing month, for example day 31 in a 30-day
            ' month, the label stays empty.
            If fc.d日付関係.西暦YM_Int(wkDate) <> fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月初) Then
                .Text1 = ""
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
        End With

        '// ３列目以降の作成
        cell = start
        ' Each white framed hour cell is chained to the right of the previous one, giving the
        ' 24-column grid.
        For i As Integer = 0 To jikanSu - 1
            cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.右)
            With cell
                .NoFrame = False
                .width = jikanWidth
                .BackColor = Color.White
            End With
        Next

        '//-------------------------------------------------
        '// 項目名部分の作成終了
        '//-------------------------------------------------
        Dim start2 As c印刷_Cell = cell

        ' Empty days draw only the grid and the row rule.
        If 0 < mCalendarData(days).Count Then
            Dim wkKaisiJikan As Date
            Dim wkSyuryoJikan As Date
            For Each a As c月間DB_データ In mCalendarData(days)
                Dim a_dts = a
                Dim サービス種類 = fc.ToInt(a.対象_サービス種類)
                ' Rows matching Is地域密着型_7X_減算独立行 are left out so they do not draw a second bar.
                If a.Is地域密着型_7X_減算独立行 Then
                    '// インセンティブ減算は除外.　減算地域密着型だけを表示.
                    Continue For
                End If

                '// 指定された時間外のサービスは表示しない
                Dim ks As Integer = fc.ToInt(fc.d日付関係.時間HM(a_dts.サービス開始日時))
                Dim sy As Integer = fc.ToInt(fc.d日付関係.時間HM(a_dts.サービス終了日時))

                ' An entry is drawn only when its start or end value, as converted to an integer,
                ' lies within kaisiJikan to kaisiJikan + jikanSu (0 to 24 here).
                If ((kaisiJikan <= ks) AndAlso ks <= kaisiJikan + jikanSu) OrElse
                    ((kaisiJikan <= sy) AndAlso sy <= kaisiJikan + jikanSu) Then
                Else
                    Continue For
                End If

                ' The service types listed below are drawn as shaded boxes with a text label. All
                ' other types become a thin line with end dots and separate text cells.
                Dim option通所B = False
                If 15 = サービス種類 OrElse _
                    65 = サービス種類 OrElse 66 = サービス種類 OrElse _
                    16 = サービス種類 OrElse 72 = サービス種類 OrElse 74 = サービス種類 OrElse _
                    21 = サービス種類 OrElse 24 = サービス種類 OrElse _
                    22 = サービス種類 OrElse 25 = サービス種類 OrElse _
                    23 = サービス種類 OrElse 26 = サービス種類 OrElse _
                    (Mid(a_dts.対象_サービス種類, 1, 2) = "2A" OrElse Mid(a_dts.対象_サービス種類, 1, 2) = "2B") OrElse _
                    27 = サービス種類 OrElse 28 = サービス種類 OrElse _
                    38 = サービス種類 OrElse 39 = サービス種類 OrElse _
                    78 = サービス種類 Then
                    option通所B = True
                End If

                '// 着手時間と終了時間の補正
                Dim カスタマイズ_15_通所B = New cSqlString
                ' For these types, each flag that equals 2 adds a short add-on name to
                ' カスタマイズ_15_通所B. The list is later shown in parentheses.
                If option通所B Then
                    If (15 = fc.ToInt(a.対象_サービス種類)) OrElse (16 = fc.ToInt(a.対象_サービス種類)) OrElse
                        (72 = fc.ToInt(a.対象_サービス種類)) OrElse (74 = fc.ToInt(a.対象_サービス種類)) OrElse
                         (78 = fc.ToInt(a.対象_サービス種類)) Then
                        If fc.ToInt(a.対象_通所_入浴) = 2 Then カスタマイズ_15_通所B.Add("入浴", "", ",")
                        If fc.ToInt(a.対象_通所_栄養改善サービス) = 2 Then カスタマイズ_15_通所B.Add("栄養", "", ",")
                        If fc.ToInt(a.対象_通所_口腔機能向上) = 2 Then カスタマイズ_15_通所B.Add("口腔", "", ",")
                        If Not 16 = fc.ToInt(a.対象_サービス種類) AndAlso fc.ToInt(a.対象_15_機能訓練) = 2 Then
                            '// 通介は、機能訓練指導加算でなく、機能訓練Ⅲ　なので、間違わないように入れる
                            カスタマイズ_15_通所B.Add("機能", "", ",")
                        End If
                        If 78 = fc.ToInt(a.対象_サービス種類) AndAlso fc.ToInt(a.対象_78_機能訓練) = 2 Then
                            カスタマイズ_15_通所B.Add("機能", "", ",")
                        End If
                    End If
                    ' Types 65 and 66 use their own set of add-on flags and abbreviations.
                    If 65 = fc.ToInt(a.対象_サービス種類) OrElse 66 = fc.ToInt(a.対象_サービス種類) Then
                        If fc.ToInt(a.対象_6X_運動器機能) = 2 Then カスタマイズ_15_通所B.Add("運動", "", ",")
                        If fc.ToInt(a.対象_6X_栄養改善) = 2 Then カスタマイズ_15_通所B.Add("栄養", "", ",")
                        If fc.ToInt(a.対象_6X_口腔機能向上) = 2 Then カスタマイズ_15_通所B.Add("口腔", "", ",")
                        If fc.ToInt(a.対象_65_生活機能向上グループ活動加算) = 2 Then カスタマイズ_15_通所B.Add("活動", "", ",")
                        If (fc.ToInt(a.対象_6X_選択的サービス複数実施加算) = 2) Then カスタマイズ_15_通所B.Add("複数", "", ",")
                    End If
                End If

                ' The drawn times start as the entry's own times and are clamped below. The end
                ' dots further down compare against the originals to tell whether an end was cut.
                wkKaisiJikan = a_dts.サービス開始日時
                wkSyuryoJikan = a_dts.サービス終了日時

                ' An entry that ends on a later calendar day is cut at 23:59:59 of its start day,
                ' so the bar stays within this row.
                If fc.d日付関係.西暦YMD(wkKaisiJikan) < fc.d日付関係.西暦YMD(wkSyuryoJikan) Then
                    wkSyuryoJikan = DateJp.CDate(fc.d日付関係.西暦YMD(wkKaisiJikan) & " 23:59:59")
                End If
                ' Starts before the window begin at the window's first hour, and ends past it stop
                ' at its last hour.
                If ks < kaisiJikan Then
                    wkKaisiJikan =
                        DateJp.CDate(fc.d日付関係.西暦YMD(a_dts.サービス開始日時) & " " & kaisiJikan & ":00")
                End If
                If kaisiJikan + jikanSu < sy Then
                    wkSyuryoJikan =
                        DateJp.CDate(fc.d日付関係.西暦YMD(a_dts.サービス終了日時) & " " & (kaisiJikan + jikanSu) & ":00")
                End If
                ' When the end falls in the last window hour but not on a whole hour, the end is
                ' also pulled back to the window boundary.
                If (kaisiJikan + jikanSu) = sy AndAlso Mid(fc.d日付関係.時間HM(a_dts.サービス終了日時), 4, 2) <> "00" Then
                    wkSyuryoJikan =
                        DateJp.CDate(fc.d日付関係.西暦YMD(a_dts.サービス終了日時) & " " & (kaisiJikan + jikanSu) & ":00")
                End If
                ' Converts minutes into print units. With 108 units per hour, one minute is 1.8
                ' units.
                Dim par1分あたりの幅計算 As Double = jikanWidth / 60
                ' par2 and par3 count minutes from the window start to the drawn start and end.
                ' For example, 9:30 to 11:00 gives 570 and 660.
                Dim par2開始から描画開始までの分数 As Long = DateDiff(DateInterval.Minute, DateJp.CDate(fc.d日付関係.西暦YMD(wkKaisiJikan) & " " & kaisiJikan & ":00"), wkKaisiJikan)
                Dim par3開始から描画終了までの分数 As Long = DateDiff(DateInterval.Minute, DateJp.CDate(fc.d日付関係.西暦YMD(wkSyuryoJikan) & " " & kaisiJikan & ":00"), wkSyuryoJikan)
                Dim par4開始から次の描画決定済開始までの分数 As Long
                Dim dt最小値 As Date
                ' dt最小値 caps the search for the next entry: 23:59 when the window reaches
                ' midnight, otherwise the window's end hour.
                If 24 <= kaisiJikan + jikanSu Then
                    dt最小値 = DateJp.CDate(fc.d日付関係.西暦YMD(a_dts.サービス開始日時) & " 23:59")
                Else
                    dt最小値 = DateJp.CDate(fc.d日付関係.西暦YMD(a_dts.サービス開始日時) & " " & (kaisiJikan + jikanSu) & ":00")
                End If
                ' The next start found below is the earliest same-day entry starting after this
                ' one's drawn start. Label space runs up to it.
                Dim dt次の描画開始時間 As Date = dt最小値
                For Each data As c月間DB_データ In mCalendarData(days)
                    If wkKaisiJikan < data.サービス開始日時 Then
                        If data.サービス開始日時 < dt次の描画開始時間 Then
                            dt次の描画開始時間 = data.サービス開始日時
                        End If
                    End If
                Next
                ' par4 is the minutes from the window start to that next start. It bounds how much
                ' text fits before the next entry's label.
                par4開始から次の描画決定済開始までの分数 = DateDiff(DateInterval.Minute, DateJp.CDate(fc.d日付関係.西暦YMD(wkKaisiJikan) & " " & kaisiJikan & ":00"), dt次の描画開始時間)
                '// (時間幅 * 時間数) - このくらいの隙間を保つ
                If (60 * jikanSu - 10) < par2開始から描画開始までの分数 Then
                    ' A start inside the last 10 minutes of the window leaves too little room, so
                    ' nothing is drawn.
                    Continue For
                End If
                '// あまりに短い場合は印刷を抑制する.
                If par3開始から描画終了までの分数 < 10 Then
                    ' Entries whose drawn end, counted from the window start, is under 10 minutes
                    ' are not drawn.
                    Continue For
                End If


                If (a_dts.Is通院乗降) Then
                    ' Ride-assist entries always get a fixed 30-minute span, 54 units at 1.8 per
                    ' minute, whatever their real end time.
                    par3開始から描画終了までの分数 = par2開始から描画開始までの分数 + 30
                End If
                ' Label length is 4 half-width characters per started 30 minutes of free space.
                ' For example, if the next entry starts 60 minutes later, (60 + 29) / 30 = 2.97,
                ' Fix gives 2, and 2 × 4 = 8 characters. Both limits use the same formula.
                Dim par半角文字数0 As Integer = (CType(Fix((par4開始から次の描画決定済開始までの分数 - par2開始から描画開始までの分数 + 29) / 30), Integer) * 2) * 2
                Dim par半角文字数1 As Integer = (CType(Fix((par4開始から次の描画決定済開始までの分数 - par2開始から描画開始までの分数 + 29) / 30), Integer) * 2) * 2
                '//-------------------------------------------------
                '// 項目名部分の作成
                '//-------------------------------------------------
                cell = New c印刷_Cell
                ' This cell is the box or line for the entry. The dot and text cells below are
                ' copies of it.
                pdList.Add(cell)
                With cell

                    If option通所B Then
                        '//-----
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 7
                        .AttrLine = False
                        .NoFrame = False
                        .FrameBold = 1
                        .BackColor = System.Drawing.Color.FromArgb(&HD4, &HD4, &HD4)

                        ' Horizontal placement is the date column width plus minutes times units
                        ' per minute. For example, 150 + CInt(1.8 × 570) = 1176, with width 1.8 ×
                        ' 90 = 162.
                        .left = nameWidth + CInt(par1分あたりの幅計算 * par2開始から描画開始までの分数)
                        .width = par1分あたりの幅計算 * (par3開始から描画終了までの分数 - par2開始から描画開始までの分数)
                        ' Period entries fill the whole row height. Single-day boxes are 24 units
                        ' shorter and centered, e.g. 28 high at offset 12 in a 52-unit row.
                        If a_dts.Is期間あり_スケジュール Then
                            .height = lineHeight
                            .top = oTop + 0 '// saveカレンダー 期間  4
                        Else
                            .height = lineHeight - 24
                            .top = oTop + CInt((lineHeight - .height) / 2) + 0 '// saveカレンダー 単日   4
                        End If
                        ' The box text is the truncated service type name, a full-width space,
                        ' then either the office name in 居宅支援 mode or the add-on list.
                        .Text1 = fc.s文字関係.Mid_半角文字数指定(c請求_基本.Getサービス種類名称(a_dts.対象_サービス種類, en.Getサービス種類名称_オプション.カレンダー表示名称),
                            par半角文字数0) & "　"
                        If fc.Is居宅支援モード Then
                            '//  居宅支援はスペースを降らせる
                            .Text1 &= fc.s文字関係.Mid_半角文字数指定(a_dts.サービス事業所名, par半角文字数1)
                        Else
                            If (0 < カスタマイズ_15_通所B.List.Length) Then
                                .Text1 &= "(" & カスタマイズ_15_通所B.Text("") & ")"
                            End If
                        End If
                    Else
                        ' Line style: a zero-height cell with a heavy frame, placed just below the
                        ' row's middle (52 / 2 + 4 = 30 units down).
                        .AttrLine = True
                        .FrameBold = 10
                        .height = 0
                        .left = nameWidth + CInt(par1分あたりの幅計算 * par2開始から描画開始までの分数)
                        .width = par1分あたりの幅計算 * (par3開始から描画終了までの分数 - par2開始から描画開始までの分数)
                        .top = oTop + CInt(lineHeight / 2) + 2 + 2 '// saveカレンダー
                    End If
                End With

                '// saveカレンダー

                Dim cell開始マル As c印刷_Cell
                ' cell開始マル keeps the line's geometry, so the dots and text cells can all copy it.
                cell開始マル = cell
                Dim x As Integer

                x = 14
                ' Only the line style gets end dots and separate text cells. The box style already
                ' carries its text.
                If Not option通所B Then
                    x = 0
                    ' A filled 6-unit dot marks the start only when the start was not clamped. A
                    ' clamped bar has no dot at the cut edge.
                    If wkKaisiJikan = a_dts.サービス開始日時 Then
                        cell = cell.CellCopy(cell開始マル, pdList, en.印刷セル_コピー方向.同位置)
                        With cell
                            .AttrLine = False
                            .AttrCircleFill = True
                            .FontColor = System.Drawing.Color.Black
                            .width = 6
                            .height = .width
                        End With
                    End If
                    If wkSyuryoJikan = a_dts.サービス終了日時 Then
                        cell = cell.CellCopy(cell開始マル, pdList, en.印刷セル_コピー方向.同位置)
                        With cell
                            .AttrLine = False
                            .AttrCircleFill = True
                            .FontColor = System.Drawing.Color.Black
                            ' The end dot sits at the line's right end, found as left plus the
                            ' line's width before shrinking to 6.
                            .left += cell.width
                            .width = 6
                            .height = .width
                        End With
                    End If
                End If
                If Not option通所B Then
                    '// マークの後にテキスト作成
                    cell = cell.CellCopy(cell開始マル, pdList, en.印刷セル_コピー方向.同位置)
                    With cell
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 7
                        ' Spans shorter than 45 minutes use a smaller font so the text fits over a
                        ' short line.
                        If (par3開始から描画終了までの分数 - par2開始から描画開始までの分数) < 45 Then
                            .Fontsize = 5
                        End If
                        .AttrLine = False
                        .NoFrame = True
                        .left += x
                        .top += 2
                        .Text1 = ""

                        .Text1 = fc.s文字関係.Mid_半角文字数指定(c請求_基本.Getサービス種類名称(a_dts.対象_サービス種類, en.Getサービス種類名称_オプション.カレンダー表示名称, True),
                            par半角文字数0)
                        ' The default type name is overridden in the order below, so a later
                        ' matching rule replaces the text set by an earlier one.
                        If 76 = a_dts.Intサービス種類 Then
                            Dim wk訪介看 = CType(IIf(a_dts.対象_76_訪問介護看護_看護サービス, "看護", "介護"), String)
                            ' For type 76, "随時対応" is checked before "随時" because the shorter
                            ' string would also match the longer one.
                            If 0 < InStr(a_dts.対象_7X_小規模多機能_サービス種別, "随時対応") Then
                                wk訪介看 = "対応"
                            ElseIf 0 < InStr(a_dts.対象_7X_小規模多機能_サービス種別, "随時") Then
                                wk訪介看 = CType(IIf(a_dts.対象_76_訪問介護看護_看護サービス, "随・看", "随・介"), String)
                            End If
                            Dim wk定期 = String.Format("({0})", wk訪介看)
                            .Text1 = "定" & wk定期
                        End If
                        If a_dts.Is通院乗降 Then
                            .Text1 = "通乗"
                        End If
                        ' Uninsured entries show the charge name from the master, using the same
                        ' 201910 split as makeCalendarData.
                        If (a_dts.Is保険外_スケジュール) Then
                            Dim data保険外 As cデータ_登録_保険外サービスBase = Nothing
                            If fc.d日付関係.西暦YM_Int(a_dts.サービス開始日時) < 201910 Then
                                data保険外 = mCashManager.Get保険外サービス情報(a_dts.対象_99_保険外コード)
                            Else
                                data保険外 = mCashManager.Get保険外サービス情報_201910(a_dts.対象_99_保険外コード)
                            End If
                            .Text1 = fc.s文字関係.Mid_半角文字数指定(data保険外.課金名称, par半角文字数0)
                        End If

                        ' Type 13 entries whose service code is recognized as medical visiting
                        ' nursing get "(医)" after the type name.
                        If 13 = fc.ToInt(a.対象_サービス種類) Then
                            If mAdo_Welnolio.Is医療訪問看護_サービスコード(a.対象_サービス種類, a.対象_サービスコード) Then
                                .Text1 = fc.s文字関係.Mid_半角文字数指定(c請求_基本.Getサービス種類名称(fc.ToInt(a.対象_サービス種類), en.Getサービス種類名称_オプション.カレンダー表示名称) & "(医)", par半角文字数0)
                            End If
                        End If
                        ' Labels that depend on licensing are applied last, so they win over the
                        ' generic names above.
                        If fc.Is小規模多機能版_認証済み Then
                            If 73 = fc.ToInt(a.対象_サービス種類) OrElse 75 = fc.ToInt(a.対象_サービス種類) Then
                                If 73 = fc.ToInt(a.対象_サービス種類) Then '101001はちょうど差の30、102001は100を加算する
                                    Select Case fc.ToInt(a.対象_7X_小規模多機能_サービス種別)
                                        Case 1 : .Text1 = "小(通い)"
                                        Case 2 : .Text1 = "小(訪問)"
                                        Case 3 : .Text1 = "小(宿泊)"
                                        Case 7 : .Text1 = "小(看取)"
                                    End Select
                                Else
                                    Select Case fc.ToInt(a.対象_7X_小規模多機能_サービス種別)
                                        Case 1 : .Text1 = "予小(通)"
                                        Case 2 : .Text1 = "予小(訪)"
                                        Case 3 : .Text1 = "予小(宿)"
                                    End Select
                                End If
                            End If
                        End If
                        If Is複合型サービス版_認証済み Then
                            If 77 = a_dts.Intサービス種類 Then
                                .Text1 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, CType(fc.ToInt(a_dts.対象_7X_小規模多機能_サービス種別), en.小規模多機能サービス種別))
                                .Text1 = Replace(.Text1, "訪介", "訪問介護")
                                .Text1 = Replace(.Text1, "訪看", "訪問看護")
                            End If
                        End If

                        ' Short-stay types 68, 69 and 79 get fixed labels when either license
                        ' check holds.
                        If Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
                            If 68 = a_dts.Intサービス種類 Then
                                .Text1 = "小(短期)"
                            ElseIf 69 = a_dts.Intサービス種類 Then
                                .Text1 = "予小(短期)"
                            ElseIf 79 = a_dts.Intサービス種類 Then
                                .Text1 = "看小(短期)"
                            End If
                        End If
                        .TextAlignV = en.印刷セル_テキスト印刷位置.Middle
                    End With


                    '// wb
                    cell = cell.CellCopy(cell開始マル, pdList, en.印刷セル_コピー方向.同位置)
                    ' The second text line, 12 units lower in size 5, shows the office name in
                    ' 居宅支援 mode, otherwise the add-on list when it is not empty.
                    With cell
                        .AttrLine = False
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 5
                        .NoFrame = True
                        .left += x
                        .top += 12
                        .Text1 = ""
                        If fc.Is居宅支援モード Then
                            .Text1 = fc.s文字関係.Mid_半角文字数指定(a_dts.サービス事業所名, par半角文字数1)
                        Else
                            If (0 < カスタマイズ_15_通所B.List.Length) Then
                                .Text1 = "(" & カスタマイズ_15_通所B.Text("") & ")"
                            End If
                        End If

                        .TextAlignV = en.印刷セル_テキスト印刷位置.Top
                    End With
                End If

            Next

        End If
        '//-------------------------------------------------
        '// 月単位の罫線作成
        '//-------------------------------------------------
        cell = cell.CellCopy(start2, pdList, en.印刷セル_コピー方向.同位置)
        ' The row's bottom rule copies the last hour cell and stretches it from the left edge
        ' across the full grid width.
        With cell
            .FrameBold = 1
            .left = 0
            .width = width

        End With
        ' Moves the shared cursor down by the row height, so the next day and the outer frame
        ' start below this row.
        oTop += cell.height
        '//-------------------------------------------------


    End Sub

    ''' <summary>
    ''' Writes the office name and manager name line under the grid, plus a right-aligned note that
    ''' monthly services are not shown.
    ''' </summary>
    Private Sub printFooter(ByVal i請求_利用者情報 As c請求_利用者情報, ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, _
                            ByRef oTop As Integer, _
                            ByVal pageNo As Integer, ByVal maxPageNo As Integer)
        Dim cell As c印刷_Cell
        Dim 居宅介護支援事業所名 As String = "居宅介護支援事業所名："
        Dim 担当者名 As String = "担当者名："

        Dim 件名 As String
        Dim 担当者氏名 As String
        件名 = i請求_利用者情報.保険証情報.月末の居宅サービス計画_事業所名 & " "
        担当者氏名 = i請求_利用者情報.ケアマネージャ_氏名 & " "

        ' For 予防 users, the plan office and manager come from the comprehensive support center
        ' instead.
        If i請求_利用者情報.保険証情報.Is予防 Then
            件名 = i請求_利用者情報.保険証情報.月末の包括支援センター_事業所名 & " "
            担当者氏名 = i請求_利用者情報.保険証情報.月末の包括支援センター_事業所担当者名 & " "
        End If

        '// 管理者の設定
        Dim jPara As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(CType(IIf(i請求_利用者情報.保険証情報.Is居宅, 43, 46), Integer)))
        ' When one of the company's own offices is found for type 43 (居宅) or 46, its name replaces
        ' the one above and the care manager is named.
        If "" <> jPara.PK_サービス事業者 Then
            件名 = jPara.GetKobetuMeisyo(CType(IIf(i請求_利用者情報.保険証情報.Is居宅, 43, 46), Integer)) & " "
            担当者氏名 = i請求_利用者情報.ケアマネージャ_氏名 & " "
        End If
        ' In service provision mode, both labels are cleared, the name becomes the first own
        ' office with a non-empty key, and no manager is printed.
        If fc.Isサービス提供モード Then
            '// サービス提供モードなら、パラメータでメインに居宅の記載がある場合はサービス提供の記載にする
            居宅介護支援事業所名 = ""
            担当者名 = ""
            Dim sbKey As String = ""
            Dim sbHead As String = ""
            For Each kvp In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
                sbHead = kvp.Value.PK_事業所
                If "" <> sbHead Then
                    Dim sd2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(sbHead)
                    件名 = sd2.正式名称
                    Exit For
                End If
            Next
            担当者氏名 = ""
        End If

        cell = New c印刷_Cell
        pdList.Add(cell)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .WithUnderLine = 4
            ' The footer is placed 22 units below the grid's final cursor.
            .top += (oTop + 22)
            .width = 1100
            ' The office name is cut to 40 half-width characters and the manager name, next cell,
            ' to 20, so both fit their 1100-unit cells.
            .Text1 = 居宅介護支援事業所名 & fc.s文字関係.Mid_半角文字数指定(件名, 40)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With

        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.右)
        With cell
            .WithUnderLine = 4
            .Text1 = 担当者名 & fc.s文字関係.Mid_半角文字数指定(担当者氏名, 20)
        End With

        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.右)
        With cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            ' The note is moved 6 units up and right-aligned across the full print width.
            .top -= 6
            .left = 0
            .width = printWidth
            .Text1 = "※ 福祉用具貸与など月単位サービスは記載していません   "
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right
        End With

    End Sub

#End Region

End Class
