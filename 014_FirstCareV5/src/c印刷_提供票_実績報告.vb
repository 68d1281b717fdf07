' Prints the provider slip (提供票) actual-results report and its attachment table (別表) for every
' user who has monthly actual-result records in the target month, or for one user, one staff
' member or one support centre. Exec提供票_実績報告印刷 reads and filters the month records, builds and
' sorts one c請求_利用者情報 per user, then calls 個別_提供票_実績報告_印刷処理 for each. That method and the
' Print利用提供票 variants call make利用票データ, which rebuilds m請求計算情報 and its slip lists. The
' Notify合計行作成完了 handler turns each attachment list into the A–D unit figures held in the m印刷用_
' fields. print利用提供票_印刷_明細 then lays those figures out as print cells, twelve service rows per
' page.
Option Explicit On

Imports FCLib

Partial Public Class c印刷_提供票_実績報告
    ''' <summary>
    ''' The per-user billing data being printed. make利用票データ replaces it on every call, and assigning
    ''' a WithEvents field moves the Notify合計行作成完了 subscription to the new object. Its slip lists
    ''' and unit totals are what the print methods read.
    ''' </summary>
    Private WithEvents m請求計算情報 As c請求_利用者情報

    ''' <summary>
    ''' Attachment-table printer. 個別_提供票_実績報告_印刷処理 replaces it once per user, so state from one user
    ''' never reaches the next.
    ''' </summary>
    Private m印刷_利用提供票_別表 As New c印刷_利用提供票_別表
    ''' <summary>
    ''' Group keys shared with the attachment printer, keyed by page cell-list reference. It is
    ''' recreated per user together with m印刷_利用提供票_別表.
    ''' </summary>
    Private mGroupKeysBy印刷CellList As New Dictionary(Of List(Of c印刷_Cell), c印刷_利用提供票_別表.GroupKey)()
    ''' <summary>
    ''' The current attachment detail and total rows. Only the Notify合計行作成完了 handler assigns it,
    ''' keeping just own-company rows when fc.Isサービス提供モード is True. 個別_提供票_実績報告_印刷処理 reads it to find
    ''' which offices appear.
    ''' </summary>
    Private m別表_明細行と合計行リスト As List(Of c請求_基本)
    ''' <summary>
    ''' The handler stores the last filtered 予定 list here and the last 実績 list in the next field.
    ''' Print利用提供票_サービス種類毎 combines the two to find its office and service keys.
    ''' </summary>
    Private 予定_別表_明細行と合計行リスト As New List(Of c請求_基本)
    Private 実績_別表_明細行と合計行リスト As New List(Of c請求_基本)

    Private m処理対象_事業所番号 As String

    ''' <summary>
    ''' Unit and amount totals for this company's rows. make利用票データ zeroes them, and Sum単位数_金額 in the
    ''' handler fills them. The 制限 figures are taken from them.
    ''' </summary>
    Private m単位数_利用分 As Integer
    Private m単位数_種類支給限度基準を超える単位数 As Integer
    Private m単位数_種類支給限度内 As Integer
    Private m単位数_区分支給限度基準を超える単位数 As Integer
    Private m単位数_区分支給限度内 As Integer
    Private m単位数_区分支給限度対象外単位数 As Integer
    Private m金額_費用総額 As Integer
    Private m金額_保険負担分 As Integer
    Private m金額_公費負担分 As Integer
    Private m金額_利用者負担分 As Integer
    Private m金額_利用者負担_全額自費分 As Integer

    ''' <summary>
    ''' Counterpart totals for other offices. make利用票データ resets them, but nothing in this class
    ''' reads them afterwards.
    ''' </summary>
    Private m単位数_その他事業所分_利用分 As Integer
    Private m単位数_その他事業所分_種類支給限度基準を超える単位数 As Integer
    Private m単位数_その他事業所分_種類支給限度内 As Integer
    Private m単位数_その他事業所分_区分支給限度基準を超える単位数 As Integer
    Private m単位数_その他事業所分_区分支給限度内 As Integer
    Private m単位数_その他事業所分_区分支給限度対象外単位数 As Integer
    Private m金額_その他事業所分_費用総額 As Integer
    Private m金額_その他事業所分_保険負担分 As Integer
    Private m金額_その他事業所分_公費負担分 As Integer
    Private m金額_その他事業所分_利用者負担分 As Integer
    Private m金額_その他事業所分_利用者負担_全額自費分 As Integer

    ''' <summary>
    ''' Running 実績 and 予定 unit totals built row by row in print利用提供票_印刷_明細, skipping service kind
    ''' 99. They are reset per user.
    ''' </summary>
    Private mGokeiJissekiTanniSu As Integer
    Private mGokeiYoteiTanniSu As Integer

    ''' <summary>
    ''' Tells the Notify合計行作成完了 handler which pass is running. make利用票データ sets it before each build.
    ''' The handler fills the 制限 figures only while it is 実績.
    ''' </summary>
    Private m予定または実績モード As FCLib.en.プランまたは実績

    '印刷用集計_区分支給限度基準
    Private m印刷用_予定_区分支給限度内 As Integer
    ''' <summary>
    ''' Together with the line above, these are the 予定 column of the A–D summary: A is inside the
    ''' limit, B is outside the limit, C is the excess.
    ''' </summary>
    Private m印刷用_予定_区分支給限度外 As Integer
    Private m印刷用_予定_超過分 As Integer

    ''' <summary>
    ''' The 制限 column, copied from the Sum単位数_金額 results when the handler runs in 実績 mode.
    ''' </summary>
    Private m印刷用_制限_区分支給限度内 As Integer
    Private m印刷用_制限_区分支給限度外 As Integer
    Private m印刷用_制限_超過分 As Integer

    ''' <summary>
    ''' The 実績 column, recomputed by the handler on each 実績 call.
    ''' </summary>
    Private m印刷用_実績_区分支給限度内 As Integer
    Private m印刷用_実績_区分支給限度外 As Integer
    Private m印刷用_実績_超過分 As Integer

    ''' <summary>
    ''' Batch entry point. It queries, filters, sorts and prints every target user. It fills
    ''' pageIndexesBy請求_利用者情報 with the page indexes each user added to m印刷処理.PrintDataListOfList.
    ''' When the dialog is cancelled it returns early with only the users done so far.
    ''' </summary>
    Public Sub Exec提供票_実績報告印刷(ByVal formx As d印刷中,
                                 ByVal lblMsg As Label, ByVal pBar As ProgressBar,
                                 ByRef pageIndexesBy請求_利用者情報 As PairList(Of c請求_利用者情報, Integer()))

        ' The ByRef list is always replaced, so callers never see entries from an earlier run.
        pageIndexesBy請求_利用者情報 = New PairList(Of c請求_利用者情報, Integer())

        '対象年月内に対象利用者があればDLLに引き渡すリストを作成して返す
        Dim tableName_月管理 = "T_実績管理_月単位情報"
        Dim col_年月_月初 = "実績_対象年月"
        Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        With ado

            ' {0} is the table, {1} the where fragment, {2} the target year-month as an integer
            ' and {3} the column. The same From/Where text serves both the count and the row
            ' query, so both see the same rows before filtering.
            Dim strSQL請求_月単位情報 = String.Format("From [{0}] {1} [{3}] = '{2}' ",
                                         tableName_月管理,
                                         FCLib.mAdo.AdoMakeSqlWhere("", False),
                                         FCLib.fc.d日付関係.西暦YM_Int(c印刷_利用提供票_別表.一括印刷_対象年月_YMD),
                                         col_年月_月初)

            ' The user filter and the staff filter exclude each other. Quotes are doubled before
            ' the key or code is spliced in. The staff filter also keeps rows with no care-plan
            ' staff code; the staff-ID check in the loop handles those.
            If c印刷_利用提供票_別表.一括印刷_Is利用者指定 Then
                If c印刷_利用提供票_別表.一括印刷_利用者指定時のKey <> "" Then
                    strSQL請求_月単位情報 = String.Format("{0} And [FK_利用者] = '{1}'", strSQL請求_月単位情報, c印刷_利用提供票_別表.一括印刷_利用者指定時のKey.Replace("'", "''"))
                End If
            ElseIf c印刷_利用提供票_別表.一括印刷_Is担当者指定 Then
                If c印刷_利用提供票_別表.一括印刷_担当者指定時のCode <> "" Then
                    strSQL請求_月単位情報 = String.Format("{0} And ([ケアプラン_担当者コード] Is Null Or [ケアプラン_担当者コード] = '{1}')", strSQL請求_月単位情報, c印刷_利用提供票_別表.一括印刷_担当者指定時のCode.Replace("'", "''"))
                End If
            End If

            ' The count is taken before the in-loop filters. The progress maximum and the
            ' "n/total" denominator can therefore be larger than the number of users actually
            ' printed.
            .GetRs("Select Count(*) As Cnt " & strSQL請求_月単位情報)

            Dim nPrgsBarCountMax As Integer = .GetInt("Cnt")
            If pBar IsNot Nothing Then
                With pBar
                    .Value = 0
                    .Maximum = nPrgsBarCountMax
                End With
            End If
            Dim prgsBarPos As Integer = 0

            Dim 利用者_月単位情報リスト As New List(Of c請求_月単位情報)

            ' Reloads the same rows with all columns. Each row becomes a c請求_月単位情報 in 実績 mode,
            ' paired with the cached user and that month's insurance card.
            .GetRs("Select * " & strSQL請求_月単位情報)
            Dim m月情報 As c請求_月単位情報
            Do Until .EOF
                m月情報 = New c請求_月単位情報("", 0)
                With m月情報
                    .LoadData_Ado(ado, FCLib.en.プランまたは実績.実績)
                    Dim i利用者 = mCashManager.Get利用者情報(.FK_利用者)
                    Dim i保険証 = i利用者.GetHokensyoInf(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, False, "")

                    ' Any filter below can set fCancel. The filters are cumulative, so one failing
                    ' condition drops the row.
                    Dim fCancel As Boolean = False
                    ' Users outside their valid period are dropped only in batch mode. When a
                    ' single user is named, that user is printed even if not valid.
                    If c印刷_利用提供票_別表.一括印刷_Is利用者指定 = False And i利用者.IsYuko = False Then
                        fCancel = True      ' 有効期間外の人をキャンセル
                    End If
                    If c印刷_利用提供票_別表.一括印刷_Is担当者指定 And c印刷_利用提供票_別表.一括印刷_担当者指定時のCode <> "" Then
                        If i利用者.TantosyaId <> c印刷_利用提供票_別表.一括印刷_担当者指定時のCode Then
                            fCancel = True
                        End If
                    End If

                    '利用者の限定
                    If c印刷_利用提供票_別表.一括印刷_Is利用者の限定 Then
                        ' With the restriction on, 予防のみ keeps only cards flagged IsYobo, and 居宅のみ
                        ' keeps only cards without it.
                        If c印刷_利用提供票_別表.一括印刷_Is利用者_予防のみ Then
                            If i保険証.IsYobo = False Then
                                fCancel = True ' 介護保険サービスのみが対象の人をキャンセル
                            End If
                        End If
                        If c印刷_利用提供票_別表.一括印刷_Is利用者_居宅のみ Then
                            If i保険証.IsYobo Then
                                fCancel = True ' 予防保険サービスのみが対象の人をキャンセル
                            End If
                        End If
                    End If

                    '申請中_請求対象外除外
                    If c印刷_利用提供票_別表.一括印刷_Is申請中請求対象外を除外 Then
                        ' This removes cards still under application, cards whose application
                        ' class is その他, users flagged 請求対象外, and month records whose status is 暫定.
                        If i保険証.Is申請中 OrElse i保険証.GetSinseiKubunEnum = cCashHokensyo.SinseiKubunEnum.その他 Then
                            fCancel = True
                        Else
                            If i利用者.Is請求対象外 OrElse .XX_状態 = "暫定" Then
                                fCancel = True
                            End If
                        End If
                    End If

                    '包括支援センター指定
                    If c印刷_利用提供票_別表.一括印刷_Is包括支援センター指定 Then
                        ' If the chosen support centre cannot be resolved, its key is empty and
                        ' the check is skipped. Otherwise the card's designated office number must
                        ' equal that centre's office number.
                        Dim tmp包括支援センター = mCashManager.Get_サービス事業所情報_PK_Key(c印刷_利用提供票_別表.一括印刷_包括支援センター指定時のFK_事業所)
                        If "" <> tmp包括支援センター.PK_サービス事業者 Then
                            If i保険証.SiteiJigyosyoNo43_Jno <> tmp包括支援センター.事業所番号 Then
                                fCancel = True
                            End If
                        End If
                    End If

                    ' A cancelled row must still advance the recordset before Continue Do; without
                    ' MoveNext the loop would reread the same row forever.
                    If fCancel Then
                        ado.MoveNext()
                        Continue Do ' 次の人へ
                    End If

                    ' The service-kind code used to look up the card's designated support office
                    ' depends on the card's IsYobo and IsJigyoTaisyo flags. The looked-up office
                    ' supplies only the furigana sort key below.
                    Dim 事業所番号_サービス来種類 As String = If(i保険証.IsYobo, "46", If(i保険証.IsJigyoTaisyo, "AF", "43"))
                    Dim FK_サービス事業所 As String = Nothing
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(事業所番号_サービス来種類, i保険証.SiteiJigyosyoNo43_Jno, FK_サービス事業所, Nothing, False, "", "", True)
                    Dim c包括支援事業所 = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所)

                    ' These sort keys are read by c請求_月単位情報.印刷用_ソート when the list is sorted later.
                    .印刷ソート用_氏名カナ = i利用者.KanaSei & " " & i利用者.KanaMei
                    .印刷ソート用_被保険者番号 = i保険証.HokensyaNo & "_" & i保険証.HihoNo
                    .印刷ソート用_支援事業所番号 = i保険証.SiteiJigyosyoNo43_Jno
                    .印刷ソート用_支援事業所名カナ = c包括支援事業所.名称_フリガナ
                End With

                利用者_月単位情報リスト.Add(m月情報)
                .MoveNext()
            Loop

            ' The comparer reads these shared settings, so they must be set before the Sort call
            ' below.
            c請求_月単位情報.印刷ソート支援事業所ごと = c印刷_利用提供票_別表.一括印刷_ソート支援事業所ごと
            c請求_月単位情報.印刷ソート順 = c印刷_利用提供票_別表.一括印刷_ソート順

            ' Maps each month record to its freshly loaded billing data. The print loop later
            ' reuses the loaded object instead of loading again after sorting.
            Dim dic_請求_月単位情報_From_請求_利用者情報 As New Dictionary(Of c請求_月単位情報, c請求_利用者情報)
            Dim 請求利用者情報 As c請求_利用者情報

            For Each 月情報 In 利用者_月単位情報リスト
                With 月情報
                    Dim 請求初期DB読込み_オプション As FCLib.en.請求_初期DB読込み_オプション = FCLib.en.請求_初期DB読込み_オプション.明細ヘッダー_transfer伴う保険証改訂のみ
                    請求利用者情報 = New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
                    請求利用者情報.InitLoad(.FK_利用者, c印刷_利用提供票_別表.一括印刷_対象年月_YMD, 請求初期DB読込み_オプション, False)
                    請求利用者情報.Make公費情報(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, Nothing)
                    請求利用者情報.Make負担額減額(c印刷_利用提供票_別表.一括印刷_対象年月_YMD, Nothing)
                    dic_請求_月単位情報_From_請求_利用者情報.Add(月情報, 請求利用者情報)
                    ' Care-manager sort name comes from the first non-empty of three sources: the
                    ' dialog's printed name, then 提供票実績報告用_担当者名, then ケアマネージャ_氏名.
                    .印刷ソート用_ケアマネ名 = PropRes.DlgPrintケアマネ_氏名
                    If String.IsNullOrEmpty(.印刷ソート用_ケアマネ名) = True Then
                        .印刷ソート用_ケアマネ名 = 請求利用者情報.提供票実績報告用_担当者名
                    End If
                    If String.IsNullOrEmpty(.印刷ソート用_ケアマネ名) = True Then
                        .印刷ソート用_ケアマネ名 = 請求利用者情報.ケアマネージャ_氏名
                    End If
                End With
            Next

            利用者_月単位情報リスト.Sort(New c請求_月単位情報.印刷用_ソート())
            ' Prints in sorted order. fc._DoEvents runs each pass so the cancel button and
            ' progress display stay responsive.
            For Each 月情報 In 利用者_月単位情報リスト
                fc._DoEvents()
                ' Cancelling leaves pages already generated in PrintDataListOfList and their index
                ' entries in pageIndexesBy請求_利用者情報.
                If formx.Isキャンセル Then
                    Exit Sub
                End If
                prgsBarPos += 1

                If lblMsg IsNot Nothing Then
                    Dim i利用者 = mCashManager.Get利用者情報(月情報.FK_利用者)
                    With lblMsg
                        .Text = "[ " & i利用者.simei & " ] さんを計算中です... (" & prgsBarPos & "/" & nPrgsBarCountMax & ")"
                        .Refresh()
                    End With
                    If pBar IsNot Nothing Then
                        With pBar
                            .Value = prgsBarPos
                            .Refresh()
                        End With
                    End If
                End If

                請求利用者情報 = dic_請求_月単位情報_From_請求_利用者情報(月情報)
                ' The calendar header in print利用提供票_印刷_明細 reads PropRes.DlgPrintTaisyoNengetu. It
                ' is set per user before printing, so the day columns match that user's billing
                ' month.
                PropRes.DlgPrintTaisyoNengetu = 請求利用者情報.請求年月_月初

                ' Pages added by this user are the indexes from the count before the call up to
                ' the new count minus one. For example, 5 pages before and 7 after gives indexes
                ' {5, 6}.
                Dim idx_list開始 As Integer = m印刷処理.PrintDataListOfList.Count
                個別_提供票_実績報告_印刷処理(請求利用者情報)
                Dim indexes As New List(Of Integer)
                For idx = idx_list開始 To m印刷処理.PrintDataListOfList.Count - 1
                    indexes.Add(idx)
                Next
                If indexes.Count > 0 Then
                    ' m請求計算情報 is replaced by the next user's make利用票データ call. The entry therefore
                    ' stores the object returned by c請求_利用者情報.Clone. Users who added no page get
                    ' no entry.
                    pageIndexesBy請求_利用者情報.Add(c請求_利用者情報.Clone(m請求計算情報), indexes.ToArray())
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Prints one user's slip and/or attachment. It first builds the data once to learn which
    ''' own-company office numbers appear. Then it prints either one all-services slip or one slip
    ''' set per office and service kind.
    ''' </summary>
    Public Sub 個別_提供票_実績報告_印刷処理(ByVal i請求計算情報 As c請求_利用者情報)
        ' Nothing to do when neither the slip nor the attachment is selected.
        If PropRes.DlgPrintTeikyohyo = False And PropRes.DlgPrintTeikyoBepyo = False Then Exit Sub
        mGokeiJissekiTanniSu = 0
        mGokeiYoteiTanniSu = 0
        m処理対象_事業所番号 = ""

        ' Builds m請求計算情報 and, through the event handler, m別表_明細行と合計行リスト. The office scan below
        ' reads that list.
        Call make利用票データ(PropRes.DlgPrintSyurui99, False, i請求計算情報)

        Dim pai_thisKeikakuTeikyoHyoJigyosyo As New FCLib.cSqlString()

        '同じサービス種類でも、結合が異なると
        '別の提供票が作成されるので、提供票に記載されている事業所全てを
        '作る必要がある
        For Each row In m別表_明細行と合計行リスト
            ' Only total rows are considered. Kind 99 is skipped when 保険外 printing is off, and so
            ' are rows not provided by this company. Their converted office numbers are collected
            ' in pai_thisKeikakuTeikyoHyoJigyosyo.
            With row
                If .Is合計行 Then
                    '計画の場合に計上しないサービスの時
                    If PropRes.DlgPrintSyurui99 Then
                        If 99 = fc.ToInt(.サービス種類, False) Then Continue For
                    End If

                    If Not mCashManager.Get自社情報().Is自社_サービス提供事業所(.サービス種類, .FK_事業所) Then
                        Continue For
                    End If

                    pai_thisKeikakuTeikyoHyoJigyosyo.Add(.事業所番号_保険外変換, True, "", ",", "")
                End If
            End With
        Next

        ' If the attachment yields no office, the 予定 slip rows are scanned with the same rules
        ' instead.
        If 0 = pai_thisKeikakuTeikyoHyoJigyosyo.List.Length Then
            Dim qry = m請求計算情報.予定_提供票リスト
            For Each row1 In qry
                With row1
                    '計画の場合に計上しないサービスの時

                    If PropRes.DlgPrintSyurui99 Then
                        If 99 = fc.ToInt(.サービス種類, False) Then Continue For
                    End If

                    If Not mCashManager.Get自社情報().Is自社_サービス提供事業所(.サービス種類, .FK_事業所) Then
                        Continue For
                    End If

                    pai_thisKeikakuTeikyoHyoJigyosyo.Add(.事業所番号_保険外変換, True, "", ",", "")
                End With
            Next
        End If


        ' Fresh attachment printer and group keys, so grouping state does not carry over between
        ' users.
        m印刷_利用提供票_別表 = New c印刷_利用提供票_別表
        mGroupKeysBy印刷CellList = New Dictionary(Of List(Of c印刷_Cell), c印刷_利用提供票_別表.GroupKey)()

        ' In all-services mode only the first collected office number is set, and a single slip
        ' set is printed; Exit For ends the loop after one pass. With no collected office, nothing
        ' is printed.
        If PropRes_.DlgPrintAllServicesInPage Then
            For Each 事業所番号 In pai_thisKeikakuTeikyoHyoJigyosyo.List
                m印刷_利用提供票_別表.m処理対象_事業所番号 = 事業所番号
                Call Print利用提供票(PropRes.DlgPrintSyurui99, m請求計算情報,
                                     m印刷処理.PrintDataListOfList, False, "", New List(Of String)())
                Exit For
            Next
        Else        ' サービス種類ごと
            ' The service-wise flag on m請求計算情報 stays True only for the duration of this call.
            ' Finally resets it even when printing throws.
            m請求計算情報.提供票サービス種類毎Printing = True
            Try
                Call Print利用提供票_サービス種類毎(PropRes.DlgPrintSyurui99, m請求計算情報,
                                     m印刷処理.PrintDataListOfList, False, "", New List(Of String)(),
                                     c印刷_利用提供票_別表.提供票や別表で指定事業所のみ印刷_事業所情報.事業所番号Array, c印刷_利用提供票_別表.提供票や別表で指定事業所のみ印刷_事業所情報.サービス種類_予防To居宅_総合事業To介護)
            Finally
                m請求計算情報.提供票サービス種類毎Printing = False

            End Try
        End If


    End Sub


    ''' <summary>
    ''' Orders page cell lists by the prefix of their first cell. Nothing sorts before an empty
    ''' list, and an empty list sorts before a non-empty one. For example, [Nothing, list with
    ''' prefix 5, empty, list with prefix 2] sorts to Nothing, empty, 2, 5.
    ''' </summary>
    Public Class cソート用_印刷データ_事業所ごと順
        Implements IComparer(Of List(Of c印刷_Cell))

        Public Function Compare(x As List(Of c印刷_Cell), y As List(Of c印刷_Cell)) As Integer Implements IComparer(Of List(Of c印刷_Cell)).Compare

            ' Nulls and empty lists are handled first, so x(0) and y(0) are only read when both
            ' lists have at least one cell.
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            Else
                If 0 = x.Count AndAlso 0 = y.Count Then
                    Return 0
                ElseIf 0 = x.Count AndAlso 0 < y.Count Then
                    Return -1
                ElseIf 0 < x.Count AndAlso 0 = y.Count Then
                    Return 1
                Else
                    If x(0).prefix < y(0).prefix Then
                        Return -1
                    ElseIf x(0).prefix > y(0).prefix Then
                        Return 1
                    Else
                        Return 0
                    End If

                End If

            End If

        End Function
    End Class

    ''' <summary>
    ''' Prints one all-services slip set. It rebuilds the data, reorders the merged display rows,
    ''' emits as many 12-row slip pages as needed, and then the 実績 attachment for
    ''' m印刷_利用提供票_別表.m処理対象_事業所番号.
    ''' </summary>
    Public Sub Print利用提供票(ByVal is保険外サービスを印刷しない As Boolean, ByVal i請求データ As c請求_利用者情報,
                              ByVal pAllDataList As List(Of List(Of c印刷_Cell)),
                              ByVal is連携 As Boolean, ByVal i連携_加入者ID As String, ByVal i連携_指定FK_事業所リスト As List(Of String))

        ' Clears this class's own office field. The attachment call below uses the printer's
        ' field, which the caller set.
        m処理対象_事業所番号 = ""

        Call make利用票データ(is保険外サービスを印刷しない, False, i請求データ)


        '提供票に表示する、『利用分』の区分支給限度額
        '2014/2/24 利用者負担分は、全ての行を集計してしまうとデタラメになるので
        '別表データからの集計となった。そこに合わせて総単位数に利用者負担分対象にならない単位数も含めることにした

        m請求計算情報.表示印刷用_提供票リスト = c印刷_利用提供票_別表.f_sort表示印刷用_提供用リスト_限度対象外行を考慮(m請求計算情報.表示印刷用_提供票リスト, False)     '国保連データ作成で既に印刷用提供票リストは整形しているが、それと処理手順を合わせる

        ' print利用提供票_印刷_明細 advances 行Index by the rows it placed, at most 12 per page. For
        ' example, 30 rows give pages of 12, 12 and 6. An empty list produces no slip page.
        If PropRes.DlgPrintTeikyohyo Then
            Dim pageDataList1 As List(Of c印刷_Cell)
            Dim 行Index As Integer = 0
            ' Once any row exists, each pass consumes at least one row, so the loop ends.
            Do While 行Index < m請求計算情報.表示印刷用_提供票リスト.Count
                pageDataList1 = New List(Of c印刷_Cell)
                print利用提供票_印刷_ヘッダ(m請求計算情報, pageDataList1, False, i請求データ.保険証情報.Is予防, i請求データ.保険証情報.Is事業対象者, is連携, i連携_加入者ID, Nothing)
                print利用提供票_印刷_明細(m請求計算情報, m請求計算情報.表示印刷用_提供票リスト, pageDataList1, 行Index)
                c印刷_利用提供票_別表.s_Print居宅版Free版_情報(pageDataList1, True, False, 1780)

                pAllDataList.Add(pageDataList1)
            Loop
        End If

        ' The shared _p利用票別表印刷のための計算中 flag is True only around the attachment call.
        If PropRes.DlgPrintTeikyoBepyo Then
            c請求_基本._p利用票別表印刷のための計算中 = True
            m印刷_利用提供票_別表.Print利用提供票_別表(FCLib.en.利用票または提供票.提供票, FCLib.en.プランまたは実績.実績, PropRes.DlgPrintSyurui99, False, m請求計算情報, m別表_明細行と合計行リスト,
                                                m印刷処理.PrintDataListOfList, m請求計算情報.Get利用提供票印刷時ソートキー(en.印刷_ソート順.氏名順), m印刷_利用提供票_別表.m処理対象_事業所番号, False, "", New List(Of String),
                                                mGroupKeysBy印刷CellList, "", "", mCashManager.Get自社情報().サービス提供票用名称)
            c請求_基本._p利用票別表印刷のための計算中 = False
        End If

    End Sub

    ''' <summary>
    ''' Prints one slip set per office and service kind found in both attachment lists, limited by
    ''' i事業所番号Array and iサービス種類. For each key it recomputes the A–D figures from only that office's
    ''' rows before laying out its pages.
    ''' </summary>
    Public Sub Print利用提供票_サービス種類毎(ByVal is保険外サービスを印刷しない As Boolean, ByVal i請求データ As c請求_利用者情報,
                          ByVal pAllDataList As List(Of List(Of c印刷_Cell)),
                          ByVal is連携 As Boolean, ByVal i連携_加入者ID As String, ByVal i連携_指定FK_事業所リスト As List(Of String),
                          ByVal i事業所番号Array As String(), ByVal iサービス種類 As String)

        m処理対象_事業所番号 = ""

        Call make利用票データ(is保険外サービスを印刷しない, True, i請求データ)


        '提供票に表示する、『利用分』の区分支給限度額
        '2014/2/24 利用者負担分は、全ての行を集計してしまうとデタラメになるので
        '別表データからの集計となった。そこに合わせて総単位数に利用者負担分対象にならない単位数も含めることにした

        m請求計算情報.表示印刷用_提供票リスト = c印刷_利用提供票_別表.f_sort表示印刷用_提供用リスト_限度対象外行を考慮(i請求データ.表示印刷用_提供票リスト, False)     '国保連データ作成で既に印刷用提供票リストは整形しているが、それと処理手順を合わせる

        ' 予定 and 実績 rows are combined so an office that appears in only one of them still gets its
        ' own slip.
        Dim 別表と提供票両方リスト = New List(Of c請求_基本)
        別表と提供票両方リスト.AddRange(予定_別表_明細行と合計行リスト)
        別表と提供票両方リスト.AddRange(実績_別表_明細行と合計行リスト)

        Dim 提供票と別表リスト_事業所リスト As c印刷_利用提供票_別表.提供票サービス毎印刷キー() = c印刷_利用提供票_別表.Get提供票対象事業所サービス種類情報Array(別表と提供票両方リスト, i事業所番号Array, iサービス種類)

        ' Snapshots are taken before the loop, because each handler call below replaces the 予定_
        ' and 実績_ fields with the current office's selection. Without the copies, the second
        ' office would be filtered from the first office's rows.
        Dim 予定_別表_明細行と合計行リスト_copy As New List(Of c請求_基本)(予定_別表_明細行と合計行リスト.ToArray())
        Dim 実績_別表_明細行と合計行リスト_copy As New List(Of c請求_基本)(実績_別表_明細行と合計行リスト.ToArray())

        ' Each key selects rows whose converted office number matches and whose kind passes
        ' サービス種類Contains. The merged slip rows are tested on their bp(False) entry.
        For Each 事業所 In 提供票と別表リスト_事業所リスト
            Dim 予定_別表_明細行と合計行リスト_selected = 予定_別表_明細行と合計行リスト_copy.Where(Function(bp) bp.事業所番号_保険外変換 = 事業所.事業所番号 AndAlso c印刷_利用提供票_別表.サービス種類Contains(事業所.サービス種類, bp.サービス種類, bp.サービス種類_保険外変換)).ToList()
            Dim 実績_別表_明細行と合計行リスト_selected = 実績_別表_明細行と合計行リスト_copy.Where(Function(bp) bp.事業所番号_保険外変換 = 事業所.事業所番号 AndAlso c印刷_利用提供票_別表.サービス種類Contains(事業所.サービス種類, bp.サービス種類, bp.サービス種類_保険外変換)).ToList()
            Dim 提供票_予定と実績_マージ_selected = m請求計算情報.表示印刷用_提供票リスト.Where(Function(bp) bp(False).事業所番号_保険外変換 = 事業所.事業所番号 AndAlso c印刷_利用提供票_別表.サービス種類Contains(事業所.サービス種類, bp(False).サービス種類, bp(False).サービス種類_保険外変換)).ToList()

            ' Calling the handler directly with the selections recomputes the 予定 figures and then
            ' the 実績 figures for this office alone. m予定または実績モード is still 実績 from make利用票データ, so
            ' the 制限 column is also refilled on both calls.
            m請求計算情報_Notify合計行作成完了(FCLib.en.プランまたは実績.予定, 予定_別表_明細行と合計行リスト_selected, i請求データ.公費リスト, i請求データ.DB単位数管理プラン_リスト, False, Nothing)
            m請求計算情報_Notify合計行作成完了(FCLib.en.プランまたは実績.実績, 実績_別表_明細行と合計行リスト_selected, i請求データ.公費リスト, i請求データ.DB単位数管理実績_リスト, False, Nothing)

            If PropRes.DlgPrintTeikyohyo Then
                Dim pageDataList1 As List(Of c印刷_Cell)
                Dim 行Index As Integer = 0
                ' Same 12-row paging as Print利用提供票, applied to this office's merged rows. The
                ' header receives this office's attachment rows so it can print the destination
                ' office name.
                Do While 行Index < 提供票_予定と実績_マージ_selected.Count
                    pageDataList1 = New List(Of c印刷_Cell)
                    Dim 別表リスト As New List(Of c請求_基本)
                    別表リスト.AddRange(予定_別表_明細行と合計行リスト_selected)
                    別表リスト.AddRange(実績_別表_明細行と合計行リスト_selected)
                    print利用提供票_印刷_ヘッダ(i請求データ, pageDataList1, False, i請求データ.保険証情報.Is予防, i請求データ.保険証情報.Is事業対象者, is連携, i連携_加入者ID, 別表リスト)
                    print利用提供票_印刷_明細(i請求データ, 提供票_予定と実績_マージ_selected, pageDataList1, 行Index)
                    ' Adds the plan and actual unit totals that print利用提供票_印刷_明細 stored on i請求データ
                    ' into the running totals kept on m請求計算情報.
                    m請求計算情報.実績報告送信票印刷用_計画単位数 += i請求データ.実績報告送信票印刷用_計画単位数       ' サービス毎でもこの加算計算はすべきかを考えるのみ面倒
                    m請求計算情報.実績報告送信票印刷用_実績単位数 += i請求データ.実績報告送信票印刷用_実績単位数
                    c印刷_利用提供票_別表.s_Print居宅版Free版_情報(pageDataList1, True, False, 1780)
                    pAllDataList.Add(pageDataList1)
                Loop

            End If

            If PropRes.DlgPrintTeikyoBepyo Then
                c請求_基本._p利用票別表印刷のための計算中 = True
                ' At this point 実績_別表_明細行と合計行リスト holds the selection for the current office, set
                ' by the handler call above.
                m印刷_利用提供票_別表.Print利用提供票_別表(FCLib.en.利用票または提供票.提供票, FCLib.en.プランまたは実績.実績, PropRes.DlgPrintSyurui99, True, i請求データ, 実績_別表_明細行と合計行リスト,
                                                    m印刷処理.PrintDataListOfList, i請求データ.Get利用提供票印刷時ソートキー(en.印刷_ソート順.氏名順), 事業所.事業所番号, False, "", New List(Of String),
                                                    mGroupKeysBy印刷CellList, 事業所.サービス種類, 事業所.事業所番号, "")
                c請求_基本._p利用票別表印刷のための計算中 = False
            End If

        Next

    End Sub

    ''' <summary>
    ''' 括支援センターと委託事業所情報をセット
    ''' </summary>
    ''' <param name="i請求データ"></param>
    ''' <param name="o居宅または包括事業所名"></param>
    ''' <param name="o委託事業所名"></param>
    ''' <param name="oケアプランナー名"></param>
    ''' <remarks></remarks>
    Private Sub set包括支援センターと委託事業所情報(ByVal i請求データ As c請求_利用者情報,
                                              ByRef o居宅または包括事業所名 As String,
                                              ByRef o委託事業所名 As String,
                                              ByRef oケアプランナー名 As String)

        ' All three outputs start empty, so any branch that does not assign one returns "".
        o居宅または包括事業所名 = ""
        o委託事業所名 = ""
        oケアプランナー名 = ""

        With i請求データ
            ' A planner name entered for the report wins. Otherwise the care manager's name is
            ' used, prefixed with the specialist number and a space when PrintOptionSenmon is
            ' False and the number is present. For example, number "N1" and name "K" give "N1 K".
            If (.提供票実績報告用_担当者名 <> "") Then
                oケアプランナー名 = .提供票実績報告用_担当者名
            Else
                oケアプランナー名 = .ケアマネージャ_氏名

                ' The prefix is added only to the care-manager fallback, never to 提供票実績報告用_担当者名.
                If PropIni.PrintOptionSenmon = False Then
                    If .ケアマネージャ_専門員番号 Is Nothing = False AndAlso .ケアマネージャ_専門員番号 <> "" Then
                        oケアプランナー名 = .ケアマネージャ_専門員番号 & " " & oケアプランナー名
                    End If
                End If
            End If

            ' For 予防 or 事業対象者 cards, the main office is the month-end support centre. The plan
            ' office is reported as the delegate only when its number is present and differs from
            ' the centre's number. Otherwise the plan office itself is the main office.
            If .保険証情報.Is予防 OrElse .保険証情報.Is事業対象者 Then
                o居宅または包括事業所名 = .保険証情報.月末の包括支援センター_事業所名

                '包括と委託先が同じなら表示しない
                If "" <> .保険証情報.月末の居宅サービス計画_事業所番号 Then
                    If .保険証情報.月末の包括支援センター_事業所番号 <> .保険証情報.月末の居宅サービス計画_事業所番号 Then
                        o委託事業所名 = .保険証情報.月末の居宅サービス計画_事業所名
                    End If
                End If
            Else

                o居宅または包括事業所名 = .保険証情報.月末の居宅サービス計画_事業所名

            End If
        End With
    End Sub

    ''' <summary>
    ''' Lays out one slip page of 12 service rows starting at io行数, plus the A-D unit totals. io行数
    ''' comes back advanced by the data rows placed on this page.
    ''' </summary>
    ''' <summary>
    ''' The header of one 実績報告 slip page: the provider slip header of c印刷_利用提供票_別表 for the
    ''' actual records, addressed to the office of the attachment rows (when given).
    ''' </summary>
    Private Sub print利用提供票_印刷_ヘッダ(ByVal i請求データ As c請求_利用者情報, ByVal pageDataList As List(Of c印刷_Cell), ByVal is送信票 As Boolean,
                                        ByVal Is予防 As Boolean, ByVal Is事業対象者 As Boolean, ByVal is連携 As Boolean, ByVal i連携_加入者ID As String,
                                        ByVal i別表リスト As List(Of c請求_基本))
        ' The destination stays empty when no attachment rows are passed. Print利用提供票 passes
        ' Nothing, and the per-office path passes that office's rows.
        Dim 宛先 As String = ""
        If i別表リスト IsNot Nothing AndAlso i別表リスト.Count > 0 Then 宛先 = c印刷_利用提供票_別表.Get宛先提供事業所名(i別表リスト)
        c印刷_利用提供票_別表.s_Print利用提供票_ヘッダ(en.プランまたは実績.実績, en.利用票または提供票.サービス提供票, i請求データ, pageDataList,
                                                      Is予防, Is事業対象者, is連携, i連携_加入者ID, 宛先)
    End Sub

    ''' <summary>
    ''' Lays out one slip page. It draws the header band with date and weekday rows, then 12 row
    ''' slots, each with time, name, code, unit, 予定 and 実績 day counts. It ends with the A–D summary,
    ''' the limit diagram and the optional remarks line. Cell positions are found by index in
    ''' pageDataList, so the code relies on each CellCopy with pageDataList appending exactly one
    ''' cell.
    ''' </summary>
    Private Sub print利用提供票_印刷_明細(ByVal i請求データ As c請求_利用者情報,
                                ByRef i予定と実績マージ済み_提供票リスト As List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行),
                                ByVal pageDataList As List(Of c印刷_Cell),
                                ByRef io行数 As Integer)


        Dim m_previousRowCell As c印刷_Cell = Nothing

        Dim wakuColor As Color = Color.FromArgb(64, 64, 64)

        Dim s_sc As String = ""

        Dim Nitei_bg_color As Color

        ' Shading for weekends and holidays: DlgPrintAmikake 0 gives a darker grey, 1 a lighter
        ' grey, and any other value white, which means no shading.
        If PropRes.DlgPrintAmikake = 0 Then
            Nitei_bg_color = Color.FromArgb(212, 212, 212)
        ElseIf PropRes.DlgPrintAmikake = 1 Then
            Nitei_bg_color = Color.FromArgb(232, 232, 232)
        Else
            Nitei_bg_color = Color.White
        End If
        ' Right edge of the slip table, and width of its last column (合計/回数). The widths below are
        ' computed from these two values.
        Dim p_col_id_月負担額 As Integer = 2690
        Dim w_col_id_月負担額 As Integer = 200

        Dim cell As c印刷_Cell
        Dim refCell As c印刷_Cell
        Dim m_table_top As Integer
        Dim i_yoteiTable As Integer
        Dim i_jissekiTable As Integer
        Dim tmp_x As Integer
        Dim dow As Integer

        ' The header band starts at top 516 with height 120. m_table_top keeps the index of its
        ' first cell, so row 1's time cell can later be copied beneath it.
        cell = New c印刷_Cell
        With cell
            .Text1 = "提供時間帯" : .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = 0 : .top = 516 : .width = 210 : .height = 120

            pageDataList.Add(cell)
            m_table_top = pageDataList.Count - 1
        End With

        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "  サービス内容"
            ' The width is set so this cell ends w_col_id_月負担額 short of the table edge: left +
            ' width = 2690 − 200 = 2490.
            .width = p_col_id_月負担額 - .left - w_col_id_月負担額
            tmp_x = .left
        End With

        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = "実績単位数*" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = p_col_id_月負担額 - .left
            m_previousRowCell = cell
        End With

        ' Offset from the name column's left edge to the first day column. The service code cell
        ' below is also positioned from it.
        Dim kara_tate_pos = 430

        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .Text1 = "日付" : .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = tmp_x + kara_tate_pos : .width = 100
            .top += (.height - 80) : .height = 40
            ' The date label sits in the lower part of the header: top moved down by height − 80,
            ' with height 40. Its index lets the weekday row be placed under it, and the 31 day
            ' cells follow it at consecutive indexes.
            i_yoteiTable = pageDataList.Count - 1
        End With

        Dim mWookIchiran_jitsubi As DateTime
        Dim s_day As String

        '日付欄 計画毎日付エリア
        For i = 1 To 31     'i編集欄の数
            ' All 31 columns are always drawn. DateSerial rolls an out-of-range day into the next
            ' month, so validity is judged by IsDate on the "year-month-day" string instead. For
            ' example, in a 30-day month, i = 31 gives an invalid string and a blank column.
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .BackColor = Color.White

                mWookIchiran_jitsubi = DateSerial(fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu),
                                          fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu), i)
                s_day = fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu) & "-" & fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu) & "-" & i
                If (IsDate(s_day)) Then
                    .Text1 = "" & i

                    dow = fc.d日付関係.曜日_Index(mWookIchiran_jitsubi, True)
                    ' 曜日_Index values of 1 or less, or 7, and days on the holiday calendar get the
                    ' shaded background.
                    If dow <= 1 Or dow = 7 OrElse mCashManager.Holiday.IsHoliday(mWookIchiran_jitsubi) Then
                        .BackColor = Nitei_bg_color
                    End If

                    ' Days on the registered holiday list are circled in the date row.
                    If cデータ_登録_祝祭日.IsHoliday(mWookIchiran_jitsubi) Then
                        .WithCircle = 17 ' circle
                    End If
                Else
                    '使用しない日付のカラム（2月30日等）
                    .Text1 = ""
                End If

                .width = 52
            End With
        Next

        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .BackColor = Color.White
            .Text1 = "合計" : .FontName = "ＭＳ ゴシック" : .Fontsize = 8 : .FontBold = False
            .width = p_col_id_月負担額 - .left - w_col_id_月負担額
        End With

        '計画実績記号部分
        refCell = pageDataList(i_yoteiTable)
        ' Weekday row under the date row. Its index i_jissekiTable is the anchor for row 1's 予定
        ' label, and the day cells follow it at consecutive indexes.
        cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
        With cell
            .Text1 = "曜日"
            i_jissekiTable = pageDataList.Count - 1
        End With

        '日付欄 実績毎日付エリア
        For i = 1 To 31     'i編集欄の数
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
            With cell
                .BackColor = Color.White

                mWookIchiran_jitsubi = DateSerial(fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu),
                                          fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu), i)
                s_day = fc.d日付関係.西暦Y_Int(PropRes.DlgPrintTaisyoNengetu) & "-" & fc.d日付関係.西暦M_Int(PropRes.DlgPrintTaisyoNengetu) & "-" & i
                If (IsDate(s_day)) Then
                    ' Shows the first character of the weekday text. An index of 1 or less is
                    ' circled and printed red, 7 is printed blue, and all others black.
                    .Text1 = Mid(fc.d日付関係.曜日_String(mWookIchiran_jitsubi), 1, 1)

                    dow = fc.d日付関係.曜日_Index(mWookIchiran_jitsubi, True)
                    If dow <= 1 Or dow = 7 OrElse mCashManager.Holiday.IsHoliday(mWookIchiran_jitsubi) Then
                        .BackColor = Nitei_bg_color
                    End If

                    If dow = 1 Then .WithCircle = 17 ' circle

                    If dow <= 1 Then
                        .FontColor = Color.Red
                    ElseIf dow = 7 Then
                        .FontColor = Color.Blue
                    Else
                        .FontColor = Color.Black
                    End If

                Else
                    '使用しない日付のカラム（2月30日等）
                    .Text1 = ""
                End If

                .width = 52
            End With
        Next
        cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.右, 1)
        With cell
            .FontColor = Color.Black
            .BackColor = Color.White
            .Text1 = "回数" : .width = p_col_id_月負担額 - .left - w_col_id_月負担額

        End With

        ' Bold outer frame around the header band, full table width.
        cell = New c印刷_Cell
        pageDataList.Add(cell)          '外枠
        With cell
            refCell = pageDataList(m_table_top)  '上の項目のcellを取得
            .left = refCell.left : .height = refCell.height : .top = refCell.top
            .width = p_col_id_月負担額
            .FrameBold = 4
        End With

        ' Anchors for the next row: the time cell to copy below, and the label cell beneath which
        ' the next 予定 label goes. Each row updates both.
        Dim sabun_mae_i_yoteiTable As Integer = m_table_top
        Dim sabun_mae_i_jissekiTable As Integer = i_jissekiTable

        ' Once a row switches sabun_poss on, the day-count cells append the count from slot 8 in
        ' brackets.
        Dim sabun_poss As Boolean = False
        Dim tmp_s_row As c請求_基本 = Nothing
        Dim is行データなし As Boolean = True

        Dim idx As Integer
        Dim kaisu As Integer
        Dim rowHeight As Integer
        Dim iDay As Integer
        Dim c_yoteiTable As Integer

        '明細行
        For i = 1 To 12
            ' When the list runs out before 12 rows, the remaining slots are still drawn with
            ' empty text, so every page has the same grid.
            is行データなし = io行数 >= i予定と実績マージ済み_提供票リスト.Count
            Dim rowFontColor As Color = Color.Black
            Dim is月単位 As Boolean = False

            '提供時間帯
            m_table_top = sabun_mae_i_yoteiTable
            ' Row layout: the time cell goes under the previous row's time cell, or under the
            ' header for row 1.
            refCell = pageDataList(m_table_top)
            cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = True
                rowHeight = 76
                .height = rowHeight
                .Text1 = "" : .Text2 = "" : .Text3 = ""
                idx = io行数
                If Not is行データなし Then
                    ' The 実績 row is shown when it exists and has an office. Otherwise the row
                    ' falls back to the 予定 row, for services that were planned but not delivered.
                    tmp_s_row = i予定と実績マージ済み_提供票リスト(idx).実績_提供票
                    If tmp_s_row Is Nothing OrElse "" = tmp_s_row.FK_事業所 Then
                        tmp_s_row = i予定と実績マージ済み_提供票リスト(idx).予定_提供票
                    End If
                    ' Rows outside the limit standard are drawn in the dark grey frame colour
                    ' instead of black.
                    If tmp_s_row.Is限度基準対象外_データ Then rowFontColor = wakuColor
                    .FontColor = rowFontColor
                    s_sc = Mid(tmp_s_row.サービス種類, 1, 2)

                    If tmp_s_row.Is明細行 AndAlso Not tmp_s_row.Is市町村独自加算行 AndAlso Not tmp_s_row.Is訪問看護特別指示減算 AndAlso
                       Not tmp_s_row.Is医療訪問看護減算日割 AndAlso Not tmp_s_row.Is期間あり_スケジュール AndAlso
                       Not tmp_s_row.Is地域密着型_7X_減算独立行 AndAlso Not tmp_s_row.Is地域密着型_7X_初期加算行 AndAlso
                       Not tmp_s_row.Isリハビリマネジメント加算_単独 Then
                        ' Times are shown only for detail rows that are not one of the listed
                        ' add-on, deduction, period or independent-row kinds. 通院乗降 rows show the
                        ' start time only.
                        .Text1 = fc.d日付関係.時間HM(tmp_s_row.サービス開始_日時, False)
                        If tmp_s_row.Is通院乗降 Then
                        Else
                            ' For the listed service-kind prefixes, a 00:00–23:59 span is treated
                            ' as all day, and the time is blanked. With the matching edition flags
                            ' and the display option on, "(宿泊)" or "(看取り)" is shown instead.
                            If ("99" = s_sc OrElse "73" = s_sc OrElse "75" = s_sc OrElse "77" = s_sc OrElse "68" = s_sc OrElse "69" = s_sc OrElse "79" = s_sc) AndAlso
                               DateJp.CDate("00:00") = DateJp.CDate(fc.d日付関係.時間HM(tmp_s_row.サービス開始_日時, False)) AndAlso
                               DateJp.CDate("23:59") = DateJp.CDate(fc.d日付関係.時間HM(tmp_s_row.サービス終了_日時, False)) Then
                                .Text1 = ""
                                If fc_.Is複合型サービス版_認証済み AndAlso tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 AndAlso PropRes.Is小多機能サービス種別表示 Then
                                    .Text1 = "　(宿泊)"
                                ElseIf fc.Is小規模多機能版_認証済み AndAlso tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 AndAlso PropRes.Is小多機能サービス種別表示 Then
                                    .Text1 = "　(宿泊)"
                                ElseIf fc.Is小規模多機能版_認証済み AndAlso tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_看取り AndAlso PropRes.Is小多機能サービス種別表示 Then
                                    .Text1 = "　(看取り)"
                                End If
                            Else
                                ' With the display option and edition flag on, the line reads
                                ' "start～end" with the service type on the second line. Without
                                ' them, the start time and "～" are on the first line and the end
                                ' time on the second.
                                If fc_.Is複合型サービス版_認証済み AndAlso PropRes.Is小多機能サービス種別表示 Then
                                    .Text1 = .Text1 & "～" & fc.d日付関係.時間HM(tmp_s_row.サービス終了_日時, False)
                                    If tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                        .Text2 = "　(通い)"
                                    ElseIf tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                        .Text2 = "　(訪問介護)"
                                    ElseIf tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                                        .Text2 = "　(訪問看護)"
                                    End If
                                ElseIf fc.Is小規模多機能版_認証済み AndAlso PropRes.Is小多機能サービス種別表示 Then
                                    .Text1 = .Text1 & "～" & fc.d日付関係.時間HM(tmp_s_row.サービス終了_日時, False)
                                    If tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                        .Text2 = "　(通い)"
                                    ElseIf tmp_s_row.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                        .Text2 = "　(訪問)"
                                    End If
                                Else
                                    .Text1 = .Text1 & " ～"
                                    .Text2 = "   " & fc.d日付関係.時間HM(tmp_s_row.サービス終了_日時, False)
                                End If
                            End If
                        End If
                    End If

                    ' Rows for 処遇改善, area add-ons, 同一建物 deductions, 共生型, terminal care, and any
                    ' name containing 減算 never show a time.
                    If tmp_s_row.Is介護職員処遇改善加算行 OrElse tmp_s_row.Is介護職員等特定処遇改善加算行 OrElse tmp_s_row.Is特地加算行や中山間地域行 OrElse
                       tmp_s_row.Is同一建物減算1or2行 OrElse tmp_s_row.Is共生型行 Then
                        .Text1 = ""
                        .Text2 = ""
                    End If
                    If tmp_s_row.Is訪問看護_ターミナルケア本体行 Then
                        .Text1 = ""
                        .Text2 = ""
                    End If
                    If 0 < InStr(tmp_s_row.サービス名称, "減算") Then
                        .Text1 = ""
                        .Text2 = ""
                    End If

                    Dim is回数タイプ As Boolean = tmp_s_row.Is回数タイプ
                    ' Under the 月一 actual-count option, sabun_poss is set for the listed kinds.
                    ' A1, A2, A5 and A6 qualify only when not 回数タイプ. 71 qualifies only when its
                    ' code starts with "2", or the row is a municipal add-on or a
                    ' special-instruction deduction.
                    If ("61" = s_sc Or "65" = s_sc Or "66" = s_sc Or "73" = s_sc Or "75" = s_sc Or "75" = s_sc Or
                        "A1" = s_sc And Not is回数タイプ Or "A2" = s_sc And Not is回数タイプ Or
                        "A5" = s_sc And Not is回数タイプ Or "A6" = s_sc And Not is回数タイプ) Or
                       "71" = s_sc And (Mid(tmp_s_row.サービスコード, 1, 1) = "2" OrElse tmp_s_row.Is市町村独自加算行 OrElse tmp_s_row.Is訪問看護特別指示減算) Then
                        If PropIni.Print月一サービス_実回数印刷 Then sabun_poss = True
                    ElseIf c請求_基本.is総合事業_独自定率サービス(s_sc) OrElse c請求_基本.is総合事業_独自定額サービス(s_sc) Then
                        ' For independent 総合事業 services, the registered code decides. 算定単位 3, or 2
                        ' on a 日割 row, sets sabun_poss. A code that cannot be found leaves it
                        ' unchanged.
                        Dim sogoCode As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(tmp_s_row._対象_総合事業_保険者番号, tmp_s_row._対象_総合事業_適用開始年月, tmp_s_row.サービス種類, tmp_s_row.サービスコード)
                        If sogoCode IsNot Nothing Then
                            If fc.ToInt(sogoCode.算定単位, False) = 3 OrElse fc.ToInt(sogoCode.算定単位, False) = 2 AndAlso tmp_s_row.Is日割タイプ Then
                                If PropIni.Print月一サービス_実回数印刷 Then sabun_poss = True
                            End If
                        End If
                    End If

                    ' Monthly rows hide their per-day counts: all 福祉用具 monthly rows, and any
                    ' monthly row that is not a 中山間地域 user add-on. The s_set helpers mark adjusted
                    ' add-on rows as monthly.
                    If tmp_s_row.算定単位 = en.スケジュール_算定単位.一月につき Then
                        If tmp_s_row.Is福祉用具 Then
                            is月単位 = True
                        ElseIf Not tmp_s_row.Is中山間地域_利用者加算行 Then
                            is月単位 = True
                        End If
                    End If
                End If
                ' This row's time cell becomes the anchor for the next row's time cell and for the
                ' row frame below.
                sabun_mae_i_yoteiTable = pageDataList.Count - 1
            End With

            'サービス内容
            refCell = pageDataList(m_table_top + 1)
            ' The name cell is copied under the header's second cell, which is m_table_top + 1.
            ' Its own text stays empty, and two borderless half-height overlay cells carry the two
            ' name lines.
            cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .FontName = "ＭＳ Ｐゴシック" : .Fontsize = 10 : .FontBold = True
                .height = rowHeight
                .Text1 = "" : .Text2 = " " : .Text3 = ""
                If Not is行データなし Then
                    Dim sn1 As String = ""
                    Dim sn2 As String = ""
                    Dim s_service_name As String = tmp_s_row.サービス名称
                    sn1 = tmp_s_row.サービス名称
                    Dim is福祉用具 As Boolean = tmp_s_row.Is福祉用具
                    ' Names over 8 characters are split. 福祉用具 names split at 8 characters. Others
                    ' split by half-width length: over 48 uses size 6 with 38 then 32 units; over
                    ' 38 uses size 8 with 28 then 20; otherwise 11 characters then the rest. For
                    ' example, a 44-unit name prints at size 8.
                    If Len(tmp_s_row.サービス名称) > 8 Then
                        If is福祉用具 Then
                            sn1 = Mid(tmp_s_row.サービス名称, 1, 8)
                            sn2 = Mid(tmp_s_row.サービス名称, 9)
                        Else
                            Dim s_name_trim As String = Trim(tmp_s_row.サービス名称)
                            If fc.s文字関係.ByteLengthFromString(s_name_trim) > 48 Then
                                .Fontsize = 6
                                sn1 = fc.s文字関係.Mid_半角文字数指定(s_name_trim, 38, False)
                                sn2 = fc.s文字関係.Mid_半角文字数指定(Mid(s_name_trim, sn1.Length + 1), 32, False)
                            ElseIf fc.s文字関係.ByteLengthFromString(s_name_trim) > 38 Then
                                .Fontsize = 8
                                sn1 = fc.s文字関係.Mid_半角文字数指定(s_name_trim, 28, False)
                                sn2 = fc.s文字関係.Mid_半角文字数指定(Mid(s_name_trim, sn1.Length + 1), 20, False)
                            Else
                                sn1 = Mid(s_name_trim, 1, 11)
                                sn2 = Mid(s_name_trim, 12)
                            End If
                        End If
                    End If
                    Dim nameFontSize As Integer = .Fontsize
                    ' When the ini option, the dialog option and a non-empty product name all
                    ' apply to a 福祉用具 row, the first line shows the full service name. The second
                    ' line shows the product name cut to 22 half-width units, at size 7.
                    If PropIni.PrintOption利用提供票_福祉用具で商品名を印刷 Then
                        Dim s商品名 As String = tmp_s_row.福祉用具用_商品名
                        If is福祉用具 Then
                            If PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷 Then
                                If "" <> s商品名 Then
                                    nameFontSize = 7
                                    sn2 = fc.s文字関係.Mid_半角文字数指定(s商品名, 22, True)
                                    sn1 = s_service_name
                                End If
                            End If
                        End If
                    End If
                    ' Each overlay line is (height − 4) / 2 high: with row height 76 that is 36.
                    ' The first starts 4 below the row top, and the second sits below it, 2 lower.
                    Dim nameCell As c印刷_Cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
                    With nameCell
                        .FontColor = rowFontColor
                        .FontSet(nameFontSize, "ＭＳ ゴシック", False, False)
                        .height = CInt((.height - 4) / 2)
                        .NoFrame = True
                        .top += 4
                        .Text1 = sn1
                    End With
                    nameCell = nameCell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
                    nameCell.top += 2
                    nameCell.Text1 = sn2
                End If
            End With

            'サービスコード
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            ' The code is drawn as zero-width, right-aligned text in the lower half of the name
            ' cell, ending near the day columns. It shifts right by 6 when product names are shown
            ' for 福祉用具, otherwise by 14.
            With cell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
                .FontName = "ＭＳ Ｐゴシック" : .Fontsize = 9 : .FontBold = True
                .NoFrame = True
                .height = rowHeight
                .top = CInt(.top + .height / 2)
                .left = .left + kara_tate_pos - 20
                .width = 0
                .Text1 = "" : .Text2 = " " : .Text3 = ""
                If Not is行データなし Then
                    .FontColor = rowFontColor
                    ' Kind 99 prints "(外-code)". Others print the first two kind characters
                    ' followed by the service code.
                    If s_sc = "99" Then
                        .Text1 = "(外-" & tmp_s_row.サービスコード & ") "
                    Else
                        If tmp_s_row.Is福祉用具 AndAlso PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷 Then
                            .left += 6
                        Else
                            .left += 14
                        End If
                        .Text1 = "(" & Mid(tmp_s_row.サービス種類, 1, 2) & tmp_s_row.サービスコード & ") "
                    End If
                End If
            End With

            ' Unit cells: a framed cell under the previous row's unit cell, then two borderless
            ' half-height cells inside it. The upper one holds "(@unit*count)" and the lower one
            ' the row total.
            Dim yotei単位数 As Integer = 0
            Dim jisseki単位数 As Integer = 0

            '実績単位数
            cell = cell.CellCopy(m_previousRowCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .NoFrame = False
                .height = rowHeight
                m_previousRowCell = cell
            End With

            cell = cell.CellCopy(m_previousRowCell, pageDataList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With cell
                .NoFrame = True
                .FontBold = False
                .height = CInt(rowHeight / 2)
                .width = p_col_id_月負担額 - .left
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
                If Not is行データなし Then
                    .FontColor = rowFontColor
                    ' The unit price is the service units, replaced by the discounted units when
                    ' those are non-zero. For 処遇改善 and area add-on rows it is slot 0 of
                    ' 公費含むサービス単位数_金額, which the s_set helpers filled from the attachment.
                    yotei単位数 = i予定と実績マージ済み_提供票リスト(idx).予定_提供票.サービス単位数
                    If 0 <> i予定と実績マージ済み_提供票リスト(idx).予定_提供票.割引後単位数 Then
                        yotei単位数 = i予定と実績マージ済み_提供票リスト(idx).予定_提供票.割引後単位数
                    End If
                    If tmp_s_row.Is介護職員処遇改善加算行 OrElse tmp_s_row.Is介護職員等特定処遇改善加算行 OrElse tmp_s_row.Is特地加算行や中山間地域行 Then
                        yotei単位数 = i予定と実績マージ済み_提供票リスト(idx).予定_提供票.公費含むサービス単位数_金額(0)
                    End If
                    jisseki単位数 = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.サービス単位数
                    If 0 <> i予定と実績マージ済み_提供票リスト(idx).実績_提供票.割引後単位数 Then
                        jisseki単位数 = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.割引後単位数
                    End If
                    If tmp_s_row.Is介護職員処遇改善加算行 OrElse tmp_s_row.Is介護職員等特定処遇改善加算行 OrElse tmp_s_row.Is特地加算行や中山間地域行 Then
                        jisseki単位数 = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含むサービス単位数_金額(0)
                    End If
                    ' The count comes from slot 0 of the 実績 row. 福祉用具 is shown as 1 time. Zero
                    ' counts leave the cell blank.
                    kaisu = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(0)
                    If kaisu > 0 Then
                        If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.Is福祉用具 Then kaisu = 1
                        .Text1 = "(@" & jisseki単位数 & "*" & kaisu & ") "
                    End If
                End If
            End With

            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
                .Fontsize = 11
                .FontBold = True
                If Not is行データなし Then
                    .FontColor = rowFontColor
                    kaisu = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(0)
                    If kaisu > 0 Then
                        If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.Is福祉用具 Then kaisu = 1
                        ' Total is price × count. For example, 250 units × 4 prints "1,000 ", and
                        ' "<1,000> " when the 実績 row is outside the limit standard.
                        .Text1 = Format(jisseki単位数 * kaisu, "##,##0")
                        If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.Is限度基準対象外_データ Then
                            .Text1 = "<" & .Text1 & ">"
                        End If
                        .Text1 &= " "
                    End If
                    ' Kind 99 is excluded from the running totals. 福祉用具 adds its unit price once
                    ' when its count is positive, and other rows add price × count.
                    If "99" <> s_sc Then
                        If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.Is福祉用具 Then
                            If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(0) > 0 Then
                                mGokeiJissekiTanniSu += jisseki単位数
                            End If
                        Else
                            mGokeiJissekiTanniSu += jisseki単位数 * i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(0)
                        End If
                        If i予定と実績マージ済み_提供票リスト(idx).予定_提供票.Is福祉用具 Then
                            If i予定と実績マージ済み_提供票リスト(idx).予定_提供票.公費含む回数(0) > 0 Then
                                mGokeiYoteiTanniSu += yotei単位数
                            End If
                        Else
                            mGokeiYoteiTanniSu += yotei単位数 * i予定と実績マージ済み_提供票リスト(idx).予定_提供票.公費含む回数(0)
                        End If
                    End If
                End If
            End With

            '予定
            i_jissekiTable = sabun_mae_i_jissekiTable
            ' The 予定 label goes under the previous row's 実績 label, or under the weekday label for
            ' row 1. The 31 day cells below use the consecutive indexes after it.
            refCell = pageDataList(i_jissekiTable)
            cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontColor = Color.Black
                .FontName = "ＭＳ ゴシック"
                .height = CInt(rowHeight / 2)
                .Text1 = "予定"
                c_yoteiTable = pageDataList.Count - 1
            End With

            ' Weekend and holiday cells are shaded. Each day shows the 予定 count from
            ' 日付リスト.サービス日(8, day) when it is positive. Monthly rows leave all days blank.
            For iDay = 1 To 31
                refCell = pageDataList(i_jissekiTable + iDay)
                cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .BackColor = Nitei_bg_color
                    s_day = fc.d日付関係.和暦YMD(DateSerial(fc.d日付関係.西暦Y_Int(i請求データ.請求年月_月初), fc.d日付関係.西暦M_Int(i請求データ.請求年月_月初), iDay), False)
                    If IsDate(s_day) Then
                        dow = fc.d日付関係.曜日_Index(DateJp.CDate(s_day), True)
                        If dow <= 1 Or dow = 7 OrElse mCashManager.Holiday.IsHoliday(DateJp.CDate(s_day)) Then
                            .BackColor = Nitei_bg_color
                        End If
                    End If
                    .FontColor = Color.Black
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .FontBold = True
                    .height = CInt(rowHeight / 2)
                    .Text1 = "" : .Text2 = "" : .Text3 = ""
                    If Not is行データなし AndAlso Not is月単位 Then
                        .FontColor = rowFontColor
                        kaisu = i予定と実績マージ済み_提供票リスト(idx).予定_提供票.日付リスト.サービス日(8, iDay)
                        If kaisu > 0 Then .Text1 = CStr(kaisu)
                    End If
                End With
            Next

            ' A VB For loop exits with its counter one past the end, so iDay is 32 here. The
            ' reference is therefore the cell after the 31st day, which is the 回数 column above.
            refCell = pageDataList(i_jissekiTable + iDay)
            cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .NoFrame = False
                .BackColor = Color.White
                .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .FontBold = True
                .height = CInt(rowHeight / 2)
                .AdjTextTop = 4
                .Text1 = "" : .Text2 = "" : .Text3 = ""
                If Not is行データなし Then
                    .FontColor = rowFontColor
                    ' 中山間地域 user add-ons take their count from day slot 0. Other rows use slot 0
                    ' of 公費含む回数. 福祉用具 shows 1 when slot 8 is positive, and 0 prints as a blank.
                    If i予定と実績マージ済み_提供票リスト(idx).予定_提供票.Is中山間地域_利用者加算行 Then
                        kaisu = i予定と実績マージ済み_提供票リスト(idx).予定_提供票.日付リスト.サービス日(8, 0)
                    Else
                        kaisu = i予定と実績マージ済み_提供票リスト(idx).予定_提供票.公費含む回数(0)
                    End If
                    If i予定と実績マージ済み_提供票リスト(idx).予定_提供票.Is福祉用具 Then
                        If 0 < i予定と実績マージ済み_提供票リスト(idx).予定_提供票.公費含む回数(8) Then kaisu = 1
                    End If
                    ' A single space rather than "" is used for zero.
                    If 0 = kaisu Then
                        .Text1 = " "
                    Else
                        .Text1 = CStr(kaisu)
                    End If
                    If sabun_poss Then
                        .Text1 = .Text1 & "(" & i予定と実績マージ済み_提供票リスト(idx).予定_提供票.公費含む回数(8) & ")"
                    End If
                End If
            End With

            '実績
            refCell = pageDataList(c_yoteiTable)
            ' The 実績 label goes under the 予定 label just made, and then becomes the anchor for the
            ' next row's 予定 label.
            cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .FontColor = Color.Black
                .height = CInt(rowHeight / 2)
                .Text1 = "実績"
                sabun_mae_i_jissekiTable = pageDataList.Count - 1
            End With

            For iDay = 1 To 31
                refCell = pageDataList(c_yoteiTable + iDay)
                cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
                With cell
                    .BackColor = Color.White
                    s_day = fc.d日付関係.和暦YMD(DateSerial(fc.d日付関係.西暦Y_Int(i請求データ.請求年月_月初), fc.d日付関係.西暦M_Int(i請求データ.請求年月_月初), iDay), False)
                    If IsDate(s_day) Then
                        dow = fc.d日付関係.曜日_Index(DateJp.CDate(s_day), True)
                        If dow <= 1 Or dow = 7 OrElse mCashManager.Holiday.IsHoliday(DateJp.CDate(s_day)) Then
                            .BackColor = Nitei_bg_color
                        End If
                    End If
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .FontBold = True
                    .height = CInt(rowHeight / 2)
                    .Text1 = "" : .Text2 = "" : .Text3 = ""
                    If Not is行データなし AndAlso Not is月単位 Then
                        .FontColor = rowFontColor
                        kaisu = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.日付リスト.サービス日(8, iDay)
                        If kaisu > 0 Then .Text1 = CStr(kaisu)
                    End If
                End With
            Next

            ' iDay is again 32, so this is the 予定 row's 回数 cell, and the 実績 回数 cell goes under it.
            refCell = pageDataList(c_yoteiTable + iDay)
            cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)
            With cell
                .BackColor = Color.White
                .FontName = "ＭＳ ゴシック" : .Fontsize = 11 : .FontBold = True
                .height = CInt(rowHeight / 2)
                .AdjTextTop = 4
                .Text1 = "" : .Text2 = "" : .Text3 = ""
                If Not is行データなし Then
                    .FontColor = rowFontColor
                    If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.Is中山間地域_利用者加算行 Then
                        kaisu = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.日付リスト.サービス日(8, 0)
                    Else
                        kaisu = i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(0)
                    End If
                    If i予定と実績マージ済み_提供票リスト(idx).実績_提供票.Is福祉用具 Then
                        If 0 < i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(8) Then kaisu = 1
                    End If
                    If 0 = kaisu Then
                        .Text1 = " "
                    Else
                        .Text1 = CStr(kaisu)
                    End If
                    If sabun_poss Then
                        .Text1 = .Text1 & "(" & i予定と実績マージ済み_提供票リスト(idx).実績_提供票.公費含む回数(8) & ")"
                    End If
                End If
            End With

            '行の外枠
            refCell = pageDataList(sabun_mae_i_yoteiTable)
            ' Bold frame around the whole row slot, from the row's time cell across the full table
            ' width.
            cell = New c印刷_Cell
            pageDataList.Add(cell)
            With cell
                .FrameBold = 4
                .left = refCell.left : .height = refCell.height : .top = refCell.top
                .width = p_col_id_月負担額
            End With

            ' Only rows with data advance io行数, so blank filler slots never consume rows.
            If Not is行データなし Then io行数 += 1
        Next

        ' The summary block is copied below the last row's time cell and then repositioned.
        refCell = pageDataList(sabun_mae_i_yoteiTable)
        cell = cell.CellCopy(refCell, pageDataList, FCLib.en.印刷セル_コピー方向.下, 1)

        ' The A–D figures print only on the page that used up the last row. Earlier pages show
        ' "*****". For example, with 30 rows, pages ending at rows 12 and 24 show stars, and the
        ' page ending at 30 shows numbers.
        Dim fg_print As Boolean = io行数 >= i予定と実績マージ済み_提供票リスト.Count
        Dim fee As Integer = 250

        Dim cell_j2_4, cell_j2_5, cell_j2_6 As c印刷_Cell

        With cell
            .FontSet(11, "ＭＳ ゴシック", True, False)
            .FontColor = Color.Black
            .FrameBold = 4

            ' Labels are 500 wide, starting at 2690 − 500 − 750 = 1440. The three 250-wide columns
            ' (予定, 制限, 実績) then end exactly at the table edge.
            .top += 30 : .width = fee * 2 : .left = p_col_id_月負担額 - .width - fee * 3
            .height = 48
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell_j2_4 = cell

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        cell.Text1 = "Ａ. 区分支給限度内" : cell.BackColor = Nitei_bg_color
        cell_j2_5 = cell
        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        With cell
            .height = 44
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .FontColor = wakuColor
            .BackColor = Color.White
            .Text1 = "Ｂ. 区分支給限度外"
        End With
        cell_j2_6 = cell

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        cell.Text1 = "Ｃ. 超過分"

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        cell.Text1 = "Ｄ. 合計（総利用単位数）"

        '予定単位数
        cell = cell_j2_4.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        cell_j2_4 = cell
        With cell
            .Text1 = " 予定単位数"
            .width = 250
        End With

        cell = cell_j2_5.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        With cell
            .width = cell_j2_4.width : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
            ' A, B and C for 予定 come from the handler's 予定 pass.
            If fg_print Then
                .Text1 = Format(m印刷用_予定_区分支給限度内, "#,##0") & " "
            Else
                .Text1 = "***** "
            End If
        End With
        cell_j2_5 = cell

        cell = cell_j2_6.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        With cell
            .width = cell_j2_4.width : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
            If fg_print Then
                .Text1 = Format(m印刷用_予定_区分支給限度外, "#,##0") & " "
            Else
                .Text1 = "***** "
            End If
        End With
        cell_j2_6 = cell

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        ' In the 予定 column, the C slot gets an AttrLine cell over the same area with its height
        ' negated, and its text is left empty.
        Dim cellRieki_予定 = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
        With cellRieki_予定
            .AttrLine = True
            .height = -.height
        End With
        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        If fg_print Then
            cell.Text1 = Format(m印刷用_予定_区分支給限度内 + m印刷用_予定_区分支給限度外 + m印刷用_予定_超過分, "#,##0") & " "
            ' D = A + B + C is also stored on i請求データ as the plan total read by the callers. It is
            ' only stored on the final page.
            i請求データ.実績報告送信票印刷用_計画単位数 = m印刷用_予定_区分支給限度内 + m印刷用_予定_区分支給限度外 + m印刷用_予定_超過分
        Else
            cell.Text1 = "***** "
        End If

        '制限単位数
        cell = cell_j2_4.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        With cell
            .Text1 = " 制限単位数"
        End With
        cell_j2_4 = cell

        cell = cell_j2_5.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
            If fg_print Then
                .Text1 = Format(m印刷用_制限_区分支給限度内, "#,##0") & " "
            Else
                .Text1 = Format(m印刷用_予定_区分支給限度内, "*****") & " "
            End If
        End With
        cell_j2_5 = cell

        cell = cell_j2_6.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        If fg_print Then
            cell.Text1 = Format(m印刷用_制限_区分支給限度外, "#,##0") & " "
        Else
            cell.Text1 = "***** "
        End If
        cell_j2_6 = cell

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        If fg_print Then
            cell.Text1 = Format(m印刷用_制限_超過分, "#,##0") & " "
        Else
            cell.Text1 = "***** "
        End If

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)
        If fg_print Then
            cell.Text1 = Format(m印刷用_制限_区分支給限度内 + m印刷用_制限_区分支給限度外 + m印刷用_制限_超過分, "#,##0") & " "
        Else
            cell.Text1 = "***** "
        End If
        '実績単位数
        cell = cell_j2_4.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        With cell
            .Text1 = " 実績単位数"
            Dim cell_tikyu As c印刷_Cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
            With cell_tikyu
                .FontSet(6, "ＭＳ ゴシック", False, False) : .top -= 40
                .NoFrame = True : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下寄せ
                .Text1 = "* < >は支給限度対象外単位数"
            End With
        End With


        cell = cell_j2_5.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        With cell
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
            If fg_print Then
                .Text1 = Format(m印刷用_実績_区分支給限度内, "#,##0") & " "
            Else
                .Text1 = "***** "
            End If
        End With

        cell = cell_j2_6.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
        If fg_print Then
            cell.Text1 = Format(m印刷用_実績_区分支給限度外, "#,##0") & " "
        Else
            cell.Text1 = "***** "
        End If

        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)

        '実績の計画単位数は記入しないのでこのセル名は無くてもいいかも しれない
        Dim cellRieki_実績 = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
        With cellRieki_実績
            .AttrLine = True
            .height = -.height
        End With


        cell = cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.下)

        ' The 実績 D = A + B + C is stored on i請求データ as the actual total, again only on the final
        ' page.
        If fg_print Then
            cell.Text1 = Format(m印刷用_実績_区分支給限度内 + m印刷用_実績_区分支給限度外 + m印刷用_実績_超過分, "#,##0") & " "
            i請求データ.実績報告送信票印刷用_実績単位数 = (m印刷用_実績_区分支給限度内 + m印刷用_実績_区分支給限度外 + m印刷用_実績_超過分)

        Else
            cell.Text1 = "***** "
        End If

        If fg_print Then
            ' The limit diagram is drawn only on the final page. It is a row of three boxes
            ' labelled A, B and C at top 1600, with a bracket line over A+B labelled 給付単位数 and one
            ' under A+B+C labelled 総利用単位数.
            Dim 限度額管理対象単位数_top = 1600
            Dim 限度額管理対象単位数_height = 80

            Dim 限度額管理対象単位数_Cell As New c印刷_Cell(pageDataList)
            With 限度額管理対象単位数_Cell
                .top = 限度額管理対象単位数_top : .left = 250
                .width = 500
                .height = 限度額管理対象単位数_height
                .FontSet(9, "ＭＳ ゴシック", False, False)
                .BackColor = Nitei_bg_color
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = "限度額管理対象単位数（Ａ）"
                .FrameBold = 4
            End With
            Dim 限度対象外単位数_Cell = 限度額管理対象単位数_Cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
            With 限度対象外単位数_Cell
                .width = 250
                .BackColor = Color.White
                .Text1 = "限度対象外"
                .Text2 = "単位数（Ｂ）"
            End With

            Dim 超過分単位数_Cell = 限度対象外単位数_Cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.右)
            With 超過分単位数_Cell
                .width = 320
                .Text1 = "超過分単位数（Ｃ）"
            End With

            Dim line_V = 20
            Dim 限度額管理対象単位数_limitBorder_Cell As New c印刷_Cell(pageDataList)
            With 限度額管理対象単位数_limitBorder_Cell
                .AttrLine = True
                .left = 限度額管理対象単位数_Cell.left
                .top = 限度額管理対象単位数_Cell.top - line_V
                .width = 限度額管理対象単位数_Cell.width + 限度対象外単位数_Cell.width
            End With
            Dim 限度額管理対象単位数_vBorder_Cell As New c印刷_Cell(pageDataList)
            With 限度額管理対象単位数_vBorder_Cell
                .AttrLine = True
                .left = 限度額管理対象単位数_limitBorder_Cell.left
                .top = 限度額管理対象単位数_limitBorder_Cell.top - line_V
                .height = line_V * 2
            End With
            限度額管理対象単位数_vBorder_Cell = 限度額管理対象単位数_vBorder_Cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
            With 限度額管理対象単位数_vBorder_Cell
                .left = 超過分単位数_Cell.left
            End With

            Dim 給付単位数 As New c印刷_Cell(pageDataList)
            With 給付単位数
                ' Worked numbers: the bracket spans 500 + 250 = 750, so the label is 750/3 + 50 =
                ' 300 wide. It is centred at left 250 + 375 − 150 = 475, with top 1580 − 18 =
                ' 1562, which is on the line.
                .width = CInt(限度額管理対象単位数_limitBorder_Cell.width / 3) + 50
                .left = 限度額管理対象単位数_limitBorder_Cell.left + CInt(限度額管理対象単位数_limitBorder_Cell.width / 2) - CInt(.width / 2)
                .height = 36 : .top = 限度額管理対象単位数_limitBorder_Cell.top - CInt(.height / 2)
                .BackColor = Color.FromArgb(254, 254, 254)
                .NoFrame = True
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = "給付単位数（Ａ＋Ｂ）"
            End With


            ' The lower bracket spans all three boxes, 20 below them. Its label is centred on it,
            ' and short vertical ticks are added at both ends.
            Dim 合計単位数_KyoutiCell As New c印刷_Cell(pageDataList)
            With 合計単位数_KyoutiCell
                .AttrLine = True
                .left = 限度額管理対象単位数_Cell.left
                .width = 限度額管理対象単位数_Cell.width + 限度対象外単位数_Cell.width + 超過分単位数_Cell.width
                .top = 限度額管理対象単位数_Cell.top + 限度額管理対象単位数_Cell.height + line_V
            End With
            Dim 合計単位数 As New c印刷_Cell(pageDataList)
            With 合計単位数
                .top = 合計単位数_KyoutiCell.top - CInt(給付単位数.height / 2) + 4 : .height = 給付単位数.height
                .width = 300
                .left = 合計単位数_KyoutiCell.left + CInt(合計単位数_KyoutiCell.width / 2) - CInt(.width / 2)
                .BackColor = Color.FromArgb(254, 254, 254)
                .NoFrame = True
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = "総利用単位数（Ｄ）"
            End With

            限度額管理対象単位数_vBorder_Cell = 限度額管理対象単位数_vBorder_Cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
            With 限度額管理対象単位数_vBorder_Cell
                .left = 限度額管理対象単位数_Cell.left : .top = 限度額管理対象単位数_Cell.top + 限度額管理対象単位数_Cell.height
            End With
            限度額管理対象単位数_vBorder_Cell = 限度額管理対象単位数_vBorder_Cell.CellCopy(pageDataList, FCLib.en.印刷セル_コピー方向.同位置)
            With 限度額管理対象単位数_vBorder_Cell
                .left = 超過分単位数_Cell.left + 超過分単位数_Cell.width
            End With

        End If

        ' The optional remarks line is placed at a fixed top of 1720, independent of the rows
        ' above.
        If PropIni.Is印刷_実績報告記入欄あり Then
            cell = cell.CellCopy(cell, pageDataList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With cell
                .top = 1720 : .left = 0 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ : .NoFrame = True
                .WithUnderLine = 6
                .FontSet(9, "ＭＳ ゴシック", False, False)
                .FontColor = Color.Black
                .Text1 = "実施結果：□計画通り　□変更あり　　実績単位数：　　　　　単位 "
            End With
        End If

    End Sub

    ''' <summary>
    ''' Builds one user's 予定 and 実績 slip and attachment data. It replaces m請求計算情報 with a clone of
    ''' the input, reloads schedules from the plan and actual DB rows, builds slip and attachment
    ''' lists for each, copies attachment units into add-on and deduction slip rows, drops other
    ''' companies' slip rows, and merges the two lists.
    ''' </summary>
    Private Sub make利用票データ(ByVal is保険外サービスを印刷しない As Boolean, ByVal isサービス毎印刷 As Boolean, ByVal i請求データ As c請求_利用者情報)
        m単位数_利用分 = 0
        m単位数_種類支給限度基準を超える単位数 = 0
        m単位数_種類支給限度内 = 0
        m単位数_区分支給限度基準を超える単位数 = 0
        m単位数_区分支給限度内 = 0
        m単位数_区分支給限度対象外単位数 = 0
        m金額_費用総額 = 0
        m金額_保険負担分 = 0
        m金額_公費負担分 = 0
        m金額_利用者負担分 = 0
        m金額_利用者負担_全額自費分 = 0

        m単位数_その他事業所分_利用分 = 0
        m単位数_その他事業所分_種類支給限度基準を超える単位数 = 0
        m単位数_その他事業所分_種類支給限度内 = 0
        m単位数_その他事業所分_区分支給限度基準を超える単位数 = 0
        m単位数_その他事業所分_区分支給限度内 = 0
        m単位数_その他事業所分_区分支給限度対象外単位数 = 0
        m金額_その他事業所分_費用総額 = 0
        m金額_その他事業所分_保険負担分 = 0
        m金額_その他事業所分_公費負担分 = 0
        m金額_その他事業所分_利用者負担分 = 0
        m金額_その他事業所分_利用者負担_全額自費分 = 0

        Dim 別表集計行_予定 As List(Of c請求_基本) = Nothing
        Dim 別表集計行_実績 As List(Of c請求_基本) = Nothing

        ' Assigning the WithEvents field rebinds the Notify合計行作成完了 handler to this object.
        ' Schedules are cleared before the rows are added again below.
        m請求計算情報 = c請求_利用者情報.Clone(i請求データ)
        With m請求計算情報
            .Clearスケジュール情報()

            For Each row In m請求計算情報.DB月間プラン_リスト
                With row
                    ' With 保険外 printing off, kind 99 rows are skipped before they reach the
                    ' schedule.
                    If is保険外サービスを印刷しない Then                  ' 計上しないなら
                        If 99 = fc.ToInt(.対象_サービス種類, False) Then                ' 該当レコードが99だったらcontinue
                            Continue For
                        End If

                    End If

                    ' Under this debug option, medical home-nursing codes and 保険外 services whose
                    ' 単独専用 kind is "03" are excluded. The 保険外 lookup table used depends on the
                    ' service start year-month.
                    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                        Dim syorituSyainn As cデータ_登録_保険外サービスBase = Nothing
                        If fc.d日付関係.西暦YM_Int(.サービス開始日時) < 201910 Then
                            syorituSyainn = mCashManager.Get保険外サービス情報(.対象_99_保険外コード)
                        Else
                            syorituSyainn = mCashManager.Get保険外サービス情報_201910(.対象_99_保険外コード)
                        End If

                        If mAdo_Welnolio.Is医療訪問看護_サービスコード(.対象_サービス種類, .対象_サービスコード) OrElse syorituSyainn.保険外単独専用_サービス種類 = "03" Then
                            Continue For
                        End If
                    End If
                    '予防も日計？
                    m請求計算情報.Makeサービス種類別スケジュール_リスト追加(m請求計算情報.DB月単位情報_プラン, row, FCLib.en.プランまたは実績.予定, False, False)
                End With
            Next

            Dim is限度対象外_印刷用 As Boolean = False

            ' The mode must be set before the 予定 build so the handler keeps the 制限 column
            ' unchanged in this pass.
            m予定または実績モード = FCLib.en.プランまたは実績.予定
            '集約なし　予定行
            Call .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.予定, fc.Is小規模多機能版_認証済み)

            ' Cleared here. The handler assigns it again, and 個別_提供票_実績報告_印刷処理 reads it
            ' afterwards.
            m別表_明細行と合計行リスト = Nothing
            別表集計行_予定 = .Make別表リスト(FCLib.en.プランまたは実績.予定, is限度対象外_印刷用, False, isサービス毎印刷)

            ' The helpers write attachment units into matching slip add-on and deduction rows.
            ' print利用提供票_印刷_明細 then shows one monthly figure for those rows instead of day counts.
            Call s_set特地加算または中山間XX加算の単位数(.予定_提供票リスト, 別表集計行_予定)
            Call s_set介護職員処遇改善加算単位数(.予定_提供票リスト, 別表集計行_予定)
            Call s_set介護職員等特定処遇改善加算単位数(.予定_提供票リスト, 別表集計行_予定)
            Call s_set減算系サービス系単位数(.予定_提供票リスト, 別表集計行_予定)
            For Each row In 別表集計行_予定
                With row
                    If .Is特地加算行や中山間地域行 Then

                    ElseIf .Is介護職員処遇改善加算行 Then

                    ElseIf .Is介護職員等特定処遇改善加算行 Then

                    End If
                End With
            Next

            ' Actual rows are filtered by the same 99 and debug rules as plan rows.
            For Each row In m請求計算情報.DB月間実績_リスト
                With row
                    If is保険外サービスを印刷しない Then                  ' 計上しないなら
                        If 99 = fc.ToInt(.対象_サービス種類, False) Then                ' 該当レコードが99だったらcontinue
                            Continue For
                        End If

                    End If
                    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                        Dim syorituSyainn As cデータ_登録_保険外サービスBase = Nothing
                        If fc.d日付関係.西暦YM_Int(.サービス開始日時) < 201910 Then
                            syorituSyainn = mCashManager.Get保険外サービス情報(.対象_99_保険外コード)
                        Else
                            syorituSyainn = mCashManager.Get保険外サービス情報_201910(.対象_99_保険外コード)
                        End If


                        If mAdo_Welnolio.Is医療訪問看護_サービスコード(.対象_サービス種類, .対象_サービスコード) OrElse syorituSyainn.保険外単独専用_サービス種類 = "03" Then
                            Continue For
                        End If
                    End If
                    m請求計算情報.Makeサービス種類別スケジュール_リスト追加(m請求計算情報.DB月単位情報_実績, row, FCLib.en.プランまたは実績.実績, False, False)
                End With
            Next

            is限度対象外_印刷用 = False

            ' Switching to 実績 before the build makes the handler fill the 制限 column from the
            ' actual totals.
            m予定または実績モード = FCLib.en.プランまたは実績.実績
            .Makeサービス種類別単位数リスト初期化(m請求計算情報.DB月間実績_リスト, m請求計算情報.DB月単位情報_実績, m請求計算情報.DB単位数管理実績_リスト)

            '集約有り　実績行
            Call .Make提供票リスト(en.ソート_請求_基本.画面表示用_時間順_短期系_用具_特地加算, FCLib.en.プランまたは実績.実績, fc.Is小規模多機能版_認証済み)

            別表集計行_実績 = .Make別表リスト(FCLib.en.プランまたは実績.実績, is限度対象外_印刷用, False, isサービス毎印刷)

            '実績行の事業所で絞る
            For i = .予定_提供票リスト.Count - 1 To 0 Step -1
                ' Walking backwards keeps RemoveAt from shifting entries not yet visited. 予定 rows
                ' are filtered only after their helpers have run.
                Dim row = .予定_提供票リスト(i)
                If Not mCashManager.Get自社情報().Is自社_サービス提供事業所(row.サービス種類, row.FK_事業所) Then
                    .予定_提供票リスト.RemoveAt(i)
                End If
            Next
            ' Same add-on and deduction copy for 実績 rows, followed by the same own-company filter.
            Call s_set特地加算または中山間XX加算の単位数(.実績_提供票リスト, 別表集計行_実績)
            Call s_set介護職員処遇改善加算単位数(.実績_提供票リスト, 別表集計行_実績)
            Call s_set介護職員等特定処遇改善加算単位数(.実績_提供票リスト, 別表集計行_実績)
            Call s_set減算系サービス系単位数(.実績_提供票リスト, 別表集計行_実績)

            For i = .実績_提供票リスト.Count - 1 To 0 Step -1
                Dim row = .実績_提供票リスト(i)
                If Not mCashManager.Get自社情報().Is自社_サービス提供事業所(row.サービス種類, row.FK_事業所) Then
                    .実績_提供票リスト.RemoveAt(i)
                End If
            Next

            ' Merges the filtered 予定 and 実績 slip rows into the paired rows that the page layout
            ' reads.
            .提供票データリスト_マージ()
        End With
    End Sub


    ''' <summary>
    ''' Each 処遇改善 slip row takes its units from the first 処遇改善 attachment row with the same
    ''' two-character kind, office, satellite and 30日超 flag. Slip rows with no match are left
    ''' unchanged.
    ''' </summary>
    Private Sub s_set介護職員処遇改善加算単位数(ByVal io提供票リスト As List(Of c請求_基本), ByVal i別表リスト As List(Of c請求_基本))
        For Each row1 In io提供票リスト
            If row1.Is介護職員処遇改善加算行 Then

            Else
                Continue For
            End If
            For Each row2 In i別表リスト
                If row2.Is介護職員処遇改善加算行 Then

                Else
                    Continue For
                End If

                With row1
                    If Mid(.サービス種類, 1, 2) = Mid(row2.サービス種類, 1, 2) AndAlso
                       .FK_事業所 = row2.FK_事業所 AndAlso
                       .FK_サテライト = row2.FK_サテライト AndAlso
                       .Is30日超スケジュール = row2.Is30日超スケジュール Then
                        ' Each slot from 保険分 through 公費5 gets the attachment value plus the
                        ' attachment's over-limit units. For example, 300 with 20 over gives 320
                        ' in each slot.
                        For i = FCLib.en.保険分と公費分.保険分 To FCLib.en.保険分と公費分.公費5
                            .公費含むサービス単位数_金額(i) = row2.公費含むサービス単位数_金額(i) + row2.区分支給限度基準を超える単位数
                        Next
                        ' Marking the row monthly hides its day counts on the slip.
                        .算定単位 = en.スケジュール_算定単位.一月につき
                        Exit For
                    End If
                End With

            Next
        Next
    End Sub
    ''' <summary>
    ''' Same matching and copying as the previous helper, for 特定処遇改善 rows.
    ''' </summary>
    Private Sub s_set介護職員等特定処遇改善加算単位数(ByVal io提供票リスト As List(Of c請求_基本), ByVal i別表リスト As List(Of c請求_基本))
        For Each row1 In io提供票リスト
            If row1.Is介護職員等特定処遇改善加算行 Then

            Else
                Continue For
            End If
            For Each row2 In i別表リスト
                If row2.Is介護職員等特定処遇改善加算行 Then

                Else
                    Continue For
                End If

                With row1
                    If Mid(.サービス種類, 1, 2) = Mid(row2.サービス種類, 1, 2) AndAlso
                       .FK_事業所 = row2.FK_事業所 AndAlso
                       .FK_サテライト = row2.FK_サテライト AndAlso
                       .Is30日超スケジュール = row2.Is30日超スケジュール Then
                        For i = FCLib.en.保険分と公費分.保険分 To FCLib.en.保険分と公費分.公費5
                            .公費含むサービス単位数_金額(i) = row2.公費含むサービス単位数_金額(i) + row2.区分支給限度基準を超える単位数
                        Next
                        .算定単位 = en.スケジュール_算定単位.一月につき
                        Exit For
                    End If
                End With

            Next
        Next
    End Sub
    Private Sub s_set特地加算または中山間XX加算の単位数(ByVal io提供票リスト As List(Of c請求_基本), ByVal i別表リスト As List(Of c請求_基本))
        For Each row1 In io提供票リスト
            If row1.Is特地加算行や中山間地域行 Then

            Else
                Continue For
            End If
            For Each row2 In i別表リスト
                If row2.Is特地加算行や中山間地域行 Then
                Else
                    Continue For
                End If
                With row1
                    ' Area add-on rows also require the same service code, but do not compare the
                    ' 30日超 flag.
                    If Mid(.サービス種類, 1, 2) = Mid(row2.サービス種類, 1, 2) AndAlso
                       .サービスコード = row2.サービスコード AndAlso
                       .FK_事業所 = row2.FK_事業所 AndAlso
                       .FK_サテライト = row2.FK_サテライト Then
                        For i = FCLib.en.保険分と公費分.保険分 To FCLib.en.保険分と公費分.公費5
                            .公費含むサービス単位数_金額(i) = row2.公費含むサービス単位数_金額(i) + row2.区分支給限度基準を超える単位数
                        Next
                        .算定単位 = en.スケジュール_算定単位.一月につき
                        Exit For
                    End If
                End With

            Next
        Next
    End Sub
    ''' <summary>
    ''' 同一建物 deduction and 共生型 slip rows take their values from the first attachment row with the
    ''' same full kind, code, office and satellite. No over-limit units are added here. サービス単位数 is
    ''' set to slot 0, and the row is marked monthly.
    ''' </summary>
    Private Sub s_set減算系サービス系単位数(ByVal io提供票リスト As List(Of c請求_基本), ByVal i別表リスト As List(Of c請求_基本))
        io提供票リスト.Where(Function(teikyoHyoRow)
                                 If teikyoHyoRow.Is同一建物減算1or2行 OrElse
                                    teikyoHyoRow.Is共生型行 Then
                                     Return True
                                 Else
                                     Return False
                                 End If
                             End Function).ToList().ForEach(Sub(teikyoHyoRow)
                                                                Dim keikakuTeikyoHyoRow = i別表リスト.FirstOrDefault(Function(row)
                                                                                                                     If row.サービス種類 = teikyoHyoRow.サービス種類 AndAlso
                                                                                                                        row.サービスコード = teikyoHyoRow.サービスコード AndAlso
                                                                                                                        row.FK_事業所 = teikyoHyoRow.FK_事業所 AndAlso
                                                                                                                        row.FK_サテライト = teikyoHyoRow.FK_サテライト Then
                                                                                                                         Return True
                                                                                                                     End If
                                                                                                                     Return False
                                                                                                                 End Function)
                                                                If keikakuTeikyoHyoRow IsNot Nothing Then
                                                                    For i = FCLib.en.保険分と公費分.保険分 To FCLib.en.保険分と公費分.公費5
                                                                        teikyoHyoRow.公費含むサービス単位数_金額(i) = keikakuTeikyoHyoRow.公費含むサービス単位数_金額(i)
                                                                    Next
                                                                    teikyoHyoRow.サービス単位数 = teikyoHyoRow.公費含むサービス単位数_金額(0)
                                                                    teikyoHyoRow.算定単位 = en.スケジュール_算定単位.一月につき
                                                                End If
                                                            End Sub)
    End Sub
    ''' <summary>
    ''' 予定の欄に提供票に表示する(印刷後の結果報告に記入)ための、選択中の公費になつかたサービス種類出名称のリストを編集する
    ''' </summary>
    ''' <param name="i別表_合計行リスト"></param>
    ''' <param name="kohiSyuruiList"></param>
    Private Function editKohiSyuruiList(ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef kohiSyuruiList As _SS(Of Boolean)) As String
        ' The ByRef list is always replaced by a new one. The result joins, with commas, the
        ' two-character kind of each total row for which that new list returns True.
        kohiSyuruiList = New _SS(Of Boolean)(True)
        Dim retStr As String = ""

        For Each row In i別表_合計行リスト

            With row
                If Not .Is合計行 Then Continue For
                If kohiSyuruiList(.サービス種類) Then
                    If retStr <> "" Then
                        retStr &= ","
                    End If
                    retStr &= Mid(.サービス種類, 1, 2)
                End If
            End With
        Next

        Return retStr
    End Function


    ''' <summary>
    ''' Receives a finished attachment list, from the event or from the direct calls in
    ''' Print利用提供票_サービス種類毎. It keeps the rows to print, totals them with Sum単位数_金額, and recomputes
    ''' the A and B figures for the pass named by is予定または実績.
    ''' </summary>
    Private Sub m請求計算情報_Notify合計行作成完了(ByVal is予定または実績 As FCLib.en.プランまたは実績, ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef i公費リスト As List(Of c請求_公費情報), _
                                         ByRef i単位数管理DB_リスト As List(Of c単位数管理DB_データ), ByVal is提供票別表 As Boolean, Optional ByVal i別表サービス種類ごと印刷時の自社他社の全別表リスト As List(Of c請求_基本) = Nothing) Handles m請求計算情報.Notify合計行作成完了
        ' A new list is built on every call, so earlier references (the 予定_ and 実績_ fields, or
        ' copies made by callers) are not altered.
        m別表_明細行と合計行リスト = New List(Of c請求_基本)
        For Each row In i別表_合計行リスト
            ' Other companies' rows are dropped only in service-provision mode. Otherwise every
            ' row is kept.
            If fc.Isサービス提供モード Then
                With row

                    If Not mCashManager.Get自社情報().Is自社_サービス提供事業所(.サービス種類, .FK_事業所) Then Continue For
                End With

            End If
            m別表_明細行と合計行リスト.Add(row)
        Next

        If is予定または実績 = FCLib.en.プランまたは実績.予定 Then
            予定_別表_明細行と合計行リスト = m別表_明細行と合計行リスト
        Else
            実績_別表_明細行と合計行リスト = m別表_明細行と合計行リスト
        End If


        Dim itijiahoyura_yoboKazan_sub As Integer = 0   '一次案（予防家賃）　この額はその他事業所になるので、区分支給単位数から引くことにより、提供票の利用分と一致させたい為のもの。
        Dim s処遇改善加算以外の特別地域加算や小規模加算以外のサービス種類One As _SS(Of Integer) = New _SS(Of Integer)(True)
        Dim tmp_lst_単位数管理DB_データ As List(Of c単位数管理DB_データ) = Nothing

        ' When no all-company list is given, the incoming attachment list is used as the reference
        ' table for the totals.
        Dim tbl_別表 As List(Of c請求_基本) = i別表サービス種類ごと印刷時の自社他社の全別表リスト
        If tbl_別表 Is Nothing Then
            tbl_別表 = i別表_合計行リスト
        End If
        With m請求計算情報
            .Sum単位数_金額(m別表_明細行と合計行リスト, s処遇改善加算以外の特別地域加算や小規模加算以外のサービス種類One, tmp_lst_単位数管理DB_データ, m単位数_利用分, m単位数_種類支給限度基準を超える単位数, m単位数_種類支給限度内, _
                            m単位数_区分支給限度基準を超える単位数, m単位数_区分支給限度内, m単位数_区分支給限度対象外単位数, m金額_費用総額, m金額_保険負担分, m金額_公費負担分, _
                            m金額_利用者負担分, m金額_利用者負担_全額自費分, False, itijiahoyura_yoboKazan_sub, tbl_別表)
            ' 制限 follows m予定または実績モード, not the parameter. B subtracts itijiahoyura_yoboKazan_sub,
            ' and C adds the kind-limit and class-limit excess.
            If m予定または実績モード = FCLib.en.プランまたは実績.実績 Then
                m印刷用_制限_区分支給限度内 = m単位数_区分支給限度内
                m印刷用_制限_区分支給限度外 = m単位数_区分支給限度対象外単位数 - itijiahoyura_yoboKazan_sub
                m印刷用_制限_超過分 = m単位数_種類支給限度基準を超える単位数 + m単位数_区分支給限度基準を超える単位数
            End If
        End With


        ' Only the figures of the current pass are reset, so a 予定 call leaves the 実績 figures
        ' intact and the other way round.
        If is予定または実績 = FCLib.en.プランまたは実績.実績 Then
            m印刷用_実績_区分支給限度内 = 0
            m印刷用_実績_区分支給限度外 = 0
            m印刷用_実績_超過分 = 0
        Else
            m印刷用_予定_区分支給限度内 = 0
            m印刷用_予定_区分支給限度外 = 0
            m印刷用_予定_超過分 = 0
        End If

        ' Units outside the limit are grouped by two-character kind and office, so each group is
        ' summed once. Only total rows add to A.
        Dim 限度対象外_集計_list As New List(Of c限度対象外_集計)

        For Each row In m別表_明細行と合計行リスト
            With row
                If .Is限度基準対象外_データ Then
                    ' Rows outside the limit contribute to B when they are: detail-level
                    ' out-of-limit services, 居宅療養管理指導 total rows, or 処遇改善 and 特定処遇 rows. Area
                    ' add-on rows count only as totals.
                    If .Is明細行の限度基準対象外サービス OrElse (.Is居宅療養管理指導行 AndAlso .Is合計行) OrElse .Is介護職員処遇改善加算行 OrElse .Is介護職員等特定処遇改善加算行 Then
                        c限度対象外_集計.f_Add(限度対象外_集計_list, .サービス種類, .FK_事業所, .公費含む区分支給限度対象外_単位数(0), .区分支給限度基準を超える単位数)
                    ElseIf .Is特地加算行や中山間地域行 Then
                        If .Is合計行 Then
                            c限度対象外_集計.f_Add(限度対象外_集計_list, .サービス種類, .FK_事業所, .公費含む区分支給限度対象外_単位数(0), .区分支給限度基準を超える単位数)
                        End If
                    End If
                Else
                    ' Each in-limit total row adds its slot-0 in-limit units plus its over-limit
                    ' units to A.
                    If .Is合計行 Then
                        Dim nワリカケイントサンセイ As Integer = 0
                        If is予定または実績 = FCLib.en.プランまたは実績.実績 Then
                            m印刷用_実績_区分支給限度内 += (.公費含む区分支給限度基準内単位数(0) + (.区分支給限度基準を超える単位数 - nワリカケイントサンセイ))
                        Else
                            m印刷用_予定_区分支給限度内 += (.公費含む区分支給限度基準内単位数(0) + (.区分支給限度基準を超える単位数 - nワリカケイントサンセイ))
                        End If

                    End If
                End If
            End With
        Next

        ' B is the sum of grouped out-of-limit units plus their excess. For example, groups of
        ' 100+20 and 50+0 give 170. The 予定 branch adds to a value just reset to 0, so it ends the
        ' same as assigning.
        If is予定または実績 = FCLib.en.プランまたは実績.実績 Then
            m印刷用_実績_区分支給限度外 = c限度対象外_集計.f_Sum限度対象外_単位数(限度対象外_集計_list) + c限度対象外_集計.f_Sum限度対象外の超過分_単位数(限度対象外_集計_list)
        Else
            m印刷用_予定_区分支給限度外 += (c限度対象外_集計.f_Sum限度対象外_単位数(限度対象外_集計_list) + c限度対象外_集計.f_Sum限度対象外の超過分_単位数(限度対象外_集計_list))
        End If

    End Sub

    ''' <summary>
    ''' 合計行製作完了。提供票・別表印刷用
    ''' </summary>
    Private Class c限度対象外_集計
        Public サービス種類 As String
        Public FK_事業所 As String

        Public 対象外単位数 As Integer
        Public 超過分単位数 As Integer

        ''' <summary>
        ''' Finds the entry for the two-character kind and office, creating and appending one if
        ''' none exists, then adds both unit counts to it. Calling twice with (kind "1X…", office F,
        ''' 100, 20) and (kind "1X", F, 50, 0) leaves one entry holding 150 and 20.
        ''' </summary>
        Public Shared Function f_Add(ByVal iリスト As List(Of c限度対象外_集計), ByVal iサービス種類 As String, ByVal FK_事業所 As String,
                              ByVal 対象外単位数 As Integer, ByVal 超過分単位数 As Integer) As c限度対象外_集計
            ' Truncating to two characters makes full codes with the same prefix share one entry.
            iサービス種類 = Mid(iサービス種類, 1, 2)

            Dim ret1 As c限度対象外_集計 = Nothing
            For Each row In iリスト
                With row
                    If .サービス種類 = iサービス種類 AndAlso .FK_事業所 = FK_事業所 Then
                        ret1 = row
                        Exit For
                    End If
                End With
            Next

            ' New entries start at zero, so the += below also works for the first addition.
            If ret1 Is Nothing Then
                ret1 = New c限度対象外_集計
                iリスト.Add(ret1)
            End If

            With ret1
                .サービス種類 = iサービス種類
                .FK_事業所 = FK_事業所

                .対象外単位数 += 対象外単位数
                .超過分単位数 += 超過分単位数
            End With


            Return ret1
        End Function

        ''' <summary>
        ''' Same two-character key rule as f_Add. Returns Nothing when no entry matches.
        ''' </summary>
        Public Shared Function f_Find(ByVal iリスト As List(Of c限度対象外_集計), ByVal iサービス種類 As String, ByVal FK_事業所 As String) As c限度対象外_集計
            iサービス種類 = Mid(iサービス種類, 1, 2)

            For Each row In iリスト
                With row
                    If .サービス種類 = iサービス種類 AndAlso .FK_事業所 = FK_事業所 Then
                        Return row
                    End If
                End With
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' The sums walk every entry, and an empty list gives 0.
        ''' </summary>
        Public Shared Function f_Sum限度対象外_単位数(ByVal iリスト As List(Of c限度対象外_集計)) As Integer
            Dim r As Integer = 0
            For Each row In iリスト
                With row
                    r += .対象外単位数
                End With
            Next
            Return r
        End Function
        Public Shared Function f_Sum限度対象外の超過分_単位数(ByVal iリスト As List(Of c限度対象外_集計)) As Integer
            Dim r As Integer = 0
            For Each row In iリスト
                With row
                    r += .超過分単位数
                End With
            Next
            Return r
        End Function

    End Class


End Class
