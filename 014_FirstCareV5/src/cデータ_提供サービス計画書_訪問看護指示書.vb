' Lays out the printable cells of a home-visit nursing instruction sheet by appending c印刷_Cell
' objects to a list that every method receives by reference. PrintHeader places the page-level
' items: the user, number, creation date and author block at the upper right, the page number near
' the bottom and, on page 1, the nursing and drip period block with a category box beside it. The
' four body printers each draw one heading-and-body section at the vertical cursor RefTop and then
' advance it, so the caller can chain sections down the page. Each printer reads pre-split line
' arrays from the first entry of StrList and starts printing at index 1.
Imports FCLib

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本

    ''' <summary>
    ''' Key passed to mCashManager.Get利用者情報 to fetch the user's name for the header.
    ''' </summary>
    Public FK_利用者 As String

    Public 作成日 As DateTime
    Public 作成者 As String
    ''' <summary>
    ''' Printed in the box beside the period block, and only on a normal (通常) instruction sheet.
    ''' </summary>
    Public 保険区分 As String

    ''' <summary>
    ''' These dates are printed only when 指示期間_看護 contains "2". A null date prints as a blank
    ''' placeholder instead.
    ''' </summary>
    Public 指示書期間_開始 As DateTime
    Public 指示書期間_終了 As DateTime

    ''' <summary>
    ''' Printed only when 指示期間_点滴 contains "2", and never on a psychiatric sheet, which has no drip
    ''' line.
    ''' </summary>
    Public 点滴期間_開始 As DateTime
    Public 点滴期間_終了 As DateTime


    ''' <summary>
    ''' Both flags are tested with InStr for "2". A match circles the period label and fills in the
    ''' real dates.
    ''' </summary>
    Public 指示期間_看護 As String
    Public 指示期間_点滴 As String
    ''' <summary>
    ''' Wrapped at width 9 by MakeSentence and printed in the side box, but only on a psychiatric
    ''' sheet.
    ''' </summary>
    Public 精神_施設名 As String

    ''' <summary>
    ''' Appends the header cells for one page. Placement is fixed: the user block sits at x 1300 and
    ''' the page number at y 2750. The sheet kind comes from _m指示書区分 and picks which labels and side
    ''' box appear.
    ''' </summary>
    Private Sub PrintHeader(kd As cデータ_提供サービス計画書_基本情報_訪問看護, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, 印刷種別 As Integer, iIsヘッダー印刷なし As Boolean)

        Dim rowをあけておく As Integer
        ' Only page 1 of print kinds 1 and 2 reserves 350 units at the top and draws the tri-fold
        ' guide. Every other page starts its header at 0.
        If PageNo = 1 And (印刷種別 = 1 Or 印刷種別 = 2) Then
            rowをあけておく = 350

            Print三つ折り線ガイド(printWidth, pdList)
        Else
            rowをあけておく = 0

        End If

        ' Left edge of the upper-right block. The period labels are placed relative to it, at 1300
        ' - 660 = 640.
        Dim offset位置左 As Integer = 1300

        '追加情報=================================================================
        Dim cell追加情報 As c印刷_Cell
        ' When the header is suppressed, only the page number and the page-1 period block are
        ' drawn.
        If iIsヘッダー印刷なし Then
        Else

            ' The out-of-frame creation date comes from the print settings, not from this record,
            ' and is drawn at the top left only when set.
            If Not mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                cell追加情報 = New c印刷_Cell
                pdList.Add(cell追加情報)
                With cell追加情報
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .Text1 = " 作成年月日　" & fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                    .width = 500
                    .left = 0
                    .top = rowをあけておく
                    .height = 50
                End With

            End If

            '右上　利用者
            cell追加情報 = New c印刷_Cell
            pdList.Add(cell追加情報)

            With cell追加情報
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .left = offset位置左
                ' Both branches give the same value, because rowをあけておく is already 0 whenever this
                ' condition is false.
                If (PageNo = 1 And (印刷種別 = 1 Or 印刷種別 = 2)) Then
                    .top = rowをあけておく
                Else
                    .top = 0
                End If
                .height = 30
                .width = 50

                .Text1 = "利用者:"

                ' The name is first masked according to the privacy print option, then 様 is
                ' appended.
                Dim s名前 As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei, 0), "様", True)
                ' The name cell starts 120 units right of the label and runs to the print edge.
                ' For example, printWidth 2000 gives left 1420 and width 580.
                Dim cell氏名 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, cell追加情報, s名前, 0, 0, 0, .left + 120, printWidth - .left - 120)
            End With

            '2段目
            cell追加情報 = cell追加情報.CellCopy(cell追加情報, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            ' Each following row is a one-step downward copy of the previous cell, so it inherits
            ' that cell's font and left edge.
            With cell追加情報
                ' The "0#" format pads to two digits. Plan 3 with instruction 12 prints "No.  03 -
                ' 12".
                .Text1 = "No." & Space(2) & Format(kd.計画書番号, "0#") & Space(1) & "-" & Space(1) & Format(Me.指示書番号, "0#")
            End With

            cell追加情報 = cell追加情報.CellCopy(cell追加情報, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            With cell追加情報
                ' A null creation date prints only the label, leaving room to write it by hand.
                If Not mAdo.isNullDate(作成日) Then
                    .Text1 = "作成日:" & fc.d日付関係.和暦YMD(作成日, False)
                Else
                    .Text1 = "作成日:"
                End If

            End With

            cell追加情報 = cell追加情報.CellCopy(cell追加情報, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            With cell追加情報
                .Text1 = "作成者:"
            End With
            ' The author's name itself is placed by the shared helper next to this label cell.
            Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(cell追加情報, pdList, Me.作成者)
        End If

        ''PageNo
        cell追加情報 = New c印刷_Cell()
        ' The page number starts as a copy of a fresh cell; its position is then overwritten to a
        ' full-width centered line at y 2750.
        cell追加情報 = cell追加情報.CellCopy(cell追加情報, pdList, en.印刷セル_コピー方向.下_DOWN, 1)

        With cell追加情報
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = CStr(PageNo)
            .NoFrame = True
        End With

        '指示期間
        If 1 = PageNo Then

            Dim cell期間 As c印刷_Cell = cell追加情報.CellCopy(cell追加情報, pdList, en.印刷セル_コピー方向.右_Right, 1)
            With cell期間
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                ' A psychiatric sheet has a single "指示期間" line. The other kinds label the nursing
                ' line by kind and add the drip line as Text2.
                If My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = _m指示書区分 Then
                    .Text1 = "指示期間"
                    .Text2 = ""
                Else
                    If My訪問看護指示期間.en訪問看護指示書区分.特別指示書 = _m指示書区分 Then
                        .Text1 = "特別看護指示期間"
                    Else
                        .Text1 = "訪問看護指示期間"
                    End If
                    .Text2 = "点滴注射指示期間"
                End If


                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .TextAlignV = en.印刷セル_テキスト印刷位置.中央
                .NoFrame = True
                ' These settings place the labels at x 640, and 190 units below any space reserved
                ' for the tri-fold layout.
                .left = offset位置左 - 660
                .top = rowをあけておく + 190
                .height = 70
                .width = 500
                .BackColor = System.Drawing.Color.White

            End With

            ' Circle overlays exist only for the two-line (non-psychiatric) layout.
            If My訪問看護指示期間.en訪問看護指示書区分.精神指示書 <> _m指示書区分 Then
                Dim c指示期間1 As c印刷_Cell
                '訪問看護
                c指示期間1 = cell期間.CellCopy(pdList, en.印刷セル_コピー方向.右_Right)
                With c指示期間1
                    .top = -10
                    .NoFrame = True
                    .FontBold = True
                    .height = 50
                    .left = 290
                    ' InStr matches "2" anywhere in the string, so a value such as "12" also turns
                    ' the circle on.
                    If 0 < InStr(指示期間_看護, "2") Then
                        .WithCircle = 20
                    End If
                    .TextAlignV = en.印刷セル_テキスト印刷位置.下
                End With
                ' The drip-line circle is this downward copy. c指示期間2 below refers to the same
                ' object, not a further copy.
                c指示期間1 = c指示期間1.CellCopy(c指示期間1, pdList, en.印刷セル_コピー方向.下_DOWN, 1)

                '点滴
                Dim c指示期間2 As c印刷_Cell = c指示期間1
                With c指示期間2
                    If 0 < InStr(指示期間_点滴, "2") Then
                        .WithCircle = 20
                    End If
                    .TextAlignV = en.印刷セル_テキスト印刷位置.中央

                End With
            End If

            ' The date-range text cell is copied to the left of the label cell and receives both
            ' ranges.
            cell期間 = cell期間.CellCopy(cell期間, pdList, en.印刷セル_コピー方向.左_LEFT, 1)
            Dim c指示期間 As c印刷_Cell = cell期間
            With c指示期間
                .FontName = "ＭＳ ゴシック"

                ' Without the flag, an empty template with blank year, month and day slots is
                ' printed instead of dates.
                If InStr(指示期間_看護, "2") <= 0 Then
                    .Text1 = "（　　　年　月　日 ～ 　　　年　月　日）"
                Else
                    Dim s開始 As String = "　　　年　月　日"
                    Dim s終了 As String = "　　　年　月　日"
                    If Not mAdo.isNullDate(指示書期間_開始) Then
                        s開始 = fc.d日付関係.和暦YMD(指示書期間_開始, False)
                    End If

                    If Not mAdo.isNullDate(指示書期間_終了) Then
                        s終了 = fc.d日付関係.和暦YMD(指示書期間_終了, False)
                    End If

                    .Text1 = "（" & s開始 & " ～ " & s終了 & "）"

                End If
                ' The drip range is filled only for non-psychiatric sheets.
                If My訪問看護指示期間.en訪問看護指示書区分.精神指示書 <> _m指示書区分 Then
                    If InStr(指示期間_点滴, "2") <= 0 Then
                        .Text2 = "（　　　年　月　日 ～ 　　　年　月　日）"
                    Else
                        Dim s開始 As String = "　　　年　月　日"
                        Dim s終了 As String = "　　　年　月　日"
                        If Not mAdo.isNullDate(点滴期間_開始) Then
                            s開始 = fc.d日付関係.和暦YMD(点滴期間_開始, False)
                        End If

                        If Not mAdo.isNullDate(点滴期間_終了) Then
                            s終了 = fc.d日付関係.和暦YMD(点滴期間_終了, False)
                        End If

                        .Text2 = "（" & s開始 & " ～ " & s終了 & "）"

                    End If
                End If
                .height = 70
                .width = 500

            End With


            ' The side box is copied down from the period cell, then fixed at x 1600 with width
            ' 150.
            cell期間 = cell期間.CellCopy(cell期間, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            If My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = _m指示書区分 Then
                With cell期間
                    .BackColor = System.Drawing.Color.White
                    .left = 1600
                    .width = 150
                    .top = .top + 10
                    .height = 70
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .Text1 = Me.保険区分
                End With

            ElseIf My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = _m指示書区分 Then

                ' MakeSentence splits the facility name into lines of width 9 joined by vbCrLf.
                ' The lines are read from index 1.
                Dim s() As String = m印刷処理.MakeSentence(Me.精神_施設名, 9, vbCrLf, False)
                ' A length above 2 means at least two lines exist, and s(1) and s(2) are printed.
                ' Any lines after the second are not printed.
                If 2 < s.Length Then
                    With cell期間
                        .Fontsize = 8
                        .BackColor = System.Drawing.Color.White
                        .left = 1600
                        .width = 150
                        .top = .top + 10
                        .height = 70
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .Text1 = s(1)
                        .Text2 = s(2)
                    End With
                Else
                    With cell期間
                        .Fontsize = 8
                        .BackColor = System.Drawing.Color.White
                        .left = 1600
                        .width = 150
                        .top += 10
                        .height = 70
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .Text1 = s(1)
                    End With
                End If


            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a section with a gray heading column of the caller's width on the left and the body
    ''' text to its right. It shares its layout code with PrintShizisyoBody2.
    ''' </summary>
    Private Sub PrintShizisyoBody1(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer,
                                   printWidth As Integer, i見出し横幅 As Integer)

        Dim i行高さ As Integer = 35
        Dim i行間 As Integer = 0
        Dim Cell1 As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim i次RefTop As Integer = RefTop

        ''見出し
        Dim s() As String
        s = StrList(0).見出し
        ' Growing the array to two elements guarantees that s(1) exists, so an empty or
        ' single-slot array still yields one printed line.
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If

        ' A carriage return in the first heading line shrinks the row pitch from 35 to 10.
        If 0 < InStr(s(1), Chr(13)) Then
            i行高さ = 10
        End If

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)

        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""

            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = RefTop
            .left = 0
            .height = (s.Length - 1) * i行高さ + 10
            .width = i見出し横幅
            .BackColor = mPrintBackColor_Gray
        End With
        ' RefTop moves by the heading frame's height only. The body frame derived from this cell
        ' never sets a height of its own.
        RefTop = Cell1.top + Cell1.height

        ' The text cell is offset 10 down and 1 right inside the frame. It is transparent so the
        ' gray background stays visible.
        cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
        With cell2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 10
            .left = .left + 1
            .height = i行高さ
            .BackColor = System.Drawing.Color.Transparent
        End With

        ' The remaining heading lines are stacked downward, each copied from the line above.
        For i As Integer = 2 To s.Length - 1
            cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            cell2.Text1 = s(i)

        Next

        '' 本文
        s = StrList(0).本文
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If

        Cell1 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.左_LEFT, 1)
        With Cell1
            .NoFrame = False
            ' Widening to printWidth minus the left edge makes the body frame reach the right
            ' margin.
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.White

        End With

        cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
        With cell2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            ' Body text sits 5 units below the frame top, tighter than the heading's 10.
            .top = .top + 5
            .height = i行高さ
            .BackColor = System.Drawing.Color.White
        End With

        For i As Integer = 2 To s.Length - 1
            cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            cell2.Text1 = s(i)

        Next
    End Sub

    ''' <summary>
    ''' Same layout as PrintShizisyoBody1, but the heading column is fixed at x 40 with width 210
    ''' instead of being passed in.
    ''' </summary>
    Private Sub PrintShizisyoBody2(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer,
                                   printWidth As Integer)

        Dim i行高さ As Integer = 35
        Dim Cell1 As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim i次RefTop As Integer = RefTop

        '' 見出し
        Dim i左端 As Integer = 40
        Const i見出し横幅 As Integer = 210
        Dim s() As String
        s = StrList(0).見出し
        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If

        If 0 < InStr(s(1), Chr(13)) Then
            i行高さ = 10
        End If

        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)

        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""

            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = RefTop
            .left = i左端
            .height = (s.Length - 1) * i行高さ + 10
            .width = i見出し横幅
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = Cell1.top + Cell1.height

        cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
        With cell2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 10
            .left = .left + 1
            .height = i行高さ
            .BackColor = System.Drawing.Color.Transparent
        End With

        For i As Integer = 2 To s.Length - 1
            cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            cell2.Text1 = s(i)

        Next

        '' 本文
        s = StrList(0).本文

        If s.Length <= 1 Then
            ReDim Preserve s(1)
        End If

        ' The body frame is derived from the heading frame, so RefTop has already advanced by the
        ' heading height alone.
        Cell1 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.左_LEFT, 1)

        With Cell1
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.White
        End With

        cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
        With cell2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = s(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 5
            .height = i行高さ
            .BackColor = System.Drawing.Color.White
        End With

        For i As Integer = 2 To s.Length - 1
            cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
            cell2.Text1 = s(i)

        Next
    End Sub
    ''' <summary>
    ''' Stacks a full-width gray heading band above a separately sized, framed body box. Either part
    ''' is skipped when its array is Nothing, and RefTop then advances only past what was drawn.
    ''' </summary>
    Private Sub PrintShizisyoBody3(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer,
                                   printWidth As Integer, Optional i2GyomeLeft As Integer = 0)

        Dim i行高さ As Integer = 35
        Dim i行間 As Integer = 0
        Dim Cell1 As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim i次RefTop As Integer = RefTop

        'A
        ''見出し
        Dim s() As String
        s = StrList(0).見出し
        If s IsNot Nothing Then
            If s.Length <= 1 Then
                ReDim Preserve s(1)
            End If

            If 0 < InStr(s(1), Chr(13)) Then
                i行高さ = 10
            End If

            Cell1 = New c印刷_Cell
            pdList.Add(Cell1)
            With Cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = ""
                .NoFrame = False
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .top = RefTop
                .left = 0
                .height = (s.Length - 1) * i行高さ + 10
                .width = printWidth
                .BackColor = mPrintBackColor_Gray
            End With
            RefTop = Cell1.top + Cell1.height


            cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
            With cell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = s(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .top = .top + 10
                .left = .left + 1
                .height = i行高さ

            End With

            For i As Integer = 2 To s.Length - 1
                cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
                cell2.Text1 = s(i)

            Next
        End If
        'B
        ''本文
        s = StrList(0).本文
        If s IsNot Nothing Then
            If s.Length <= 1 Then
                ReDim Preserve s(1)
            End If

            ' The body box is a new cell rather than a copy. Its top is the bottom of the heading
            ' band, or the incoming RefTop if there was no heading.
            Cell1 = New c印刷_Cell
            pdList.Add(Cell1)

            With Cell1
                .top = RefTop
                ' Unlike Body1 and Body2, the body box takes its height from the body's own line
                ' count.
                .height = (s.Length - 1) * i行高さ + 10
                .width = printWidth
                .NoFrame = False
                .BackColor = System.Drawing.Color.White
            End With
            RefTop = Cell1.top + Cell1.height

            cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
            With cell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True

                ' An empty first body line is replaced by a single space, so the text cell always
                ' carries non-empty text.
                If "" = s(1) Then
                    .Text1 = " "
                Else
                    .Text1 = s(1)
                End If

                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .top = .top + 5
                .height = i行高さ
            End With

            For i As Integer = 2 To s.Length - 1
                cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
                ' Lines from the second one onward start at i2GyomeLeft (default 0), so
                ' continuation lines can be aligned apart from the first.
                cell2.left = i2GyomeLeft
                cell2.Text1 = s(i)

            Next
        End If
    End Sub


    ''' <summary>
    ''' Works like PrintShizisyoBody3, but the heading and body are drawn frameless and their
    ''' heights are summed. One outer frame is then drawn around both, so the section reads as a
    ''' single bordered box.
    ''' </summary>
    Private Sub Print指示書_留意事項及び指示事項(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer,
                                   printWidth As Integer, is留意事項_あり As Boolean, Optional i2GyomeLeft As Integer = 0)

        Dim i行高さ As Integer = 35
        Dim Cell1 As c印刷_Cell
        Dim cell2 As c印刷_Cell

        Dim i次RefTop As Integer = RefTop

        Dim i高さ合計 As Integer
        i高さ合計 = 0

        'A
        ''見出し
        Dim s() As String
        s = StrList(0).見出し
        If s IsNot Nothing Then
            If is留意事項_あり Then
                ' The marker is drawn at the current RefTop, before the heading is placed or
                ' RefTop is advanced.
                m_Print留意事項及び指示事項_丸(pdList, RefTop)
            End If

            If s.Length <= 1 Then
                ReDim Preserve s(1)
            End If

            If 0 < InStr(s(1), Chr(13)) Then
                i行高さ = 10
            End If

            Cell1 = New c印刷_Cell
            pdList.Add(Cell1)
            With Cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = ""
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .top = RefTop
                .left = 0
                .height = (s.Length - 1) * i行高さ + 10
                .width = printWidth
                .BackColor = System.Drawing.Color.White
                ' Each drawn part adds its height here. This total becomes the height of the
                ' enclosing frame.
                i高さ合計 += .height
            End With
            RefTop = Cell1.top + Cell1.height


            cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
            With cell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = s(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .top = .top + 10
                .left = .left + 1
                .height = i行高さ

            End With

            For i As Integer = 2 To s.Length - 1
                cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
                cell2.Text1 = s(i)

            Next
        End If
        'B
        ''本文
        s = StrList(0).本文
        If s IsNot Nothing Then
            If s.Length <= 1 Then
                ReDim Preserve s(1)
            End If

            Cell1 = New c印刷_Cell
            pdList.Add(Cell1)

            With Cell1
                .top = RefTop
                .height = (s.Length - 1) * i行高さ + 10
                .width = printWidth
                .NoFrame = True
                .BackColor = System.Drawing.Color.White
                i高さ合計 += .height
            End With
            RefTop = Cell1.top + Cell1.height

            cell2 = Cell1.CellCopy(Cell1, pdList, en.印刷セル_コピー方向.右_Right, 1)
            With cell2
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True

                If "" = s(1) Then
                    .Text1 = " "
                Else
                    .Text1 = s(1)
                End If

                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .top = .top + 5
                .height = i行高さ
            End With

            For i As Integer = 2 To s.Length - 1
                cell2 = cell2.CellCopy(cell2, pdList, en.印刷セル_コピー方向.下_DOWN, 1)
                cell2.left = i2GyomeLeft
                cell2.Text1 = s(i)

            Next
        End If

        ' The enclosing frame starts at the original cursor saved in i次RefTop. For example, a
        ' 45-unit heading plus a 115-unit body gives a frame of 160 units, and if both arrays are
        ' Nothing the frame has height 0.
        Cell1 = New c印刷_Cell
        pdList.Add(Cell1)

        With Cell1
            .top = i次RefTop
            .height = i高さ合計
            .width = printWidth
            .NoFrame = False
            .BackColor = System.Drawing.Color.White
        End With

    End Sub

End Class
