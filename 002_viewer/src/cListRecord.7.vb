' Turns each user's record group from the current claim into page layouts of c印刷_Cell objects for
' the 給付明細内容一覧 (様式7の3, plus an older array-based 様式7の2) and for the 様式11 list. Each DoPrint method
' condenses every user's records into one row object, taking users in sorted order. A JOB印刷 method
' then splits the rows into pages, each a new cell list appended to PrintDataListOfList. On every
' page the header is drawn first, then the detail rows, then a footer, with the next free vertical
' position passed between them by reference. 年月, PropRes and PropIni choose the columns and
' captions.
Option Strict On
Imports _請求viewer.m印刷処理
Imports System.Linq


Imports FCLib.fc.DateAndTime

Partial Public Class cListRecord

    '今回のレコードがはいっている
    '#############################################################################################################################################
    '#############################################################################################################################################
    '#############################################################################################################################################
    '                                                  様式７　給付明細内容一覧　or 保険給付決定通知書 （明細部）
    '#############################################################################################################################################
    '#############################################################################################################################################
    '#############################################################################################################################################

#Region "様式７_複合型_一覧表"
#Region " P R I N T "

    ''' <summary>
    ''' Builds one c様式7_一覧 per user from that user's records, keyed by record type. "01" supplies
    ''' the identity fields, "02" and the 住所地特例 detail type set marks from service item codes, and
    ''' "10" supplies the totals. Footer totals and the row count accumulate here, so a user without
    ''' a "10" record still counts as a row but adds nothing to the sums.
    ''' </summary>
    Public Sub print様式7の3_一覧表_DoPrint()
        List様式7_一覧 = New List(Of c様式7_一覧)
        Dim FooterData As New c様式7_一覧FooterData
        For Each employeeData As cListRiyosyaRecords In _MyList利用者毎_ソート(_MyList利用者毎)
            Dim k As New c様式7_一覧
            For Each RecKei As cRecord In employeeData.ListOfRecord
                Select Case RecKei._レコード種別コード
                    Case "01"
                        k.包括番号 = RecKei._事業所番号
                        k.包括名称 = RecKei._事業所名称

                        k.保険者番号 = RecKei._証記載保険者番号
                        k.被保番号 = RecKei._被保険者番号
                        k.氏名 = RecKei._被保険者氏名
                        k.氏名カナ = RecKei._フリガナ
                        k.要介護度 = Get要介護度From区分コード(RecKei.被保_要介護状態区分コード)
                    ' Both detail record types map the same three service codes: "2112" sets
                    ' 支援費区分, "4001" marks 初回加算 and "6131" marks 小規模連携加算 with "○". A later detail
                    ' record can only add marks, never clear them.
                    Case "02"
                        'サービス項目コード
                        Select Case RecKei.サービス項目コード
                            Case "2112"
                                k.支援費区分 = "初回"
                            Case "4001"
                                k.初回加算 = "○"
                            Case "6131"
                                k.小規模連携加算 = "○"
                        End Select
                    Case constレコード種別コード_明細_住所地特例
                        'サービス項目コード
                        Select Case RecKei.サービス項目コード
                            Case "2112"
                                k.支援費区分 = "初回"
                            Case "4001"
                                k.初回加算 = "○"
                            Case "6131"
                                k.小規模連携加算 = "○"
                        End Select

                    ' If a user had two "10" records, the row keeps the last record's values while
                    ' the footer adds both.
                    Case "10"
                        k.単位数合計 = RecKei.様式七_一覧_表示用_単位数合計
                        k.保険請求額 = RecKei.様式七_一覧_表示用_保険請求額
                        '合計をたす
                        FooterData.単位数全合計 += k.単位数合計
                        FooterData.請求金額全合計 += k.保険請求額
                End Select

            Next
            ' Counted once per user, whatever record types that user had.
            FooterData.件数 += 1
            List様式7_一覧.Add(k)
        Next
        ' Sorts with the default comparer of c様式7_一覧, so the printed order comes from that type's
        ' comparison rather than from the user iteration order.
        List様式7_一覧.Sort()
        print様式7の3_一覧表_JOB印刷(List様式7_一覧, FooterData)
    End Sub
    ''' <summary>
    ''' Paginates at 38 rows per page. The counter i runs over the whole list, and whenever it is a
    ''' multiple of 38 (0, 38, 76…) a fresh cell list is added to PrintDataListOfList, the page
    ''' number goes up and the header is drawn. The header resets IntRefTop and each detail row
    ''' advances it. The footer is drawn once, into the page list that is current after the last
    ''' row, so it lands on the final page.
    ''' </summary>
    Private Sub print様式7の3_一覧表_JOB印刷(List様式7_一覧 As List(Of c様式7_一覧), FooterData As c様式7_一覧FooterData)
        Dim i As Integer
        Dim pd3_Dataof1page As New List(Of c印刷_Cell)
        Dim IntRefTop As Integer = 0
        Dim Titles As New List(Of String)
        Dim ColumnWidth As New List(Of Integer)
        ' Titles and widths are built once and shared by every page's header and every row, so
        ' their order must match what createRowValue produces.
        Call print様式7の3_createTitleAndWidth(Titles, ColumnWidth)
        Dim PageNo As Integer
        Dim rowValues As List(Of String)
        For Each 様式7_一覧_rowData In List様式7_一覧
            If i Mod 38 = 0 Then
                pd3_Dataof1page = New List(Of c印刷_Cell)
                PrintDataListOfList.Add(pd3_Dataof1page)
                PageNo += 1
                '最初のヘッダー
                print様式7の3_一覧表_Header(pd3_Dataof1page, PageNo, IntRefTop, Titles, ColumnWidth)
            End If
            '値の設定
            rowValues = print様式7の3_createRowValue(様式7_一覧_rowData)
            '明細の出力
            print様式7の3_一覧表_Detail(pd3_Dataof1page, i, IntRefTop, rowValues, ColumnWidth)
            i += 1
        Next

        'フッダー
        print様式7_2_一覧表_Footer(pd3_Dataof1page, PageNo, IntRefTop, FooterData)

    End Sub
    ''' <summary>
    ''' Builds parallel lists in which titles(n) is drawn with width columnWidth(n). With 包括請求 on
    ''' and 年月 before 201704 there are ten columns: 180, 700, 200, 200, 280, 180, 140, 140, then two
    ''' of DeltaXFor負担割合追加. With 包括請求 off and 201704 or later there are six. Both lists are appended
    ''' to, not cleared.
    ''' </summary>
    Private Sub print様式7の3_createTitleAndWidth(ByRef titles As List(Of String), ByRef columnWidth As List(Of Integer))
        If PropRes.Is包括請求 Then
            titles.Add("包括番号")
            columnWidth.Add(180)
            titles.Add("包括名称")
            columnWidth.Add(700)
        End If
        titles.AddRange({"保険者番号",
                         "被保険者番号", "氏名",
                         "要介護度"})
        columnWidth.AddRange({200,
                              200, 280,
                              180})
        ' 年月 is compared as a yyyymm number, so only months before 201704 get the 初回 and 小規模
        ' columns. The same test in createRowValue keeps the row values aligned with these titles.
        ' Integer.Parse throws if 年月 is not a number.
        If Integer.Parse(年月) < 201704 Then
            titles.Add("初回")
            columnWidth.Add(140)
            titles.Add("小規模")
            columnWidth.Add(140)
        End If
        titles.Add("単位数")
        columnWidth.Add(DeltaXFor負担割合追加)
        titles.Add("請求金額")
        columnWidth.Add(DeltaXFor負担割合追加)
    End Sub
    ''' <summary>
    ''' Returns one string per column, in the same order and under the same 包括請求 and 201704
    ''' conditions as createTitleAndWidth. The detail routine pairs values(n) with columnWidth(n)
    ''' purely by position.
    ''' </summary>
    Private Function print様式7の3_createRowValue(pd7 As c様式7_一覧) As List(Of String)
        Dim values As New List(Of String)
        If PropRes.Is包括請求 Then
            values.Add(pd7.包括番号)
            values.Add(FCLib.fc.s文字関係.Mid_半角文字数指定(pd7.包括名称, 42, True))
        End If

        values.Add(pd7.保険者番号)
        values.Add(pd7.被保番号)

        values.Add(pd7.氏名)
        values.Add(pd7.要介護度)
        If Integer.Parse(年月) < 201704 Then
            values.Add(pd7.初回加算)
            values.Add(pd7.小規模連携加算)
        End If
        ' Groups thousands and keeps at least one digit: 12345 becomes "12,345" and 0 becomes "0".
        ' The claim amount gets the same grouping after a backslash and a space.
        values.Add(Format(pd7.単位数合計, "#,###,##0"))
        values.Add("\ " & Format(pd7.保険請求額, "###,###,###,##0"))
        Return values
    End Function
    ''' <summary>
    ''' Lays out the top of a page: the form number box, the coverage note and the sort-order note,
    ''' the month title, the right-aligned caption and page number, then one line of column headings
    ''' with a 5-high bar under it. It finishes by setting IntRefTop to the bottom of that bar,
    ''' which is where the first detail row goes.
    ''' </summary>
    Private Sub print様式7の3_一覧表_Header(pdList As List(Of c印刷_Cell), PageNo As Integer, ByRef IntRefTop As Integer, titles As List(Of String), columnWidth As List(Of Integer))
        Dim Kidou(0) As String
        Dim L As Integer = 1270 '社位置      '' 1cm=方眼
        Dim W2 As Integer
        Dim HenkanTop As Integer = 60
        Dim TopLine As Integer = 0             '１段目から
        Dim p As c印刷_Cell
        Dim pK As c印刷_Cell


        '############# 様式番号７の３
        p = New c印刷_Cell
        pdList.Add(p)

        With p
            .Text1 = "様式番号 ０７の３"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = HenkanTop + 1050 + 400
            .top = TopLine + 50
            .width = 0
        End With

        pK = p.CellCopy(p, pdList, en.印刷セル_コピー方向.下, 1)
        With pK
            .NoFrame = True
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
            .Fontsize = 9
            If PropRes.Is包括請求 Then
                .Text1 = "全包括分対象"
            Else
            End If
            .top = TopLine + 50
            .height = 30
        End With

        pK = pK.CellCopy(pK, pdList, en.印刷セル_コピー方向.下, 1)
        With pK
            .Fontsize = 8
            ' The sort note is built in three steps. With both ini options on it reads
            ' "ソート順：包括番号>五十音順"; with both off it reads "ソート順：保険者番号>被保険者番号".
            If PropIni.Print請求_五十音ソート Then
                .Text1 = "五十音順"
            Else
                .Text1 = "保険者番号>被保険者番号"
            End If
            If PropIni.Print請求_様式十一一覧_包括ソート Then
                .Text1 = "包括番号>" & .Text1
            End If
            .Text1 = "ソート順：" & .Text1
        End With

        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.下, 1)
        With p
            .NoFrame = True  '# 枠なし
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .top += 50
            .height = 0
            .width = printWidth
        End With

        '###############　給付明細内容一覧
        Dim 対象月 As Date
        対象月 = CDate(Mid(年月, 1, 4) & "/" & Mid(年月, 5, 2) & "/01")
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            ' The month is built by reading 年月 as yyyymm and making "yyyy/mm/01" from it. CDate
            ' fails if 年月 is too short or holds no valid month.
            .Text1 = "給付明細内容一覧（" & Print対象年月_文字列設定(対象月) & " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = HenkanTop + 0
            .top = TopLine + 50
            .height = 40
            .width = 0
        End With

        '########## 介護予防ケアマネジメント
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .Text1 = "介護予防ケアマネジメント "
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = TopLine + 50
            .height = 0
        End With
        '########### １頁
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.下, 1)
        With p
            .top += 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = PageNo & " "
        End With

        'ヘッダーの数
        'ObjectList_Header に追加していく
        '             '保　険　者
        '　　　　　　'包括名	番号		被保　険　者　　　　　　氏　名　　　　　　　　　要介護							単　位　数
        '　　　　　　'							番　　号	　　　　　　　　　　　　　度

        pK = p
        ' Headings sit 20 below the page-number cell. The first heading is copied downward from pK
        ' and pulled to left 0, and each later one is copied to the right of the previous cell.
        ' All of them get top = WorkTop, so they form one line, and W2 both counts the headings
        ' and indexes columnWidth.
        Dim WorkTop As Integer = p.top + 20
        For Each Title In titles
            TopLine = WorkTop
            If W2 = 0 Then
                p = p.CellCopy(pK, pdList, en.印刷セル_コピー方向.下, 1)
                p.left = 0
                pK = p
            Else
                p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)
            End If
            With p
                .top = TopLine
                .height = 40
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = Title
                .width = columnWidth(W2)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            W2 += 1
        Next

        '######### 見出し行の下黒線 
        p = p.CellCopy(pK, pdList, en.印刷セル_コピー方向.下, 1)
        With p
            .left = 0
            .height = 5
            .width = 0
        End With

        For W2 = 0 To titles.Count - 1
            p.width += columnWidth(W2)
        Next

        IntRefTop = p.top + p.height
    End Sub

    ''' <summary>
    ''' Writes one row. The first value gets a new cell and each later one is copied to the right of
    ''' the previous, all at top IntRefTop with height 40 and the width of the matching column. Only
    ''' column 1 is left-aligned: that is 包括名称 when 包括請求 is on, otherwise 被保険者番号. IntRefTop then
    ''' moves to the row's bottom, 40 further down.
    ''' </summary>
    Private Sub print様式7の3_一覧表_Detail(pdList As List(Of c印刷_Cell),
                                           gyoCnt As Integer,
                                           ByRef IntRefTop As Integer,
                                           values As List(Of String),
                                           columnWidth As List(Of Integer))

        Dim i As Integer
        Dim p As New c印刷_Cell
        For Each value In values

            If i = 0 Then
                p = New c印刷_Cell
                pdList.Add(p)
            Else
                p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)
            End If
            With p
                .top = IntRefTop
                .height = 40
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = value
                If i = 1 Then
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                Else
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End If
                .width = columnWidth(i)
                ' gyoCnt is the row index over the whole list, not per page. Because 38 is even,
                ' every page still starts with a white row; row 38, the first on page two, is an
                ' example.
                If gyoCnt Mod 2 = 1 Then
                    .BackColor = Color.FromArgb(244, 244, 244)
                Else
                    .BackColor = Color.White
                End If
            End With
            i += 1
        Next
        IntRefTop = p.top + p.height
    End Sub
    '#############################################################################################################################################
    '#############################################################################################################################################
    '#############################################################################################################################################
    '                                                  様式７の旧　給付明細内容一覧　or 保険給付決定通知書 （明細部）
    '#############################################################################################################################################
    '#############################################################################################################################################
    '#############################################################################################################################################

    Private Sub print様式7_2_旧_一覧表_JOB印刷(p支援給付一覧() As Type様式7_旧_一覧, pSeikyuGokei As Long)


        Dim i As Integer
        Dim EndOfTop As Integer = 2750          '予備
        Dim PageNo As Integer

        ' The old layout works on a 1-based array, and element 0 is never printed. Each pass
        ' builds one page and lets the detail routine advance i past the rows it placed; the loop
        ' ends once i passes UBound. Header and detail get EndOfTop (2750) in their printWidth
        ' position. L3 (180) goes to the detail's ByRef endOfTop, so it is the top of the first
        ' row and comes back as the bottom the footer uses.
        PageNo = 1
        i = 1
        Do While i <= UBound(p支援給付一覧)
            '新しい頁の作成
            Dim pdList As New List(Of c印刷_Cell)
            '最初のヘッダー
            With p支援給付一覧(1)
                ' Every page header shows element 1's 請求年月, whatever month later entries hold.
                print様式7_2_旧_一覧表_Header(pdList, .請求年月, PageNo, EndOfTop)
            End With

            Dim L3 As Integer = 180
            Call print様式7_2_旧_一覧表_Detail(pdList, p支援給付一覧, i, EndOfTop, L3)

            ' While rows remain, the footer gets kensu -1 and draws only its rule line. The last
            ' page passes UBound, which is the entry count since index 0 is unused, together with
            ' pSeikyuGokei as the total.
            If i <= UBound(p支援給付一覧) Then
                Call print様式7_2_旧_一覧表_Footer(pdList, -1, 0, EndOfTop, L3)
            Else
                With p支援給付一覧(UBound(p支援給付一覧))
                    Call print様式7_2_旧_一覧表_Footer(pdList, UBound(p支援給付一覧), pSeikyuGokei, EndOfTop, L3)
                End With
            End If
            PrintDataListOfList.Add(pdList) '頁を足している
            PageNo += 1

        Loop     '新しい頁へ繰り返し
    End Sub
    ''' <summary>
    ''' Draws the form number, the month title, the right-aligned "介護支援 " caption at printWidth and
    ''' the page number. It then draws two identical heading blocks side by side, matching the two
    ''' row columns of the detail. The first block starts at L2 = 60 and the second at L+50+100 =
    ''' 1420, so the second 保険者 heading sits at 1470. Each block ends with a thick rule 1270 wide.
    ''' </summary>
    Private Sub print様式7_2_旧_一覧表_Header(pdList As List(Of c印刷_Cell), Nengetu As Date, PageNo As Integer, printWidth As Integer)

        Dim P As c印刷_Cell
        Dim Kidou(0) As String
        Dim L As Integer = 1270 '社位置      '' 1cm=方眼
        Dim L2 As Integer = 60 '社位置の中での開始位置
        Dim TopLine As Integer = 0             '１段目から
        Dim pK As c印刷_Cell


        '============================ P R I N T ===================================
        '############# 様式番号７の２
        P = New c印刷_Cell
        pdList.Add(P)
        With P
            .Text1 = "様式番号 ０７の２"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = L2 + 1050 + 400
            .top = TopLine + 50
            .width = 0
        End With
        '###############　給付明細内容一覧
        P = New c印刷_Cell
        pdList.Add(P)
        With P
            .Text1 = "給付明細内容一覧（" & Print対象年月_文字列設定(Nengetu) & " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True  '# 枠なし
            .left = L2 + 0
            .top = TopLine + 50
            .height = 40
            .width = 0
        End With
        '########## 介護支援
        P = New c印刷_Cell
        pdList.Add(P)
        With P
            .Text1 = "介護支援 "
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = TopLine + 50
            .height = 0
        End With
        '########### １頁
        P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.下, 1)
        With P
            .top += 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = PageNo & " "
        End With

        'ヘッダーの数
        '１．ヘッダー項目を配列に入れて定義する
        'ObjectList_Header に追加していく
        '             '保　険　者
        '　　　　　　'包括名	番号		被保　険　者　　　　　　氏　名　　　　　　　　　計画単位数　　限度基準額		開始年月日		 終了年月日		支援事業所	届出年月日
        '　　　　　　'							番　　号											

        Dim MUnit As Integer

        'ヘッダーの開始点
        pK = P
        Dim WorkTop As Integer = P.top + 20
        For MUnit = 1 To 2  '単位数と保険請求額
            TopLine = WorkTop
            If MUnit = 2 Then
                L2 = L + 50 + 100
            End If
            ' Each block's first heading is copied down from the page-number cell (pK) and its top
            ' is reset to WorkTop, so both blocks share one line. Later headings are copied to the
            ' right and placed at fixed offsets from L2.
            P = P.CellCopy(pK, pdList, en.印刷セル_コピー方向.下, 1)
            With P
                .top = TopLine
                .left = L2 + 50
                .height = 40
                .NoFrame = True     '# 枠なし
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = "保険者"
                .Text2 = "番号"
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .left = L2 + 180
                .Text1 = "被保険"
                .Text2 = "者番号"
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .left = L2 + 340
                .Text1 = "氏名"
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .left = L2 + 550 - 30 + 30
                .Text1 = "初回加算"
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .left = L2 + 980 - 50
                .Text1 = "保険請求額"
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .left = L2 + 1170 - 50
                .Text1 = "支援事業所"
                .Text2 = "届出年月日"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
            End With


            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.下, 1)
            With P
                .left = L2
                .width = L                  ' 1063 is max
                .top += 10
                .height = 0
                .AttrLine = True
                .FrameBold = 8

            End With
        Next


    End Sub

    ''' <summary>
    ''' Fills up to 74 rows per page: rows 1–37 in the left block, then from the 38th in the right
    ''' block, starting again at the original top. lineCnt is the array index, is printed as the row
    ''' number, and is left pointing at the first unprinted entry. endOfTop comes in as the starting
    ''' top. It goes out as the footer position: the left block's bottom minus 30 if the right block
    ''' was used, otherwise the last row's bottom.
    ''' </summary>
    Private Sub print様式7_2_旧_一覧表_Detail(pdList As List(Of c印刷_Cell), iSienKyufuItiran() As Type様式7_旧_一覧, ByRef lineCnt As Integer, printWidth As Integer, ByRef endOfTop As Integer)

        Dim iEndOfOwnerTop As Integer
        Dim L As Integer = 1270 '社位置      '' 1cm=方眼
        Dim L2 As Integer = 60 '社位置の中での開始位置
        Dim TopLine As Integer
        Dim Pc As c印刷_Cell
        Dim Kidou(0) As String

        TopLine = endOfTop
        Dim MUnit As Integer
        For MUnit = 1 To 74    '一頁の行数

            ' iEndOfOwnerTop saves the left block's bottom. The footer adds 40, so the -30 puts
            ' the footer rule 10 below the left block, which is never shorter than the right one.
            If MUnit = 38 Then  '新しい欄
                iEndOfOwnerTop = TopLine
                L2 = L + 50 + 100   '給付管理対象期間欄　の上線
                TopLine = endOfTop
                endOfTop = iEndOfOwnerTop - 30   'この頁のx行目が終わったところ
            End If
            Pc = New c印刷_Cell
            pdList.Add(Pc)

            With Pc
                .NoFrame = True
                .left = L2 + 60
                .width = 0
                .top = TopLine
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = lineCnt & "　"
            End With
            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.右, 1)
            With Pc
                .left = L2 + 50
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = iSienKyufuItiran(lineCnt).保険者番号
            End With


            '各行の印刷　LINE（行目)
            Dim enshu As Integer = 0

            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.右, 1)   '被保険者番号
            With Pc
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .left = L2 + 180 + enshu
                .Text1 = iSienKyufuItiran(lineCnt).被保番号
            End With

            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.右, 1)
            With Pc    '被保険者氏名
                .left = L2 + 340
                ' Names longer than 8 characters are cut to 7: a 9-character name prints its first
                ' 7, while an 8-character name prints whole.
                If Len(iSienKyufuItiran(lineCnt).氏名) > 8 Then
                    .Text1 = Mid(iSienKyufuItiran(lineCnt).氏名, 1, 7)
                Else
                    .Text1 = iSienKyufuItiran(lineCnt).氏名
                End If
            End With
            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.右, 1)
            With Pc   '初回加算
                .left = L2 + 550 + 60 - 30
                .Text1 = iSienKyufuItiran(lineCnt).初回加算
            End With
            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.右, 1)
            With Pc    '保険請求額='給付費    円
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .left = L2 + 980 + 150 - 50
                .Text1 = "\" & Format(iSienKyufuItiran(lineCnt).保険請求額, "###,##0")
            End With
            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.右, 1)
            With Pc  '支援事業所届出年月日
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = L2 + 1170 - 50
                .Text1 = Format(iSienKyufuItiran(lineCnt).届出年月日, "yyyy/MM/dd")
            End With
            'ここまで
            TopLine += Pc.height - 2

            ' A row advances by its cell height less 2, then the separator, then 5 more. With
            ' 40-high cells each row takes 43, so 37 rows starting at 180 end at 1771.
            Pc = Pc.CellCopy(Pc, pdList, en.印刷セル_コピー方向.下, 1)               '利用者毎のレコードLINE
            With Pc
                .left = L2
                .width = L               ' 1063 is max
                .top = TopLine
                .height = 0
                .AttrLine = True
                .FrameBold = 1

                ' A thicker separator (3 instead of 1) marks a change of 保険者番号 at the next entry.
                ' The bound check keeps lineCnt + 1 inside the array.
                If lineCnt < UBound(iSienKyufuItiran) Then
                    If iSienKyufuItiran(lineCnt).保険者番号 <> iSienKyufuItiran(lineCnt + 1).保険者番号 Then
                        .FrameBold = 3
                    End If
                End If

            End With

            TopLine += 5
            lineCnt += 1
            ' Stops right after the last entry, leaving lineCnt at UBound + 1, which ends the
            ' caller's page loop.
            If lineCnt > UBound(iSienKyufuItiran) Then Exit For

        Next

        ' iEndOfOwnerTop stays 0 only when the right block was never started; in that case the
        ' footer goes under the last row.
        If iEndOfOwnerTop = 0 Then
            endOfTop = TopLine
        End If

    End Sub
    ''' <summary>
    ''' Always draws a thick rule 40 below endOfTop, from 60 to printWidth - 60, which is 2630 wide
    ''' when printWidth is 2750. Only a positive kensu adds the count with "件", the "合計" label and
    ''' the bold total, so pages called with -1 get the rule alone.
    ''' </summary>
    Private Sub print様式7_2_旧_一覧表_Footer(pdList As List(Of c印刷_Cell), kensu As Integer, seikyuGokei As Long, printWidth As Integer, endOfTop As Integer)

        Dim P As c印刷_Cell
        Dim Kidou(0) As String
        Dim L As Integer = 60 '社位置      '' 1cm=方眼
        Dim Valuetop As Integer

        Valuetop = 50
        P = New c印刷_Cell
        pdList.Add(P)

        'fotter 罫線に
        With P
            .left = L
            .width = printWidth - .left - 60
            .top = endOfTop + 40
            .height = 0
            .AttrLine = True        '#< 罫線属性にする
            .FrameBold = 8
        End With

        If kensu > 0 Then
            P = New c印刷_Cell
            pdList.Add(P)
            With P
                .NoFrame = True
                .left = L + 110
                .width = 0
                .top = endOfTop + 40
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = kensu & " "
            End With
            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"
                .left = L + 130
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .left = L + 300 - 20
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "合計"
            End With

            P = P.CellCopy(P, pdList, en.印刷セル_コピー方向.右, 1)
            With P
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = True
                .left = L + 300 + 220
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The total gets thousands grouping after a backslash: 1234567 becomes
                ' "\1,234,567".
                .Text1 = "\" & Format(seikyuGokei, "#,###,##0")
            End With

        End If

    End Sub
