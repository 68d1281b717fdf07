' Builds the print cells for the older layout of form 7 and form 7-2 in a single pass: a header
' block filled from yd(0), then a five-row detail grid filled from yd(0) through yd(4). Each cell
' is a c印刷_Cell with absolute left, top, width and height. Most cells come from CellCopy, which
' places a copy of a source cell to the right of it, below it, or at the same position, so the
' layout depends on the exact order of the statements. cA is the moving cursor. cB holds a frame
' with FrameBold 5 sized to enclose a run of single-character cells with FrameBold 1, and it is
' appended after that run. cC and cD remember anchor cells that later blocks are copied from, and
' Kouban offsets the printed item numbers.
Partial Public Class cListRecord
    ''' <summary>
    ''' 様式７のDetail部分のみ印刷データ作成　旧様式
    ''' </summary>
    Public Sub print様式7_旧_Detail(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal yd() As cRecord, Kouban As Integer)

        Dim rColor As Long
        Dim i As Integer
        Dim workHih As Short
        Dim workTani As String
        Dim loopC As Integer

        Dim workDD As String
        Dim wBirth As Date
        Dim w認定開始 As Date
        Dim wYoshiki As Date
        Dim cA As c印刷_Cell
        Dim cB As c印刷_Cell
        Dim cC As c印刷_Cell
        Dim cD As c印刷_Cell

        Dim yymm As Date
        Dim yymmStrH As String

        rColor = RGB(212, 212, 212)

        Dim Kariy As Date, カ As c印刷_Cell
        ' PartLeft is the left margin and nHeight the vertical origin that the header cells are
        ' offset from; nHeight is later reassigned to 720 for the detail grid.
        Dim PartLeft As Short = 10
        Dim mmStr As String
        Dim sentence() As String
        Dim work郵便番号 As String
        Dim workSuu As String
        Dim workHH As String
        Dim workH As Integer

        Dim W10 As Short
        Dim W11 As Short
        Dim W12 As Short
        Dim W13 As Short
        Dim W14 As Short
        Dim H11 As Short
        Dim H32 As Short

        Dim nHeight As Short = 30

        Dim NEN As Short
        Dim PEN As Short

        cA = New c印刷_Cell

        pDataList.Add(cA)

        With cA
            ' yd(0) decides the form type for the whole page; the records in yd(1) to yd(4) are
            ' never checked for their own exchange ID. An ID other than the two cases leaves Text1
            ' unset.
            Select Case yd(0)._交換情報識別番号
                Case "8122"
                    .Text1 = "様式第七 (付則第二条関係)"
                Case "8123"
                    .Text1 = "様式第七の二 (付則第二条関係)"
            End Select

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = 印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True

            ' With the INI option on, the caption is anchored at printWidth with zero width and
            ' right alignment, so its reference point is the right edge of the page; otherwise it
            ' starts at PartLeft.
            If PropIni.Print請求_様式番号位置_右 Then
                .TextAlignH = 印刷セル_テキスト印刷位置.右寄せ
                .left = printWidth
            Else
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .left = PartLeft + 0
            End If

            .top = nHeight + 30
            .width = 0
        End With

        cA = New c印刷_Cell
        pDataList.Add(cA)

        With cA
            ' The certificate wording replaces both ID-based titles and uses a larger font (12
            ' against 11).
            If PropRes.Is様式七_証明書 Then
                .Text1 = "指定居宅介護支援提供証明書"
                .Fontsize = 12

            Else
                Select Case yd(0)._交換情報識別番号
                    Case "8122"
                        .Text1 = "居宅介護支援介護給付費明細書"
                    Case "8123"
                        .Text1 = "介護予防支援介護給付費明細書"
                End Select
                .Fontsize = 11

            End If

            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .left = PartLeft
            .top = nHeight + 110
            .height = 40
            .width = printWidth

        End With

        ' Turns the YYYYMM service month into the first day of that month: the text becomes
        ' YYYY/MM/01 00:00:00 before CDate. When the field is empty, yymm keeps its default Date
        ' value, and the era and digit cells below are formatted from that value.
        If yd(0)._サービス提供年月 <> "" Then
            yymmStrH = Left(yd(0)._サービス提供年月, 4)
            mmStr = Mid(yd(0)._サービス提供年月, 5, 2)
            yymm = CDate((yymmStrH & "/" & mmStr) + "/01 00:00:00")
        End If

        cA = New c印刷_Cell
        pDataList.Add(cA)
        With cA
            ' The era cell takes the first two characters of 和暦YM. The year digits that follow are
            ' characters 3 and 4 of 和暦YM_YearAsNumber, and the month digits are characters 1 and 2
            ' of 和暦MD.
            .Text1 = Mid(fc.d日付関係.和暦YM(yymm), 1, 2)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = PartLeft + 1150
            .top = nHeight + 200
            .height = 70
            .width = 140
        End With
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .Text1 = Mid(fc.d日付関係.和暦YM_YearAsNumber(yymm), 3, 1)
            ' Each digit cell is half of the 140-wide era cell, so each is 70 wide.
            .width = .width / 2
            .Fontsize = 10
            .FrameBold = 1
        End With

        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .Text1 = Mid(fc.d日付関係.和暦YM_YearAsNumber(yymm), 4, 1)
        End With

        cB = New c印刷_Cell

        pDataList.Add(cB)

        With cB
            .FrameBold = 5
            ' This frame encloses both year digits: it starts one cell width left of the second
            ' digit and spans 2 × 70 = 140.
            .left = cA.left - cA.width
            .top = cA.top
            .width = cA.width * 2
            .height = cA.height

        End With

        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .FrameBold = 5
            .Fontsize = 9
            .Text1 = "年"
        End With
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .Text1 = Mid(fc.d日付関係.和暦MD(yymm), 1, 1)
            .Fontsize = 10
            .FrameBold = 1
        End With
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .Text1 = Mid(fc.d日付関係.和暦MD(yymm), 2, 1)
        End With
        cB = New c印刷_Cell

        pDataList.Add(cB)

        With cB
            .FrameBold = 5
            ' The same enclosing frame, this time around the two month digits.
            .left = cA.left - cA.width
            .top = cA.top
            .width = cA.width * 2
            .height = cA.height

        End With
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .FrameBold = 5
            .Fontsize = 9
            .Text1 = "月分"
            ' 月分 is doubled from 70 to 140.
            .width = .width * 2
        End With

        ' The 公費負担者番号 label is kept in cC so that the provider block can later be copied below it.
        cA = New c印刷_Cell
        pDataList.Add(cA)

        With cA

            .Text1 = "公費負担者番号"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = PartLeft + 0
            .top = nHeight + 290
            .height = 70
            .width = 250
        End With
        cC = cA
        ' Frame for the eight payer digits, 8 × 70 = 560. It is positioned while cA still points
        ' at the label, and it is added to the list only after the digits.
        cB = New c印刷_Cell

        With cB
            .FrameBold = 5
            .left = cA.left + cA.width
            .top = cA.top
            .height = cA.height
            .width = 560
        End With

        ' Characters 1 to 8 are placed one per cell; Mid returns an empty string past the end, so
        ' a shorter value leaves the trailing cells blank.
        For i = 1 To 8

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .Text1 = Mid(yd(0).公費負担者番号, i, 1)
                .width = 70
                .Fontsize = 10
                .FrameBold = 1
            End With

        Next i
        pDataList.Add(cB)
        cA = New c印刷_Cell
        pDataList.Add(cA)

        With cA

            .Text1 = "保険者番号"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = PartLeft + 1150
            .top = nHeight + 290
            .height = 70
            .width = 210
        End With

        ' The insurer number uses six 70-wide cells, so its frame is 6 × 70 = 420.
        cB = New c印刷_Cell
        With cB
            .FrameBold = 5
            .left = cA.left + cA.width
            .top = cA.top
            .height = cA.height
            .width = 420
        End With

        For i = 1 To 6

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .Text1 = Mid(yd(0)._証記載保険者番号, i, 1)
                .width = 70
                .Fontsize = 10
                .FrameBold = 1
            End With

        Next i
        pDataList.Add(cB)

        ' The provider block starts under the payer label with a gap of 20. Its height of 290
        ' equals the office-number row (90) plus the name row (200) to its right. It also equals
        ' the address (160), phone (60) and unit-price (70) rows further right.
        cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)
        With cA
            .top = .top + 20
            .width = 180
            .height = 290

            Select Case yd(0)._交換情報識別番号
                Case "8122"
                    .Text1 = "居宅介護　"
                Case "8123"
                    .Text1 = "介護予防　"
            End Select
            .Text2 = " "
            .Text3 = "支援事業者"

        End With

        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .width = 185
            .height = 90
            .Text1 = "事業所"
            .Text2 = "番号　"

        End With

        ' cC keeps the 事業所番号 label so that the name row can be copied directly below it.
        cC = cA
        ' Ten digits at 65 each fill this 650 frame; the name value cell later reuses cB.width so
        ' that it lines up.
        cB = New c印刷_Cell

        With cB
            .FrameBold = 5
            .left = cA.left + cA.width
            .top = cA.top
            .height = cA.height
            .width = 650
        End With

        For i = 1 To 10
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .Text1 = Mid(yd(0)._事業所番号, i, 1)
                .width = 65
                .Fontsize = 10
                .FrameBold = 1
            End With

        Next i

        pDataList.Add(cB)

        ' The name label is copied under the office-number label. Its height of 200 plus the 90
        ' above fills the 290 side label.
        cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)
        With cA
            .height = 200
            .Text1 = "事業所"
            .Text2 = "名称　"
        End With
        cC = cA
        cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .width = cB.width
            .Fontsize = 11
            ' The name is split into 16-character pieces. ReDim Preserve to bound 2 makes sure
            ' sentence(1) and sentence(2) exist even when fewer pieces come back, and it drops any
            ' pieces past index 2, so at most two lines print. Index 0 is not used.
            sentence = MakeSentence(yd(0)._事業所名称, 16, vbCrLf, False)
            ReDim Preserve sentence(2)
            .Text1 = sentence(1)
            .Text2 = sentence(2)

        End With

        ' Copying from cB, the office-number frame, puts the 所在地 label right of the digits at the
        ' top of the office-number row. Its height of 160 covers the postal row (65) plus the
        ' address row (95) that is set later.
        cA = cA.CellCopy(cB, pDataList, 印刷セル_コピー方向.右, 1)

        With cA
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .width = 170
            .height = 160
            .FontName = ("ＭＳ ゴシック")
            .Fontsize = 9
            .Text1 = "所在地"
        End With

        cC = cA
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

        With cA
            .width = 40
            .height = 65
            .FontName = ("ＭＳ ゴシック")
            .Fontsize = 9
            .Text1 = "〒"

        End With

        ' The postal code is shown one character per cell over eight cells. Appending a dash and
        ' spaces puts the dash in the fourth cell for a three-character value, the same place as
        ' in the placeholder used when the field is empty. A longer value pushes the dash further
        ' right.
        work郵便番号 = yd(0).事業所郵便番号
        If work郵便番号 = "" Then
            work郵便番号 = "   -    "
        Else
            work郵便番号 = work郵便番号 + "-    "
        End If
        For i = 1 To 8
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .Text1 = Mid(work郵便番号, i, 1)
                .width = 50
                .Fontsize = 10

            End With
        Next i
        ' Filler cell from the last postal cell to the right edge of the page.
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .width = printWidth - .left
        End With

        ' An overlay made at the same position is then moved so that it starts right of the 所在地
        ' label and just under the postal row. Its height of 95 plus the postal row's 65 reaches
        ' the label's 160.
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.同位置, 1)
        With cA

            ' The address is split into 20-character pieces, and the same bound-2 ReDim keeps two
            ' lines.
            sentence = MakeSentence(yd(0).事業所住所, 20, vbCrLf, False)
            ReDim Preserve sentence(2)

            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ

            .FontName = ("ＭＳ ゴシック")
            .Fontsize = 8
            .Text1 = sentence(1)
            .Text2 = sentence(2)
            .left = cC.left + cC.width
            .top = cA.top + cA.height
            .width = printWidth - .left
            .height = 95

        End With

        ' Phone row under 所在地. The label 電話番号 and the contact text share one value cell that is
        ' stretched to the page edge.
        cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)
        With cA
            .height = 60
            .Text1 = "連絡先"

        End With

        cC = cA
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

        With cA
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "電話番号　" & yd(0).事業所連絡先
            .width = printWidth - .left
        End With

        cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

        With cA
            .height = 70
            .Text1 = "単位数単価"

        End With

        cC = cA

        ' Frame of 200 for four unit-price characters at 50 each.
        cB = New c印刷_Cell

        With cB
            .FrameBold = 5
            .left = cA.left + cA.width
            .top = cA.top
            .height = cA.height
            .width = 200
        End With

        ' A zero-size, unframed marker cell takes the frame's geometry. It is then moved to the
        ' frame's horizontal middle (left + 100) and 10 below its bottom, with text aligned
        ' bottom-center.
        cA = cA.CellCopy(cB, pDataList, 印刷セル_コピー方向.同位置, 1)

        With cA
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .left = cA.left + cA.width / 2
            .width = 0
            .top = cA.top + cA.height + 10
            .height = 0
            .Text1 = "▲"
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .TextAlignV = 印刷セル_テキスト印刷位置.下寄せ
        End With

        ' cA goes back to the label so that the digit cells start right after it, not after the
        ' marker.
        cA = cC
        workTani = yd(0).単位数単価

        For i = 1 To 4

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                ' The frame settings are set on each digit cell instead of relying on what the
                ' copy inherits.
                .NoFrame = False
                .FrameBold = 1
                .Text1 = Mid(workTani, i, 1)
                .width = 50
            End With

        Next i

        pDataList.Add(cB)
        ' The unit text cell runs from the last digit to the page edge.
        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .FrameBold = 5
            .width = printWidth - .left
            .Text1 = "（円／単位）"
            .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
        End With

        ' The detail grid begins at top 720. Its header row has 項番 (50), 被保険者 (1330) and 請求計算 (the
        ' rest of the width).
        PartLeft = 10
        nHeight = 520 + 200 '720
        cA = New c印刷_Cell
        pDataList.Add(cA)

        With cA
            .Text1 = "項"
            .Text2 = "番"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = PartLeft + 0
            .top = nHeight
            .width = 50
            .height = 80
        End With

        ' cD is the row anchor. It starts as the 項番 header and is moved to each row's item cell,
        ' so each CellCopy down from it stacks the next row below the previous one.
        cD = cA

        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

        With cA

            .Text1 = "被保険者"
            ' 1330 equals workHih (620) + PEN (170) + NEN (540), the widths of the columns drawn
            ' under this header.
            .width = 1330
        End With

        cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
        With cA
            .Text1 = "請求計算"
            .width = printWidth - .left
        End With

        ' Row metrics. The left column stacks W11 + W12 + H11 + H32 + W14 = 70 + 65 + 80 + 80 + 70
        ' = 365, which is why each row's item cell is W10 = 365 high. The name column and the
        ' billing column add up to the same total.
        W10 = 365
        W11 = 70
        W12 = 65      '公費受給者高さ
        H11 = 80      '生年月日高さ
        H32 = 80
        W14 = 70
        W13 = 35
        ' workHih, 620, is a 200-wide label plus a 420-wide value area. PEN is the label width of
        ' the name column and NEN its value width.
        workHih = 620 '居宅左枠
        NEN = 540 '居宅右枠
        PEN = 170     '計画作成依頼年月日幅

        ' Exactly five rows are drawn, so yd must hold at least five elements. A record with empty
        ' fields still gets its frames and labels.
        For loopC = 0 To 4

            cA = cA.CellCopy(cD, pDataList, 印刷セル_コピー方向.下, 1)
            With cA
                ' The item number appears only when the row has an insured number. It is loopC + 1
                ' + Kouban, so with Kouban 5 the first row prints 6; the sum becomes text on
                ' assignment.
                If yd(loopC)._被保険者番号 <> "" Then
                    .Text1 = loopC + 1 + Kouban

                End If
                .FrameBold = 5
                .TextAlignH = 印刷セル_テキスト印刷位置.センター

                .height = W10

            End With

            ' Both anchors move to this row's item cell: cD for the next row and for the columns
            ' to the right, and cC for the rows of the left column.
            cD = cA
            cC = cA

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .Text1 = "被保険者番号"
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .height = W11
                ' The label width is workHih - 420 = 200, which leaves 420 for ten digits of 42.
                .width = workHih - 420
            End With

            cB = New c印刷_Cell
            With cB
                .FrameBold = 5
                .left = cA.left + cA.width
                .top = cA.top
                .width = 420

                .height = cA.height
            End With

            For i = 1 To 10

                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

                With cA
                    .width = 42
                    .FrameBold = 1
                    .Text1 = Mid(yd(loopC)._被保険者番号, i, 1)
                End With

            Next i
            pDataList.Add(cB)

            ' Each left-column row is copied right of the item cell and pushed down by the heights
            ' above it: W11 here, and W11 + W12 for the birth date.
            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .Text1 = "公費受給者番号"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .top = .top + W11
                .height = W12
                ' The label width is 620 - 294 = 326, so seven 42-wide digits (294) end at the
                ' same right edge as the insured number.
                .width = workHih - 294

            End With

            cB = New c印刷_Cell
            With cB
                .FrameBold = 5
                .left = cA.left + cA.width
                .top = cA.top
                .width = 294
                .height = cA.height
            End With

            For i = 1 To 7

                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

                With cA
                    .width = 42
                    .FrameBold = 1
                    .Text1 = Mid(yd(loopC).公費受給者番号, i, 1)
                End With

            Next i
            pDataList.Add(cB)

            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.右, 1)
            With cA

                ' The birth label is remembered in カ; both the birth digit row and the care-level
                ' row are placed relative to it.
                .Text1 = "生年月日"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .top = .top + W11 + W12
                .height = H11
                .width = 200
            End With

            カ = cA

            ' Resetting wBirth for each row stops the previous person's birth date from being
            ' reused when this row has none. The YYYYMMDD text is rebuilt as YYYY/MM/DD 00:00:00
            ' and converted to Date on assignment.
            workHH = ""
            wBirth = Nothing
            If yd(loopC).被保険者生年月日 <> "" Then
                yymmStrH = Left(yd(loopC).被保険者生年月日, 4)
                mmStr = Mid(yd(loopC).被保険者生年月日, 5, 2)
                workDD = Mid(yd(loopC).被保険者生年月日, 7, 2)

                wBirth = yymmStrH & "/" & mmStr & "/" & workDD & " 00:00:00"

            End If

            ' The 420-wide area to the right is split into an era row 40 high, with the digit row
            ' (H11 - 40 = 40) beneath it.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = 420
                .height = 40
                .FrameBold = 5
            End With

            ' The era choices are unframed overlays starting 20 in. The number whose era matches
            ' the first two characters of 和暦YM(wBirth) gets a circle.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.同位置, 1)
            With cA
                .NoFrame = True
                .left = .left + 20
                .width = 42
                If Mid(fc.d日付関係.和暦YM(wBirth), 1, 2) = "明治" Then
                    .WithCircle = 15
                End If
                .Text1 = "1."

            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

            With cA
                .width = 80

                .Text1 = "明治  "

            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = 42
                If Mid(fc.d日付関係.和暦YM(wBirth), 1, 2) = "大正" Then
                    .WithCircle = 15
                End If
                .Text1 = "2."
            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

            With cA
                .width = 80
                .Text1 = "大正  "
            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = 42
                If Mid(fc.d日付関係.和暦YM(wBirth), 1, 2) = "昭和" Then
                    .WithCircle = 15
                End If
                .Text1 = "3."
            End With
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = 60

                .Text1 = "昭和"
            End With
            ' Everything from the third character on is used, so the era is dropped. The nine
            ' cells expect text laid out like the blank placeholder, with 年, 月 and 日 in cells 3, 6
            ' and 9.
            If yd(loopC).被保険者生年月日 <> "" Then

                workHH = Mid(fc.d日付関係.和暦YMD_YearAsNumber(wBirth), 3)

            Else
                workHH = "  年  月  日"
            End If

            For i = 1 To 9

                ' The first digit is copied from カ to the right and moved down 40, below the era
                ' row, and its frame is created from that position. The widths are 8 × 46 + 52 =
                ' 420, so the ninth cell, 6 wider, closes the row exactly at the frame edge.
                If i = 1 Then
                    cA = cA.CellCopy(カ, pDataList, 印刷セル_コピー方向.右, 1)
                    cA.top = cA.top + 40
                    cB = New c印刷_Cell

                    With cB
                        .TextAlignH = 印刷セル_テキスト印刷位置.センター
                        .left = cA.left
                        .top = cA.top
                        .width = 420
                        .height = cA.height - 40
                        .FrameBold = 5
                    End With

                Else
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                End If

                With cA
                    .Text1 = Mid(workHH, i, 1)
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .height = H11 - 40
                    .width = 46
                    If i = 9 Then
                        .width = .width + 6
                    End If

                    .FrameBold = 1
                End With

            Next i
            pDataList.Add(cB)

            ' The care-level row goes below the birth label; its wording comes from the form type
            ' in yd(0).
            cA = cA.CellCopy(カ, pDataList, 印刷セル_コピー方向.下, 1)
            With cA

                If yd(0)._交換情報識別番号 = num識別番号.様式七_旧 Then
                    .Text1 = "要介護"
                ElseIf yd(0)._交換情報識別番号 = num識別番号.様式七の二_旧 Then
                    .Text1 = "要支援"
                End If
                .Text2 = "状態区分"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .height = H32
                .width = workHih - 420
                .FrameBold = 5
            End With
            cC = cA
            ' The value area is a framed 420 cell; the choices are drawn over it as unframed
            ' cells.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = 420
            End With

            ' For form 7 the choices are laid out left to right with separators, and a choice is
            ' circled when this row's 要介護状態区分コード equals the constant or literal compared with it.
            ' Form 7-2 shows two choices, compared against 12 and 13.
            If yd(0)._交換情報識別番号 = num識別番号.様式七_旧 Then

                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.同位置, 1)

                With cA
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 6

                    .NoFrame = True
                    .left = .left + 5
                    .width = 150
                    If yd(loopC).要介護状態区分コード = サービス番号_11_訪問介護 Then

                        .WithCircle = 22
                    End If
                    .Text1 = "経過的要介護"
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 10
                    .Text1 = "・"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 70
                    .Text1 = "要介護"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 20
                    .Text1 = "１"
                    If yd(loopC).要介護状態区分コード = サービス番号_21_短期入所生活介護 Then
                        .WithCircle = 15
                    End If
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 10
                    .Text1 = "・"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 20
                    .Text1 = "２"
                    If yd(loopC).要介護状態区分コード = "22" Then
                        .WithCircle = 15
                    End If
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 10
                    .Text1 = "・"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 20
                    .Text1 = "３"
                    If yd(loopC).要介護状態区分コード = "23" Then
                        .WithCircle = 15
                    End If
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 10
                    .Text1 = "・"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 20
                    .Text1 = "４"
                    If yd(loopC).要介護状態区分コード = サービス番号_24_介護予防短期入所生活介護 Then
                        .WithCircle = 15
                    End If
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 10
                    .Text1 = "・"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 20
                    .Text1 = "５"
                    If yd(loopC).要介護状態区分コード = "25" Then
                        .WithCircle = 15
                    End If
                End With
            ElseIf yd(0)._交換情報識別番号 = num識別番号.様式七の二_旧 Then
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.同位置, 1)

                With cA
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .NoFrame = True
                    .left = .left + 10
                    .width = 240
                    .Text1 = "要支援１"
                    If yd(loopC).要介護状態区分コード = "12" Then
                        .WithCircle = 25
                    End If
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 10
                    .Text1 = "・"
                End With
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .width = 90

                    .Text1 = "要支援２"
                    If yd(loopC).要介護状態区分コード = "13" Then
                        .WithCircle = 25
                    End If
                End With

            End If

            ' The manager-number row goes under the care-level label. Its 420 frame holds seven
            ' 52-wide cells and one 56-wide cell (7 × 52 + 56 = 420).
            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)
            With cA
                .Text1 = "担当介護支援"
                .Text2 = "専門員番号"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .height = W14
                .width = workHih - 420
                .FrameBold = 5
            End With
            cC = cA

            cB = New c印刷_Cell

            With cB
                .FrameBold = 5
                .left = cA.left + cA.width
                .top = cA.top
                .width = 420
                .height = cA.height
            End With

            ' Val reads leading digits, so a value that does not start with a digit gives 0.
            If yd(loopC).担当介護支援専門員番号 <> "" Then
                workH = CInt(Val(yd(loopC).担当介護支援専門員番号))
            End If

            For i = 1 To 8
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

                With cA
                    If i = 8 Then
                        .width = 56
                    Else
                        .width = 52
                    End If
                    .FrameBold = 1

                    ' workH, an Integer, is tested here as a Boolean: the digits print only while
                    ' it is nonzero.
                    If workH Then
                        .Text1 = Mid(yd(loopC).担当介護支援専門員番号, i, 1)
                    End If
                End With

            Next i
            pDataList.Add(cB)

            ' Same per-row reset and YYYYMMDD conversion as for the birth date.
            Kariy = Nothing
            If yd(loopC).居宅S計画作成依頼届出年月日 <> "" Then
                yymmStrH = Left(yd(loopC).居宅S計画作成依頼届出年月日, 4)
                mmStr = Mid(yd(loopC).居宅S計画作成依頼届出年月日, 5, 2)
                workDD = Mid(yd(loopC).居宅S計画作成依頼届出年月日, 7, 2)

                Kariy = yymmStrH & "/" & mmStr & "/" & workDD & " 00:00:00"
            End If

            ' The plan request date sits right of the manager-number frame, inside the name
            ' column. Copying from cB gives it the frame's top and the W14 row height.
            cA = cA.CellCopy(cB, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .Text1 = "サービス計"
                .Text2 = "画作成依頼"
                .Text3 = "届出年月日"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = PEN
                .FrameBold = 5
            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                ' Without a date, the era cell is still filled: it gets what Get元号 returns for 年月
                ' parsed by ParseYYYYMM. Both certification-period era cells use the same
                ' fallback.
                If Not (isNullDate(Kariy)) Then
                    .Text1 = Mid(fc.d日付関係.和暦YM(Kariy), 1, 2)
                Else
                    .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
                End If

                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                ' (NEN - 405) / 2 = 67.5. The era cell and the trailing cell share what is left of
                ' NEN after nine 45-wide digits take 405.
                .width = (NEN - 405) / 2
                .FrameBold = 5
            End With

            If yd(loopC).居宅S計画作成依頼届出年月日 <> "" Then

                workHH = Mid(fc.d日付関係.和暦YMD_YearAsNumber(Kariy), 3)

            Else
                workHH = "  年  月  日"
            End If
            For i = 1 To 9

                ' On the first pass the frame is created from the first digit's position, 9 × 45 =
                ' 405 wide.
                If i = 1 Then
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                    cB = New c印刷_Cell
                    With cB
                        .TextAlignH = 印刷セル_テキスト印刷位置.センター
                        .left = cA.left
                        .top = cA.top

                        .width = 405
                        .height = cA.height
                        .FrameBold = 5
                    End With

                Else
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                End If

                With cA
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .Text1 = Mid(workHH, i, 1)
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 45
                    .FrameBold = 1
                End With

            Next i
            pDataList.Add(cB)

            ' The trailing cell closes the 540 width: 67.5 + 405 + 67.5 = 540.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = (NEN - 405) / 2
                .FrameBold = 5
            End With

            ' The name column is copied right of the row's item cell and then shifted by workHih
            ' so that it starts after the left column. Furigana is W13 = 35 high and the name row
            ' is W11 + W12 - W13 = 100, so together they match the 135 of the insured-number and
            ' recipient rows.
            cA = cA.CellCopy(cD, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .Text1 = "（フリガナ）"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .left = .left + workHih
                .width = PEN
                .height = W13
                .FrameBold = 5
            End With

            cC = cA
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

            With cA
                .Text1 = yd(loopC)._フリガナ
                .width = NEN
            End With

            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

            With cA

                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = "氏名"
                .height = W11 + W12 - W13
                .FrameBold = 5
            End With

            cC = cA
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

            With cA
                .Text1 = yd(loopC)._被保険者氏名
                .width = NEN
            End With

            ' The sex row is H11 high, level with the birth date.
            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

            With cA

                .Text1 = "性別"
                .height = H11
                .FrameBold = 5
            End With

            cC = cA
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

            With cA

                .width = NEN
            End With

            ' The sex choices overlay the 540 cell starting 150 in. Code 1 circles 1., code 2
            ' circles 2., and any other value circles neither.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.同位置, 1)

            With cA
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .left = .left + 150
                .width = 42
                If yd(loopC).性別コード = "1" Then
                    .WithCircle = 20
                End If

                .Text1 = "1."
            End With
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA

                .width = 80

                .Text1 = "男  "
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = 42
                If yd(loopC).性別コード = "2" Then
                    .WithCircle = 20
                End If
                .Text1 = "2."
            End With

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .width = 80

                .Text1 = "女  "
            End With

            ' The certification period is H32 high, level with the care-level row. It is split
            ' into a start half and an end half of 40 each.
            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = "認定　　"
                .Text2 = "有効期間"
                .height = H32
                .FrameBold = 5
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ

            End With

            cC = cA
            ' Same per-row reset as the other dates, so an empty start date never shows the
            ' previous row's value.
            w認定開始 = Nothing
            If yd(loopC).認定有効期間_開始 <> "" Then
                yymmStrH = Left(yd(loopC).認定有効期間_開始, 4)
                mmStr = Mid(yd(loopC).認定有効期間_開始, 5, 2)
                workDD = Mid(yd(loopC).認定有効期間_開始, 7, 2)

                w認定開始 = yymmStrH & "/" & mmStr & "/" & workDD & " 00:00:00"

            End If

            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                If Not (isNullDate(w認定開始)) Then
                    .Text1 = Mid(fc.d日付関係.和暦YM(w認定開始), 1, 2)
                Else
                    .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
                End If
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .height = H32 / 2
                .width = (NEN - 405) / 2
                .FrameBold = 5
            End With

            If yd(loopC).認定有効期間_開始 <> "" Then

                workHH = Mid(fc.d日付関係.和暦YMD_YearAsNumber(w認定開始), 3)

            Else
                workHH = "  年  月  日"
            End If

            ' The start digits use the same 9 × 45 = 405 frame as the plan request date.
            For i = 1 To 9
                If i = 1 Then
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

                    cB = New c印刷_Cell

                    With cB
                        .TextAlignH = 印刷セル_テキスト印刷位置.センター
                        .left = cA.left
                        .top = cA.top

                        .width = 405
                        .height = cA.height
                        .FrameBold = 5
                    End With

                Else
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                End If

                With cA
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .Text1 = Mid(workHH, i, 1)
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 45
                    .FrameBold = 1
                End With

            Next i
            pDataList.Add(cB)

            ' から closes the start half with the remaining 67.5.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .width = (NEN - 405) / 2
                .FrameBold = 5
                .Text1 = "から"

            End With

            wYoshiki = Nothing
            If yd(loopC).認定有効期間_終了 <> "" Then
                yymmStrH = Left(yd(loopC).認定有効期間_終了, 4)
                mmStr = Mid(yd(loopC).認定有効期間_終了, 5, 2)
                workDD = Mid(yd(loopC).認定有効期間_終了, 7, 2)

                wYoshiki = yymmStrH & "/" & mmStr & "/" & workDD & " 00:00:00"

            End If

            ' The end half is copied from the period label again. The height is halved before top
            ' is moved by .height, so the shift is 40, which places it under the start half.
            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.右, 1)

            With cA
                If Not (isNullDate(wYoshiki)) Then
                    .Text1 = Mid(fc.d日付関係.和暦YM(wYoshiki), 1, 2)
                Else
                    .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
                End If
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .height = H32 / 2
                .top = .top + .height
                .width = (NEN - 405) / 2
                .FrameBold = 5
            End With

            If yd(loopC).認定有効期間_終了 <> "" Then

                workHH = Mid(fc.d日付関係.和暦YMD_YearAsNumber(wYoshiki), 3)

            Else
                workHH = "  年  月  日"
            End If

            For i = 1 To 9

                If i = 1 Then
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

                    cB = New c印刷_Cell

                    With cB
                        .TextAlignH = 印刷セル_テキスト印刷位置.センター
                        .left = cA.left
                        .top = cA.top
                        .width = 405
                        .height = cA.height
                        .FrameBold = 5
                    End With

                Else
                    cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                End If

                With cA
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .Text1 = Mid(workHH, i, 1)
                    .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                    .width = 45
                    .FrameBold = 1
                End With

            Next i
            pDataList.Add(cB)

            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .width = (NEN - 405) / 2
                .FrameBold = 5
                .Text1 = "まで"
            End With

            ' The billing column starts right of the item cell and is shifted by workHih + PEN +
            ' NEN = 1330, which lines it up under the 請求計算 header. The label takes what is left
            ' after a 252 frame for six 42-wide cells.
            cA = cA.CellCopy(cD, pDataList, 印刷セル_コピー方向.右, 1)

            With cA
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .Text1 = "サービス"
                .Text2 = "コード　"
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .left = .left + workHih + PEN + NEN
                .width = printWidth - .left - 252
                .height = W11 + W12
                .FrameBold = 5
            End With
            cC = cA
            cB = New c印刷_Cell
            With cB
                .FrameBold = 5
                .left = cA.left + cA.width
                .top = cA.top
                .width = 252
                .height = cA.height
            End With

            ' The service code is left-aligned over the six cells. An empty code leaves workSuu
            ' empty and every cell blank.
            workSuu = ""
            If yd(loopC).サービスコード <> "" Then
                workSuu = yd(loopC).サービスコード + Space(6)
            End If
            For i = 1 To 6
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA

                    .TextAlignH = 印刷セル_テキスト印刷位置.センター

                    .FrameBold = 1
                    .Text1 = Mid(workSuu, i, 1)
                    .width = 42
                End With

            Next i

            pDataList.Add(cB)

            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

            With cA
                .Text1 = "単位数"
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .height = H11
                .FrameBold = 5
            End With

            cC = cA
            cB = New c印刷_Cell

            With cB
                .FrameBold = 5
                .left = cA.left + cA.width
                .top = cA.top

                .width = 252
                .height = cA.height
            End With

            workSuu = ""

            ' Units are right-aligned: for 1234, Space(2) gives two spaces before 1234, so the
            ' digits land in cells 3 to 6. Zero or a negative value leaves the cells blank. A
            ' value longer than six characters gives Space a negative count, which raises
            ' ArgumentException.
            If yd(loopC).単位数 > 0 Then
                workSuu = Space(6 - Len(CStr(yd(loopC).単位数))) & yd(loopC).単位数
            End If

            For i = 1 To 6
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)

                With cA
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .FrameBold = 1
                    .Text1 = Mid(workSuu, i, 1)

                    .width = 42
                End With

            Next i

            pDataList.Add(cB)

            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

            With cA
                .Text1 = "請求"
                .Text2 = "金額"
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .FrameBold = 5
                .height = H32
            End With

            cC = cA
            cB = New c印刷_Cell

            With cB
                .FrameBold = 5
                .left = cA.left + cA.width
                .top = cA.top

                .width = 252
                .height = cA.height
            End With

            workSuu = ""
            ' The amount goes through Val and then CInt, which rounds to the nearest integer with
            ' ties to even (1234.5 becomes 1234). It is then padded to six characters the same way
            ' as units.
            If yd(loopC).請求金額 > 0.0# Then
                workSuu = Space(6 - Len(CStr(CInt(Val(yd(loopC).請求金額))))) & CInt(Val(yd(loopC).請求金額))
            End If

            For i = 1 To 6
                cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
                With cA
                    .TextAlignH = 印刷セル_テキスト印刷位置.センター
                    .FrameBold = 1
                    .Text1 = Mid(workSuu, i, 1)
                    .width = 42
                End With

            Next i

            pDataList.Add(cB)

            ' The remarks row closes the billing column: 135 + 80 + 80 + 70 = 365, the height of
            ' the item cell.
            cA = cA.CellCopy(cC, pDataList, 印刷セル_コピー方向.下, 1)

            With cA
                .Text1 = "摘要"
                .height = W14
            End With

            ' The remarks value runs from the label to the page edge and is left empty.
            cA = cA.CellCopy(cA, pDataList, 印刷セル_コピー方向.右, 1)
            With cA
                .width = printWidth - .left
            End With
        Next loopC

    End Sub

End Class
