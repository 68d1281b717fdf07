' Builds a landscape summary sheet of care-plan benefit management forms (給付管理総括票) as a flat list
' of positioned print cells, one cell per frame, label, digit box or circle mark, all appended to
' pDataList for a separate printer to draw. Nearly every cell comes from CellCopy, which takes a
' source cell, the shared list and a direction (下, 右, 同位置); the layout relies on each copy keeping
' the source's size and style, since only changed properties are set afterwards. Some cells are
' kept in variables such as oldcell, oldOldCell and oldOldOldCell and filled in later, so the
' order of copies fixes where each frame lands. Counts are read from a c給付管理総括票; the nested
' pc印刷データクラス is a plain record of per-person billing fields.
Partial Public Class cListRecord

    '以下は横向き出力用のもの
    Public Sub Print給付管理総括票(pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, d As c給付管理総括票)


        Dim PrintableWidth As Short = CShort(m印刷処理.PrintableSize.Width)


        Dim tmpList() As String = {""}

        Dim GrayColor As Long = RGB(212, 212, 212)
        ' Leading zeros do not make these literals octal in Visual Basic, so the margins are 10
        ' and 30 in the cell coordinate units.
        Dim leftMargin As Short = 0010
        Dim topMargin As Short = 0030
        Dim Cell1 As c印刷_Cell

        ' Only this first cell is added to the list by hand; every later cell is reached through
        ' CellCopy, which is passed pDataList.
        Cell1 = New c印刷_Cell
        pDataList.Add(Cell1)


        '#Region " タイトル出力 "
        With Cell1
            .text1 = "給付管理総括票"
            .FontName = "ＭＳ ゴシック"
            .fontsize = 13
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            ' With these margins the title sits at left 610 (10 + 600) and top 80 (30 + 50), and
            ' the cells copied downward from it start from that column.
            .left = CShort(leftMargin + 600)
            .top = CShort(topMargin + 50)
            .height = 80
            .width = 0
        End With
        '#End Region

        '#Region " 作成年月日出力 "
        Dim wnen As String
        Dim wwGetu As String
        Dim dtWork As Date

        ' 提出年月日 is read as a year-then-month string: the first four characters give the year and
        ' characters 5 to 6 give the month.
        wnen = Left(d.提出年月日, 4)
        wwGetu = Mid(d.提出年月日, 5, 2)

        ' dtWork is set only when a submission date exists and is pinned to the first day of that
        ' month; CDate raises an exception if those six characters do not form a valid year and
        ' month.
        If "" <> d.提出年月日 Then dtWork = CDate(wnen & "/" & wwGetu & "/01 00:00:00")

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
        ' With no submission date, only the era name from the class's 年月 value is printed and the
        ' year and month are left as blanks to fill in by hand.
        If "" = d.提出年月日 Then
            '１年１月
            Cell1.text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月)) & "  年　月提出分"
        Else
            '２年４月
            Cell1.text1 = fc.d日付関係.Get元号(dtWork) & fc.d日付関係.GetJapaneseEraYearAs元Or00(dtWork) & "年" & Mid(fc.d日付関係.和暦YM_YearAsNumber(dtWork), 6, 2) & "月提出分"
        End If

        Cell1.fontsize = 11

        '#End Region

        '#Region " 作成区分出力 "
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The 作成区分 block gets a fixed top rather than hanging below the title, and moves 100 left,
        ' to 510 if the downward copy keeps the title's column.
        Cell1.top = CShort(topMargin + 400)
        Cell1.left -= 100

            Cell1.height = 150
            Cell1.width = 300
            Cell1.NoFrame = False

        Cell1.text1 = "作成区分"
        Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.センター

        Dim oldcell As c印刷_Cell
        ' oldcell is made now, under the 作成区分 header, but its text and height are set only after
        ' the option rows are built; it is later the anchor for the office rows.
        oldcell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        Cell1.width = 1000
        ' A frameless same-position overlay holds the option text inside the 1000-wide framed box;
        ' three option lines of height 50 fill the box's 150 height exactly.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell1.NoFrame = True
            Cell1.height = 50
            Cell1.text1 = "１．居宅介護支援事業所作成"
            Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

        If d.Is居宅介護支援事業所作成 Then

            ' A zero-width copy shifted 30 to the right with WithCircle set marks the chosen
            ' option; it is never stored in a variable and lives only in pDataList.
            With Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                .left += 30
                .width = 0
                .WithCircle = 25
            End With
        End If

        ' Option 2 reads no flag from d and is printed as fixed text with a blank insurer-number
        ' space.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "２．自己作成（保険者番号：　　　　　　　）"

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "３．介護予防支援事業所・地域包括支援センター作成"

        ' Option 3 is marked the same way as option 1, by a circle cell laid over its line.
        If d.Is介護予防支援事業所作成 Then
            With Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                .left += 30
                .width = 0
                .WithCircle = 25
            End With
        End If


        '#End Region

        oldcell.text1 = "居宅介護"
        ' The label cell made at the top of this region becomes a two-line label 210 high, the sum
        ' of the three rows beside it (50 + 90 + 70).
        oldcell.text2 = "支援事業所"
        oldcell.height = 210


        '#Region " 作成区分出力 "

        Dim Cell2 As c印刷_Cell
        Dim Cell3 As c印刷_Cell
        Dim Cell4 As c印刷_Cell
        Dim Index As Integer

        ' The source argument, oldcell, decides the position, so the office-number row starts just
        ' right of that 300-wide label and becomes 400 wide.
        Cell1 = Cell1.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.右, 1)

            Cell1.text1 = "事業所番号"
            Cell1.height = 50
            Cell1.width += 100

        ' Ten 60-wide boxes hold one character each of the office number; 300 + 400 + 10 × 60 =
        ' 1300 matches the 300 + 1000 width of the 作成区分 row above.
        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            Cell2.width = 60
            Cell2.text1 = Mid(d.居宅介護支援事業所番号, 1, 1)
            ' Mid returns an empty string once Index passes the end of the number, so a short
            ' number leaves its trailing boxes blank, and characters past the tenth are not
            ' printed.
            For Index = 2 To 10
                Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)
                Cell2.text1 = Mid(d.居宅介護支援事業所番号, Index, 1)
            Next

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "事業所名"
            Cell1.height = 90

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            Cell2.width = 600

        ' The name is split into pieces at width 15 with vbCrLf as the separator.
        tmpList = m印刷処理.MakeSentence(d.居宅介護支援事業所名, 15, vbCrLf, False)
        ' ReDim Preserve makes indexes 1 to 3 exist even when the split gives fewer pieces, and
        ' drops any beyond the third; index 0 is not printed.
        ReDim Preserve tmpList(0 To 3)
        Cell2.text1 = tmpList(1)
        Cell2.text2 = tmpList(2)
        Cell2.text3 = tmpList(3)
        Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "所在地連絡先"
            Cell1.height = 70

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            Cell2.text1 = d.居宅介護支援事業所連絡先
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            ' The 600 width keeps this row flush with the ten digit boxes and the name cell above,
            ' 400 + 600 = 1000.
            Cell2.width = 600

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

            ' A new block starts back at the left margin, 100 below the previous row: a 150-wide,
            ' 900-high frame for the other-prefecture column.
            Cell1.left = leftMargin
            Cell1.top += 100
            Cell1.width = 150
            Cell1.height = 900

        Dim oldOldCell As c印刷_Cell

        ' This copy, moved 50 further down, is kept as the anchor for the matching own-prefecture
        ' block built later.
        oldOldCell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            oldOldCell.top += 50

        ' The cell to the right of the column frame becomes the visit and day-service section
        ' header, sized and labelled further down.
        oldcell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

        ' Frameless 80-high cells stacked from 200 inside the frame spell the column title
        ' vertically, one character per cell.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell1.top += 200
            Cell1.height = 80
            Cell1.NoFrame = True
            Cell1.text1 = "他"
            Cell1.fontsize = 12
            Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.センター


        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "県"

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "分"

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "集"

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "計"

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell1.text1 = "欄"

        ' Two section headers of height 450 (visit and day-service, then short-stay) stack to the
        ' column frame's 900; each 450 holds three 150-high rows.
        oldcell.height = 450
        oldcell.width = 700

        oldcell.text1 = "訪問通所サービス給付管理票"
        oldcell.text2 = "居宅サービス給付管理票"
        oldcell.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        oldcell.TextAlignV = en.印刷セル_テキスト印刷位置.上寄せ



        Dim oldOldOldCell As c印刷_Cell
        ' Copied below the visit header before any rows are added, this cell becomes the
        ' short-stay section header.
        oldOldOldCell = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.下, 1)

        ' The source argument places the 新規分 label right of the section header; later rows chain
        ' downward from it.
        Cell1 = Cell1.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.右, 1)
        Cell1.width = 320
        Cell1.height = 150
        Cell1.text1 = "新規分"
        Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.センター

        ' The row label below 新規分 is made before the count cells so the label column keeps
        ' chaining downward; its text is set once the 新規分 counts are done.
        oldcell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            Cell1.width = 320
            ' A zero count leaves the box empty instead of printing 0.
            If 0 <> d.他県分_訪問通所_新規分_枚数 Then
                Cell1.text1 = CStr(d.他県分_訪問通所_新規分_枚数)
            End If

        ' The unit 枚 is a frameless overlay on the count box, right- and bottom-aligned, pulled 20
        ' left and in a smaller font so it sits in the box's lower-right corner.
        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell2.left -= 20
            Cell2.text1 = "枚"
            Cell2.NoFrame = True
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell2.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell2.fontsize = 10

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_訪問通所_新規分_件数 Then
                Cell1.text1 = CStr(d.他県分_訪問通所_新規分_件数)
            End If

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell2.left -= 20
            Cell2.text1 = "件"
            Cell2.NoFrame = True
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell2.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell2.fontsize = 10

        oldcell.text1 = "修正分"

        ' This cell below the 修正分 label becomes the 取消分 label at the end of this section's rows.
        Cell1 = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.下, 1)

        ' The count cells for 修正分 hang off oldcell, while Cell1 already holds the next row's
        ' label.
        Cell2 = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_訪問通所_修正分_枚数 Then
                Cell2.text1 = CStr(d.他県分_訪問通所_修正分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_訪問通所_修正分_件数 Then
                Cell2.text1 = CStr(d.他県分_訪問通所_修正分_件数)
            End If


        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10


        ' Filled last, this is the third row label of the other-prefecture visit section.
        Cell1.text1 = "取消分"

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_訪問通所_取消分_枚数 Then
                Cell2.text1 = CStr(d.他県分_訪問通所_取消分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_訪問通所_取消分_件数 Then
                Cell2.text1 = CStr(d.他県分_訪問通所_取消分_件数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        ' The short-stay header made earlier below the visit header now gets its text; its rows
        ' repeat the visit section's three-row pattern.
        oldOldOldCell.text1 = "短期入所サービス給付管理票"

        Cell1 = oldOldOldCell.CellCopy(oldOldOldCell, pDataList, en.印刷セル_コピー方向.右, 1)
            Cell1.width = 320
            Cell1.height = 150
            Cell1.text1 = "新規分"
            Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.センター

        ' As in the visit section, the next row label is made first and labelled after the 新規分
        ' counts.
        oldcell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            Cell1.width = 320
            If 0 <> d.他県分_短期入所_新規分_枚数 Then
                Cell1.text1 = CStr(d.他県分_短期入所_新規分_枚数)
            End If

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell2.left -= 20
            Cell2.text1 = "枚"
            Cell2.NoFrame = True
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell2.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell2.fontsize = 10

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_短期入所_新規分_件数 Then
                Cell1.text1 = CStr(d.他県分_短期入所_新規分_件数)
            End If

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell2.left -= 20
            Cell2.text1 = "件"
            Cell2.NoFrame = True
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell2.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell2.fontsize = 10


        oldcell.text1 = "修正分"

        ' This cell becomes the short-stay 取消分 label once the 修正分 counts are placed.
        Cell1 = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell2 = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_短期入所_修正分_枚数 Then
                Cell2.text1 = CStr(d.他県分_短期入所_修正分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_短期入所_修正分_件数 Then
                Cell2.text1 = CStr(d.他県分_短期入所_修正分_件数)
            End If


        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10


        ' Third row label of the other-prefecture short-stay section.
        Cell1.text1 = "取消分"

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_短期入所_取消分_枚数 Then
                Cell2.text1 = CStr(d.他県分_短期入所_取消分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.他県分_短期入所_取消分_件数 Then
                Cell2.text1 = CStr(d.他県分_短期入所_取消分_件数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        ' The own-prefecture block mirrors the other-prefecture one, anchored at the cell made 50
        ' below the first column frame.
        Cell1 = oldOldCell.CellCopy(oldOldCell, pDataList, en.印刷セル_コピー方向.右, 1)

        ' The vertical title for this column starts from the column cell itself, 200 down, as in
        ' the other-prefecture column.
        Cell2 = oldOldCell.CellCopy(oldOldCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

            Cell2.top += 200
            Cell2.height = 80
            Cell2.NoFrame = True
            Cell2.text1 = "自"
            Cell2.fontsize = 12
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.センター

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell2.text1 = "県"

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell2.text1 = "分"

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell2.text1 = "集"

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell2.text1 = "計"

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)
            Cell2.text1 = "欄"

        ' The cell right of the own-prefecture column becomes its visit and day-service header,
        ' sized to match the first block.
        Cell1.height = 450
        Cell1.width = 700

        Cell1.text1 = "訪問通所サービス給付管理票"
        Cell1.text2 = "居宅サービス給付管理票"
        Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        Cell1.TextAlignV = en.印刷セル_テキスト印刷位置.上寄せ



        ' The cell below this header is kept as the own-prefecture short-stay header.
        oldOldOldCell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

        ' The source, Cell1, puts the 新規分 label right of the header; from here Cell2 holds labels,
        ' Cell3 counts and Cell4 unit marks, one role later than in the first block.
        Cell2 = Cell2.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        Cell2.width = 320
            Cell2.height = 150
            Cell2.text1 = "新規分"
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.センター

        ' The next row label is made before the count cells, following the same order as the first
        ' block.
        Cell1 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            Cell2.width = 320
            If 0 <> d.自県分_訪問通所_新規分_枚数 Then
                Cell2.text1 = CStr(d.自県分_訪問通所_新規分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_訪問通所_新規分_件数 Then
                Cell2.text1 = CStr(d.自県分_訪問通所_新規分_件数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        ' The row label under 新規分 gets its text only now, after the 新規分 counts are in place.
        Cell1.text1 = "修正分"

        ' Created now below 修正分 so the label column is complete before the 修正分 counts are built
        ' off Cell1.
        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell3 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_訪問通所_修正分_枚数 Then
                Cell3.text1 = CStr(d.自県分_訪問通所_修正分_枚数)
            End If

        Cell4 = Cell3.CellCopy(Cell3, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell4.left -= 20
            Cell4.text1 = "枚"
            Cell4.NoFrame = True
            Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell4.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell4.fontsize = 10

        Cell3 = Cell3.CellCopy(Cell3, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_訪問通所_修正分_件数 Then
                Cell3.text1 = CStr(d.自県分_訪問通所_修正分_件数)
            End If


        Cell4 = Cell3.CellCopy(Cell3, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell4.left -= 20
            Cell4.text1 = "件"
            Cell4.NoFrame = True
            Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell4.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell4.fontsize = 10


        ' Third row label of the own-prefecture visit section.
        Cell2.text1 = "取消分"

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_訪問通所_取消分_枚数 Then
                Cell3.text1 = CStr(d.自県分_訪問通所_取消分_枚数)
            End If

        Cell4 = Cell3.CellCopy(Cell3, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell4.left -= 20
            Cell4.text1 = "枚"
            Cell4.NoFrame = True
            Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell4.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell4.fontsize = 10

        Cell3 = Cell3.CellCopy(Cell3, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_訪問通所_取消分_件数 Then
                Cell3.text1 = CStr(d.自県分_訪問通所_取消分_件数)
            End If

        Cell4 = Cell3.CellCopy(Cell3, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell4.left -= 20
            Cell4.text1 = "件"
            Cell4.NoFrame = True
            Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell4.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell4.fontsize = 10

        ' The header saved at the start of the own-prefecture visit section becomes the short-stay
        ' header.
        oldOldOldCell.text1 = "短期入所サービス給付管理票"

        Cell1 = oldOldOldCell.CellCopy(oldOldOldCell, pDataList, en.印刷セル_コピー方向.右, 1)
            Cell1.width = 320
            Cell1.height = 150
            Cell1.text1 = "新規分"
            Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.センター

        ' The next row label is made first again, then labelled after the 新規分 counts.
        oldcell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            Cell1.width = 320
            If 0 <> d.自県分_短期入所_新規分_枚数 Then
                Cell1.text1 = CStr(d.自県分_短期入所_新規分_枚数)
            End If

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell2.left -= 20
            Cell2.text1 = "枚"
            Cell2.NoFrame = True
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell2.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell2.fontsize = 10

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_短期入所_新規分_件数 Then
                Cell1.text1 = CStr(d.自県分_短期入所_新規分_件数)
            End If

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell2.left -= 20
            Cell2.text1 = "件"
            Cell2.NoFrame = True
            Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell2.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell2.fontsize = 10


        ' Second row label of the own-prefecture short-stay section.
        oldcell.text1 = "修正分"

        Cell1 = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.下, 1)

        Cell2 = oldcell.CellCopy(oldcell, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_短期入所_修正分_枚数 Then
                Cell2.text1 = CStr(d.自県分_短期入所_修正分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_短期入所_修正分_件数 Then
                Cell2.text1 = CStr(d.自県分_短期入所_修正分_件数)
            End If


        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10


        ' Third and last row label of the sheet.
        Cell1.text1 = "取消分"

        Cell2 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            If 0 <> d.自県分_短期入所_取消分_枚数 Then
                Cell2.text1 = CStr(d.自県分_短期入所_取消分_枚数)
            End If

        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "枚"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)

            ' A zero count leaves the box empty, as for every count on this sheet.
            If 0 <> d.自県分_短期入所_取消分_件数 Then
                Cell2.text1 = CStr(d.自県分_短期入所_取消分_件数)
            End If

        ' The unit 件 is laid over the final count box in the same corner style as the others.
        Cell3 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Cell3.left -= 20
            Cell3.text1 = "件"
            Cell3.NoFrame = True
            Cell3.TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            Cell3.TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            Cell3.fontsize = 10

        '#End Region


    End Sub


    Partial Private Class pc印刷データクラス
        Implements IComparable
        '' でーたcntうようのくらす

        Public 公費情報識別グラフ As Integer
        Public 交換情報識別番号 As String
        Public 請求年月 As String
        Public 保険者番号 As String
        Public 被保険者番号 As String
        Public 要介護度 As String
        Public 氏名 As String
        Public 氏名カナ As String

        ''' <summary>
        ''' Created with the object, so this list exists from construction on and callers add rows
        ''' rather than assign a list.
        ''' </summary>
        Public 集計行リスト As New List(Of cRecord)

        ''' <summary>
        ''' Totals here are Long, while the 特定入所者サービス費 and 特定診療と特別療養費分 amounts below are Integer and
        ''' hold only values within the Int32 range.
        ''' </summary>
        Public 合計_単位数点数 As Long
        Public 費用合計 As Long
        Public 利用者負担額 As Long
        Public 保険請求額 As Long
        Public 保険利用者負担額 As Long
        Public 公費請求額 As Long
        Public 公費本人負担額 As Long


        Public 合計_給付単位 As Long
        Public 日数 As String
        Public 外泊 As String

        ''' <summary>
        ''' The benefit rate is stored as a whole number.
        ''' </summary>
        Public 保険給付率 As Integer
        Public 特定入所者サービス費_保険請求額 As Integer
        Public 特定入所者サービス費_利用者負担額 As Integer
        Public 特定入所者サービス費_公費請求額 As Integer
        Public 特定入所者サービス費_公費本人負担額 As Integer

        Public 特定診療と特別療養費分_保険請求額 As Integer
        Public 特定診療と特別療養費分_利用者負担額 As Integer
        Public 特定診療と特別療養費分_公費請求額 As Integer
        Public 特定診療と特別療養費分_公費本人負担額 As Integer

    End Class

End Class
