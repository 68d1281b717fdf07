' Lays out the printed cells for several sections of the visiting-nursing instruction form: a
' five-column medication table, the daily-living-independence and dementia rows with a circle on
' the chosen grade, a left-edge heading for each page, and two paginated body blocks. Every
' routine appends c印刷_Cell objects to the page list it is given and moves a shared top coordinate
' (RefTop/Reftop) down as rows are placed, so the next routine continues below. The body routines
' split their rows into pages, push each finished page list onto m印刷処理.PrintDataListOfList and the
' block's own list, and keep the shared line counter Int1ページ目書き込み行 in step. The left-edge heading
' routine must run only after all pages exist, because it measures cells that are already placed.
Option Strict Off
Option Explicit On
Imports FCLib
Imports BelriTix.cSankouBunsyo

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降




    ''' <summary>
    ''' Prints the medication table: StrList is read in groups of five entries (name, dose, usage,
    ''' period, remarks). The first group also gets a gray header row, and every group gets one
    ''' content row whose height fits its tallest entry. When it returns, RefTop and ioBottom hold
    ''' the bottom of the last row. StrList must hold at least one element, because StrList(0) is
    ''' read before the loop.
    ''' </summary>
    Private Sub Print指示書_現在の状況_薬剤の用量や用法など(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                                  StrList As List(Of c複数行), GyoKaisu As Integer,
                                  printWidth As Integer, ByRef ioBottom As Integer,
                                  iCell_Height As Integer,
                                  i見出し_薬剤名 As String, i見出し_用量 As String,
                                  i見出し_用法 As String, i見出し_期間 As String,
                                  i見出し_備考 As String)

        ' The name column starts here. Each later column is placed by copying the previous cell to
        ' the right.
        Const l見出しleft As Integer = 600

        Dim printString() As String
        Dim Top_Kousin As Integer = RefTop
        Dim Height_height As Integer
        Dim CellTop As Integer  '一連番号が「見出し」の開始位置を記録しておく
        Dim CellLeft As Integer

        ' This first cell is already in pdList and becomes the name header cell. After that the
        ' variable is moved on to each following cell by CellCopy.
        Dim pCell As New c印刷_Cell
        pdList.Add(pCell)
        Dim pCell2 As c印刷_Cell

        Dim Loopint1 As Integer
        Dim Loopint2 As Integer

        ' Set to True after the remarks header, so the header row is printed only with the first
        ' group of five.
        Dim flg_見出し印刷終了後 As Boolean = False
        ' When the first entry's first text line is "dummy", the name column prints a blank
        ' instead of that text. The other four columns still print their own text.
        Dim DoOnce As Boolean = False

        CellTop = 0
        CellLeft = 0
        Height_height = 0

        'StrListの最初のデータが、"dummy"だったら、データの中身がないと判断
        If StrList(0).本文(1) = "dummy" Then
            DoOnce = True
        End If

        ' Steps through whole groups of five. With 10 entries, Loopint1 is 0 and 5. With 7
        ' entries, only 0 runs and the last two are ignored. With fewer than 5, no row is printed.
        For Loopint1 = 0 To StrList.Count - 5 Step 5

            If flg_見出し印刷終了後 = False Then
                ReDim Preserve printString(1)

                '見出しの表示
                printString(1) = i見出し_薬剤名

                ' A heading that contains a carriage return sets the cell height to 10. Because
                ' iCell_Height is reused below, this height also applies to every content line
                ' after it.
                If InStr(printString(1), vbCr) > 0 Then
                    iCell_Height = 10
                End If

                '薬剤名見出し
                With pCell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .Text1 = ""
                    .NoFrame = False
                    .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                    .top = RefTop
                    .left = l見出しleft
                    .height = iCell_Height
                    .width = 340
                    .BackColor = mPrintBackColor_Gray
                End With

                ' Records the header row's top and the name column's left. Later headers are
                ' aligned to CellTop, and content rows are aligned to CellLeft.
                CellTop = pCell.top
                CellLeft = pCell.left

                '説明
                pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)

                ' The text goes in a frameless copy laid over the framed cell, nudged 5 down and 1
                ' right so it sits inside the border.
                With pCell2
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = printString(1)
                    .top = .top + 5
                    .left = .left + 1
                    .height = iCell_Height
                End With

                For Loopint2 = 2 To printString.Length - 1
                    pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                    pCell2.Text1 = printString(Loopint2)
                Next

                '次の欄へ
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下方向, 1)
                ' Content rows start directly below the header row.
                RefTop = pCell.top
            Else
                ' In later groups there is no header, so the name cell is copied downward from the
                ' previous row's remarks cell. Its left is then reset to CellLeft below.
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下方向, 1)
            End If
            ' Text arrays are read from index 1. Element 0 is never printed.
            printString = StrList(Loopint1).本文

            '念のため配列の要素数が少ない場合は、ダミーを追加
            If printString.Length <= 1 Then
                ' Pads a text array of one or zero elements to two, so reading index 1 does not
                ' fail. The padded element is empty, so nothing shows.
                ReDim Preserve printString(1)
            End If

            Loopint2 = 0

            ' The row takes the largest line count of its five entries, so every column in the row
            ' has the same height.
            Loopint2 = Math.Max(StrList(Loopint1).行数, StrList(Loopint1 + 1).行数)
            Loopint2 = Math.Max(Loopint2, StrList(Loopint1 + 2).行数)
            Loopint2 = Math.Max(Loopint2, StrList(Loopint1 + 3).行数)
            Loopint2 = Math.Max(Loopint2, StrList(Loopint1 + 4).行数)

            ' For example, line counts 1, 3, 2, 1, 1 with a cell height of 40 give a row height of
            ' 3 × 40 = 120.
            Height_height = Loopint2 * iCell_Height

            '薬剤名内容
            If DoOnce = False AndAlso StrList.Count = 5 AndAlso Loopint2 = 1 Then
            End If

            ' The framed cell spans the whole row height. The left is reset to CellLeft because
            ' the downward copy in later groups starts from the remarks column.
            With pCell
                .NoFrame = False
                .height = Height_height
                .width = 340
                .left = CellLeft
                .BackColor = System.Drawing.Color.White
                .top = RefTop
            End With

            pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
            With pCell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                ' Used when the data was flagged as "dummy", so that an empty table still prints
                ' one blank row.
                If DoOnce Then
                    .Text1 = " "
                Else
                    .Text1 = printString(1)
                End If


                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .height = iCell_Height
            End With

            ' Text lines after the first are stacked downward, one cell height each, inside the
            ' framed row cell.
            For Loopint2 = 2 To printString.Length - 1
                pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                pCell2.Text1 = printString(Loopint2)
            Next

            If flg_見出し印刷終了後 = False Then
                '用量見出し
                ReDim Preserve printString(1)

                '見出しの表示
                printString(1) = i見出し_用量

                ' The dose header sits to the right of the name column. Its top is pulled back up
                ' to CellTop so it stays on the header row rather than the content row.
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
                With pCell
                    .NoFrame = False
                    .top = CellTop
                    .width = 203
                    .height = iCell_Height
                    .BackColor = mPrintBackColor_Gray
                End With

                '用量説明
                pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
                With pCell2
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = printString(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                    .top = .top + 5
                    .left = .left + 2
                    .height = iCell_Height
                    .BackColor = System.Drawing.Color.Transparent
                End With
                For Loopint2 = 2 To printString.Length - 1
                    pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                    pCell2.Text1 = printString(Loopint2)
                Next

                '次の欄へ
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下方向, 1)
            Else
                ' Without headers, the next column's cell is simply the right-hand neighbour on
                ' the same row.
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
            End If

            printString = StrList(Loopint1 + 1).本文

            '念のため配列の要素数が少ない場合は、ダミーを追加
            If printString.Length <= 1 Then
                ReDim Preserve printString(1)
            End If

            '量内容
            With pCell
                .NoFrame = False
                ' Every content cell takes its top from RefTop, so all five columns line up on one
                ' row whatever the copy direction left behind.
                .top = RefTop
                .width = 203
                .height = Height_height
                .BackColor = System.Drawing.Color.White
            End With

            pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
            With pCell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = printString(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .height = iCell_Height
            End With

            For Loopint2 = 2 To printString.Length - 1
                pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                pCell2.Text1 = printString(Loopint2)
            Next

            If flg_見出し印刷終了後 = False Then
                '用法見出し
                ReDim Preserve printString(1)

                '見出しの表示
                printString(1) = i見出し_用法

                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
                With pCell
                    .NoFrame = False
                    .width = 203

                    .top = CellTop
                    .height = iCell_Height
                    .BackColor = mPrintBackColor_Gray
                End With

                '用法説明
                pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
                With pCell2
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = printString(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                    .top = .top + 5
                    .height = iCell_Height
                    .BackColor = System.Drawing.Color.Transparent
                End With
                For Loopint2 = 2 To printString.Length - 1
                    pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                    pCell2.Text1 = printString(Loopint2)
                Next

                '次の欄へ
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下方向, 1)
            Else
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
            End If

            printString = StrList(Loopint1 + 2).本文

            '念のため配列の要素数が少ない場合は、ダミーを追加
            If printString.Length <= 1 Then
                ReDim Preserve printString(1)
            End If

            '用法内容
            With pCell
                .NoFrame = False
                .height = Height_height
                .top = RefTop
                .width = 203
                .BackColor = System.Drawing.Color.White
            End With

            pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
            With pCell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = printString(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .height = iCell_Height
            End With

            For Loopint2 = 2 To printString.Length - 1
                pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                pCell2.Text1 = printString(Loopint2)
            Next

            If flg_見出し印刷終了後 = False Then
                '期間見出し
                ReDim Preserve printString(1)

                '見出しの表示
                printString(1) = i見出し_期間

                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
                With pCell
                    .NoFrame = False
                    .width = 238
                    .top = CellTop
                    .height = iCell_Height
                    .BackColor = mPrintBackColor_Gray
                End With

                '期間説明
                pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
                With pCell2
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = printString(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                    .top = .top + 5
                    .height = iCell_Height
                    .BackColor = System.Drawing.Color.Transparent
                End With
                For Loopint2 = 2 To printString.Length - 1
                    pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                    pCell2.Text1 = printString(Loopint2)
                Next

                '次の欄へ
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下方向, 1)
            Else
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
            End If

            '期間内容
            printString = StrList(Loopint1 + 3).本文

            '念のため配列の要素数が少ない場合は、ダミーを追加
            If printString.Length <= 1 Then
                ReDim Preserve printString(1)
            End If

            With pCell
                .NoFrame = False
                .height = Height_height
                .top = RefTop
                .width = 238
                .BackColor = System.Drawing.Color.White
            End With

            pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
            With pCell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = printString(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .height = iCell_Height
            End With

            For Loopint2 = 2 To printString.Length - 1
                pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                pCell2.Text1 = printString(Loopint2)
            Next

            If flg_見出し印刷終了後 = False Then
                '備考見出し
                ReDim Preserve printString(1)

                '見出しの表示
                printString(1) = i見出し_備考

                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
                With pCell
                    .NoFrame = False
                    ' The remarks column takes whatever width is left up to printWidth.
                    .width = printWidth - .left
                    .top = CellTop
                    .height = iCell_Height
                    .BackColor = mPrintBackColor_Gray
                End With

                '備考説明
                pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
                With pCell2
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = printString(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                    .top = .top + 5
                    .height = iCell_Height
                    .BackColor = System.Drawing.Color.Transparent
                End With

                For Loopint2 = 2 To printString.Length - 1
                    pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                    pCell2.Text1 = printString(Loopint2)
                Next

                '次の欄へ
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下方向, 1)

                ' Headers are done after the fifth column. From now on only content rows are
                ' added.
                flg_見出し印刷終了後 = True
            Else
                pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
            End If

            printString = StrList(Loopint1 + 4).本文

            '念のため配列の要素数が少ない場合は、ダミーを追加
            If printString.Length <= 1 Then
                ReDim Preserve printString(1)
            End If

            With pCell
                .NoFrame = False
                .height = Height_height
                .top = RefTop
                .width = printWidth - .left
                .BackColor = System.Drawing.Color.White
            End With
            ' Moves RefTop to the bottom of this row, so the next group of five starts underneath
            ' it.
            RefTop = pCell.top + pCell.height

            pCell2 = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同じ位置, 1)
            With pCell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = printString(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .height = iCell_Height
            End With

            For Loopint2 = 2 To printString.Length - 1
                pCell2 = pCell2.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.下方向, 1)
                pCell2.Text1 = printString(Loopint2)
            Next

        Next
        ' Reports the bottom of the last cell placed. If no group was printed, this is the bottom
        ' of the unfilled first cell.
        ioBottom = pCell.top + pCell.height

    End Sub

    ''' <summary>
    ''' 表題「日常生活自立度等」を印刷
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub m_Print指示書_現在の状況_日常生活自立度(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, printWidth As Integer, kd As cデータ_提供サービス計画書_基本情報_訪問看護, i印刷開始位置_Left As Integer, is医療または介護保険_寝たきり度と認知症の状況 As Boolean)

        ' Counts this section as two lines of the first page in the shared line counter.
        Int1ページ目書き込み行 += 2

        '印刷セルの高さ
        Dim Cell_Height As Integer = 70
        ' Vertical shift for the dementia row. It stays 0 when only the dementia row is printed,
        ' and becomes half the height when the bed-ridden row sits above it.
        Dim l日常生活自立度欄_Height As Integer = 0

        '見出しセルの横幅
        Dim Cell_MidasiWidth As Integer = 240

        Dim l日常生活自立度_寝たきり度_丸your_top_plus As Integer = 26
        Dim pCell As c印刷_Cell
        pCell = New c印刷_Cell
        pdList.Add(pCell)

        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 日常生活自立度"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = False

            .left = i印刷開始位置_Left
            .top = Reftop
            .height = Cell_Height
            ' The left label leaves room for a 240-wide heading column and a 30 margin. For
            ' example, with a start of 30 the width is 630 − 240 − 30 − 30 = 330.
            .width = 630 - Cell_MidasiWidth - i印刷開始位置_Left - 30 '150mm
            .BackColor = mPrintBackColor_Gray
        End With

        ' When True, the 70-high block is split into two rows: bed-ridden level on top and
        ' dementia status below. Otherwise only the dementia row is printed, at full height.
        If is医療または介護保険_寝たきり度と認知症の状況 Then

            ' 70 / 2 gives 35 for each of the two rows.
            Cell_Height = CInt(Cell_Height / 2)


            l日常生活自立度欄_Height += Cell_Height
            ' Both circles use the WithCircle setting 20 in the split layout, instead of 26.
            l日常生活自立度_寝たきり度_丸your_top_plus = 20

            Dim pCell_寝たきり度 As c印刷_Cell

            ' The bed-ridden heading is placed right of the left label and narrowed to the heading
            ' width.
            pCell_寝たきり度 = pCell.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
            With pCell_寝たきり度
                .height = Cell_Height
                .Text1 = " 寝たきり度"
                .width = Cell_MidasiWidth
                .BackColor = mPrintBackColor_Gray
            End With

            pCell_寝たきり度 = pCell_寝たきり度.CellCopy(pdList, en.印刷セル_コピー方向.右方向)
            With pCell_寝たきり度
                .width = printWidth - .left
                .BackColor = System.Drawing.Color.Transparent
            End With

            Dim pCell_寝たきり度以外 As c印刷_Cell

            ' The grade labels are printed in a frameless overlay, shifted 30 to the right, on top
            ' of the framed value cell.
            pCell_寝たきり度以外 = pCell_寝たきり度.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)

            With pCell_寝たきり度以外
                .NoFrame = True
                .left = .left + 30
                .Text1 = "　　 Ｊ１　　Ｊ２　　Ａ１　　Ａ２　　Ｂ１　　Ｂ２　　Ｃ１　　Ｃ２"
            End With



            Dim pCell_寝たきり度_丸 As c印刷_Cell

            ' A second overlay, 50 wide, carries only the circle, which is moved horizontally onto
            ' the chosen grade label.
            pCell_寝たきり度_丸 = pCell_寝たきり度以外.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)

            With pCell_寝たきり度_丸
                .TextAlignH = en.印刷セル_テキスト印刷位置.Center
                .NoFrame = True
                .WithCircle = l日常生活自立度_寝たきり度_丸your_top_plus
                .left = 725
                ' Converts the value to half-width and upper case before matching, so full-width
                ' "Ｂ１" becomes "B1" and the circle goes to 725 + 520 = 1245.
                Select Case UCase(StrConv(寝たきり度, vbNarrow))
                    Case "J1"
                        pCell_寝たきり度_丸.left += 0
                    Case "J2"
                        pCell_寝たきり度_丸.left += 130
                    Case "A1"
                        pCell_寝たきり度_丸.left += 260

                    Case "A2"
                        pCell_寝たきり度_丸.left += 390

                    Case "B1"
                        pCell_寝たきり度_丸.left += 520

                    Case "B2"
                        pCell_寝たきり度_丸.left += 650

                    Case "C1"
                        pCell_寝たきり度_丸.left += 785

                    Case "C2"
                        pCell_寝たきり度_丸.left += 915

                    Case Else
                        ' An empty or unrecognised grade turns the circle off, so no grade is
                        ' marked.
                        pCell_寝たきり度_丸.WithCircle = 0

                End Select
                .width = 50
            End With

        End If

        ' The dementia heading is copied right from the left label. In the split layout it is
        ' pushed down by one half-height row.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
        With pCell
            .top += l日常生活自立度欄_Height
            .height = Cell_Height
            .Text1 = " 認知症の状況"
            .width = Cell_MidasiWidth
            .BackColor = mPrintBackColor_Gray
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右方向, 1)
        With pCell
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.Transparent
        End With

        Dim pCell_認知症_丸以外 As c印刷_Cell

        pCell_認知症_丸以外 = pCell.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)

        With pCell_認知症_丸以外
            .NoFrame = True
            .Text1 = "　　 Ⅰ 　　Ⅱa　　　Ⅱb　　　Ⅲa　　　Ⅲb　　　Ⅳ　　　Ｍ　　"
            .left += 30
        End With

        ' The dementia circle works like the bed-ridden one, but uses absolute left positions for
        ' each grade label.
        Dim pCell_丸 As c印刷_Cell = pCell_認知症_丸以外.CellCopy(pCell_認知症_丸以外, pdList, en.印刷セル_コピー方向.同じ位置, 1)
        With pCell_丸
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .WithCircle = l日常生活自立度_寝たきり度_丸your_top_plus
            ' The split layout reads 認知障害の状況, and otherwise 精神_認知症の状況.
            Select Case If(is医療または介護保険_寝たきり度と認知症の状況, 認知障害の状況, 精神_認知症の状況)
                Case "Ⅰ"
                    .left = 706

                Case "Ⅱa"
                    .left = 832

                Case "Ⅱb"
                    .left = 982

                Case "Ⅲa"
                    .left = 1126

                Case "Ⅲb"
                    .left = 1272

                Case "Ⅳ"
                    .left = 1410

                ' These values are not normalised, so only an exact match places the circle. For
                ' example, only a half-width "M" is found here.
                Case "M"
                    .left = 1542

                Case Else
                    .WithCircle = 0

            End Select

            .width = 50
        End With

        ' The section ends at the bottom of the dementia row, which is also the bottom of the
        ' whole block in both layouts.
        Reftop = pCell_認知症_丸以外.top + pCell_認知症_丸以外.height

    End Sub

    ''' <summary>
    ''' 左端の見出し表示（色の変化）
    ''' </summary>
    ''' <param name="pdListOfList"></param>
    ''' <remarks></remarks>
    Private Sub m_Print指示書_現在の状況_左端の見出し_位置決め後印刷(pdListOfList As List(Of List(Of c印刷_Cell)), printDataList As List(Of c印刷_Cell))

        '上から下から判断すると、「日常生活自立度」や「認知症の状況（施設入所時）」というパーツで判定しているため
        '正しく判定されない場合があります。そのパーツがどこにあるか、あらかじめ判定してから見出しの設定が行われ
        'ないと、正しく色のアルタナティブができません。

        'まず、全ページの印刷データをリストにいれます。
        Dim pListList As New List(Of List(Of c印刷_Cell))
        ' Colours the left-edge heading of each page. All finished pages and the current one are
        ' gathered, then each page's heading cells are measured. The new outer list holds the same
        ' page lists, so cells added by the call below go into the real pages.
        Dim iList As List(Of c印刷_Cell)

        For Each iList In pdListOfList
            pListList.Add(iList)
        Next

        '最後のページをくわえて
        pListList.Add(printDataList)

        Dim iList02 As List(Of c印刷_Cell)
        Dim ipCell As c印刷_Cell
        Dim top_temp As Integer
        Dim bottom_temp As Integer
        For Each iList02 In pListList

            ' The 10000 and 0 starting values are replaced by the smallest top and largest bottom
            ' found on this page.
            top_temp = 10000
            bottom_temp = 0

            For Each ipCell In iList02
                ' Heading cells are recognised only by their left position being exactly
                ' m印刷_現在の状況ブロック_見出し横幅.
                If ipCell.left = m印刷_現在の状況ブロック_見出し横幅 Then
                    If top_temp > ipCell.top Then top_temp = ipCell.top
                    If bottom_temp < ipCell.top + ipCell.height Then bottom_temp = ipCell.top + ipCell.height
                End If
            Next

            'いずれかの場所が見つかったら・・・
            If 0 < bottom_temp Then
                ' Passes the heading span's height, its top and its left. Pages with no matching
                ' cell keep bottom_temp at 0 and are skipped.
                m_PrintShizisyo現在の状況欄(iList02, bottom_temp - top_temp, top_temp, m印刷_現在の状況ブロック_見出し横幅)
            End If

        Next

    End Sub


    ''' <summary>
    ''' データ部分２
    ''' </summary>
    ''' <param name="iGyoList"></param>
    ''' <param name="printDataList"></param>
    ''' <param name="ThisBlockPdList"></param>
    ''' <param name="RefTop"></param>
    ''' <param name="Page数"></param>
    ''' <param name="isEnd"></param>
    ''' <remarks></remarks>
    Private Sub m_PrintShizisyoBody2(iGyoList As List(Of List(Of c複数行)),
                             printWidth As Integer,
                             ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                             ByRef RefTop As Integer, ByRef Page数 As Integer,
                             Optional isEnd As Boolean = False)
        '        処置タイトル
        '        目標
        '        内容
        '   頻度 回数 期間　　　　　　　　　　　　備考

        ''複数ページを考慮した精神訪問看護指示書から書く２つ目のデータブロック
        Dim List2 As List(Of List(Of c複数行))
        ' Prints body block 2 across pages. The rows are split into pages, where the first page
        ' holds Int書き込み可能行数(Page数) lines and later pages hold Int2ページ目以降行数 lines. Each row is then
        ' printed in order, and the caller's page list, RefTop and Page数 are updated by reference.
        Dim List3 As List(Of c複数行)

        Dim x2tioのり As New List(Of List(Of List(Of c複数行)))

        Dim PageCount As Integer
        Dim Loopint2 As Integer


        ' Each element of the result is one page, holding the row groups that fit on that page.
        x2tioのり = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, Int書き込み可能行数(Page数), Int2ページ目以降行数, isEnd)

        PageCount = 0
        For Each List2 In x2tioのり
            PageCount += 1
            ' Each page after the first closes the current list onto both page collections, starts
            ' a new list, and resets RefTop to 200 and the line counter to 0. The last page's list
            ' is left in printDataList for the caller.
            If PageCount <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If


            Loopint2 = 0

            For Each List3 In List2
                Loopint2 += 1
                ' Only the first entry's line count of each group is added to the line counter.
                Int1ページ目書き込み行 += List3(0).行数

                ' Passes the 1-based page number and the 1-based position of the group within that
                ' page.
                Call PrintShizisyoBody2(PageCount, printDataList, RefTop, List3, Loopint2, printWidth)

            Next
        Next
    End Sub

    ''' <summary>
    ''' データ部分３
    ''' </summary>
    ''' <param name="iGyoList"></param>
    ''' <param name="printDataList"></param>
    ''' <param name="ThisBlockPdList"></param>
    ''' <param name="RefTop"></param>
    ''' <param name="Page数"></param>
    ''' <param name="i2gyomeleft"></param>
    ''' <param name="isEnd"></param>
    ''' <remarks></remarks>
    Private Sub m_PrintShizisyoBody3(iGyoList As List(Of List(Of c複数行)),
                             printWidth As Integer,
                             ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                             ByRef RefTop As Integer, ByRef Page数 As Integer,
                             Optional i2gyomeleft As Integer = 0,
                             Optional isEnd As Boolean = False,
                             Optional is留意事項_対象項目 As Boolean = False,
                             Optional is留意事項_あり As Boolean = False)
        '        処置タイトル
        '        目標
        '        内容
        '   頻度 回数 期間　　　　　　　　　　　　備考

        ''複数ページを考慮した精神訪問看護指療から書く２つ目のデータブロック
        Dim List2 As List(Of List(Of c複数行))
        ' Prints body block 3 across pages, in the same way as block 2, but first checks the page
        ' break and skips empty groups. It also sends the precautions and instructions item to its
        ' own printer when is留意事項_対象項目 is set.
        Dim List3 As List(Of c複数行)
        Dim iStart1ページ目書き込み行 As Integer = Int1ページ目書き込み行


        Dim iGyoChangetempList As New List(Of List(Of List(Of c複数行)))
        '左上から 下左へ流し込み式
        Dim iTuginoEntotuHaNADO_文頭 As Integer = 2
        ' Called with 2 before the capacity is read, so any page change made here is already
        ' reflected in the Page数 used for splitting.
        Dim iTuginoEntotu_ChangePageChange As Boolean = f_ChangePage_行数指定で改ページ(iTuginoEntotuHaNADO_文頭, Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, Page数)


        Dim iKakaretaGyoSuu As Integer
        ' The first page's capacity depends on the page number, which may have just changed.
        iKakaretaGyoSuu = Int書き込み可能行数(Page数)

        ' Uses the vertical split routine, which fills the page from top left downwards.
        iGyoChangetempList = m印刷処理.ChangePageList_Vertical_訪問看護計画書専用(iGyoList, iKakaretaGyoSuu, Int2ページ目以降行数, isEnd)

        Dim PageCount As Integer
        Dim Loopint2 As Integer
        Dim isOutputPrint As Boolean

        PageCount = 0
        For Each List2 In iGyoChangetempList
            PageCount += 1
            ' Same page-change steps as in block 2: close the list, reset RefTop to 200 and the
            ' counter to 0, and count the page.
            If PageCount <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If


            Loopint2 = 0
            For Each List3 In List2
                Loopint2 += 1

                '出力対象かどうかの判断
                isOutputPrint = False
                ' A group is printed only if its heading or its text has more than one element,
                ' because element 0 is never printed.
                If Not List3(0).見出し Is Nothing Then
                    If 1 < List3(0).見出し.Length Then
                        ''精神訪問看護にする
                        If 2 <= PageCount Then

                            'もし、名前が「精神訪問看護に関する留意事項及び指示事項」で始まったら、
                            'それをカットする。
                            If 0 < InStr(List3(0).見出し(1), "精神訪問看護に関する留意事項及び指示事項") Then
                                ' On page 2 and later, a heading that names the precautions
                                ' section is replaced by its next line and cut to two elements.
                                ' For example, {"", "精神訪問看護に関する留意事項及び指示事項", "x"} becomes {"",
                                ' "x"}. A heading with only that one line is kept as it is.
                                If 2 < List3(0).見出し.Length Then
                                    List3(0).見出し(1) = List3(0).見出し(2)
                                    ReDim Preserve List3(0).見出し(1)
                                End If
                            End If
                        End If

                        ' Adds the printable heading lines, which is the element count minus the
                        ' unused element 0.
                        Int1ページ目書き込み行 += List3(0).見出し.Length - 1
                        List3(0).見出し = List3(0).見出し
                        isOutputPrint = True
                    End If
                End If

                If Not List3(0).本文 Is Nothing Then
                    If 1 < List3(0).本文.Length Then
                        Int1ページ目書き込み行 += List3(0).本文.Length - 1
                        isOutputPrint = True
                    End If
                End If

                ' Both printers get the page number, the position within the page and the
                ' second-line left offset. Only the precautions printer also receives is留意事項_あり.
                If isOutputPrint Then
                    If is留意事項_対象項目 Then
                        Call Print指示書_留意事項及び指示事項(PageCount, printDataList, RefTop, List3, Loopint2, printWidth, is留意事項_あり, i2gyomeleft)
                    Else
                        Call PrintShizisyoBody3(PageCount, printDataList, RefTop, List3, Loopint2, printWidth, i2gyomeleft)
                    End If
                End If
            Next
        Next
    End Sub

End Class
