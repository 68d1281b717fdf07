' Lays out the detail block of billing form 1 (様式第一) for medical-insurance claims as a grid of
' c印刷_Cell objects built on pdList. The grid has a column header row, five stacked sections (高齢一,
' 高齢７, 本人, 家族, 六歳) and a grand-total row. Every cell after the first is made from an earlier one
' with CellCopy to the right (右), below (下) or on top (上), so all positions flow from the one
' absolute origin. dC_Cell_Base1 and dC_Cell_Base2 carry each section's title row and label frame
' forward as anchors for the next step. Before a section's figures are printed, slots 200–204 of
' its array are filled from 医療請求様式データ subtotal helpers, and an index table picks the array element
' for each row. The five arrays are changed in place, and the total row takes its count from
' get合計_医保 over all of them.
Option Explicit On
Option Strict Off

Imports FCLib

Imports FirstCareV5.c定数_請求書_ReceDen
Imports FirstCareV5.libMyClass

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    '＊＊＊＊＊　様式第一　明細部 ＊＊＊＊＊
    Private Sub Print様式第一_P1_Detail _
    (ByVal i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell), ByVal 高齢一() As 医療請求様式データ, ByVal 高齢７() As 医療請求様式データ, ByVal 本人() As 医療請求様式データ, ByVal 家族() As 医療請求様式データ, ByVal 六歳() As 医療請求様式データ)
        ' Only this cell gets an absolute position: top 500, left 20 past the A4 left margin.
        ' Every other cell is derived from it, so moving the whole block only needs these two
        ' values. Its width of 530 equals the 40-wide vertical 医療保険 column plus the 490-wide
        ' section title rows below it.
        Dim dC_cell As New c印刷_Cell(pdList)
        With dC_cell

            .top = 500
            .left = mA4_左端_left + 20

            .width = 530
            .height = 80

            .NoFrame = False
            .FrameBold = 4
            .FontSet(10, "ＭＳ ゴシック")

            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央

            .Text1 = "区　　　　　　　分"

        End With

        ' Base1 first holds the 区分 header so the vertical column can hang below it, then each
        ' section's title row. Base2 holds each section's 80-wide label frame, from which the next
        ' section's title is copied downward.
        Dim dC_Cell_Base1 As c印刷_Cell, dC_Cell_Base2 As c印刷_Cell
        dC_Cell_Base1 = dC_cell

        ' The column headers chain to the right with widths 280, 280, 305 and 305. The data loops
        ' use the same widths, so figures line up under these headers.
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .Text1 = "件数"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .Text1 = "日数"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 305
            .Text1 = "金額"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 305
            .Text1 = "負担金額"
        End With

        '-----------------------------------------------------------------------

        dC_cell = dC_Cell_Base1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' A height of 2040 spans every section below it: 440 (高齢一: 40 title + 400 frame) + 360
        ' (高齢７) + 480 (本人) + 360 (家族) + 360 (六歳) + 40 (合計 row). Adding or removing a label row
        ' anywhere means changing this value as well.
        With dC_cell
            .width = 40
            .height = 2040
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "医" & vbCrLf & _
                     "療" & vbCrLf & _
                     "保" & vbCrLf & _
                     "険"

        End With

        '外枠..............
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 490
            .height = 40
            .FontSet(7, "ＭＳ ゴシック")
            .Text1 = "医保（70以上一般・低所得）と公費の併用"
        End With
        ' Title row of the first section. Base1 keeps it so the data column can be started to its
        ' right after all the labels are drawn.
        dC_Cell_Base1 = dC_cell

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' The frame is 80 wide and 400 high, which gives ten 40-high label rows: 01, 職務上, 職務外, 03,
        ' 04, 下船3月, 一般, 06, 退, 小計. Two frameless 40-wide text columns are laid over it.
        With dC_cell
            .width = 80
            .height = 400
            .NoFrame = False
        End With
        dC_Cell_Base2 = dC_cell

        ' This 上 copy yields a frameless text cell over the frame's left 40 units, not a cell
        ' above the frame.
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell
            .width = 40
            .height = 400
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoTextalignV = True

            .Text1 = "医" & vbCrLf & _
                     "保" & vbCrLf & _
                     "単" & vbCrLf & _
                     "独" & vbCrLf & _
                     "  " & vbCrLf & _
                     "七" & vbCrLf & _
                     "○" & vbCrLf & _
                     "以" & vbCrLf & _
                     "上"
        End With
        Dim dC_Cell_70_1 As c印刷_Cell
        ' The bracket is made in a separate variable so dC_cell still points at the label cell,
        ' and the next rightward copy continues from the label, not from this small offset cell.
        ' The +7/+115 offsets are constants that only fit this font size and line count.
        dC_Cell_70_1 = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_70_1
            .direction = 1
            .left = .left + 7
            .top = .top + 115
            .Text1 = "（"
        End With

        ' Second 40-wide text column inside the frame, aligned to the bottom. It keeps the 400
        ' height and frameless setting of the cell it is copied from.
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoTextalignV = False
            .TextAlignV = en.印刷セル_テキスト印刷位置.下

            .Text1 = "一" & vbCrLf & _
                     "般" & vbCrLf & _
                     "・" & vbCrLf & _
                     "低" & vbCrLf & _
                     "所" & vbCrLf & _
                     "得" & vbCrLf & _
                     "　"

        End With

        Dim dC_Cell_Tei As c印刷_Cell
        dC_Cell_Tei = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_Tei
            .direction = 1
            .left = .left + 5
            ' The closing bracket sits 370 below the column top, 30 short of the 400-high frame's
            ' bottom. The next section's frame is 320 high, so its matching offset is 290.
            .top = .top + 370
            .Text1 = "）"
        End With

        ' Label rows start at frame left + 80, to the right of the two text columns, with frames
        ' switched back on.
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 410
            .height = 40
            .NoFrame = False
            .FontSet(8, "ＭＳ ゴシック")
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "01　　 　　　　(政)"
        End With

        ' The 02 row is 80 high and split on its right into two 40-high rows (職務上, 職務外). Each
        ' half-row takes its own entry in the index table.
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 220
            .height = 80
            .Text1 = "02 (船)"
        End With

        Dim iWork_rightPosi As Integer
        Dim iWork_rightPosi2 As Integer

        ' Saves the x of the 220-wide split label, so the next full-width row can be moved back
        ' left after the two half-rows on its right.
        iWork_rightPosi = dC_cell.left

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 190
            .height = 40
            .Text1 = "職務上"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "職務外"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            ' This cell is copied down from 職務外, which sits 220 to the right, so left must be
            ' reset to the label column and width back to 410.
            .left = iWork_rightPosi
            .width = 410
            .Text1 = "03 　　　　　　(日)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "04 　　　　　(日特)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 220
            .height = 80
            .Text1 = "31～34 （共）"
        End With

        ' This is the same x as iWork_rightPosi, because the 03 row was moved back to that column.
        ' Later sections use either value to return there.
        iWork_rightPosi2 = dC_cell.left

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 190
            .height = 40
            .Text1 = "下船3月"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "一般"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .left = iWork_rightPosi2
            .width = 410
            .Text1 = "06　　　 　　　(組)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "63・72～75　 　(退)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "小計　　　　 　　　"
        End With

        Dim i左 As Integer

        ' First data cell, to the right of the section title. It sets frame, font 9, height 40 and
        ' right alignment, and the later copies in the loop keep these settings.
        dC_cell = dC_Cell_Base1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .height = 40
            .NoFrame = False
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With
        ' i左 is the x of the 件数 column. All sections share it, so it is taken once here and used
        ' to return to that column at the end of each row in every loop.
        i左 = dC_cell.left


        高齢一(201) = 医療請求様式データ.get小計_共済_一般(高齢一)
        高齢一(202) = 医療請求様式データ.get小計_共済_下船3月(高齢一)
        高齢一(203) = 医療請求様式データ.get小計_退職者(高齢一)
        高齢一(204) = 医療請求様式データ.get小計(高齢一)

        ' Slots 201–204 were just filled from this same array, so they must be written before this
        ' table is walked, and the array needs at least 205 elements; arrays are references, so
        ' the caller's array changes too. Entries map in order onto the title row, then each label
        ' row: 11 entries = 1 title + 10 frame rows. For example, the third entry (102) lands on
        ' 職務上 and the last (204) on 小計.
        Dim iIdx_高齢一() As Integer = {0, 1, 102, 2, 3, 4, 202, 201, 6, 203, 204}
        Dim i As Integer
        ' Each pass fills one row of four cells from left to right. A pass ends with a downward
        ' copy moved back to i左, and the next pass writes its 件数 into a 上 copy of that cell, so 上
        ' places the new cell on its source. The first pass therefore lands on the title row.
        For i = 0 To iIdx_高齢一.Length - 1
            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
            With dC_cell
                ' A pattern made only of # placeholders prints nothing for 0, so zero figures
                ' appear blank. The trailing space keeps right-aligned digits off the frame. For
                ' example, 1234567 becomes "1,234,567 ".
                .Text1 = Format(高齢一(iIdx_高齢一(i)).件数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .Text1 = Format(高齢一(iIdx_高齢一(i)).日数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                ' Copies keep the width of their source, so the amount columns set 305 here and
                ' the row wrap below sets 280 again for the next 件数 cell.
                .width = 305
                .Text1 = Format(高齢一(iIdx_高齢一(i)).金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(高齢一(iIdx_高齢一(i)).負担金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With dC_cell
                .left = i左
                .width = 280
            End With

        Next i

        ' The next section's title is copied directly below the previous frame, so sections stack
        ' without gaps.
        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 490
            .height = 40
            .FontSet(7, "ＭＳ ゴシック")
            .Text1 = "医保（70以上7割）と公費の併用"
        End With
        dC_Cell_Base1 = dC_cell
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 80
            ' A height of 320 gives eight rows: 01, 職務上, 職務外, 下船3月, 一般, 06, 退, 小計. This section
            ' has no 03 or 04 rows.
            .height = 320
        End With
        dC_Cell_Base2 = dC_cell
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell
            .width = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoTextalignV = True

            .Text1 = "医" & vbCrLf & _
                     "保" & vbCrLf & _
                     "単" & vbCrLf & _
                     "独" & vbCrLf & _
                     "　" & vbCrLf & _
                     "七" & vbCrLf & _
                     "○"
        End With

        Dim dC_Cell_70_2 As c印刷_Cell
        ' Same bracket method as the first section, again kept in its own variable so the label
        ' chain continues from dC_cell.
        dC_Cell_70_2 = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_70_2
            .direction = 1
            .left = .left + 7
            .top = .top + 115
            .Text1 = "（"
        End With
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .NoTextalignV = False
            .TextAlignV = en.印刷セル_テキスト印刷位置.下

            .Text1 = "以" & vbCrLf & _
                     "上" & vbCrLf & _
                     "七" & vbCrLf & _
                     "割" & vbCrLf & _
                     "　"

        End With
        Dim dC_Cell_Tei1 As c印刷_Cell
        dC_Cell_Tei1 = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_Tei1
            .direction = 1
            .left = .left + 5
            ' 290 is the 320 frame height minus 30, the same gap above the bottom as the first
            ' section's 370 within 400.
            .top = .top + 290
            .Text1 = "）"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 410
            .height = 40
            .NoFrame = False
            .FontSet(8, "ＭＳ ゴシック")
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "01　　 　　　　(政)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 220
            .height = 80
            .Text1 = "02 (船)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 190
            .height = 40
            .Text1 = "職務上"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "職務外"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            ' This row follows 職務外 directly because there are no 03 or 04 rows here.
            ' iWork_rightPosi2 holds the same x as iWork_rightPosi, so it returns to the label
            ' column.
            .left = iWork_rightPosi2
            .width = 220
            .height = 80
            .Text1 = "31～34 （共）"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 190
            .height = 40
            .Text1 = "下船3月"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "一般"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .left = iWork_rightPosi2
            .width = 410
            .Text1 = "06　　　 　　　(組)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "63・72～75　 　(退)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "小計　　　　 　　　"
        End With

        ' The data column again starts right of this section's title. Width 280, height 40 and
        ' font 9 are reapplied because the title cell carries width 490 and font 7.
        dC_cell = dC_Cell_Base1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .height = 40
            .NoFrame = False
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With

        高齢７(201) = 医療請求様式データ.get小計_共済_一般(高齢７)
        高齢７(202) = 医療請求様式データ.get小計_共済_下船3月(高齢７)
        高齢７(203) = 医療請求様式データ.get小計_退職者(高齢７)
        高齢７(204) = 医療請求様式データ.get小計(高齢７)

        ' Nine entries cover the title row plus eight frame rows. Compared with 高齢一, entries 3 and
        ' 4 are dropped to match the missing 03/04 labels. Adding a label row means adding its
        ' index here and 40 to the frame height.
        Dim iIdx_高齢７() As Integer = {0, 1, 102, 2, 202, 201, 6, 203, 204}
        Dim i高齢７ As Integer
        For i高齢７ = 0 To iIdx_高齢７.Length - 1
            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
            With dC_cell
                .Text1 = Format(高齢７(iIdx_高齢７(i高齢７)).件数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .Text1 = Format(高齢７(iIdx_高齢７(i高齢７)).日数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(高齢７(iIdx_高齢７(i高齢７)).金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(高齢７(iIdx_高齢７(i高齢７)).負担金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With dC_cell
                .left = i左
                .width = 280
            End With

        Next

        ' 本人 section, stacked under the 高齢７ frame.
        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 490
            .height = 40
            .FontSet(7, "ＭＳ ゴシック")
            .Text1 = "医保本人と公費の併用"
        End With
        dC_Cell_Base1 = dC_cell
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell

            .width = 80
            ' 440 gives eleven rows; this section adds a 07 row between 06 and 退.
            .height = 440
        End With

        dC_Cell_Base2 = dC_cell
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell
            ' The vertical label uses the full 80 width with centered text, so the brackets below
            ' sit at left+26 instead of inside a narrow column.
            .width = 80
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoTextalignV = True

            .Text1 = "医" & vbCrLf & _
                         "保" & vbCrLf & _
                         "単" & vbCrLf & _
                         "独" & vbCrLf & _
                         "　" & vbCrLf & _
                         "本" & vbCrLf & _
                         "人" & vbCrLf & _
                         "　"
        End With
        Dim dC_Cell_Honnin1 As c印刷_Cell, dC_Cell_Honnin2 As c印刷_Cell

        dC_Cell_Honnin1 = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_Honnin1
            .direction = 1
            .left = .left + 26
            .top = .top + 112
            .Text1 = "（"
        End With

        ' The closing bracket is copied from the opening one, so its +112 is relative to that
        ' bracket, which puts it 224 below the label top.
        dC_Cell_Honnin2 = dC_Cell_Honnin1.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_Honnin2
            .direction = 1
            .top = .top + 112
            .Text1 = "）"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 410
            .height = 40
            .NoFrame = False
            .FontSet(8, "ＭＳ ゴシック")
            ' Vertical alignment and left alignment are restored here because the label cell
            ' turned vertical alignment off and centered its text.
            .NoTextalignV = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "01　　 　　　　(政)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 220
            .height = 80
            .Text1 = "02 (船)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 190
            .height = 40
            .Text1 = "職務上"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "職務外"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .left = iWork_rightPosi
            .width = 410
            .Text1 = "03 　　　　　　(日)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "04 　　　　　(日特)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 220
            .height = 80
            .Text1 = "31～34 （共）"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 190
            .height = 40
            .Text1 = "下船3月"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "一般"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .left = iWork_rightPosi2
            .width = 410
            .Text1 = "06　　　 　　　(組)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "07　　　　　　 (自)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "63・72～75　 　(退)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "小計　　　　 　　　"
        End With

        dC_cell = dC_Cell_Base1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .height = 40
            .NoFrame = False
            .FontSet(9, "ＭＳ ゴシック")

            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With

        本人(201) = 医療請求様式データ.get小計_共済_一般(本人)
        本人(202) = 医療請求様式データ.get小計_共済_下船3月(本人)
        本人(203) = 医療請求様式データ.get小計_退職者(本人)
        本人(204) = 医療請求様式データ.get小計(本人)


        ' Twelve entries cover the title row plus eleven label rows. Index 7 is the extra entry
        ' for the 07 row.
        Dim iIdx_本人() As Integer = {0, 1, 102, 2, 3, 4, 202, 201, 6, 7, 203, 204}
        Dim i本人 As Integer
        For i本人 = 0 To iIdx_本人.Length - 1
            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
            With dC_cell
                .Text1 = Format(本人(iIdx_本人(i本人)).件数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .Text1 = Format(本人(iIdx_本人(i本人)).日数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(本人(iIdx_本人(i本人)).金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(本人(iIdx_本人(i本人)).負担金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With dC_cell
                .left = i左
                .width = 280
            End With

        Next

        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 490
            .height = 40
            .FontSet(7, "ＭＳ ゴシック")
            .Text1 = "医保家族と公費の併用"
        End With
        dC_Cell_Base1 = dC_cell
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 80
            ' 家族 frame of 320: eight single-height rows, because 02 is not split into 職務上 and 職務外
            ' here.
            .height = 320
        End With

        dC_Cell_Base2 = dC_cell

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell

            .width = 80
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoTextalignV = True

            .Text1 = "医" & vbCrLf & _
                   "保" & vbCrLf & _
                   "単" & vbCrLf & _
                   "独" & vbCrLf & _
                   "　" & vbCrLf & _
                   "家" & vbCrLf & _
                   "族" & vbCrLf & _
                   "　"
        End With
        Dim dC_Cell_Kazoku1 As c印刷_Cell, dC_Cell_Kazoku2 As c印刷_Cell
        dC_Cell_Kazoku1 = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_Kazoku1
            .direction = 1
            .left = .left + 26
            .top = .top + 115
            .Text1 = "（"
        End With

        dC_Cell_Kazoku2 = dC_Cell_Kazoku1.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_Kazoku2
            .direction = 1
            .top = .top + 112
            .Text1 = "）"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 410
            .height = 40
            .NoFrame = False
            .FontSet(8, "ＭＳ ゴシック")
            .NoTextalignV = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "01　　 　　　　(政)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            ' Copies keep the 410×40 size of the 01 row, so each following label only changes its
            ' text.
            .Text1 = "02 　　　　　　(船)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "03 　　　　　　(日)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "04 　　　　　(日特)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "31～34　　　   (共)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "06　　　 　　　(組)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "63・72～75　 　(退)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "小計　　　　 　　　"
        End With

        dC_cell = dC_Cell_Base1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .height = 40
            .NoFrame = False
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With

        家族(200) = 医療請求様式データ.get小計_船(家族)
        家族(201) = 医療請求様式データ.get小計_共済_一般(家族)
        家族(202) = 医療請求様式データ.get小計_共済_下船3月(家族)
        家族(203) = 医療請求様式データ.get小計_退職者(家族)
        家族(204) = 医療請求様式データ.get小計(家族)

        ' Slot 200, filled just above with get小計_船, is used for the unsplit 02 row. The 31～34 row
        ' takes slot 201, and 202 is absent because there is no 下船3月 row. Nine entries = title row
        ' + eight frame rows.
        Dim iIdx_家族() As Integer = {0, 1, 200, 3, 4, 201, 6, 203, 204}
        Dim i家族 As Integer
        For i家族 = 0 To iIdx_家族.Length - 1
            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
            With dC_cell
                .Text1 = Format(家族(iIdx_家族(i家族)).件数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .Text1 = Format(家族(iIdx_家族(i家族)).日数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(家族(iIdx_家族(i家族)).金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(家族(iIdx_家族(i家族)).負担金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With dC_cell
                .left = i左
                .width = 280
            End With

        Next


        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 490
            .height = 40
            .FontSet(7, "ＭＳ ゴシック")
            .Text1 = "医保（6歳）と公費の併用"
        End With
        dC_Cell_Base1 = dC_cell

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 80
            .height = 320
        End With

        dC_Cell_Base2 = dC_cell

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell

            .width = 80
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoTextalignV = True

            .Text1 = "医" & vbCrLf & _
                    "保" & vbCrLf & _
                    "単" & vbCrLf & _
                    "独" & vbCrLf & _
                    "　" & vbCrLf & _
                    "六" & vbCrLf & _
                    "歳" & vbCrLf & _
                    "　"
        End With
        Dim dC_Cell_6sai1 As c印刷_Cell, dC_Cell_6sai2 As c印刷_Cell
        ' The 六歳 brackets use their own offsets (left+28, top+115, then 120 further down),
        ' distinct from 家族's 26/115/112.
        dC_Cell_6sai1 = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_6sai1
            .direction = 1
            .left = .left + 28
            .top = .top + 115
            .Text1 = "（"
        End With

        dC_Cell_6sai2 = dC_Cell_6sai1.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_Cell_6sai2
            .direction = 1
            .top = .top + 120
            .Text1 = "）"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 410
            .height = 40
            .NoFrame = False
            .FontSet(8, "ＭＳ ゴシック")
            .NoTextalignV = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "01 　　　　　　(政)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "02 　　　　　　(船)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "03 　　　　　　(日)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "04 　　　　　(日特)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "31～34　　　   (共)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "06　　　 　　　(組)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "63・72～75　 　(退)"
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .Text1 = "小計　　　　 　　　"
        End With

        dC_cell = dC_Cell_Base1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .height = 40
            .NoFrame = False
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
        End With

        六歳(200) = 医療請求様式データ.get小計_船(六歳)
        六歳(201) = 医療請求様式データ.get小計_共済_一般(六歳)
        六歳(202) = 医療請求様式データ.get小計_共済_下船3月(六歳)
        六歳(203) = 医療請求様式データ.get小計_退職者(六歳)
        六歳(204) = 医療請求様式データ.get小計(六歳)

        ' Same layout and index table as 家族, with slot 200 filled from this array.
        Dim iIdx_六歳() As Integer = {0, 1, 200, 3, 4, 201, 6, 203, 204}
        Dim i六歳 As Integer
        For i六歳 = 0 To iIdx_六歳.Length - 1
            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
            With dC_cell
                .Text1 = Format(六歳(iIdx_六歳(i六歳)).件数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .Text1 = Format(六歳(iIdx_六歳(i六歳)).日数, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(六歳(iIdx_六歳(i六歳)).金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With dC_cell
                .width = 305
                .Text1 = Format(六歳(iIdx_六歳(i六歳)).負担金額, "#,###,###") & " "
            End With

            dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With dC_cell
                .left = i左
                .width = 280
            End With

        Next

        ' Grand-total row under the last section's frame. Its 490 width plus the 40-wide vertical
        ' column match the 530 header.
        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With dC_cell
            .width = 490
            .height = 40
            .FontSet(7, "ＭＳ ゴシック")
            .Text1 = "①　合　計"

        End With

        ' The total is taken only after every section has written its subtotal slots, and all five
        ' arrays are passed to get合計_医保.
        Dim dR_Goukei As 医療請求様式データ = 医療請求様式データ.get合計_医保(高齢一, 高齢７, 本人, 家族, 六歳)
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 280
            .FontSet(9, "ＭＳ ゴシック")
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            ' Unlike the section rows, a zero total count prints as "0 " rather than blank,
            ' because the pattern ends with a 0 placeholder. Non-zero values format the same under
            ' both patterns.
            If dR_Goukei.件数 = 0 Then
                .Text1 = Format(dR_Goukei.件数, "#,###,##0") & " "
            Else
                .Text1 = Format(dR_Goukei.件数, "#,###,###") & " "
            End If
        End With

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.右)
        ' Base2 is reused as the anchor for the total row's 日数 cell, since no further section
        ' frame needs it.
        dC_Cell_Base2 = dC_cell

        ' The 日数, 金額 and 負担金額 cells of the total row get no figure. Each instead has a thick
        ' AttrLine cell laid on it with its height negated; the three differ only in width (280,
        ' 305, 305).
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        ' Stepping right from Base2 rather than from the line cell keeps the chain on the framed
        ' cells, so the overlay does not shift the next column.
        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 305
        End With
        dC_Cell_Base2 = dC_cell

        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        dC_cell = dC_Cell_Base2.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With dC_cell
            .width = 305
        End With

        ' Last line cell, laid on the 305-wide 負担金額 cell of the total row, ends the block.
        dC_cell = dC_cell.CellCopy(pdList, en.印刷セル_コピー方向.上)
        With dC_cell
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

    End Sub

End Class
