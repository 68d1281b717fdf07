' Builds the print cells for a billing summary block titled 請求額集計欄 and appends them to a shared
' cell list. The method also advances the caller's vertical cursor so the next section starts
' below this block. The block has three parts: a framed title column with one character per cell,
' a label column with a 区分 header and four rows ①〜④, and two value columns. The 事業分 column draws
' digits from yd(0). The 公費分 column's digits depend on ydKihon.公費識別フラグ. Small predicates classify
' ydKihon._交換情報識別番号 into groups of num識別番号 members.
Partial Public Class cListRecord
    ''' <summary>
    ''' Only yd(0) is read, so yd must have at least one element or indexing throws. ydKihon must be
    ''' non-null. Every cell is appended to pDataList in drawing order. endOfTop is read for
    ''' placement and then advanced by a fixed 385, whatever data is present.
    ''' </summary>
    Private Sub Print様式7の3_請求額集計欄(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal yd() As cRecord, ByVal ydKihon As cRecord, ByRef endOfTop As Integer)
        Dim row, top As Integer
        Dim xStart As Integer = 10

        top = endOfTop + 10

        Dim pCol As New c印刷_Cell

        pDataList.Add(pCol)

        With pCol
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .left = xStart + 0
            .top = top + 50
            .width = 50
            .height = 275
        End With

        Dim pTitle As c印刷_Cell
        pTitle = pCol
        ' The title character cells are built on a copy of the frame made at the same position, so
        ' the bold frame and the unframed text cells overlap. Six cells of height 40 starting 20
        ' below the frame's top span 240 of its 275 height.
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With pCol
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top = .top + 20
            .height = 40
            .Text1 = "請"
        End With
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "求"
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "額"
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "集"
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "計"
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "欄"

        ' The copy starts from pTitle, the saved frame, and not from the last character cell, so
        ' the label column starts to the right of the whole title frame.
        pCol = pCol.CellCopy(pTitle, pDataList, en.印刷セル_コピー方向.右, 1)

        With pCol
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .height = 55
            .width = 300
            .Text1 = "区分"
        End With

        ' pTitle now holds the 区分 header, so the 事業分 header is copied to its right. The header
        ' plus four label rows of height 55 give 5 × 55 = 275, matching the title frame's height.
        pTitle = pCol
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        With pCol
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "①サービス単位数合計"
        End With
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "②単位数単価"
        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "③給付率"

        pCol = pCol.CellCopy(pCol, pDataList, en.印刷セル_コピー方向.下, 1)
        pCol.Text1 = "④事業費請求額（円）"

        pCol = pCol.CellCopy(pTitle, pDataList, en.印刷セル_コピー方向.右, 1)
        With pCol
            .FrameBold = 0
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .width = 300
            .Text1 = "事業分"
        End With

        Dim y, x As Integer
        Dim pCol2 As c印刷_Cell

        ' From here on, cells are placed by offsets from the 事業分 header's left and top rather than
        ' by CellCopy. Rows ①〜④ sit at y+55, y+110, y+165 and y+220, and the 公費分 column sits at
        ' x+300.
        y = pCol.top
        x = pCol.left

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '枠
        Dim x_p As Integer
        Dim y_p As Integer
        x_p = x
        y_p = y + 55
        pCol2 = New c印刷_Cell
        With pCol2
            .FrameBold = 5
            .left = x_p
            .top = y_p
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pCol2)

        ' Six boxes of width 50 fill the 300-wide column. Element row of 数値_枠_変換's result goes in
        ' box row, so elements 0 to 5 are read.
        For row = 0 To 5
            Dim pCol_temp1 As c印刷_Cell
            pCol_temp1 = New c印刷_Cell
            With pCol_temp1
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター

                .left = x + (50 * row)
                .top = y_p
                .height = 55
                .width = 50
                .Text1 = 数値_枠_変換(6, yd(0).保険_単位数合計, True)(row)
            End With
            pDataList.Add(pCol_temp1)
        Next

        x_p = x
        y_p = y + 110
        pCol2 = New c印刷_Cell
        With pCol2
            .FrameBold = 5
            .left = x_p
            .top = y_p
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pCol2)

        '単位数単価
        For row = 0 To 3
            Dim pCol_temp1 As c印刷_Cell
            pCol_temp1 = New c印刷_Cell
            With pCol_temp1
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .left = x_p + (50 * row)
                .top = y_p
                .height = 55
                .width = 50
                .Text1 = 数値_枠_変換(4, yd(0).保険_単位数単価, True)(row)
            End With
            pDataList.Add(pCol_temp1)
        Next

        Dim pToku As c印刷_Cell
        pToku = New c印刷_Cell

        With pToku
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .left = x_p + 200
            .top = y_p
            .height = 55
            .width = 100
            .Text1 = "円／単位"
        End With
        pDataList.Add(pToku)

        Dim pHanten As c印刷_Cell
        pHanten = New c印刷_Cell
        ' This unframed, zero-width cell sits just below the unit-price row at x_p+98. That is
        ' about the border between the second and third digit boxes, which meet at x_p+100.
        With pHanten
            .NoFrame = True
            .left = x_p + 100 - 2
            .width = 0
            .top = y_p + 55 + 6
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .Text1 = "▲"
        End With
        pDataList.Add(pHanten)

        Dim x_s, y_s As Integer
        Dim pColHoken As c印刷_Cell
        '枠
        x_s = x
        y_s = y + 165
        pColHoken = New c印刷_Cell
        With pColHoken
            .FrameBold = 5
            .left = x_s
            .top = y_s
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColHoken)

        '枠３
        x_s = x
        y_s = y + 165
        ' This cell shares the previous frame's top but has height -55 and AttrLine set. How it is
        ' drawn depends on c印刷_Cell's rendering.
        pColHoken = New c印刷_Cell
        With pColHoken
            .FrameBold = 5
            .left = x_s
            .top = y_s
            .height = -55
            .width = 300
            .Text1 = ""

            '分割罫線
            .AttrLine = True
        End With
        pDataList.Add(pColHoken)

        '請求額
        x_s = x
        y_s = y + 220
        pColHoken = New c印刷_Cell
        With pColHoken
            .FrameBold = 5
            .left = x_s
            .top = y_s
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColHoken)

        Dim pSuu As c印刷_Cell

        ' These are the ④ amount boxes for the 事業分 column. After this loop ends, row holds 6, and
        ' that value is used below.
        For row = 0 To 5
            pSuu = New c印刷_Cell
            With pSuu
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .left = x_s + (50 * row)
                .top = y_s
                .height = 55
                .width = 50
                .Text1 = 数値_枠_変換(6, yd(0).保険_請求額, True)(row)
            End With
            pDataList.Add(pSuu)
        Next

        Dim xK, yK As Integer
        '枠
        xK = x
        yK = y
        ' A bold frame is redrawn over the 事業分 header cell at the same x, y, 300 by 55.
        Dim pColK As New c印刷_Cell
        With pColK
            .FrameBold = 5
            .left = xK
            .top = yK
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColK)

        pSuu = New c印刷_Cell
        With pSuu
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            ' row is 6 after the For loop above, so this is xK + 300, directly right of the 事業分
            ' header. Changing that loop's bound would move this header.
            .left = xK + (50 * row)
            .top = yK
            .height = 55
            .width = 300
            .Text1 = "公費分"

        End With
        pDataList.Add(pSuu)

        '枠

        Dim pColkohi As c印刷_Cell
        Dim xKo, yKo As Integer
        xKo = x + 300
        yKo = y + 55
        pColkohi = New c印刷_Cell
        With pColkohi
            .FrameBold = 5
            .left = xKo
            .top = yKo
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColkohi)

        '公費分(1)
        Dim pouhi As c印刷_Cell
        ' The six ① boxes are added even when no digits are written. If 公費識別フラグ is not 1, 2 or 3,
        ' or if the matching 単位数合計 is 0, the boxes stay framed but empty.
        For row = 0 To 5
            pouhi = New c印刷_Cell
            With pouhi
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .left = xKo + (50 * row)
                .top = yKo
                .height = 55
                .width = 50
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        If 0 <> yd(0).公費1_単位数合計 Then .Text1 = 数値_枠_変換(6, yd(0).公費1_単位数合計, True)(row)
                    Case 2
                        If 0 <> yd(0).公費2_単位数合計 Then .Text1 = 数値_枠_変換(6, yd(0).公費2_単位数合計, True)(row)
                    Case 3
                        If 0 <> yd(0).公費3_単位数合計 Then .Text1 = 数値_枠_変換(6, yd(0).公費3_単位数合計, True)(row)
                End Select
            End With
            pDataList.Add(pouhi)
        Next

        '枠
        Dim pColkohi2 As c印刷_Cell
        Dim xKo2, yKo2 As Integer
        xKo2 = x + 300
        yKo2 = y + 110
        pColkohi2 = New c印刷_Cell
        With pColkohi2
            .FrameBold = 5
            .left = xKo2
            .top = yKo2
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColkohi2)

        '枠3
        Dim pColkohi3 As c印刷_Cell
        Dim xKo3, yKo3 As Integer
        xKo3 = x + 300
        yKo3 = y + 110
        pColkohi3 = New c印刷_Cell
        With pColkohi3
            .FrameBold = 5
            .left = xKo3
            .top = yKo3
            .height = -55
            .width = 300
            .Text1 = ""

            '分割罫線
            .AttrLine = True
        End With
        pDataList.Add(pColkohi3)

        '枠２
        Dim pColkohi22 As c印刷_Cell
        Dim xKo22, yKo22 As Integer
        xKo22 = x + 300
        yKo22 = y + 165
        pColkohi22 = New c印刷_Cell
        With pColkohi22
            .FrameBold = 5
            .left = xKo22
            .top = yKo22
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColkohi22)

        '公費分(2)
        Dim pouhi2 As c印刷_Cell
        ' The rate uses three boxes, x to x+150, and the ／100 cell fills the other 150. Digits
        ' appear only when the selected 公費 has nonzero 単位数合計.
        For row = 0 To 2
            pouhi2 = New c印刷_Cell
            With pouhi2
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .left = xKo22 + (50 * row)
                .top = yKo22
                .height = 55
                .width = 50
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        If 0 <> yd(0).公費1_単位数合計 Then .Text1 = 数値_枠_変換(3, ydKihon.公費1給付率, True)(row)
                    Case 2
                        If 0 <> yd(0).公費2_単位数合計 Then .Text1 = 数値_枠_変換(3, ydKihon.公費2給付率, True)(row)
                    Case 3
                        If 0 <> yd(0).公費3_単位数合計 Then .Text1 = 数値_枠_変換(3, ydKihon.公費3給付率, True)(row)
                End Select

            End With
            pDataList.Add(pouhi2)
        Next

        Dim pouhi22 As c印刷_Cell
        pouhi22 = New c印刷_Cell
        With pouhi22
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = xKo22 + 150
            .top = yKo22
            .height = 55
            .width = 150
            .Text1 = "／100"
        End With
        pDataList.Add(pouhi22)

        '枠
        Dim pColkohi21 As c印刷_Cell
        Dim xKo21, yKo21 As Integer
        xKo21 = x + 300
        yKo21 = y + 220
        pColkohi21 = New c印刷_Cell
        With pColkohi21
            .FrameBold = 5
            .left = xKo21
            .top = yKo21
            .height = 55
            .width = 300
            .Text1 = ""
        End With
        pDataList.Add(pColkohi21)

        '公費分(3)
        Dim pouhi21 As c印刷_Cell
        ' The amount boxes are also gated on the selected 公費's 単位数合計, not on its 請求額. A nonzero
        ' 請求額 with zero units therefore prints blank.
        For row = 0 To 5
            pouhi21 = New c印刷_Cell
            With pouhi21
                .FrameBold = 1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .left = xKo21 + (50 * row)
                .top = yKo21
                .height = 55
                .width = 50
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        If 0 <> yd(0).公費1_単位数合計 Then .Text1 = 数値_枠_変換(6, yd(0).公費1_請求額, True)(row)
                    Case 2
                        If 0 <> yd(0).公費2_単位数合計 Then .Text1 = 数値_枠_変換(6, yd(0).公費2_請求額, True)(row)
                    Case 3
                        If 0 <> yd(0).公費3_単位数合計 Then .Text1 = 数値_枠_変換(6, yd(0).公費3_請求額, True)(row)
                End Select
            End With
            pDataList.Add(pouhi21)
        Next

        ' The block starts at endOfTop + 10 and the title frame ends 325 below that, so the 385
        ' advance leaves a gap of 50 under it.
        endOfTop = endOfTop + 385
    End Sub
    ''' <summary>
    ''' Returns True when _交換情報識別番号 equals any of the four listed num識別番号 members. Or evaluates
    ''' every comparison, and a null ydKihon throws. The predicates below follow the same pattern
    ''' with their own member sets.
    ''' </summary>
    Private Function Is様式8または9(ByVal ydKihon As cRecord) As Boolean
        Return ydKihon._交換情報識別番号 = num識別番号.様式八 Or ydKihon._交換情報識別番号 = num識別番号.様式九 Or ydKihon._交換情報識別番号 = num識別番号.様式九_平成24年以降 Or ydKihon._交換情報識別番号 = num識別番号.様式九の二
    End Function
    Private Function Is様式3(ByVal ydKihon As cRecord) As Boolean
        Return ydKihon._交換情報識別番号 = num識別番号.様式三 Or ydKihon._交換情報識別番号 = num識別番号.様式三の二
    End Function
    ''' <summary>
    ''' Matches 様式四 and its 二, 三 and 四 variants.
    ''' </summary>
    Private Function Is様式4(ByVal ydKihon As cRecord) As Boolean
        Return ydKihon._交換情報識別番号 = num識別番号.様式四 Or ydKihon._交換情報識別番号 = num識別番号.様式四の二 Or ydKihon._交換情報識別番号 = num識別番号.様式四の三 Or ydKihon._交換情報識別番号 = num識別番号.様式四の四
    End Function
    Private Function Is様式6の1と2(ByVal ydKihon As cRecord) As Boolean
        Return ydKihon._交換情報識別番号 = num識別番号.様式六 Or ydKihon._交換情報識別番号 = num識別番号.様式六の二
    End Function
    ''' <summary>
    ''' Matches the five 様式六 members from の三 to の七. The 六 and 六の二 members are handled by Is様式6の1と2
    ''' instead.
    ''' </summary>
    Private Function Is様式6の3と4と5と6と7(ByVal ydKihon As cRecord) As Boolean
        Return ydKihon._交換情報識別番号 = num識別番号.様式六の三 Or ydKihon._交換情報識別番号 = num識別番号.様式六の四 Or ydKihon._交換情報識別番号 = num識別番号.様式六の五 Or ydKihon._交換情報識別番号 = num識別番号.様式六の六 Or ydKihon._交換情報識別番号 = num識別番号.様式六の七
    End Function
End Class
