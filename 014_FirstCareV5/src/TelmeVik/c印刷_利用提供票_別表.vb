' Builds the print cells for the attached table (別表) of the usage slip or provision slip, one list
' of cells per printed page. Print利用提供票_別表 decides which offices to process and calls make利用票データ,
' which rebuilds the plan and actual billing data into m請求計算情報 and the m別表_明細行と合計行リスト field. It
' then reorders that list into grouped service rows, out-of-limit rows, other-office totals and
' over-30-day rows. Finally it hands the list to the page printer until every row is consumed.
' trim特地加算_明細行 is shared by both stages to drop duplicated special-area detail rows.
Option Strict On
Option Explicit On
Imports FirstCareV5
Imports FCLib.FcString

Imports FCLib
Imports FCLib.fc
Imports FCLib.FcConst.介護保険.帳票
Imports FCLib.Jigyosyo

Partial Public Class c印刷_利用提供票_別表
#Region "メンバー変数"








#End Region

#Region "印刷"
    ''' <summary>
    ''' Appends one List(Of c印刷_Cell) per page to pAllDataList and, when groupKeysBy印刷CellList is
    ''' given, records a GroupKey for each page. In linked mode (is連携) it only fills i連携_指定FK_事業所リスト
    ''' and list事業所名 stays empty, so the per-office loop does not run.
    ''' </summary>
    Public Sub Print利用提供票_別表(
                            ByVal is利用票または提供票 As en.利用票または提供票,
                            ByVal isプランまたは実績 As en.プランまたは実績,
                            ByVal is保険外サービスを印刷しない As Boolean,
                            ByVal isサービス毎印刷 As Boolean,
                            ByVal i請求データ As c請求_利用者情報,
                            ByRef i別表_明細行と合計行リスト As List(Of c請求_基本),
                            ByVal pAllDataList As List(Of List(Of c印刷_Cell)),
                            ByVal PrefixId As String,
                            ByVal i印刷対象_事業所番号 As String,
                            ByVal is連携 As Boolean,
                            ByVal i連携_加入者ID As String,
                            ByVal i連携_指定FK_事業所リスト As List(Of String),
                            ByVal groupKeysBy印刷CellList As Dictionary(Of List(Of c印刷_Cell), GroupKey),
                            Optional ByVal iサービス種類 As String = "",
                            Optional ByVal i事業所番号 As String = "",
                            Optional ByVal i左上の送付元事業所名 As String = ""
                           )

        ' Each entry drives one pass of the build-and-print loop below; the usage slip always has
        ' exactly one pass.
        Dim list事業所名 As New List(Of String)	'事業所別の場合は、処理の最初に　事業所数を確定する
        If is利用票または提供票 = en.利用票 Then
            list事業所名.Add("")
        Else
            '保険外単独専用なら抜ける
            If Mid("000000000000_0", 1, 10) = i印刷対象_事業所番号 Then Exit Sub
            If is連携 = False Then
                list事業所名.Add(i印刷対象_事業所番号)
            ElseIf is連携 = True Then
                ' Collects the office numbers of the total rows in the caller's list and appends
                ' them to the caller-owned i連携_指定FK_事業所リスト.
                Dim s As New cSqlString
                For Each kihon In i別表_明細行と合計行リスト
                    With kihon
                        If .Is合計行 = False Then Continue For
                        s.Add(.事業所番号, True, "", ",", "")
                    End With
                Next
                For Each sJigyoNo In s.List
                    i連携_指定FK_事業所リスト.Add(sJigyoNo)
                Next
            End If
        End If

        ' The loop variable is the member field m処理対象_事業所番号, so make利用票データ and the print routines
        ' can read the office currently being processed.
        For Each Me.m処理対象_事業所番号 In list事業所名
            ' Always builds with en.提供票, whatever slip type is being printed, and resets the unit
            ' and amount totals for each pass.
            Me.make利用票データ(isプランまたは実績, en.提供票, is保険外サービスを印刷しない, isサービス毎印刷, i請求データ)

            '特地加算のサービス区分内4サービス以上の時、明細行が2行になる不具合を修正する
            Me.m別表_明細行と合計行リスト = trim特地加算_明細行(Me.m別表_明細行と合計行リスト, True)

            ' Offices that own a total row, excluding the two other-office total names; this list
            ' sets how many per-office buckets exist.
            Dim SS事業所コードリスト As New cSqlString
            For Each kihon In Me.m別表_明細行と合計行リスト
                With kihon
                    If .Is合計行 = False Then Continue For
                    If mConst名称_他事業所計 = kihon.サービス名称 OrElse mConst名称_他事業所計_限度対象外 = kihon.サービス名称 Then Continue For
                    SS事業所コードリスト.Add(.事業所番号, True, "", ",", "")
                End With
            Next

            ' Sorting fixes the bucket order, so out-of-limit rows come out grouped by ascending
            ' office number.
            Array.Sort(SS事業所コードリスト.List)
            Dim SS_明細行リスト(SS事業所コードリスト.List.Length - 1) As _SS(Of List(Of c請求_基本))
            For i11 As Integer = 0 To UBound(SS_明細行リスト)
                ' Each office bucket is pre-keyed with a fixed set of two-character service-type
                ' codes, and out-of-limit rows are filed under the first two characters of their
                ' service type.
                Dim dic1 As New _SS(Of List(Of c請求_基本))(True)
                For Each key In {"11", "12", "13", "14", "15", "16", "17", "21", "22", "23", "2A", "24", "25", "26", "2B", "27", "28", "31", "34", "38", "39",
                                "61", "62", "63", "64", "65", "66", "67", "68", "69",
                                "71", "72", "73", "74", "75", "76", "77", "78", "79",
                                "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8"}
                    dic1(key) = New List(Of c請求_基本)
                Next
                SS_明細行リスト(i11) = dic1
            Next
            ' Groups of normal rows; each inner list holds rows sharing a service-type prefix and
            ' office number, in order of first appearance.
            Dim list全行_新 As New List(Of List(Of c請求_基本))

            Dim list限度基準対象外行 As New List(Of c請求_基本)
            Dim list介護職員処遇改善加算行 As New List(Of c請求_基本)
            ' Sorts every row into one of three destinations: normal groups, per-office
            ' out-of-limit buckets, or the other-office total list.
            For Each kihon In Me.m別表_明細行と合計行リスト
                ' These two row kinds skip the out-of-limit branch and are always grouped with the
                ' normal rows, even when flagged out-of-limit.
                If kihon.Is居宅療養管理指導行 Then GoTo 限度基準対象外行等の表記の場合
                If kihon.Is独自定率定額_行全て限度額管理対象外 Then GoTo 限度基準対象外行等の表記の場合
                ' Rows named as other-office totals are collected here despite the list's name and
                ' are placed after all out-of-limit rows.
                If mConst名称_他事業所計 = kihon.サービス名称 OrElse mConst名称_他事業所計_限度対象外 = kihon.サービス名称 Then
                    list介護職員処遇改善加算行.Add(kihon)
                ElseIf kihon.Is限度基準対象外_データ Then
                    list限度基準対象外行.Add(kihon)

                    Dim index21 As Integer = 0

                    ' Linear search for the row's bucket; if the office has no bucket, index21
                    ' ends equal to the length and the row is not placed in any bucket.
                    For index21 = 0 To SS事業所コードリスト.List.Length - 1
                        If SS事業所コードリスト.List(index21) = kihon.事業所番号 Then Exit For
                    Next
                    If index21 < SS事業所コードリスト.List.Length Then
                        SS_明細行リスト(index21)(Mid(kihon.サービス種類, 1, 2)).Add(kihon)
                    End If
                Else
限度基準対象外行等の表記の場合:

                    ' Example: rows (11xx, office A), (13xx, office A), (11yy, office A) give two
                    ' groups, [11xx, 11yy] and [13xx].
                    Dim isあった = False
                    For Each list明細 In list全行_新
                        If Mid(list明細(0).サービス種類, 1, 2) = Mid(kihon.サービス種類, 1, 2) Then
                            If list明細(0).事業所番号 = kihon.事業所番号 Then
                                isあった = True
                                list明細.Add(kihon)
                                Exit For
                            End If
                        End If
                    Next
                    If isあった = False Then
                        Dim list明細 As New List(Of c請求_基本)
                        list明細.Add(kihon)
                        list全行_新.Add(list明細)
                    End If
                End If
            Next
            ' Rebuilt order: normal groups first, then out-of-limit rows by office and service
            ' type, then other-office totals.
            Dim list以降処理後 As New List(Of c請求_基本)

            For Each list明細 In list全行_新
                For Each kihon As c請求_基本 In list明細
                    list以降処理後.Add(kihon)
                Next
            Next
            ' 1 = 1 is always true, so out-of-limit rows come from the per-office buckets, each
            ' sorted with cソート_限度基準外行.
            If 1 = 1 Then
                For i41 As Integer = 0 To UBound(SS_明細行リスト)
                    For Each kvp In SS_明細行リスト(i41).GetList_ALL(True)
                        Dim key = kvp.Key
                        SS_明細行リスト(i41)(key).Sort(New cソート_限度基準外行())
                        For Each kihon As c請求_基本 In SS_明細行リスト(i41)(key)
                            list以降処理後.Add(kihon)
                        Next
                    Next
                Next
            Else
                For Each kihon As c請求_基本 In list限度基準対象外行
                    list以降処理後.Add(kihon)
                Next
            End If
            For Each kihon As c請求_基本 In list介護職員処遇改善加算行
                list以降処理後.Add(kihon)
            Next

            Me.m別表_明細行と合計行リスト = list以降処理後

            ' Moves other-office totals and over-30-day schedule rows to the end while keeping
            ' their relative order.
            Dim list30日超 As New List(Of c請求_基本)

            ' Iterating from the last row lets rows be removed during the loop, and inserting at
            ' index 0 restores original order. Example: A, X1, B, X2 becomes A, B, X1, X2.
            Dim cFor = New cFor(Of c請求_基本)(Me.m別表_明細行と合計行リスト, Global.FirstCareV5.cFor(Of c請求_基本).en処理順.最後から)

            For Each kihon As c請求_基本 In cFor
                If mConst名称_他事業所計 = kihon.サービス名称 OrElse mConst名称_他事業所計_限度対象外 = kihon.サービス名称 Then
                ElseIf kihon.Is30日超スケジュール = False Then
                    Continue For
                End If
                Me.m別表_明細行と合計行リスト.Remove(kihon)
                list30日超.Insert(0, kihon)
            Next

            For Each kihon As c請求_基本 In list30日超
                Me.m別表_明細行と合計行リスト.Add(kihon)
            Next

            ' Only when both an office number and a service type are passed is the table rebuilt
            ' from a copy of the current list for that office and service.
            If Not (String.IsNullOrEmpty(i事業所番号)) AndAlso Not (String.IsNullOrEmpty(iサービス種類)) Then
                Dim list別表改 As List(Of c請求_基本) = (From kihon In Me.m別表_明細行と合計行リスト Select kihon).ToList()
                Make別表_明細行と合計行リスト(isプランまたは実績, list別表改, True, i事業所番号, iサービス種類)

            End If

            'サービス毎印刷時の場合は、公費本人負担額と利用者負担額を印刷用に書き換える
            If isサービス毎印刷 Then
                If i請求データ._生保単独専用_公費本人負担額計算済みリスト IsNot Nothing Then
                    s_Calc生保単独専用_別表の公費本人負担額と利用者負担額(i請求データ._生保単独専用_公費本人負担額計算済みリスト, m別表_明細行と合計行リスト, m金額_利用者負担分, m金額_公費負担分)
                End If

            End If

            ' Row index where the next page starts; the print call advances it, and the loop ends
            ' once every row has been placed on a page.
            Dim i利用票上のヘッダと明細行の区分 As Integer = 0

            While i利用票上のヘッダと明細行の区分 < Me.m別表_明細行と合計行リスト.Count

                Dim printCell As New List(Of c印刷_Cell)

                Dim start = i利用票上のヘッダと明細行の区分
                print利用提供票_別表_印刷_ヘッダと明細とフッタ(is利用票または提供票, isプランまたは実績, Me.m別表_明細行と合計行リスト, printCell, i利用票上のヘッダと明細行の区分,
                                          is連携, i連携_加入者ID, i左上の送付元事業所名)
                pAllDataList.Add(printCell)
                ' For the provision slip, the destination keys are derived from the row at which
                ' this page started, so each page can be grouped by receiving office.
                If groupKeysBy印刷CellList IsNot Nothing AndAlso Me.m別表_明細行と合計行リスト.Count > start Then
                    Dim key1 As String = Nothing
                    Dim key2 As String = Nothing
                    Dim key3 As String = Nothing
                    If is利用票または提供票 = en.提供票 Then
                        Get宛先提供事業所キー(m別表_明細行と合計行リスト, start, key1, key2)
                        key3 = Get宛先提供事業所名(m別表_明細行と合計行リスト)
                    End If
                    Dim pkind = If(is利用票または提供票 = en.利用票, 帳票種別.利用者への交付用, 帳票種別.提供事業所への交付用)
                    Dim key印刷グループ = New GroupKey(i請求データ, pkind, 表種別.別表, key1, key2, key3)
                    groupKeysBy印刷CellList.Add(printCell, key印刷グループ)
                End If
                ' Example: when the first page is added to an empty pAllDataList, Count is 1 and
                ' its first cell gets the prefix PrefixId + "002".
                If PropRes.DlgPrintByJigyosyo Then
                    If 0 < printCell.Count Then
                        printCell(0).prefix = PrefixId + Format(pAllDataList.Count + 1, "000")
                    End If
                End If
            End While

        Next


    End Sub

    ''' <summary>
    ''' Returns a new list in the same order and leaves the input list unchanged.
    ''' </summary>
    Private Shared Function trim特地加算_明細行(ByVal i別表_明細行_合計行リスト As List(Of c請求_基本), Optional is明細行の介護職員処遇改善加算行も除外する As Boolean = False) As List(Of c請求_基本)
        Dim r As New List(Of c請求_基本)
        For Each kihon As c請求_基本 In i別表_明細行_合計行リスト
            With kihon
                ' Non-total detail rows for special-area or mountain-area additions are dropped;
                ' their total rows are kept.
                If .Is合計行 = False AndAlso .Is明細行 = True AndAlso .Is特地加算行や中山間地域行 = True Then
                ' Treatment-improvement rows are kept, except detail (non-total) rows when the
                ' optional flag is True, as the printing pass requests.
                ElseIf .Is介護職員処遇改善加算行 = True OrElse .Is介護職員等特定処遇改善加算行 = True Then
                    If is明細行の介護職員処遇改善加算行も除外する = True AndAlso .Is明細行 = True AndAlso .Is合計行 = False Then
                        Continue For
                    End If
                    Debug.Print("c印刷_利用提供票_別表.trim特地加算_明細行(): 介護職員処遇改善加算行は、どうする？？？？")
                    r.Add(kihon)
                Else
                    r.Add(kihon)
                End If
            End With
        Next
        Return r

    End Function

