' Lays out one page of a monthly list of benefit details, including medical and meal-cost amounts,
' as c印刷_Cell entries in pdList. The header method places the form label, title, office number and
' page number, fixes column widths and the insurer-number column's left edge in class fields, and
' draws the two-line column headings. The detail and footer methods read those fields, so the
' header must run before them on each page. Detail prints up to 36 rows starting at array index
' lineCnt and passes lineCnt and endOfTop back by reference, so the caller can continue on the
' next page. Footer draws a closing rule and, when the count is positive, the row count and column
' totals from one summary record.
Option Explicit On

Partial Public Class cListRecord
	
    Private Sub print様式8_9_一覧表_医療分含む_Header(ByVal pdList As List(Of c印刷_Cell), ByVal Nengetu As String, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim sText(0) As String
        Dim col１行目 As Long = RGB(212, 212, 212)
        Dim print開始X As Integer = &H64
        Dim print開始Y As Integer = &H32
        Dim i印刷予定年月 As Date
        Dim wCell As c印刷_Cell
        Dim wCell2 As c印刷_Cell
        Dim s様式番号 As String
        wCell = New c印刷_Cell
        pdList.Add(wCell)
        ' Form-number label. Its left edge is 100 + 12 * 125 + 300 = 1900 and its top is 150.
        ' Codes "7183", "7194"/"7195" and "7196" choose the label text; any other code leaves
        ' Text1 unassigned.
        With wCell
            s様式番号 = "様式番号 ０９"
            Select Case Me.交換情報識別番号
                Case "7183"
                    .Text1 = "様式番号 ０８" '
                Case "7194", "7195"
                    .Text1 = "様式番号 ０９" '
                Case "7196"
                    .Text1 = "様式番号 ０９の２"
                Case Else
            End Select
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False '  (罫線なし) ＯＦＦ
            .left = print開始X + 12 * 125 + 300
            .top = print開始Y + 50
            .width = 0
        End With
        '
        wCell = New c印刷_Cell
        pdList.Add(wCell)
        With wCell
            ' Nengetu is read as a year-month string. The first four characters give the year and
            ' Mid(…, 5, 6) takes whatever follows as the month. The date is pinned to day 1 so
            ' CDate can parse it. A Nengetu shorter than six characters would make CDate fail.
            i印刷予定年月 = CDate(Mid(Nengetu, 1, 4) & "/" & Mid(Nengetu, 5, 6) & "/01 00:00:00")
            ' The title shares top 150 with the form label but starts at the left margin, x = 100.
            .Text1 = "給付明細内容一覧《医療・食費等》（" & Print対象年月_文字列設定(i印刷予定年月) & " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 18
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True '
            .left = print開始X + 0
            .top = print開始Y + 50
            .height = 0
            .width = 0
        End With
        '
        wCell = New c印刷_Cell
        pdList.Add(wCell)
        ' Facility-type label, anchored at printWidth with right alignment so its text ends at the
        ' right edge of the print area.
        With wCell
            Select Case Me.交換情報識別番号
                Case "7183"
                    .Text1 = "特養"
                Case "7194", "7195"
                    .Text1 = "老健"
                Case "7196"
                    .Text1 = "医療院"
                Case Else
            End Select
            .Text1 = .Text1 & Space(20)
            .Text1 = ""
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = print開始Y + 50
            .height = 0
        End With
        '
        wCell2 = New c印刷_Cell
        pdList.Add(wCell2)
        ' Office number: a cell spanning 0 to printWidth with right alignment, so the number sits
        ' at the right edge, 45 units above the title row (top 55).
        With wCell2
            .NoFrame = True '  (罫線なし) ＯＮ
            .Text1 = Me.事業所番号
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = 0
            .top = print開始Y + 5
            .height = 0
            .width = printWidth
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With wCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "P" & PageNo & " "
        End With
        '
        m一覧医療系含む_Width保険者番号 = 120
        m一覧医療系含む_Width被保険者番号 = 160
        m一覧医療系含む_Width氏名 = 200
        m一覧医療系含む_Width費用総額 = DeltaXFor負担割合追加
        m一覧医療系含む_Width利用者負担額 = 160
        m一覧医療系含む_Width保険分_請求額 = DeltaXFor負担割合追加
        m一覧医療系含む_Width保険分_利用者負担額 = 160
        m一覧医療系含む_Width保険分_公費請求額 = m一覧医療系含む_Width保険分_請求額
        m一覧医療系含む_Width保険分_本人負担額 = m一覧医療系含む_Width保険分_利用者負担額
        m一覧医療系含む_Width医療分_請求額 = m一覧医療系含む_Width保険分_請求額 - 30
        m一覧医療系含む_Width医療分_利用者負担額 = m一覧医療系含む_Width保険分_利用者負担額 - 30
        m一覧医療系含む_Width医療分_公費請求額 = m一覧医療系含む_Width医療分_請求額 - 30
        m一覧医療系含む_Width医療分_本人負担額 = m一覧医療系含む_Width医療分_利用者負担額 - 30
        m一覧医療系含む_Width特定入所者サービス費_請求額 = m一覧医療系含む_Width医療分_請求額
        m一覧医療系含む_Width特定入所者サービス費_利用者負担額 = m一覧医療系含む_Width医療分_利用者負担額
        m一覧医療系含む_Width特定入所者サービス費_公費請求額 = m一覧医療系含む_Width医療分_公費請求額
        m一覧医療系含む_Width特定入所者サービス費_本人負担額 = m一覧医療系含む_Width医療分_本人負担額

        ' The first heading is copied downward from the page-number cell and pushed 20 lower. Its
        ' left edge, 100 + 60 = 160, is stored so each detail row can align its insurer number
        ' under it.
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.下, 1)
        With wCell
            .top += 20
            .left = print開始X + (12) * 5
            m一覧医療系含む_Left保険者番号 = .left
            .width = m一覧医療系含む_Width保険者番号
            .height = 70
            .NoFrame = True '  (罫線なし) ＯＮ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "保険者"
            .Text2 = "番号　"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width被保険者番号
            .Text1 = "被保険者"
            .Text2 = "番号"
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width氏名
            .Text1 = "　"
            .Text2 = "氏名"
            .BackColor = Color.White
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        ' The cost-total heading is 10 wider than the column width, and it switches to right
        ' alignment so the heading lines up with the right-aligned amounts below.
        With wCell
            .width = m一覧医療系含む_Width費用総額 + 10
            m一覧医療系含む_Left費用総額 = .left
            .Text1 = "　　　　"
            .Text2 = "費用合計"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .BackColor = Color.White
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        ' From the burden-ratio heading on, each heading gets a fixed left coordinate. This
        ' matches the hard-coded lefts used for values in the detail and footer rows. Moving a
        ' column means changing all three methods.
        With wCell
            .width = 85
            .left = 840
            .Fontsize = 7
            .Text1 = "利用者"
            .Text2 = "負担割合"
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width利用者負担額 - 30
            .left = 980
            .Fontsize = 9
            .Text1 = "利用者"
            .Text2 = "負担額"
            .BackColor = Color.White
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        ' Combined headings cover two amount columns each, so the width is the sum of the 請求額 and
        ' 負担額 widths. Text2 names both sub-columns.
        With wCell
            .width = m一覧医療系含む_Width保険分_請求額 + m一覧医療系含む_Width保険分_利用者負担額
            .left = 1080
            .Text1 = "　　介護保険分　"
            .Text2 = "請求額　　負担額"
            .BackColor = Color.White
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width保険分_公費請求額 + m一覧医療系含む_Width保険分_本人負担額 '
            .left = 1380
            .Text1 = "　　介護公費分　"
            .Text2 = "請求額　　負担額"
            .BackColor = Color.White
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width医療分_請求額 + m一覧医療系含む_Width医療分_利用者負担額
            .left = 1700
            .Text1 = "　　医療保険分　"
            .Text2 = "　請求額　負担額"
            .BackColor = Color.White
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width医療分_公費請求額 + m一覧医療系含む_Width医療分_本人負担額
            .left = 2005
            .Text1 = "　　医療公費分　"
            .Text2 = "　 請求額 負担額"
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        ' The 食費等保険分 heading uses the 特定入所者サービス費 widths. These are also the offsets that place the
        ' last three value columns in each detail and footer row.
        With wCell
            .width = m一覧医療系含む_Width特定入所者サービス費_請求額 + m一覧医療系含む_Width特定入所者サービス費_利用者負担額
            .left = 2200
            .Text1 = "　　食費等保険分 "
            .Text2 = "　 請求額  負担額"
            .BackColor = Color.White
        End With
        '
        Dim wCell結合2 As c印刷_Cell
        wCell結合2 = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With wCell結合2
            ' Raised by its own height plus 10 (70 + 10 = 80 for a heading cell), so the legend
            ' sits directly above the heading it was copied from. It explains the abbreviations 医療
            ' and 食費等.
            .top -= wCell結合2.height + 10
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .Text1 = "　　　「医療」・・・・特定治療・特別療養費"
            .Text2 = "　　　「食費等」・・・特定入所者サービス費"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
        With wCell
            .width = m一覧医療系含む_Width特定入所者サービス費_公費請求額 + m一覧医療系含む_Width特定入所者サービス費_本人負担額
            .left = 2520
            .Text1 = "　　食費等公費分 "
            .Text2 = "　 請求額 負担額"
        End With
        '
        wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.下, 1)
        With wCell
            .left = print開始X '       
            .width = printWidth - .left
            .top += 10
            .height = 0
            .AttrLine = True '
            .FrameBold = 8
        End With

    End Sub

    ''' <summary>
    ''' Rows are drawn one per array element, starting at index lineCnt. The printed row number is
    ''' that same index. Each row advances endOfTop by its height less 2 (40 - 2 = 38), draws a thin
    ''' separator there, then adds 5. For example, a row at top 300 puts its separator at 338 and
    ''' the next row at 343. The loop stops after 36 rows or once lineCnt passes UBound. On return,
    ''' lineCnt is the next unprinted index and endOfTop is the position after the last row.
    ''' </summary>
    Private Sub print様式8_9_一覧表_医療分含む_Detail(ByVal pdList As List(Of c印刷_Cell),
                                  ByVal iKyufuMeisaiItiran() As Type様式6_8_9_一覧, ByRef lineCnt As Integer,
                                   ByVal printWidth As Integer, ByRef endOfTop As Integer)

        Dim sText(0) As String
        Dim col１行目 As Long = RGB(212, 212, 212)
        Dim print開始X As Integer = &H64
        Dim col As Integer

        Dim wCell As c印刷_Cell


        col = 1
        Do
            wCell = New c印刷_Cell
            pdList.Add(wCell)
            ' Row-number cell: zero width and right-aligned, anchored at 145. All following cells
            ' in the row are copied from it and keep its top and 40 height.
            With wCell
                .NoFrame = True '
                .left = print開始X + 5 * 9
                .width = 0
                .top = endOfTop
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = lineCnt & " "
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                ' Uses the left edge stored by the header method. If the header has not run, this
                ' field still holds whatever value it had before.
                .left = m一覧医療系含む_Left保険者番号
                .width = m一覧医療系含む_Width保険者番号



                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                ' Only the last six characters of the insurer number are printed. A shorter value
                ' prints whole.
                .Text1 = Right(iKyufuMeisaiItiran(lineCnt).保険者番号, 6)
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .width = m一覧医療系含む_Width被保険者番号

                .Text1 = iKyufuMeisaiItiran(lineCnt).被保険者番号
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .width = m一覧医療系含む_Width氏名
                ' Names longer than eight characters are cut to their first seven. A name of
                ' exactly eight prints in full, and a nine-character name prints seven.
                If Len(iKyufuMeisaiItiran(lineCnt).氏名) > 8 Then
                    .Text1 = Mid(iKyufuMeisaiItiran(lineCnt).氏名, 1, 7)
                Else
                    .Text1 = iKyufuMeisaiItiran(lineCnt).氏名
                End If


            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 810 + 20
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' "#,###,##0" inserts thousands separators and still prints a zero amount as "0".
                ' For example, 1234567 prints as "1,234,567".
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).費用合計, "#,###,##0")


            End With

            '
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 940
                ' A 被保険者番号 starting with "H" always prints a ratio of 0. Otherwise the ratio is
                ' the non-covered share in tenths. A 保険給付率 of 90 prints 1, and 70 prints 3.
                If "H" = Mid(iKyufuMeisaiItiran(lineCnt).被保険者番号, 1, 1) Then
                    .Text1 = "0"
                Else
                    .Text1 = Format((100 - iKyufuMeisaiItiran(lineCnt).保険給付率) / 10, "#0")
                End If
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1100
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).利用者負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1270
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).保険請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1420
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).保険利用者負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1570
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).公費請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1720
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).公費本人負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1850
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_保険請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1980
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_利用者負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 2110
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_公費請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 2230
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_公費本人負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 2370
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_保険請求額, "#,###,##0")

            End With
            ' Unlike the fixed coordinates above, the last three columns move right from the
            ' copied cell's position by the matching 特定入所者サービス費 width. They therefore shift
            ' whenever the 医療分 widths or DeltaXFor負担割合追加 change.
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left += m一覧医療系含む_Width特定入所者サービス費_利用者負担額
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_利用者負担額, "#,###,##0")
            End With

            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left += m一覧医療系含む_Width特定入所者サービス費_公費請求額
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_公費請求額, "#,###,##0")
            End With

            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left += m一覧医療系含む_Width特定入所者サービス費_本人負担額
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_公費本人負担額, "#,###,##0")
            End With

            '

            endOfTop += wCell.height - 2
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.下, 1)
            With wCell
                .left = print開始X '       
                .width = printWidth - .left
                .top = endOfTop
                .height = 0
                .AttrLine = True '
                .FrameBold = 1
            End With

            endOfTop += 5
            lineCnt += 1
            ' The array is exhausted: leave early with lineCnt = UBound + 1, which lets the caller
            ' see that no rows remain.
            If lineCnt > UBound(iKyufuMeisaiItiran) Then
                Exit Do
            End If
            col += 1
        Loop Until col > 36

    End Sub

    ''' <summary>
    ''' Receives a single summary record instead of the row array. kensu is the row count printed
    ''' beside 件. Nothing but the closing rule is drawn when kensu is zero or negative.
    ''' </summary>
    Private Sub print様式8_9_一覧表_医療分含む_Footer(ByVal pdList As List(Of c印刷_Cell), ByVal kensu As Integer,
                                  ByVal iKyufuMeisaiItiran As Type様式6_8_9_一覧,
                                ByVal printWidth As Integer, ByVal endOfTop As Integer)
        Dim sText(0) As String
        Dim col１行目 As Long = RGB(212, 212, 212)
        Dim print開始X As Integer = &H64
        Dim print開始Y As Integer = &H32
        Dim wCell As c印刷_Cell



        ' Thick closing rule 20 below the end of the last detail row, across to printWidth. It is
        ' drawn even when there is nothing to total.
        wCell = New c印刷_Cell
        pdList.Add(wCell)
        With wCell
            .left = print開始X '       
            .width = printWidth - .left
            .top = endOfTop + 20
            .height = 0
            .AttrLine = True '
            .FrameBold = 8
        End With
        '
        If kensu > 0 Then



            wCell = New c印刷_Cell
            pdList.Add(wCell)
            ' The count is right-aligned at 140, five units left of the detail row numbers, with
            ' "件" placed at the insurer-number column's x of 160.
            With wCell
                .NoFrame = True '
                .left = print開始X + 5 * 8
                .width = 0
                .top = endOfTop + 30
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = kensu & " "
            End With

            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"


                .left = print開始X + (12) * 5
            End With


            ' The "合計" label starts at x = 100 + 400 = 500, left of the cost-total column.
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "合計"
                .left = print開始X + 80 * 5
            End With
            '
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            ' Bold is set on the first total. The following copies never reset FontBold.
            With wCell
                .FontBold = True
                .left = 810 + 20
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = Format(iKyufuMeisaiItiran.費用合計, "#,###,##0")


            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            ' The totals have no burden-ratio cell. The remaining amounts use the same fixed lefts
            ' as the detail rows, from 1100 to 2370.
            With wCell

                .left = 1100
                .Text1 = Format(iKyufuMeisaiItiran.利用者負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1270
                .Text1 = Format(iKyufuMeisaiItiran.保険請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1420
                .Text1 = Format(iKyufuMeisaiItiran.保険利用者負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1570
                .Text1 = Format(iKyufuMeisaiItiran.公費請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1720
                .Text1 = Format(iKyufuMeisaiItiran.公費本人負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1850
                .Text1 = Format(iKyufuMeisaiItiran.医療分_保険請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 1980
                .Text1 = Format(iKyufuMeisaiItiran.医療分_利用者負担額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 2110
                .Text1 = Format(iKyufuMeisaiItiran.医療分_公費請求額, "#,###,##0")
            End With
            '
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 2230
                .Text1 = Format(iKyufuMeisaiItiran.医療分_公費本人負担額, "#,###,##0")
            End With

            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left = 2370
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_保険請求額, "#,###,##0")

            End With
            ' The last three totals are offset by the same 特定入所者サービス費 widths as in the detail
            ' rows, so totals and row values line up only while both methods use these fields.
            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left += m一覧医療系含む_Width特定入所者サービス費_利用者負担額
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_利用者負担額, "#,###,##0")
            End With

            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left += m一覧医療系含む_Width特定入所者サービス費_公費請求額
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_公費請求額, "#,###,##0")
            End With

            wCell = wCell.CellCopy(wCell, pdList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .left += m一覧医療系含む_Width特定入所者サービス費_本人負担額
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_公費本人負担額, "#,###,##0")
            End With


        End If

    End Sub

End Class
