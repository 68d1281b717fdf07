''' <summary>
''' Builds a printable list of service users, sorted in one of three orders and paged at 50 rows per
''' page, and hands each finished page to m印刷処理.PrintDataListOfList as a list of c印刷_Cell objects.
''' Exec利用者一覧印刷 gets the filtered users from makeRiyosyaList and sorts them with cソート_利用者データ. It
''' then calls the header, detail and footer routines in page order. Those routines share instance
''' fields: gyou is the running row index, and stk_top is the vertical position of the next detail
''' row. The shared fields 利用者一覧印刷_ソート順 and 印刷日付 are read by the comparer, the header and the detail
''' rows, so callers must set them before printing.
''' </summary>
Public Class c印刷_利用者一覧
    Inherits cデータ_基本

    ''' <summary>
    ''' The selected value changes both the comparer's ordering and the title text that the header
    ''' prints.
    ''' </summary>
    Public Enum en印刷順
        氏名順
        保険者_被保険者番号順
        担当者_要介護度順
    End Enum
    ''' <summary>
    ''' Shared, so every instance and the nested comparer read the same order. The caller must set
    ''' it before calling Exec利用者一覧印刷.
    ''' </summary>
    Public Shared 利用者一覧印刷_ソート順 As en印刷順 = (en印刷順.氏名順)

#Region "■■■ 印刷実行 ■■■"

    ''' <summary>
    ''' Shared print date. The header prints it, and the detail rows measure the month count from it
    ''' to each certification end date.
    ''' </summary>
    Public Shared 印刷日付 As Date = Nothing

    ''' <summary>
    ''' Index of the current user in the sorted list. It is the loop variable in Exec利用者一覧印刷, and 明細
    ''' reads it for the row number, the page-break line style and the closing head count.
    ''' </summary>
    Dim gyou As Integer
    Dim p_cnt As Integer
    ''' <summary>
    ''' Y coordinate of the next detail row. The header sets it just below the column headings, and
    ''' each detail row reads it and advances it by 46 (row height 40 plus a 6 gap).
    ''' </summary>
    Dim stk_top As Integer
    Dim kk As Integer

    ''' <summary>
    ''' Returns the runtime type of the instance rather than a fixed type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Runs the whole print. With zero matching users the loop body never runs, loop_gyou stays 0,
    ''' and no page is added.
    ''' </summary>
    Public Sub Exec利用者一覧印刷()

        Dim riyosyaList As List(Of cCashRiyosya)
        ' The list is already filtered by service type, birth month, insurance, care level and
        ' staff.
        riyosyaList = makeRiyosyaList()

        ' The comparer reads 利用者一覧印刷_ソート順 on every comparison, so the shared order must not change
        ' during the sort.
        riyosyaList.Sort(New cソート_利用者データ)

        Dim ppCell As c印刷_Cell = Nothing
        Dim pdList_印刷データリスト As List(Of c印刷_Cell) = Nothing
        Dim loop_gyou As Integer
        Dim p_Page As Integer
        Dim endOfTop As Integer

        '★各行ループ
        For gyou = 0 To riyosyaList.Count - 1

            Dim cr As cCashRiyosya = riyosyaList(gyou)

            ' A new page starts on the first row and after every 50 rows. For 120 users this gives
            ' pages of 50, 50 and 20 rows, numbered 1 to 3.
            If loop_gyou = 0 OrElse 50 = loop_gyou Then
                ' The previous page is closed only when there is one. On the very first row there
                ' is nothing to finish.
                If 0 < loop_gyou Then
                    'フッタ…
                    print利用者一覧_フッタ(pdList_印刷データリスト, riyosyaList.Count, p_Page, gyou = riyosyaList.Count - 1, ppCell)

                    '…で、前ページは終わり
                    m印刷処理.PrintDataListOfList.Add(pdList_印刷データリスト)
                End If
                '<<新しいページ>>

                pdList_印刷データリスト = New List(Of c印刷_Cell)
                'ヘッダー 印刷()
                print利用者一覧_ヘッダ(pdList_印刷データリスト, endOfTop)

                ' The page row counter resets here and is incremented just below, so it holds 1 to
                ' 50 while detail rows are written.
                loop_gyou = 0
                p_Page += 1
            End If

            ' Counting before the detail call keeps loop_gyou equal to the number of rows already
            ' placed on this page.
            loop_gyou += 1

            ' The isLast flag makes the detail routine draw the bold closing line and the head
            ' count on the final user only.
            print利用者一覧_明細(cr, pdList_印刷データリスト, endOfTop, gyou = riyosyaList.Count - 1, ppCell)

        Next

        ' The loop adds a page only when the next page starts, so the final page, full or partial,
        ' must be closed and added here.
        If 0 < loop_gyou Then
            'フッタ…
            print利用者一覧_フッタ(pdList_印刷データリスト, riyosyaList.Count, p_Page, True, ppCell)

            '…で、前ページは終わり
            m印刷処理.PrintDataListOfList.Add(pdList_印刷データリスト)
        End If

    End Sub
#End Region

#Region "■■■ 印刷データ 選択 ■■■"
    ''' <summary>
    ''' Returns the cached users that pass every filter. Each returned user also gets the print-only
    ''' properties that the sort and the detail rows read.
    ''' </summary>
    Private Function makeRiyosyaList() As List(Of cCashRiyosya)
        Dim ret As List(Of cCashRiyosya) = New List(Of cCashRiyosya)

        Dim sqlText As FCLib.cSqlString = New FCLib.cSqlString()

        ' Filtering by service type applies only when a type is selected. An empty value and "00"
        ' both mean every type.
        If "" <> PropIni_.PrintOption利用者一覧_サービス種類str AndAlso "00" <> PropIni_.PrintOption利用者一覧_サービス種類str Then

            ' Collects the main plan keys of the target month, leaving out plans whose state is
            ' '試算'. Only users with such a plan can pass the service-type filter.
            Dim planSql As FCLib.cSqlString = New FCLib.cSqlString()

            '当月予定「新規登録」されていないプランを排除す
            For Each adoObj As FCLib.cAdo In New FCLib.SelectAll("T_予定管理_月単位情報", "[ケアプラン_対象年月] = '" & FCLib.PropIni.PrintOption利用者一覧_対象年月 & "' And [ケアプラン_状態] <> '試算'", "", fc.AdoObj_Seq)
                Dim sqlText2 As String = adoObj.GetString("PK_プラン_メイン")
                planSql.Add(sqlText2, True, "'", ",", "")
            Next

            ' With no plan found, no user key is collected, and sqlText stays empty.
            If planSql.IsEmpty Then
            Else

                ' Besides the selected type, the query also matches its preventive counterpart and
                ' every related 総合支援 type.
                Dim yosoHs_syurui As String = c請求_基本.Get居宅To予防_サービス種類(PropIni_.PrintOption利用者一覧_サービス種類str)
                Dim 総合支援_syurui() As String = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて(PropIni_.PrintOption利用者一覧_サービス種類str)

                ' Type 78 has its counterpart types looked up as if "15" were selected. The
                ' selected value itself is still used as the first match.
                If 78 = fc.ToInt(PropIni_.PrintOption利用者一覧_サービス種類str, False) Then
                    yosoHs_syurui = c請求_基本.Get居宅To予防_サービス種類("15")
                    総合支援_syurui = c請求_基本.Get居宅Or予防To総合支援_サービス種類すべて("15")
                End If

                Dim sqlText3 As String = ""

                ' In 居宅支援 mode only the first two characters of 対象_サービス種類 are matched. Otherwise
                ' each type must also belong to the office that mCashManager returns for that
                ' type.
                If fc.Is居宅支援モード Then
                    If 0 = 総合支援_syurui.Length Then
                        sqlText3 &= String.Format("(SubString([対象_サービス種類],1,2) = '{0}' Or SubString([対象_サービス種類],1,2) = '{1}') ", PropIni_.PrintOption利用者一覧_サービス種類str, yosoHs_syurui)
                    Else
                        Dim syurui_strs As String = ""
                        Dim z As Integer
                        For z = 0 To 総合支援_syurui.Length - 1
                            If z > 0 Then
                                syurui_strs &= ","
                            End If
                            syurui_strs &= "'" & 総合支援_syurui(z) & "'"
                        Next
                        ' The related types are joined into a quoted, comma-separated IN list, for
                        ' example 'A1','A2'.
                        sqlText3 &= String.Format("(SubString([対象_サービス種類],1,2) = '{0}' Or SubString([対象_サービス種類],1,2) = '{1}' Or SubString([対象_サービス種類],1,2) in ({2})) ", PropIni_.PrintOption利用者一覧_サービス種類str, yosoHs_syurui, syurui_strs)
                    End If
                Else
                    If 0 = 総合支援_syurui.Length Then
                        sqlText3 &= String.Format("((SubString([対象_サービス種類],1,2) = '{0}' And [FK_サービス事業所] = '{2}') Or  (SubString([対象_サービス種類],1,2) = '{1}' And [FK_サービス事業所] = '{3}')) ", PropIni_.PrintOption利用者一覧_サービス種類str, yosoHs_syurui, mCashManager.認証適用後のサービス種類別自社FK_事業所List(PropIni_.PrintOption利用者一覧_サービス種類str), mCashManager.認証適用後のサービス種類別自社FK_事業所List(yosoHs_syurui))
                    Else
                        ' The opening parenthesis stays open here so each related type can be
                        ' appended as one more Or branch. The ")" below then closes the whole
                        ' group.
                        sqlText3 &= String.Format("((SubString([対象_サービス種類],1,2) = '{0}' And [FK_サービス事業所] = '{2}') Or  (SubString([対象_サービス種類],1,2) = '{1}' And [FK_サービス事業所] = '{3}')  ", PropIni_.PrintOption利用者一覧_サービス種類str, yosoHs_syurui, mCashManager.認証適用後のサービス種類別自社FK_事業所List(PropIni_.PrintOption利用者一覧_サービス種類str), mCashManager.認証適用後のサービス種類別自社FK_事業所List(yosoHs_syurui))
                        For Each s As String In 総合支援_syurui
                            Dim sqlText4 As String = String.Format(" Or (SubString([対象_サービス種類],1,2) = '{0}' And [FK_サービス事業所] = '{1}')", s, mCashManager.認証適用後のサービス種類別自社FK_事業所List(s))
                            sqlText3 &= sqlText4
                        Next

                        sqlText3 &= ")"
                    End If
                End If

                ' Adds a condition on FK_プラン_メイン built from the plan keys collected above. This
                ' limits the schedule rows to plans of the target month.
                sqlText3 &= planSql.Text("FK_プラン_メイン", True, False)

                ' Each matching schedule row adds its FK_利用者 to sqlText, which the user loop below
                ' looks up with IsFind.
                For Each adoObj2 As FCLib.cAdo In New FCLib.SelectAll("T_予定管理_居宅月間", sqlText3, "", fc.AdoObj_Seq)
                    Dim fk_riyosya2 As String = adoObj2.GetString("FK_利用者")
                    sqlText.Add(fk_riyosya2, True, "'", ",", "")
                Next
            End If
        End If

        ' Users are taken from the in-memory cache, not from a new query. Each one is either
        ' skipped with Continue For or added once.
        For Each ad_riyosya As cCashRiyosya In mCashManager.mRiyosya '利用者調査用KEY
            With ad_riyosya
                ' Skips missing entries and entries without a key before any property is read.
                If ad_riyosya Is Nothing OrElse "" = ad_riyosya.PK_Key Then Continue For
                If False = ad_riyosya.IsYuko Then Continue For

                ' With the 自社サービス提供なし option set, users flagged in slot 0 of 対象_サービス種類 are left
                ' out.
                If FCLib.PropIni.PrintOption利用者台帳_自社サービス提供なし AndAlso .対象_サービス種類(0) = True Then
                    '自分を除く・居宅支援（自社サービス提供なし）
                    Continue For
                End If

                'サービス種類指定あり＆抽出結果になければ排除する
                If "" = PropIni_.PrintOption利用者一覧_サービス種類str OrElse "00" = PropIni_.PrintOption利用者一覧_サービス種類str Then
                Else
                    ' A user is kept only when a schedule row in the query above carries their
                    ' key.
                    If sqlText.IsFind(.PK_Key) Then
                    Else
                        Continue For
                    End If
                End If

                '対象月が誕生月の利用者のみ印刷する
                If FCLib.PropIni.PrintOption利用者一覧_対象月が誕生月の利用者のみ印刷する Then
                    ' Compares months only, so a birth date in any year matches. Target year-month
                    ' 202404 keeps everyone born in April.
                    If fc.d日付関係.西暦M_Int(.birth) = fc.d日付関係.西暦M_Int(fc.d日付関係.西暦YM_Int2Date月初(FCLib.PropIni.PrintOption利用者一覧_対象年月)) Then
                    Else
                        Continue For
                    End If
                End If

                Dim hkn As cCashHokensyo = Nothing
                ' Takes the insurance record in effect today. The record is used below without a
                ' Nothing check.
                hkn = ad_riyosya.GetHokensyoInf(fc.d日付関係.当日(False), False, "")

                If hkn.HihoNo = "" Then
                    ' When nothing is in effect today, falls back to the record in effect on
                    ' 12/31/2099, so a later certification can still be picked up.
                    hkn = ad_riyosya.GetHokensyoInf(#12/31/2099#, False, "")
                End If

                If m認証.Is医療訪問看護 Then
                Else
                    ' Outside the 医療訪問看護 mode, a user with no insured number is dropped only when
                    ' they also have no medical insurance today and no medical public-expense
                    ' record for this month.
                    If hkn.HihoNo = "" Then

                        Dim itiranIryo As List(Of cデータ_利用者_医療保険_被保) = .GetHokensyoInf_IryoN(fc.d日付関係.当日(False))

                        If itiranIryo Is Nothing OrElse 0 = mAdo.Null2Int(itiranIryo.Count) Then
                            '医療保険にもない場合のみ排除する
                            Dim ll As List(Of cデータ_利用者_医療保険_公費) = .GetKohiInf_IryoN(fc.d日付関係.月初(fc.d日付関係.当日(False)), Nothing, 190001)

                            If ll Is Nothing OrElse 0 = mAdo.Null2Int(ll.Count) Then
                                Continue For
                            End If
                        End If

                    End If
                End If

                ' An empty selection disables this filter. Otherwise the care level must match
                ' exactly.
                If "" <> d利用者一覧印刷.選択済み_要介護度 AndAlso d利用者一覧印刷.選択済み_要介護度 <> hkn.Yokaigodo Then
                    Continue For
                End If
                ' Same rule for the staff code: empty means every staff member.
                If "" <> d利用者一覧印刷.選択済み_担当者コード AndAlso d利用者一覧印刷.選択済み_担当者コード <> .TantosyaId Then
                    Continue For
                End If
                '950_1671

                '印刷用プロパティ
                .印刷ソート用_保険者_被保番号 = Right("000000" & hkn.HokensyaNo, 6) & "_" & Right("0000000000" & hkn.HihoNo, 10)

                ' These print-only copies are what the detail rows and the care-level sort read,
                ' instead of the insurance record.
                .印刷用_有効期間_開始 = hkn.kaisibi
                .印刷用_有効期間_終了 = hkn.syuryoBi
                .印刷用_要介護度 = hkn.Yokaigodo
                .印刷用_認知症度 = hkn.認知症

                ret.Add(ad_riyosya)


            End With
            ' Called once per user so that long lists yield to the UI loop between users.
            fc._DoEvents()
        Next

        Return ret
    End Function
#End Region

#Region "■■■ 印刷(ヘッダー…メインタイトル、タイトル行 ■■■"
    ''' <summary>
    ''' Adds the page title, print date, optional birth month and service-type notes, the grey band,
    ''' and the column headings. It ends with a bold rule and sets stk_top for the first detail row.
    ''' </summary>
    Private Sub print利用者一覧_ヘッダ(pdList As List(Of c印刷_Cell), ByRef endOfTop As Integer)

        ' Positions are in print units. The column x values here are kept equal to those in
        ' print利用者一覧_明細 so headings line up with the data.
        Dim bbcolor As Color = Color.FromArgb(212, 212, 212)
        Const MAX_X As Integer = 1700

        Const TOP_Y As Integer = 50

        'X座標  3.6mm  10
        Const col0 As Integer = 0
        Const col1 As Integer = 80
        Const col2 As Integer = 200
        Const col3 As Integer = 380
        Const col4 As Integer = 580
        Const col5 As Integer = 780
        Const col6 As Integer = 830
        Const col7 As Integer = 1080
        Const col8 As Integer = 1150
        Const col9 As Integer = 1280
        Const col10 As Integer = 1530
        Const col11 As Integer = 1570

        '＜1行目＞
        Dim pdCell As c印刷_Cell = New c印刷_Cell

        pdList.Add(pdCell)

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .WithUnderLine = 4
            ' When no branch matches, the title cell keeps whatever Text1 the new cell starts
            ' with.
            If 利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.氏名順 Then
                .Text1 = "   利 用 者 一 覧 (名前順)   "
            ElseIf 利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.保険者_被保険者番号順 Then
                .Text1 = "   利 用 者 一 覧 (保険者番号・被保険者番号順)   "
            ElseIf 利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.担当者_要介護度順 Then
                .Text1 = "   利 用 者 一 覧 (担当者・要介護度順)   "
            End If
            .TextAlignH = 0
            .TextAlignV = 4
            .NoFrame = True
            .left = 100
            .top = 170
            .height = 0
            .width = MAX_X

        End With

        pdCell = New c印刷_Cell

        pdList.Add(pdCell)

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(印刷日付, "")
            .TextAlignH = 0
            .TextAlignV = 4
            .NoFrame = True
            ' Right-aligned area for the print date: 1700 - 450 = 1250.
            .left = MAX_X - 450
            .top = 70
            .height = 50
            .width = 0
        End With

        ' The month and service-type cells are copied from the date cell, so they take its font
        ' and alignment before the values below override them.
        Dim CCell As c印刷_Cell = pdCell
        Dim monthCell As c印刷_Cell = pdCell.CellCopy(pdList, _
                                                      en.印刷セル_コピー方向.下方向)
        With monthCell
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .left = 0
            .top = 26
            .height = 40

            ' The birth-month note appears only when the birth-month filter is on, matching the
            ' filter in makeRiyosyaList.
            If FCLib.PropIni.PrintOption利用者一覧_対象月が誕生月の利用者のみ印刷する Then
                .Text1 = "誕生月：" & fc.d日付関係.西暦M_Int(fc.d日付関係.西暦YM_Int2Date月初(FCLib.PropIni.PrintOption利用者一覧_対象年月)) & "月"
            End If
        End With

        Dim syuruiCell As c印刷_Cell = monthCell.CellCopy(pdList, _
                                                         en.印刷セル_コピー方向.右方向)
        With syuruiCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.上詰_左詰
            If "" <> PropIni_.PrintOption利用者一覧_サービス種類str AndAlso "00" <> PropIni_.PrintOption利用者一覧_サービス種類str Then

                Dim yosou_syurui As String
                ' Type 78 uses its own counterpart lookup here, unlike the query, which looks up
                ' "15" instead.
                If "78" = PropIni_.PrintOption利用者一覧_サービス種類str Then
                    yosou_syurui = c請求_基本.Get居宅To予防_サービス種類_For78(PropIni_.PrintOption利用者一覧_サービス種類str)
                Else
                    yosou_syurui = c請求_基本.Get居宅To予防_サービス種類(PropIni_.PrintOption利用者一覧_サービス種類str)
                End If

                .Text1 = "指定サービス種類：" & c請求_基本.Getサービス種類名称(PropIni_.PrintOption利用者一覧_サービス種類str, en.Getサービス種類名称_オプション.短縮名, False)
                ' The counterpart is added only when it differs from the selected type. For 61 and
                ' 65 the related A1 or A5 name is added as well.
                If yosou_syurui <> PropIni_.PrintOption利用者一覧_サービス種類str Then
                    If yosou_syurui = "61" Then
                        .Text1 &= " (" & c請求_基本.Getサービス種類名称(yosou_syurui, en.Getサービス種類名称_オプション.短縮名, False) & "、" & c請求_基本.Getサービス種類名称("A1", en.Getサービス種類名称_オプション.短縮名, False) & " も含む)"
                    ElseIf yosou_syurui = "65" Then
                        .Text1 &= " (" & c請求_基本.Getサービス種類名称(yosou_syurui, en.Getサービス種類名称_オプション.短縮名, False) & "、" & c請求_基本.Getサービス種類名称("A5", en.Getサービス種類名称_オプション.短縮名, False) & " も含む)"
                    Else
                        .Text1 &= " (" & c請求_基本.Getサービス種類名称(yosou_syurui, en.Getサービス種類名称_オプション.短縮名, False) & " も含む)"
                    End If
                End If

            End If

        End With


        Dim wdt As Integer = MAX_X - col0


        '枠＞
        pdCell = New c印刷_Cell

        pdList.Add(pdCell)

        ' The grey filled band sits at y 200 with height 20 across the full width, without a
        ' frame.
        With pdCell
            '＜3行目＞
            .NoFrame = True
            .BackColor = bbcolor '塗りつぶし 

            .left = col0
            .top = 200
            .height = 20
            .width = wdt
        End With
        '枠＜

        '2行目＞
        pdCell = New c印刷_Cell

        pdList.Add(pdCell)

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "　　保険者・被保険者番号"
            .TextAlignH = 0
            .NoFrame = True

            ' The heading cells share the top of 240 and the height of 40. Each copy below sets
            ' only its own left and text.
            .left = col0 + 20
            .top = 200 + 40
            .height = 40
            .width = 0

        End With

        CCell = pdCell
        Dim bbCell As c印刷_Cell = pdCell
        ' Each copy is made to the left of the previous cell with CellCopy, and its left is then
        ' set explicitly to the column constant.
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col3 + 30
            .Text1 = "氏名"
        End With
        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)
        With pdCell
            ' This option swaps the ﾌﾘｶﾞﾅ heading for flag columns, matching what 明細 writes in
            ' that column.
            If FCLib.PropIni.PrintOption利用者一覧_フリガナのかわりに独居などを印刷する Then
                .left = col4 - 18 + 6
                .Text1 = "山間 認知 独居"
            Else
                .left = col4 + 30
                .Text1 = "ﾌﾘｶﾞﾅ"
            End If
        End With
        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col5 - 10 + 6
            .Text1 = "性別"
        End With
        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)
        With pdCell
            .left = col6 + 30
            .Text1 = "生年月日"
        End With
        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col7 - 10
            .Text1 = "年齢"
        End With
        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col8
            .Text1 = "要介護度"
        End With

        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)
        With pdCell
            .left = col9
            .Text1 = "認定有効・直近月数"
        End With
        CCell = pdCell
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col11
            .Text1 = "担当者"
        End With
        CCell = pdCell

        ' The first detail row starts 46 below the top of the heading row. That is the 40 row
        ' height plus the same 6 gap used between detail rows.
        stk_top = pdCell.top + 40 + 6

        'ヘッダー中心線より 上… FrameをLightにして、線を短めにする
        pdCell = pdCell.CellCopy(CCell, pdList, _
                                 en.印刷セル_コピー方向.同位置, 1)
        ' Turns the copy into a horizontal rule: height 0, starting at col0 and spanning to MAX_X,
        ' placed at the bottom edge of the heading cell.
        With pdCell
            .left = col0
            .AttrLine = True
            .FrameBold = 4
            .width = MAX_X - .left
            .top = .top + .height
            .height = 0
        End With

    End Sub
#End Region

#Region "■■■ 印刷(各明細行 ■■■"

    ''' <summary>
    ''' Adds one user's row at stk_top and advances stk_top. TopOfDetail is not read. On the last
    ''' user it also adds the total count and hands the final cell back through pLastCell.
    ''' </summary>
    Private Sub print利用者一覧_明細(cr As cCashRiyosya, pdList As List(Of c印刷_Cell), ByRef TopOfDetail As Integer, isLast As Boolean, ByRef pLastCell As c印刷_Cell)

        Dim bbcolor As Color = Color.FromArgb(212, 212, 212)
        Const MAX_X As Integer = 1700
        Dim col0 As Integer = 0
        Dim col1 As Integer = 80
        Dim col2 As Integer = 200
        Const col3 As Integer = 380
        Const col4 As Integer = 580
        Const col5 As Integer = 780
        Const col6 As Integer = 830
        Const col7 As Integer = 1080
        Const col8 As Integer = 1150
        Const col9 As Integer = 1280
        Const col10 As Integer = 1530
        Const col11 As Integer = 1570

        Dim col_Iryo As Integer = 0

        ' The 医療訪問看護 mode narrows the first columns to make room for a "医" marker column at 180 +
        ' 180 = 360.
        If m認証.Is医療訪問看護 Then
            col0 = 0
            col1 = 60
            col2 = 180

            col_Iryo = col2 + 180

        End If

        Dim pdCell As c印刷_Cell

        pdCell = New c印刷_Cell

        pdList.Add(pdCell)

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.上詰_左詰
            .TextAlignV = en.印刷セル_テキスト印刷位置.右下_左詰
            .NoFrame = True
            .left = col0
            If m認証.Is医療訪問看護 Then
                ' Row number is gyou + 1 in a fixed half-width field, 3 wide in the medical mode
                ' and 4 wide otherwise. Numbers continue across pages instead of restarting.
                .Text1 = fc.s文字関係.To文字列_半角文字数桁固定((gyou + 1), 3, False)
            Else
                .Text1 = fc.s文字関係.To文字列_半角文字数桁固定((gyou + 1), 4, False)
            End If
            ' The row is placed at the shared cursor, and the cursor is advanced right after.
            ' Skipping that step would print every row on the same line.
            .top = stk_top
            .height = 40
            .width = 0
        End With

        Dim CCell As c印刷_Cell = pdCell
        stk_top = pdCell.top + 40 + 6
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col1
            If m認証.Is医療訪問看護 AndAlso "000000_0000000000" = cr.印刷ソート用_保険者_被保番号 Then
                .Text1 = "   -"
            Else
                ' Takes the insurer part before "_" of the key built in makeRiyosyaList, for
                ' example "001234" from "001234_0000056789".
                .Text1 = (Mid(cr.印刷ソート用_保険者_被保番号, 1, InStr(cr.印刷ソート用_保険者_被保番号, "_") - 1))
            End If
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col2
            If m認証.Is医療訪問看護 AndAlso "000000_0000000000" = cr.印刷ソート用_保険者_被保番号 Then
                .Text1 = "    -"
                .TextAlignH = 0
            Else
                ' Takes the insured number after "_", for example "0000056789".
                .Text1 = (Mid(cr.印刷ソート用_保険者_被保番号, InStr(cr.印刷ソート用_保険者_被保番号, "_") + 1))
            End If

        End With

        If m認証.Is医療訪問看護 Then
            pdCell = pdCell.CellCopy(pdCell, pdList, _
                                     en.印刷セル_コピー方向.左方向, 1)

            With pdCell
                .left = col_Iryo
                ' The "医" marker cell is still added when there is no medical insurance, just with
                ' no text set, which keeps the cell sequence the same.
                If cr.is医療あり(Nothing) = True Then
                    .FontSet(6, "ＭＳ ゴシック", False, False)
                    .Text1 = "医"
                End If
            End With

        End If

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col3
            .FontSet(9, "ＭＳ ゴシック", False, False)
            ' Name is cut to 12 half-width characters so it cannot run into the next column.
            .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(cr.simei, 12, False)
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            If FCLib.PropIni.PrintOption利用者一覧_フリガナのかわりに独居などを印刷する Then
                .left = col4 - 6

                ' Flag text: " 山" or a full-width blank, then the dementia level padded and cut to
                ' 4 half-width characters, then "独" or a full-width blank. Each flag keeps a fixed
                ' width under its heading.
                Dim ss As String = ""
                If cr.Is中山間地域に居住 Then
                    ss &= " 山"
                Else
                    ss &= " 　"
                End If
                ss &= "  " & fc.s文字関係.Mid_半角文字数指定(cr.印刷用_認知症度 & "    ", 4, False) & " "
                If cr.Is独居高齢者 Then
                    ss &= "独"
                Else
                    ss &= "　"
                End If

                .Text1 = ss


            Else
                .left = col4
                ' Kana surname and given name joined by a space and cut to 12 characters.
                .Text1 = Mid(cr.KanaSei & " " & cr.KanaMei, 1, 12)
            End If
        End With


        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col5
            ' Only the first character of the sex value is printed.
            .Text1 = (Mid(cr.seibetu, 1, 1))
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col6
            .Text1 = fc.d日付関係.和暦YMD(cr.birth, False)
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col7 + 5
            ' Age from the birth date, formatted to 3 half-width characters.
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(fc.d日付関係.年齢(cr.birth, Nothing), 3, False)
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col8
            ' "事業対象者" is shortened to "事業" to fit the narrow care-level column. Other levels print
            ' as stored.
            If cr.印刷用_要介護度 = "事業対象者" Then
                .Text1 = "事業"
            Else
                .Text1 = cr.印刷用_要介護度
            End If
        End With


        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col9
            ' Certification end date in wareki. The last argument is the blank template used when
            ' no date is given.
            .Text1 = fc.d日付関係.__和暦YMD_印刷用_年号の後に空白無し_無期限対応(cr.印刷用_有効期間_終了, "", "　　  年  月  日")
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col10 + 10
            If mAdo.isNullDate(cr.印刷用_有効期間_終了) Then
            Else
                ' Shows the number of months from the print date to the end date only when it is
                ' 0, 1 or 2. DateDiff "m" counts month boundaries, so printing in April gives 2
                ' for an end in June, and an end in July (3) shows nothing.
                If DateDiff("m", 印刷日付, cr.印刷用_有効期間_終了) >= 0 And DateDiff("m", 印刷日付, cr.印刷用_有効期間_終了) < 3 Then
                    .Text1 = CInt(DateDiff("m", 印刷日付, cr.印刷用_有効期間_終了))
                End If

            End If
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.左方向, 1)

        With pdCell
            .left = col11
            ' Staff name is cut to its first 4 characters.
            .Text1 = (Mid(cr.TantosyaMei, 1, 4))
        End With

        CCell = pdCell

        ' A zero-height copy of the last cell becomes the underline of this row, drawn across the
        ' full width.
        pdCell = pdCell.CellCopy(pdCell, pdList, _
                                 en.印刷セル_コピー方向.同位置, 1)

        With pdCell
            '＜3行目＞
            '<<下線は明細ごとに出す>>
            .AttrLine = True

            If (0 = (gyou + 1) Mod 50) OrElse isLast Then
                '50行超えた、で改ページ
                '最終行で改ページ
                .FrameBold = 4
                .top = .top + .height + 5
            Else
                .FrameBold = 1
                .top = .top + .height
            End If
            .left = col0
            .width = MAX_X - .left
            .height = 0
        End With

        ' Only on the last user, a head count such as "120名" is placed 25 below a copy of the
        ' staff cell, in 11-point type at col1.
        If isLast = True Then
            'カウント列
            pdCell = pdCell.CellCopy(CCell, pdList, _
                                     en.印刷セル_コピー方向.下, 1)

            With pdCell
                .top = .top + 25
                .left = col1
                .Fontsize = 11
                .Text1 = (gyou + 1) & "名"

            End With
        End If

        ' The caller receives the last cell added and passes it on to the footer.
        pLastCell = pdCell

    End Sub
#End Region

#Region "■■■ 印刷(フッタ…ページ表示 ■■■"
    ''' <summary>
    ''' Adds only a centred page number such as "- 3 -" at a fixed spot near the bottom of the page.
    ''' </summary>
    Private Sub print利用者一覧_フッタ(pdList As List(Of c印刷_Cell), _
                                riyosyaCnt As Integer, pageNo As Integer, _
                                isLast As Boolean, pLastCell As c印刷_Cell)

        'ページ-------------------------------------
        Dim pdCell As c印刷_Cell = New c印刷_Cell
        pdList.Add(pdCell)

        With pdCell
            .NoFrame = True
            .top = 2750
            .left = 800
            .width = 100
            .TextAlignH = 1
            .Text1 = "- " & pageNo & " -"
        End With
    End Sub
