' Builds a bordered five-column table as c印刷_Cell entries appended to pdList, starting at x = 250,
' with column widths of 400, 200, 200, 300 and whatever remains up to printWidth. StrList is read
' in groups of five items, one item per column. The gray heading row comes only from the first
' group, and each group then becomes one body row. For each column a framed cell is placed first,
' and a frameless cell is laid over it to carry the text; extra lines of a multi-line item are
' stacked vertically from that overlay. RefTop is the starting y on entry and, on return, the
' bottom of the last row.
Option Strict Off
Option Explicit On
Imports FcBackup.ZipControl
Imports System.Collections.Generic
Imports System.Drawing

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    ''' <summary>
    ''' StrList must hold five items per row. With fewer than five items the loop never runs and
    ''' only the first cell, with no properties set here, is added. Element 0 of each 見出し and 本文
    ''' array is never printed; text starts at index 1.
    ''' </summary>
    Private Sub PrintShizisyoBody4(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer, ByVal ioBottom As Integer)
        Dim Lh As Integer = 35          '罫線一行目の高さ
        Dim Lw As Integer = 250
        Dim brivariaTop As Integer         '上段
        Dim brivariaLeft As Integer = 0    '上段
        Dim pdCell_1 As c印刷_Cell
        Dim pdCell_2 As c印刷_Cell
        Dim tmp() As String
        Dim i As Integer
        Dim needTop As Boolean = False
        Dim ii As Integer
        ' One shared height for all five body cells of a row keeps their frames aligned.
        Dim DataHighMax As Integer = 0      '各項目の中で最も高さのある項目を探す
        Dim tmpTop As Integer = 0
        Dim preRowEmpty As Boolean = False
        Dim RowNyu As Integer
        '見出し、本文の入れ子
        brivariaTop = RefTop
        ' Only this cell is created directly; every later cell is produced by CellCopy from the
        ' previous one, so position carries forward from cell to cell.
        pdCell_1 = New c印刷_Cell
        pdList.Add(pdCell_1)
        ' The "dummy" marker is checked only on the first item, but the flag then applies to every
        ' group. Every row gets a two-line height, and column one prints a blank.
        If StrList.Count > 0 AndAlso StrList(0).本文.Length > 1 AndAlso StrList(0).本文(1) = "dummy" Then preRowEmpty = True
        ' The upper bound Count - 5 with Step 5 drops any remainder. For example, Count 12 gives i
        ' = 0 and i = 5, so items 10 and 11 are never drawn.
        For i = 0 To StrList.Count - 5 Step 5
            If needTop = False Then
                tmp = StrList(i).見出し
                ' Padding to two elements keeps tmp(1) valid when an item has no text.
                If tmp.Length <= 1 Then ReDim Preserve tmp(1)
                ' A carriage return in the first heading switches Lh from 35 to 10. Lh is never
                ' reset, so this also shrinks the body rows of every group, because their height
                ' is a multiple of Lh.
                If InStr(tmp(1), vbCr) > 0 Then
                    Lh = 10
                End If
                With pdCell_1
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False : .Text1 = "" : .NoFrame = False
                    .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_中央寄せ
                    .top = RefTop : .left = Lw : .height = Lh
                    .width = 400 : .BackColor = mPrintBackColor_Gray
                End With
                ' tmpTop holds the heading row's y. Headings for columns 2 to 5 are placed after
                ' the previous column's body cell and are moved back up to it. brivariaLeft holds
                ' column one's x, used at the start of each body row.
                tmpTop = pdCell_1.top
                brivariaLeft = pdCell_1.left
                pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
                With pdCell_2
                    .Fontsize = 9 : .FontBold = False : .NoFrame = True
                    ' The overlay is nudged 5 down and 1 right so the text sits inside the frame.
                    .Text1 = tmp(1) : .top = .top + 5 : .left = .left + 1 : .height = Lh
                End With
                For ii = 2 To tmp.Length - 1
                    pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                    pdCell_2.Text1 = tmp(ii)
                Next
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.縦, 1)
                ' The body row's top is taken from the cell copied 縦 under the heading, so RefTop
                ' now points below the heading row.
                RefTop = pdCell_1.top
            Else
                ' Later groups draw no heading. This copy comes from the previous row's fifth
                ' cell, and its left and top are reset just below.
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.縦, 1)
            End If
            tmp = StrList(i).本文 : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
            RowNyu = 0
            ' RowNyu is the largest 行数 among the five items. For example, 1, 3, 2, 1, 1 gives 3,
            ' and with Lh 35 DataHighMax becomes 105.
            RowNyu = Math.Max(StrList(i).行数, StrList(i + 1).行数)
            RowNyu = Math.Max(RowNyu, StrList(i + 2).行数)
            RowNyu = Math.Max(RowNyu, StrList(i + 3).行数)
            RowNyu = Math.Max(RowNyu, StrList(i + 4).行数)
            DataHighMax = RowNyu * Lh
            ' AndAlso binds tighter than OrElse, so this means preRowEmpty, or a single group of
            ' one line. For example, a one-row, one-line table with Lh 35 gets 70 rather than 35.
            If preRowEmpty OrElse StrList.Count = 5 AndAlso RowNyu = 1 Then DataHighMax = Lh * 2
            With pdCell_1
                .NoFrame = False : .height = DataHighMax : .width = 400 : .left = brivariaLeft : .BackColor = Color.White
                .top = RefTop
            End With
            pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
            With pdCell_2
                .Fontsize = 9 : .FontBold = False : .NoFrame = True
                If preRowEmpty Then
                    .Text1 = " "
                Else
                    .Text1 = tmp(1)
                End If
                ' The overlay is one line tall, so each further line copied 縦 below it advances by
                ' exactly one line.
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_左上寄せ : .height = Lh
            End With
            For ii = 2 To tmp.Length - 1
                pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                pdCell_2.Text1 = tmp(ii)
            Next
            ' Headings and bodies are drawn alternately, column by column. Each heading is copied
            ' 横 from the previous body cell, which gives its x, and then its top is pulled back to
            ' tmpTop.
            If needTop = False Then
                tmp = StrList(i + 1).見出し : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
                With pdCell_1
                    .NoFrame = False : .top = tmpTop : .width = 200 : .height = Lh : .BackColor = mPrintBackColor_Gray
                End With
                pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
                With pdCell_2
                    .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_中央寄せ : .top = .top + 5 : .left = .left + 2 : .height = Lh : .BackColor = Color.Transparent
                End With
                For ii = 2 To tmp.Length - 1
                    pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                    pdCell_2.Text1 = tmp(ii)
                Next
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.縦, 1)
            Else
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
            End If
            tmp = StrList(i + 1).本文 : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
            With pdCell_1
                ' Only top, width and height are set here; the x comes from the 横 copy, so the
                ' column order fixes each column's position.
                .NoFrame = False : .top = RefTop : .width = 200 : .height = DataHighMax : .BackColor = Color.White
            End With
            pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
            With pdCell_2
                .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_左上寄せ : .height = Lh
            End With
            For ii = 2 To tmp.Length - 1
                pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                pdCell_2.Text1 = tmp(ii)
            Next
            If needTop = False Then
                tmp = StrList(i + 2).見出し : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
                With pdCell_1
                    .NoFrame = False : .width = 200 : .top = tmpTop : .height = Lh : .BackColor = mPrintBackColor_Gray
                End With
                pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
                With pdCell_2
                    .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_中央寄せ : .top = .top + 5 : .height = Lh : .BackColor = Color.Transparent
                End With
                For ii = 2 To tmp.Length - 1
                    pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                    pdCell_2.Text1 = tmp(ii)
                Next
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.縦, 1)
            Else
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
            End If
            tmp = StrList(i + 2).本文 : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
            With pdCell_1
                ' Resetting top to RefTop undoes the vertical offset of the heading path, keeping
                ' all body cells of the row on one line.
                .NoFrame = False : .height = DataHighMax : .top = RefTop : .width = 200 : .BackColor = Color.White
            End With
            pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
            With pdCell_2
                .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_左上寄せ : .height = Lh
            End With
            For ii = 2 To tmp.Length - 1
                pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                pdCell_2.Text1 = tmp(ii)
            Next
            If needTop = False Then
                tmp = StrList(i + 3).見出し : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
                With pdCell_1
                    .NoFrame = False : .width = 300 : .top = tmpTop : .height = Lh : .BackColor = mPrintBackColor_Gray
                End With
                pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
                With pdCell_2
                    .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_中央寄せ : .top = .top + 5 : .height = Lh : .BackColor = Color.Transparent
                End With
                For ii = 2 To tmp.Length - 1
                    pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                    pdCell_2.Text1 = tmp(ii)
                Next
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.縦, 1)
            Else
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
            End If
            tmp = StrList(i + 3).本文 : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
            With pdCell_1
                ' The same alignment rule holds for the 300-wide fourth column; its right edge
                ' sets where the fifth column starts.
                .NoFrame = False : .height = DataHighMax : .top = RefTop : .width = 300 : .BackColor = Color.White
            End With
            pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
            With pdCell_2
                .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_左上寄せ : .height = Lh
            End With
            For ii = 2 To tmp.Length - 1
                pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                pdCell_2.Text1 = tmp(ii)
            Next
            If needTop = False Then
                tmp = StrList(i + 4).見出し : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
                With pdCell_1
                    ' The fifth column fills the rest of the line. Its width is printWidth minus
                    ' wherever the first four columns end, so changing an earlier width changes
                    ' this one.
                    .NoFrame = False : .width = printWidth - .left : .top = tmpTop : .height = Lh : .BackColor = mPrintBackColor_Gray
                End With
                pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
                With pdCell_2
                    .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_中央寄せ : .top = .top + 5 : .height = Lh : .BackColor = Color.Transparent
                End With
                For ii = 2 To tmp.Length - 1
                    pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                    pdCell_2.Text1 = tmp(ii)
                Next
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.縦, 1)
                ' needTop is set only after all five headings are drawn. This way the first group
                ' draws the full heading row and later groups skip it.
                needTop = True
            Else
                pdCell_1 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.横, 1)
            End If
            tmp = StrList(i + 4).本文 : If tmp.Length <= 1 Then ReDim Preserve tmp(1)
            With pdCell_1
                ' Matching the fifth heading, the body cell stretches to printWidth and shares the
                ' row's DataHighMax.
                .NoFrame = False : .height = DataHighMax : .top = RefTop : .width = printWidth - .left
                .BackColor = Color.White
            End With
            ' RefTop advances from the fifth column's cell before its text overlay is added. This
            ' value is the next row's top and, after the last row, what the caller receives.
            RefTop = pdCell_1.top + pdCell_1.height
            pdCell_2 = pdCell_1.CellCopy(pdCell_1, pdList, en.印刷セル_コピー方向.重ね, 1)
            With pdCell_2
                .Fontsize = 9 : .FontBold = False : .NoFrame = True : .Text1 = tmp(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷位置_左上寄せ : .height = Lh
            End With
            ' Extra lines of the last column are stacked below the overlay and do not affect
            ' RefTop.
            For ii = 2 To tmp.Length - 1
                pdCell_2 = pdCell_2.CellCopy(pdCell_2, pdList, en.印刷セル_コピー方向.縦, 1)
                pdCell_2.Text1 = tmp(ii)
            Next

        Next
    End Sub
End Class
