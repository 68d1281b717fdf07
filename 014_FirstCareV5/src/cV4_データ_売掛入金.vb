' Builds the pages of a yearly receivables and collections report covering twelve months from a
' given start month. It prints either one page per user, one page for a single user, or one page
' that totals every user month by month. For each user it inserts a placeholder record for any
' month that has no data and recomputes the carry-over amounts. It then sorts each month's billed
' and collected amounts into planned and actual buckets by payment method. Finally it lays out a
' header and thirteen rows (twelve months plus a total) of print cells per page and adds each
' page's cell list to m印刷処理.PrintDataListOfList.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    ''' <summary>
    ''' i年次レポート_印刷タイプ picks the mode: 指定利用者 keeps only entries whose FK_利用者 equals iFK_利用者, and 全事業所
    ''' folds every user into one page; any other value prints one page per listed user.
    ''' i開始年月_YYYYMMDD is the first of the twelve months.
    ''' </summary>
    Private Shared Sub print年額レポート(i年次レポート_印刷タイプ As en年額レポート_印刷タイプ, ByVal i全利用者_売掛入金データリスト As List(Of cV4_データ_売掛入金), ByVal i全利用者_一覧リスト As List(Of c一覧表示_データクラス), ByVal i開始年月_YYYYMMDD As Date, iFK_利用者 As String)
        Dim iデータセット(12) As List(Of cV4_データ_売掛入金)
        ' Holds one list of monthly records per user, in month order from the start month. In 全事業所
        ' mode it is replaced by a single list of month totals, so each element becomes one
        ' printed page.
        Dim iデータ12個ずつまとめ As New List(Of List(Of cV4_データ_売掛入金))
        Dim v伝票開始年月 As Date = i開始年月_YYYYMMDD
        Dim i全利用者_同月データ As New List(Of cV4_データ_売掛入金)
        Dim i利用者_売掛入金_年次データリスト As List(Of cV4_データ_売掛入金)
        Dim w年月 As Date
        Dim iデータ作成 As cV4_データ_売掛入金

        '-----------------------------------------------------------------------------------------------
        '全利用者
        '一覧リスト From 一覧表示_data
        '-----------------------------------------------------------------------------------------------
        For Each i一覧データ As c一覧表示_データクラス In i全利用者_一覧リスト
            ' In 指定利用者 mode every other entry is skipped, so at most the matching users produce a
            ' page.
            If i年次レポート_印刷タイプ = en年額レポート_印刷タイプ.指定利用者 Then
                If iFK_利用者 <> i一覧データ.売掛入金管理_データ.FK_利用者 Then Continue For
            End If
            ' The per-user list is taken from the combined list by the user's key; the
            ' placeholders and carry-over changes below act on this list.
            i利用者_売掛入金_年次データリスト = Get利用者指定_売掛入金データ_リスト(i全利用者_売掛入金データリスト, i一覧データ.利用者キャッシュデータ.PK_Key)
            i全利用者_同月データ = New List(Of cV4_データ_売掛入金)
            w年月 = v伝票開始年月
            ' Walks the twelve months starting at the start month, so a year starting in April
            ' ends with the following March.
            For ii As Integer = 0 To 11 'ヘッダー行
                iデータ作成 = New cV4_データ_売掛入金
                ' The placeholder carries the user, the month as a YM integer and zero amounts.
                ' Is新規作成 marks it so that its amounts are later printed blank.
                iデータ作成.Set初期設定(i一覧データ.利用者キャッシュデータ, "", "", FCLib.fc.d日付関係.西暦YM_Int(w年月), Date.MinValue, 0, 0, 0)
                iデータ作成.Is新規作成 = True
                ' Adds the placeholder only when the list has no record for it, so months with
                ' real data keep their own record.
                Insertデータが存在しないときだけ(i利用者_売掛入金_年次データリスト, iデータ作成)
                w年月 = FCLib.fc.d日付関係.翌月または前月(w年月, 1)
            Next
            ' Runs after the placeholders exist, so that every month of the year has a record
            ' whose brought-forward and carried-forward amounts can be filled in.
            Calc利用者指定_前月_次月繰越分と保留分(i利用者_売掛入金_年次データリスト, i一覧データ.利用者キャッシュデータ.PK_Key, Nothing)

            '-----------------------------------------------------------------------------------------------
            '同一月データ取得
            '-----------------------------------------------------------------------------------------------
            w年月 = v伝票開始年月
            ' Second pass over the same twelve months. It picks each month's record in order, so
            ' the resulting list is indexed 0 to 11 by month offset from the start.
            For ii As Integer = 0 To 11 '伝票データ
                Dim wFlg As Boolean = False
                For Each iデータ As cV4_データ_売掛入金 In i利用者_売掛入金_年次データリスト
                    ' Only the first record whose 対象年月 equals the month is used; the Exit For
                    ' below stops the search.
                    If iデータ.対象年月 = FCLib.fc.d日付関係.西暦YM_Int(w年月) Then
                        Dim iCash利用者 As cCashRiyosya = mCashManager.Get利用者情報(iデータ.FK_利用者)

                        ' Seeds the combined print amount from the shared billed-amount part. This
                        ' is the figure shown in the 【合計】 column.
                        iデータ._p合計_当月請求金額_印刷用_保険分_保険外分_調整金額 = iデータ._p当月請求金額_共通部分
                        ' Integer.MinValue marks a bucket that does not apply to this record. The
                        ' total row and the display test buckets with mAdo.isNullInt, skipping
                        ' them or printing "-".
                        iデータ._p印刷集計用_現金集金_回収済み金額_予定 = Integer.MinValue
                        iデータ._p印刷集計用_口座振込_回収済み金額_予定 = Integer.MinValue
                        iデータ._p印刷集計用_自動引落_回収済み金額_予定 = Integer.MinValue
                        iデータ._p印刷集計用_その他_回収済み金額_予定 = Integer.MinValue
                        iデータ._p印刷集計用_無指定_回収済み金額_予定 = Integer.MinValue
                        ' The planned bucket follows the user's master payment method text, tested
                        ' by substring in a fixed order. For example, text containing both 振込 and
                        ' 引落 lands in 口座振込, because 振込 is tested first.
                        If 0 < InStr(iCash利用者.支払方法, "集金") Then
                            iデータ._p印刷集計用_現金集金_回収済み金額_予定 = iデータ.合計_当月請求金額
                        ElseIf 0 < InStr(iCash利用者.支払方法, "振込") Then
                            iデータ._p印刷集計用_口座振込_回収済み金額_予定 = iデータ.合計_当月請求金額
                        ElseIf 0 < InStr(iCash利用者.支払方法, "引落") Then
                            ' Direct debit counts as 自動引落 only when the user has a payment method
                            ' for that month or the required-field check is off. Otherwise the
                            ' amount falls into 無指定.
                            If "" <> iCash利用者._p支払い方法(iデータ.対象年月) OrElse iCash利用者.引落し必須項目チェックなし Then
                                iデータ._p印刷集計用_自動引落_回収済み金額_予定 = iデータ.合計_当月請求金額
                            Else
                                iデータ._p印刷集計用_無指定_回収済み金額_予定 = iデータ.合計_当月請求金額
                            End If
                        ElseIf 0 < InStr(iCash利用者.支払方法, "他") Then
                            iデータ._p印刷集計用_その他_回収済み金額_予定 = iデータ.合計_当月請求金額
                        Else
                            ' A payment method that is non-empty but contains none of the four
                            ' keywords leaves every planned bucket at Integer.MinValue. Only an
                            ' empty method goes to 無指定.
                            If "" = iCash利用者.支払方法 Then
                                iデータ._p印刷集計用_無指定_回収済み金額_予定 = iデータ.合計_当月請求金額
                            End If
                        End If
                        '
                        iデータ._p印刷集計用_現金集金_回収済み金額_実績 = Integer.MinValue
                        iデータ._p印刷集計用_口座振込_回収済み金額_実績 = Integer.MinValue
                        iデータ._p印刷集計用_自動引落_回収済み金額_実績 = Integer.MinValue
                        iデータ._p印刷集計用_その他_回収済み金額_実績 = Integer.MinValue
                        iデータ._p印刷集計用_無指定_回収済み金額_実績 = Integer.MinValue
                        If iデータ._p支払い方法 = en支払い方法.現金集金 Then
                            iデータ._p印刷集計用_現金集金_回収済み金額_実績 = iデータ.合計_回収済み金額
                        ElseIf iデータ._p支払い方法 = en支払い方法.指定口座振込 Then
                            iデータ._p印刷集計用_口座振込_回収済み金額_実績 = iデータ.合計_回収済み金額
                        ElseIf iデータ._p支払い方法 = en支払い方法.口座自動引落 Then
                            If "" <> iCash利用者._p支払い方法(iデータ.対象年月) OrElse iCash利用者.引落し必須項目チェックなし Then
                                iデータ._p印刷集計用_自動引落_回収済み金額_実績 = iデータ.合計_回収済み金額
                            Else
                                iデータ._p印刷集計用_無指定_回収済み金額_実績 = iデータ.合計_回収済み金額
                            End If
                        ElseIf iデータ._p支払い方法 = en支払い方法.その他 Then
                            iデータ._p印刷集計用_その他_回収済み金額_実績 = iデータ.合計_回収済み金額
                        Else
                            iデータ._p印刷集計用_無指定_回収済み金額_実績 = iデータ.合計_回収済み金額
                        End If

                        ' Each record is added at most once per month, in month order, so index ii
                        ' of this list corresponds to start month plus ii.
                        i全利用者_同月データ.Add(iデータ)
                        wFlg = True
                        Exit For
                    End If
                Next
                w年月 = FCLib.fc.d日付関係.翌月または前月(w年月, 1)
            Next

            ' One entry per processed user; a user skipped by the 指定利用者 filter adds nothing.
            iデータ12個ずつまとめ.Add(i全利用者_同月データ)
        Next

        '-----------------------------------------------------------------------------------------------
        '全事業所の場合は利用者ごとのデータを月ごとに集計
        '-----------------------------------------------------------------------------------------------
        If i年次レポート_印刷タイプ = en年額レポート_印刷タイプ.全事業所 Then
            Dim iデータ1利用者分年額 As List(Of cV4_データ_売掛入金) = New List(Of cV4_データ_売掛入金)
            Dim v合計データ As cV4_データ_売掛入金
            For ii As Integer = 0 To 11    'ヘッダー行
                v合計データ = New cV4_データ_売掛入金
                v合計データ.氏名 = Chr(9) & "合計"
                ' Each accumulator is a new empty record; its fields are added to in place below,
                ' index ii matching month offset ii.
                iデータ1利用者分年額.Add(New cV4_データ_売掛入金())
            Next
            For Each i同じ利用者年次データ As List(Of cV4_データ_売掛入金) In iデータ12個ずつまとめ
                ' The payment method used for routing the planned sums comes from the user of the
                ' list's first record. Each inner list belongs to a single user.
                Dim iCash利用者 As cCashRiyosya = mCashManager.Get利用者情報(i同じ利用者年次データ(0).FK_利用者)

                For ii As Integer = 0 To 11    '伝票データ
                    Dim i指定月のデータ As cV4_データ_売掛入金 = i同じ利用者年次データ(ii)
                    ' Plain amounts are summed for every user regardless of payment method.
                    iデータ1利用者分年額(ii).合計_回収済み金額 += i指定月のデータ.合計_回収済み金額
                    iデータ1利用者分年額(ii).合計_次月繰越し分 += i指定月のデータ.合計_次月繰越し分
                    iデータ1利用者分年額(ii).合計_前月繰越し分 += i指定月のデータ.合計_前月繰越し分
                    iデータ1利用者分年額(ii).合計_当月のみ未回収分 += i指定月のデータ.合計_当月のみ未回収分
                    iデータ1利用者分年額(ii).合計_当月請求金額 += i指定月のデータ.合計_当月請求金額
                    iデータ1利用者分年額(ii).当月請求金額_保険内 += i指定月のデータ.当月請求金額_保険内
                    iデータ1利用者分年額(ii).当月請求金額_保険外 += i指定月のデータ.当月請求金額_保険外
                    iデータ1利用者分年額(ii).当月調整金額1 += i指定月のデータ.当月調整金額1
                    iデータ1利用者分年額(ii).当月時点_未収分累計 += i指定月のデータ.当月時点_未収分累計

                    iデータ1利用者分年額(ii)._p合計_当月請求金額_印刷用_保険分_保険外分_調整金額 += i指定月のデータ._p合計_当月請求金額_印刷用_保険分_保険外分_調整金額

                    ' Planned amounts are routed with the same keyword order and debit rule used
                    ' when the buckets were filled, so each user's amount lands in the matching
                    ' total bucket.
                    If 0 < InStr(iCash利用者.支払方法, "集金") Then
                        iデータ1利用者分年額(ii)._p印刷集計用_現金集金_回収済み金額_予定 += i指定月のデータ._p印刷集計用_現金集金_回収済み金額_予定
                    ElseIf 0 < InStr(iCash利用者.支払方法, "振込") Then
                        iデータ1利用者分年額(ii)._p印刷集計用_口座振込_回収済み金額_予定 += i指定月のデータ._p印刷集計用_口座振込_回収済み金額_予定
                    ElseIf 0 < InStr(iCash利用者.支払方法, "引落") Then
                        If "" <> iCash利用者._p支払い方法(i指定月のデータ.対象年月) OrElse iCash利用者.引落し必須項目チェックなし Then
                            ' For direct debit, both the running total and the added value pass
                            ' through mAdo.Null2Int before the addition.
                            iデータ1利用者分年額(ii)._p印刷集計用_自動引落_回収済み金額_予定 = mAdo.Null2Int(iデータ1利用者分年額(ii)._p印刷集計用_自動引落_回収済み金額_予定)
                            iデータ1利用者分年額(ii)._p印刷集計用_自動引落_回収済み金額_予定 += mAdo.Null2Int(i指定月のデータ._p印刷集計用_自動引落_回収済み金額_予定)
                        Else
                            iデータ1利用者分年額(ii)._p印刷集計用_無指定_回収済み金額_予定 += i指定月のデータ._p印刷集計用_無指定_回収済み金額_予定
                        End If
                    ElseIf 0 < InStr(iCash利用者.支払方法, "他") Then
                        iデータ1利用者分年額(ii)._p印刷集計用_その他_回収済み金額_予定 += i指定月のデータ._p印刷集計用_その他_回収済み金額_予定
                    Else
                        '支払方法を記載していない。必須項目にチェックがデフォルトでついていないため
                        iデータ1利用者分年額(ii)._p印刷集計用_無指定_回収済み金額_予定 += i指定月のデータ._p印刷集計用_無指定_回収済み金額_予定
                    End If

                    ' Actual amounts are routed by each month's payment method enum, mirroring the
                    ' per-record assignment above.
                    If i指定月のデータ._p支払い方法 = en支払い方法.現金集金 Then
                        iデータ1利用者分年額(ii)._p印刷集計用_現金集金_回収済み金額_実績 += i指定月のデータ._p印刷集計用_現金集金_回収済み金額_実績
                    Else
                        If i指定月のデータ._p支払い方法 = en支払い方法.指定口座振込 Then
                            iデータ1利用者分年額(ii)._p印刷集計用_口座振込_回収済み金額_実績 += i指定月のデータ._p印刷集計用_口座振込_回収済み金額_実績
                        ElseIf i指定月のデータ._p支払い方法 = en支払い方法.口座自動引落 Then
                            '支払い方法を記載しているor必須項目にチェックしていないとき
                            If "" <> iCash利用者._p支払い方法(i指定月のデータ.対象年月) OrElse iCash利用者.引落し必須項目チェックなし Then
                                iデータ1利用者分年額(ii)._p印刷集計用_自動引落_回収済み金額_実績 = mAdo.Null2Int(iデータ1利用者分年額(ii)._p印刷集計用_自動引落_回収済み金額_実績)
                                iデータ1利用者分年額(ii)._p印刷集計用_自動引落_回収済み金額_実績 += mAdo.Null2Int(i指定月のデータ._p印刷集計用_自動引落_回収済み金額_実績)
                            Else
                                iデータ1利用者分年額(ii)._p印刷集計用_無指定_回収済み金額_実績 += i指定月のデータ._p印刷集計用_無指定_回収済み金額_実績
                            End If
                        ElseIf i指定月のデータ._p支払い方法 = en支払い方法.その他 Then
                            iデータ1利用者分年額(ii)._p印刷集計用_その他_回収済み金額_実績 += i指定月のデータ._p印刷集計用_その他_回収済み金額_実績
                        Else
                            iデータ1利用者分年額(ii)._p印刷集計用_無指定_回収済み金額_実績 += i指定月のデータ._p印刷集計用_無指定_回収済み金額_実績
                        End If
                    End If
                Next
            Next
            ' After this the outer list holds one element, so the page loop runs once and the name
            ' line is skipped.
            iデータ12個ずつまとめ.Clear()
            iデータ12個ずつまとめ.Add(iデータ1利用者分年額)
        End If

        '-----------------------------------------------------------------------------------------------
        '一覧ごと_ヘッダー作成
        '-----------------------------------------------------------------------------------------------
        Dim v印刷セル As New c印刷_Cell
        ' Gray for the header band; the lighter gray 背景色_合計 fills the total row.
        Dim v背景色 As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        ' Total page width in print units. The header columns below add up to it: No. 70 + 売り上げ
        ' 900 + 集金状況 820 = 1790.
        Dim v幅_利用者ごと As Integer = 1790
        ' Unit row height. Header cells use one or two units, and each month row is five units
        ' (190), one unit per collection category.
        Dim v改行_各行 As Integer = 38
        Dim v強制改行_行数 As Integer = 6
        Dim v回収区分_行数 As Integer = 5
        Dim v印刷ループ As Integer = 0
        Dim v印刷対象ループ数 As Integer = iデータ12個ずつまとめ.Count
        Dim wDateNow As Date = FCLib.fc.d日付関係.当日(False)
        Dim v背景色_合計 As Color = Color.FromArgb(&HE6, &HE6, &HE6)
        Dim v印刷セル一覧 As List(Of c印刷_Cell)
        Dim v合計行 As c印刷_Cell
        Dim v合計線 As c印刷_Cell

        ' One page per list: each user, or the single aggregated list. Each page gets its own cell
        ' list and is queued for printing at the end of the iteration.
        For Each iデータ As List(Of cV4_データ_売掛入金) In iデータ12個ずつまとめ
            v印刷ループ += 1

            Dim vタイトル改行 As Integer = 10
            Dim v改行位置 As Integer = 100

            v印刷セル一覧 = New List(Of c印刷_Cell)
            ' Title cell spans the page width at top 70 (100 - 30), centered and bottom-aligned.
            v印刷セル = New c印刷_Cell(v印刷セル一覧, 0, v改行位置 - 30, v幅_利用者ごと, 0, Color.White, "売掛入金管理年額レポート", FCLib.en.印刷_枠指定.ma上_左左_右_下)
            With v印刷セル
                .FontSet(13, "ＭＳ ゴシック", True, False)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.e中央
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.e下部
            End With

            ' Print-date cell at left 1310 (1790 - 480) with zero width, right-aligned, showing
            ' today's date in Japanese era form.
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.eそのまま)
            With v印刷セル
                .left = v幅_利用者ごと - 480
                .width = 0
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                If mAdo.isNullDate(wDateNow) Then
                    wDateNow = FCLib.fc.d日付関係.当日(False)
                End If
                .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(wDateNow, "")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.e右詰め
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.e下部
                .NoFrame = True
            End With

            ' Kept as the anchor for the name line and the period line, which are both copied from
            ' it.
            Dim wベースセル As c印刷_Cell = v印刷セル

            '利用者名
            If i年次レポート_印刷タイプ <> en年額レポート_印刷タイプ.全事業所 Then
                v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.eそのまま)
                With v印刷セル
                    .FontSet(12, "ＭＳ ゴシック", False, False)
                    .left = vタイトル改行
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.e下部
                    .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(iデータ(0).氏名, 20, False) & " 様"
                End With
            End If

            v印刷セル = wベースセル
            ' v改行位置 becomes 80 here and 130 after the period line, which is where the gray header
            ' band starts.
            v改行位置 -= 20
            Dim w印刷可能部分幅 As Integer = v幅_利用者ごと

            v印刷セル = wベースセル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                ' The period runs from the start month to eleven months later, both in Japanese
                ' era year-month form, followed by "(1年間)".
                .Text1 = FCLib.fc.d日付関係.__和暦YM_MyDate内部用(v伝票開始年月) & " ～ " & FCLib.fc.d日付関係.__和暦YM_MyDate内部用(FCLib.fc.d日付関係.翌月または前月(v伝票開始年月, 11)) & "(1年間)"
                ' Drops the zero padding of the month, so "…年04月" becomes "…年4月".
                .Text1 = Replace(.Text1, "年0", "年")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.e右詰め
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.e下部
                .NoFrame = True
                .top += 50
                .left = vタイトル改行
                .width = 0
                v改行位置 += 50
            End With

            'ヘッダー ----------------------------------------------------------------------------------------------------
            v印刷セル = New c印刷_Cell
            v印刷セル一覧.Add(v印刷セル)
            With v印刷セル
                .NoFrame = True
                .BackColor = v背景色
                .left = vタイトル改行
                .top = v改行位置
                .height = 30
                .width = w印刷可能部分幅
            End With

            '列幅  --------------------------------------------------------------------------------------------------------
            Dim waNo As Integer = 70
            Dim w前月繰越分幅 As Integer = 180
            Dim w保険外幅 As Integer = w前月繰越分幅
            Dim w調整金額幅 As Integer = w前月繰越分幅
            Dim w当月回収幅 As Integer = w前月繰越分幅
            Dim w合計行幅 As Integer = waNo
            Dim w当月回収_現金幅 As Integer = w前月繰越分幅
            Dim w当月回収_口振幅 As Integer = w前月繰越分幅
            Dim w未収分幅 As Integer = w前月繰越分幅
            Dim w回収区分幅 As Integer = 100

            Dim w上部項目高さ As Integer = v改行_各行

            ' The first header row starts at top 180 (130 + 50). Later cells are placed by copying
            ' neighbours right or down, so their positions follow from these widths and heights.
            v印刷セル = New c印刷_Cell(v印刷セル一覧, vタイトル改行, v改行位置 + 50, waNo, w上部項目高さ, Color.White, "", FCLib.en.印刷_枠指定.ma上_左_右_下)
            With v印刷セル
                .FrameBold = 8
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.e中央
            End With
            Dim wベース位置_No As c印刷_Cell = v印刷セル

            ' 売り上げ spans five amount columns (900): 前月繰越分, 保険分 plus 保険外分 under 当月, 調整分 and 【合計】.
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .width = w前月繰越分幅 * 5
                .Text1 = "売り上げ"
            End With
            Dim wベース位置_売り上げ As c印刷_Cell = v印刷セル

            ' 集金状況 spans 820: the 100-wide 回収区分 plus four amount columns, namely 予定, 実績, 未収分累計 and
            ' 次月繰越.
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ
                .width = w前月繰越分幅 * 4 + w回収区分幅
                .Text1 = "集金状況"
            End With
            Dim wベース位置_集金状況 As c印刷_Cell = v印刷セル

            'No
            v印刷セル = wベース位置_No.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .height = w上部項目高さ * 2
                .width = waNo
                .Text1 = "No."
            End With
            wベース位置_No = v印刷セル

            '前月繰越分
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ * 2
                .width = w前月繰越分幅
                .FrameBold = 1
                .Text1 = "前月繰越分"
            End With
            Dim wベース位置_前月繰越分 As c印刷_Cell = v印刷セル

            '当月
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ * 1
                .width = w前月繰越分幅 * 2
                .FrameBold = 1
                .Text1 = "当月"
            End With
            Dim wベース位置_当月 As c印刷_Cell = v印刷セル

            '当月：保険内
            v印刷セル = wベース位置_当月.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .width = w前月繰越分幅
                .Text1 = "保険分"
            End With
            Dim wベース位置_当月保険内 As c印刷_Cell = v印刷セル

            '当月：保険外
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .Text1 = "保険外分"
            End With
            Dim wベース位置_当月保険外 As c印刷_Cell = v印刷セル

            '保険調整分
            v印刷セル = wベース位置_当月.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ * 2
                .width = w前月繰越分幅
                .Text1 = "調整分"
            End With
            Dim wベース位置_保険調整分 As c印刷_Cell = v印刷セル

            '回収区分
            v印刷セル = wベース位置_売り上げ.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .height = w上部項目高さ * 2
            End With
            Dim wベース位置_回収区分 As c印刷_Cell = v印刷セル

            '【合計】
            v印刷セル = wベース位置_保険調整分.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .Text1 = "【合計】"
            End With
            Dim wベース位置_合計行 As c印刷_Cell = v印刷セル

            '※
            v印刷セル = wベース位置_合計行.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.eそのまま)
            With v印刷セル
                .NoFrame = True
                .top += CInt(w上部項目高さ * 1.2)
                .height = w上部項目高さ
                .Text1 = "　※"
            End With

            '回収
            v印刷セル = wベース位置_合計行.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ * 2
                .width = w回収区分幅
                .Text1 = "回収"
                .Text2 = "区分"
            End With
            Dim wベース位置_回収 As c印刷_Cell = v印刷セル

            '当月回収額
            v印刷セル = wベース位置_集金状況.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .left += wベース位置_回収.width
                .height = w上部項目高さ * 1
                .width = w前月繰越分幅 * 2
                .FrameBold = 1
                .Text1 = "当月回収金額"
            End With
            Dim wベース位置_当月回収額 As c印刷_Cell = v印刷セル

            '当月回収額：予定
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .width = w前月繰越分幅
                .Text1 = "予定"
            End With
            Dim wベース位置_当月回収額_現金 As c印刷_Cell = v印刷セル

            '当月回収額：実績
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .Text1 = "実績"
            End With
            Dim wベース位置_当月回収額_口振 As c印刷_Cell = v印刷セル

            '未収分累計
            v印刷セル = wベース位置_当月回収額.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ * 2
                .width = w前月繰越分幅
                .FrameBold = 1
                .Text1 = "未収分累計"
            End With
            Dim wベース位置_未収分累計 As c印刷_Cell = v印刷セル

            '次月繰越
            v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e右)
            With v印刷セル
                .height = w上部項目高さ * 2
                .width = w前月繰越分幅
                .Text1 = " 次月 "
                .Text2 = "繰越分"
            End With
            Dim wベース位置_次月繰越 As c印刷_Cell = v印刷セル

            '請求見込額
            v印刷セル = wベース位置_集金状況.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
            With v印刷セル
                .left += w回収区分幅
                .width = wベース位置_当月回収額.width + wベース位置_未収分累計.width + wベース位置_次月繰越.width
                .height = wベース位置_次月繰越.height
            End With

            Dim wベース位置対象行 As c印刷_Cell = v印刷セル

            '-----------------------------------------------------------------------------------------------
            '合計行作成
            '-----------------------------------------------------------------------------------------------
            Dim v列数 As Integer = 12
            ' The total record is appended to the page's own list, so after this the list has
            ' thirteen entries and index 12 is the total.
            iデータ.Add(New cV4_データ_売掛入金())
            ' Sums every entry before the new total record. With twelve months that is indices 0
            ' to 11.
            For ii As Integer = 0 To iデータ.Count - 1 - 1
                iデータ(iデータ.Count - 1).合計_回収済み金額 += iデータ(ii).合計_回収済み金額
                iデータ(iデータ.Count - 1).合計_次月繰越し分 += iデータ(ii).合計_次月繰越し分
                iデータ(iデータ.Count - 1).合計_前月繰越し分 += iデータ(ii).合計_前月繰越し分
                iデータ(iデータ.Count - 1).合計_当月のみ未回収分 += iデータ(ii).合計_当月のみ未回収分
                iデータ(iデータ.Count - 1).合計_当月請求金額 += iデータ(ii).合計_当月請求金額
                iデータ(iデータ.Count - 1).当月請求金額_保険内 += iデータ(ii).当月請求金額_保険内
                iデータ(iデータ.Count - 1).当月請求金額_保険外 += iデータ(ii).当月請求金額_保険外
                iデータ(iデータ.Count - 1).当月調整金額1 += iデータ(ii).当月調整金額1
                iデータ(iデータ.Count - 1)._p合計_当月請求金額_印刷用_保険分_保険外分_調整金額 += iデータ(ii)._p合計_当月請求金額_印刷用_保険分_保険外分_調整金額
                ' Buckets marked not applicable are left out, so a category used in no month keeps
                ' the total record's initial value.
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_現金集金_回収済み金額_予定) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_現金集金_回収済み金額_予定 += iデータ(ii)._p印刷集計用_現金集金_回収済み金額_予定
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_口座振込_回収済み金額_予定) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_口座振込_回収済み金額_予定 += iデータ(ii)._p印刷集計用_口座振込_回収済み金額_予定
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_自動引落_回収済み金額_予定) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_自動引落_回収済み金額_予定 += iデータ(ii)._p印刷集計用_自動引落_回収済み金額_予定
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_その他_回収済み金額_予定) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_その他_回収済み金額_予定 += iデータ(ii)._p印刷集計用_その他_回収済み金額_予定
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_無指定_回収済み金額_予定) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_無指定_回収済み金額_予定 += iデータ(ii)._p印刷集計用_無指定_回収済み金額_予定
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_現金集金_回収済み金額_実績) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_現金集金_回収済み金額_実績 += iデータ(ii)._p印刷集計用_現金集金_回収済み金額_実績
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_口座振込_回収済み金額_実績) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_口座振込_回収済み金額_実績 += iデータ(ii)._p印刷集計用_口座振込_回収済み金額_実績
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_自動引落_回収済み金額_実績) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_自動引落_回収済み金額_実績 += iデータ(ii)._p印刷集計用_自動引落_回収済み金額_実績
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_その他_回収済み金額_実績) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_その他_回収済み金額_実績 += iデータ(ii)._p印刷集計用_その他_回収済み金額_実績
                End If
                If Not mAdo.isNullInt(iデータ(ii)._p印刷集計用_無指定_回収済み金額_実績) Then
                    iデータ(iデータ.Count - 1)._p印刷集計用_無指定_回収済み金額_実績 += iデータ(ii)._p印刷集計用_無指定_回収済み金額_実績
                End If
            Next

            '---------------------------------------------------------------------------------------------------
            Dim w印刷年月 As Date = v伝票開始年月
            Dim w文字列 As String
            Dim w色値 As Color
            Dim w合計行 As Boolean
            Dim w次月繰越請求見込み分 As Boolean
            Dim ir金額計 As Integer
            ' Each pass copies every column's running cell down one row and then stores the copy
            ' back, so the next month lands directly beneath it.
            For ii As Integer = 0 To v列数
                w文字列 = "##,###,##0"
                w色値 = Color.White

                ' True only for ii = 12, the appended total record.
                w合計行 = (11 + 1 = ii)
                '請求見込み分
                w次月繰越請求見込み分 = iデータ(ii).Is新規作成
                ir金額計 = 0

                v印刷セル = wベース位置_No.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    ' Each row is five units high (190), so the five collection categories can
                    ' each take one unit.
                    .height = w上部項目高さ * v回収区分_行数
                    If w合計行 Then
                        .Text1 = "合計"
                        w色値 = v背景色_合計
                    Else
                        .Text1 = FCLib.fc.d日付関係.西暦M_Int(w印刷年月) & "月"
                    End If
                    .BackColor = w色値
                End With
                wベース位置_No = v印刷セル

                v印刷セル = wベース位置_前月繰越分.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    .width = w前月繰越分幅
                    ir金額計 = iデータ(ii).合計_前月繰越し分
                    ' The total row always leaves 前月繰越分 blank; a placeholder leaves it blank only
                    ' when the amount is zero.
                    If w合計行 OrElse (w次月繰越請求見込み分 AndAlso 0 = ir金額計) Then
                        .Text1 = ""
                    Else
                        .Text1 = edit数値(ir金額計, 12, w文字列, "", " ")
                    End If
                    .BackColor = w色値
                End With
                wベース位置_前月繰越分 = v印刷セル

                ' On the total row, a line-attribute copy of the blank 前月繰越分 cell is added, with
                ' its height negated.
                If w合計行 Then
                    v合計行 = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.eそのまま)
                    With v合計行
                        .AttrLine = True
                        .height = -.height
                    End With
                End If

                v印刷セル = wベース位置_当月保険内.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    .width = w前月繰越分幅
                    ir金額計 = iデータ(ii).当月請求金額_保険内
                    If w次月繰越請求見込み分 Then
                        .Text1 = ""
                    Else
                        .Text1 = edit数値(ir金額計, 12, w文字列, "", " ")
                    End If
                    .BackColor = w色値
                End With
                wベース位置_当月保険内 = v印刷セル

                v印刷セル = wベース位置_当月保険外.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    .width = w保険外幅
                    ir金額計 = iデータ(ii).当月請求金額_保険外
                    If w次月繰越請求見込み分 Then
                        .Text1 = ""
                    Else
                        .Text1 = edit数値(ir金額計, 12, w文字列, "", " ")
                    End If
                    .BackColor = w色値
                End With
                wベース位置_当月保険外 = v印刷セル

                v印刷セル = wベース位置_保険調整分.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    ir金額計 = iデータ(ii).当月調整金額1
                    If w次月繰越請求見込み分 Then
                        .Text1 = ""
                    Else
                        .Text1 = edit数値(ir金額計, 12, w文字列, "", " ")
                    End If
                    .BackColor = w色値
                End With
                wベース位置_保険調整分 = v印刷セル

                v印刷セル = wベース位置_合計行.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    .BackColor = w色値
                End With
                wベース位置_合計行 = v印刷セル

                ' Frameless overlay inside the row's 【合計】 cell, two units down and 10 right,
                ' showing the combined amount.
                v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.eそのまま)
                With v印刷セル
                    .NoFrame = True
                    .left += 10
                    .top += CInt(w上部項目高さ * 2.0)

                    .height = w上部項目高さ
                    ir金額計 = iデータ(ii)._p合計_当月請求金額_印刷用_保険分_保険外分_調整金額
                    If w次月繰越請求見込み分 Then
                        .Text1 = ""
                    Else
                        ' Uses width 13 plus a trailing space and the 右_YY金額 alignment, unlike the
                        ' other amount cells, which use width 12.
                        .Text1 = edit数値(ir金額計, 13, w文字列, "", " ") & " "
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右_YY金額
                    End If

                    .BackColor = w色値
                End With

                ' Month rows also show 合計_当月請求金額 in parentheses half a unit lower. The footnote
                ' explains that this figure includes the brought-forward amount.
                If Not w合計行 Then
                    v印刷セル = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                    With v印刷セル
                        .left -= 10
                        .width -= 10
                        .top += CInt(w上部項目高さ / 2)
                        If w次月繰越請求見込み分 Then
                            .Text1 = ""
                        Else
                            ir金額計 = iデータ(ii).合計_当月請求金額
                            If w合計行 Then

                            Else
                                .Text1 = "(" & RTrim(Mid(edit数値(ir金額計, 11, w文字列, "", " "), 1)) & ")"
                            End If

                        End If

                        .BackColor = w色値
                    End With
                End If

                ' Draws the row's frame across the 売り上げ span, copied down from the previous row's
                ' frame.
                wベース位置_回収区分 = wベース位置_回収区分.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                wベース位置_回収区分.height = w上部項目高さ * v回収区分_行数

                Dim w集金 As String = "集金"
                Dim w振込 As String = "振込"
                Dim w口座振替 As String = "引落"
                Dim wその他 As String = "他"
                Dim w無指定 As String = "無指定"

                Dim iCash利用者 As cCashRiyosya = mCashManager.Get利用者情報(iデータ(ii).FK_利用者)
                ' Buckets marked not applicable print as "-", so every row shows all five
                ' categories in both columns.
                Dim w予定_集金 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_現金集金_回収済み金額_予定), "-", edit数値(iデータ(ii)._p印刷集計用_現金集金_回収済み金額_予定, 12, w文字列, "", " "))
                Dim w実績_集金 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_現金集金_回収済み金額_実績), "-", edit数値(iデータ(ii)._p印刷集計用_現金集金_回収済み金額_実績, 12, w文字列, "", " "))

                Dim w予定_口座振込 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_口座振込_回収済み金額_予定), "-", edit数値(iデータ(ii)._p印刷集計用_口座振込_回収済み金額_予定, 12, w文字列, "", " "))
                Dim w実績_口座振込 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_口座振込_回収済み金額_実績), "-", edit数値(iデータ(ii)._p印刷集計用_口座振込_回収済み金額_実績, 12, w文字列, "", " "))
                Dim w予定_自動引落 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_自動引落_回収済み金額_予定), "-", edit数値(iデータ(ii)._p印刷集計用_自動引落_回収済み金額_予定, 12, w文字列, "", " "))
                Dim w実績_自動引落 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_自動引落_回収済み金額_実績), "-", edit数値(iデータ(ii)._p印刷集計用_自動引落_回収済み金額_実績, 12, w文字列, "", " "))
                Dim w予定_その他 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_その他_回収済み金額_予定), "-", edit数値(iデータ(ii)._p印刷集計用_その他_回収済み金額_予定, 12, w文字列, "", " "))
                Dim w実績_その他 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_その他_回収済み金額_実績), "-", edit数値(iデータ(ii)._p印刷集計用_その他_回収済み金額_実績, 12, w文字列, "", " "))
                Dim w予定_無指定 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_無指定_回収済み金額_予定), "-", edit数値(iデータ(ii)._p印刷集計用_無指定_回収済み金額_予定, 12, w文字列, "", " "))
                Dim w実績_無指定 As String = IIf(mAdo.isNullInt(iデータ(ii)._p印刷集計用_無指定_回収済み金額_実績), "-", edit数値(iデータ(ii)._p印刷集計用_無指定_回収済み金額_実績, 12, w文字列, "", " "))

                ' Five rows (集金, 振込, 引落, 他, 無指定), each holding a label, a planned amount and an
                ' actual amount, in the same order as the bucket assignment.
                Dim w集計 As String()() = {New String() {w集金, w予定_集金, w実績_集金}, New String() {w振込, w予定_口座振込, w実績_口座振込}, New String() {w口座振替, w予定_自動引落, w実績_自動引落},
                                 New String() {wその他, w予定_その他, w実績_その他}, New String() {w無指定, w予定_無指定, w実績_無指定}}
                ' Column anchors for the label, 予定 and 実績. Each grid cell is copied down from the
                ' previous one in its column and then replaces it.
                Dim v回収区分 As c印刷_Cell() = {wベース位置_回収, wベース位置_当月回収額_現金, wベース位置_当月回収額_口振}

                For jj As Integer = 0 To w集計.Length - 1
                    For kk As Integer = 0 To w集計(jj).Length - 1
                        v印刷セル = v回収区分(kk).CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                        With v印刷セル
                            ' The first category row is aligned to the row's 【合計】 cell top, so the
                            ' five one-unit rows fill the 190-high row.
                            If jj = 0 Then
                                .top = wベース位置_合計行.top
                            End If
                            .height = w上部項目高さ
                            .FrameBold = 1

                            If kk > 0 Then
                                ' Placeholder months blank both amount columns. The total row
                                ' blanks only 予定 and draws a line-attribute copy over it, so the
                                ' total's actual amounts still print.
                                If w次月繰越請求見込み分 OrElse (1 = kk AndAlso w合計行) Then
                                    .Text1 = ""
                                    If 1 = kk Then    '予定
                                        If w合計行 Then
                                            v合計線 = v印刷セル.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.eそのまま)
                                            With v合計線
                                                .AttrLine = True
                                                .height = -.height
                                            End With
                                        End If
                                    End If
                                    ' Skips writing the text but still applies the background and
                                    ' advances the column anchor.
                                    GoTo COUNTINUE
                                End If
                            End If
                            .Text1 = w集計(jj)(kk)
COUNTINUE:
                            .BackColor = w色値
                            v回収区分(kk) = v印刷セル
                        End With
                    Next
                Next

                ' A bold-framed five-unit box copied down from the previous row's 回収 cell,
                ' enclosing this row's category labels.
                wベース位置_回収 = wベース位置_回収.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                wベース位置_回収.FrameBold = 8
                wベース位置_回収.height = w上部項目高さ * v回収区分_行数

                v印刷セル = wベース位置_未収分累計.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    .width = w前月繰越分幅
                    ir金額計 = iデータ(ii).当月時点_未収分累計
                    If w合計行 Then
                        ' The total row shows the last month's (index 11) cumulative uncollected
                        ' amount rather than a sum, since the value is already a running total.
                        .Text1 = edit数値(iデータ(11).当月時点_未収分累計, 12, w文字列, "", " ")
                    Else
                        If w次月繰越請求見込み分 AndAlso 0 = ir金額計 Then
                            .Text1 = ""
                        Else
                            .Text1 = edit数値(ir金額計, 12, w文字列, "", " ")
                        End If
                    End If
                    .BackColor = w色値
                End With
                wベース位置_未収分累計 = v印刷セル

                v印刷セル = wベース位置_次月繰越.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                With v印刷セル
                    .height = w上部項目高さ * v回収区分_行数
                    ir金額計 = iデータ(ii).合計_次月繰越し分

                    If w合計行 Then
                        ' Likewise the total row shows December-position (index 11)
                        ' carried-forward amount, the balance at the end of the year.
                        .Text1 = edit数値(iデータ(11).合計_次月繰越し分, 12, w文字列, "", " ")
                    Else
                        If w次月繰越請求見込み分 AndAlso 0 = ir金額計 Then
                            .Text1 = ""
                        Else
                            .Text1 = edit数値(ir金額計, 12, w文字列, "", " ")
                        End If
                    End If
                    .BackColor = w色値
                End With
                wベース位置_次月繰越 = v印刷セル

                ' Moves the tracker to this row's span so it ends at the bottom of the last row
                ' printed.
                wベース位置対象行 = wベース位置対象行.CellCopy(v印刷セル一覧, FCLib.en.印刷セル_コピー方向.e下)
                wベース位置対象行.height = w上部項目高さ * v回収区分_行数

                w印刷年月 = FCLib.fc.d日付関係.翌月または前月(w印刷年月, 1)
            Next

            ' Footnote placed 10 below the bottom of the total row.
            v印刷セル = New c印刷_Cell(v印刷セル一覧, vタイトル改行, wベース位置対象行.top + wベース位置対象行.height + 10, 1, 40, Color.White, "※ （）内は前月繰越分も含む", FCLib.en.印刷_枠指定.ma上_左左_右_下)
            ' Queues the finished page; each loop iteration adds one page.
            m印刷処理.PrintDataListOfList.Add(v印刷セル一覧)
        Next

    End Sub
End Class
