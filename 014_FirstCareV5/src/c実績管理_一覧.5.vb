' Builds per-user summary figures for the results list and prints the per-user list as landscape
' pages. make一覧_補助情報リスト fills m一覧_補助情報リスト, keyed by user key. Monthly result rows create the
' entries, and the later unit-sum, medical-claim and plan-unit queries only update users already
' present. InvokePrintData chooses a print routine from 実績一覧画面ID. print利用者別一覧 splits 表示データリスト into
' 30-row pages, and the header routine hands back column cells by reference for the detail, frame
' and footer steps to reuse, with each page's cells collected in m印刷処理.PrintDataListOfList before
' the preview opens.
Imports FCLib

Partial Public Class c実績管理_一覧
    Inherits c一覧表示_基本クラス




    ''' <summary>
    ''' On the per-user screen this returns the user key alone. Other screens append a tab and the
    ''' office key, for example "U1" + Tab + "J1", so callers can split the pair on the tab
    ''' character.
    ''' </summary>
    Public Overrides Function Get選択済みキー情報() As String
        If (Me.実績一覧画面ID = en.実績一覧画面.利用者別一覧) Then
            Return mFirstCare_共通情報.Selected利用者Key
        Else
            Return mFirstCare_共通情報.Selected利用者Key & ControlChars.Tab & mFirstCare_共通情報.Selected事業所Key
        End If
    End Function

    ''' <summary>
    ''' The Boolean returned by InvokePrintData is discarded here.
    ''' </summary>
    Private Sub クライアントForm_btn印刷Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.InvokePrintData()
    End Sub

    ''' <summary>
    ''' Dispatches on 実績一覧画面ID to the matching print routine. An ID matching none of the three
    ''' prints nothing, and the result is True in every case.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        If (Me.実績一覧画面ID = en.実績一覧画面.利用者別一覧) Then
            print利用者別一覧()
        ElseIf (Me.実績一覧画面ID = en.実績一覧画面.利用者_事業者別) Then
            print利用者_事業者別一覧()
        ElseIf (Me.実績一覧画面ID = en.実績一覧画面.事業者_利用者別) Then
            print事業者_利用者別一覧()
        End If
        Return True
    End Function


    ''' <summary>
    ''' 一覧の単位数関連データ作成処理前にすべて自分自身でスナップショットとる
    ''' </summary>
    ''' <remarks>
    ''' どの画面仕様の場合でも絞り込みに基準年月は使われないため事前に取得する。
    ''' </remarks>
    Private Sub make一覧_補助情報リスト()
        ' The dictionary is rebuilt on each call, so entries from an earlier base month do not
        ' carry over.
        m一覧_補助情報リスト = New Dictionary(Of String, c一覧_補助情報)
        Dim adoT As FCLib.cAdo = fc.AdoObj_Seq
        Dim sWhere As String = "", sWhere保険外追記 As String = ""

        ' In 居宅支援 mode the month before Option基準年月 is read first. This gives users who only have
        ' last month's results an entry flagged Is前月分の実績データあり.
        If (fc.Is居宅支援モード) Then
            ''前月分まとめも必要な場合
            sWhere = String.Format("[実績_対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(Me.Option基準年月, -1)))
            adoT.GetRs_SelectAll("T_実績管理_月単位情報", sWhere, "")
            Do While (Not adoT.EOF)
                Dim sFK_利用者 As String = adoT.GetString("FK_利用者")
                Dim 補助データ As New c一覧_補助情報
                ' TryGetValue replaces the instance created on the previous line. A user appearing
                ' in several of last month's rows is added only once.
                If Not (m一覧_補助情報リスト.TryGetValue(sFK_利用者, 補助データ)) Then
                    補助データ = New c一覧_補助情報
                    With 補助データ
                        .Is前月分の実績データあり = True
                    End With
                    m一覧_補助情報リスト.Add(adoT.GetString("FK_利用者"), 補助データ)
                End If
                adoT.MoveNext()
            Loop
            ' This is the current-month pass in 居宅支援 mode. It adds any user not yet listed and
            ' sets the main staff ID from the plan staff code, including on entries made by the
            ' previous-month pass.
            For Each adoRow As FCLib.cAdo In New FCLib.SelectAll("T_実績管理_月単位情報", String.Format("[実績_対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(Me.Option基準年月)), "", adoT)
                Dim sFK_利用者 As String = adoT.GetString("FK_利用者")
                Dim 補助データ As c一覧_補助情報 = Nothing
                If Not (m一覧_補助情報リスト.TryGetValue(sFK_利用者, 補助データ)) Then
                    補助データ = New c一覧_補助情報
                    m一覧_補助情報リスト.Add(sFK_利用者, 補助データ)
                End If
                With 補助データ
                    .XXメイン_担当者ID = adoRow.GetString("ケアプラン_担当者コード")
                End With
            Next
        End If
        ' This pass runs in every mode, but only users missing from the dictionary are added and
        ' given a staff ID. In 居宅支援 mode the pass above has already added every current-month
        ' user, so existing entries are left untouched.
        sWhere = String.Format("[実績_対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(Me.Option基準年月))
        adoT.GetRs_SelectAll("T_実績管理_月単位情報", sWhere, "")
        Do While (Not adoT.EOF)
            Dim sFK_利用者 As String = adoT.GetString("FK_利用者")
            Dim 補助データ As New c一覧_補助情報
            If Not (m一覧_補助情報リスト.TryGetValue(sFK_利用者, 補助データ)) Then
                補助データ = New c一覧_補助情報
                補助データ.XXメイン_担当者ID = adoT.GetString("ケアプラン_担当者コード")
                m一覧_補助情報リスト.Add(adoT.GetString("FK_利用者"), 補助データ)
            End If
            adoT.MoveNext()
        Loop
        ' True means every service kind is included. It becomes False once a specific service kind
        ' is selected.
        Dim is現在の業務対象で他の条件 = True
        If (Me.mlbl注意コメント IsNot Nothing) Then
            Me.mlbl注意コメント.Text = str注意コメント
        End If

#Region "サービス情報"
        ' In service-provision mode this builds an extra WHERE fragment. The fragment limits the
        ' unit queries below to rows whose service kind code (its first two characters) and
        ' provider number match this company's own offices.
        If (fc.Isサービス提供モード) Then
            If ("" <> Optionサービス種類) Then
                is現在の業務対象で他の条件 = False
            End If
            ''サービス種類毎の自社IDで抽出する
            Dim lstJikoServiceKey別FK事業所 = mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含まない()
            ' "99" switches to the office list that includes non-insurance services and changes
            ' the notice label to the matching text.
            If ("99" = Optionサービス種類) Then
                lstJikoServiceKey別FK事業所 = mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                If (Me.mlbl注意コメント IsNot Nothing) Then
                    Me.mlbl注意コメント.Text = str注意コメント保険外
                End If
            End If

            For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In lstJikoServiceKey別FK事業所
                Dim sサービス種類 = kvp.Key
                ' Kinds whose own-office key is empty under the current licence are skipped and
                ' add no condition.
                If ("" = mCashManager.認証適用後のサービス種類別自社FK_事業所List(sサービス種類)) Then
                    Continue For
                End If
                If (is現在の業務対象で他の条件 OrElse sサービス種類 = Optionサービス種類) Then
                    Dim arr居宅訪問看護To総合支援 As String() = New String() {}
                    Dim sWhere事業所 As String
                    ' For "78", the second clause uses the preventive counterpart of "15" and its
                    ' office key, and the extra kinds also come from "15". Every other kind uses
                    ' its own preventive counterpart and extra kinds.
                    If ("78" = sサービス種類) Then
                        Dim sWhereFK事業所Temp = "(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}') Or (SubString([サービス種類コード], 1, 2) = '{2}' And [FK_サービス提供事業所番号] = '{3}')"
                        sWhere事業所 = String.Format(sWhereFK事業所Temp,
                                                  New Object() {sサービス種類, mCashManager.認証適用後のサービス種類別自社FK_事業所List(sサービス種類),
                                                                c請求_基本.Get居宅To予防_サービス種類("15"), mCashManager.認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類("15"))})
                        arr居宅訪問看護To総合支援 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")
                    Else
                        Dim sWhereFK事業所Temp = "(SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}') Or (SubString([サービス種類コード], 1, 2) = '{2}' And [FK_サービス提供事業所番号] = '{3}')"
                        sWhere事業所 = String.Format(sWhereFK事業所Temp,
                                                  New Object() {sサービス種類, mCashManager.認証適用後のサービス種類別自社FK_事業所List(sサービス種類),
                                                                c請求_基本.Get居宅To予防_サービス種類(sサービス種類), mCashManager.認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類(sサービス種類))})
                        arr居宅訪問看護To総合支援 = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(kvp.Key)
                    End If
                    ' Each extra kind in the array adds another Or clause, paired with that kind's
                    ' own office key.
                    If (0 < arr居宅訪問看護To総合支援.Length) Then
                        For Each elementX As String In arr居宅訪問看護To総合支援
                            sWhere事業所 &= String.Format(" Or (SubString([サービス種類コード], 1, 2) = '{0}' And [FK_サービス提供事業所番号] = '{1}') ",
                                                                elementX, mCashManager.認証適用後のサービス種類別自社FK_事業所List(elementX))
                        Next
                    End If
                    ' Fragments from all contributing kinds are joined with " Or ", so a row
                    ' passes if it matches any one kind/office pair.
                    sWhere保険外追記 = fc.s文字関係.connect文字列(sWhere保険外追記, sWhere事業所, " Or ")
                End If
            Next
        End If

#End Region
        ' The fragment is wrapped in parentheses with a leading And so it can follow other
        ' conditions. When no kind contributed, it stays empty and applies no restriction.
        If ("" <> sWhere保険外追記) Then
            sWhere保険外追記 = " And (" & sWhere保険外追記 & ")"
        End If
#Region "訪問通所単位"
        ' Sums the base month's visit/day-service result figures per user from T_実績管理_単位数管理. The
        ' shared condition from AdoMakeSqlWhere comes first, and the office restriction is
        ' appended just before Group By.
        sWhere = String.Format("Select [FK_利用者], Sum([訪通_当月単位数]) As [利用単位数]," _
        & " Sum([訪通_保険対象_当月単位数]) As [給付単位数], Sum([自費分振分け単位数]) As [自費単位数]," _
        & " Sum([訪通_保険負担分_金額]) As [保険分負担額], Sum([訪通_公費負担分_金額]) As [公費分負担額]," _
        & " Sum([訪通_利用者負担分_金額]) As [利用者負担額] , Sum([訪通_その他課金_金額]) As [その他全額負担額] From [{0}] {1} [年月] = '{2}' {3} Group By [FK_利用者]", New Object() {"T_実績管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), fc.d日付関係.西暦YM_Int(Me.Option基準年月), sWhere保険外追記})

        adoT.GetRs(sWhere)

        Do While Not adoT.EOF
            Dim FK_利用者 As String = adoT.GetString("FK_利用者")
            Dim 補助データ As c一覧_補助情報 = Nothing
            ' Rows for users without an entry are dropped, so the list only covers users found in
            ' the monthly result rows.
            If (m一覧_補助情報リスト.TryGetValue(FK_利用者, 補助データ)) Then
                ' With medical home nursing and aggregation type 2, the care-side units and
                ' amounts are set to zero instead of read. Null sums become 0 through Null2Int.
                If ((m認証.Is医療訪問看護 AndAlso 2 = m集計タイプ_介護と医療)) Then
                    補助データ.利用単位数 = 0
                    補助データ.給付単位数 = 0
                    補助データ.自費単位数 = 0
                    補助データ.保険分負担額 = 0
                    補助データ.公費分負担額 = 0
                    補助データ.利用者負担額 = 0
                Else
                    補助データ.利用単位数 = mAdo.Null2Int(adoT.GetInt("利用単位数"))
                    補助データ.給付単位数 = mAdo.Null2Int(adoT.GetInt("給付単位数"))
                    補助データ.自費単位数 = mAdo.Null2Int(adoT.GetInt("自費単位数"))
                    補助データ.保険分負担額 = mAdo.Null2Int(adoT.GetInt("保険分負担額"))
                    補助データ.公費分負担額 = mAdo.Null2Int(adoT.GetInt("公費分負担額"))
                    補助データ.利用者負担額 = mAdo.Null2Int(adoT.GetInt("利用者負担額"))
                    ' With "99" selected, a zero user charge is replaced by the other
                    ' fully-charged amount. For example, 0 and 1200 gives 1200, while 300 and 1200
                    ' stays 300.
                    If ("99" = Optionサービス種類) Then
                        If (0 = 補助データ.利用者負担額) Then
                            補助データ.利用者負担額 += mAdo.Null2Int(adoT.GetInt("その他全額負担額"))
                        End If
                    End If
                End If
            End If
            adoT.MoveNext()
        Loop
        ''医療分の請求データ
        If (m認証.Is医療訪問看護 AndAlso 1 = m集計タイプ_介護と医療) Then
        Else
            ' Medical claim totals are skipped for medical home nursing with aggregation type 1.
            ' Otherwise they are added onto the amounts above and Is医療データあり is set, so under type
            ' 2 the amounts end up holding medical figures only.
            sWhere = String.Format("[対象年月] = '{0}'", fc.d日付関係.西暦YM_Int(Me.Option基準年月))
            adoT.GetRs_SelectAll(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), sWhere, "")
            Do While (Not adoT.EOF)
                Dim sFK_利用者 As String = adoT.GetString("FK_利用者")
                Dim 補助データ As c一覧_補助情報 = Nothing
                If (m一覧_補助情報リスト.TryGetValue(sFK_利用者, 補助データ)) Then
                    補助データ.Is医療データあり = True
                    補助データ.保険分負担額 += mAdo.Null2Int(adoT.GetInt("保険給付額"))
                    補助データ.公費分負担額 += mAdo.Null2Int(adoT.GetInt("公費請求額"))
                    補助データ.利用者負担額 += mAdo.Null2Int(adoT.GetInt("利用者負担額"))
                End If
                adoT.MoveNext()
            Loop
        End If

        ' Plan unit totals per user come from 予定管理 unit rows joined to the same month's plan main
        ' records. Deleted records and plans whose state is 試算 or empty are excluded, and the same
        ' office restriction is applied.
        sWhere = String.Format("Select KK.[FK_利用者], Sum([訪通_当月単位数]) As [計画単位数] From [{0}] KK Inner Join [{1}] MM On " _
            & "MM.[レコード削除情報] Is Null And MM.[ケアプラン_対象年月] = '{2}' And MM.[FK_利用者] = KK.[FK_利用者] And MM.[ケアプラン_状態] <> '試算' And MM.[ケアプラン_状態] <> '' " _
            & "{3} KK.[FK_メイン] = MM.[PK_プラン_メイン] {4} Group By KK.[FK_利用者]", New Object() {"T_予定管理_単位数管理", "T_予定管理_月単位情報", fc.d日付関係.西暦YM_Int(Me.Option基準年月), mAdo.AdoMakeSqlWhere("KK", False), sWhere保険外追記})

        adoT.GetRs(sWhere)

        Do While Not adoT.EOF
            Dim FK_利用者 As String = adoT.GetString("FK_利用者")
            Dim 補助データ As c一覧_補助情報 = Nothing
            If (m一覧_補助情報リスト.TryGetValue(FK_利用者, 補助データ)) Then
                ' The same type-2 rule applies here: the plan unit count is set to zero rather
                ' than read.
                If ((m認証.Is医療訪問看護 AndAlso 2 = m集計タイプ_介護と医療)) Then
                    補助データ.計画単位数 = 0
                Else
                    補助データ.計画単位数 = mAdo.Null2Int(adoT.GetInt("計画単位数"))
                End If
            End If
            adoT.MoveNext()
        Loop
#End Region

    End Sub

    Private Sub print利用者別一覧()
        Dim pdList As New List(Of c印刷_Cell)
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        ' Number of rows per page; this also determines the page count.
        Dim pageLineMaxHoyo As Integer = 30
        Dim RecordList As List(Of c一覧表示_データクラス) = Me.表示データリスト
        Dim printWidth As Integer = 2760 ''ページ幅

        Dim i As Integer = 0

        Dim oTop As Integer = 0
        Dim cellName As c印刷_Cell = Nothing
        Dim cellHiho As c印刷_Cell = Nothing
        Dim cellSinsei As c印刷_Cell = Nothing
        Dim cellYokaigodo As c印刷_Cell = Nothing
        Dim cellJotai As c印刷_Cell = Nothing
        Dim cellTanto As c印刷_Cell = Nothing
        Dim cellKosin As c印刷_Cell = Nothing
        Dim cellKeikakuTanniSu As c印刷_Cell = Nothing
        Dim cellRiyoTanniSu As c印刷_Cell = Nothing
        Dim cellKyufuTanniSu As c印刷_Cell = Nothing
        Dim cellJihiTanniSu As c印刷_Cell = Nothing
        Dim cellHokenFutan As c印刷_Cell = Nothing
        Dim cellKohiFutan As c印刷_Cell = Nothing
        Dim cellRiyosyaFutan As c印刷_Cell = Nothing
        Dim cellFutanWariai As c印刷_Cell = Nothing
        ' This is the ceiling of the record count divided by 30. For example, 61 records gives
        ' Fix(90/30) = 3 pages, the last holding one record and 29 blank rows, while 0 records
        ' builds no page at all.
        Dim LoopMAX As Integer = CInt(Fix(((RecordList.Count + pageLineMaxHoyo - 1) / pageLineMaxHoyo)))
        For k As Integer = 0 To LoopMAX - 1
            ' The header routine reassigns the column cells and oTop on every page, so detail rows
            ' start just below that page's heading row.
            print利用者別一覧Header(pdList, printWidth, oTop, cellName, cellHiho, cellSinsei, cellYokaigodo, cellJotai, cellTanto,
                    cellKosin, cellKeikakuTanniSu, cellRiyoTanniSu,
                    cellKyufuTanniSu, cellJihiTanniSu, cellHokenFutan, cellKohiFutan,
                    cellRiyosyaFutan, cellFutanWariai)
            Dim detailTop As Integer = oTop
            ' Every page gets all 30 rows; once records run out, Nothing is passed so blank rows
            ' keep the grid at full height. j Mod 2 = 1 flags every second row.
            For j As Integer = 0 To pageLineMaxHoyo - 1
                If i < RecordList.Count Then
                    print利用者別一覧Detail(pdList, printWidth, RecordList.Item(i), oTop, j Mod 2 = 1, cellName, cellHiho, cellSinsei, cellYokaigodo, cellJotai, cellTanto,
                                cellKosin, cellKeikakuTanniSu, cellRiyoTanniSu,
                                cellKyufuTanniSu, cellJihiTanniSu, cellHokenFutan, cellKohiFutan,
                                cellRiyosyaFutan, cellFutanWariai)
                    i += 1
                Else
                    print利用者別一覧Detail(pdList, printWidth, Nothing, oTop, j Mod 2 = 1, cellName, cellHiho, cellSinsei, cellYokaigodo, cellJotai, cellTanto,
                                cellKosin, cellKeikakuTanniSu, cellRiyoTanniSu,
                                cellKyufuTanniSu, cellJihiTanniSu, cellHokenFutan, cellKohiFutan,
                                cellRiyosyaFutan, cellFutanWariai)
                End If
            Next
            ' Draws a bold frame around the detail block, from the name column's left edge to the
            ' right edge of the user-charge column. Its height is however far the detail rows
            ' advanced oTop.
            pdList.Add(New c印刷_Cell)
            With pdList.Item(pdList.Count - 1)
                .FrameBold = FCLib.en.印刷_太線枠.すべて
                .left = cellName.left
                .width = cellRiyosyaFutan.left + cellRiyosyaFutan.width - cellName.left
                .top = detailTop
                .height = oTop - detailTop
            End With
            ' The footer receives the 1-based page number, the page total, and the amount column
            ' cells it lines up with.
            print利用者別一覧Footer(pdList, printWidth, oTop, k + 1, LoopMAX, cellRiyoTanniSu, cellKyufuTanniSu, cellJihiTanniSu, cellHokenFutan, cellKohiFutan, cellRiyosyaFutan)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ' Starts a fresh list for the next page, because the finished one is now held in
            ' PrintDataListOfList.
            pdList = New List(Of c印刷_Cell)
        Next
        ' Opens a landscape preview covering pages 0 through the last index.
        Dim prvFrm As New c印刷プレビュー(FCLib.en.印刷_方向.横, "実績作成状況一覧表(利用者別)")
        prvFrm.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Sub

    ''' <summary>
    ''' Lays out the title block and column heading row on pdList and passes back each column's
    ''' heading cell by reference, plus oTop at the bottom of the heading row. oCellKosin is
    ''' assigned only in 居宅支援 mode, so elsewhere it keeps whatever the caller passed in.
    ''' </summary>
    Private Sub print利用者別一覧Header(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer, ByRef oTop As Integer, _
            ByRef oCellName As c印刷_Cell, ByRef oCellHiho As c印刷_Cell, ByRef oCellSinsei As c印刷_Cell, _
            ByRef oCellYokaigodo As c印刷_Cell, ByRef oCellJotai As c印刷_Cell, ByRef oCellTanto As c印刷_Cell, _
            ByRef oCellKosin As c印刷_Cell, ByRef oCellKeikakuTanniSu As c印刷_Cell, ByRef oCellRiyoTanniSu As c印刷_Cell, _
            ByRef oCellKyufuTanniSu As c印刷_Cell, ByRef oCellJihiTanniSu As c印刷_Cell, ByRef oCellHokenFutan As c印刷_Cell, _
            ByRef oCellKohiFutan As c印刷_Cell, ByRef oCellRiyosyaFutan As c印刷_Cell, ByRef oCellFutanWariai As c印刷_Cell)
        Dim printData As c印刷_Cell = Nothing
        printData = New c印刷_Cell
        pdList.Add(printData)
        ''１行目
        With printData
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 16
            .FontBold = True
            .top = 10
            .height = 80
            .width = printWidth
            .Text1 = "実績作成状況一覧表"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.印字位置_下
        End With
        ' The month text is copied into the same box as the title but left-aligned, while the
        ' title stays centered.
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With printData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .FontBold = True
            .Text1 = fc.d日付関係.和暦YM(Me.Option基準年月, False) & "分"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.印字位置_下
        End With
        ' Keeps the month cell so the print-date cell can later be copied from it rather than from
        ' the shifted staff/office cell.
        Dim printData2 As c印刷_Cell = printData
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With printData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' Shifted 450 right of the month text. Outside 居宅支援 mode it then moves back 100,
            ' landing at an offset of 350.
            .left += 450
            Dim sTanto As String = "(全員) "
            If (fc.Is居宅支援モード) Then
                If ("" <> Me.Option担当者) Then
                    sTanto = mCashManager.Get職員情報(Me.Option担当者).氏名 & " "
                End If
                .Text1 = "担当：" & sTanto
            Else
                .left -= 100
                Dim strJigyosyoName As String = "(全支援事業所)"
                If ("" <> Me.Option支援事業者) Then
                    ' The office name is cut to 30 half-width characters.
                    strJigyosyoName = fc.s文字関係.Mid_半角文字数指定(mCashManager.Get_サービス事業所情報_PK_Key(Me.Option支援事業者).GetKobetuMeisyo(43), 30, True)
                End If
                .Text1 = "支援事業所：" & strJigyosyoName
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.印字位置_下
        End With

        ' This cell appears only outside 居宅支援 mode, at a fixed left of 1700. It shows the short
        ' name of the selected service kind, or the all-kinds text when the selection is 0 or
        ' less.
        If Not (fc.Is居宅支援モード) Then
            printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With printData
                .left = 1700
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_左
                Dim strServisu As String = "(全サービス種類)"
                If (0 < Me.画面_Myサービス種類Button._選択済み_サービス種類) Then
                    strServisu = c請求_基本.Getサービス種類名称(Me.画面_Myサービス種類Button._選択済み_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                End If
                .Text1 = "サービス種類：" & strServisu
            End With
        End If

        ' Copied from the month cell, so the print date shares its band and sits right-aligned. In
        ' 居宅支援 mode it is nudged 50 to the left.
        printData = printData.CellCopy(printData2, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With printData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False) & " 印刷"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_右
            If (fc.Is居宅支援モード) Then
                .left -= 50
            End If
        End With
        ''ヘッダー１行目の２行目
        printData2 = printData
        ' The heading row restarts at left 0 just under the title band. Top 10 plus height 80
        ' places it at 90, with a row height of 50.
        printData = printData.CellCopy(printData2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .NoFrame = False
            .FontBold = False
            .left = 0
            .top += .height
            .height = 50

            .width = 300
            .Text1 = "利用者名"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_中央
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_中央
        End With
        ' Each heading cell is handed back so the detail rows and footer can reuse its left and
        ' width.
        oCellName = printData
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 340
            .Text1 = "保・被保険者番号"
        End With
        oCellHiho = printData
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 165
            .Text1 = "申請区分"
        End With
        oCellSinsei = printData
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 165
            .Text1 = "要介護度"
        End With
        oCellYokaigodo = printData

        ' The 割 column prints between 要介護度 and 状態, even though it comes last in the parameter
        ' lists.
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 50
            .Text1 = "割"

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.印字位置_中央

        End With
        oCellFutanWariai = printData

        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 140
            .Text1 = "状態"
        End With
        oCellJotai = printData

        ' This column is 担当者 (width 170) in 居宅支援 mode and 支援事業所 (width 370) otherwise. The 更新日時
        ' column after it exists only in 居宅支援 mode.
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            If (fc.Is居宅支援モード) Then
                .width = 170
                .Text1 = "担当者"
            Else
                .width = 370
                .Text1 = "支援事業所"
            End If
        End With
        oCellTanto = printData
        If (fc.Is居宅支援モード) Then
            printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With printData
                .width = 150
                .Text1 = "更新日時"
            End With
            oCellKosin = printData
        End If

        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 320
            .Text1 = " 予定分 : 実績分 "
        End With
        oCellRiyoTanniSu = printData
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 160
            .Text1 = "国保請求"
        End With
        oCellKyufuTanniSu = printData

        ' No width is set here, so 超過分 relies on the width taken from the copied 国保請求 cell. 公費負担
        ' and 利用者負担 likewise rely on 保険負担's width.
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .Text1 = "超過分"
        End With
        oCellJihiTanniSu = printData

        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .width = 200
            .Text1 = "保険負担"
        End With
        oCellHokenFutan = printData
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .Text1 = "公費負担"
        End With
        oCellKohiFutan = printData

        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .Text1 = "利用者負担"
        End With
        oCellRiyosyaFutan = printData
        ' Adds a bold outline over the whole heading row. oTop is set to that outline's bottom,
        ' for example 90 + 50 = 140, which is where the detail rows begin.
        printData = printData.CellCopy(printData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With printData
            .left = oCellName.left
            .width = oCellRiyosyaFutan.left + oCellRiyosyaFutan.width - .left
            .FrameBold = FCLib.en.印刷_太線枠.すべて
            oTop = .top + .height
        End With

    End Sub

End Class
