' Lays out the header block of the 様式第四 visiting nursing statement as a list of print cells,
' taking patient, insurer, public-expense, benefit ratio and station fields from one cデータ_医療_保険請求.
' Print様式第四_Header first appends a bold outer frame to pdList. Every later cell is made by
' CellCopy from the cell just built, so each block sets only what changes and relies on position,
' size and font coming over from the cell before. The local dblT carries a running top or left
' coordinate from block to block. blnOK decides whether any benefit ratio gets circled, and in one
' case the method writes 給付割合 back into iData before printing it.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.fc

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' Coordinates are written as a size times 10 and are absolute within the 1780-wide, 2700-high
    ''' outer frame. pdList is only appended to, so any cells already in it stay ahead of the
    ''' header.
    ''' </summary>
    Public Sub Print様式第四_Header(iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim instCell As New c印刷_Cell()
        pdList.Add(instCell)

        Dim pdF As Integer

        With instCell
            .FrameBold = 2
            .NoFrame = False

            .top = 0
            .left = 0
            .height = 2700
            .width = 178 * 10

            .Text1 = ""

        End With

        ' CellCopy makes each new cell from the current one and adds it to pdList. 同位置 reuses its
        ' place, while 右 and 下 step beside or below it; each block then overrides only the
        ' properties that differ.
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        '右括り
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .FontBold = False

            ' vbCrLf between the characters stacks the form name vertically in the 40-wide strip
            ' placed just right of the frame at left 1780.
            .Text1 = "様" & vbCrLf & "式" & vbCrLf & "第" & vbCrLf & "四"

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Over
            .NoFrame = True
            .top = 0
            .height = 15 * 10
            .width = 4 * 10
            .left = 178 * 10
        End With

        'タイトル
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .FontBold = False

            .Text1 = "○ 訪 問 看 護 療 養 費 明 細 書"

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Under
            .NoFrame = True
            .left = 3 * 10
            .top = 2 * 10
            .height = 4 * 10
            .width = 62
        End With

        '診療（調剤）年月
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)

            ' 出力対象年月 is an integer year-month. It is turned into the first day of that month and
            ' then into Japanese-era year-month text, followed by 分.
            .Text1 = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(iData.出力対象年月), False) & "分"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Under
            .NoFrame = True
            .left = 50 * 10
            .top = 7 * 10
            .height = 3 * 10
            .width = 20 * 10
        End With

        '都道府県番号
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)

            .Text1 = "都道府"
            .Text2 = "県番号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Over
            .NoFrame = True
            .left = 74 * 10
            .top = 1 * 10
            .height = 5 * 10
            .width = 8 * 10
        End With

        ' Only top and height are set, so left and width stay as copied from the 都道府県番号 label
        ' cell, which puts the underlined number directly beneath that label.
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)

            .Text1 = iData.都道府県番号
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Under
            .WithUnderLine = 2
            .NoFrame = True
            .top = 7 * 10
            .height = 2 * 10
        End With

        '訪問看護ステーションコード
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)

            .Text1 = "訪問看護ステーショ"
            .Text2 = "ンコード"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Over
            .NoFrame = True
            .left = 87 * 10
            .top = 1 * 10
            .height = 5 * 10
            .width = 29 * 10
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)

            .Text1 = iData.訪問看護ステーションコード
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Under
            .WithUnderLine = 2
            .NoFrame = True
            .top = 7 * 10
            .height = 2 * 10
        End With

        ' Starts the framed row of classification boxes at left 1240. The three boxes copied to
        ' the right keep this 130 width, 80 height and top.
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .Text1 = "6 訪問"

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Mid
            .top = 1 * 10
            .width = 13 * 10
            .left = 124 * 10
            .height = 8 * 10

            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            ' 社保 and 国保 both print code 1; a 保険種類 value not listed here sets no text in this box.
            Select Case iData.保険種類
                Case "社保"
                    .Text1 = "1 社・国"
                Case "国保"
                    .Text1 = "1 社・国"
                Case "公費"
                    .Text1 = "2 公費"
                Case "後期"
                    .Text1 = "3 後期"
                Case "退職者"
                    .Text1 = "4 退職"
            End Select
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Mid

            .BackColor = Color.White
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            ' 単独併用 is printed exactly as stored; the same string is compared with 1 単独 further
            ' down when deciding the benefit ratio.
            .Text1 = iData.単独併用
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Mid
            .BackColor = Color.White
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"

            ' Maps the patient category to its printed code; a value not listed sets no text here.
            Select Case iData.本人_家族
                Case "本人"
                    .Text1 = "2 本人"
                Case "６歳"
                    .Text1 = "4 六歳"
                Case "家族"
                    .Text1 = "6 家族"
                Case "高齢"
                    .Text1 = "8 高齢一"
                Case "高齢７"
                    .Text1 = "0 高齢７"
            End Select
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Mid
            .BackColor = Color.White
        End With

        ' Three rows follow. Row 0 is a dash row with empty numbers, and rows 1 and 2 take index 0
        ' and 1 of the payer and recipient number arrays, so at most two public-expense entries
        ' can print.
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        Dim strTitle() As String
        strTitle = New String() {"－", "公費①", "公費②"}
        Dim strTitle2() As String
        strTitle2 = New String() {"－", "公受①", "公受②"}

        Dim strNo() As String
        Dim strNo2() As String

        ReDim strNo(2)
        ReDim strNo2(2)

        strNo(0) = ""
        strNo2(0) = ""

        strNo(1) = iData.公費負担者番号(0)
        strNo2(1) = iData.公費負担医療の受給者番号(0)
        strNo(2) = iData.公費負担者番号(1)
        strNo2(2) = iData.公費負担医療の受給者番号(1)

        Dim dblT As Integer
        ' dblT starts at 100 and moves down one row per pass, giving rows at 100, 170 and 240,
        ' each 70 high.
        dblT = 10 * 10

        Dim j As Integer

        For j = 0 To UBound(strNo)

            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Text1 = strTitle(j)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Mid
                .top = dblT
                .width = 9 * 10
                ' Every row restarts at left 20, and its four cells of width 90, 380, 90 and 320
                ' run out to 900.
                .left = 2 * 10
                .height = 7 * 10
                .BackColor = Color.White
                .NoFrame = False
            End With

            '公費負担者番号
            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With instCell
                .Text1 = strNo(j)
                .width = 38 * 10
            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With instCell
                .Text1 = strTitle2(j)
                .width = 9 * 10
            End With

            '公費負担医療の受給者番号
            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With instCell
                .Text1 = strNo2(j)
                .width = 32 * 10
            End With

            ' Copying downward and reading the copy's top gives the next row its start, so row
            ' heights are never summed by hand; after the third pass dblT is 310.
            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            dblT = instCell.top
        Next

        '子
        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "氏" & vbCrLf & "名"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            ' The name row is placed at 315 directly rather than taken from the loop. dblT keeps
            ' 315 so the 特記 box later starts on this same line.
            .top = 31.5 * 10
            dblT = .top
            .width = 6.5 * 10
            .left = 2 * 10
            .height = 7.5 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        '住所
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 65 * 10
            .height = 7.5 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        '氏名
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        ' The name text is overlaid on the blank framed box, frameless and 45 high, which leaves
        ' room below it for sex and birth date.
        With instCell
            .FontSet(11, "ＭＳ ゴシック", False, False)
            .Text1 = iData.氏名
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Mid
            .width = 65 * 10
            .height = 4.5 * 10
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        strTitle = New String() {"1 男", "2 女"}
        Dim i As Integer


        ' Each option draws a circle cell and a frameless label at the same spot. The circle is
        ' set when 性別 begins with the option's last character, so 男 or 男性 circles 1 男, and a value
        ' starting with anything else circles neither.
        For i = 0 To UBound(strTitle)

            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                If 0 = iData.性別.IndexOf(Strings.Right(strTitle(i), 1)) Then
                    .WithCircle = CircleSize
                Else
                    .WithCircle = 0
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
                .width = CircleSize
                .BackColor = Color.White
                .NoFrame = True
                .height = 3 * 10

            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
                .Text1 = strTitle(i)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .width = 7 * 10
                .BackColor = Color.White
                .NoFrame = True
            End With

            ' Stepping right places the next option beside this one; after the loop the current
            ' cell sits right of 2 女 for the era choices.
            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        Next

        Dim strWrk As String
        ' strWrk holds the first character of the era-format birth date, which is compared with
        ' the era initials below.
        strWrk = Mid(fc.d日付関係.和暦YMD(iData.生年月日, False), 1, 1)

        Dim i年号数字 As Integer
        Dim iY As Integer, iD As Integer
        ' The era year, month and day are taken as integers for the dotted date printed after the
        ' era choices.
        i年号数字 = fc.d日付関係.GetJapaneseEraYearAsNumber(iData.生年月日)
        iY = fc.d日付関係.西暦M_Int(iData.生年月日)
        iD = fc.d日付関係.西暦D_Int(iData.生年月日)

        ' Only 明, 大, 昭 and 平 are offered. A birth date whose era text starts with another
        ' character circles none of them, but its year, month and day still print.
        strTitle = New String() {"明", "大", "昭", "平"}
        For i = 0 To UBound(strTitle)

            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                If strWrk = strTitle(i) Then
                    .WithCircle = CircleSize
                Else
                    .WithCircle = 0
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
                .width = CircleSize
                .BackColor = Color.White
                .NoFrame = True
            End With

            '対象年号
            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSss, "ＭＳ ゴシック", False, False)

                ' Labels are numbered from the loop index, for example i = 2 gives 3 昭.
                .Text1 = CStr(i + 1) & " " & strTitle(i)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .width = 6 * 10
                .BackColor = Color.White
                .NoFrame = True
            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        Next

        '年
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)

            ' Year, dots, month, day and 生 are chained to the right, all at the 45 width set here.
            ' For example, era year 55, month 3, day 7 prints 55 . 3 . 7 生.
            .Text1 = CStr(i年号数字)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 4.5 * 10
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .Text1 = "."
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .Text1 = CStr(iY)
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .Text1 = "."
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .Text1 = CStr(iD)
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .Text1 = "生"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Right
        End With

        ' The cell copied below the date is moved back to left 20 to start the 職務上の事由 row.
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "職務上の事由"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 19 * 10
            .left = 2 * 10
            .height = 3 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            ' The value frame spans from 210 to about 735.2, where the 特記 box begins.
            .width = 52.5 * 10 + 0.2
            .left = 21 * 10
            .height = 3 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        strTitle = New String() {"1 職務上", "2 下船後３月以内", "3 通勤災害"}

        Dim strWidth() As Integer
        ReDim strWidth(2)

        strWidth(0) = 17 * 10
        strWidth(1) = 17.5 * 10
        strWidth(2) = 17.5 * 10

        Dim lftMax As Integer
        Dim dblL() As Integer
        ReDim dblL(2)

        ' dblL holds the fixed left of each option's circle, placed inside that option's label.
        dblL(0) = 27 * 10
        dblL(1) = 40 * 10
        dblL(2) = 60.5 * 10

        For j = 0 To UBound(strTitle)

            ' lftMax records where this option's label should start before the circle cell's left
            ' is overwritten with dblL(j). The label returns to lftMax, so its copy to the right
            ' continues the row.
            lftMax = instCell.left

            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                ' 職務上の理由 is read as an integer and matched to j + 1, so 2 circles 2 下船後３月以内; a
                ' value outside 1 to 3 circles none.
                If fc.ToInt(iData.職務上の理由, False) = j + 1 Then
                    .WithCircle = CircleSize
                Else
                    .WithCircle = 0
                End If

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
                .left = dblL(j)
                .width = CircleSize
                .BackColor = Color.White
                .NoFrame = True
            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
                .Text1 = strTitle(j)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
                .width = strWidth(j)
                .left = lftMax
                .BackColor = Color.White
                .NoFrame = True
            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        Next

        ' 286 / 47.5 is about 6.02 and is stored in an Integer, so pdF becomes 6, and each 特記 line
        ' prints at most its first 6 characters.
        pdF = 286 / 47.5

        '特記事項
        strWrk = ""
        i = 0
        ' Each set flag adds its code with a leading comma, and 特記_その他 is appended last, so the
        ' split list starts with an empty item. For example, 01公 and 10第三 with an empty その他 give
        ' items "", 01公, 10第三 and "".
        If iData.特記_01公 Then strWrk &= ",01公"
        If iData.特記_02長 Then strWrk &= ",02長"
        If iData.特記_04後保 Then strWrk &= ",04後保"
        If iData.特記_10第三 Then strWrk &= ",10第三"
        If iData.特記_16長２ Then strWrk &= ",16長２"
        If iData.特記_17上位 Then strWrk &= ",17上位"
        If iData.特記_18一般 Then strWrk &= ",18一般"
        If iData.特記_19低所 Then strWrk &= ",19低所"
        If iData.特記_20二割 Then strWrk &= ",20二割"
        If iData.特記_21高半 Then strWrk &= ",21高半"

        strWrk &= "," & iData.特記_その他
        Dim strTokki() As String

        strTokki = Split(strWrk, ",")
        i = UBound(strTokki)

        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .Text1 = "特　記"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            ' dblT is still 315 from the name row, so the 特記 header lines up with it at left 735.
            .top = dblT
            .width = 16.5 * 10
            .left = 73.5 * 10
            .height = 3 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With instCell
            .Text1 = ""
            .height = 7.5 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        ' Lines start at index 1 to skip the empty leading item and stop after three 25-high
        ' lines, which fill the 75-high box. Items past the third are not printed, and commas
        ' inside 特記_その他 split it into further items.
        i = 1
        Do
            With instCell
                .FontName = "ＭＳ ゴシック"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left

                If UBound(strTokki) >= i Then .Text1 = Mid(strTokki(i), 1, pdF)

                .height = 2.5 * 10
                .BackColor = Color.White
                .NoFrame = True
            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            i += 1
        Loop Until i > 3

        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .Text1 = "保険者"
            .Text2 = "番　号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            ' Jumps back to top 100, left 1000 by absolute values, independent of where the
            ' current cell is.
            .top = 10 * 10
            .left = 100 * 10
            .width = 10 * 10
            .height = 6 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With instCell
            .FontName = "ＭＳ ゴシック"

            .Text1 = iData.保険者番号

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 53 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        ' dblT is reused here as a horizontal position for the ratio digits, starting from 1630.
        dblT = 163 * 10

        ' blnOK means no ratio is to be circled, or one already has been. 社保, or 国保 with 高齢 or
        ' 高齢７, starts it True, and each circle below requires it to be False and sets it True once
        ' drawn.
        Dim blnOK As Boolean
        blnOK = False
        If InStr(iData.保険種類, "社保") > 0 Then
            blnOK = True
        End If

        If InStr(iData.保険種類, "国保") > 0 _
            AndAlso (iData.本人_家族 = "高齢" _
            OrElse iData.本人_家族 = "高齢７") Then

            blnOK = True
        End If

        ' With the client form's chk給付率 box checked, a 公費 claim whose 単独併用 is 1 単独 has 給付割合 set to
        ' 10 in iData itself, so 10 is circled here and iData keeps the changed value.
        If クライアントForm.chk給付率.Checked AndAlso iData.保険種類 = "公費" AndAlso iData.単独併用 = "1 単独" Then
            iData.給付割合 = 10
        End If

        '給付率
        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "給" & vbCrLf & "付"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 3 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = ""
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 10 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        ' Lays out 10, 9 and 8 left to right, each 30 wide, at 1660, 1690 and 1720, with dblT
        ' advancing to each new left.
        For i = 10 To 8 Step -1

            With instCell
                .FontName = "ＭＳ ゴシック"
                .Text1 = i
                If Not blnOK And i = iData.給付割合 Then
                    .WithCircle = CircleSize
                    blnOK = True
                End If

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
                .width = 3 * 10
                .left = dblT + 3 * 10

                dblT = .left
                .height = 3 * 10
                .BackColor = Color.White
                .NoFrame = True
            End With

            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        Next

        ' 7 starts a second line: top moves down by one cell height and left returns to 1660.
        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "7"
            If Not blnOK And 7 = iData.給付割合 Then
                .WithCircle = CircleSize
                blnOK = True
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .top = .top + .height
            .left = 166 * 10
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With instCell
            .FontName = "ＭＳ ゴシック"
            ' Any positive ratio not matched above is written in brackets and circled, for example
            ' 給付割合 6 prints (6). Zero, a negative value or an earlier match leaves ( ).
            If Not blnOK And 0 < iData.給付割合 Then
                .Text1 = "(" & iData.給付割合 & ")"
                .WithCircle = CircleSize
                blnOK = True
            Else
                .Text1 = "( )"
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 6 * 10
            .left = 169 * 10

            .height = 2.5 * 10
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        With instCell
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            .Text1 = "被保険者証・被保険者"
            .Text2 = "手帳等の記号・番号"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .top = 17 * 10
            .left = 100 * 10
            .width = 30 * 10
            .height = 10 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = iData.記号_番号
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.mid
            .width = 46 * 10
            .BackColor = Color.White
            .NoFrame = False
        End With
        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        Dim i最大長 As Integer
        ' The 32-character limit applies to the station address lines, the corporate name and the
        ' station name.
        i最大長 = 32

        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = "訪問看護ステーションの住所地及び名称"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .top = 28 * 10
            .left = 100 * 10
            .width = 70 * 10
            .height = 4 * 10
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        '--------------------------
        ' 住所
        '--------------------------
        Dim lngCnt As Integer
        ' lngCnt is the number of address lines printed, two unless the joined address fits on
        ' one.
        lngCnt = 2
        Dim stWork() As String

        Dim strWrk2 As String
        ReDim stWork(1)
        ' Prefecture, municipality and street are joined into one string before deciding how many
        ' lines it needs.
        strWrk2 = iData.訪問看護ステーションの住所地_都道府県 & iData.訪問看護ステーションの住所地_市区町村 & iData.訪問看護ステーションの住所地

        ' A filled 住所地2 always gives two lines: the joined address cut to 32 characters, then 住所地2
        ' as given. Otherwise the joined text is split only when its LenB exceeds 64.
        If "" <> iData.訪問看護ステーションの住所地2 Then
            '２行書き
            stWork(0) = Mid(strWrk2, 1, i最大長)
            stWork(1) = iData.訪問看護ステーションの住所地2

        ElseIf fc.s文字関係.LenB(strWrk2) > i最大長 * 2 Then

            'かすれるので新しい関数で対応
            Dim stTmp() As String
            ' MakeSentence breaks the text at i最大長 with vbCrLf, and items 1 and 2 are read. ReDim
            ' Preserve to upper bound 2 keeps those reads in range when fewer items come back and
            ' drops any beyond.
            stTmp = m印刷処理.MakeSentence(strWrk2, i最大長, vbCrLf, False)
            ReDim Preserve stTmp(2)


            stWork(0) = stTmp(1)
            stWork(1) = stTmp(2)
        Else
            lngCnt = 1

            '１行書
            stWork(0) = strWrk2
        End If

        ' Address lines are printed in size 6 font, 20 high, each copied below the last.
        For i = 0 To lngCnt - 1
            With instCell
                .FontName = "ＭＳ ゴシック"
                .FontSet(6, "ＭＳ ゴシック", False, False)

                .Text1 = stWork(i)
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.Over
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
                .width = 60 * 10
                .height = 2 * 10
                .BackColor = Color.White
                .NoFrame = True
            End With
            instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        Next

        With instCell
            .FontName = "ＭＳ ゴシック"
            ' The corporate name and station name are each cut to 32 characters so they fit the
            ' 700-wide area.
            .Text1 = Mid(iData.法人名, 1, i最大長)

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With instCell
            .FontName = "ＭＳ ゴシック"
            .Text1 = Mid(iData.訪問看護ステーションの名称, 1, i最大長)

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With instCell
            .FontName = "ＭＳ ゴシック"
            ' The TEL prefix is added only when a number exists, so an empty value prints a blank
            ' line.
            If "" <> iData.訪問看護ステーションのTEL Then
                .Text1 = "TEL " & iData.訪問看護ステーションのTEL
            Else
                .Text1 = ""
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.Left
            .BackColor = Color.White
            .NoFrame = True
        End With

        instCell = instCell.CellCopy(instCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

    End Sub

End Class
