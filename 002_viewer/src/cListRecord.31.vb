' Builds the header block of the 様式第十一 benefit management form by appending positioned c印刷_Cell
' objects to a list that a later print step reads. print様式11_header moves a single cursor cell
' (cellScroll) across the page, deriving each new cell from an earlier one with CellCopy and a
' direction, then overriding its size, text and circle marks from the cRecord fields. Each
' bordered group is built as labels and value boxes first, then a bold frame cell of the group's
' combined size is added. The left column holds the insurer, insured person, birth date, sex, care
' level and limit data. The right column holds the creation-type choices, office numbers, office
' name and address, and the delegation boxes.
Partial Public Class cListRecord
#Region "様式第十一"

#Region "ヘッドフッダー"
    ''' <summary>
    ''' Appends all header cells of one form page for record yd to pDataList; it returns nothing and
    ''' does not read columnList. Positions are in the same units as printWidth. Anchors such as
    ''' offsetTop, firstX and the saved cells (cell枠_事業所所在地, firstCellY, cell事業所番号) carry positions
    ''' from one group to the next, so reordering blocks moves every later cell.
    ''' </summary>
    Private Sub print様式11_header(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal yd As cRecord)
        Dim 請求月日 As Date
        Dim YearFrom As String
        Dim MonthFrom As String
        Dim 生年月日 As Date
        Dim 生年月日_日 As String
        Dim offsetHorizon As Integer
        Dim offsetVertical As Integer
        Dim offsetVertical2 As Integer
        Dim offsetVertical3 As Integer
        Dim offsetTop As Integer
        Dim FrameColor As Long
        Dim cell枠 As c印刷_Cell
        Dim cellScroll As c印刷_Cell
        Dim i As Integer
        Dim WI事業所 As cFC事業所データ.c事業所情報
        Dim ws1 As String
        Dim firstCellX As Integer = 0
        Dim firstCellY As c印刷_Cell
        Dim 開始年月 As Date
        Dim 開始年月_元号 As String
        Dim 終了年月 As Date
        Dim ws6 As String
        Dim firstX As Integer
        Dim firstY As Integer
        Dim cell事業所番号 As c印刷_Cell
        Dim cell枠_事業所番号 As c印刷_Cell
        Dim cell枠_事業所所在地 As c印刷_Cell
        Dim cell枠_先頭行 As c印刷_Cell

        ' Starts with one element so _split is never Nothing; the address block replaces it with
        ' the MakeSentence result.
        Dim _split(0) As String
        FrameColor = RGB(212, 212, 212)
        ' Left margin for the left column; offsetTop starts at 30 and moves down as rows are built
        ' (30 + 250 = 280 for the insurer row).
        offsetHorizon = 10
        offsetTop = 30
        cellScroll = New c印刷_Cell
        pDataList.Add(cellScroll)
        With cellScroll
            .Text1 = "様式第十一" & " " & "(付則第二条関係)"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True

            ' The ini setting only moves the form number: right-aligned at printWidth when set,
            ' otherwise at the left margin. Width 0 leaves the extent to the alignment.
            If PropIni.Print請求_様式番号位置_右 = True Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .left = printWidth
            Else
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = offsetHorizon + 0
            End If
            .top = offsetTop + 30
            .width = 0
        End With

        ' 対象年月 is read as YYYYMM, e.g. "202404" gives 2024/04/01. When it is empty, 請求月日 keeps the
        ' Date default and the title is formatted from that value; a malformed string makes CDate
        ' throw.
        If "" <> yd._対象年月 Then
            YearFrom = Left(yd._対象年月, 4)
            MonthFrom = Mid(yd._対象年月, 5, 2)
            請求月日 = CDate(YearFrom & "/" & MonthFrom & "/01" & " 00:00:00")
        End If

        cellScroll = New c印刷_Cell
        pDataList.Add(cellScroll)
        With cellScroll
            ' The title joins characters 1–2 of 和暦YM, the year from GetJapaneseEraYearAs元Or00, and
            ' characters 6–7 of 和暦YM_YearAsNumber, separated by double spaces.
            .Text1 = _
                  "給付管理票（" & Mid(Fc.d日付関係.和暦YM(請求月日), 1, 2) & "  " & Fc.d日付関係.GetJapaneseEraYearAs元Or00(請求月日) _
                  & "  " & "年" & "  " & Mid(Fc.d日付関係.和暦YM_YearAsNumber(請求月日), 6, 2) & "  " & "月分" & "）"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = offsetHorizon + 600
            .top = offsetTop + 140
            .height = 40
            .width = 0
        End With

        ' Insurer number group. Its top (280) is kept in firstY so the right-hand 作成区分 block
        ' starts on the same line. Its height 50 becomes offsetVertical2 and its width 430 becomes
        ' firstX.
        cellScroll = New c印刷_Cell
        pDataList.Add(cellScroll)
        With cellScroll
            .Text1 = "保険者番号"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .left = offsetHorizon
            .top = offsetTop + 250
            offsetTop = .top
            firstY = offsetTop
            .height = 50
            offsetVertical2 = .height
            .width = 430
            firstX = .width
        End With
        ' cell枠_事業所所在地 acts as the anchor of the current left-column row throughout: each later
        ' row is copied downward or rightward from it.
        cell枠_事業所所在地 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            ' The value row starts with a blank cell 4/10 of the width (430 / 10 × 4 = 172),
            ' followed by six 43-wide boxes, so 172 + 6 × 43 = 430 fills the label width exactly.
            .width = firstX / 10 * 4
            .height = 80
            offsetVertical = .height
        End With
        ' Only the last six characters are printed, one per box; a shorter number gives empty text
        ' from Mid in the trailing boxes.
        ws1 = Right(yd._証記載保険者番号, 6)
        For i = 1 To 6
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            With cellScroll
                .width = firstX / 10
                .Text1 = Mid(ws1, i, 1)
            End With
        Next
        ' Bold frame over the label and the value row, moved back to the group's left and top:
        ' height offsetVertical2 + offsetVertical = 50 + 80 = 130.
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FrameBold = 5
            .left = offsetHorizon
            .top = offsetTop
            .width = firstX
            .height = offsetVertical2 + offsetVertical
        End With

        ' Insurer name group, copied to the right of the insurer number label: 500 wide, with the
        ' name left-aligned beneath it and the same 130-high bold frame.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 500
            firstX = .width
            .Text1 = "保険者名"
        End With
        firstCellY = cellScroll
        cellScroll = cellScroll.CellCopy(firstCellY, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .height = offsetVertical
            firstX = .width
            .Text1 = yd._保険者名称
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FrameBold = 5
            .left = firstCellY.left
            .top = firstCellY.top
            .width = firstX
            .height = offsetVertical2 + offsetVertical
        End With

        ' The insured number row starts below the insurer row; adding offsetVertical (80) to the
        ' copied top skips the value row under the label.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .top = .top + offsetVertical
            offsetTop = .top
            .Text1 = "被保険者番号"
            firstX = .width
        End With

        cell枠_事業所所在地 = cellScroll
        ' Ten boxes of firstX / 10 each: the first goes below the label and the other nine step
        ' rightward. With a 430-wide label each box is 43. Characters past the tenth are dropped,
        ' and missing ones leave boxes empty. The box height 95 becomes offsetVertical, so the
        ' frame is 50 + 95 = 145 high.
        For i = 1 To 10
            If i = 1 Then
                cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
            Else
                cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With cellScroll
                .height = 95
                offsetVertical = .height
                .width = firstX / 10
                .Text1 = Mid(yd._被保険者番号, i, 1)
            End With
        Next
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FrameBold = 5
            .left = cell枠_事業所所在地.left
            .top = cell枠_事業所所在地.top
            .width = firstX
            .height = offsetVertical2 + offsetVertical
        End With

        ' Name group to the right: a small フリガナ caption (100 wide, 35 high), the reading in the
        ' remaining 400 width, and the name in a 60-high row lowered 35 under the caption.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 500
            firstX = .width
            .Text1 = "被保険者氏名"
        End With

        firstCellY = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .width = 100
            .height = 35
            .Fontsize = 7
            .Text1 = "フリガナ"
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = firstX - .width
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = yd._フリガナ
        End With

        cellScroll = cellScroll.CellCopy(firstCellY, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' Names longer than 8 characters switch to 8 point to fit. Shorter names are indented
            ' by three spaces and keep the inherited size.
            If Len(yd._被保険者氏名) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .Text1 = yd._被保険者氏名
            Else
                .Text1 = "   " & yd._被保険者氏名
            End If
            .width = firstX
            .height = 60
            .top = .top + 35
        End With
        ' The font is reset to 10 point on the frame copy, so the reduced name size does not carry
        ' into cells copied from it later.
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FrameBold = 5
            .left = cellScroll.left
            .top = firstCellY.top
            .height = offsetVertical2 + offsetVertical
        End With


        ' The birth date is read as YYYYMMDD, e.g. "19350312" gives 1935/03/12. When it is empty,
        ' 生年月日 keeps the Date default.
        If "" <> yd.被保険者生年月日 Then
            YearFrom = Left(yd.被保険者生年月日, 4)
            MonthFrom = Mid(yd.被保険者生年月日, 5, 2)
            生年月日_日 = Mid(yd.被保険者生年月日, 7, 2)
            生年月日 = CDate(YearFrom & "/" & MonthFrom & "/" & 生年月日_日 & " 00:00:00")
        End If

        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .top = .top + offsetVertical
            .height = 50
            offsetVertical2 = .height
            .width = 350
            .Text1 = "生年月日"
        End With

        cell枠_事業所所在地 = cellScroll
        ' The era choices 明・大・昭 are laid out left to right. The one equal to the first character
        ' of 和暦YM(生年月日) gets a circle of size 22; no other era has a mark here.
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 9
            .NoFrame = True
            .height = 45
            .left = .left + 30
            offsetVertical = .height
            .width = 30
            .Text1 = "明"
            If Mid(fc.d日付関係.和暦YM(生年月日), 1, 1) = .Text1 Then
                .WithCircle = 22
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "大"
            If Mid(fc.d日付関係.和暦YM(生年月日), 1, 1) = .Text1 Then
                .WithCircle = 22
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "昭"
            If Mid(fc.d日付関係.和暦YM(生年月日), 1, 1) = .Text1 Then
                .WithCircle = 22
            End If
        End With

        ' The date text line under the era marks is 和暦YMD from its third character on. It sits one
        ' 45-high row lower and 40 to the right of the label.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 9
            .NoFrame = True
            .height = offsetVertical
            .left += 40
            .top += .height
            .width = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = Mid(fc.d日付関係.和暦YMD(生年月日), 3)
        End With
        ' The birth-date frame covers the label plus two 45-high rows: 50 + 45 × 2 = 140.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FrameBold = 5
            .height = offsetVertical2 + offsetVertical * 2
        End With
        ' Sex group to the right of the birth-date group: 男 is circled for code "1" and 女 for "2",
        ' and any other code circles neither. The row height doubles to 90, so this frame is also
        ' 50 + 90 = 140.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 160
            .Text1 = "性別"
        End With
        firstCellY = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 9
            .NoFrame = True
            .height = offsetVertical * 2
            offsetVertical = .height
            .width = 45
            .Text1 = "男"
            If yd.性別コード = "1" Then
                .WithCircle = 22
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "女"
            If yd.性別コード = "2" Then
                .WithCircle = 22
            End If
        End With
        cellScroll = cellScroll.CellCopy(firstCellY, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FrameBold = 5
            .height = offsetVertical2 + offsetVertical
        End With

        ' Care-level group. ToInt(code) = 6 circles 事業対象者, and "12" and "13" circle 要支援 1 and 2.
        ' cell事業所番号 keeps the 事業対象者 cell as the anchor for the second line.
        cellScroll = cellScroll.CellCopy(firstCellY, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Fontsize = 8
            .width = 420
            .Text1 = "要支援・要介護状態区分等"
        End With
        firstCellY = cellScroll

        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 6
            .NoFrame = True
            .height = offsetVertical
            .width = 100
            .left = .left + 30
            .top = .top - 20
            .Text1 = "事業対象者"
            If fc.ToInt(yd.要介護状態区分コード) = 6 Then
                .WithCircle = 20
            End If
        End With
        cell事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 80
            .left = .left + 30
            .Text1 = "要支援"
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "１"
            If yd.要介護状態区分コード = "12" Then
                .WithCircle = 20
            End If
            .width = 30
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "２"
            If yd.要介護状態区分コード = "13" Then
                .WithCircle = 20
            End If
        End With

        ' A 年月 before 200904 (e.g. "200903") prints 経過的要介護 instead of 要介護. Either label is placed
        ' 50 above the cell copied below 事業対象者, and it is circled when the code equals
        ' サービス番号_11_訪問介護.
        If Val(年月) < 200904 Then
            cellScroll = cellScroll.CellCopy(cell事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
            With cellScroll
                .Text1 = "経過的要介護"
                .width = 150
                .height = .height
                .left = .left - 10
                .top = .top - 50
                If サービス番号_11_訪問介護 = yd.要介護状態区分コード Then
                    .WithCircle = 15
                End If
            End With
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            With cellScroll
                .Text1 = "・"
                .width = 20
            End With
        Else
            cellScroll = cellScroll.CellCopy(cell事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
            With cellScroll
                .Text1 = "要介護"
                .left = .left - 20
                .top = .top - 50
                If サービス番号_11_訪問介護 = yd.要介護状態区分コード Then
                    .WithCircle = 15
                End If
            End With
        End If

        ' Levels 1–5 follow on the same line. Level 1 matches サービス番号_21_短期入所生活介護, 2 matches "22",
        ' 3 matches "23", 4 matches サービス番号_24_介護予防短期入所生活介護 and 5 matches "25". Each mark depends
        ' only on string equality with 要介護状態区分コード.
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 20
            .Text1 = "１"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            If サービス番号_21_短期入所生活介護 = yd.要介護状態区分コード Then
                .WithCircle = 15
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "２"
            If "22" = yd.要介護状態区分コード Then
                .WithCircle = 15
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "３"
            If "23" = yd.要介護状態区分コード Then
                .WithCircle = 15
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "４"
            If サービス番号_24_介護予防短期入所生活介護 = yd.要介護状態区分コード Then
                .WithCircle = 15
            End If
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        cellScroll.Text1 = "・"
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Text1 = "５"
            If "25" = yd.要介護状態区分コード Then
                .WithCircle = 15
            End If
        End With

        ' Frame height 50 + 90 = 140, because offsetVertical was doubled in the sex group.
        cellScroll = cellScroll.CellCopy(firstCellY, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .FrameBold = 5
            .height = offsetVertical2 + offsetVertical
        End With


        '居宅サービス・介護予防サービス・総合事業支給限度基準額
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.下, 1)
        ' offsetVertical3 (80) is the label height for both this group and the limit period group
        ' beside it.
        With cellScroll
            .Fontsize = 6
            .top = .top + offsetVertical
            offsetVertical3 = 80
            .height = offsetVertical3
            .Text1 = "居宅サービス・介護予防サービス"
            .Text2 = "　　　　・総合事業"
            .Text3 = "　　　支給限度基準額"
        End With
        cell枠_事業所所在地 = cellScroll
        ' A standalone frame cell built with New and added to pDataList only after the amount and
        ' unit cells, so it follows its contents in the list. Its height is 80 + 90 = 170.
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = cellScroll.width
            .top = cellScroll.top
            .height = offsetVertical3 + offsetVertical
        End With
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 10
            .NoFrame = True
            .height = offsetVertical
            .left += 200
            .width = 0
            ' Val then CInt turns the amount into a whole number: "" prints "0" and "16765.4"
            ' prints "16765". It is right-aligned with width 0, 200 to the right of the label's
            ' left edge.
            .Text1 = CStr(CInt(Val(yd.居宅_介護予防支給限度額)))
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Fontsize = 8
            .NoFrame = True
            .height = offsetVertical
            ' The unit text is right-aligned to the frame's right edge (left + width) and lowered
            ' by 15.
            .left = cell枠.left + cell枠.width
            .top = .top + 15
            .width = 0
            .Text1 = "単位／月 "
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
        End With
        pDataList.Add(cell枠)

        開始年月_元号 = Nothing
        ' 開始年月_元号 holds the era name of the period start. It stays Nothing when the start is
        ' empty, so neither 平成 nor 令和 is circled.
        If "" <> yd.限度額適用期間_開始 Then
            YearFrom = Left(yd.限度額適用期間_開始, 4)
            MonthFrom = Mid(yd.限度額適用期間_開始, 5, 2)
            開始年月 = CDate(YearFrom & "/" & MonthFrom & "/01" & " 00:00:00")
            開始年月_元号 = fc.d日付関係.Get元号(開始年月)
        End If
        ' Limit period group, 580 wide and 80 high, beside the amount group. Its own 170-high
        ' frame is appended after the end-date cell.
        cellScroll = cellScroll.CellCopy(cell枠_事業所所在地, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Fontsize = 9
            .height = offsetVertical3
            .width = 580
            .Text1 = "限度額適用期間"
        End With
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = cellScroll.width
            .top = cellScroll.top
            .height = offsetVertical3 + offsetVertical
        End With


        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .height = offsetVertical
            .width = 290
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        ' Two half-height lines sit inside the 290-wide start cell: "１." with 平成 and "２." with 令和.
        ' The number whose era matches the start month is circled (size 17). The year and month,
        ' taken from 和暦YM(開始年月) from its third character on, are printed only on the 令和 line.
        cell枠_先頭行 = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cell枠_先頭行
            .NoFrame = True
            .width = 45
            .height = cellScroll.height \ 2
            .Text1 = "１."
            If 開始年月_元号 = "平成" Then
                .WithCircle = 17
            End If
        End With
        ' The 平成 text cell is changed through With on the CellCopy result without keeping it.
        ' cell枠_先頭行 stays on the "１." cell, so the next line is copied down from it.
        With cell枠_先頭行.CellCopy(cell枠_先頭行, pDataList, en.印刷セル_コピー方向.右, 1)
            .width = cellScroll.width - .width
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "平成"
        End With
        cell枠_先頭行 = cell枠_先頭行.CellCopy(cell枠_先頭行, pDataList, en.印刷セル_コピー方向.下, 1)
        With cell枠_先頭行
            .Text1 = "２."
            If 開始年月_元号 = "令和" Then
                .WithCircle = 17
            End If
        End With
        cell枠_先頭行 = cell枠_先頭行.CellCopy(cell枠_先頭行, pDataList, en.印刷セル_コピー方向.右, 1)
        With cell枠_先頭行
            .width = cellScroll.width - .width
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "令和" & Space(2) & Mid(Fc.d日付関係.和暦YM(開始年月), 3)
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 40
            .Text1 = "～"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        終了年月 = Nothing
        ' When the end is empty, 終了年月 stays Date.MinValue and the cell prints the era of the
        ' class's 年月 value (parsed by ParseYYYYMM) with a blank year and month.
        If "" <> yd.限度額適用期間_終了 Then
            YearFrom = Left(yd.限度額適用期間_終了, 4)
            MonthFrom = Mid(yd.限度額適用期間_終了, 5, 2)
            終了年月 = CDate(YearFrom & "/" & MonthFrom & "/01" & " 00:00:00")
        End If
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .width = 250
            If Date.MinValue <> 終了年月 Then
                .Text1 = Fc.d日付関係.Get元号(終了年月)
                .Text2 = Space(5) & Mid(fc.d日付関係.和暦YM(終了年月), 3)
            Else
                .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
                .Text2 = Space(5) & "  年  月"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        '給付管理票情報作成区分
        offsetHorizon = 980
        ' The right column starts at x 980 and is 810 wide, with 40-high labels and a 110-high
        ' body.
        firstX = 810
        offsetVertical2 = 40
        offsetVertical = 110
        offsetTop = 415
        ' The information creation type box is at the top right: 450 wide, ending at printWidth,
        ' top 90. Its choices 新規, 修正 and 取消 are circled for codes "1", "2" and "3".
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 1
            .width = 450
            .left = printWidth - .width
            .top = 90
            .height = 50
        End With
        cellScroll = cellScroll.CellCopy(cell枠, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cellScroll
            .NoFrame = True
            .width = 50
            .Text1 = "１．"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If "1" = yd.給付管理票情報作成区分コード Then
                .WithCircle = 20
            End If
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .width = 100
            .Text1 = "新規"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .width = 50
            .Text1 = "２．"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If "2" = yd.給付管理票情報作成区分コード Then
                .WithCircle = 20
            End If
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .width = 100
            .Text1 = "修正"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .width = 50
            .Text1 = "３．"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If "3" = yd.給付管理票情報作成区分コード Then
                .WithCircle = 20
            End If
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .width = 100
            .Text1 = "取消"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        cellScroll = New c印刷_Cell
        pDataList.Add(cellScroll)
        With cellScroll
            .Fontsize = 9
            .left = offsetHorizon
            .width = firstX
            ' The 作成区分 label takes its top from firstY, the insurer row top (280). Its frame is 40
            ' + 110 + 5 = 155 high.
            .top = firstY
            .height = offsetVertical2
            .Text1 = "作成区分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = cellScroll.width
            .top = cellScroll.top
            .height = offsetVertical2 + offsetVertical + 5
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .NoFrame = True
            ' Three option lines of 110 / 2 − 20 = 35 each, the first lowered by 5. The number
            ' cell is circled for 居宅S計画作成区分コード "1", "2" or "3". Each line is copied below the
            ' previous number cell held in cell枠_事業所番号.
            .height = offsetVertical / 2 - 20
            .top = .top + 5
            .width = 60
            .Text1 = "１．"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If "1" = yd.居宅S計画作成区分コード Then
                .WithCircle = 20
            End If
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .Text1 = "居宅介護支援事業者作成"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .NoFrame = True
            .width = 60
            .Text1 = "２．"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If "2" = yd.居宅S計画作成区分コード Then
                .WithCircle = 20
            End If
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .Text1 = "被保険者自己作成"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .NoFrame = True
            .width = 60
            .Text1 = "３．"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If "3" = yd.居宅S計画作成区分コード Then
                .WithCircle = 20
            End If
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .NoFrame = True
            .Text1 = "介護予防支援事業者・地域包括支援センター作成"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        '居宅介護／介護予防支援事業所番号
        offsetVertical2 = 50
        offsetVertical = 90
        cellScroll = cellScroll.CellCopy(cell枠, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 8
            .FrameBold = 1
            .height = offsetVertical2 * 2
            .Text1 = "居宅介護／介護予防"
            .Text2 = "支援事業所番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = cellScroll.width
            .top = cellScroll.top
            .height = cellScroll.height
        End With
        ' Ten 43-wide digit boxes for the office number. The first box's left is pulled back by 10
        ' × 43 = 430 from its copied position. That x is kept in firstCellX, so the name, address
        ' and delegation values below start at the same x.
        For i = 1 To 10
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            With cellScroll
                If i = 1 Then
                    .width = 43
                    .left -= .width * 10
                    firstCellX = .left
                End If
                .Fontsize = 8
                .Text1 = Mid(yd._事業所番号, i, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
        Next
        pDataList.Add(cell枠)

        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 11
            .height = offsetVertical2
            .Text1 = "担当介護支援専門員番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = cellScroll.width
            .top = cellScroll.top
            .height = cellScroll.height
        End With
        ' The manager number is right-aligned in eight boxes: "1234" becomes four spaces then
        ' "1234". Zero, empty or non-numeric text gives eight spaces. The boxes are 54 wide and
        ' pulled back by 8 × 54 = 432.
        If 0 < Val(yd.担当介護支援専門員番号) Then
            ws1 = Space(8 - Len(yd.担当介護支援専門員番号)) & yd.担当介護支援専門員番号
        Else
            ws1 = Space(8)
        End If
        For i = 1 To 8
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            With cellScroll
                If i = 1 Then
                    .width = 54
                    .left -= .width * 8
                End If
                .Fontsize = 8
                .Text1 = Mid(ws1, i, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
        Next
        pDataList.Add(cell枠)

        WI事業所 = New cFC事業所データ.c事業所情報()
        ' Code "1" looks up the office with "43" and code "3" with "46". For any other code, WI事業所
        ' stays the new empty instance and ws6 stays "", so the name and address come from that
        ' empty instance.
        Select Case yd.居宅S計画作成区分コード
            Case "1"
                WI事業所 = m共通情報.FC事業所情報データ.Get事業所情報FromNo(yd._事業所番号, "43")
            Case "3"
                WI事業所 = m共通情報.FC事業所情報データ.Get事業所情報FromNo(yd._事業所番号, "46")
        End Select
        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 11
            .height = offsetVertical
            .Text1 = "居宅介護／介護予防"
            .Text2 = "支援事業者の事業所名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = cellScroll.width
            .top = cellScroll.top
            .height = cellScroll.height
        End With
        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .left = firstCellX
            .Fontsize = 11
            .width = 430
            ws6 = ""
            Select Case yd.居宅S計画作成区分コード
                Case "1"
                    ws6 = WI事業所.Get個別名称("43")
                Case "3"
                    ws6 = WI事業所.Get個別名称("46")
            End Select
            ' The name is split at 12 characters: a 15-character name prints 12 characters on
            ' Text1 and the last 3 on Text2. Text2 is set only when the name is longer than 12.
            .Text1 = Mid(ws6, 1, 12)
            If Len(ws6) > 12 Then
                .Text2 = Mid(ws6, 13)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 11
            .height = 90
            .Text1 = "支援事業者の"
            .Text2 = "事業所所在地及び連絡先"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        cell枠 = New c印刷_Cell
        With cell枠
            .FrameBold = 5
            .left = cellScroll.left
            .width = 810
            .top = cellScroll.top
            .height = cellScroll.height
        End With
        cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .left = firstCellX
            .width = 430
            ' MakeSentence splits the address with width 16 and vbCrLf. ReDim Preserve to upper
            ' bound 2 keeps existing entries, drops any beyond index 2, and makes sure _split(1)
            ' and _split(2) exist. Index 0 is not printed, and an empty second line prints as a
            ' single space.
            _split = MakeSentence(WI事業所.住所, 16, vbCrLf, False)

            ReDim Preserve _split(2)
            .Text1 = _split(1)
            If _split(2) = "" Then
                .Text2 = " "
            Else
                .Text2 = _split(2)
            End If
            .Text3 = WI事業所.電話番号
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        pDataList.Add(cell枠)

        ' 委託した場合 block: a 70-wide bold label, 100 high, with two 50-high sub-rows to its right.
        ' Their labels reach firstCellX, so the value boxes line up under the office number boxes
        ' above.
        cellScroll = cellScroll.CellCopy(cell枠, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .FrameBold = 5
            .height = offsetVertical2 * 2
            .width = 70
            .Text1 = "委託"
            .Text2 = "した"
            .Text3 = "場合"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.右, 1)
        With cellScroll
            .Fontsize = 6
            .FrameBold = 1
            .height = offsetVertical2
            .width = firstCellX - .left
            .Text1 = "委託先の支援事業所番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        ' This frame spans the sub-row label width plus 430 and covers both sub-rows (2 × 50).
        cell枠 = New c印刷_Cell
        cell枠.FrameBold = 5
        cell枠.left = cellScroll.left
        cell枠.width = 430 + cellScroll.width
        cell枠.top = cellScroll.top
        cell枠.height = cellScroll.height * 2
        ' The delegate office number digits are filled only for code "3"; other codes still draw
        ' the ten boxes but leave them empty.
        For i = 1 To 10
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            With cellScroll
                If i = 1 Then
                    .width = 43
                End If
                .Fontsize = 8
                If "3" = yd.居宅S計画作成区分コード Then
                    .Text1 = Mid(yd.委託先の居宅介護支援事業所番号, i, 1)
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
        Next
        cellScroll = cellScroll.CellCopy(cell枠_事業所番号, pDataList, en.印刷セル_コピー方向.下, 1)
        With cellScroll
            .Fontsize = 6
            .FrameBold = 1
            .height = offsetVertical2
            .width = firstCellX - .left
            .Text1 = "介護支援専門員番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        cell枠_事業所番号 = cellScroll
        ' Eight manager boxes: the first is 54 wide and the last 52, and boxes 2–7 are not resized
        ' here. With each copy keeping the previous width, 54 × 7 + 52 = 430, matching the frame
        ' area.
        For i = 1 To 8
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.右, 1)
            With cellScroll
                If i = 1 Then
                    .width = 54
                ElseIf i = 8 Then
                    .width = 52
                End If
                .Fontsize = 8
                If "3" = yd.居宅S計画作成区分コード Then
                    .Text1 = Mid(yd.委託先の担当介護支援専門員番号, i, 1)
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
        Next
        pDataList.Add(cell枠)

        ' When the ini flag is set and the code is "3", two extra text lines are added at a fixed
        ' top of 2670, each printWidth wide. The first is the delegate office name (looked up with
        ' "43"). The second, one row lower, is the staff name found by the delegate manager
        ' number.
        If PropIni.Print請求_様式十一_委託時印刷 And "3" = yd.居宅S計画作成区分コード Then
            cellScroll = New c印刷_Cell
            pDataList.Add(cellScroll)
            With cellScroll
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .top = 2670
                .Text1 = "委託先の支援事業所名：" & m共通情報.FC事業所情報データ.Get事業所情報FromNo(yd.委託先の居宅介護支援事業所番号, "43").Get個別名称("43")
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .TextAlignV = en.印刷セル_テキスト印刷位置.センター
                .height = 50
                .width = m共通情報.printWidth
            End With
            cellScroll = cellScroll.CellCopy(cellScroll, pDataList, en.印刷セル_コピー方向.下, 1)
            With cellScroll
                .Text1 = "委託先の介護支援専門員：" & m共通情報.FC職員情報データ.Get職員情報From介護支援専門員番号(yd.委託先の担当介護支援専門員番号).職員名
            End With
        End If
    End Sub
#End Region

#End Region

End Class