#End Region

#Region "■■■ ソート ■■■"
    ''' <summary>
    ''' Orders users by the shared 利用者一覧印刷_ソート順. List.Sort calls it for pairs of cached users.
    ''' </summary>
    Private Class cソート_利用者データ
        Implements System.Collections.Generic.IComparer(Of cCashRiyosya)

        Public Function Compare(ByVal x As cCashRiyosya, ByVal y As cCashRiyosya) As Integer Implements System.Collections.Generic.IComparer(Of cCashRiyosya).Compare

            ' Nothing entries sort before any user, and two Nothing entries are equal.
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            Else
                If c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.氏名順 Then
                    ' Kana surname and given name pass through the shared name adjustment, then
                    ' compare by character code. Equal names fall through to the final Return 0.
                    Dim s1 As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.KanaSei & " " & x.KanaMei)
                    Dim s2 As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.KanaSei & " " & y.KanaMei)
                    If StrComp(s1, s2, CompareMethod.Binary) < 0 Then
                        Return -1
                    ElseIf StrComp(s1, s2, CompareMethod.Binary) > 0 Then
                        Return 1
                    End If

                ElseIf c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.保険者_被保険者番号順 Then

                    ' The padded key makes a plain string comparison order users by insurer number
                    ' first, then by insured number.
                    Dim s1 As String = x.印刷ソート用_保険者_被保番号

                    Dim s2 As String = y.印刷ソート用_保険者_被保番号

                    If s1 = s2 Then
                        Return 0
                    ElseIf s1 < s2 Then
                        Return -1
                    ElseIf s1 > s2 Then
                        Return 1
                    End If

                ElseIf c印刷_利用者一覧.利用者一覧印刷_ソート順 = c印刷_利用者一覧.en印刷順.担当者_要介護度順 Then

                    ' Staff comes first. Only users with the same TantosyaId go on to the
                    ' care-level rank.
                    If x.TantosyaId < y.TantosyaId Then
                        Return -1
                    ElseIf x.TantosyaId > y.TantosyaId Then
                        Return 1
                    End If

                    'ふりがな」順
                    Dim s1 As String

                    ' Care level becomes a rank: 要支援２ is 12, 要介護１ to ５ are 21 to 25, 事業対象者 is 31,
                    ' and every other value is 11, including 要支援１ and an empty level. So 要介護３ (23)
                    ' sorts before 事業対象者 (31).
                    Dim ladder1 As Integer = 11
                    Dim s2 As String

                    Dim ladder2 As Integer = 11

                    '要介護度(変換)
                    If x.印刷用_要介護度 = "要支援２" Then
                        ladder1 = 12
                    End If

                    If y.印刷用_要介護度 = "要支援２" Then
                        ladder2 = 12
                    End If
                    If x.印刷用_要介護度 = "要介護１" Then
                        ladder1 = 21
                    End If

                    If y.印刷用_要介護度 = "要介護１" Then
                        ladder2 = 21
                    End If

                    If x.印刷用_要介護度 = "要介護２" Then
                        ladder1 = 22
                    End If

                    If y.印刷用_要介護度 = "要介護２" Then
                        ladder2 = 22
                    End If

                    If x.印刷用_要介護度 = "要介護３" Then
                        ladder1 = 23
                    End If

                    If y.印刷用_要介護度 = "要介護３" Then
                        ladder2 = 23
                    End If

                    If x.印刷用_要介護度 = "要介護４" Then
                        ladder1 = 24
                    End If

                    If y.印刷用_要介護度 = "要介護４" Then
                        ladder2 = 24
                    End If

                    If x.印刷用_要介護度 = "要介護５" Then
                        ladder1 = 25
                    End If

                    If y.印刷用_要介護度 = "要介護５" Then
                        ladder2 = 25
                    End If

                    If x.印刷用_要介護度 = "事業対象者" Then
                        ladder1 = 31
                    End If
                    If y.印刷用_要介護度 = "事業対象者" Then
                        ladder2 = 31
                    End If

                    ' Equal ranks fall back to the adjusted kana name, so 要支援１ users and users
                    ' with no level are ordered by name together.
                    If ladder1 < ladder2 Then
                        Return -1
                    ElseIf ladder1 > ladder2 Then
                        Return 1
                        '同じなら
                    Else
                        '名前「いろは」順
                        s1 = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.KanaSei & " " & x.KanaMei)
                        s2 = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.KanaSei & " " & y.KanaMei)

                        If StrComp(s1, s2, CompareMethod.Binary) < 0 Then
                            Return -1
                        ElseIf StrComp(s1, s2, CompareMethod.Binary) > 0 Then
                            Return 1
                        End If
                        Return 0

                    End If

                End If

                ' Reached when the chosen order finds the two users equal, or when the sort order
                ' matches none of the three values.
                Return 0

            End If

        End Function
    End Class

#End Region

End Class