#End Region

#Region "Make利用票・提供票データ"
    ''' <summary>
    ''' Fills m請求計算情報 from a clone of the billing data: schedules, provision lists and table lists
    ''' for both plan and actual, then the merged display list. The caller then reads
    ''' m別表_明細行と合計行リスト.
    ''' </summary>
    Private Sub make利用票データ(ByVal isプランまたは実績 As en.プランまたは実績, ByVal is利用票または提供票 As en.利用票または提供票, ByVal is保険外サービスを印刷しない As Boolean, ByVal isサービス毎印刷 As Boolean, ByVal i請求データ As c請求_利用者情報)

#Region "クリア"
        ' Totals for this office and for other offices are reset so that a second office pass does
        ' not accumulate onto the first.
        Me.m単位数_利用分 = 0
        Me.m単位数_種類支給限度基準を超える単位数 = 0
        Me.m単位数_種類支給限度内 = 0
        Me.m単位数_区分支給限度基準を超える単位数 = 0
        Me.m単位数_区分支給限度内 = 0
        Me.m単位数_区分支給限度対象外単位数 = 0

        Me.m金額_費用総額 = 0
        Me.m金額_保険負担分 = 0
        Me.m金額_公費負担分 = 0
        Me.m金額_利用者負担分 = 0
        Me.m金額_利用者負担_全額自費分 = 0

        Me.m単位数_その他事業所分_利用分 = 0
        Me.m単位数_その他事業所分_種類支給限度基準を超える単位数 = 0
        Me.m単位数_その他事業所分_種類支給限度内 = 0
        Me.m単位数_その他事業所分_区分支給限度基準を超える単位数 = 0
        Me.m単位数_その他事業所分_区分支給限度内 = 0
        Me.m単位数_その他事業所分_区分支給限度対象外単位数 = 0

        Me.m金額_その他事業所分_費用総額 = 0
        Me.m金額_その他事業所分_保険負担分 = 0
        Me.m金額_その他事業所分_公費負担分 = 0
        Me.m金額_その他事業所分_利用者負担分 = 0
        Me.m金額_その他事業所分_利用者負担_全額自費分 = 0

        Dim list別表_全部_予定 As List(Of c請求_基本) = Nothing
        Dim list別表_全部_実績 As List(Of c請求_基本) = Nothing

#End Region
        ' Working on a clone keeps the caller's billing data unchanged while schedules are cleared
        ' and rebuilt.
        Me.m請求計算情報 = c請求_利用者情報.Clone(i請求データ)

        With Me.m請求計算情報
            .Clearスケジュール情報()
            For Each DB月間_プラン情報 In Me.m請求計算情報.DB月間プラン_リスト
                ' Service type 99 is skipped only when non-insurance services are excluded from
                ' printing.
                If is保険外サービスを印刷しない AndAlso 99 = ToInt(DB月間_プラン情報.対象_サービス種類, False) Then Continue For
                Dim DB保険外単独専用情報 As cデータ_登録_保険外サービスBase = Nothing
                ' The start year-month picks between two lookups of non-insurance service
                ' information.
                If fc.d日付関係.西暦YM_Int(DB月間_プラン情報.サービス開始日時) < 201910 Then
                    DB保険外単独専用情報 = mCashManager.Get保険外サービス情報(DB月間_プラン情報.対象_99_保険外コード)
                Else
                    DB保険外単独専用情報 = mCashManager.Get保険外サービス情報_201910(DB月間_プラン情報.対象_99_保険外コード)
                End If

                ' Medical home-nursing codes, and non-insurance entries whose own service type is
                ' "03", are left out of the schedules.
                If mAdo_Welnolio.Is医療訪問看護_サービスコード(DB月間_プラン情報.対象_サービス種類, DB月間_プラン情報.対象_サービスコード) OrElse
                    DB保険外単独専用情報.保険外単独専用_サービス種類 = "03" Then Continue For
                Me.m請求計算情報.Makeサービス種類別スケジュール_リスト追加(Me.m請求計算情報.DB月単位情報_プラン, DB月間_プラン情報, en.プランまたは実績.プラン, False, False)

            Next

            Dim isプランと実績をひとまとめでリスト化 As Boolean = False

            ' When actual is printed, the plan table is built combined with actual; otherwise plan
            ' unit lists are initialised separately.
            If isプランまたは実績 <> en.プランまたは実績.プラン Then
                isプランと実績をひとまとめでリスト化 = True
            Else
                Me.m請求計算情報.Makeサービス種類別単位数リスト初期化(Me.m請求計算情報.DB月間プラン_リスト, Me.m請求計算情報.DB月単位情報_プラン, Me.m請求計算情報.DB単位数管理プラン_リスト)
            End If

            ' The provision slip sorts rows by office first; the usage slip uses the screen
            ' display sort.
            If is利用票または提供票 = en.提供票 Then
                .Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, en.プランまたは実績.プラン, Is小規模多機能版_認証済み)
            Else
                .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, en.プランまたは実績.プラン, Is小規模多機能版_認証済み)
            End If

            Me.m請求計算情報.予定_提供票リスト = .予定_提供票リスト


            Me.m別表_明細行と合計行リスト = Nothing


            ' Trimming with False keeps treatment-improvement detail rows in the plan and actual
            ' lists.
            list別表_全部_予定 = .Make別表リスト(en.プランまたは実績.プラン, isプランと実績をひとまとめでリスト化, is利用票または提供票 = en.提供票, isサービス毎印刷)

            '特地加算のサービス区分内4サービス以上の時、明細行が2行になる不具合を修正する
            list別表_全部_予定 = trim特地加算_明細行(list別表_全部_予定, False)

            .予定_別表リスト = list別表_全部_予定


            ' Repeats the plan steps for the actual records, with the same skips.
            For Each DB月間_実績 In Me.m請求計算情報.DB月間実績_リスト
                If is保険外サービスを印刷しない AndAlso 99 = ToInt(DB月間_実績.対象_サービス種類, False) Then Continue For
                Dim DB保険外単独専用情報 As cデータ_登録_保険外サービスBase = Nothing
                If fc.d日付関係.西暦YM_Int(DB月間_実績.サービス開始日時) < 201910 Then
                    DB保険外単独専用情報 = mCashManager.Get保険外サービス情報(DB月間_実績.対象_99_保険外コード)
                Else
                    DB保険外単独専用情報 = mCashManager.Get保険外サービス情報_201910(DB月間_実績.対象_99_保険外コード)
                End If


                If mAdo_Welnolio.Is医療訪問看護_サービスコード(DB月間_実績.対象_サービス種類, DB月間_実績.対象_サービスコード) OrElse
                    DB保険外単独専用情報.保険外単独専用_サービス種類 = "03" Then Continue For

                Me.m請求計算情報.Makeサービス種類別スケジュール_リスト追加(Me.m請求計算情報.DB月単位情報_実績, DB月間_実績, en.プランまたは実績.実績, False, False)
            Next
            isプランと実績をひとまとめでリスト化 = False

            ' Mirror of the plan rule: actual is built combined with plan unless actual is the
            ' kind being printed.
            If isプランまたは実績 <> en.プランまたは実績.実績 Then
                isプランと実績をひとまとめでリスト化 = True
            Else
                Me.m請求計算情報.Makeサービス種類別単位数リスト初期化(Me.m請求計算情報.DB月間実績_リスト, Me.m請求計算情報.DB月単位情報_実績, Me.m請求計算情報.DB単位数管理実績_リスト)
            End If

            ' Actual rows always use the office-first sort, whatever the slip type.
            .Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, en.プランまたは実績.実績, Is小規模多機能版_認証済み)

            Me.m請求計算情報.実績_提供票リスト = .実績_提供票リスト

            list別表_全部_実績 = .Make別表リスト(en.プランまたは実績.実績, isプランと実績をひとまとめでリスト化, is利用票または提供票 = en.提供票, isサービス毎印刷)

            '特地加算のサービス区分内4サービス以上の時、明細行が2行になる不具合を修正する
            list別表_全部_実績 = trim特地加算_明細行(list別表_全部_実績, False)

            .実績_別表リスト = list別表_全部_実績

            ' Merging produces 表示印刷用_提供票リスト, the pairs of plan and actual rows filtered below.
            .提供票データリスト_マージ()


            ' 提供票リスト作成
            '20130812 リクエスト0009898 非表示とチェックの行で、チェックの行にあたる上位階層がない時、行をカットする
            Dim dataList_予実マージ As Boolean = True

            Dim tmp提供票リスト As New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)


            ' A row is kept only if its plan side, or for actual printing its actual side, has a
            ' service code or is type 99 and names an office.
            For index11 As Integer = 0 To m請求計算情報.表示印刷用_提供票リスト.Count - 1

                With m請求計算情報.表示印刷用_提供票リスト(index11)

                    Dim isこの行は特地加算か介護職員処遇改善加算行か介護職員等特定処遇改善加算行か As Boolean = False
                    Dim is事業所名かサービスコードが空白ちゃうんと事業所名表示か As Boolean = False
                    'REM 最低限あってほしい事業所名、サービスコード、事業所名(手直し後) の取り扱い

                    If .予定_提供票.Is特地加算行や中山間地域行 OrElse
                       .予定_提供票.Is介護職員処遇改善加算行 OrElse
                       .予定_提供票.Is介護職員等特定処遇改善加算行 Then
                        isこの行は特地加算か介護職員処遇改善加算行か介護職員等特定処遇改善加算行か = True


                    End If

                    If "" <> .予定_提供票.サービスコード OrElse 99 = ToInt(.予定_提供票.サービス種類, False) Then
                        If "" <> .予定_提供票.FK_事業所 Then

                            is事業所名かサービスコードが空白ちゃうんと事業所名表示か = True
                        End If
                    End If


                    If isプランまたは実績 = en.プランまたは実績.実績 Then
                        If .実績_提供票.Is特地加算行や中山間地域行 Then
                            isこの行は特地加算か介護職員処遇改善加算行か介護職員等特定処遇改善加算行か = True
                        ElseIf .実績_提供票.Is介護職員処遇改善加算行 Then
                            isこの行は特地加算か介護職員処遇改善加算行か介護職員等特定処遇改善加算行か = True
                        ElseIf .実績_提供票.Is介護職員等特定処遇改善加算行 Then
                            isこの行は特地加算か介護職員処遇改善加算行か介護職員等特定処遇改善加算行か = True
                        End If

                        If "" <> .実績_提供票.サービスコード OrElse 99 = ToInt(.実績_提供票.サービス種類, False) Then
                            If "" <> .実績_提供票.FK_事業所 Then

                                is事業所名かサービスコードが空白ちゃうんと事業所名表示か = True
                            End If
                        End If

                    End If

                    ' dataList_予実マージ is fixed True, so the special-row flag never excludes a row
                    ' here.
                    If dataList_予実マージ = False AndAlso isこの行は特地加算か介護職員処遇改善加算行か介護職員等特定処遇改善加算行か = True Then
                        '何もしない
                    Else
                        If is事業所名かサービスコードが空白ちゃうんと事業所名表示か = True Then

                            Dim row提供票 As New c請求_利用者情報.提供票_予定と実績_マージ後の１行

                            row提供票.予定_提供票 = .予定_提供票
                            ' For plan printing, the actual side is a blank row carrying only the
                            ' plan's service type, so every kept pair has both sides.
                            If isプランまたは実績 = en.プランまたは実績.実績 Then

                                row提供票.実績_提供票 = .実績_提供票
                            Else


                                '実績_提供票.メニュー追加
                                row提供票.実績_提供票 = New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", .予定_提供票.サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)


                            End If

                            tmp提供票リスト.Add(row提供票)

                        End If

                    End If
                End With
            Next

            ' Special-area and treatment-improvement rows are taken out and reinserted after the
            ' last row of their service and office.
            If dataList_予実マージ Then

                '2014/06/11 都道府県　提供票_予定分のみ印刷時の印刷仕様【非表示,削除】
                '後方に表示　1
                Dim list当月表示する行数分だけ取り出し As New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)

                For Each row提供票 In tmp提供票リスト
                    Dim key別表 = row提供票(False)
                    If key別表.Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行 OrElse key別表.Is特地加算行や中山間地域行 Then
                        list当月表示する行数分だけ取り出し.Add(row提供票)
                    End If
                Next

                ' Removes the first pair equal to each extracted row; Exit For is needed because
                ' the list cannot change while the loop continues.
                For Each row提供票 In list当月表示する行数分だけ取り出し
                    For Each del As c請求_利用者情報.提供票_予定と実績_マージ後の１行 In tmp提供票リスト
                        If del.Equals(row提供票) Then
                            tmp提供票リスト.Remove(del)
                            Exit For
                        End If
                    Next
                Next

                For Each row当月 In list当月表示する行数分だけ取り出し
                    Dim row別表 As c請求_基本 = row当月(False)

                    ' Searching from the end finds the last matching row. Example: A(11, X), B(11,
                    ' X), C(13, Y) plus special S(11, X) gives A, B, S, C.
                    Dim cFor提供票 = New cFor(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)(tmp提供票リスト, cFor(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行).en処理順.最後から)
                    For Each row予実 In cFor提供票
                        Dim row提供票 As c請求_基本 = row予実(False)

                        ' An extracted row with no row of the same service-type prefix and office
                        ' is not reinserted and is dropped from the list.
                        If Mid(row提供票.サービス種類, 1, 2) = Mid(row別表.サービス種類, 1, 2) AndAlso row提供票.FK_事業所 = row別表.FK_事業所 Then
                            tmp提供票リスト.Insert(cFor提供票._pInt処理中Index + 1, row当月)

                            Exit For
                        End If

                    Next

                Next
                '新規プランとその他のプラン

                tmp提供票リスト = Me.m請求計算情報.f_do市町村加算行スリム化や通所利用減算行や初期加算行の移動(isプランまたは実績 = en.プランまたは実績.実績, tmp提供票リスト)

            End If

            'リストに入れ替える
            .表示印刷用_提供票リスト = tmp提供票リスト

        End With

    End Sub
#End Region

End Class
