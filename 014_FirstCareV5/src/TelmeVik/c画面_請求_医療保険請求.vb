' Lays out the body of form four of a medical insurance claim printout as a chain of c印刷_Cell
' objects in pdList, filled from one cデータ_医療_保険請求 record. Only the first cell is added with
' pdList.Add. Each later cell comes from CellCopy on the current cell, which is handed pdList and
' a direction: right, down or same position. The With block that follows then overrides that
' cell's text, size, frame and font. Because every copy starts from the previous cell's settings
' and position, the order of the blocks is the layout, and moving a block shifts everything after
' it unless that block sets top or left itself. The left column (心身の状態, 主たる傷病名, 指示期間) starts at
' left 20, and the right half (visit dates, 実日数, end and death status, doctor) restarts at top
' 425, left 970.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.s文字関係
Imports FCLib.fc.d日付関係
Imports System.Data.SqlClient
Imports FirstCareV5.印刷

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本



    ''' <summary>
    ''' Appends this section's cells to the pdList the caller passes in. The printed values come
    ''' from iData, except that クライアントForm.chk実日数 decides whether a public-expense day count equal
    ''' to the insurance count is shown.
    ''' </summary>
    Public Sub Print様式第四_Body１(ByVal iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))

        ' 処理関係, 処理タイトル and 処理区分 are scratch arrays reused by several sections with different
        ' contents, so each is reassigned right before the loop that reads it.
        Dim 処理関係() As String
        Dim 処理タイトル() As String
        Dim 処理区分() As String
        Dim 特別指示() As Boolean
        Dim 実日数() As Integer
        Dim s死亡場所 As String
        Dim o印刷_Cell As c印刷_Cell
        ' i行目数 first serves as the line-count divisor for 心身の状態, then as the index of the disease,
        ' 実日数 and death-place loops; i行目数２ only indexes the three status flags.
        Dim i行目数 As Integer
        Dim i行目数２ As Integer
        Dim i病名長 As Integer
        Dim i文字数 As Integer
        Dim i処理行 As Integer
        Dim i処理列 As Integer
        '========================================================================================
        '四
        '様式第　四
        o印刷_Cell = New c印刷_Cell
        ' This is the anchor of the whole chain: every later cell is produced by CellCopy from the
        ' current cell, so nothing else here is added with pdList.Add.
        pdList.Add(o印刷_Cell)
        ' i病名長 caps each disease-name line, and i文字数 is the wrap width handed to MakeSentence for
        ' the 心身の状態 text.
        i病名長 = 33
        i文字数 = 38
        With o印刷_Cell
            .FrameBold = 2
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            ' Putting vbCrLf between single characters stacks the heading vertically in the
            ' 60-wide label column, as the other left-side headings do.
            .Text1 = "心" & vbCrLf & "身" & vbCrLf & "の" & vbCrLf & "状" & vbCrLf & "態"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            ' top 425 and left 20 fix the start of the left column, so 425 + 120 gives the 545
            ' where 主たる傷病名 begins.
            .top = 425
            .width = 60
            .left = 20
            .height = 120
            .BackColor = Color.White
            .NoFrame = False
        End With
        ' The copy to the right becomes the 890-wide framed box beside the heading. The
        ' same-position copy after it carries the frameless text lines inside that box, a
        ' frame-then-overlay pattern repeated for most framed areas in this method.
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.上
            .width = 890
            .BackColor = Color.White
            .NoFrame = False
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)

        '文字列セット
        処理関係 = m印刷処理.MakeSentence(DecodeChar(iData.心身の状態, True), i文字数, vbCrLf, False)
        '行数計算
        i行目数 = 5
        ' MakeSentence's result is read from index 1, so element 0 is never printed. At most five
        ' wrapped lines are printed and any further lines are dropped; if the result has no
        ' element past 0, no line cell is made.
        For i処理行 = 1 To UBound(処理関係)
            If i処理行 > 5 Then Exit For
            With o印刷_Cell
                .FontName = "ＭＳ ゴシック"
                .FontSet(6, "ＭＳ ゴシック", False, False)
                .Text1 = "　" & 処理関係(i処理行)
                .TextAlignH = en.印刷セル_テキスト印刷位置.上
                .width = 890
                ' Each line gets an equal share of the 120-high box: ToInt(120 / 5) gives 24, and
                ' five lines of 24 fill it exactly.
                .height = ToInt(120 / i行目数, False)
                .BackColor = Color.White
                .NoFrame = True
            End With

            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        Next

        '========================================================================================
        '主たる傷病名
        処理タイトル = New String() {iData.主たる傷病名１, iData.主たる傷病名２, iData.主たる傷病名３,
                                     iData.主たる傷病名_別途}
        ' After the loop, the current cell is the copy below the last text line. It is reused as
        ' the next heading, with top and left reset so its place does not depend on how many lines
        ' were printed.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .Text1 = "主" & vbCrLf & "た" & vbCrLf & "る" & vbCrLf & "傷" & vbCrLf & "病" & vbCrLf & "名"
            .NoTextalignV = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .top = 545
            .width = 60
            .left = 20
            .height = 170
            .BackColor = Color.White
            .NoFrame = False
        End With
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)

        ' 処理タイトル has four entries, so indices 0 to 2 are the numbered names and index 3, the
        ' UBound, is the 別途 entry printed without a number.
        For i行目数 = 0 To UBound(処理タイトル)
            With o印刷_Cell
                .FontName = "ＭＳ ゴシック"
                If i行目数 < UBound(処理タイトル) Then
                    ' The number prefix takes room, so numbered names are cut to i病名長 - 1 = 32
                    ' characters after Trim, while the unnumbered last entry keeps 33. For
                    ' example, a 40-character name prints as "1." followed by its first 32
                    ' characters.
                    .Text1 = "　" & CStr(i行目数 + 1) & "." & Mid(Trim(処理タイトル(i行目数)), 1, i病名長 - 1)
                Else
                    .Text1 = "　" & Mid(Trim(処理タイトル(i行目数)), 1, i病名長)
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .width = 890
                ' Four rows of 28 take 112 of the 170-high block, leaving 58 for the two 29-high
                ' check rows below them.
                .height = 28
                .BackColor = Color.White
                .NoFrame = True
            End With

            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        Next i行目数
        '========================================================================================
        '８枠
        With o印刷_Cell
            ' This cell, copied below the fourth name row, becomes the first framed check row.
            ' FrameBold 1 gives thinner row lines than the bold outline drawn over the block
            ' later.
            .FrameBold = 1
            .width = 890
            .height = 29
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        ' The 470-wide label fills the left of the row, so the 有 and 無 options start at a fixed
        ' point to its right.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "基準告示第２の１に規定する疾病等の有無"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 470
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            ' 1 有 is circled only when the value converts to 1, and 2 無 only when it converts to
            ' 0; any other value leaves both unmarked.
            If ToInt(iData.基準告示第２の１に規定する疾病等の有無, False) = 1 Then
                ' WithCircle set to CircleSize draws the mark and 0 leaves it off. The label is
                ' copied to the same position right after, so the circle sits over the label's
                ' leading number.
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = CircleSize
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "1 有"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 80
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            If ToInt(iData.基準告示第２の１に規定する疾病等の有無, False) = 0 Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = CircleSize
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "2 無"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 80
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' The copy down from the 2 無 label starts the second check row. left goes back to 80
        ' because the chain has moved right across the first row.
        With o印刷_Cell
            .FrameBold = 1
            .width = 890
            .left = 80
            .height = 29
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        処理タイトル = New String() {"1 人工呼吸器使用の状態", "2 気管カニューレ使用の状態", "3 真皮を超える褥瘡の状態"}
        ' 特別指示 is sized to three so its indices line up with the three titles in 処理タイトル; the loop
        ' below reads both by the same index, so the two lists must change together.
        ReDim 特別指示(2)
        特別指示(0) = iData.人工呼吸器使用の状態
        特別指示(1) = iData.気管カニューレ使用の状態
        特別指示(2) = iData.真皮を超える褥瘡の状態
        ' Each pass lays a circle cell and its 280-wide label at the same spot, then steps right,
        ' so the three options sit side by side on one row.
        For i行目数２ = 0 To UBound(特別指示)
            With o印刷_Cell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                If 特別指示(i行目数２) = True Then
                    .WithCircle = CircleSize
                Else
                    .WithCircle = 0
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
                .width = CircleSize
                .BackColor = Color.White
                .NoFrame = True
            End With
            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
            With o印刷_Cell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
                .Text1 = 処理タイトル(i行目数２)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .width = 280
                .BackColor = Color.White
                .NoFrame = True
            End With

            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        Next i行目数２
        ' The whole 545-to-715 area beside the 主たる傷病名 heading is now redrawn as one bold frame.
        ' top, left and height are set back explicitly because the current cell is wherever the
        ' last option label ended.
        With o印刷_Cell
            .FrameBold = 2
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .top = 545
            .width = 890
            .left = 80
            .height = 170
            .BackColor = Color.White
            .NoFrame = False
        End With
        '========================================================================================
        '指示期間
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .Text1 = "指示" & vbCrLf & "期間"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .top = 715
            .width = 60
            .left = 20
            ' A height of 66 spans the two 33-high rows to its right: the regular period row and
            ' the 特別指示期間 row.
            .height = 66
            .BackColor = Color.White
            .NoFrame = False
        End With
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        ' Bold 890-by-33 frame for the first period row. Its label, dates and separators are
        ' frameless overlays laid left to right inside it.
        With o印刷_Cell
            .FrameBold = 2
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 890
            .height = 33
            .BackColor = Color.White
            .NoFrame = False
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "指示期間"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The label is 90 wide, so the first start date begins at 80 + 90 = 170, followed by
            ' 165-wide dates and 30-wide separators.
            .width = 90
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            ' DateTime.MinValue means the date is not set and prints as blank. The same test
            ' guards each date and time printed in this method.
            If iData.指示期間_開始 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.指示期間_開始, False)
            End If
            ' Start dates align right and end dates align left, so both sit against the "～"
            ' between them.
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .width = 165
            .height = 33
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "～"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.指示期間_終了 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.指示期間_終了, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 165
            .height = 33
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "／"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.指示期間２_開始 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.指示期間２_開始, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .width = 165
            .height = 33
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "～"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.指示期間２_終了 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.指示期間２_終了, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 165
            .height = 33
            .BackColor = Color.White
            .NoFrame = True
        End With


        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        With o印刷_Cell
            .FrameBold = 2
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 890
            .left = 80
            .height = 33
            .BackColor = Color.White
            .NoFrame = False
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "(特別指示期間)"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 145
            .height = 33
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.特別指示１_開始 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.特別指示１_開始, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .width = 165
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "～"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.特別指示１_終了 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.特別指示１_終了, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 165
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "／"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.特別指示２_開始 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.特別指示２_開始, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .width = 165
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "～"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .width = 30
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.特別指示２_終了 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.特別指示２_終了, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 165
            .BackColor = Color.White
            .NoFrame = True
        End With
        '========================================================================================
        '訪問開始年月日 訪問終了年月日時刻
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' i処理列 is the character limit Mid applies to the doctor's institution name and the
        ' doctor's name near the end of the method.
        i処理列 = 29
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "訪問開始"
            .Text2 = "年 月 日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            ' The right half restarts at top 425, left 970, level with the 心身の状態 box, so its
            ' position does not depend on where the left column ended.
            .top = 425
            .width = 100
            .left = 970
            .height = 50
            .BackColor = Color.White
            .NoFrame = False
        End With
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.訪問開始年月日 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.訪問開始年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 510
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' The copy down from the 50-high start row places this label at 475. Its height of 120
        ' covers both the end date and the end time.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = " 訪問終了"
            .Text2 = "年月日時刻"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 100
            .left = 970
            .height = 120
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        ' Frame for the end date and time; the values themselves are frameless overlays, so only
        ' this one border is drawn.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 510
            .BackColor = Color.White
            .NoFrame = False
        End With
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            If iData.訪問終了年月日 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = 和暦YMD(iData.訪問終了年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 290
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.訪問終了時刻 = DateTime.MinValue Then
                .Text1 = ""
            Else
                .Text1 = H時M分(iData.訪問終了時刻, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            ' top 480 puts the time a little below the row's top, and a height of 110 keeps it
            ' inside the 120-high frame that ends at 595.
            .top = 480
            .width = 220
            .height = 110
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        処理区分 = New String() {"保" & vbCrLf & "険",
                                 "公" & vbCrLf & "費" & vbCrLf & "①",
                                 "公" & vbCrLf & "費" & vbCrLf & "②"}

        ' One slot per payer, in the order of 処理区分: insurance, public expense ① and public expense
        ' ②.
        ReDim 実日数(2)
        実日数(0) = iData.実日数_保険
        ' A public-expense count equal to the insurance count is printed only when chk実日数 is
        ' checked; otherwise it is set to 0, which prints blank. For example, insurance 10 and 公費１
        ' 10 with the box unchecked prints nothing for ①, while 公費１ 8 prints 8 either way.
        If iData.実日数_保険 = iData.実日数_公費１ Then
            If クライアントForm.chk実日数.Checked Then
                実日数(1) = iData.実日数_公費１
            Else
                実日数(1) = 0
            End If
        Else
            実日数(1) = iData.実日数_公費１
        End If

        ' The same rule applies to 公費２, compared against the insurance count.
        If iData.実日数_保険 = iData.実日数_公費２ Then
            If クライアントForm.chk実日数.Checked Then
                実日数(2) = iData.実日数_公費２
            Else
                実日数(2) = 0
            End If
        Else
            実日数(2) = iData.実日数_公費２
        End If

        'タイトル
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .Text1 = "実" & vbCrLf & "日" & vbCrLf & "数"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            ' The 実日数 heading restarts at top 425 with the full 170 height. It sits at 970 + 100 +
            ' 510 = 1580, beside the visit-date block.
            .top = 425
            .width = 30
            .height = 170
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)

        ' Each row is a 30-wide label, a 120-wide value cell and a "日 " overlay in that same cell;
        ' the copy down at the end of each pass starts the next row.
        For i行目数 = 0 To UBound(実日数)
            With o印刷_Cell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                .Text1 = 処理区分(i行目数)
                .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
                ' left is fixed at 1610 on every pass because the previous pass ended further
                ' right; the 30-wide heading at 1580 ends at 1610.
                .left = 1610
                .width = 30
                ' Heights 50, 60 and 60 add up to 170, matching the heading, so the copy below the
                ' last row lands at 425 + 170 = 595, the top of the 訪問終了の状況 row.
                If i行目数 = 0 Then
                    .height = 50
                Else
                    .height = 60
                End If
                .BackColor = Color.White
                .NoFrame = False
            End With
            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)

            With o印刷_Cell
                ' A count of 0, whether stored or forced by the rule above, prints as an empty
                ' cell.
                If 0 <> 実日数(i行目数) Then
                    .Text1 = CStr(実日数(i行目数))
                Else
                    .Text1 = ""
                End If
                .width = 120
            End With
            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
            ' Overlaying the unit in the same cell lets the number and "日 " share the 120 width,
            ' with the unit pinned to the right edge.
            With o印刷_Cell
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Text1 = "日 "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
            End With
            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        Next i行目数


        ' The current cell is the copy below the last 実日数 row. left is reset to 970 so it becomes
        ' the 60-high 訪問終了の状況 label.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "訪問終了"
            .Text2 = "の 状 況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 100
            .left = 970
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = ""
            .width = 690
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        ' The options sit in two 30-high lines inside the 60-high box: 1 to 3 on the first line, 4
        ' and 5 on the second. Each circle gets a fixed left so it lands on the leading number of
        ' the label copied to the same position just after it.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            ' Codes 1 to 5 of 訪問終了の状況 each mark exactly one option; a value outside that range
            ' marks none.
            If 1 = ToInt(iData.訪問終了の状況, False) Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .width = CircleSize
            .left = 1120
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With


        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .Text1 = "１軽快"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 200
            .left = 1115
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            If 2 = ToInt(iData.訪問終了の状況, False) Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .left = 1320
            .width = CircleSize
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "２施設"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 240
            .left = 1310
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            If 3 = ToInt(iData.訪問終了の状況, False) Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .width = CircleSize
            .left = 1530

        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "３医療機関"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 180
            .left = 1520
            .BackColor = Color.White
            .NoFrame = True
        End With


        '死亡の状況
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' The copy down moves to the second line of the status box, and left is reset to 1120 for
        ' the 4死亡 circle.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            If 4 = ToInt(iData.訪問終了の状況, False) Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .width = CircleSize
            .left = 1120
            .height = 30
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "４死亡"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 200
            .left = 1115
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            If 5 = ToInt(iData.訪問終了の状況, False) Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .left = 1320
            .width = CircleSize
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            ' The free text is padded with 13 full-width spaces and cut to 13 characters, so the
            ' text inside the parentheses is exactly 13 characters wide. A 4-character entry
            ' prints those 4 plus 9 spaces; a 20-character entry prints only its first 13.
            .Text1 = "５その他（" & Mid(iData.訪問終了の状況_その他 & RepeatString(13, "　"), 1, 13) & "）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 420
            .left = 1310
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' The copy down from the second status line reaches 595 + 60 = 655. This 60-high label
        ' spans the time row and the place row beside it.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "死亡の"
            .Text2 = "状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 65
            .left = 970
            .height = 60
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "時刻"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 65
            .left = 1035
            .height = 30
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 660
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            ' The death date, and the time below it, print only when set and when the three
            ' terminal-care amounts 金額, 公費金額１ and 公費金額２ sum to non-zero. For example, 0 + 0 + 0
            ' leaves both blank even when a date is recorded.
            If iData.死亡の状況_年月日 = DateTime.MinValue Then
                .Text1 = ""
            Else
                If (iData.訪問看護ターミナルケア療養費_金額 + iData.訪問看護ターミナルケア療養費_公費金額１ + iData.訪問看護ターミナルケア療養費_公費金額２) = 0 Then
                    .Text1 = ""
                Else
                    .Text1 = 和暦YMD(iData.死亡の状況_年月日, False)
                End If
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 260
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If iData.死亡の状況_時刻 = DateTime.MinValue Then
                .Text1 = ""
            Else
                If (iData.訪問看護ターミナルケア療養費_金額 + iData.訪問看護ターミナルケア療養費_公費金額１ + iData.訪問看護ターミナルケア療養費_公費金額２) = 0 Then
                    .Text1 = ""
                Else
                    .Text1 = H時M分(iData.死亡の状況_時刻, False)
                End If
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            ' top is set to 655 (595 + 60) so the time lines up with the 時刻 label row.
            .top = 655
            .width = 200
            .height = 30
            .BackColor = Color.White
            .NoFrame = True
        End With


        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' The copy down from the time cell starts the 場所 row at 655 + 30 = 685, under the 時刻
        ' label.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "場所"
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 65
            .left = 1035
            .height = 30
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 660
            .BackColor = Color.White
            .NoFrame = False
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        ' Under the same zero-amount test, the place code is replaced by an empty string, so the
        ' circles below compare against that instead of the stored place.
        If (iData.訪問看護ターミナルケア療養費_金額 + iData.訪問看護ターミナルケア療養費_公費金額１ + iData.訪問看護ターミナルケア療養費_公費金額２) = 0 Then
            s死亡場所 = ""
        Else
            s死亡場所 = iData.死亡の状況_場所
        End If
        処理区分 = New String() {"１自宅", "２施設", "３病院", "４診療所"}

        ' The four named places are laid out as a circle plus a 100-wide label, with index i
        ' matching code i + 1. Code 5 is handled after the loop because its label carries free
        ' text.
        For i行目数 = 0 To UBound(処理区分)
            With o印刷_Cell
                If i行目数 + 1 = ToInt(s死亡場所, False) Then
                    .WithCircle = CircleSize
                Else
                    .WithCircle = 0
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
                .width = CircleSize
                .BackColor = Color.White
                .NoFrame = True
            End With
            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
            With o印刷_Cell
                .FontName = "ＭＳ ゴシック"
                .Text1 = 処理区分(i行目数)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
                .width = 100
                .BackColor = Color.White
                .NoFrame = True
            End With
            '****セルコピー
            o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        Next i行目数

        With o印刷_Cell
            ' Code 5 marks the その他 option; its circle overlays the label copied to the same
            ' position next.
            If 5 = ToInt(s死亡場所, False) Then
                .WithCircle = CircleSize
            Else
                .WithCircle = 0
            End If
            .width = CircleSize
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            If (iData.訪問看護ターミナルケア療養費_金額 + iData.訪問看護ターミナルケア療養費_公費金額１ + iData.訪問看護ターミナルケア療養費_公費金額２) = 0 Then
                ' With no terminal-care amounts, the parentheses hold six full-width spaces, the
                ' same width as when text is shown.
                .Text1 = "５その他(" & Mid("" & RepeatString(6, "　"), 1, 6) & ")"
            Else
                ' Otherwise the free text is padded and cut to 6 characters; for example, a
                ' 2-character entry prints with 4 trailing spaces.
                .Text1 = "５その他(" & Mid(iData.死亡の状況_場所_その他 & RepeatString(6, "　"), 1, 6) & ")"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 260
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        ' The copy down from the place row starts the doctor rows. The 790-wide frame from 970
        ' reaches 1760, the same right edge as the 実日数 rows (1610 + 30 + 120).
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 790
            .left = 970
            .height = 33
            .BackColor = Color.White
            .NoFrame = False
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        ' The 265-wide label and the 520-wide value sit side by side inside the framed row as
        ' frameless overlays.
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "主治医の属する医療機関の名称"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 265
            .height = 25
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            ' The institution name is cut to i処理列 = 29 characters to fit the 520-wide cell.
            .Text1 = Mid(iData.主治医の属する医療機関の名称, 1, i処理列)
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 520
            .height = 33
            .BackColor = Color.White
            .NoFrame = True
        End With


        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.下, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .width = 790
            .left = 970
            .height = 32
            .BackColor = Color.White
            .NoFrame = False
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "主治医の氏名 "
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 150
            .height = 25
            .BackColor = Color.White
            .NoFrame = True
        End With
        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With o印刷_Cell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            ' The doctor's name is cut to the same 29-character limit, inside a 640-wide cell
            ' after the 150-wide label.
            .Text1 = Mid(iData.主治医の氏名, 1, i処理列)
            .TextAlignH = en.印刷セル_テキスト印刷位置.縦中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.縦中央
            .width = 640
            .height = 32
            .BackColor = Color.White
            .NoFrame = True
        End With

        '****セルコピー
        o印刷_Cell = o印刷_Cell.CellCopy(o印刷_Cell, pdList, en.印刷セル_コピー方向.同位置, 1)

    End Sub

End Class
