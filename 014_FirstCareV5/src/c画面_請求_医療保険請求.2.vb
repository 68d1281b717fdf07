' Appends the bottom block of a print form to a caller-supplied cell list. The block has a 合計
' label and three rows for 保険, 公費① and 公費②, each with boxes for 請求, 決定 and 負担金額 plus further ※
' fields, and a 備考 box filled from iData.備考. The first cell is created and added directly, and
' each later one is the return value of CellCopy on the previous cell with a direction (Right,
' Same or Bottom). Each block then sets only the properties it needs, so the order of the blocks
' decides both the layout and the values left unset. Rows start at absolute tops 2490, 2570 and
' 2630 with heights 80, 60 and 60, which add up to the 200 of the 合計 label. Amounts come from
' iData, and the two 公費 負担金額 values also depend on a checkbox on クライアントForm.
Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' Cells are appended to pdList in order and nothing is removed, so any cells the caller
    ''' already added stay ahead of this footer.
    ''' </summary>
    Public Sub Print様式第四_Footer(ByVal iData As cデータ_医療_保険請求, ByRef pdList As List(Of FirstCareV5.c印刷_Cell))
        ' Only this first cell is added by hand; from here on, each cell to configure is whatever
        ' the previous CellCopy call returned.
        Dim cr As New FirstCareV5.c印刷_Cell
        pdList.Add(cr)

        With cr
            ' The 合計 label spans the full footer height: top 2490 plus height 200 reaches 2690,
            ' the bottom of the 公費② row (2630 + 60). Only this cell sets FrameBold.
            .FrameBold = 2
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "合" & vbCrLf & vbCrLf & "計"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 2490
            .width = 30
            .left = 20
            .height = 200
            .BackColor = Color.White
            .NoFrame = False
        End With
        ' A Right copy places the 保険 row label beside 合計. It keeps top 2490 and is cut to height
        ' 80, so the 保険 row runs from 2490 to 2570.
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "保" & vbCrLf & vbCrLf & "険"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 30
            .height = 80
            .BackColor = Color.White
            .NoFrame = False
        End With
        ' The framed 請求 box is 445 wide. Starting after the 30-wide label at left 50, it ends at
        ' 80 + 445 = 525, which is where the 決定 box is placed explicitly.
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .width = 445
            .height = 80
            .BackColor = Color.White
            .NoFrame = False
        End With
        ' Same copies stack cells on the framed box. The cells that follow have NoFrame True, so
        ' they add text (heading, 円 unit, amount) without drawing more lines.
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "請　　求"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' The heading takes the top 30 of the 80-high box; the amount cell below sets height
            ' 80 again and aligns its text to the bottom.
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(10, "ＭＳ ゴシック", False, False)
            ' With only # placeholders, Format returns an empty string for 0, so a zero 請求 amount
            ' prints blank, while 1234567 prints as 1,234,567. This cell uses the literal font
            ' size 10 rather than F_FSS.
            .Text1 = Format(iData.請求金額_保険, "#,###,###")
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .height = 80
            .BackColor = Color.White
            .NoFrame = True

        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 445
            ' The 決定 box is placed by an absolute left of 525, not by a Right copy, so its
            ' position does not depend on the widths set before it.
            .left = 525
            .height = 80
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "※"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "決　　定"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 300
            ' The 負担金額 box spans left 970 to 1270, which is where the next column box starts.
            .left = 970
            .height = 80
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "負担金額 "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 90
            .height = 50
            .BackColor = Color.White
            .NoFrame = True
        End With
        ' The Right copy puts the 210-wide unit and amount cell after the 90-wide label; 90 + 210
        ' equals the box width of 300.
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = 210
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            ' The amount text is set only when 一部負担金 is positive. With a positive 公費 share as
            ' well, both are printed on two lines: 公費分 1000 and 一部負担金 3000 give Text1 " (1,000)"
            ' and Text2 "  3,000".
            If iData.一部負担金 > 0 Then
                If 0 < iData.一部負担金_公費分 Then
                    .Text1 = " (" & Format(iData.一部負担金_公費分, "#,###,###") & ")"
                    .Text2 = "  " & Format(iData.一部負担金, "#,###,###")
                Else
                    .Text1 = "  " & Format(iData.一部負担金, "#,###,###")
                End If
            End If
        End With

        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            ' The value follows the label only when 負担金額_減額_有無 is exactly "減額". Any other value,
            ' including an empty one, prints just the label.
            If iData.負担金額_減額_有無 = "減額" Then
                .Text1 = "減額  " & iData.負担金額_減額_値.ToString
            Else
                .Text1 = "減額"
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            ' This second line sits inside the 保険 row's 負担金額 box: top 2545 plus height 25 ends at
            ' 2570, the bottom of that row.
            .top = 2545
            .width = 100
            .left = 970
            .height = 25
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "割"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 25
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            ' A circle of CircleSize is drawn on this cell only when the unit is "割". Otherwise
            ' WithCircle is set to 0 explicitly, because the cell is a copy of the previous one.
            If iData.負担金額_減額_単位 = "割" Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            ' The circle is moved 6 to the right of the position the Right copy gave it. The later
            ' circle cells use their own offsets of 15, 10 and 70.
            .left = .left + 6
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = CircleSize
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "(円)"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .width = 40
            ' The (円) label is placed at an absolute left of 1085, so the circle offset just
            ' before it does not move the rest of this line.
            .left = 1085
            .height = 25
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            ' This circle is drawn only when 負担金額_減額_単位 is "円", so it and the "割" circle are never
            ' both drawn.
            If iData.負担金額_減額_単位 = "円" Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .left = .left + 15
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = CircleSize
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "免除・"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右

            .width = 55
            .left = 1120
            .height = 25
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)


        With cr
            ' 免除 and 支払猶予 are both tested against the single field 負担金額_減額_状態, so at most one of
            ' these two circles is drawn.
            If iData.負担金額_減額_状態 = "免除" Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .left = .left + 10
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = CircleSize
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            ' The leading spaces in the text and the +70 offset on the next cell together set
            ' where the 支払猶予 circle falls relative to the label.
            .Text1 = "    支払猶予"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 100
            .height = 25
            .BackColor = Color.White
            .NoFrame = True
        End With

        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)


        With cr
            If iData.負担金額_減額_状態 = "支払猶予" Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .left = .left + 70
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = CircleSize

            .BackColor = Color.White
            .NoFrame = True
        End With


        ' After this Bottom copy, top is reset to 2490, which moves the cell back to the first row
        ' as the framed box in the 1270 column.
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Bottom, 1)
        With cr
            .top = 2490
            .width = 210
            .left = 1270
            .height = 80
            .BackColor = Color.White
            .NoFrame = False
        End With
        ' The Right copy from the 210-wide box at 1270 gives the 280-wide box that holds ※高額療養費,
        ' next to the 1480 column used later by 備考.
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With cr
            .width = 280
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "※高額療養費"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "公" & vbCrLf & "費" & vbCrLf & "①"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' The 公費① row starts at top 2570, directly under the 保険 row (2490 + 80). Its left of
            ' 50 lines the label up beside 合計 (20 + 30).
            .top = 2570
            .width = 30
            .left = 50
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)


        With cr
            .width = 445
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            ' The 公費１ 請求 amount is printed only when it differs from 請求金額_保険. When both are 12,000
            ' the cell stays blank, and a zero amount also prints blank because of the # format.
            If iData.請求金額_保険 <> iData.請求金額_公費１ Then
                .Text1 = Format(iData.請求金額_公費１, "#,###,###")
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' The amount cell keeps the row's full 60 height and centres its text vertically,
            ' unlike the 30-high unit cell it is stacked on.
            .top = 2570
            .height = 60
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 445
            .left = 525
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "※"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 300
            ' The 負担金額 box for this row repeats the 970 to 1270 column of the 保険 row, with the row
            ' height of 60.
            .left = 970
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            ' The 公費 負担金額 is printed only when chk負担金額_公費 on クライアントForm is checked and the first
            ' 公費負担者番号 entry is not an empty string.
            If クライアントForm.chk負担金額_公費.Checked = True Then
                If iData.公費負担者番号(0) <> "" Then
                    ' A zero amount uses the format ending in 0, so it prints "0" instead of the
                    ' blank that "#,###,###" would give.
                    If 0 = iData.負担金額_公費１ Then
                        .Text1 = Format(iData.負担金額_公費１, "#,###,##0")
                    Else
                        .Text1 = Format(iData.負担金額_公費１, "#,###,###")
                    End If
                End If
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 2570
            .height = 60
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 210
            .left = 1270
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "※公費負担金額"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            ' The 公費② row repeats the 公費① cell sequence with top 2630 and the ２ fields; its 負担金額
            ' uses 公費負担者番号(1).
            .Text1 = "公" & vbCrLf & "費" & vbCrLf & "②"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 2630
            .width = 30
            .left = 50
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)


        With cr
            .width = 445
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            ' The same rule as for 公費１ applies: the amount is left blank when it equals 請求金額_保険.
            If iData.請求金額_保険 <> iData.請求金額_公費２ Then
                .Text1 = Format(iData.請求金額_公費２, "#,###,###")
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 2630
            .height = 60
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 445
            .left = 525
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "※"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)


        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .width = 300
            .left = 970
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            If クライアントForm.chk負担金額_公費.Checked = True Then
                ' The second 公費 row is gated on index 1 of 公費負担者番号, in the same way that the first
                ' row is gated on index 0.
                If iData.公費負担者番号(1) <> "" Then
                    If 0 = iData.負担金額_公費２ Then
                        ' Zero prints as "0" here too, while any non-zero amount gets thousands
                        ' separators.
                        .Text1 = Format(iData.負担金額_公費２, "#,###,##0")
                    Else
                        .Text1 = Format(iData.負担金額_公費２, "#,###,###")
                    End If
                End If
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 2630
            .height = 60
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)


        With cr
            .width = 210
            .left = 1270
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "※公費負担金額"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.White
            .NoFrame = True
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            ' The framed 備考 box has top 2570 and height 120, which covers both 公費 rows down to
            ' 2690 in the 1480 to 1760 column.
            .top = 2570
            .width = 280
            .left = 1480
            .height = 120
            .BackColor = Color.White
            .NoFrame = False
        End With
        cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Same, 1)

        With cr
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            ' The heading is 30 high at the top of the box; the loop below stacks the 備考 text
            ' lines under it.
            .Text1 = "　備　考"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With

        Dim strz() As String
        ' iData.備考 goes through DecodeChar first, and MakeSentence then splits the result into a
        ' string array, with 12 as its width argument and vbCrLf as the separator.
        strz = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(iData.備考, True), 12, vbCrLf, False, False)

        ' The loop adds one unframed 30-high cell per element, from index 1 to UBound, each made
        ' by a Bottom copy of the one before. When UBound is below 1, no text lines are added.
        For i = 1 To UBound(strz)
            cr = cr.CellCopy(cr, pdList, FCLib.en.印刷セル_コピー方向.Bottom, 1)
            With cr
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                .Text1 = strz(i)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                ' If each Bottom copy starts where the previous cell ends, the heading fills 2570
                ' to 2600 and three text lines fill 2600 to 2690, the bottom of the 備考 box.
                .height = 30
                .BackColor = Color.White
                .NoFrame = True
            End With
        Next
    End Sub
End Class
