' Lays out the bottom part of a user invoice or receipt as positioned print cells in pdList,
' starting 60 units below endOfTop. It first stacks one labelled, underlined row per positive
' reduction amount, then the grand-total row. If caption contains "請求", it builds the invoice
' block: request amount, remarks, billing date, an optional withdrawal date and the service
' calendar. Otherwise it builds the receipt block: received amount, the medical-deduction box, the
' receipt date, a notice, the calendar and remarks. Optional blocks follow for a window-envelope
' sender address and two debug breakdowns. Most cells are placed relative to an earlier cell held
' in pFooter, pTmp, pTmp2 or pTmp3, so the order of the steps matters.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Partial Public Class c印刷_利用者請求書

    ''' <summary>
    ''' Adds every footer cell to pdList; seikyusyoData supplies the amounts and flags, printWidth
    ''' is the right edge that amounts and lines run to, and caption selects the invoice or receipt
    ''' layout.
    ''' </summary>
    Private Sub print_請求書または領収書_Footer(ByVal pdList As List(Of c印刷_Cell), ByVal seikyusyoData As cデータ_請求_利用者請求書, ByVal printWidth As Integer, ByRef endOfTop As Integer _
                                                         , ByVal caption As String)

        Dim bIs医療保険あり As Boolean = False
        ' Scans days 1 to 31 and stops at the first day with a medical home-nursing-only service.
        ' When such a day is found, "介護" is inserted into the public-expense captions of the
        ' reduction row and the total row.
        For i As Integer = 1 To 31
            If seikyusyoData.f_Getサービス利用日(i, cデータ_請求_利用者請求書.en印刷マーク_サービス種類別.医療訪問看護のみ, False, False) Then
                bIs医療保険あり = True
                Exit For
            End If
        Next

        Dim pFooter As c印刷_Cell
        Dim p As c印刷_Cell
        Dim pTmp As c印刷_Cell
        Dim pTmp2 As c印刷_Cell = Nothing
        Dim pTmp3 As c印刷_Cell = Nothing
        Dim sentences(0) As String
        Dim lineNo As Integer

        ' left is the base x position of the footer; reduction labels start 60 to its right.
        Dim left As Integer = 50

        Dim top As Integer = endOfTop + 60

        pFooter = New c印刷_Cell(pdList, False, left + 60, top, 0, 60, System.Drawing.Color.White)
        pFooter.NoFrame = True

        ' jF is the label font size. F is the row pitch: 60 normally, reduced to 50 when two or
        ' more reduction rows are printed, so the stack stays compact.
        Dim jF As Integer = 10
        Dim F As Integer = 60

        Dim 軽減あり数 As Integer = 0
        ' Counts the reduction rows that will print, from 0 to 4. For example, with a
        ' public-expense amount and a home-care reduction, the count is 2 and F becomes 50; if
        ' endOfTop is 1000, the rows sit at 1060 and 1110, and top ends at 1160.
        If 0 < seikyusyoData.公費請求額 Then 軽減あり数 += 1
        If 0 < seikyusyoData.負担軽減額_訪問介護 Then 軽減あり数 += 1
        If 0 < seikyusyoData.負担軽減額_社会福祉法人 Then 軽減あり数 += 1
        If 0 < seikyusyoData.負担軽減額_全サービス種類 Then 軽減あり数 += 1
        If 2 <= 軽減あり数 Then F = 50

        '公費による助成額
        If 0 < seikyusyoData.公費請求額 Then
            ' Each reduction row has three cells: a frameless label, a copy holding the amount
            ' right-aligned with left set to printWidth, and a zero-height framed copy with
            ' AttrLine set. That last copy runs from the label's left edge to printWidth, 5 units
            ' above the row's bottom, and underlines the row.
            p = New c印刷_Cell(pdList, False, left + 60, top, 0, F, System.Drawing.Color.White)
            With p
                .FontSet(jF, "ＭＳ ゴシック", False, False)
                .NoFrame = True
                .Text1 = "□" & CStr(IIf(bIs医療保険あり, "介護", "")) & "公費負担額合計"
            End With
            ' pFooter tracks the label of the last printed row, so the total row and the underline
            ' widths follow it.
            pFooter = p
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .Fontsize = 11
                .Text1 = "\" & Format(seikyusyoData.公費請求額, "##,###,##0")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                .left = printWidth
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .AttrLine = True
                .FrameBold = 1
                .NoFrame = False
                .left = pFooter.left
                .width = printWidth - .left
                .top = .top + .height - 5
                .height = 0
            End With
            ' Advances top by one row pitch only when this row was printed, so absent reductions
            ' leave no gap.
            top = top + F
        End If

        '訪問介護軽減額
        If 0 < seikyusyoData.負担軽減額_訪問介護 Then
            p = New c印刷_Cell(pdList, False, left + 60, top, 0, F, System.Drawing.Color.White)
            With p
                .FontSet(jF, "ＭＳ ゴシック", False, False)
                .NoFrame = True
                .Text1 = "□訪問介護軽減額"
            End With
            pFooter = p
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .Fontsize = 11
                .Text1 = "\" & Format(seikyusyoData.負担軽減額_訪問介護, "##,###,##0")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                .left = printWidth
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .AttrLine = True
                .FrameBold = 1
                .NoFrame = False
                .left = pFooter.left
                .width = printWidth - .left
                .top = .top + .height - 5
                .height = 0
            End With
            top = top + F
        End If

        '社会福祉法人軽減
        If 0 < seikyusyoData.負担軽減額_社会福祉法人 Then
            p = New c印刷_Cell(pdList, False, left + 60, top, 0, F, System.Drawing.Color.White)
            With p
                .FontSet(jF, "ＭＳ ゴシック", False, False)
                .NoFrame = True

                ' Builds an optional note on the food and housing parts of the social-welfare
                ' reduction. With food 300 and housing 500 it reads " (食費・居住費分 \800 を含む)"; with
                ' only housing 1200 it reads " (居住費分 \1,200 を含む)"; with neither it stays empty.
                Dim spc As String = ""
                If 0 < seikyusyoData.社福軽減_食費のみ_軽減額 Then
                    spc = "食費"
                End If
                If 0 < seikyusyoData.社福軽減_居住費のみ_軽減額 Then
                    If "" <> spc Then
                        spc &= "・"
                    End If
                    spc &= "居住費"
                End If
                If "" <> spc Then
                    ' The amount in the note is the sum of both parts, so a zero part adds
                    ' nothing.
                    spc = " (" & spc & "分 \" & Format(seikyusyoData.社福軽減_食費のみ_軽減額 + seikyusyoData.社福軽減_居住費のみ_軽減額, "#,##0") & " を含む)"
                End If
                .Text1 = "□社会福祉法人軽減額合計" & spc
            End With
            pFooter = p
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .Fontsize = 11
                .Text1 = "\" & Format(seikyusyoData.負担軽減額_社会福祉法人, "##,###,##0")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                .left = printWidth
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .AttrLine = True
                .FrameBold = 1
                .NoFrame = False
                .left = pFooter.left
                .width = printWidth - .left
                .top = .top + .height - 5
                .height = 0
            End With
            top = top + F
        End If

        If 0 < seikyusyoData.負担軽減額_全サービス種類 Then
            p = New c印刷_Cell(pdList, False, left + 60, top, 0, F, System.Drawing.Color.White)
            With p
                .FontSet(jF, "ＭＳ ゴシック", False, False)
                .NoFrame = True
                .Text1 = "□利用者負担軽減額"
            End With
            pFooter = p
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .Fontsize = 11
                .Text1 = "\" & Format(seikyusyoData.負担軽減額_全サービス種類, "##,###,##0")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                .left = printWidth
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With p
                .AttrLine = True
                .FrameBold = 1
                .NoFrame = False
                .left = pFooter.left
                .width = printWidth - .left
                .top = .top + .height - 5
                .height = 0
            End With
            top = top + F
        End If

        ' The total row is copied downward from the last reduction label, or from the placeholder
        ' cell when no reduction row was printed.
        pTmp = pFooter.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下へ)
        With pTmp
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Right(Space(10) & ..., 10) pads the self-paid public amount to exactly 10
            ' characters. For example, "\1,500" is 6 characters and gets 4 leading spaces; longer
            ' text keeps only its rightmost 10 characters.
            .Text1 = "■利用者負担額合計（" & CStr(IIf(bIs医療保険あり, "介護", "")) & "公費本人負担額" & Right(Space(10) & "\" & Format(seikyusyoData.公費本人負担額, "##,##0"), 10) & " を含む）"
        End With
        pFooter = pTmp

        pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
        With pTmp
            .Fontsize = 13
            ' The total is printed larger (13) than the reduction amounts (11) and uses the same
            ' three-cell pattern, ending with its underline as pTmp.
            .Text1 = "\" & Format(seikyusyoData.合計_請求額, "##,###,##0")
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
            .left = printWidth
        End With
        pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
        With pTmp
            .AttrLine = True
            .FrameBold = 1
            .NoFrame = False
            .left = pFooter.left
            .width = printWidth - .left
            .top = .top + .height - 5
            .height = 0
        End With

        Dim line1Offset As Integer = -50

        ' In this branch line1Offset stays -50, and the frameless 100-tall cell at x 70, placed
        ' below the total label, becomes the anchor for the next block.
        If FCLib.PropRes.IsSisetu_32_33_51 Then
            pTmp = pTmp.CellCopy(pFooter, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)

            top = pTmp.top + 40

            With pTmp
                .NoFrame = True
                .height = 100

                .left = 70
            End With
        Else
            Dim footerLeft As Integer = left
            ' Any caption containing "請求", or Is印刷_医療費控除_金額 being False, leaves the total's
            ' underline as the anchor and cancels the upward shift.
            If InStr(caption, "請求") > 0 = True OrElse Is印刷_医療費控除_金額 = False Then
                line1Offset = 0
            ElseIf Is印刷_医療費控除_金額 = True OrElse seikyusyoData.Is通所リハ_あり Then
                pTmp = pTmp.CellCopy(pFooter, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                top = pTmp.top + 40
                With pTmp
                    .Fontsize = 10
                    .NoFrame = True
                    .FrameBold = 4
                    .Text1 = ""
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .width = 1090
                    .height = 70
                    .top = top
                    .left = footerLeft
                End With
                pFooter = pTmp
            End If
        End If

        ' From here pFooter is whichever cell the branch above left in pTmp: the total's
        ' underline, the facility cell or the spacer.
        pFooter = pTmp
        If InStr(caption, "請求") > 0 Then

            ' Invoice layout: a framed 300x80 box at left holds the centred request-amount area.
            ' Its top is shifted by line1Offset plus 30.
            pTmp = pTmp.CellCopy(pFooter, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .NoFrame = False
                .FrameBold = 4
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 300
                .height = 80
                .left = left
                .top += line1Offset + 30
                .AttrLine = False
            End With
            ' The label text is set on a frameless copy moved 46 units right, so it sits inside
            ' the framed box without changing the box itself.
            pTmp2 = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左へ)
            With pTmp2
                .left += 46
                .NoFrame = True
                .Text1 = "請 求 額"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            End With
            pFooter = pTmp
            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)

            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 16
                ' The amount is printed in size 16 inside a 440-wide cell to the right of the
                ' request box, e.g. 12345 becomes "12,345 円 ".
                .Text1 = Format(seikyusyoData.合計_請求額, "###,###,##0") & " 円 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                .width = 440
            End With

            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)

            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "備考"
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .top = .top
                ' The remarks label is fixed at x 830 and the framed remarks box at x 920 running
                ' to printWidth, 250 tall, on the same row as the amount.
                .left = 830
                .width = 0
            End With
            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)
            With pTmp
                .NoFrame = False
                .FrameBold = 4
                .left = 920
                .width = printWidth - .left
                .height = 250
            End With
            pTmp3 = pTmp

            ' A 5-tall frameless copy serves only as the starting point for the remark lines
            ' stacked below it.
            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With pTmp
                .height = 5
                .NoFrame = True
            End With

            ' The company's invoice remarks are wrapped at 21 (a MakeSentence argument) and split
            ' on vbCrLf. ReDim Preserve to 6 makes indexes 1 to 6 exist even when fewer lines come
            ' back, and drops any beyond 6; index 0 is never printed.
            sentences = m印刷処理.MakeSentence(mCashManager.Get自社情報().請求_請求書備考, 21, vbCrLf, False)
            ReDim Preserve sentences(6)
            For lineNo = 1 To 6
                If lineNo = 1 Then
                    ' Only the first remark line sets height 40; each later line is copied
                    ' downward from the previous one without resetting its height.
                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                    pTmp.height = 40
                Else
                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                End If
                With pTmp
                    .NoFrame = True
                    .Text1 = sentences(lineNo)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                End With
            Next

            ' The billing-date row goes below the request box at left, 320 wide and 80 tall, with
            ' the Japanese-era date of 請求日 in the cell copied to its right.
            pTmp = pTmp.CellCopy(pFooter, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .NoFrame = True
                .Text1 = "請求日"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .left = left
                .height = 80
                .width = 320
            End With
            pTmp2 = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
            With pTmp2
                .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(請求日, "")
            End With

            ' The withdrawal-date rows print only when the option is on and the user's payment
            ' method is exactly "口座自動引落". They are the leading phrase, the era-formatted 引き落とし日,
            ' then the trimmed trailing phrase on the next row, each 50 tall.
            If Is印刷_引き落とし日 Then
                If mCashManager.Get利用者情報(seikyusyoData.FK_利用者).支払方法 = "口座自動引落" Then
                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                    With pTmp
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 12
                        .NoFrame = True
                        .Text1 = 引き落とし日文言_前
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                        .left = left
                        .height = 50
                    End With

                    pTmp2 = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp2
                        .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(引き落とし日, "")
                    End With

                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                    With pTmp
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 12
                        .NoFrame = True
                        .Text1 = Trim(引き落とし日文言_後)
                        .left = .left

                        .height = 50
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    End With
                End If
            End If
            ' A bare cell serves only as a vertical anchor for the calendar, 60 above the remarks
            ' box's bottom. For example, a box at top 1500 with height 250 gives top 1690.
            pTmp2 = New c印刷_Cell
            pTmp2.top = pTmp3.top + pTmp3.height - 60
            m_printサービス提供日カレンダー(pdList, seikyusyoData, left, pTmp2, printWidth)
        Else
            ' Receipt layout: the received-amount label box starts 50 below the anchor cell's top,
            ' then moves to x 700. It is 400 wide when day-care rehabilitation is included,
            ' otherwise 550, and 80 tall. With anchor top 1300 and line1Offset -50, its top stays
            ' 1300.
            pTmp = New c印刷_Cell(pdList, False, 0, 50 + pFooter.top, 0, 0, System.Drawing.Color.White)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .NoFrame = False
                .FrameBold = 4
                .Text1 = "領収額"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央

                .left = 700

                If seikyusyoData.Is通所リハ_あり Then
                    .width = 400
                Else
                    .width = 550
                End If

                .height = 80
                .top += line1Offset
            End With
            ' All three helper references point at the label box. pTmp3 later anchors the
            ' receipt-date row, and pFooter anchors the deduction row.
            pTmp3 = pTmp : pFooter = pTmp : pTmp2 = pFooter

            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)

            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 16
                .Text1 = Format(seikyusyoData.合計_請求額, "###,###,##0") & " 円 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                .width = printWidth - .left
            End With

            ' is小規模あり is True only under the authenticated small multi-function edition, and only
            ' when the data includes a deduction-target service type or a small-scale short-term
            ' service.
            Dim is小規模あり As Boolean = False
            If FCLib.fc.Is小規模多機能版_認証済み Then
                If seikyusyoData.Is医療費控除対象_サービス種類を含む = True OrElse seikyusyoData.Is小規模系_短期利用サービスを含む Then
                    is小規模あり = True
                End If
            End If

            Dim pDeduction As c印刷_Cell
            If 0 > 入力_医療費控除額 AndAlso seikyusyoData.医療費控除額 = 0 Then
                pDeduction = pTmp
            ElseIf FCLib.fc.Is小規模多機能版_認証済み AndAlso fc_.Is複合型サービス版_認証済み = False AndAlso is小規模あり = False Then
                pDeduction = pTmp
            Else
                ' The deduction row sits below the received-amount label and has a two-line
                ' caption. It is 200 tall with rehabilitation, or 170 when the calendar option is
                ' on, and 100 tall otherwise.
                pTmp = pTmp.CellCopy(pFooter, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                With pTmp
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 11
                    .Text1 = "うち医療費控除の"
                    .Text2 = "対象となる金額"
                    If seikyusyoData.Is通所リハ_あり Then
                        .height = 200
                        If FCLib.PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する Then
                            .height -= 30
                        End If
                    Else
                        .height = 100
                    End If
                End With

                pDeduction = pTmp
                pTmp2 = pDeduction

                ' The first copy to the right is the framed box running to printWidth; the second
                ' copy holds the frameless amount text inside it.
                pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)
                With pTmp
                    .width = printWidth - .left
                End With

                pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)

                With pTmp
                    .NoFrame = True
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 14
                    If seikyusyoData.Is通所リハ_あり Then
                        .Fontsize = 13
                        .height = 70
                    End If

                    ' A manual amount of 0 or more wins over the computed one. Otherwise the
                    ' computed amount prints only when the print flag is on and the amount is
                    ' above 0, and in every other case only "円 " is printed, leaving a blank. For
                    ' example, with input -1, flag True and computed 12345, the cell reads "12,345
                    ' 円 "; with input 0 it reads "0 円 ".
                    If 0 <= 入力_医療費控除額 OrElse (Is印刷_医療費控除_金額 AndAlso seikyusyoData.医療費控除額 > 0) Then
                        Dim kigaku As Integer = seikyusyoData.医療費控除額
                        If 0 <= 入力_医療費控除額 Then kigaku = 入力_医療費控除額
                        .Text1 = Format(kigaku, "###,###,##0") & " 円 "
                    Else
                        .Text1 = "円 "
                    End If
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                    .width = printWidth - .left
                End With

                ' tmpH is the amount cell's height, 70 in the rehabilitation case. The food
                ' sub-row is pushed down by it so it starts below the amount.
                Dim tmpH As Integer = pTmp.height

                If seikyusyoData.Is通所リハ_あり Then
                    ' With rehabilitation, a food row and a total row, each 50 tall, are added
                    ' inside the deduction box. Their amounts are left blank as "円 ".
                    pTmp = pTmp.CellCopy(pDeduction, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)

                    With pTmp
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 10
                        .NoFrame = True
                        .Text1 = "通所リハビリの食費"
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                        .top += tmpH
                        .height = 50
                        .width = printWidth - .left
                    End With

                    Dim pAmount As c印刷_Cell = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
                    With pAmount
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                        .Text1 = "円 "
                    End With

                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                    With pTmp
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 11
                        .Text1 = "合計"
                        .height = 50
                    End With

                    pAmount = pTmp.CellCopy(pAmount, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                    With pAmount
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 11
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                        .Text1 = "円 "
                    End With
                Else
                    pTmp.height = pTmp.height
                End If

            End If

            ' The receipt-date row is copied to the left of the received-amount label (pTmp3),
            ' then moved to left and given height 80.
            pTmp = pTmp.CellCopy(pTmp3, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .NoFrame = True
                .FrameBold = 4
                ' With a date, the text uses the era name, the era year, and the month and day as
                ' two digits; for example, April 5 gives "04 月 05 日". Without a date, the text
                ' keeps blank slots, and the era name prints only when 領収日空欄元号印字 is True.
                If FCLib.mAdo.isNullDate(領収日) = False Then
                    .Text1 = "領収日" & "　" & FCLib.fc.d日付関係.Get元号(領収日) & " " & FCLib.fc.d日付関係.GetJapaneseEraYearAs元Or00(領収日) & " 年 " & Format(FCLib.fc.d日付関係.西暦M_Int(領収日), "00") & " 月 " & Format(FCLib.fc.d日付関係.西暦D_Int(領収日), "00") & " 日"
                Else
                    Dim gengo As String = If(領収日空欄元号印字 = True, FCLib.fc.d日付関係.Get元号(), "　　")
                    .Text1 = "領収日" & "　" & gengo & "　　年　　月　　日"
                End If

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .left = left
                .width = 0
                .height = 80
            End With
            pFooter = pTmp
            ' A size-8 notice row goes below the receipt date. It stays empty unless a computed
            ' deduction exists and no medical home-nursing service is present.
            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8

                If seikyusyoData.医療費控除額 > 0 AndAlso seikyusyoData.Is医療訪問看護あり = False Then
                    Dim 文言印刷 As Boolean = Is印刷_医療費控除_文言印刷
                    ' Under the combined-service or small multi-function editions, the notice
                    ' keeps its flag only when a small-scale service with short-term use is
                    ' included; the empty branch below preserves the flag in that case.
                    If fc_.Is複合型サービス版_認証済み OrElse FCLib.fc.Is小規模多機能版_認証済み Then
                        If is小規模あり Then
                            If seikyusyoData.Is小規模系_短期利用サービスを含む Then
                            Else
                                文言印刷 = False
                            End If
                        Else
                            文言印刷 = False
                        End If
                    End If
                    If 文言印刷 Then
                        .Text1 = "※医療系の介護保険サービスを併せて利用する"
                        .Text2 = "　場合のみ医療費控除の対象となります。"
                        .Text3 = "　"
                    End If
                End If
                .width = 0

            End With

            ' A fresh anchor cell is placed 50 above the deduction box's bottom, and 20 more above
            ' with rehabilitation. For example, a box at top 1400 and height 100 gives 1450; with
            ' rehabilitation and height 200 it gives 1530.
            pTmp3 = New c印刷_Cell()
            pTmp3.top = pDeduction.top + pDeduction.height - 50 - CInt(IIf(seikyusyoData.Is通所リハ_あり, 20, 0))
            m_printサービス提供日カレンダー(pdList, seikyusyoData, left, pTmp3, printWidth)
            ' pTmp2 is the same object as pTmp3, so the adjustments below move the anchor cell
            ' already handed to the calendar routine. They add 10 with rehabilitation and 60 when
            ' the calendar option is off.
            pTmp2 = pTmp3
            pTmp2.top += CInt(IIf(seikyusyoData.Is通所リハ_あり, 10, 0))
            pTmp2.top += CInt(IIf(FCLib.PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する, 0, 60))

            ' When any deduction-related condition holds, or for the small multi-function edition
            ' without small-scale content, the remarks move only 20 lower, and no medical-service
            ' phrase is printed.
            If Is印刷_医療費控除_金額 OrElse seikyusyoData.Is医療費控除対象_サービス種類を含む _
                OrElse seikyusyoData.Is医療訪問看護あり = True _
                OrElse seikyusyoData.Is小規模系_短期利用サービスを含む = True Then

                pTmp2.top += 20

            ElseIf FCLib.fc.Is小規模多機能版_認証済み AndAlso is小規模あり = False Then

                pTmp2.top += 20

            Else
                '小規模以外（短期利用ではない）
                pTmp3 = New c印刷_Cell
                pTmp3.left = left
                pTmp3.top = pTmp2.top + 10
                If 0 > 入力_医療費控除額 AndAlso seikyusyoData.医療費控除額 = 0 Then
                    pTmp3.top += 40
                Else
                    m_print医療系サービスが位置づけられている_文言(pdList, pTmp3, printWidth, FCLib.PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する)
                End If
                pTmp2 = pTmp3

            End If

            ' The receipt remarks use the same layout as the invoice: a label at x 830 and a
            ' 250-tall framed box at x 920, placed below pTmp2.
            pTmp = pTmp.CellCopy(pTmp2, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "備考"
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .top = .top
                .left = 830
                .width = 0
                .height = 50
            End With

            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.右へ, 1)
            With pTmp
                .NoFrame = False
                .FrameBold = 4
                .left = 920
                .width = printWidth - .left
                .height = 250
            End With
            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)

            pTmp.height = 5
            pTmp.NoFrame = True

            sentences = m印刷処理.MakeSentence(mCashManager.Get自社情報().請求_領収書備考, 21, vbCrLf, False)
            ReDim Preserve sentences(6)
            For lineNo = 1 To 6
                If lineNo = 1 Then
                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                    pTmp.height = 40
                Else
                    pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                End If
                With pTmp
                    .NoFrame = True
                    .Text1 = sentences(lineNo)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下詰め
                End With
            Next
        End If


        '印刷オプション_利用者請求_窓付き封筒対応
        If PropIni_.印刷オプション_利用者請求_窓付き封筒対応 Then
            ' The sender block for window envelopes has a fixed position: top 2590 at left, 767
            ' wide, regardless of where the layout above ended.
            Dim 事業所名称 As String = ""
            Dim 請求書用_名称 As String = ""
            Dim 請求書用_郵便番号 As String = ""
            Dim 請求書用_都道府県 As String = ""
            Dim 請求書用_市区群 As String = ""
            Dim 請求書用_住所2 As String = ""
            Dim 請求書用_建物 As String = ""
            Dim 請求書用_代表TEL As String = ""

            mCashManager.Get自社情報().Get請求書用_名称や住所など(事業所名称, 請求書用_名称, 請求書用_郵便番号, 請求書用_都道府県, 請求書用_市区群, 請求書用_住所2, 請求書用_建物, 請求書用_代表TEL)

            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            With pTmp
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .left = left
                .top = 2590
                .width = 767
                .height = 40

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央

                .NoFrame = True
                ' The name is limited by byte length via LenB: up to 40 it prints whole; longer
                ' names are cut to 40 half-width units by Mid_半角文字数指定.
                If 40 >= FCLib.fc.s文字関係.LenB(請求書用_名称) Then
                    .Text1 = " " & 請求書用_名称
                    .Text1 = Trim(.Text1)
                Else
                    .Text1 = " " & FCLib.fc.s文字関係.Mid_半角文字数指定(請求書用_名称, 40, False)
                    .Text1 = Trim(.Text1)
                End If
            End With


            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.左へ, 1)
            sentences = m印刷処理.MakeSentence(請求書用_都道府県 & 請求書用_市区群 & 請求書用_住所2 & 請求書用_建物, 23, vbCrLf, False)
            ReDim Preserve sentences(4)
            pTmp.height = 40
            Dim sI As Integer
            ' Prints at most four rows. Row 0 shows the postal code instead of sentences(0), and
            ' rows 1 to 3 show address lines.
            For sI = 0 To Math.Min(3, UBound(sentences))
                pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
                With pTmp
                    If 0 = sI Then
                        .Text1 = " " & "〒" & 請求書用_郵便番号

                        .Text1 = Trim(.Text1)
                    Else
                        .Text1 = " " & sentences(sI)
                        .Text1 = Trim(.Text1)
                    End If
                End With

                ' The loop stops when the next address line is empty. A padded entry is Nothing,
                ' and VB string comparison treats Nothing as equal to "".
                If "" = sentences(sI + 1) Then
                    Exit For
                End If

            Next
            ' The phone row always follows as the last row of the block.
            pTmp = pTmp.CellCopy(pTmp, pdList, FCLib.en.印刷セル_コピー方向.下へ, 1)
            pTmp.BackColor = System.Drawing.Color.White
            pTmp.Text1 = " ℡：" & 請求書用_代表TEL

            pTmp.Text1 = Trim(pTmp.Text1)
        End If

        '-------------------------------------------------------------------------
        '■印刷オプション関連-----------------------------------
        If FCLib.PropIni.IsDebug_利用者請求書_負担額減額内訳印刷 Then

            ' The debug breakdown starts at fixed top 2650. Its first line shows the version and
            ' the modification time of the running executable.
            pTmp = New c印刷_Cell(pdList, False, left, 2650, 0, 40, System.Drawing.Color.White)
            With pTmp
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .FontSet(7, "ＭＳ ゴシック", False, False)
                .Text1 = "Ver." & FCLib.fc.aシステム関係.バージョン番号_簡易() & " " & FCLib.fc.d日付関係.西暦YMDHM(FCLib.fc.fファイル関係.ファイルの更新日を取得(FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(FCLib.fc.aシステム関係.実行時のEXE名()) & ".exe"))
            End With

            pTmp = New c印刷_Cell(pdList, False, left, pTmp.top + pTmp.height, 0, 80, System.Drawing.Color.White)
            With pTmp
                .NoFrame = True
                .Text1 = "社福軽減："
                ' "なし" is printed only when all three social-welfare rates are 0. Otherwise the
                ' food and housing rates are printed as n/100 with their attached, standalone and
                ' residential amounts.
                If 0 = seikyusyoData.社福軽減_利用者負担分_軽減率 AndAlso 0 = seikyusyoData.社福軽減_食費のみ_軽減率 AndAlso 0 = seikyusyoData.社福軽減_居住費のみ_軽減率 Then
                    .Text1 &= "なし"
                Else
                    .Text1 &= " 食費=" & seikyusyoData.社福軽減_食費のみ_軽減率 & "/100(付:\" & Format(seikyusyoData.社福軽減_食費のみ_付帯サービス, "#,##0") & " 単:\" & Format(seikyusyoData.社福軽減_食費のみ_単独サービス, "#,##0") & " 居:\" & Format(seikyusyoData.社福軽減_食費のみ_居住サービス, "#,##0") & ")" _
                             & " 居住費=" & seikyusyoData.社福軽減_居住費のみ_軽減率 & "/100(付:\" & Format(seikyusyoData.社福軽減_居住費のみ_付帯サービス, "#,##0") & " 単:\" & Format(seikyusyoData.社福軽減_居住費のみ_単独サービス, "#,##0") & " 居:\" & Format(seikyusyoData.社福軽減_居住費のみ_居住サービス, "#,##0") & ")"

                    '----------------------------------------------------------------
                    .Text1 &= " 利用者負担分=" & seikyusyoData.社福軽減_利用者負担分_軽減率 & "%(\" & Format(seikyusyoData.社福軽減_利用者負担分_軽減額, "#,##0") & ")"
                    ' Lists the service-type keys flagged for the user-burden reduction,
                    ' comma-joined in the order of the company's service list; keys "x" and "y"
                    ' give "x,y".
                    If 0 < seikyusyoData.社福軽減_利用者負担分_軽減率 Then
                        Dim tmp対象サービス種類 As String = ""
                        For Each KeyVal As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                            Dim スト As String = KeyVal.Key
                            If seikyusyoData.社福軽減_利用者負担分_対象サービス種類(スト) Then
                                If "" <> tmp対象サービス種類 Then
                                    tmp対象サービス種類 &= ","
                                End If
                                tmp対象サービス種類 &= スト
                            End If
                        Next
                        .Text2 = " 対象サービス種類：" & tmp対象サービス種類
                        ' The medical-deduction share of the food and housing reductions is
                        ' appended only when at least one of its four parts is positive, and it
                        ' shows their sum.
                        If 0 < seikyusyoData.社福軽減_居住費のみ_医療費控除の対象_付帯サービス OrElse 0 < seikyusyoData.社福軽減_居住費のみ_医療費控除の対象_単独サービス _
                        OrElse 0 < seikyusyoData.社福軽減_食費のみ_医療費控除の対象_付帯サービス OrElse 0 < seikyusyoData.社福軽減_食費のみ_医療費控除の対象_単独サービス Then
                            .Text2 &= " 食費・居住費の医療費控除軽減分=\" & Format(seikyusyoData.社福軽減_居住費のみ_医療費控除の対象_付帯サービス + seikyusyoData.社福軽減_居住費のみ_医療費控除の対象_単独サービス + seikyusyoData.社福軽減_食費のみ_医療費控除の対象_付帯サービス + seikyusyoData.社福軽減_食費のみ_医療費控除の対象_単独サービス, "#,##0")
                        End If
                    End If
                End If
            End With

            pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下へ)
            With pTmp
                .Text1 = "利用者負担助成："
                ' A zero rate prints "なし"; otherwise the rate, the all-services reduction amount
                ' and the flagged service types are shown.
                If 0 = seikyusyoData.減額認定_利用者負担助成_軽減率 Then
                    .Text1 &= "なし"
                Else
                    .Text1 &= " 利用者負担助成=" & 0 + seikyusyoData.減額認定_利用者負担助成_軽減率 & "/100(" & "\" & Format(seikyusyoData.負担軽減額_全サービス種類, "#,##0") & ")"
                    Dim tmp対象サービス種類 As String = ""
                    For Each KeyVal As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                        Dim スト As String = KeyVal.Key
                        If seikyusyoData.減額認定_利用者負担助成_対象サービス種類(スト) Then
                            If "" <> tmp対象サービス種類 Then
                                tmp対象サービス種類 &= ","
                            End If
                            tmp対象サービス種類 &= スト
                        End If
                    Next
                    .Text2 = " 対象サービス種類：" & tmp対象サービス種類
                End If
            End With
        End If

        '医療費控除額内訳_印刷
        If FCLib.PropIni.IsDebug_利用者請求書_医療費控除内訳印刷 Then
            ' A second debug block starts at top 2600 with the version only, then builds the
            ' medical-deduction breakdown table.
            pTmp = New c印刷_Cell(pdList, False, left, 2600, 0, 40, System.Drawing.Color.White)
            With pTmp
                .NoFrame = True
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                .FontSet(7, "ＭＳ ゴシック", False, False)
                .Text1 = "Ver." & FCLib.fc.aシステム関係.バージョン番号_簡易()
            End With

            ' lst内訳 holds the row labels, and lst_内訳 holds the matching value rows at the same
            ' index.
            Dim lst内訳 As New List(Of String)
            Dim lst_内訳 As New List(Of List(Of String))

            For Each KeyVal As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                Dim スト As String = KeyVal.Key
                ' For service types judged medical, the label gets "(医療系)" and the full self-paid
                ' part is added to 控除額 before the positivity test.
                Dim 控除額 As Integer = seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(スト)
                Dim st名I As String = c請求_基本.Getサービス種類名称(スト, en.Getサービス種類名称_オプション.短縮名, False)
                If is医療系サービス種類(FCLib.fc.ToInt(スト, False)) Then
                    st名I &= "(医療系)"
                    控除額 += seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(スト)
                End If

                ' Each row stores 7 strings: index 0 is the computed total, 1 the base amount, 2
                ' the self-paid part, and 3 to 6 the public and three reduction parts, negated.
                ' For example, base 10000, self-paid 2000 and public 3000 give index 0 = 9000.
                If 0 < 控除額 Then
                    lst内訳.Add("【" & st名I & "】")

                    lst_内訳.Add(New List(Of String))
                    Dim idx As Integer = lst_内訳.Count - 1

                    lst_内訳(idx).Add("0")
                    lst_内訳(idx).Add(seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(スト))
                    lst_内訳(idx).Add(seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(スト))
                    lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_公費負担分(スト))
                    lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(スト))
                    lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(スト))
                    lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分(スト))
                    lst_内訳(idx)(0) =
                        CStr(Val(lst_内訳(idx)(1)) + Val(lst_内訳(idx)(2)) + Val(lst_内訳(idx)(3)) + Val(lst_内訳(idx)(4)) + Val(lst_内訳(idx)(5)) + Val(lst_内訳(idx)(6)))

                End If
            Next

            ' The 生活援助 row uses integer keys 1, 2 and 3 with a different column mapping. Its index
            ' 0 is again the sum of indexes 1 to 6.
            If 0 < seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(1) _
            OrElse 0 < seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(2) _
            OrElse 0 < seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(1) Then
                lst内訳.Add("★生活援助のみ★")

                lst_内訳.Add(New List(Of String))
                Dim idx As Integer = lst_内訳.Count - 1

                lst_内訳(idx).Add(seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(1))
                lst_内訳(idx).Add(seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(2))
                lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_全額自費分(1))
                lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額(3))
                lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_訪問介護_減額分(1))
                lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_社会福祉法人_減額分(1))
                lst_内訳(idx).Add(-1 * seikyusyoData.医療費控除額_内訳印刷用_サービス種類別医療費控除額_負担額制度_給付率_減額分(1))
                lst_内訳(idx)(0) =
                        CStr(1 * (Val(lst_内訳(idx)(1)) + Val(lst_内訳(idx)(2)) + Val(lst_内訳(idx)(3)) + Val(lst_内訳(idx)(4)) + Val(lst_内訳(idx)(5)) + Val(lst_内訳(idx)(6))))

            End If

            If 0 < lst_内訳.Count Then
                ' The header row spans 1800 at top 2650. Each rate shows as "(n%)", or as a dash
                ' placeholder when the rate text is empty.
                pTmp = New c印刷_Cell(pdList, False, left, 2650, 1800, 40, System.Drawing.Color.White)
                With pTmp
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                    Dim HeadKigou1 As String = seikyusyoData.医療費控除額_負担額制度1_率情報
                    If HeadKigou1 <> "" Then
                        HeadKigou1 = "(" & HeadKigou1 & "%)"
                    Else
                        HeadKigou1 = "(--)"
                    End If

                    Dim HeadKigou2 As String = seikyusyoData.医療費控除額_負担額制度2_率情報
                    If HeadKigou2 <> "" Then
                        HeadKigou2 = "(" & HeadKigou2 & "%)"
                    Else
                        HeadKigou2 = "(---)"
                    End If

                    Dim HeadKigou3 As String = seikyusyoData.医療費控除額_負担額制度3_率情報
                    If HeadKigou3 <> "" Then
                        HeadKigou3 = "(" & HeadKigou3 & "%)"
                    Else
                        HeadKigou3 = "(---)"
                    End If

                    .Text1 = "サービス種類　　　計算後医療費控除額 医療費控除額 限度外自費分 公費負担分 訪問減額分" & HeadKigou1 & " 社福減額分" & HeadKigou2 & " 給付減額分" & HeadKigou3
                End With

                ' Every row whose label contains "生活援助" is printed with all its values negated
                ' (kigou -1).
                For i As Integer = 0 To lst_内訳.Count - 1
                    Dim kigou As Integer = 1
                    If 0 < InStr(lst内訳(i), "生活援助") Then
                        kigou = -1
                    End If
                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下へ)
                    With pTmp
                        .left = left
                        .width = 350
                        .height = 30
                        .NoFrame = True
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
                        .Text1 = lst内訳(i)
                        .FontSet(8, "ＭＳ ゴシック", False, False)
                    End With
                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 160
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                        ' The printed columns are 350, 160, 200, 180, 170, 205, 240 and 190 wide.
                        ' Values are formatted with thousands separators and right-aligned to 7
                        ' characters by String.Format("{0,7}"); the computed total is wrapped in
                        ' parentheses.
                        .Text1 = "(" & String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(0))), "##,##0"))) & " 円)"
                        .FontSet(8, "ＭＳ ゴシック", False, False)
                    End With

                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 200
                        .Text1 = String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(1))), "##,##0"))) & " 円"
                        .FontSet(7, "ＭＳ ゴシック", False, False)
                    End With

                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 180
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右詰め
                        .Text1 = String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(2))), "##,##0"))) & " 円"
                    End With
                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 170
                        .Text1 = String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(3))), "##,##0"))) & " 円"
                    End With
                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 205
                        .Text1 = String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(4))), "##,##0"))) & " 円"
                    End With

                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 240
                        .Text1 = String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(5))), "##,##0"))) & " 円"
                    End With

                    pTmp = pTmp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へ)
                    With pTmp
                        .width = 190
                        .Text1 = String.Format("{0,7}", (Format((kigou * Val(lst_内訳(i)(6))), "##,##0"))) & " 円"
                    End With

                Next
            End If
        End If

    End Sub

End Class
