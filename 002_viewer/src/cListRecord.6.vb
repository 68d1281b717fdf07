' Lays out two kinds of benefit-detail list pages as lists of c印刷_Cell objects, one list per page,
' each appended to m印刷処理.PrintDataListOfList. The 様式7 path takes a 1-based array and loops pages
' itself, calling Header, Detail and Footer, while Detail advances a shared row index and vertical
' position by reference and stops after 37 rows. The 7_2 path first builds c様式7_一覧 rows and
' running totals from the per-user records and sorts them. It then starts a new page every 38 rows
' and writes one footer after the last row. In both paths each routine chains cells with CellCopy
' and hands the bottom y coordinate to the next, so on a page Header runs first, Detail follows
' and Footer comes last.
Partial Public Class cListRecord

    ''' <summary>
    ''' Pages through p支援給付一覧 from index 1, so element 0 is never printed. intTop (2750) is passed
    ''' as the page width, and j restarts at 180 as the first row's y on every page. Detail moves i
    ''' past the rows it printed; if i is still in range, the page was full and gets a footer
    ''' without totals. Example: UBound 80 gives pages with rows 1-37, 38-74 and 75-80, and only the
    ''' third shows 80 件 and p請求合計.
    ''' </summary>
    Private Sub print様式7_旧_一覧表_JOB印刷(p支援給付一覧() As Type様式7_旧_一覧, p請求合計 As Long)

        Dim i As Integer
        Dim j As Integer
        Dim PrintList As List(Of c印刷_Cell)

        Dim intTop As Integer = 2750

        Dim PageNo As Int32 = 1

        i = 1
        Do While i <= UBound(p支援給付一覧)
            PrintList = New List(Of c印刷_Cell)
            ' Every page's heading month comes from element 1, not from that page's first row.
            print様式7_旧_一覧表_Header(PrintList, p支援給付一覧(1).請求年月, PageNo, intTop)
            j = 180
            print様式7_旧_一覧表_Detail(PrintList, p支援給付一覧, i, intTop, j)

            If i <= UBound(p支援給付一覧) Then
                'ページが終わらなかったので、合計なし
                print様式7_旧_一覧表_Footer(PrintList, -1, 0, intTop, j)
            Else
                ' On the last page the count shown is UBound, which counts every element from
                ' index 1 on.
                print様式7_旧_一覧表_Footer(PrintList, UBound(p支援給付一覧), p請求合計, intTop, j)
            End If
            ' A page is registered only after its footer cells are added, one list per page.
            m印刷処理.PrintDataListOfList.Add(PrintList)
            PageNo += 1
        Loop

    End Sub

    ''' <summary>
    ''' Draws the form number, the month title, the 介護支援 label right-aligned at printWidth with the
    ''' page number below it, then one row of two-line column headings closed by a bold rule. The
    ''' first three heading lefts match the Detail columns, but the later ones use different offsets
    ''' in each routine, so moving a column means editing both.
    ''' </summary>
    Private Sub print様式7_旧_一覧表_Header(pdList As List(Of c印刷_Cell), Nengetu As Date, PageNo As Integer, printWidth As Integer)

        Dim x1 As Integer = 1270
        Dim x2 As Integer = 60

        Dim y As Integer = 0
        Dim Y3 As Integer

        Dim muStr(0) As String
        Dim stCell As c印刷_Cell
        Dim stCell1 As c印刷_Cell
        Dim stTmp As c印刷_Cell
        Dim RowCnt As Integer

        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .Text1 = "様式番号 ０７"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = x2 + 1050 + 400
            .top = y + 50
            .width = 0
        End With

        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .Text1 = "給付明細内容一覧（" & m共通情報.Print対象年月_文字列設定(Nengetu) & " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = x2 + 0
            .top = y + 50
            .height = 40
            .width = 0
        End With

        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .Text1 = "介護支援 "
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = y + 50
            .height = 0
        End With

        ' The page number is copied downward from the label and moved 60 further down; stTmp keeps
        ' it as the anchor from which the heading row is copied.
        stCell1 = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell1
            .top = .top + 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = PageNo & " "
        End With
        stTmp = stCell1

        ' Headings start 20 below the page number's top.
        Y3 = stCell1.top + 20
        For RowCnt = 1 To 1

            y = Y3
            If RowCnt = 2 Then x2 = x1 + 50 + 100
            stCell1 = stCell1.CellCopy(stTmp, pdList, en.印刷セル_コピー方向.下, 1)
            ' Height 40 with width 0 and Text1/Text2 puts each heading on two lines; the cells
            ' that follow are rightward copies of this one that override only left and text.
            With stCell1
                .top = y
                .left = x2 + 50
                .height = 40
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = "保険者"
                .Text2 = "番号"
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 180
                .Text1 = "被保険"
                .Text2 = "者番号"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 340
                .Text1 = "氏名"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 550 - 30
                .Text1 = "初回加算"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 750 - 30
                .Text1 = "支援費区分"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 980 - 30
                .Text1 = "運営減算"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 1210 - 30
                .Text1 = "集中減算"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 1440 - 50
                .Text1 = "保険請求額"
            End With

            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell1
                .left = x2 + 1670 - 50
                .Text1 = "支援事業所"
                .Text2 = "届出年月日"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
            End With

            ' Becomes a bold horizontal rule: height 0 with AttrLine, starting at x2 and ending 60
            ' short of printWidth, so with printWidth 2750 it is 2630 wide.
            stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.下, 1)
            With stCell1
                .left = x2
                .width = printWidth - .left - 60
                .top = .top + 10
                .height = 0
                .AttrLine = True
                .FrameBold = en.枠Bold.Bold
            End With
        Next RowCnt

    End Sub

    ''' <summary>
    ''' Writes up to 37 rows, starting at element lineCnt and at y = endOfTop, and returns the
    ''' advanced lineCnt and the y under the last row through the ByRef arguments. Each row moves y
    ''' by 38 (height 40 minus 2) and by 5 more after its separator, 43 in all, so a full page of 37
    ''' rows starting at 180 ends at 1771.
    ''' </summary>
    Private Sub print様式7_旧_一覧表_Detail(pdList As List(Of c印刷_Cell), iSienKyufuItiran() As Type様式7_旧_一覧, ByRef lineCnt As Integer, printWidth As Integer, ByRef endOfTop As Integer)
        Dim X As Integer
        Dim stCell As c印刷_Cell

        Dim x1 As Integer = 1270
        Dim y As Integer = endOfTop
        Dim x2 As Integer = 60
        Dim i As Integer
        Dim muStr(0) As String

        For i = 1 To 37
            stCell = New c印刷_Cell
            pdList.Add(stCell)
            With stCell
                .NoFrame = True
                .left = x2 + 60
                .width = 0
                .top = y
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8


                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The row number is the array index itself, so it keeps counting across pages.
                .Text1 = lineCnt & "　"
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 50
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8

                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = iSienKyufuItiran(lineCnt).保険者番号
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 180
                .Text1 = iSienKyufuItiran(lineCnt).被保番号
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 340
                ' Names longer than 8 characters are cut to 7: a 9-character name prints its first
                ' 7, while an 8-character name prints whole.
                If Len(iSienKyufuItiran(lineCnt).氏名) > 8 Then
                    .Text1 = Mid(iSienKyufuItiran(lineCnt).氏名, 1, 7)
                Else
                    .Text1 = iSienKyufuItiran(lineCnt).氏名
                End If
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 550 - 30 - 20 + 60
                .Text1 = iSienKyufuItiran(lineCnt).初回加算
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 750 - 40 + 60
                .Text1 = iSienKyufuItiran(lineCnt).介護支援費
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 980 - 40 - 20 + 60
                .Text1 = iSienKyufuItiran(lineCnt).運営減算
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 1210 - 40 - 20 + 60
                .Text1 = iSienKyufuItiran(lineCnt).集中減算
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .left = x2 + 1580 - 50
                ' The backslash shows as the yen sign in ＭＳ ゴシック; ###,##0 prints 0 as 0 and
                ' 1234567 as 1,234,567.
                .Text1 = "\" & Format(iSienKyufuItiran(lineCnt).保険請求額, "###,##0")
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = x2 + 1670 - 50
                .Text1 = Format(iSienKyufuItiran(lineCnt).届出年月日, "yyyy/MM/dd")
            End With

            y = y + stCell.height - 2

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.下, 1)
            With stCell
                .left = x2
                ' The width is x1*2 = 2540 and does not depend on printWidth.
                .width = x1 * 2
                .top = y
                .height = 0
                .AttrLine = True
                .FrameBold = en.枠Bold.不可視
                ' The separator stays invisible unless the next row has a different 保険者番号, which
                ' makes it a thick line between insurers. The last row has no next row, so its
                ' line stays invisible.
                If lineCnt < UBound(iSienKyufuItiran) Then
                    If iSienKyufuItiran(lineCnt).保険者番号 <> iSienKyufuItiran(lineCnt + 1).保険者番号 Then
                        .FrameBold = en.枠Bold.太線
                    End If
                End If
            End With
            y = y + 5
            lineCnt = lineCnt + 1

            ' Stopping here leaves lineCnt at UBound + 1, which is how the caller tells that the
            ' data is used up.
            If lineCnt > UBound(iSienKyufuItiran) Then
                Exit For
            End If
        Next
        If X <> 0 Then
            'ページが抜けた
        Else
            ' The footer places its bold rule 40 below this value.
            endOfTop = y
        End If

    End Sub

    ''' <summary>
    ''' Draws a bold rule 40 below endOfTop, printWidth minus 120 wide. Only when kensu is positive
    ''' does it add the count, 件, 合計 and the bold total, so callers pass -1 to keep totals off pages
    ''' that are not last.
    ''' </summary>
    Private Sub print様式7_旧_一覧表_Footer(pdList As List(Of c印刷_Cell), kensu As Integer, seikyuGokei As Long, printWidth As Integer, endOfTop As Integer)

        Dim x2 As Integer = 60

        Dim y As Integer = 50

        Dim stCell As c印刷_Cell

        Dim muStr(0) As String

        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .left = x2
            .width = printWidth - .left - 60
            .top = endOfTop + 40
            .height = 0
            .AttrLine = True
            .FrameBold = en.枠Bold.Bold
        End With

        If kensu > 0 Then
            stCell = New c印刷_Cell
            pdList.Add(stCell)
            With stCell
                .NoFrame = True
                .left = x2 + 110
                .width = 0
                .top = endOfTop + 40
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8

                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = kensu & " "
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"
                .left = x2 + 130
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .left = x2 + 300 - 20
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "合計"
            End With

            stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            With stCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = True
                .left = x2 + 300 + 220
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The comma groups every three digits, so 1234567890 prints as \1,234,567,890.
                .Text1 = "\" & Format(seikyuGokei, "#,###,##0")
            End With
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the List様式7_一覧 field from the per-user records in the order returned by
    ''' _MyList利用者毎_ソート, then sorts it with c様式7_一覧's own comparison, so that comparison decides the
    ''' printed order. The footer totals and count are summed from the same values placed in each
    ''' row.
    ''' </summary>
    Public Sub print様式7_2_一覧表_DoPrint()

        List様式7_一覧 = New List(Of c様式7_一覧)
        Dim FooterData As New c様式7_一覧FooterData
        Dim pd As c様式7_一覧
        Dim r As cListRiyosyaRecords

        For Each r In _MyList利用者毎_ソート(_MyList利用者毎)
            pd = New c様式7_一覧
            pd.保険者番号 = r.保険者番号
            pd.被保番号 = r.被保険者番号
            pd.要介護度 = Get要介護度From区分コード(r._My様式七_明細番号99レコード.要介護状態区分コード)
            pd.包括番号 = r._My様式七_明細番号99レコード._事業所番号
            pd.包括名称 = r._My様式七_明細番号99レコード._事業所名称

            pd.氏名 = r._My様式七_明細番号99レコード._被保険者氏名
            pd.氏名カナ = r._My様式七_明細番号99レコード._フリガナ
            r.ListOfRecord.Sort()
            ' Only the three listed service codes set fields, and any other code leaves them at
            ' their defaults. Nothing entries are skipped, and Val turns a non-numeric code into
            ' 0, which matches no case.
            For Each rec As cRecord In r._My様式七_明細List
                If rec Is Nothing Then Continue For
                Select Case Val(rec.サービスコード)
                    Case 462112
                        pd.支援費区分 = "初回"
                    Case 464001
                        pd.初回加算 = "○"
                    Case 466131
                        pd.小規模連携加算 = "○"
                End Select
            Next
            ' An empty date string stays empty instead of being parsed.
            If r._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日 <> "" Then
                pd.届出年月日 = fc.d日付関係.和暦YMD(fc.d日付関係.ParseYYYYMMDD(r._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日))
            Else
                pd.届出年月日 = ""
            End If
            ' Val reads leading digits and yields 0 for blank or non-numeric text, so such a user
            ' still adds to 件数 but adds nothing to the sums.
            pd.単位数合計 = Val(r._My様式七_明細番号99レコード.単位数合計)
            FooterData.単位数全合計 += pd.単位数合計
            pd.保険請求額 = Val(r._My様式七_明細番号99レコード.請求金額)
            FooterData.請求金額全合計 += pd.保険請求額
            FooterData.件数 += 1
            List様式7_一覧.Add(pd)
        Next

        List様式7_一覧.Sort()

        print様式7_2_一覧表_JOB印刷(List様式7_一覧, FooterData)

    End Sub

    ''' <summary>
    ''' Starts a new page list whenever i is a multiple of 38, registers it in PrintDataListOfList
    ''' at once and lets the header reset intTop below its heading row. i is never reset, so it also
    ''' drives the row shading across pages. Example: 80 rows give pages starting at rows 0, 38 and
    ''' 76, and the third page holds 4 rows plus the single footer. With no rows, no list is
    ''' registered and the footer lands in the unregistered list created above, so no page results.
    ''' </summary>
    Private Sub print様式7_2_一覧表_JOB印刷(List様式7_一覧 As List(Of c様式7_一覧), FooterData As c様式7_一覧FooterData)
        Dim i As Integer
        Dim PrintList As List(Of c印刷_Cell)

        Dim intTop As Integer

        PrintList = New List(Of c印刷_Cell)

        Dim PageNo As Int32 = 0
        For Each pd In List様式7_一覧
            If i Mod 38 = 0 Then
                PrintList = New List(Of c印刷_Cell)
                m印刷処理.PrintDataListOfList.Add(PrintList)
                PageNo += 1
                print様式7_2_一覧表_Header(PrintList, PageNo, intTop)
            End If
            print様式7_2_一覧表_Detail(PrintList, i, pd, intTop)
            i += 1
        Next
        print様式7_2_一覧表_Footer(PrintList, PageNo, intTop, FooterData)
    End Sub
    ''' <summary>
    ''' Writes the form number, an office line, a sort-order note, the month title, the 介護予防支援 label
    ''' with the page number, then one framed heading per column and a thin bar spanning the table
    ''' width. IntRefTop returns the bar's bottom, so the first Detail row starts right under it.
    ''' The column list depends on PropRes.Is包括請求 and must match Detail's values and
    ''' print様式7_2_枠width index by index.
    ''' </summary>
    Private Sub print様式7_2_一覧表_Header(pdList As List(Of c印刷_Cell), PageNo As Integer, ByRef IntRefTop As Integer)

        Dim x1 As Integer = 1270
        Dim x2 As Integer = 60

        Dim y As Integer = 0
        Dim Y3 As Integer

        Dim muStr(0) As String
        Dim stCell As c印刷_Cell
        Dim stCell1 As c印刷_Cell
        Dim stTmp As c印刷_Cell
        Dim RowCnt As Integer

        '基本情報１行目
        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .Text1 = "様式番号 ０７の２"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = x2 + 1050 + 400
            .top = y + 50
            .width = 0
        End With


        ''保険者名2行目
        stCell1 = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell1
            .NoFrame = True
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
            .Fontsize = 9
            ' In 包括 mode the line reads 全包括分対象; otherwise it shows 事業所番号 followed by the name
            ' looked up for that number.
            If PropRes.Is包括請求 Then
                .Text1 = "全包括分対象"
            Else
                .Text1 = 事業所番号 & " " & m共通情報.FC事業所情報データ.Get事業所情報FromNo(事業所番号, "46").Get個別名称("46")
            End If
            ' top is reset to 50, the same top as the form-number cell, and the text is centred
            ' vertically in a cell 30 high.
            .top = y + 50
            .height = 30
        End With

        'ソート順3行目
        stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell1
            .Fontsize = 8
            If PropIni.Print請求_五十音ソート Then
                .Text1 = "五十音順"
            Else
                .Text1 = "保険者番号>被保険者番号"
            End If
            ' Example: with the 五十音 option off and the 包括 sort on, the note reads
            ' ソート順：包括番号>保険者番号>被保険者番号. The note only describes the order; the rows were ordered in
            ' DoPrint.
            If PropIni.Print請求_様式十一一覧_包括ソート Then .Text1 = "包括番号>" & .Text1
            .Text1 = "ソート順：" & .Text1
        End With

        'タイトル4行目
        stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .top += 50
            .height = 0
            .width = m共通情報.printWidth
        End With

        '作成年月5行目
        Dim 対象年月 As Date = CDate(Mid(年月, 1, 4) & "/" & Mid(年月, 5, 2) & "/01")
        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            ' 対象年月 takes the first four characters of 年月 as the year and the next two as the
            ' month, with day 01, so 年月 must start with YYYYMM or CDate throws.
            .Text1 = "給付明細内容一覧（" & m共通情報.Print対象年月_文字列設定(対象年月) & " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = x2 + 0
            .top = y + 50
            .height = 40
            .width = 0
        End With

        '帳票名
        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .Text1 = "介護予防支援 "
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = m共通情報.printWidth
            .top = y + 50
            .height = 0
        End With

        'ページNo
        stCell1 = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell1
            .top = .top + 60
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = PageNo & " "
        End With
        stTmp = stCell1

        ' Headings start 20 below the page number's top.
        Y3 = stCell1.top + 20
        Dim 項目() As String
        If PropRes.Is包括請求 Then
            項目 = New String() {"包括番号", "包括名称", "保険者番号", "被保険者番号", "氏名", "届出年月日", "支援費", "要介護度", "初回", "小規模", "単位数", "請求金額"}
        Else
            項目 = New String() {"保険者番号", "被保険者番号", "氏名", "届出年月日", "支援費", "要介護度", "初回", "小規模", "単位数", "請求金額"}
        End If
        Dim s As String
        For Each s In 項目
            y = Y3
            ' The first heading is copied downward from the page number, moved to left 0 and kept
            ' in stTmp so the closing bar can be copied from it. Later headings are rightward
            ' copies of the previous one, with widths from print様式7_2_枠width.
            If RowCnt = 0 Then
                stCell1 = stCell1.CellCopy(stTmp, pdList, en.印刷セル_コピー方向.下, 1)
                stCell1.left = 0
                stTmp = stCell1
            Else
                stCell1 = stCell1.CellCopy(stCell1, pdList, en.印刷セル_コピー方向.右, 1)
            End If
            With stCell1
                .top = y
                .height = 40
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = s
                .width = print様式7_2_枠width(RowCnt)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            RowCnt += 1
        Next

        ' The bar width is the sum of all column widths: 1590 plus twice DeltaXFor負担割合追加 in the
        ' 10-column layout, and 2380 plus twice that value in the 12-column one.
        stCell1 = stCell1.CellCopy(stTmp, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell1
            .left = 0
            .height = 5
            .width = 0
            For RowCnt = 0 To UBound(項目)
                .width += print様式7_2_枠width(RowCnt)
            Next RowCnt
        End With


        IntRefTop = stCell1.top + stCell1.height

    End Sub
    ''' <summary>
    ''' Returns the width of column c by index, so each Select block must follow the order of the
    ''' heading and detail arrays for its layout. In both layouts the last two columns, 単位数 and
    ''' 請求金額, take DeltaXFor負担割合追加, and every index not listed gets 140.
    ''' </summary>
    Private Function print様式7_2_枠width(c As Integer) As Integer

        If PropRes.Is包括請求 Then
            Select Case c
                Case 0
                    Return 180
                Case 1
                    Return 680
                Case 2, 3
                    Return 200
                Case 4
                    Return 280
                Case 5
                    Return 280
                Case 10, 11
                    Return DeltaXFor負担割合追加
                Case Else
                    Return 140
            End Select
        Else
            Select Case c
                Case 0 '"保険者番号"
                    Return 200
                Case 1 '"被保険者番号"
                    Return 200
                Case 2 '"氏名"
                    Return 350
                Case 3 '"届出年月日"
                    Return 280
                Case 8, 9
                    Return DeltaXFor負担割合追加
                Case Else
                    Return 140
            End Select
        End If

    End Function
    ''' <summary>
    ''' Writes one row of framed cells at IntRefTop in the header's column order, then moves
    ''' IntRefTop down by the cell height, 40. gyoCnt is the row's overall position, so odd rows get
    ''' a light gray background and even rows white.
    ''' </summary>
    Private Sub print様式7_2_一覧表_Detail(pdList As List(Of c印刷_Cell), gyoCnt As Integer, pd As c様式7_一覧, ByRef IntRefTop As Integer)

        Dim stCell As c印刷_Cell = New c印刷_Cell

        Dim 項目() As String
        If PropRes.Is包括請求 Then
            項目 = New String() {pd.包括番号, pd.包括名称, pd.保険者番号, pd.被保番号, pd.氏名, pd.届出年月日, pd.支援費区分, pd.要介護度, pd.初回加算, pd.小規模連携加算, CStr(CInt(pd.単位数合計)), CStr(CInt(pd.保険請求額))}
        Else
            項目 = New String() {pd.保険者番号, pd.被保番号, pd.氏名, pd.届出年月日, pd.支援費区分, pd.要介護度, pd.初回加算, pd.小規模連携加算, CStr(CInt(pd.単位数合計)), CStr(CInt(pd.保険請求額))}
        End If
        ' The array above converts 単位数合計 and 保険請求額 with CInt, which rounds halves to even and
        ' throws outside the Int32 range; the last two columns are then parsed back with Val for
        ' formatting.
        Dim s As String
        For RowCnt = 0 To UBound(項目)
            s = 項目(RowCnt)
            If RowCnt = 0 Then
                stCell = New c印刷_Cell
                pdList.Add(stCell)
            Else
                stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.右, 1)
            End If

            With stCell
                .top = IntRefTop
                .height = 40
                .NoFrame = False
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                ' The last two indexes get thousands separators, and the last also gets the yen prefix.
                If RowCnt = UBound(項目) - 1 Then
                    .Text1 = Format(CInt(Val(s)), "#,###,##0")
                ElseIf RowCnt = UBound(項目) Then
                    .Text1 = "\ " & Format(CInt(Val(s)), "###,###,###,##0")
                Else
                    .Text1 = s
                End If
                ' Index 1 is 包括名称 in the 12-column layout and 被保番号 in the 10-column one. It is cut
                ' to 20 characters and left-aligned, and a value of exactly 20 characters also
                ' gets the ... suffix.
                If RowCnt = 1 Then
                    .Text1 = Mid(.Text1, 1, 20)
                    If .Text1.Length = 20 Then .Text1 &= "..."
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                Else
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End If
                .width = print様式7_2_枠width(RowCnt)
                If (gyoCnt Mod 2) = 1 Then
                    .BackColor = Color.FromArgb(244, 244, 244)
                Else
                    .BackColor = Color.White
                End If
            End With
        Next

        IntRefTop = stCell.top + stCell.height


    End Sub
    ''' <summary>
    ''' Writes the count at the left and the unit and amount totals at a fixed x, starting at
    ''' IntRefTop right under the last row. Each label is right-aligned in a 300-wide cell at 2200.
    ''' Its value is a same-position copy moved 320 right to 2520 and left-aligned, so label and
    ''' value read as one line. The amount line is copied downward from the unit label.
    ''' </summary>
    Private Sub print様式7_2_一覧表_Footer(pdList As List(Of c印刷_Cell), PageNo As Integer, ByRef IntRefTop As Integer, FooterData As c様式7_一覧FooterData)

        Dim stCell As c印刷_Cell
        Dim stCell1 As c印刷_Cell

        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .top = IntRefTop
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = FooterData.件数 & " 件"
            ' left += 100 adds to whatever left a new cell starts with.
            .left += 100
            .height = 50
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
        End With
        stCell = New c印刷_Cell
        pdList.Add(stCell)
        With stCell
            .Text1 = "　合計単位数："
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = 1300 + 900
            .top = IntRefTop
            .width = 300
            .height = 50
        End With
        stCell1 = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With stCell1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = Format(FooterData.単位数全合計, "#,###,##0")
            .left += 320
        End With

        stCell = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.下, 1)
        With stCell
            .Text1 = "合計請求金額："
        End With
        stCell1 = stCell.CellCopy(stCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With stCell1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "\ " & Format(FooterData.請求金額全合計, "###,###,###,##0")
            .left += 320
        End With

    End Sub

End Class
