' Builds and lays out the 様式7 benefit-detail list. print様式7_一覧表_DoPrint turns each recipient's
' records into one c様式7_一覧 row, setting addition and reduction marks from service codes and
' service names, and summing units and billed amounts into a footer object. It then passes the
' sorted rows to the job routine. The job routine pages rows 38 at a time and registers one cell
' list per page with m印刷処理. The header, detail and footer builders pass the running vertical
' position through a ByRef top value. Column sets and widths switch on 年月 at 201204 and 201504, so
' the header, detail and width functions must agree on column order; a separate region builds the
' older array-based list from flat records.
Option Strict Off
Option Explicit On
Imports fc.FCCalendar_クラス

Imports 請求明細
Imports fc.fcImage_Print
Imports fc.clsImage
Imports fc.clsData



Partial Public Class cListRecord

    ''' <summary>
    ''' Rebuilds List様式7_一覧 from scratch on each call, producing one row per recipient group plus a
    ''' footer with row count, unit total and billed total.
    ''' </summary>
    Sub print様式7_一覧表_DoPrint()

        '内容をめっけた
        List様式7_一覧 = New List(Of c様式7_一覧)
        Dim LRecFooterData As c様式7_一覧FooterData = New c様式7_一覧FooterData

        Dim ListRec As c様式7_一覧
        Dim Rec As cListRiyosyaRecords
        Dim wサービスコード As String
        Dim 明細 As cRecord
        ' Each Rec is one recipient; the header fields come from its 明細番号99 record, and the flags
        ' come from its detail list.
        For Each Rec In _MyList利用者毎_ソート(_MyList利用者毎)
            ListRec = New c様式7_一覧
            ListRec.保険者番号 = Rec.保険者番号
            ListRec.被保番号 = Rec.被保険者番号
            ListRec.要介護度 = Get要介護度From区分コード(Rec._My様式七_明細番号99レコード.要介護状態区分コード)
            ListRec.氏名 = Rec._My様式七_明細番号99レコード._被保険者氏名
            ListRec.氏名カナ = Rec._My様式七_明細番号99レコード._フリガナ

            Rec.ListOfRecord.Sort()

            For Each 明細 In Rec._My様式七_明細List
                If 明細 Is Nothing Then Continue For
                ' Takes up to six characters starting at the third, so a six-character code such
                ' as 996125 yields the four-character key 6125.
                wサービスコード = Mid(明細.サービスコード, 3, 6)
                ' Several codes write the same field (退院退所加算 is set by 6126, 6127, 6132 and 6143
                ' to 6146), so when a recipient has more than one, the detail processed last
                ' decides the mark.
                Select Case wサービスコード
                    Case "4001" : ListRec.初回加算 = "○"
                    Case "4002" : ListRec.特定加算 = "Ⅰ"
                    Case "4003" : ListRec.特定加算 = "Ⅱ"
                    Case "6125"
                        ' The same code 6125 fills a different column depending on the billing
                        ' month, because the 201204 and later layouts show 入院時情報連携加算 while the
                        ' older layout shows 医療連携加算.
                        If Val(年月) >= 201204 Then
                            ListRec.入院時情報連携加算 = "Ⅰ"
                        Else
                            ListRec.医療連携加算 = "○"
                        End If
                    Case "6126" : ListRec.退院退所加算 = "Ⅰ"
                    Case "6127" : ListRec.退院退所加算 = "Ⅱ"
                    Case "6128" : ListRec.認知症加算 = "○"
                    Case "6129" : ListRec.入院時情報連携加算 = "Ⅱ"
                    Case "6130" : ListRec.独居加算 = "○"

                    Case "6131" : ListRec.小規模連携加算 = "○"
                    Case "6132" : ListRec.退院退所加算 = "Ⅰイ"
                    Case "6143" : ListRec.退院退所加算 = "Ⅰロ"
                    Case "6144" : ListRec.退院退所加算 = "Ⅱイ"
                    Case "6145" : ListRec.退院退所加算 = "Ⅱロ"
                    Case "6146" : ListRec.退院退所加算 = "Ⅲ"

                    ' Holds a count rather than a mark, e.g. 日数_回数 of 2 gives "2回".
                    Case "6133" : ListRec.緊急時カンファレンス加算 = 明細.日数_回数 & "回"
                    Case "6134" : ListRec.複合サービス連携加算 = "○"
                    Case "6100" : ListRec.ターミナルケア加算 = "○"
                End Select


                ''サービスコードで判定はおこなわない
                If InStr(明細.サービス名称, "支援Ⅰ") > 0 Then
                    ' The support category is read from the service name in the order Ⅰ, Ⅱ, Ⅲ; a
                    ' later detail whose name matches overwrites an earlier value, and a name
                    ' matching none leaves the field unchanged.
                    ListRec.支援費区分 = "Ⅰ"
                ElseIf InStr(明細.サービス名称, "支援Ⅱ") > 0 Then
                    ListRec.支援費区分 = "Ⅱ"
                ElseIf InStr(明細.サービス名称, "支援Ⅲ") > 0 Then
                    ListRec.支援費区分 = "Ⅲ"
                End If

                ' Any service name containing 山 anywhere marks the recipient, and the same
                ' substring rule applies to 運 below; once set, a mark stays for the whole
                ' recipient.
                If InStr(明細.サービス名称, "山") > 0 Then
                    ListRec.中山間地域 = "○"
                End If

                If InStr(明細.サービス名称, "運") > 0 Then
                    ListRec.運営基準減算 = "○"
                End If

            Next

            ' An empty notification date prints blank; otherwise the yyyymmdd text is parsed and
            ' shown as a Japanese-era date.
            If Rec._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日 <> "" Then
                ListRec.届出年月日 = fc.d日付関係.和暦YMD(fc.d日付関係.ParseYYYYMMDD(Rec._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日))
            Else
                ListRec.届出年月日 = ""
            End If

            ' Val turns an empty or non-numeric total into 0, so such recipients add nothing to
            ' the footer totals.
            ListRec.単位数合計 = Val(Rec._My様式七_明細番号99レコード.単位数合計)
            LRecFooterData.単位数全合計 += ListRec.単位数合計
            ListRec.保険請求額 = Val(Rec._My様式七_明細番号99レコード.請求金額)
            LRecFooterData.請求金額全合計 += ListRec.保険請求額

            ' The footer count is the number of recipient rows, not the number of detail records.
            LRecFooterData.件数 += 1
            List様式7_一覧.Add(ListRec)
        Next

        ' Sorting uses c様式7_一覧's own ordering and happens after the totals are summed, so the
        ' footer does not depend on row order.
        List様式7_一覧.Sort()
        print様式7_一覧表_JOB印刷(List様式7_一覧, LRecFooterData)

    End Sub

    ''' <summary>
    ''' Pages are kept as separate cell lists inside m印刷処理.PrintDataListOfList; the header, detail
    ''' and footer builders all append to whichever list is current.
    ''' </summary>
    Private Sub print様式7_一覧表_JOB印刷(List様式7_一覧 As List(Of c様式7_一覧), FooterData As c様式7_一覧FooterData)
        Dim intCnt, PrintTop, PageCnt As Integer
        Dim L一覧Cells As New List(Of c印刷_Cell)
        PrintTop = 0

        For Each 一覧 In List様式7_一覧
            ' A new page starts at rows 0, 38, 76 and so on, so 80 rows make three pages holding
            ' 38, 38 and 4 rows.
            If intCnt Mod 38 = 0 Then
                L一覧Cells = New List(Of c印刷_Cell)
                m印刷処理.PrintDataListOfList.Add(L一覧Cells)
                PageCnt = PageCnt + 1
                print様式7_一覧表_Header(L一覧Cells, PageCnt, PrintTop)
            End If

            ' intCnt counts rows across all pages, not per page; the detail builder uses it only
            ' for stripe parity.
            print様式7_一覧表_Detail(L一覧Cells, intCnt, 一覧, PrintTop)
            intCnt = intCnt + 1
        Next

        ' The footer is appended to the last page's list. With no rows, no page list is registered
        ' and the footer goes only into the initial list.
        print様式7_一覧表_Footer(L一覧Cells, PageCnt, PrintTop, FooterData)

    End Sub

    ''' <summary>
    ''' Lays out the page-top block and one row of column headings, then returns through IntRefTop
    ''' the y position where the first detail row must start.
    ''' </summary>
    Private Sub print様式7_一覧表_Header(pdList As List(Of c印刷_Cell), PageNo As Integer, ByRef IntRefTop As Integer)
        Dim ItemText() As String
        Dim intCnt, wLeft, left As Integer
        Dim vDate As Date '表題用
        Dim Printtexts(0) As String

        wLeft = 1270
        left = 60

        Dim VBcell As c印刷_Cell
        Dim top As Integer = 0
        VBcell = New c印刷_Cell
        pdList.Add(VBcell)
        With VBcell
            .Text1 = "様式番号 ０７"
            ' The form label gains an "の２" suffix only for the 様式七の二 exchange type.
            If 交換情報識別番号 = num識別番号.様式七の二 Then
                .Text1 = .Text1 & "の２"
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = (left + 1050 + 400)
            .top = top + 50
            .width = 0
        End With

        ' The copy is placed one step below the form label; it then drops the frame and shows the
        ' office number with its 43 name.
        VBcell = VBcell.CellCopy(VBcell, pdList, en.印刷セル_コピー方向.下, 1)
        With VBcell
            .NoFrame = True
            .Text1 = 事業所番号 & " " & m共通情報.FC事業所情報データ.Get事業所情報FromNo(事業所番号, "43").Get個別名称("43")
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .top += 50
            .height = 0
            .width = m共通情報.printWidth
        End With

        ' 年月 is read as yyyymm, e.g. "201504" becomes 2015/04/01, which feeds the month text in
        ' the title.
        vDate = CDate(Mid(年月, 1, 4) & "/" & Mid(年月, 5, 2) & "/01")

        '2)タイトル
        Printtexts(0) = "給付明細内容一覧" & "（" & m共通情報.Print対象年月_文字列設定(vDate) & " 月分）"
        VBcell = New c印刷_Cell
        pdList.Add(VBcell)
        With VBcell
            .Text1 = Printtexts(0)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = left + 0
            .top = top + 50
            .height = 40
            .width = 0
        End With

        VBcell = New c印刷_Cell
        pdList.Add(VBcell)
        With VBcell
            .Text1 = "介護支援 "
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            ' Right-aligned with its left set to printWidth, so this label and the page number
            ' copied below it sit against the right edge.
            .left = m共通情報.printWidth
            .top = top + 50
            .height = 0
        End With

        VBcell = VBcell.CellCopy(VBcell, pdList, en.印刷セル_コピー方向.下, 1)
        With VBcell
            .top = VBcell.top + 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8 : .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = PageNo & " "
        End With

        ' ltop remembers the first cell of the current row so a new row can be copied below it;
        ' headings start 20 below the page number cell.
        Dim ltop As c印刷_Cell = VBcell
        Dim ttop As Integer = VBcell.top + 20
        ' The three heading sets have 17, 19 and 17 columns; their order must match the detail
        ' arrays and the width functions index for index.
        If Val(年月) >= 201504 Then
            ItemText = {"保険者番号", "被保険者番号", "氏名", "届出年月日", "支援費", "要介護度",
                "初回", "退院退所", "中山間利用", "入院連携", "緊急カンファ", "小規模連携", "看護小規模", "運営基準減算",
                "ﾀｰﾐﾅﾙｹｱ",
                "単位数", "請求金額"}
        ElseIf Val(年月) >= 201204 Then
            ItemText = {"保険者番号", "被保険者番号", "氏名", "届出年月日", "支援費", "要介護度",
                "初回", "退院退所", "認知症", "独居", "中山間利", "入院連携", "緊急カン", "小規連携", "複合連携", "運営基準",
                "ﾀｰﾐﾅﾙｹｱ",
                "単位数", "請求金額"}
        Else
            ItemText = {"保険者番号", "被保険者番号", "氏名", "届出年月日", "支援費", "要介護度", "中山間", "初回", "特定", "医療", "退院退所", "認知症", "独居", "小規模",
        "ﾀｰﾐﾅﾙｹｱ",
        "単位数", "請求金額"}
        End If

        Dim it As String
        For Each it In ItemText
            top = ttop
            ' intCnt only increases, so only the first heading starts a new row below ltop, and
            ' every other heading is copied to the right on the same row.
            If intCnt = 0 Then
                '行の先頭
                VBcell = VBcell.CellCopy(ltop, pdList, en.印刷セル_コピー方向.下, 1)
                VBcell.left = 0
                ltop = VBcell
            Else
                '同じ行
                VBcell = VBcell.CellCopy(VBcell, pdList, en.印刷セル_コピー方向.右, 1)
            End If
            With VBcell
                .top = top
                .height = 40
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = it
                If Val(年月) >= 201504 Then
                    .width = print様式7_201504_枠width(intCnt)
                    ' In the two newer layouts, columns 6 to 16 use a smaller font so the narrower
                    ' addition headings fit.
                    If intCnt >= 6 And intCnt <= 16 Then
                        .Fontsize = 8
                    End If
                ElseIf Val(年月) >= 201204 Then
                    .width = print様式7_201204_枠width(intCnt)
                    If intCnt >= 6 And intCnt <= 16 Then
                        .Fontsize = 8
                    End If
                Else
                    .width = print様式7_枠width(intCnt)
                End If
                .TextAlignV = en.印刷セル_テキスト印刷位置.センター
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            intCnt = intCnt + 1
        Next

        '１行下へ
        VBcell = VBcell.CellCopy(ltop, pdList, en.印刷セル_コピー方向.下, 1)
        ' A 5-high frame spanning the summed width of every column separates the headings from the
        ' detail rows.
        With VBcell
            .left = 0
            .height = 5
            .width = 0
            For intCnt = 0 To UBound(ItemText)
                If Val(年月) >= 201504 Then
                    .width += print様式7_201504_枠width(intCnt)
                ElseIf Val(年月) >= 201204 Then
                    .width += print様式7_201204_枠width(intCnt)
                Else
                    .width += print様式7_枠width(intCnt)
                End If
            Next
        End With
        ' The spacer's bottom becomes the top of the first detail row on this page.
        IntRefTop = VBcell.top + VBcell.height

    End Sub

    ''' <summary>
    ''' Column widths for months before 201204: 170+205+280+270+120, plus eleven columns of 140,
    ''' plus 185 for the amount, gives a row width of 2770.
    ''' </summary>
    Private Function print様式7_枠width(c As Integer) As Integer

        Select Case c
            Case 0 : Return 170 '保険者番号
            Case 1 : Return 205 '被番
            Case 2 : Return 280
            Case 3 : Return 270
            Case 4 : Return 120
            Case 16 : Return 185 '請求額集計欄
            Case Else : Return 140
        End Select

    End Function
    ''' <summary>
    ''' Widths for 201204 up to 201503; the 19 columns total 1157+11×122+120+155 = 2774.
    ''' </summary>
    Private Function print様式7_201204_枠width(c As Integer) As Integer

        Select Case c
            Case 0 : Return 167 '保険者番号
            Case 1 : Return 200 '被番
            Case 2 : Return 280
            Case 3 : Return 270
            Case 4 : Return 100
            Case 5 : Return 140
            Case 17 : Return 120
            Case 18 : Return 155 '請求額集計欄
            Case Else : Return 122
        End Select

    End Function
    ''' <summary>
    ''' Widths for 201504 and later; the 17 columns total 1180+1070+4×130 = 2770.
    ''' </summary>
    Private Function print様式7_201504_枠width(c As Integer) As Integer

        Select Case c
            Case 0 : Return 170 '保険者番号
            Case 1 : Return 205 '被番
            Case 2 : Return 280
            Case 3 : Return 270
            Case 4 : Return 115
            Case 5 : Return 140
            Case 10 : Return 175
            Case 13 : Return 175
            Case 8 : Return 150
            Case 11 : Return 150
            Case 12 : Return 150
            Case 16 : Return 155 '請求額集計欄
            Case 15 : Return 115
            Case Else : Return 130
        End Select

    End Function

    ''' <summary>
    ''' Draws one 40-high row at IntRefTop and advances IntRefTop to that row's bottom so the next
    ''' call stacks directly below it.
    ''' </summary>
    Private Sub print様式7_一覧表_Detail(pdList As List(Of c印刷_Cell), gyoCnt As Integer, pd As c様式7_一覧, ByRef IntRefTop As Integer)
        Dim ItemText() As String
        Dim intCnt As Integer

        Dim VBcell As c印刷_Cell
        VBcell = New c印刷_Cell

        If Val(年月) >= 201504 Then
            ' The numeric totals are put into a string array, so they become text here and are
            ' re-parsed with Val when formatted below.
            ItemText = {pd.保険者番号, pd.被保番号,
                pd.氏名, pd.届出年月日, pd.支援費区分, pd.要介護度,
                pd.初回加算, pd.退院退所加算, pd.中山間地域, pd.入院時情報連携加算, pd.緊急時カンファレンス加算, pd.小規模連携加算, pd.複合サービス連携加算, pd.運営基準減算, pd.ターミナルケア加算,
                CInt(pd.単位数合計), CInt(pd.保険請求額)}
        ElseIf Val(年月) >= 201204 Then
            ItemText = {pd.保険者番号, pd.被保番号,
                pd.氏名, pd.届出年月日, pd.支援費区分, pd.要介護度,
                pd.初回加算, pd.退院退所加算, pd.認知症加算, pd.独居加算, pd.中山間地域, pd.入院時情報連携加算, pd.緊急時カンファレンス加算, pd.小規模連携加算, pd.複合サービス連携加算, pd.運営基準減算, pd.ターミナルケア加算,
                CInt(pd.単位数合計), CInt(pd.保険請求額)}
        Else
            ItemText = {pd.保険者番号, pd.被保番号,
                pd.氏名, pd.届出年月日, pd.支援費区分, pd.要介護度,
                pd.中山間地域, pd.初回加算, pd.特定加算, pd.医療連携加算, pd.退院退所加算, pd.認知症加算, pd.独居加算, pd.小規模連携加算, pd.ターミナルケア加算,
                CInt(pd.単位数合計), CInt(pd.保険請求額)}
        End If

        For Each it In ItemText
            If intCnt = 0 Then
                '行の先頭
                VBcell = New c印刷_Cell
                pdList.Add(VBcell)
            Else
                '同じ行
                VBcell = VBcell.CellCopy(VBcell, pdList, en.印刷セル_コピー方向.右, 1)
            End If
            With VBcell
                .top = IntRefTop
                .height = 40
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                If Val(年月) >= 201504 Then
                    .width = print様式7_201504_枠width(intCnt)
                    ' The last two columns are formatted with digit grouping, e.g. units 12345
                    ' print as "12,345" and the amount prints as "\ 12,345".
                    If intCnt = 15 Then
                        .Text1 = Format(CInt(Val(it)), "#,###,##0")
                    ElseIf intCnt = 16 Then
                        .Text1 = "\ " & Format(CInt(Val(it)), "###,###,###,##0")
                    Else
                        .Text1 = it
                    End If
                ElseIf Val(年月) >= 201204 Then
                    .width = print様式7_201204_枠width(intCnt)
                    If intCnt = 17 Then
                        .Text1 = Format(CInt(Val(it)), "#,###,##0")
                    ElseIf intCnt = 18 Then
                        .Text1 = "\ " & Format(CInt(Val(it)), "###,###,###,##0")
                    Else
                        .Text1 = it
                    End If
                Else
                    .width = print様式7_枠width(intCnt)
                    If intCnt = 15 Then
                        .Text1 = Format(CInt(Val(it)), "#,###,##0")
                    ElseIf intCnt = 16 Then
                        .Text1 = "\ " & Format(CInt(Val(it)), "###,###,###,##0")
                    Else
                        .Text1 = it
                    End If
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                ' Odd row indices get a light grey fill; since 38 is even, each page's first row
                ' is always white.
                If (gyoCnt Mod 2) = 1 Then
                    .BackColor = Color.FromArgb(244, 244, 244)
                Else
                    .BackColor = Color.White
                End If
            End With

            intCnt = intCnt + 1
        Next
        IntRefTop = VBcell.top + VBcell.height

    End Sub

    ''' <summary>
    ''' Prints the row count at the left and two label/value pairs for unit and amount totals, all
    ''' starting at IntRefTop on the last page.
    ''' </summary>
    Private Sub print様式7_一覧表_Footer(pdList As List(Of c印刷_Cell), PageNo As Integer, ByRef IntRefTop As Integer, FooterData As c様式7_一覧FooterData)

        Dim cell As c印刷_Cell

        cell = New c印刷_Cell
        pdList.Add(cell)

        With cell
            .top = IntRefTop
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = FooterData.件数 & " 件"

            .left = .left + 100
            .height = 50
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
        End With

        cell = New c印刷_Cell
        pdList.Add(cell)


        With cell
            .Text1 = "　合計単位数："
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            ' Each label is right-aligned in a 300-wide box at x 2200, and its value copy sits 320
            ' further right at x 2520, left-aligned.
            .left = 2200
            .top = IntRefTop
            .width = 300
            .height = 50
        End With

        Dim cell2 As c印刷_Cell
        ' The 同位置 copy starts with the label's position and style; only alignment, text and left
        ' are then changed.
        cell2 = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With cell2
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = Format(FooterData.単位数全合計, "#,###,##0")
            .left = .left + 320
        End With

        ' The amount label is copied one step below the unit label and keeps its box and
        ' alignment.
        cell = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.下, 1)
        With cell
            .Text1 = "合計請求金額："
        End With
        cell2 = cell.CellCopy(cell, pdList, en.印刷セル_コピー方向.同位置, 1)

        With cell2
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "\ " & Format(FooterData.請求金額全合計, "###,###,###,##0")
            .left = .left + 320
        End With
    End Sub

