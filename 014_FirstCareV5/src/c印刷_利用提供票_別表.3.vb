' Lays out one page of a care-service slip as a flat list of c印刷_Cell entries appended to
' pageDataList. s_Print利用提供票_ヘッダ writes the title, target month, creation date and a four-row
' table of insurance, user and office data; print利用提供票_印刷_明細 writes the day-by-day detail table
' below it. Most detail cells are made by copying an earlier cell right or down, so each row is
' placed relative to the previous one through saved indices into pageDataList. The detail method
' draws 13 rows per call and advances the caller's ByRef row counter only for rows that had data,
' so repeated calls continue the merged plan/actual list page by page. The month, print options
' and holiday data are read from PropRes, PropIni and mCashManager rather than passed in.
Imports FirstCareV5.c文字変換
Imports FirstCareV5.Parcel_Print
Imports FirstCareV5.c請求_利用者情報.c予実縦覧Bef
Imports FCLib
Imports FCLib.fc.d日付関係
Imports FCLib.PropRes

Partial Public Class c印刷_利用提供票_別表

    ''' <summary>
    ''' Builds the detail table of one page: a two-level header (column titles, then a date row and
    ''' a weekday row for days 1 to 31 plus a total column), followed by 13 service rows. Each
    ''' service row has a time cell, a service-name cell with an overlay, a provider cell, and a 予定
    ''' line and a 実績 line of daily counts with a total. Row i is read from i予定と実績マージ済み_提供票リスト at
    ''' index io行数; once the list runs out, the remaining rows are drawn as empty frames.
    ''' </summary>
    Private Sub print利用提供票_印刷_明細(isプランまたは実績 As FCLib.en.プランまたは実績, ByVal is利用票または提供票 As FCLib.en.利用票または提供票, ByRef i予定と実績マージ済み_提供票リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行), pageDataList As List(Of c印刷_Cell), ByRef io行数 As Integer)

        Dim j As Integer, i As Integer
        Dim iLeft As Integer
        Dim cnt As Integer
        Dim strDate As String
        Dim param As String() = New String() {}
        ' These hold indices into pageDataList, not coordinates. Each new row is copied downward
        ' from the cells at these indices, so they must be updated in step with the cells that are
        ' added.
        Dim i開始行ページ位置 As Integer
        Dim i日付行ページ位置 As Integer
        Dim i終了行ページ位置 As Integer
        ' Set from the first two characters of the plan's service type. It stays taken from the
        ' plan even when the other row flags switch to the actual record.
        Dim mdlServiceType = ""
        Dim col_NengapiHeader As System.Drawing.Color
        Dim bServ As Boolean
        Dim bKaisuu As Boolean
        Dim Is福祉用具 As Boolean
        Dim a As c印刷_Cell
        Dim Isスケジュール_通常 As Boolean
        Dim dtStart, dtEnd As Date
        Dim Isスケジュール_通院乗降 As Boolean
        Dim Is初期加算行 As Boolean
        Dim Is小規模_宿泊 As Boolean
        Dim Is小規模_訪問 As Boolean
        Dim Is小規模_通い As Boolean
        Dim Is小規模_看護 As Boolean
        Dim Is小規模_看取り As Boolean
        Dim Is地域密着型_7X_減算独立行 As Boolean
        Dim 小規模期間スケジュール行 As Boolean
        ' Height of one service row. The 予定 and 実績 lines each take half of it.
        Dim i行の高さ As Integer

        ' Setting 0 gives the darker grey, 1 the lighter grey, and any other value makes the
        ' weekend and holiday cells plain white.
        If PropRes.DlgPrintAmikake = 0 Then
            col_NengapiHeader = System.Drawing.Color.FromArgb(212, 212, 212)
        ElseIf PropRes.DlgPrintAmikake = 1 Then
            col_NengapiHeader = System.Drawing.Color.FromArgb(232, 232, 232)
        Else
            col_NengapiHeader = System.Drawing.Color.White
        End If

        ''''''''''''''''''''ページタイトル印刷
        Dim wday As Integer
        ' Every cell that closes a line on the right gets width テーブル固定幅 - .left, so all lines end
        ' at the same right edge.
        Dim テーブル固定幅 = 2690
        a = New c印刷_Cell

        With a
            .Text1 = "提供時間帯"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .left = 0
            ' The header table from s_Print利用提供票_ヘッダ ends at 150 + 4 × 90 = 510, so the detail
            ' table starts just below it.
            .top = 540
            .width = 210
            .height = 120
        End With
        pageDataList.Add(a)
        ' In the first service row this index is the copy source for the time cell. The offsets +1
        ' and +3 from it reach the service-content header and the provider header.
        i開始行ページ位置 = pageDataList.Count - 1
        '''''''''''''''''''''''''''''''''''''''ヘッダー部分つくり

        '*********************************************************
        '合計回数情報
        '*********************************************************

        a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
        With a
            .Text1 = "サービス内容"
            .width = 310
        End With
        ' The same-position copy gets no frame. It exists so that the provider header sits at
        ' offset +3 from the start cell, the same offset each service row keeps with its overlay
        ' cell.
        a = a.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同じ位置)                   'コピーして追加

        a.NoFrame = True
        a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
        With a
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左よせ
            .Text1 = " サービス"
            .Text2 = " 事業者"
            .Text3 = " 事業所名"
            ' The provider header runs to the right edge. iLeft keeps its left edge, because the
            ' date cells are placed from it instead of from the copy position.
            .width = テーブル固定幅 - .left
            iLeft = .left
        End With
        a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
        With a
            .NoFrame = False
            .Text1 = "日付"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            ' The top is moved down by height − 80 and the height is set to 40. With the 120-high
            ' header this puts the date row 40 below the header's top, and the weekday row copied
            ' below it fills the last 40.
            .left = iLeft + 350
            .width = 100
            .top = .top + (.height - 80)
            .height = 40
            i日付行ページ位置 = pageDataList.Count - 1
        End With

        Dim dateTemp As Date = Nothing
        ' One cell is made for each day 1 to 31, whatever the month's length, so the column layout
        ' is the same for every month.
        For cnt = 1 To 31
            a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
            With a
                .NoFrame = False
                .BackColor = System.Drawing.Color.White

                ' DateSerial rolls an impossible day over into the next month. dateTemp is
                ' therefore used only after the string check below confirms that day cnt exists in
                ' the month.
                dateTemp = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu), FCLib.fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu), cnt)

                strDate = CStr(FCLib.fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu)) & "-" & CStr(FCLib.fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu)) & "-" & CStr(cnt)

                ' Days past the end of the month, for example day 30 in February, get an empty
                ' cell with no hatching.
                If DateJpModule.IsDate(strDate) Then

                    .Text1 = cnt
                    wday = FCLib.fc.d日付関係.曜日_Index(dateTemp, True)
                    ' The code treats a weekday index of 1 or less as Sunday and 7 as Saturday.
                    ' Those days, and days that mCashManager.Holiday reports as holidays, get the
                    ' hatch colour.
                    If wday <= 1 Or wday = 7 OrElse mCashManager.Holiday.IsHoliday(dateTemp) Then         '土日なら網掛け
                        .BackColor = col_NengapiHeader
                    End If
                    ' Only holidays found by cデータ_登録_祝祭日 get the circle mark. A holiday known only
                    ' to mCashManager.Holiday is hatched but not circled.
                    If cデータ_登録_祝祭日.IsHoliday(dateTemp) Then        'DBに登録された祝祭日なら丸数字
                        .WithCircle = 17
                    End If
                Else
                    .Text1 = ""
                End If

                .width = 52
            End With
        Next

        '末尾に合計回数逆カギで追加
        a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
        With a
            .NoFrame = False
            .BackColor = System.Drawing.Color.White     '白に塗る
            .Text1 = "合計"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            ' This is the total column header above the 回数 cell.
            .width = テーブル固定幅 - .left
        End With

        '*********************************************************
        '１日～３１日まで
        '*********************************************************
        Dim pd As c印刷_Cell
        pd = pageDataList.Item(i日付行ページ位置)
        ' The weekday label is copied below the date label, not below the last day cell, so that
        ' its +j offsets line up with the day cells copied after it.
        a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
        With a
            .NoFrame = False
            .Text1 = "曜日"
            ' For the first service row this index is the copy source of the 予定 label. The offsets
            ' +1 to +31 reach the weekday day cells, and +32 reaches the 回数 cell.
            i終了行ページ位置 = pageDataList.Count - 1
        End With

        For cnt = 1 To 31
            a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
            With a
                .BackColor = System.Drawing.Color.White


                dateTemp = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu), FCLib.fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu), cnt)

                strDate = CStr(FCLib.fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu)) & "-" & CStr(FCLib.fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu)) & "-" & CStr(cnt)

                If DateJpModule.IsDate(strDate) Then
                    ' Only the first character of the weekday name is printed.
                    .Text1 = Mid$(FCLib.fc.d日付関係.曜日_String(dateTemp), 1, 1)
                    wday = FCLib.fc.d日付関係.曜日_Index(dateTemp, True)
                    If wday <= 1 Or wday = 7 OrElse mCashManager.Holiday.IsHoliday(dateTemp) Then         '土日なら網掛け
                        .BackColor = col_NengapiHeader
                    End If
                    If wday = 1 Then        '日曜日なら丸数字
                        .WithCircle = 17
                    End If

                    ' Sunday is red and Saturday blue. In this row the circle mark follows Sunday,
                    ' whereas in the date row it follows registered holidays.
                    If wday <= 1 Then      '日曜日なら赤文字
                        .FontColor = System.Drawing.Color.Red
                    ElseIf wday = 7 Then
                        .FontColor = System.Drawing.Color.Blue
                    Else
                        .FontColor = System.Drawing.Color.Black
                    End If
                Else
                    .Text1 = ""
                End If

                .width = 52                 '１日あたり＠52
            End With
        Next


        '末尾に合計回数逆カギで追加
        a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.右へ, 1)
        With a
            .NoFrame = False
            .FontColor = System.Drawing.Color.Black
            .BackColor = System.Drawing.Color.White
            .Text1 = "回数"
            .width = テーブル固定幅 - .left
        End With


        '*********************************************************

        'タイトル２より下を１明細行です
        a = New c印刷_Cell
        ' This cell is added without copying and only draws a bold frame the full table width
        ' around the header block, using the geometry of the 提供時間帯 cell.
        pageDataList.Add(a)
        With a
            pd = pageDataList.Item(i開始行ページ位置)
            .left = pd.left
            .height = pd.height
            .top = pd.top
            .width = テーブル固定幅
            .FrameBold = 4
        End With
        Dim i開始サービス行ページ位置 As Integer
        Dim i終了サービス行ページ位置 As Integer
        Dim i実績行開始ページ位置 As Integer            '実績行開始

        ' These two indices carry the previous row's time cell and 実績 label into the next
        ' iteration. They start at the header cells.
        i開始サービス行ページ位置 = i開始行ページ位置              'サービス開始行
        i終了サービス行ページ位置 = i終了行ページ位置              'サービス終了行

        Dim col実績_予定差異行 As System.Drawing.Color
        Dim bFukushiKaisu As Boolean        '福祉用具で回数（実サービス時間数）を首都する
        Dim Is中国給付管理終了実績行のみ As Boolean

        ' The page always gets 13 rows. Rows after the last list entry keep their frames but have
        ' no text.
        For cnt = 1 To 13
            col実績_予定差異行 = System.Drawing.Color.Black
            '明細サービス行スタート

            i開始行ページ位置 = i開始サービス行ページ位置

            ''''''''''''''''''''''ヘッダー部分つくり
            pd = pageDataList.Item(i開始行ページ位置)
            ' The time cell is copied below the previous row's time cell, or below the 提供時間帯
            ' header in the first iteration.
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)            '連番行コピー

            With a
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左よせ
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = True
                i行の高さ = 80
                .height = i行の高さ
                bFukushiKaisu = False

                .Text1 = ""
                .Text2 = ""
                .Text3 = ""

                ' i is fixed before io行数 is advanced at the end of the row, so every lookup in
                ' this row uses the same list entry.
                i = io行数
                ' All text and flags below are set only when an entry remains. Otherwise the cells
                ' stay empty, and the flags keep the values of the last filled row.
                If io行数 < i予定と実績マージ済み_提供票リスト.Count Then
                    '**************************************************
                    '予定
                    Dim servOrg = i予定と実績マージ済み_提供票リスト(i).予定_提供票
                    Dim servJisseki = i予定と実績マージ済み_提供票リスト(i).実績_提供票

                    ' In service-provision mode or on the 実績管理 tab, a row whose 限度基準対象外 flag is
                    ' set in the merged entry is printed in grey (128,128,128), in every cell that
                    ' uses this colour.
                    If FCLib.fc.Isサービス提供モード OrElse Run.MajorNo = en.タブボタン_番号.実績管理 Then
                        If i予定と実績マージ済み_提供票リスト(i)(False).Is限度基準対象外_データ Then col実績_予定差異行 = System.Drawing.Color.FromArgb(128, 128, 128)
                    End If

                    .FontColor = col実績_予定差異行

                    mdlServiceType = Mid$(servOrg.サービス種類, 1, 2)           'サービス名称作成
                    Dim mdlServiceCode = servOrg.サービスコード
                    ' Option rows and stand-alone rehabilitation-management rows are handled as
                    ' 福祉用具 in the rules below. Mostly this hides their times.
                    Is福祉用具 = servOrg.Isオプション行 OrElse servOrg.Isリハビリマネジメント加算_単独
                    bKaisuu = servOrg.Is回数タイプ
                    ' A plan running from 00:00 to 23:59 is a whole-day schedule row. The rules
                    ' below use this to hide the time for several service types.
                    Isスケジュール_通常 = 時間HM(servOrg.サービス開始_日時, False) = "00:00" AndAlso 時間HM(servOrg.サービス終了_日時, False) = "23:59"
                    小規模期間スケジュール行 = servOrg.Is小規模多機能_期間_スケジュール
                    Is初期加算行 = servOrg.Is地域密着型_7X_初期加算行
                    Is地域密着型_7X_減算独立行 = servOrg.Is地域密着型_7X_減算独立行
                    Dim Is市町村独自加算行 As Boolean = servOrg.Is市町村独自加算行 OrElse servOrg.Is地域密着型_7X_減算独立行

                    Dim Is夜間訪問減算行 = servOrg.Is夜間訪問_基本_スケジュール
                    dtStart = servOrg.サービス開始_日時
                    dtEnd = servOrg.サービス終了_日時
                    Isスケジュール_通院乗降 = servOrg.Is通院乗降
                    Is小規模_通い = servOrg.Is小規模多機能_提供票ビュー用_サービス種別_通い
                    Is小規模_訪問 = servOrg.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護
                    Is小規模_宿泊 = servOrg.Is小規模多機能_提供票ビュー用_サービス種別_宿泊
                    Is小規模_看取り = servOrg.Is小規模多機能_提供票ビュー用_サービス種別_看取り
                    Is小規模_看護 = servOrg.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護
                    ' A row from 00:00 to 00:00 hides its time cell.
                    Is中国給付管理終了実績行のみ = 時間HM(servOrg.サービス開始_日時, False) = "00:00" AndAlso 時間HM(servOrg.サービス終了_日時, False) = "00:00"

                    ' When the plan has no start date but an actual record exists, every row flag
                    ' is re-derived from the actual record. Is市町村独自加算行 is not re-derived and stays
                    ' from the plan.
                    If isNullDate(dtStart) AndAlso servJisseki IsNot Nothing Then
                        mdlServiceCode = servJisseki.サービスコード
                        Is福祉用具 = servJisseki.Isオプション行 OrElse servJisseki.Isリハビリマネジメント加算_単独
                        bKaisuu = servJisseki.Is回数タイプ
                        Isスケジュール_通常 = 時間HM(servJisseki.サービス開始_日時, False) = "00:00" AndAlso 時間HM(servJisseki.サービス終了_日時, False) = "23:59"
                        小規模期間スケジュール行 = servJisseki.Is小規模多機能_期間_スケジュール
                        Is初期加算行 = servJisseki.Is地域密着型_7X_初期加算行
                        Is地域密着型_7X_減算独立行 = servJisseki.Is地域密着型_7X_減算独立行

                        Is夜間訪問減算行 = servJisseki.Is夜間訪問_基本_スケジュール
                        dtStart = servJisseki.サービス開始_日時
                        Isスケジュール_通院乗降 = servJisseki.Is通院乗降
                        dtEnd = servJisseki.サービス終了_日時
                        Is小規模_通い = servJisseki.Is小規模多機能_提供票ビュー用_サービス種別_通い
                        Is小規模_訪問 = servJisseki.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護
                        Is小規模_宿泊 = servJisseki.Is小規模多機能_提供票ビュー用_サービス種別_宿泊
                        Is小規模_看護 = servJisseki.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護
                        Is小規模_看取り = servJisseki.Is小規模多機能_提供票ビュー用_サービス種別_看取り
                        Is中国給付管理終了実績行のみ = 時間HM(servJisseki.サービス開始_日時, False) = "00:00" AndAlso 時間HM(servJisseki.サービス終了_日時, False) = "00:00"
                    End If


                    ' Service types whose count is shown as the number of days used set
                    ' bFukushiKaisu when the PropIni option is on. The total cell then appends
                    ' that count in parentheses. A1, A2, A5 and A6 qualify only when they are not
                    ' count-type, and 71 only when its service code starts with "2".
                    If (mdlServiceType = "61" Or mdlServiceType = "65" Or mdlServiceType = "66" Or mdlServiceType = "73" Or mdlServiceType = "75") _
                                Or (mdlServiceType = "A1" And bKaisuu = False) _
                                Or (mdlServiceType = "A2" And bKaisuu = False) _
                                Or (mdlServiceType = "A5" And bKaisuu = False) _
                                Or (mdlServiceType = "A6" And bKaisuu = False) _
                                Or (mdlServiceType = "71" And Mid$(mdlServiceCode, 1, 1) = "2") Then      '事業所または実績
                        '実日数表示

                        If PropIni.Print月一サービス_実回数印刷 Then bFukushiKaisu = True

                    ElseIf mdlServiceType = "76" OrElse mdlServiceType = "77" Then        '定期巡回外サービス

                        '76,77はスケジュールから実績に常に実行月を反映している
                        If PropIni.Print月一サービス_実回数印刷 Then
                            ' For 76 and 77 only a row that is neither an option row nor an
                            ' initial-addition row sets the flag, because the other branches are
                            ' empty.
                            If Is福祉用具 Then
                                If Is市町村独自加算行 Then
                                Else
                                End If
                            ElseIf Is初期加算行 Then
                            Else
                                bFukushiKaisu = True
                            End If
                        End If

                    ElseIf c請求_基本.is総合事業_独自定率サービス(mdlServiceType) OrElse c請求_基本.is総合事業_独自定額サービス(mdlServiceType) Then

                        ' For the independent rates of the 総合事業, the flag is set only when the
                        ' looked-up code has 算定単位 3, or 2 on a 日割 row. If no code is found, the
                        ' flag stays False.
                        Dim w総合独自 = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(servOrg._対象_総合事業_保険者番号, servOrg._対象_総合事業_適用開始年月, servOrg.サービス種類, servOrg.サービスコード)
                        '総合事業の場合は定期巡回はない
                        If w総合独自 IsNot Nothing Then
                            If ToInt(w総合独自.算定単位, False) = 3 OrElse (ToInt(w総合独自.算定単位, False) = 2 AndAlso servOrg.Is日割タイプ) Then
                                If PropIni.Print月一サービス_実回数印刷 Then bFukushiKaisu = True  '実回数印刷
                            End If
                        End If

                    End If

                    ' bServ decides whether the time cell shows a start and end time. The chain
                    ' below is checked in order, and the first matching case clears it.
                    bServ = True        '通い行は時間部にだけ

                    If mdlServiceType = "38" Or mdlServiceType = "39" Then       '大記
                        bServ = False
                    ElseIf Is中国給付管理終了実績行のみ Then
                        bServ = False
                    ElseIf mdlServiceType = "17" Or mdlServiceType = "67" Then  '２４は行無し
                        bServ = False
                    ElseIf 21 <= ToInt(mdlServiceType, False) And ToInt(mdlServiceType, False) <= 26 Then    '経過的多機能は短期入所なので除外いたします。
                        bServ = False
                    ElseIf mdlServiceType = "2A" OrElse mdlServiceType = "2B" Then       'ケース記録は除外
                        bServ = False
                    ElseIf 27 <= ToInt(mdlServiceType, False) And ToInt(mdlServiceType, False) <= 28 Then     ''NS,00は別の項目欄
                        bServ = False
                    Else
                        '1.スケジュールまたはサービス内容行以外で
                        '２．初期加算行
                        '３．地域密着型生活給付で見なし支給となっていない。
                        '   の場合には行を表示しない
                        If mdlServiceType = "73" OrElse mdlServiceType = "75" OrElse
                                mdlServiceType = "76" OrElse mdlServiceType = "77" OrElse mdlServiceType = "68" OrElse mdlServiceType = "69" OrElse mdlServiceType = "79" Then

                            If Isスケジュール_通常 OrElse 小規模期間スケジュール行 OrElse Is福祉用具 Then
                                bServ = False
                            End If

                            If Is初期加算行 Then  ''初期加算は行無し
                                bServ = False
                            End If
                            If Is市町村独自加算行 Then  ''減算行無し
                                bServ = False
                            End If
                        ElseIf mdlServiceType = "71" Then
                            If Is夜間訪問減算行 OrElse Is福祉用具 Then  ''減算行無し
                                bServ = False
                            End If
                            If Is市町村独自加算行 Then  ''減算行無し
                                bServ = False
                            End If
                        ElseIf mdlServiceType = "99" Then
                            ' A type 99 row that spans 0:00 to 23:59 prints no time.
                            If FCLib.DateJp.CDate("0:00") = FCLib.DateJp.CDate(時間HM(dtStart, False)) AndAlso FCLib.DateJp.CDate("23:59") = FCLib.DateJp.CDate(時間HM(dtEnd, False)) Then bServ = False          '総合事業で通院乗降が来た時
                        Else
                            If Is地域密着型_7X_減算独立行 Then  ''減算行無し
                                bServ = False
                            ElseIf Is福祉用具 Then
                                bServ = False
                            End If
                        End If

                    End If


                    ''''''''''''''''''''''''''''
                    If bServ Then
                        ' In the general case the output looks like Text1 "09:00 ～" with Text2 "
                        ' 10:30". In the small multi-function layout it is "09:00～10:30" with the
                        ' kind of service on Text2.
                        .Text1 = 時間HM(dtStart, False)              '開始時間

                        ' A 通院乗降 row shows only its start time.
                        If Isスケジュール_通院乗降 Then
                        ElseIf FCLib.fc.Is小規模多機能版_認証済み AndAlso PropRes.Is小多機能サービス種別表示 Then
                            .Text1 = .Text1 & "～" & 時間HM(dtEnd, False)              '小規模多機能定期巡回終了時間

                            If Is小規模_通い Then
                                .Text2 = "　(通い)"
                            ElseIf Is小規模_訪問 Then
                                ' When the 複合型 edition is licensed, the visit label is 訪問介護 rather
                                ' than 訪問, so that it is distinct from 訪問看護.
                                If fc_.Is複合型サービス版_認証済み = True Then
                                    .Text2 = "　(訪問介護)"
                                Else
                                    .Text2 = "　(訪問)"
                                End If
                            ElseIf Is小規模_看護 Then
                                .Text2 = "　(訪問看護)"
                            End If
                        Else
                            .Text1 = .Text1 & " ～"                'サービスないのところは
                            .Text2 = "   " & 時間HM(dtEnd, False)              '終了時間
                        End If
                    Else
                        ' A row without a time shows the 宿泊 or 看取り label instead, when the small
                        ' multi-function edition is licensed and the display option is on. If both
                        ' flags are set, the 看取り label overwrites the other. Option rows are
                        ' skipped.
                        If FCLib.fc.Is小規模多機能版_認証済み Then
                            If Is小規模_宿泊 AndAlso PropRes.Is小多機能サービス種別表示 Then
                                If Is福祉用具 Then
                                Else
                                    .Text1 = "　(宿泊)"
                                End If
                            End If
                        End If
                        If FCLib.fc.Is小規模多機能版_認証済み Then
                            If Is小規模_看取り AndAlso PropRes.Is小多機能サービス種別表示 Then
                                If Is福祉用具 Then
                                Else
                                    .Text1 = "　(看取り)"
                                End If
                            End If
                        End If
                    End If

                    '***************************************************
                End If
                ' The next row's time cell is copied below this one. The row's remaining cells are
                ' found at fixed offsets from this index.
                i開始サービス行ページ位置 = pageDataList.Count - 1
            End With

            ' The flag is set when either the plan or the actual record is charged per month, or
            ' when the plan is a 特地 or treatment-improvement addition row. It then suppresses the
            ' daily counts in both the 予定 and 実績 lines.
            Dim bIf月額料金設定もしくは介護職員処遇改善加算行のみ行 = False
            If io行数 < i予定と実績マージ済み_提供票リスト.Count Then

                If i予定と実績マージ済み_提供票リスト(i).予定_提供票.算定単位 = en.スケジュール_算定単位.一月につき OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行 Then
                    bIf月額料金設定もしくは介護職員処遇改善加算行のみ行 = True
                End If

                If i予定と実績マージ済み_提供票リスト(i).実績_提供票.算定単位 = en.スケジュール_算定単位.一月につき OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行 Then
                    bIf月額料金設定もしくは介護職員処遇改善加算行のみ行 = True
                End If
            End If


            ''''''''''''''''''''''
            '予定サービス名
            pd = pageDataList.Item(i開始行ページ位置 + 1)
            ' The name cell is copied below offset +1, which is the previous row's name cell or
            ' the サービス内容 header.
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)   'タイトル行コピー
            With a
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左よせ
                .FontName = "ＭＳ Ｐゴシック"
                .Fontsize = 10
                .FontBold = True
                .height = i行の高さ
                .Text1 = ""
                .Text2 = ""
                .Text3 = ""

                Dim str名称 As String
                If io行数 < i予定と実績マージ済み_提供票リスト.Count Then
                    '赤伝が来た場合にはエラー
                    .FontColor = col実績_予定差異行

                    ' A positive value is printed as "(N分)" by the overlay cell added below.
                    Dim mdlSikutyouson = i予定と実績マージ済み_提供票リスト(i).予定_提供票.訪問介護_実サービス時間数
                    Dim is福祉用具行 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is福祉用具
                    Dim str備考 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.福祉用具用_商品名
                    ' If the product name is empty, the welfare-equipment note falls back to the
                    ' product code.
                    If "" = str備考 Then
                        str備考 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.福祉用具用_商品コード
                    End If

                    str名称 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.サービス名称

                    ' For type 99, the name comes from the out-of-insurance master. Target months
                    ' before 201910 use Get保険外サービス情報, and later months use the _201910 lookup.
                    If 99 = ToInt(i予定と実績マージ済み_提供票リスト(i).予定_提供票.サービス種類, False) Then        '保険外以外でも通院乗降はある
                        If 西暦YM_Int(PropRes.DlgPrintTaisyoNengetu) < 201910 Then
                            str名称 = mCashManager.Get保険外サービス情報(i予定と実績マージ済み_提供票リスト(i).予定_提供票.保険外コード).課金名称
                        Else
                            str名称 = mCashManager.Get保険外サービス情報_201910(i予定と実績マージ済み_提供票リスト(i).予定_提供票.保険外コード).課金名称
                        End If
                    End If

                    ' If the plan has no name, the name, minutes, equipment flag and note are all
                    ' taken from the actual record instead.
                    If "" = str名称 Then
                        mdlSikutyouson = i予定と実績マージ済み_提供票リスト(i).実績_提供票.訪問介護_実サービス時間数
                        is福祉用具行 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is福祉用具
                        str備考 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.福祉用具用_商品名
                        If "" = str備考 Then
                            str備考 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.福祉用具用_商品コード
                        End If

                        str名称 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.サービス名称

                        If 99 = ToInt(i予定と実績マージ済み_提供票リスト(i).実績_提供票.サービス種類, False) Then        '保険外以外でも通院乗降はある
                            If 西暦YM_Int(PropRes.DlgPrintTaisyoNengetu) < 201910 Then
                                str名称 = mCashManager.Get保険外サービス情報(i予定と実績マージ済み_提供票リスト(i).実績_提供票.保険外コード).課金名称
                            Else
                                str名称 = mCashManager.Get保険外サービス情報_201910(i予定と実績マージ済み_提供票リスト(i).実績_提供票.保険外コード).課金名称
                            End If
                        End If
                    End If

                    str名称 = Trim(str名称)
                    .Text1 = str名称

                    ' The name is split by length. For example, 25 characters print as 14, 11 and
                    ' 0 characters at size 6. 18 characters print as 10 and 8 at size 8. 12
                    ' characters print as 8 and 4 at the bold size 10.
                    If Len(str名称) > 20 Then '６文字まで
                        .Text1 = Mid$(str名称, 1, 14)
                        .Text2 = Mid$(str名称, 15, 14)
                        .Text3 = Mid$(str名称, 29)
                        .Fontsize = 6
                    ElseIf Len(str名称) > 8 Then '６文字まで
                        .Text1 = Mid$(str名称, 1, 8)
                        .Text2 = Mid$(str名称, 9)
                        If Len(str名称) > 16 Then '13文字まで
                            .Fontsize = 8
                            .Text1 = Mid$(str名称, 1, 10)
                            .Text2 = Mid$(str名称, 11)
                        End If
                    End If

                    ' When minutes are printed, Text2 is given a full-width space so the name cell
                    ' has a second line, matching the overlay that prints the minutes on its
                    ' second line.
                    If 0 < mdlSikutyouson Then
                        If "" = .Text2 Then .Text2 = "　"
                    End If


                    ' A row with no name at all is flagged in red with a "??" prefix.
                    If "" = str名称 Then
                        .FontColor = System.Drawing.Color.Red
                        .Text1 = "??" & .Text1
                    End If


                    ' The product note is printed only when both the PropIni option and the dialog
                    ' option are on. It is cut to 22 half-width characters. A name longer than 12
                    ' characters moves to lines one and two (11 characters, then the rest), and
                    ' the note goes to the third line.
                    If PropIni.PrintOption利用提供票_福祉用具で商品名を印刷 Then
                        If is福祉用具行 AndAlso PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷 Then
                            If "" <> str備考 Then
                                .FontName = "ＭＳ ゴシック"
                                .Fontsize = 7
                                .Text2 = FCLib.fc.s文字関係.Mid_半角文字数指定(str備考, 22, True)
                                If 12 < Len(str名称) Then
                                    .Text1 = Mid$(str名称, 1, 11)
                                    .Text3 = .Text2
                                    .Text2 = Mid(str名称, 12)
                                Else
                                    .Text1 = str名称
                                End If
                            End If
                        End If
                    End If

                    ' This frameless cell at the same position always gets added, even when it
                    ' stays empty. It keeps the provider cell at offset +3 from the time cell for
                    ' the next row.
                    Dim c月額利用者負担行へのビューの追加 = a.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同じ位置) '月額利用者負担行へのビューの追加

                    With c月額利用者負担行へのビューの追加
                        .NoFrame = True

                        If i予定と実績マージ済み_提供票リスト(i)(False).Is介護職員処遇改善加算行 OrElse i予定と実績マージ済み_提供票リスト(i)(False).Is介護職員等特定処遇改善加算行 Then
                        ElseIf (i予定と実績マージ済み_提供票リスト(i)(False).Is特地加算行や中山間地域行) Then       '月額利用者、負担行
                        Else
                            ' For example, 45 minutes prints right-aligned as "(45分)" on the
                            ' second line, with padding spaces. Treatment-improvement, 特地 and 中山間
                            ' rows are skipped.
                            If 0 < mdlSikutyouson Then .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右よせ : .Text1 = "　　　　" : .Text2 = String.Format("({0}分)　　　　", mdlSikutyouson)
                        End If
                    End With
                Else
                    ' The empty row still adds its overlay cell so that the index offsets used by
                    ' the next row stay the same.
                    Dim c空行ビュー = a.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同じ位置)
                    c空行ビュー.NoFrame = True
                End If
            End With
            ''''''''''''''''''''''
            '予定　種類事業所、事業所名
            pd = pageDataList.Item(i開始行ページ位置 + 2 + 1)
            ' Offset +3 is the previous row's provider cell, or the provider header in the first
            ' row.
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)  'サービス事業所    タイトル行コピー
            With a
                .FontName = "ＭＳ Ｐゴシック"           '52文字
                .Fontsize = 9
                .FontBold = False
                .height = i行の高さ
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左よせ
                .Text1 = ""
                .Text2 = ""
                .Text3 = ""
                If io行数 < i予定と実績マージ済み_提供票リスト.Count Then
                    .FontColor = col実績_予定差異行

                    Dim str事業所名 = Get明細提供事業所名(i予定と実績マージ済み_提供票リスト(i))

                    ' The provider name is wrapped with width 10 and padded to three parts, of
                    ' which indices 1 to 3 are read.
                    param = FCLib.fc.s文字関係.RedimPreserve(MakeSentence(str事業所名, 10, vbCrLf, False), 3)

                    .Text1 = param(1)
                    .Text2 = param(2)
                    .Text3 = param(3)

                    ' If three lines are needed, the name is re-wrapped with width 11 and only the
                    ' first two lines are printed, so any text past them is dropped.
                    If .Text3 <> "" Then                  '２０文字が足らないなら、１行多く読んでみる・・・
                        .FontName = "ＭＳ Ｐゴシック"           '52文字
                        .Fontsize = 9
                        param = MakeSentence(str事業所名, 11, vbCrLf, False)

                        .Text1 = param(1)
                        .Text2 = param(2)
                        .Text3 = ""
                    End If
                End If

                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ

            End With
            ''''''''''''''''''''''
            '罫線印刷

            ''''''''''''''''''''''''''''''予定行＊＊枚＊＊行
            i終了行ページ位置 = i終了サービス行ページ位置
            ' The 予定 label goes below the previous row's 実績 label, or below the weekday label in
            ' the first row.
            pd = pageDataList.Item(i終了行ページ位置)
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With a
                .FontColor = System.Drawing.Color.Black
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                ' Half of the 80 row height, so that 予定 and 実績 together fill one service row.
                .height = i行の高さ / 2
                .Text1 = "予定"
                ' This index is the copy source for the 実績 line below. Offsets +1 to +31 are the
                ' 予定 day cells, and +32 is the 予定 total.
                i実績行開始ページ位置 = pageDataList.Count - 1
            End With


            For j = 1 To 31
                ' Day j is copied below the cell at the same offset j in the line above, so the
                ' columns stay aligned.
                pd = pageDataList.Item(i終了行ページ位置 + j)
                a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                With a
                    .NoFrame = False
                    .BackColor = System.Drawing.Color.White

                    dateTemp = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu), FCLib.fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu), j)
                    strDate = "" & CStr(FCLib.fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu)) & "-" & CStr(FCLib.fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu)) & "-" & CStr(j)

                    If DateJpModule.IsDate(strDate) Then

                        wday = FCLib.fc.d日付関係.曜日_Index(dateTemp, True)
                        If wday <= 1 Or wday = 7 OrElse mCashManager.Holiday.IsHoliday(dateTemp) Then         '土日なら網掛け
                            .BackColor = col_NengapiHeader
                        End If
                    End If
                    .NoFrame = False
                    .FontColor = System.Drawing.Color.Black
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 11
                    .FontBold = True
                    .height = i行の高さ / 2
                    .Text1 = ""                   '非表示
                    .Text2 = ""                   '非表示
                    .Text3 = ""                   '非表示
                    If i < i予定と実績マージ済み_提供票リスト.Count Then
                        ' The day count comes from サービス日(8, j). A zero count, a monthly or
                        ' addition row, and a 中山間 office-addition row all leave the cell blank.
                        If Not bIf月額料金設定もしくは介護職員処遇改善加算行のみ行 AndAlso Not i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is中山間地域_事業所加算行 AndAlso i予定と実績マージ済み_提供票リスト(i).予定_提供票.日付リスト.サービス日(8, j) > 0 Then .Text1 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.日付リスト.サービス日(8, j)
                    End If
                End With
            Next

            ' After the loop j is 32, so this offset reaches the total column of the line above.
            pd = pageDataList.Item(i終了行ページ位置 + j)                    '末尾に合計回数逆カギで追加
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With a
                .NoFrame = False
                .BackColor = System.Drawing.Color.White
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FontBold = True
                .FontColor = System.Drawing.Color.Black
                .height = i行の高さ / 2
                .Text1 = ""   '非表示
                .Text2 = ""   '非表示
                .Text3 = ""    '非表示
                If io行数 < i予定と実績マージ済み_提供票リスト.Count Then
                    .FontColor = col実績_予定差異行
                    ' When the day total サービス日(0, 0) is positive, welfare equipment and non-日割
                    ' night-visit basic rows print 1. 中山間 user additions print サービス日(8, 0), non-日割
                    ' municipal additions print 公費含む回数(0), and all others print the day total.
                    If i予定と実績マージ済み_提供票リスト(i).予定_提供票.日付リスト.サービス日(0, 0) > 0 Then
                        If i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is福祉用具 OrElse (i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is夜間訪問_基本_スケジュール AndAlso Not i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is日割タイプ) Then
                            .Text1 = "1"
                        Else
                            If i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is中山間地域_利用者加算行 Then
                                .Text1 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.日付リスト.サービス日(8, 0)
                            ElseIf i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is市町村独自加算行 AndAlso Not i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is市町村独自加算日割行 Then
                                .Text1 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.公費含む回数(0)
                            Else
                                .Text1 = i予定と実績マージ済み_提供票リスト(i).予定_提供票.日付リスト.サービス日(0, 0)
                            End If
                        End If
                    End If

                    ' These addition and reduction rows always print 1, overriding the value
                    ' chosen above.
                    If i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is特地加算行 OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is中山間地域_事業所加算行 OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is介護職員処遇改善加算行 OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is介護職員等特定処遇改善加算行 OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is共生型行 OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is同一建物減算1or2行 Then
                        .Text1 = "1"
                    ElseIf bFukushiKaisu OrElse i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is市町村独自加算行 Then
                        If i予定と実績マージ済み_提供票リスト(i).予定_提供票.公費含む回数(8) > 0 Then
                            .Fontsize = 9
                            .FontBold = False
                            ' Text1 is padded to two characters before the count in parentheses is
                            ' appended. For example, "4" with 公費含む回数(8) = 3 becomes " 4(3)". A
                            ' municipal addition row always shows (1).
                            If Len(.Text1) = 0 Then .Text1 = "  "
                            If Len(.Text1) = 1 Then .Text1 = " " & .Text1
                            Dim x = i予定と実績マージ済み_提供票リスト(i).予定_提供票.公費含む回数(8)
                            If i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is市町村独自加算行 Then x = 1
                            .Text1 = .Text1 & "(" & x & ")"
                        End If
                    End If
                End If
            End With

            ''''''''''''''''''''''''''''''実績行
            '実績行開始
            pd = pageDataList.Item(i実績行開始ページ位置)
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With a
                .FontColor = System.Drawing.Color.Black
                .NoFrame = False
                .height = i行の高さ / 2
                .Text1 = "実績"
                ' The next row's 予定 label is copied below this 実績 label.
                i終了サービス行ページ位置 = pageDataList.Count - 1
            End With
            For j = 1 To 31
                pd = pageDataList.Item(i実績行開始ページ位置 + j)
                a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                With a
                    .NoFrame = False
                    ' Every day cell of the 実績 line is hatched, not only weekends and holidays.
                    .BackColor = col_NengapiHeader
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 11
                    .FontBold = True
                    .FontColor = System.Drawing.Color.Black
                    .height = i行の高さ / 2
                    .Text1 = ""
                    .Text2 = ""
                    .Text3 = ""
                    If i < i予定と実績マージ済み_提供票リスト.Count Then
                        ' Both the actual and the plan 中山間 office-addition flags suppress the
                        ' daily count, together with the monthly flag.
                        If Not bIf月額料金設定もしくは介護職員処遇改善加算行のみ行 AndAlso Not i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is中山間地域_事業所加算行 AndAlso Not i予定と実績マージ済み_提供票リスト(i).予定_提供票.Is中山間地域_事業所加算行 AndAlso i予定と実績マージ済み_提供票リスト(i).実績_提供票.日付リスト.サービス日(8, j) > 0 Then       '介護職員処遇改善加算行は印字しない
                            .Text1 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.日付リスト.サービス日(8, j)
                            ' On a plan print, any actual count is shown in red.
                            If isプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
                                .FontColor = System.Drawing.Color.Red
                            End If
                        End If
                    End If
                End With
            Next

            ' j is 32 again, so this reaches the 予定 total cell.
            pd = pageDataList.Item(i実績行開始ページ位置 + j)                    '末尾に合計回数逆カギで追加
            a = a.CellCopy(pd, pageDataList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With a
                .NoFrame = False
                .BackColor = col_NengapiHeader
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FontBold = True
                .FontColor = System.Drawing.Color.Black
                .height = i行の高さ / 2
                .Text1 = ""   '非表示
                .Text2 = ""   '非表示
                .Text3 = ""    '非表示
                If io行数 < i予定と実績マージ済み_提供票リスト.Count Then
                    .FontColor = col実績_予定差異行
                    ' The same rules as the 予定 total, applied to the actual record.
                    If i予定と実績マージ済み_提供票リスト(i).実績_提供票.日付リスト.サービス日(0, 0) > 0 Then
                        If i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is福祉用具 OrElse (i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is夜間訪問_基本_スケジュール AndAlso Not i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is日割タイプ) Then
                            .Text1 = "1"
                        Else

                            If i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is中山間地域_利用者加算行 Then
                                .Text1 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.日付リスト.サービス日(8, 0)
                            ElseIf i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is市町村独自加算行 AndAlso Not i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is市町村独自加算日割行 Then
                                .Text1 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.公費含む回数(0)
                            Else
                                .Text1 = i予定と実績マージ済み_提供票リスト(i).実績_提供票.日付リスト.サービス日(0, 0)
                            End If
                        End If
                    End If

                    If i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is特地加算行 OrElse i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is中山間地域_事業所加算行 OrElse i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is介護職員処遇改善加算行 OrElse i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is介護職員等特定処遇改善加算行 OrElse i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is共生型行 OrElse i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is同一建物減算1or2行 Then
                        .Text1 = "1"
                    ElseIf bFukushiKaisu OrElse i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is市町村独自加算行 Then
                        If i予定と実績マージ済み_提供票リスト(i).実績_提供票.公費含む回数(8) > 0 Then
                            .Fontsize = 9
                            .FontBold = False
                            If Len(.Text1) = 0 Then .Text1 = "  "
                            If Len(.Text1) = 1 Then .Text1 = " " & .Text1
                            Dim x = i予定と実績マージ済み_提供票リスト(i).実績_提供票.公費含む回数(8)
                            If i予定と実績マージ済み_提供票リスト(i).実績_提供票.Is市町村独自加算行 Then x = 1
                            .Text1 = .Text1 & "(" & x & ")"
                        End If
                    End If
                    ' On a plan print the whole 実績 total is red, including when it is empty.
                    If isプランまたは実績 = FCLib.en.プランまたは実績.プラン Then
                        .FontColor = System.Drawing.Color.Red
                    End If
                End If

            End With

            ''''''''''''''''''''''''''''''枠枚＊＊枚＊＊行
            pd = pageDataList.Item(i開始サービス行ページ位置)
            ' A bold frame with the time cell's geometry and the full table width outlines the row
            ' just built.
            a = New c印刷_Cell
            pageDataList.Add(a)
            With a
                .FrameBold = 4
                .left = pd.left     '縦線の設定
                .height = pd.height    '縦線の設定
                .top = pd.top         '横線の設定
                .width = テーブル固定幅
            End With


            ' The counter advances only past real entries, so after a partial last page it equals
            ' the list count.
            If io行数 < i予定と実績マージ済み_提供票リスト.Count Then
                io行数 += 1
            End If
        Next


        '''''''''''''''''''''''''''''''''''印刷日時
        a = New c印刷_Cell
        pageDataList.Add(a)
        With a
            .FontColor = System.Drawing.Color.Black
            .NoFrame = True
            .left = テーブル固定幅
            .width = 0
            ' pd is the last row's frame, so the program information prints 10 below the table and
            ' right-aligned to its right edge.
            .top = pd.top + pd.height + 10
            .height = 30
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右よせ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .Text1 = getプログラム情報()
        End With

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        mIs実績報告欄印刷 = False
        ' The report box is printed only on an actual-results provider slip with the PropIni
        ' option on. It reuses the program information cell's position, 14 lower.
        If is利用票または提供票 = FCLib.en.利用票または提供票.提供票 AndAlso isプランまたは実績 = FCLib.en.プランまたは実績.実績 AndAlso PropIni.Is印刷_実績報告記入欄あり Then
            a = a.CellCopy(a, pageDataList, FCLib.en.印刷セル_コピー方向.同じ位置, 1)
            With a
                .FontColor = System.Drawing.Color.Black
                .top += 14
                .left = 50
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左よせ
                .NoFrame = True
                .WithUnderLine = 6
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .Text1 = "実施結果：□計画通り　□変更あり　　実績単位数：　　　　　単位 "
            End With
            mIs実績報告欄印刷 = True
        End If
    End Sub


    '=========================================================
    ' Slip header (サービス利用票 / サービス提供票), written from its callers in this class and in
    ' c印刷_提供票_実績報告 and from the attachment header (print利用提供票_別表_印刷_ヘッダと明細とフッタ): the
    ' month, title and creation date on top, then four rows of insurance, user and office data
    ' above the detail table, which starts at top 540.
    '=========================================================

    ''' <summary> The header of one slip page for the billing data of one user. </summary>
    Public Sub Print利用提供票_印刷_ヘッダ(ByVal isプランまたは実績 As en.プランまたは実績, ByVal is利用票または提供票 As en.利用票または提供票,
                                         ByVal i請求データ As c請求_利用者情報, ByVal pageDataList As List(Of c印刷_Cell), ByVal is送信票 As Boolean,
                                         ByVal Is予防 As Boolean, ByVal is連携 As Boolean, ByVal i連携_加入者ID As String, ByVal Is事業対象者 As Boolean,
                                         ByVal i宛先事業所名 As String)
        ' This forwards to the shared version, which needs no instance state. is送信票 is not passed
        ' on.
        s_Print利用提供票_ヘッダ(isプランまたは実績, is利用票または提供票, i請求データ, pageDataList, Is予防, Is事業対象者, is連携, i連携_加入者ID, i宛先事業所名)
    End Sub

    ''' <summary>
    ''' Each value is written as its own cell at fixed coordinates. Apart from the four-row table,
    ''' nothing is copied from another cell.
    ''' </summary>
    Friend Shared Sub s_Print利用提供票_ヘッダ(ByVal isプランまたは実績 As en.プランまたは実績, ByVal is利用票または提供票 As en.利用票または提供票,
                                             ByVal i請求データ As c請求_利用者情報, ByVal pageDataList As List(Of c印刷_Cell),
                                             ByVal Is予防 As Boolean, ByVal Is事業対象者 As Boolean, ByVal is連携 As Boolean, ByVal i連携_加入者ID As String,
                                             ByVal i宛先事業所名 As String)
        Const テーブル幅 As Integer = 2690
        ' This is the same grey as the darkest hatching option in the detail table. Here it is
        ' fixed and fills the label cells.
        Dim 背景色 As System.Drawing.Color = System.Drawing.Color.FromArgb(212, 212, 212)
        Dim hk As c請求_保険証情報 = i請求データ.保険証情報
        Dim c As c印刷_Cell

        ' Creation date, top right.
        c = New c印刷_Cell()
        pageDataList.Add(c)
        With c
            .Copies = 1
            ' For a 連携 print the creation date cell also carries the member ID as its prefix.
            If is連携 Then .prefix = i連携_加入者ID
            ' When no creation date is set (MinValue), the title is followed by blank year, month
            ' and day fields to be filled in by hand.
            If PropRes.印刷設定_居宅サービス計画_枠外作成年月日 <> DateTime.MinValue Then
                .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, PropRes.印刷設定_枠外作成日タイトル)
            Else
                .Text1 = PropRes.印刷設定_枠外作成日タイトル & " 　　     年     月     日"
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.右側
            .left = 2000
            .top = 0
            .width = 720
            .height = 50
            .NoFrame = True
        End With

        ' Month, top left.
        c = New c印刷_Cell()
        pageDataList.Add(c)
        With c
            ' This is the target month in 和暦, followed by 分.
            .Text1 = fc.d日付関係.__和暦YM_MyDate内部用(PropRes.DlgPrintTaisyoNengetu) & "分"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            ' The month shifts right to 1000 when the addressee line takes the left side.
            .left = If(is利用票または提供票 = en.利用票または提供票.サービス提供票 AndAlso Not String.IsNullOrEmpty(i宛先事業所名), 1000, 0)
            .top = 70
            .width = 0
            .height = 0
        End With

        ' Addressee of a provider slip.
        If is利用票または提供票 = en.利用票または提供票.サービス提供票 AndAlso Not String.IsNullOrEmpty(i宛先事業所名) Then
            ' Only a provider slip with an addressee name gets this underlined "様" line.
            c = New c印刷_Cell()
            pageDataList.Add(c)
            With c
                .Text1 = i宛先事業所名 & "　様"
                .FontName = "ＭＳ Ｐゴシック"
                .Fontsize = 10
                .FontBold = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .WithUnderLine = 4
                .NoFrame = True
                .left = 0
                .top = 70
                .width = 0
                .height = 0
            End With
        End If

        ' Title.
        c = New c印刷_Cell()
        pageDataList.Add(c)
        With c
            Dim t As String
            ' In service-provision mode the provider slip title depends on the plan/actual choice.
            ' 事業対象者 takes precedence over 予防 for the prefix. For example, a 予防 usage slip prints
            ' "介護予防サービス利用票（兼居宅サービス計画）".
            If is利用票または提供票 = en.利用票または提供票.サービス利用票 Then
                t = "サービス利用票（兼居宅サービス計画）"
            ElseIf fc.Isサービス提供モード Then
                t = If(isプランまたは実績 = en.プランまたは実績.プラン, "サービス提供票（実績報告）", "サービス提供票（登録内容確認用）")
            Else
                t = "サービス提供票"
            End If
            If Is事業対象者 Then
                t = "介護予防・生活支援サービス事業" & t
            ElseIf Is予防 Then
                t = "介護予防" & t
            End If
            .Text1 = t
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左側
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .left = 1400
            .top = 70
            .width = 0
            .height = 0
        End With

        ' 試算 marker.
        If CStr(PropRes.DlgPrintTaisyoPlanJotai) = "試算" Then
            ' This marker is printed only when the dialog's plan state is 試算.
            c = New c印刷_Cell()
            pageDataList.Add(c)
            With c
                .FontColor = Color.Red
                .Text1 = "【試算】"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.左側
                .left = 10
                .top = 30
                .width = 0
                .height = 0
            End With
        End If

        ' The four rows of the header table.
        Dim 保険者名 As String = ""
        ' The insurer name is the first cached insurer whose number matches the card. With no
        ' match the name stays blank.
        If mCashManager.mHokensyaJoho IsNot Nothing Then
            For Each h As cデータ_保険者 In mCashManager.mHokensyaJoho
                If h IsNot Nothing AndAlso h.保険者番号 = hk.保険者番号 Then 保険者名 = h.保険者名 : Exit For
            Next
        End If
        ' A care level given for a 試算 overrides the highest level of the month.
        Dim 要介護度 As String = If(String.IsNullOrEmpty(i請求データ.試算時の指定_要介護度), hk.月内_最高要介護度, i請求データ.試算時の指定_要介護度)
        Dim 変更後 As String = ""
        If hk.月途中_変更日 > 0 AndAlso hk.月末の要介護度 <> 要介護度 Then 変更後 = hk.月末の要介護度 & "　（" & hk.月途中_変更日 & "日）"
        Dim 支援事業所 As String
        Dim 担当者 As String
        ' 予防 and 事業対象者 slips show the comprehensive support center. Other slips show the home care
        ' plan office.
        If Is予防 OrElse Is事業対象者 Then
            支援事業所 = hk.月末の包括支援センター_事業所名
            担当者 = hk.月末の包括支援センター_事業所担当者名
        Else
            支援事業所 = hk.月末の居宅サービス計画_事業所名
            担当者 = hk.月末の居宅サービス計画_事業所担当者名
        End If
        ' If there is no month-end staff name, the care manager's name from the billing data is
        ' used.
        If String.IsNullOrEmpty(担当者) Then 担当者 = i請求データ.ケアマネージャ_氏名

        ' Each row holds three label and value pairs. A vbCrLf inside a value splits it into the
        ' cell's two text lines. The insured number and the name pass through ConvertSecretString
        ' according to the secrecy setting.
        Dim 行 As String()() = {
            New String() {"保険者番号", hk.保険者番号, "保険者名", 保険者名, "居宅介護支援事業者" & vbCrLf & "事業所名・担当者名", 支援事業所 & vbCrLf & 担当者},
            New String() {"被保険者番号", m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, hk.被保険者番号, 0), "フリガナ" & vbCrLf & "被保険者氏名", i請求データ.氏名_フリガナ & vbCrLf & m印刷処理.ConvertSecretString(PropRes.IsDlgPrintSecretType, i請求データ.氏名, 0), "届出年月日", If(FCLib.mAdo.isNullDate(hk.月末の居宅サービス計画_届出年月日), "", fc.d日付関係.和暦YMD(hk.月末の居宅サービス計画_届出年月日, False))},
            New String() {"生年月日", If(FCLib.mAdo.isNullDate(i請求データ.生年月日), "", fc.d日付関係.和暦YMD(i請求データ.生年月日, False)), "性別", i請求データ.性別, "要介護状態区分" & vbCrLf & "（変更後・変更日）", 要介護度 & If(変更後 = "", "", vbCrLf & 変更後)},
            New String() {"区分支給限度" & vbCrLf & "基準額", Format(hk.月内_最高支給限度額, "#,##0") & " 単位/月", "限度額" & vbCrLf & "適用期間",
                          If(FCLib.mAdo.isNullDate(hk.月末の印刷用_認定有効期間_開始), "", fc.d日付関係.和暦YM(hk.月末の印刷用_認定有効期間_開始, False)) & " ～ " &
                          If(FCLib.mAdo.isNullDate(hk.月末の印刷用_認定有効期間_終了), "", fc.d日付関係.和暦YM(hk.月末の印刷用_認定有効期間_終了, False)),
                          "前月までの短期" & vbCrLf & "入所利用日数", i請求データ.短期系日数_前月までの利用日数 & " 日"}
        }
        ' 250+400+250+700+350 = 1950, so the last column is 2690 − 1950 = 740 wide, the same as
        ' its listed width.
        Dim 幅 As Integer() = {250, 400, 250, 700, 350, 740}
        Dim top As Integer = 150
        For Each r As String() In 行
            Dim left As Integer = 0
            For k As Integer = 0 To r.Length - 1
                c = New c印刷_Cell()
                pageDataList.Add(c)
                With c
                    ' A Nothing value becomes an empty string. Only the first two lines of a split
                    ' value are printed.
                    Dim lines As String() = Split(If(r(k), ""), vbCrLf)
                    .Text1 = lines(0)
                    If lines.Length > 1 Then .Text2 = lines(1)
                    .FontName = "ＭＳ ゴシック"
                    ' Even positions are labels, printed small, centred and grey. Odd positions
                    ' are values, printed at size 10 and left-aligned.
                    .Fontsize = If(k Mod 2 = 0, 8, 10)
                    .TextAlignH = If(k Mod 2 = 0, en.印刷セル_テキスト印刷位置.中央寄せ, en.印刷セル_テキスト印刷位置.左側)
                    .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
                    If k Mod 2 = 0 Then .BackColor = 背景色
                    .left = left
                    .top = top
                    ' The last cell of each row takes whatever is left up to the table width.
                    .width = If(k = r.Length - 1, テーブル幅 - left, 幅(k))
                    .height = 90
                End With
                left += 幅(k)
            Next
            ' Four 90-high rows from top 150 end at 510, just above the detail table at 540.
            top += 90
        Next
    End Sub

End Class
