' Lays out one block of a printed form as a list of positioned c印刷_Cell boxes: a plan-creator
' heading with numbered options, the ten-digit office number, the office name, the admission and
' discharge dates, and the short-term stay day count. Cells are chained with CellCopy, and each
' new cell is placed to the right of, below, or on top of an earlier cell. Because of that
' chaining, later positions depend on the order in which widths and offsets are edited. nHeadCell
' follows the current row label, and nHeadCell2 keeps the first heading cell so the date block can
' start again from the top. The caller passes endOfTop in and gets back the bottom edge of the
' last row.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class cListRecord

    ''' <summary>
    ''' Builds every cell of this section into pDataList. The block starts 10 units below the
    ''' incoming endOfTop, and endOfTop is overwritten with the bottom of the day-count row so the
    ''' next section can follow it.
    ''' </summary>
    Private Sub print様式3_4_支援事業者_入退所情報(ByRef pDataList As List(Of c印刷_Cell), yd As cRecord, ydSyukei As cRecord, ByRef endOfTop As Integer)

        Dim yyyy As String, mm As String, dd As String

        Dim i As Integer, l As c印刷_Cell
        Dim wCell As c印刷_Cell, wCell2 As c印刷_Cell
        Dim nHeadCell As c印刷_Cell
        Dim nHeadCell2 As c印刷_Cell
        ' ch and z mark the two form/code combinations that need a third creator option, and k is
        ' set when either holds.
        Dim ch As Boolean, k As Boolean, z As Boolean
        Dim 入所_年月日 As DateTime, 退所_年月日 As DateTime
        Dim s() As String
        Dim 全体表示左側 As Integer

        Dim w_cell As New c印刷_Cell

        全体表示左側 = 10

        w_cell = New c印刷_Cell
        pDataList.Add(w_cell)
        With w_cell
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .left = 全体表示左側
            .top = endOfTop + 10
            .width = 170
            .height = 140
            .Text1 = "居宅"
            .Text2 = "サービス"
            .Text3 = "計画"
        End With
        ' nHeadCell2 keeps this 170x140 heading cell for the date block, while nHeadCell moves
        ' down as each label row is added.
        nHeadCell2 = w_cell
        nHeadCell = w_cell

        '入退所項目***********************************************************
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The option row is 50 high and 720 wide, so the office-number row placed below it is
        ' offset by exactly 50.
        With w_cell
            .height = 50
            .width = 720
        End With
        '***************************************************
        k = False : ch = False : z = False
        ' ch and z test different form groups against different creator codes, "1" and "3". When
        ' either matches, a third numbered option is drawn at the end of the row.
        If (yd._交換情報識別番号 = num識別番号.様式三の二 Or yd._交換情報識別番号 = num識別番号.様式四の二 Or yd._交換情報識別番号 = num識別番号.様式四の四 Or yd._交換情報識別番号 = num識別番号.様式六の六) And yd.居宅S計画作成区分コード = "1" Then
            ch = True
        ElseIf (yd._交換情報識別番号 = num識別番号.様式三 Or yd._交換情報識別番号 = num識別番号.様式四 Or yd._交換情報識別番号 = num識別番号.様式四の三 Or yd._交換情報識別番号 = num識別番号.様式六の五 Or yd._交換情報識別番号 = num識別番号.様式六の七) And yd.居宅S計画作成区分コード = "3" Then
            z = True
        End If
        If ch Or z Then k = True

        'チェックボックス枠
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.同位置, 1)
        ' This option number is drawn on top of the 720-wide row. When k is set it is pushed left
        ' and shrunk (offset 10, width 5) to leave room for the third option, instead of using
        ' offset 50 and width 15.
        With w_cell
            .FontName = "ＭＳ ゴシック"
            If k Then
                .left = .left + 10
                .Fontsize = 5
                .width = 5
            Else
                .left = .left + 50
                .Fontsize = 7
                .width = 15
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            ' For identifiers 7144, 7156, 7158 and 7176 the options are numbered 2 and 3;
            ' otherwise they are 1 and 2. In each case, the number matching 居宅S計画作成区分コード gets a
            ' circle.
            Select Case yd._交換情報識別番号
                Case "7144", "7156", "7158", "7176"
                    .Text1 = "２"
                    If yd.居宅S計画作成区分コード = "2" Then .WithCircle = 20
                Case Else
                    .Text1 = "１"
                    If yd.居宅S計画作成区分コード = "1" Then .WithCircle = 20
            End Select
        End With

        'チェックボックス内容
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        ' When k is set, the label widths shrink, for example 240 instead of 370 and 200 instead
        ' of 300, so that the three options fit across the row.
        With w_cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            Select Case yd._交換情報識別番号
                Case "7144", "7156", "7158", "7176"
                    .Text1 = ". 被保険者自己作成"
                    If k Then
                        .width = 200
                    Else
                        .width = 300
                    End If
                Case Else
                    .Text1 = ". 居宅介護支援事業者作成"
                    If k Then
                        .width = 240
                    Else
                        .width = 370
                    End If
            End Select
        End With
        'チェックボックス枠
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .width = 15
            Select Case yd._交換情報識別番号
                Case "7144", "7156", "7158", "7176"
                    .Text1 = "３"
                    If yd.居宅S計画作成区分コード = "3" Then .WithCircle = 20
                Case Else
                    .Text1 = "２"
                    If yd.居宅S計画作成区分コード = "2" Then .WithCircle = 20
            End Select
        End With
        'チェックボックス内容
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The width set to 370 here is replaced inside each Case, so only the k-dependent value
        ' takes effect.
        With w_cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = 370
            Select Case yd._交換情報識別番号
                Case "7144", "7156", "7158", "7176"
                    .Text1 = ". 介護予防支援事業者作成"
                    If k Then
                        .width = 240
                    Else
                        .width = 370
                    End If
                Case Else
                    .Text1 = ". 被保険者自己作成"
                    If k Then
                        .width = 200
                    Else
                        .width = 300
                    End If
            End Select
        End With
        '2つめに合わせるため,実行クリア。
        wCell = New c印刷_Cell
        '2つめは、顔文字の下へ、二つのセル増やす
        If k Then
            ' The third option uses the number and label left over by the Select Case above: "１"
            ' with the home-care label when ch is set, otherwise "３" with the preventive-support
            ' label.
            wCell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = 15
                If ch Then
                    .Text1 = "１"
                    If yd.居宅S計画作成区分コード = "1" Then .WithCircle = 15
                Else
                    .Text1 = "３"
                    If yd.居宅S計画作成区分コード = "3" Then .WithCircle = 15
                End If
            End With
            ' wCell2 is a framed box over the third option. It is inset 10 at top and bottom and
            ' starts 10 to the left, which outlines that choice.
            wCell2 = wCell.CellCopy(wCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With wCell2
                .NoFrame = False
                .width = 250
                .top = .top + 10
                .left = .left - 10
                .height = .height - 20
            End With
            wCell = wCell.CellCopy(wCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With wCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                If ch Then .Text1 = ". 居宅介護支援事業者作成" Else .Text1 = ". 介護予防支援事業者作成"
            End With
        End If

        '事業所番号
        w_cell = w_cell.CellCopy(nHeadCell, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The label is copied from the heading cell and moved down 50, so it sits under the option
        ' row at height 45.
        With w_cell
            .Fontsize = 8
            .top = .top + 50
            .height = 45
            .width = 160
            .Text1 = "事業所番号"
        End With
        nHeadCell = w_cell

        '実数値指定用のBodyのセルを定義する
        Dim aValues As c印刷_Cell

        ' aValues spans the ten 56-wide digit cells (10 x 56 = 560). It is appended to pDataList
        ' again after the loop, so it follows the digits in list order.
        aValues = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        aValues.width = 560

        '事業所番号値表示用
        For i = 1 To 10
            w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
            With w_cell
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FrameBold = 1
                .width = 56
                ' Each cell shows one character of the office number. Positions past the end of a
                ' shorter number get an empty string.
                .Text1 = Mid(yd.居宅S計画事業所番号, i, 1)
            End With
        Next
        pDataList.Add(aValues)

        '事業所名称
        w_cell = w_cell.CellCopy(nHeadCell, pDataList, en.印刷セル_コピー方向.下, 1)
        With w_cell
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 160
            .Text1 = "事業所名称"
        End With
        nHeadCell = w_cell

        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .width = 560

            ' MakeSentence splits the name with a width of 20. ReDim Preserve makes indexes 1 and
            ' 2 exist, leaving them Nothing if absent and dropping any later lines, so Text1 and
            ' Text2 can be read without a range error.
            s = m印刷処理.MakeSentence(yd.居宅S計画事業所名称, 20, vbCrLf, False)
            ReDim Preserve s(2)
            .Text1 = s(1)
            .Text2 = s(2)
        End With

        '入所年月日
        w_cell = w_cell.CellCopy(nHeadCell2, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_cell
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            ' The left edge is set absolutely. The label width of 210, the era cell of 100 and
            ' nine digit cells of 50 add up to 760, so the date row ends exactly at printWidth.
            .left = m共通情報.printWidth - 760
            .width = 210
            .height = 47
            .Text1 = "入所年月日"
            ' This label check reads the 交換情報識別番号 member, not yd._交換情報識別番号 as the option row above
            ' does.
            If 交換情報識別番号 = num識別番号.様式六の五 OrElse 交換情報識別番号 = num識別番号.様式六の六 OrElse 交換情報識別番号 = num識別番号.様式六の七 Then _
                .Text1 = "入居年月日"
        End With
        '実データ
        nHeadCell = w_cell
        ' The stored date is read as characters 1 to 4 for the year, 5 to 6 for the month and 7 to
        ' 8 for the day. When the string is empty, the variable keeps its default value, which
        ' isNullDate checks next.
        If "" <> yd.入所_院_年月日 Then
            yyyy = Left(yd.入所_院_年月日, 4)
            mm = Mid(yd.入所_院_年月日, 5, 2)
            dd = Mid(yd.入所_院_年月日, 7, 2)
            入所_年月日 = CDate(yyyy & "/" & mm & "/" & dd & " 00:00:00")
        End If
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_cell
            ' Without a date, the era is taken from the 年月 member, so the era cell is never left
            ' blank.
            If Not mAdo.isNullDate(入所_年月日) Then
                .Text1 = Mid$(fc.d日付関係.和暦YM(入所_年月日), 1, 2)
            Else
                .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
            End If
            .width = 100
        End With

        '実データのheight
        l = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        ' l is a bold frame cell of width 100, placed right of the era cell. Together with the
        ' copies below it, it groups the thin digit cells.
        With l
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 100
        End With
        Dim hDay As String
        ' Characters 3 to 11 of the era date give nine cells: two year digits, 年, two month
        ' digits, 月, two day digits and 日. The blank placeholder also has nine characters, so
        ' every cell gets one.
        If Not mAdo.isNullDate(入所_年月日) Then hDay = Mid$(fc.d日付関係.和暦YMD_YearAsNumber(入所_年月日), 3, 9) Else hDay = "  年  月  日"
        For i = 1 To 9
            w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
            With w_cell
                .width = 50
                .FrameBold = 1
                .Text1 = Mid$(hDay, i, 1)
            End With
        Next
        pDataList.Add(l)
        ' Each copy is placed right of the previous frame before its width changes. This gives
        ' frames of 100, 50, 100, 50, 100 and 50, which total 450 and cover the 9 x 50 digit cells
        ' as year, 年, month, 月, day and 日.
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width / 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width * 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width / 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width * 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width / 2
        '退所年月日
        w_cell = w_cell.CellCopy(nHeadCell, pDataList, en.印刷セル_コピー方向.下, 1)
        With w_cell
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = "退所年月日"
            If 交換情報識別番号 = num識別番号.様式六の五 OrElse 交換情報識別番号 = num識別番号.様式六の六 OrElse 交換情報識別番号 = num識別番号.様式六の七 Then _
                .Text1 = "退居年月日"
        End With
        '実データ
        nHeadCell = w_cell
        If "" <> yd.退所_院_年月日 Then
            yyyy = Left(yd.退所_院_年月日, 4)
            mm = Mid(yd.退所_院_年月日, 5, 2)
            dd = Mid(yd.退所_院_年月日, 7, 2)
            退所_年月日 = CDate(yyyy & "/" & mm & "/" & dd & " 00:00:00")
        End If
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_cell
            If Not mAdo.isNullDate(退所_年月日) Then
                .Text1 = Mid$(fc.d日付関係.和暦YM(退所_年月日), 1, 2)
            Else
                .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
            End If
            .width = 100
        End With

        '実データのheight
        l = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        With l
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 100
        End With
        If Not mAdo.isNullDate(退所_年月日) Then hDay = Mid(fc.d日付関係.和暦YMD_YearAsNumber(退所_年月日), 3, 9) Else hDay = "  年  月  日"
        For i = 1 To 9
            w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
            With w_cell
                .width = 50
                .FrameBold = 1
                .Text1 = Mid(hDay, i, 1)
            End With
        Next
        pDataList.Add(l)
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width / 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width * 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width / 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width * 2
        l = w_cell.CellCopy(l, pDataList, en.印刷セル_コピー方向.右, 1)
        l.width = l.width / 2

        '短期入所実日数
        w_cell = w_cell.CellCopy(nHeadCell, pDataList, en.印刷セル_コピー方向.下, 1)
        With w_cell
            .FrameBold = 5
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = m共通情報.printWidth - .left - 100
            .Text1 = "短期入所　実日数"
            If 交換情報識別番号 = num識別番号.様式六の五 OrElse 交換情報識別番号 = num識別番号.様式六の六 OrElse 交換情報識別番号 = num識別番号.様式六の七 Then _
                .Text1 = "短期利用　実日数"
        End With

        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        w_cell.width = 100
        ' l is a frame at the value cell's position. It is appended after the two digit cells so
        ' it follows them in list order, and it supplies the bottom edge for endOfTop.
        l = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.同位置, 1)

        Dim daysText As String
        ' The day count is right-aligned into two characters, so 5 becomes " 5" and fills the
        ' second 50-wide cell, while 12 fills both.
        daysText = Space(2 - Len(CStr(ydSyukei.サービス実日数))) & CStr(ydSyukei.サービス実日数)
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With w_cell
            .FrameBold = 1
            .width = .width / 2
            .Text1 = Mid(daysText, 1, 1)
        End With
        w_cell = w_cell.CellCopy(w_cell, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_cell
            .Text1 = Mid(daysText, 2, 1)
        End With
        pDataList.Add(l)

        ' This row is the last one drawn, so its bottom edge is returned through the ByRef
        ' parameter.
        endOfTop = l.top + l.height

    End Sub

End Class