#Region "支援給付一覧"

    ''' <summary>
    ''' Older list: fills the module array m支援給付一覧 from the flat record list and prints it with the
    ''' grand total of billed amounts.
    ''' </summary>
    Sub print様式7_旧_一覧表_DoPrint()
        '内容をめっけた
        ReDim m支援給付一覧(0)
        ' Element 0 is left empty, and records fill indices from 1.
        Dim intCnt As Integer = 1

        Dim 総金額 As Long
        For Each Rec In _MyListOfRecord

            ' The array grows by one element per record while keeping earlier entries.
            ReDim Preserve m支援給付一覧(intCnt)
            With m支援給付一覧(intCnt)
                総金額 += CInt(Val(Rec.請求金額))

                ' サービス提供年月 is read as yyyymm and stored as the first day of that month.
                .請求年月 = CDate(Mid(Rec._サービス提供年月, 1, 4) & "/" & Mid(Rec._サービス提供年月, 5, 2) & "/01")
                .保険者番号 = Rec._証記載保険者番号
                .被保番号 = Rec._被保険者番号
                .氏名 = Rec._被保険者氏名
                .氏名カナ = Rec._フリガナ
                .包括名称 = Rec._事業所名称
                様式７_旧_サービスコード解析(m支援給付一覧(intCnt), Rec.サービスコード)

                .保険請求額 = Rec.請求金額
                ' yyyymmdd text becomes yyyy/mm/dd, e.g. 20150401 gives 2015/04/01; an empty
                ' source gives "//".
                .届出年月日 = Mid(Rec.居宅S計画作成依頼届出年月日, 1, 4) & "/" & Mid(Rec.居宅S計画作成依頼届出年月日, 5, 2) & "/" & Mid(Rec.居宅S計画作成依頼届出年月日, 7, 2)

            End With

            intCnt += 1
        Next

        print様式7_旧_一覧表_JOB印刷(m支援給付一覧, 総金額)

    End Sub

    ''' <summary>
    ''' Fills the addition and reduction text fields of one list entry from the master name of its
    ''' service code, and writes back through ByRef.
    ''' </summary>
    Sub 様式７_旧_サービスコード解析(ByRef p様式七一覧 As Type様式7_旧_一覧, pサービスコード As String)

        Dim KN As String = ""
        Dim i単位数 As Integer = 0
        Dim KNtanni As String = ""

        ' KN receives the master name used in all the substring tests below.
        m_V2ServiceCode.GetKaigoMasterNameAndTanniSu_V2(pサービスコード, KN, i単位数, KNtanni)

        ' Each group is tested in order, so the first match wins and no match writes なし.
        If InStr(KN, "初Ⅰ") > 0 Then
            p様式七一覧.初回加算 = "加算Ⅰ"
        ElseIf InStr(KN, "初Ⅱ") > 0 Then
            p様式七一覧.初回加算 = "加算Ⅱ"
        ElseIf InStr(KN, "介護予防支援・初回") > 0 Then
            p様式七一覧.初回加算 = "あり"
        Else
            p様式七一覧.初回加算 = "なし"
        End If

        If InStr(KN, "支援Ⅰ") > 0 Then
            p様式七一覧.介護支援費 = "Ⅰ"
        ElseIf InStr(KN, "支援Ⅱ") > 0 Then
            p様式七一覧.介護支援費 = "Ⅱ"
        ElseIf InStr(KN, "支援Ⅲ") > 0 Then
            p様式七一覧.介護支援費 = "Ⅲ"
        ElseIf InStr(KN, "支援経") > 0 Then
            p様式七一覧.介護支援費 = "Ⅳ"
        Else
            p様式七一覧.介護支援費 = "なし"
        End If

        If InStr(KN, "運１") > 0 Then
            p様式七一覧.運営減算 = "減算Ⅰ"
        ElseIf InStr(KN, "運２") > 0 Then
            p様式七一覧.運営減算 = "減算Ⅱ"
        Else
            p様式七一覧.運営減算 = "なし"
        End If

        ' Any occurrence of 集 in the name sets 集中減算.
        If InStr(KN, "集") > 0 Then
            p様式七一覧.集中減算 = "あり"
        Else
            p様式七一覧.集中減算 = "なし"
        End If

    End Sub

#End Region

End Class
