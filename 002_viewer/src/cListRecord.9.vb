' Lays out one page of a benefit detail list as positioned print cells appended to a shared list:
' a heading block, up to 36 detail rows and a closing rule with a totals row. All three methods
' take the same pdList and printWidth, use x = 100 as the left margin, and add DeltaXFor負担割合追加 to
' the same columns, so values line up under headings and totals under values. The detail method
' advances lineCnt and endOfTop by reference, so a caller can resume on the next page. The footer
' places its rule and totals relative to the endOfTop passed to it.
Partial Public Class cListRecord

    ''' <summary>
    ''' Builds the page heading: form-number label, title with the target month, facility category
    ''' label, office number, page number, a two-line column-heading row and a thick rule under it.
    ''' </summary>
    Private Sub print様式6_8_9_一覧表_Header(ByVal pdList As List(Of c印刷_Cell), ByVal Nengetu As String, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim NULL文字列(0) As String
        Dim クリア色 As Long = RGB(212, 212, 212)
        Dim x = 100
        Dim y = 50
        Dim セル As New c印刷_Cell
        pdList.Add(セル)
        With セル
            Dim 様式番号文頭 = "様式番号 ０６"
            ' Picks the form-number text from 交換情報識別番号; any value not listed leaves Text1 unset.
            Select Case 交換情報識別番号
                Case "7171"
                    .Text1 = 様式番号文頭
                Case "7172"
                    .Text1 = 様式番号文頭 & "の２"
                Case "7173"
                    .Text1 = 様式番号文頭 & "の３"
                Case "7174"
                    .Text1 = 様式番号文頭 & "の４"
                Case "7177"
                    .Text1 = 様式番号文頭 & "の７"
                Case "7183"
                    .Text1 = "様式番号 ０８"
                Case "7194", "7195"
                    .Text1 = "様式番号 ０９"
                Case "7196"
                    .Text1 = "様式番号 ０９の２"
            End Select
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = x + 1500
            .top = y + 50
            .width = 0

        End With
        '借り作業セルクリア
        セル = New c印刷_Cell
        pdList.Add(セル)
        With セル
            ' Builds a "year/month/01" string from Nengetu and converts it implicitly to Date; a
            ' value that does not form a valid date makes the conversion throw. Mid(Nengetu, 5, 6)
            ' takes everything from position 5, so a six-character year-month value yields just
            ' the month.
            Dim 対象年月日 As Date = Mid(Nengetu, 1, 4) & "/" & Mid(Nengetu, 5, 6) & "/01 00:00:00"
            .Text1 = "給付明細内容一覧（" & Print対象年月_文字列設定(対象年月日) & " 月分）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 20
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = x + 0
            .top = y + 50
            .height = 0
            .width = 0
        End With
        '借り作業セルクリア
        セル = New c印刷_Cell
        pdList.Add(セル)
        With セル
            ' Category label chosen from the same identifier; unlisted values leave only the
            ' padding added below.
            Select Case 交換情報識別番号
                Case "7171", "7172"
                    セル.Text1 = "共同生活"
                Case "7173", "7174", "7177"
                    セル.Text1 = "特定施設"
                Case "7183"
                    セル.Text1 = "特養"
                Case "7194", "7195"
                    セル.Text1 = "老健"
                Case "7196"
                    セル.Text1 = "医療院"
            End Select
            ' The 20 trailing spaces, right-aligned at left = printWidth, keep the label clear of
            ' the right edge, where the page-number cell copied from this cell prints.
            .Text1 = .Text1 & Space(20)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = y + 50
            .height = 0
        End With
        '借り作業セルクリア
        Dim セル2 As c印刷_Cell
        セル2 = New c印刷_Cell
        ' Office number, right-aligned across the full print width at y + 5, above the title line.
        pdList.Add(セル2)
        With セル2
            .NoFrame = True
            .Text1 = 事業所番号
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = 0
            .top = y + 5
            .height = 0
            .width = printWidth
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.同位置, 1)
        With セル
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "P" & PageNo & " "
        End With
        '借り作業セルクリア
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.下, 1)
        With セル
            .top = .top + 20
            .left = x + 60
            .height = 70
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "保険者"
            .Text2 = "番号　"
            .width = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 180
            .Text1 = "被保険"
            .Text2 = "者番号"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 350
            .Text1 = "　"
            .Text2 = "氏名"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 550
            .Text1 = "入所"
            .Text2 = "日数"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 630
            .Text1 = "外泊"
            .Text2 = "日数"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 710
            .Text1 = "単位数"
            .Text2 = "　点数"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 810
            .Text1 = "単位数"
            .Text2 = "　単価"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 915 + 30
            .Text1 = "　"
            .Text2 = "費用合計"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 1090
            .Text1 = "利用者"
            .Text2 = "負担割合"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            ' DeltaXFor負担割合追加 shifts this and every column to its right; the detail and footer
            ' methods add the same offset so their values stay under these headings.
            .left = x + 1120 + DeltaXFor負担割合追加
            .Text1 = "利用者"
            .Text2 = "負担額"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 1310 + DeltaXFor負担割合追加
            .Text1 = "　　保険分　　　　　"
            .Text2 = "請求額　利用者負担額"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
        With セル
            .left = x + 1650 + DeltaXFor負担割合追加
            .Text1 = "　　　公費分"
            .Text2 = "請求額　本人負担額"
        End With
        セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.下, 1)
        With セル
            .left = x
            .width = printWidth - .left
            .top = .top + 10
            .height = 0
            .AttrLine = True
            .FrameBold = 8
        End With
    End Sub


    ''' <summary>
    ''' Adds detail rows starting at array index lineCnt until 36 rows are placed or the array's
    ''' upper bound is passed. lineCnt and endOfTop are ByRef so the caller sees where this page
    ''' stopped, both for the next page and for the footer.
    ''' </summary>
    Private Sub print様式6_8_9_一覧表_Detail(ByVal pdList As List(Of c印刷_Cell), ByVal iKyufuMeisaiItiran() As Type様式6_8_9_一覧, ByRef lineCnt As Integer, ByVal printWidth As Integer, ByRef endOfTop As Integer)
        Dim NULL文字列(0) As String
        Dim クリア色 As Long = RGB(212, 212, 212)
        Dim x = 100
        Dim 行数 = 1
        ' Post-test loop: at least one row is always built, so lineCnt must already be a valid
        ' index on entry.
        Do
            Dim セル As New c印刷_Cell
            pdList.Add(セル)
            With セル
                .NoFrame = True
                .left = x + 45
                .width = 0
                .top = endOfTop
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The printed row number is the array index itself, not the position on the page.
                .Text1 = lineCnt & " "
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 60
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                ' Only the last six characters of the insurer number are shown.
                .Text1 = Right(iKyufuMeisaiItiran(lineCnt).保険者番号, 6)
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 180
                .Text1 = iKyufuMeisaiItiran(lineCnt).被保険者番号
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 350
                ' Names longer than 8 characters are cut to their first 7; a name of exactly 8
                ' prints whole.
                If Len(iKyufuMeisaiItiran(lineCnt).氏名) > 8 Then
                    .Text1 = Mid(iKyufuMeisaiItiran(lineCnt).氏名, 1, 7)
                Else
                    .Text1 = iKyufuMeisaiItiran(lineCnt).氏名
                End If
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 600
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).日数, "#0")
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 670
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).外泊, "#0")
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 790
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).単位数, "#,##0")
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 880 + 20
                ' Unit price is held in hundredths: 1072 prints as 10.72.
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).単価 / 100, "00.00")
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1020 + 20 + 30
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).費用合計, "#,###,##0")
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1090 + 130
                ' Insured numbers starting with "H" show a burden ratio of 0; otherwise the ratio
                ' in tenths is (100 − benefit rate) / 10, so a rate of 90 prints 1 and 70 prints
                ' 3.
                If "H" = Mid(iKyufuMeisaiItiran(lineCnt).被保険者番号, 1, 1) Then
                    .Text1 = "0"
                Else
                    .Text1 = Format((100 - iKyufuMeisaiItiran(lineCnt).保険給付率) / 10, "#0")
                End If
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1190 + 20 + DeltaXFor負担割合追加
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).利用者負担額, "#,###,##0") '利用者負担額
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1390 + DeltaXFor負担割合追加
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).保険請求額, "#,###,##0")       '請求額 
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1560 + DeltaXFor負担割合追加
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).保険利用者負担額, "#,###,##0")       '利用者負担額
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1730 + DeltaXFor負担割合追加
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).公費請求額, "#,###,##0")
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .left = x + 1900 + DeltaXFor負担割合追加
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).公費本人負担額, "#,###,##0")
            End With
            ' Row advance: with height 40 the rule sits 38 below the row top, then 5 more is
            ' added, so each row takes 43 units; a row at 300 puts its rule at 338 and the next
            ' row at 343.
            endOfTop = endOfTop + セル.height - 2
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.下, 1)
            With セル

                .left = x
                .width = printWidth - .left
                .top = endOfTop
                .height = 0
                .AttrLine = True

                .FrameBold = 1
            End With
            endOfTop = endOfTop + 5
            lineCnt = lineCnt + 1
            ' Stops when the array is exhausted; lineCnt is then UBound + 1, which the caller can
            ' test.
            If lineCnt > UBound(iKyufuMeisaiItiran) Then
                Exit Do
            End If
            行数 = 行数 + 1
        Loop While 行数 <= 36
    End Sub
    ''' <summary>
    ''' Closes the list with a thick rule 20 below endOfTop and, only when kensu is positive, a
    ''' totals row. iKyufuMeisaiItiran here is a single record holding the totals, not the row
    ''' array.
    ''' </summary>
    Private Sub print様式6_8_9_一覧表_Footer(ByVal pdList As List(Of c印刷_Cell), ByVal kensu As Integer, ByVal iKyufuMeisaiItiran As Type様式6_8_9_一覧, ByVal printWidth As Integer, ByVal endOfTop As Integer)
        Dim NULL文字列(0) As String
        Dim クリア色 As Long = RGB(212, 212, 212)
        Dim x = 100
        Dim y = 50
        Dim セル As c印刷_Cell


        セル = New c印刷_Cell
        pdList.Add(セル)
        With セル

            .left = x
            .width = printWidth - .left
            .top = endOfTop + 20
            .height = 0
            .AttrLine = True

            .FrameBold = 8
        End With
        ' With kensu zero or negative only the rule is drawn.
        If kensu > 0 Then
            セル = New c印刷_Cell
            pdList.Add(セル)
            With セル
                .NoFrame = True
                .left = x + 40
                .width = 0
                .top = endOfTop + 30
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = kensu & " "
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"
                .left = x + 60
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "合計"
                .left = x + 400
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            ' Totals use the same left offsets as the detail values (for example x + 1070 for
            ' 費用合計), so the right-aligned numbers line up under their columns.
            With セル
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = Format(iKyufuMeisaiItiran.単位数, "#,###,##0")
                .left = x + 790
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .Text1 = Format(iKyufuMeisaiItiran.費用合計, "#,###,##0")
                .left = x + 1020 + 20 + 30
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .Text1 = Format(iKyufuMeisaiItiran.利用者負担額, "#,###,##0")
                .left = x + 1190 + 20 + DeltaXFor負担割合追加
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .Text1 = Format(iKyufuMeisaiItiran.保険請求額, "#,###,##0")
                .left = x + 1390 + DeltaXFor負担割合追加
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            ' Bold is on for the unit, cost, user-burden and insurance-claim totals; this insured
            ' user-burden total turns it off and the next cell turns it back on for the
            ' public-funds amounts.
            With セル
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = False
                .Text1 = Format(iKyufuMeisaiItiran.保険利用者負担額, "#,###,##0")
                .left = x + 1560 + DeltaXFor負担割合追加
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .FontBold = True
                .Text1 = Format(iKyufuMeisaiItiran.公費請求額, "#,###,##0")
                .left = x + 1730 + DeltaXFor負担割合追加
            End With
            セル = セル.CellCopy(セル, pdList, en.印刷セル_コピー方向.右, 1)
            With セル
                .Text1 = Format(iKyufuMeisaiItiran.公費本人負担額, "#,###,##0")
                .left = x + 1900 + DeltaXFor負担割合追加
            End With
        End If
    End Sub
End Class