#End Region

#End Region
#Region "様式１１_一覧"


    '一覧表作成
    '1トの請求ファイルから、様式１１一覧表のレコードを生成する
    Public Sub print様式11_一覧表_DoPrint()

        ' Builds m給付管理一覧 as a 1-based array with index 0 left empty. The three 作成区分 counters are
        ' reset, so a repeated call starts fresh. Only records whose _給付管理票明細行番号 is "99" feed an
        ' entry.
        Dim i As Integer = 1
        Dim E1 As Integer = 1
        ReDim m給付管理一覧(0)

        m給付管理_新規件数 = 0
        m給付管理_修正件数 = 0
        m給付管理_取消件数 = 0


        For Each employeeData As cListRiyosyaRecords In _MyList利用者毎_ソート(_MyList利用者毎)
            With employeeData
                For Each RecKei As cRecord In .ListOfRecord
                    With RecKei
                        ' Several "99" records for one user all write to the same index i. Their
                        ' fields overwrite each other, 単位数 is summed, and a counter goes up for
                        ' each record.
                        Select Case ._給付管理票明細行番号
                            Case "99"
                                ReDim Preserve m給付管理一覧(i)

                                m給付管理一覧(i).請求年月 = CDate(Mid(._対象年月, 1, 4) & "/" & Mid(._対象年月, 5, 2) & "/01")
                                m給付管理一覧(i).保険者番号 = ._証記載保険者番号
                                m給付管理一覧(i).被保番号 = ._被保険者番号
                                m給付管理一覧(i).氏名 = ._被保険者氏名
                                ' 限度額 is set only when the text is non-empty. CLng throws on a
                                ' non-numeric value, and the same holds for 給付計画合計単位_日数 below.
                                If RecKei.居宅_介護予防支給限度額 <> "" Then
                                    m給付管理一覧(i).限度額 = CLng(.居宅_介護予防支給限度額)  'これは上限限度用
                                End If
                                ' Val turns an empty or non-numeric code into 0. That falls to
                                ' Case Else, which leaves 作成区分 blank and counts nothing.
                                Select Case Val(RecKei.給付管理票情報作成区分コード)
                                    Case 1
                                        m給付管理一覧(i).作成区分 = "新規"
                                        m給付管理_新規件数 += 1
                                    Case 2
                                        m給付管理一覧(i).作成区分 = "修正"
                                        m給付管理_修正件数 += 1
                                    Case 3
                                        m給付管理一覧(i).作成区分 = "取消"
                                        m給付管理_取消件数 += 1
                                    Case Else
                                        '空白
                                End Select  '作成区分

                                m給付管理一覧(i).単位数 += CLng(.給付計画合計単位_日数)
                                m給付管理一覧(i).包括番号 = RecKei._事業所番号

                            Case Else
                        End Select
                    End With    'Rec
                Next        'For
            End With    'Child
            ' i moves on only if this user actually produced entry i, so a user without a "99"
            ' record leaves no gap. For example, with i = 3 and no match, UBound stays 2 and the
            ' next user still fills index 3.
            If UBound(m給付管理一覧) = i Then i += 1
        Next    'Parent
        Call print様式11_一覧表_JOB印刷(m給付管理一覧)
    End Sub
    ''' <summary>
    ''' Uses the same page loop as the old 様式7 listing. Element 1's 請求年月 heads every page, EndOfTop
    ''' 2750 and L3 180 go in the same argument positions, and i changes only through the detail
    ''' call. The footer gets -1 on every page except the last, where it gets UBound as the entry
    ''' count.
    ''' </summary>
    Private Sub print様式11_一覧表_JOB印刷(p給付管理一覧() As Type様式11_一覧)

        Dim EndOfTop As Integer = 2750           '予備
        Dim i As Integer
        Dim PageNo As Integer

        PageNo = 1
        i = 1
        ' With no "99" records the array holds only index 0, so the loop never runs and no page is
        ' added.
        Do While i <= UBound(p給付管理一覧)
            '新しい頁の作成
            Dim pdList As New List(Of c印刷_Cell)

            '最初のヘッダー
            Call print様式11_一覧表_Header(pdList, p給付管理一覧(1).請求年月, PageNo, EndOfTop)
            Dim L3 As Integer = 180


            '行（利用者）のはじめの介護区分
            Call print様式11_一覧表_Detail(pdList, p給付管理一覧, i, EndOfTop, L3)
            If i <= UBound(p給付管理一覧) Then
                Call print様式11_一覧表_Footer(pdList, -1, EndOfTop, L3)
            Else
                With p給付管理一覧(UBound(p給付管理一覧))
                    Call print様式11_一覧表_Footer(pdList, UBound(p給付管理一覧), EndOfTop, L3)
                End With
            End If

            PrintDataListOfList.Add(pdList)                                           '頁を足している
            PageNo += 1
        Loop     '新しい頁へ繰り返し
    End Sub
#End Region

End Class
