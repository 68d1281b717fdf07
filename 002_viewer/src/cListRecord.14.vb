' Lays out two blocks of a printed form as a flat list of c印刷_Cell objects, each positioned in
' print coordinates. Both routines receive the same pDataList and an endOfTop reference: they
' start drawing a little below the incoming endOfTop and write back a new bottom for the next
' block. Almost every cell is produced by CellCopy from a neighbouring cell (right, below or at
' the same spot), so each cell's position depends on the cell copied before it. Label texts and
' row counts switch on the record's exchange-information identifier.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Collections.Generic
Partial Public Class cListRecord
    ''' <summary>
    ''' Draws the admission and discharge date rows, the actual-days and days-out boxes, and the
    ''' before/after situation option rows. bd, gd and leftIN1 are measured while the date digits
    ''' are laid out, and later rows use them as widths, so the date rows must be built first.
    ''' </summary>
    Private Sub print様式6_8_9_基本情報_入居年月日(ByRef pDataList As List(Of c印刷_Cell), yd As cRecord, ByRef endOfTop As Integer)
        Dim i As Integer
        Dim lineItemMaxCount As Integer
        Dim py1 As String
        Dim tx1 As String
        Dim pm1 As String
        Dim td1 As String
        Dim w1 As DateTime, w2 As DateTime
        Dim ybase As New c印刷_Cell
        Dim bd As Integer, gd As Integer, leftOUT1 As Integer
        Dim jiritsu As Boolean = False
        ' jiritsu selects the 様式九 layout, which adds a main-diagnosis cell and uses its own label
        ' widths and option heights.
        If yd._交換情報識別番号 = num識別番号.様式九 Or yd._交換情報識別番号 = num識別番号.様式九_平成24年以降 Or yd._交換情報識別番号 = num識別番号.様式九の二 Then jiritsu = True

        ' The value 10 is used below as the left margin of the first label cell.
        lineItemMaxCount = 10

        ybase = New c印刷_Cell

        pDataList.Add(ybase)
        With ybase
            .top = endOfTop + 10
            .FrameBold = 5 '実線枠
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .left = lineItemMaxCount
            .width = 90
            Select Case yd._交換情報識別番号
                ' For these four identifiers the labels read 入所/退所 with height 60; every other
                ' identifier gets 入居/退居 with height 80.
                Case "7183", "7194", "7195", "7196"
                    .height = 60
                    .Text1 = "入所"
                Case Else
                    .height = 80
                    .Text1 = "入居"
            End Select
            .Text2 = "年月日"
        End With
        ' yh1 keeps the first label cell so that the diagnosis or situation row can later be
        ' copied directly below it.
        Dim yh1 As c印刷_Cell = ybase
        Dim ych1 As c印刷_Cell
        Dim ych2 As c印刷_Cell
        ' leftIN1 starts as the row's left edge and becomes an offset at the third digit cell.
        Dim leftIN1 As Integer = ybase.left
        Dim gengo As String = Nothing

        ' The date is expected as YYYYMMDD, for example "20190501", which becomes 2019/05/01
        ' 00:00:00. When the field is empty, w1 keeps its default DateTime and gengo stays
        ' Nothing, so no era is circled.
        If "" <> yd.入所_院_年月日 Then
            py1 = Left(yd.入所_院_年月日, 4)
            pm1 = Mid(yd.入所_院_年月日, 5, 2)
            td1 = Mid(yd.入所_院_年月日, 7, 2)
            w1 = CDate(py1 & "/" & pm1 & "/" & td1 & " 00:00:00")
            gengo = fc.d日付関係.Get元号(w1)
        End If

        ' The era block is 135 wide. The two era choices below are stacked in half-height rows
        ' inside it.
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .Fontsize = 8
            .width = 135
        End With

        ych1 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With ych1
            .NoFrame = True
            .Fontsize = 7
            .width = 45
            ' Half of the block height (60→30 or 80→40) lets the 平成 and 令和 lines fit one above the
            ' other.
            .height = .height \ 2
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = "１."
            ' The era number whose name matches the admission date's era gets a circle drawn
            ' around it.
            If gengo = "平成" Then .WithCircle = 16
        End With
        ' The era-name cell takes the rest of the 135-wide block: 135 - 45 = 90.
        With ych1.CellCopy(ych1, pDataList, en.印刷セル_コピー方向.右, 1)
            .width = ybase.width - .width
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "平成"
        End With
        ych1 = ych1.CellCopy(ych1, pDataList, en.印刷セル_コピー方向.下, 1)
        With ych1
            .Text1 = "２."
            If gengo = "令和" Then .WithCircle = 16
        End With
        ych1 = ych1.CellCopy(ych1, pDataList, en.印刷セル_コピー方向.右, 1)
        With ych1
            .width = ybase.width - .width
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "令和"
        End With
        ' ych2 is a framed 90-wide cell created before the digits and used as the template for the
        ' divider cells that follow them.
        ych2 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ych2
            .FrameBold = 5 '実線枠
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 90
        End With
        If isNullDate(w1) Then
            tx1 = "  年  月  日"
        Else
            ' Takes nine characters from the third position onward and prints them one per digit
            ' cell. An empty date prints the "  年  月  日" skeleton instead, so the boxes still show
            ' the unit labels.
            tx1 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(w1), 3, 9)
        End If

        ' Nine 45-wide cells hold two year digits, 年, two month digits, 月, two day digits and 日.
        For i = 1 To 9 ' 12だけど、もう変える必要はなさそう
            ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
            With ybase
                .width = 45
                .FrameBold = 1
                .Text1 = Mid(tx1, i, 1)
            End With
            ' At the third cell, leftIN1 becomes that cell's left minus the row's left edge (10).
            ' This distance is used later as the width of the lower labels.
            If i = 3 Then  ' 西暦は4桁だけど、 元号の場合は2桁しかないので
                leftIN1 = ybase.left - leftIN1
            End If
        Next i
        ' ych2 is appended again after the nine digit cells, so it comes later in the list than
        ' they do.
        pDataList.Add(ych2)
        ' The five copies alternate in width: 90/2=45, 45*2=90, 45, 90, 45. Each step halves or
        ' doubles the previous copy's width.
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width / 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width * 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width / 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width * 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width / 2

        ybase = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .FrameBold = 5 '実線枠
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .width = 90

            Select Case yd._交換情報識別番号
                Case "7183", "7194", "7195", "7196"
                    .height = 60
                    .Text1 = "退所"
                Case Else
                    .height = 80
                    .Text1 = "退居"
            End Select
            .Text2 = "年月日"
        End With

        If "" <> yd.退所_院_年月日 Then
            py1 = Left(yd.退所_院_年月日, 4)
            pm1 = Mid(yd.退所_院_年月日, 5, 2)
            td1 = Mid(yd.退所_院_年月日, 7, 2)
            w2 = CDate(py1 & "/" & pm1 & "/" & td1 & " 00:00:00")
        End If

        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .Fontsize = 8
            ' With a discharge date, the first two characters of the Japanese year-month string
            ' are shown. Without one, the era of the billing month Me.年月 is shown, so the cell is
            ' never blank.
            If Not isNullDate(w2) Then
                .Text1 = Mid(fc.d日付関係.和暦YM(w2), 1, 2)
            Else
                .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(Me.年月))
            End If

            .width = 90
        End With
        ych2 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ych2
            .FrameBold = 5 '実線枠
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .width = 90
        End With
        ' Same nine-character split as the admission date, here for the discharge date.
        If isNullDate(w2) Then
            tx1 = "  年  月  日"
        Else
            tx1 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(w2), 3, 9)
        End If

        For i = 1 To 9
            ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
            With ybase
                .width = 45
                .FrameBold = 1
                .Text1 = Mid(tx1, i, 1)
            End With
            Select Case i
                Case 3
                    ' bd is the third discharge-digit cell's left minus leftIN1. It later sets the
                    ' width of the diagnosis text cell (bd - 10).
                    bd = ybase.left - leftIN1
                Case 5, 6, 7
                    ' gd sums the widths of digit cells 5 to 7, which is 3 × 45 = 135. It is used
                    ' as the width of the 様式九 situation label.
                    gd = gd + ybase.width
                Case Else

            End Select

        Next i
        pDataList.Add(ych2)
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width / 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width * 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width / 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width * 2
        ych2 = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        ych2.width = ych2.width / 2

        ybase = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .FrameBold = 5 '実線枠
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 150

            Select Case yd._交換情報識別番号
                Case "7183", "7194", "7195", "7196"
                    .Text1 = "入所"
                Case Else
                    .Text1 = "入居"
            End Select
            .Text1 = .Text1 & "実日数"
        End With
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        ybase.width = 90
        ' ych2 is a full 90-wide framed cell at the same spot. The two 45-wide digit cells are
        ' laid on top of it.
        ych2 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With ybase
            .FrameBold = 1 '実線枠
            .width = .width / 2
            ' The tens digit is hidden when it is "0": "05" prints as blank and "5", "10" as "1"
            ' and "0". The units digit is hidden only for "00", so zero days leaves both boxes
            ' empty.
            If "0" <> Mid(yd.入所_院_実日数, 1, 1) Then

                .Text1 = Mid(yd.入所_院_実日数, 1, 1)
            End If
        End With
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            If yd.入所_院_実日数 <> "00" Then
                .Text1 = Mid(yd.入所_院_実日数, 2, 1)
            End If
        End With
        pDataList.Add(ych2)
        ybase = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .FrameBold = 5 '実線枠
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 150
            .Text1 = "外泊日数"

        End With
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        ybase.width = 90
        ych2 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With ybase
            .FrameBold = 1 '実線枠
            .width = .width / 2
            ' Days out follows the same two-digit rule: a leading "0" is dropped and "00" shows
            ' nothing.
            If "0" <> Mid(yd.外泊日数, 1, 1) Then
                .Text1 = Mid(yd.外泊日数, 1, 1)
            End If
        End With
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            If yd.外泊日数 <> "00" Then
                .Text1 = Mid(yd.外泊日数, 2, 1)
            End If
        End With
        pDataList.Add(ych2)
        ' This adds another same-position copy of the last digit cell before the filler cell to
        ' the right is made from ych2.
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        '-----------------------------------

        ybase = ybase.CellCopy(ych2, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .width = printWidth - .left
        End With

        ' カニカマの部分
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
        ' This cell has a negated height and line attribute on, at the same place as the filler
        ' that runs to printWidth.
        With ybase
            .FrameBold = 2 '実線枠
            .AttrLine = True   ' 枠が常につながっている場合は、あらかじめ枠は書いておくと良い
            .height = 0 - .height
        End With
        ' left2 is the right edge of that full-width cell. The non-様式九 option area uses it as its
        ' right limit.
        Dim left2 As Integer = ybase.left + ybase.width

        Dim cs() As String


        Dim cr() As String
        ' The prior-situation options are matched by their leading digit, 1 to 9, against 中止理由コード.
        cs = New String() { _
         "１．居宅" _
        , "２．医療機関" _
        , "３．介護老人福祉施設" _
        , "４．介護老人保健施設" _
        , "５．介護療養型医療施設" _
        , "６．認知症対応型共同生活介護" _
        , "７．特定施設入居者生活介護" _
        , "８．その他" _
        , "９．介護医療院" _
        }
        ' The post-discharge options have no entry numbered 2. Their leading digit is compared
        ' with 退所_院_後の状態コード.
        cr = New String() { _
         "１．居宅", _
        "３．医療機関入院", _
        "４．死亡", _
        "５．その他", _
        "６．介護老人福祉施設入所", _
        "７．介護老人保健施設入所", _
        "８．介護療養型医療施設入院", _
        "９．介護医療院入所" _
        }

        Dim halfMaxCnt2 As Integer
        Dim tbase2 As New c印刷_Cell
        Dim tc2() As String

        If yd._交換情報識別番号 = num識別番号.様式九 Or yd._交換情報識別番号 = num識別番号.様式九_平成24年以降 Or yd._交換情報識別番号 = num識別番号.様式九の二 Then
            ' The 様式九 layout puts a 主傷病 label below the first label cell. The label is as wide as
            ' leftIN1, so it ends at the third admission-digit cell.
            ybase = ybase.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.下, 1)
            With ybase
                .height = 60
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .Text1 = "主傷病"
                .width = leftIN1
            End With

            tbase2 = ybase
            ' The diagnosis is wrapped at 28 and resized to three slots. Only slots 1 and 2 are
            ' printed, and resizing keeps a short result from failing on those indexes. Any text
            ' past the third slot is dropped.
            tc2 = MakeSentence(yd.主傷病, 28, vbCrLf, False)
            ReDim Preserve tc2(2)
            ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
            With ybase
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = tc2(1)
                .Text2 = tc2(2)
                ' The diagnosis text spans to 10 short of the bd offset.
                .width = bd - 10
                .Fontsize = 5
            End With
            ' The next cell to the right becomes the prior-situation label in the 様式九 layout.
            ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
            ybase.Fontsize = 6

        Else
            ybase = ybase.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.下, 1)
        End If

        With ybase
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            Select Case yd._交換情報識別番号
                Case "7183", "7194", "7195", "7196"
                    .Text1 = "入所"
                Case Else
                    .Text1 = "入居"
            End Select
            .Text1 = .Text1 & "前の状況"


            ' In the 様式九 layout the label is gd wide (135) and sits after the diagnosis. In other
            ' layouts it takes leftIN1 directly below the first label.
            If yd._交換情報識別番号 = num識別番号.様式九 Or yd._交換情報識別番号 = num識別番号.様式九_平成24年以降 Or yd._交換情報識別番号 = num識別番号.様式九の二 Then
                .width = gd
            Else
                .width = leftIN1
            End If
        End With

        ' In other layouts this label is both the row base and the anchor that the post-discharge
        ' row is copied below. In 様式九, tbase2 is still the diagnosis label.
        If Not jiritsu Then
            ybase.height = 70
            tbase2 = ybase
        End If

        endOfTop = ybase.top + ybase.height + 10

        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            If jiritsu Then
                ' The option area fills what is left of the row. In 様式九 that is printWidth minus
                ' the three widths used so far; otherwise it runs to left2.
                .width = printWidth - (leftIN1 + bd + gd)
            Else
                .width = left2 - ybase.left
            End If
        End With

        ' This is the index where the options wrap to a second line. Non-様式九 puts six options on
        ' the first line and three below; 様式九 puts five and four.
        halfMaxCnt2 = 6
        If jiritsu Then halfMaxCnt2 = 5
        For i = 0 To cs.Length - 1
            If i = 0 Then
                ' The first marker starts 10 inside the option area. leftOUT1 records that left so
                ' the wrapped line can start at the same x.
                yh1 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With yh1
                    .left = .left + 10
                End With
                leftOUT1 = yh1.left
            ElseIf i = halfMaxCnt2 Then
                yh1 = yh1.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.下, 1)
                yh1.left = leftOUT1
            Else
                yh1 = yh1.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With yh1
                .Fontsize = 6
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                ' The marker cell is 10 wide and shows the option's number. A matching code
                ' circles it.
                .Text1 = StrConv(Mid(cs(i), 1, 1), VbStrConv.Wide)
                ' Val of the stored code is compared with the option's leading digit. An empty or
                ' non-numeric code gives 0, which matches none.
                If Val(yd.中止理由コード) = CInt(Left(cs(i), 1)) Then  ' 中止理由に合致するか否か
                    .WithCircle = 15
                End If
                .width = 10
                If jiritsu Then
                    .height = 30
                    ' 様式九 option rows are 30 high with font 5; other layouts use 35 and font 6.
                    .Fontsize = .Fontsize - 1
                Else
                    .height = 35
                End If
            End With
            yh1 = yh1.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.右, 1)
            With yh1
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                If jiritsu Then
                    Select Case i
                        Case 0
                            .width = 70
                        Case 2, 3, 4
                            .width = 180
                        Case 5, 6
                            .width = 250
                        Case Else
                            .width = 110
                    End Select
                Else
                    Select Case i
                        Case 0, 7
                            .width = 100
                        Case 1
                            .width = 120
                        Case 2
                            .width = 220
                        Case 3
                            .width = 220
                        Case 4
                            .width = 240
                        Case 5
                            .width = 220
                        Case Else
                            .width = 280

                    End Select
                End If

                ' Mid from position 3 skips the number and its separator, so "１．居宅" prints as
                ' ".居宅" beside the marker.
                .Text1 = "." & Mid(cs(i), 3)
            End With
        Next i

        ' The post-discharge label goes below tbase2: the diagnosis label in 様式九, otherwise the
        ' prior-situation label.
        ybase = ybase.CellCopy(tbase2, pDataList, en.印刷セル_コピー方向.下, 1)
        With ybase
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            Select Case yd._交換情報識別番号
                Case "7183", "7194", "7195", "7196"
                    .Text1 = "退所"
                Case Else
                    .Text1 = "退居"
            End Select
            .Text1 = .Text1 & "後の状況"
        End With

        yh1 = ybase
        ' This endOfTop replaces the value set after the prior-situation label. The caller
        ' continues 10 below the post-discharge label.
        endOfTop = ybase.top + ybase.height + 10
        ybase = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybase
            .width = printWidth - .left
        End With

        ych2 = ybase
        ' With eight options, wrapping at index 7 leaves seven on the first line and one on the
        ' second.
        halfMaxCnt2 = 7

        For i = 0 To cr.Length - 1
            If i = 0 Then
                yh1 = ybase.CellCopy(ybase, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With yh1
                    .left = .left + 10
                End With
                leftOUT1 = yh1.left
            ElseIf i = halfMaxCnt2 Then
                yh1 = yh1.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.下, 1)
                yh1.left = leftOUT1
            Else
                yh1 = yh1.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With yh1
                .Fontsize = 6
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .Text1 = StrConv(Mid(cr(i), 1, 1), VbStrConv.Wide)
                If Val(yd.退所_院_後の状態コード) = CInt(Left(cr(i), 1)) Then
                    .WithCircle = 15
                End If
                .width = 10
                If jiritsu Then
                    .height = 30
                Else
                    .height = 35
                End If
            End With
            yh1 = yh1.CellCopy(yh1, pDataList, en.印刷セル_コピー方向.右, 1)
            With yh1
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                Select Case i
                    Case 0, 2, 3
                        .width = 100
                    Case 1
                        .width = 180
                    Case Else
                        ' Options after index 3 get width 300. Options 0, 2 and 3 use 100, and
                        ' option 1 uses 180.
                        .width = 300
                End Select
                .Text1 = "." & Mid(cr(i), 3)
            End With
        Next i
        ' The post-discharge area cell is appended again after its option cells.
        pDataList.Add(ych2)
    End Sub
    ''' <summary>
    ''' Draws the basic-summary table: a tall left label, a header row with type and content
    ''' columns, then one row per record in ydKihonTekiyo. The rows stack downward from the type
    ''' header.
    ''' </summary>
    Private Sub print様式4_9_基本摘要情報欄(ByRef pDataList As List(Of c印刷_Cell), ydKihonTekiyo() As cRecord, ByRef endOfTop As Integer)
        Dim fontsizeMax As Long
        Dim maxCount As Integer
        Dim kougaku_hp As Integer
        Dim left As Integer
        Dim ybTekiyo As c印刷_Cell
        Dim ybContent As c印刷_Cell

        Dim top As Integer

        Dim I As Integer
        Dim tekiyoLen As Integer = ydKihonTekiyo.Length

        ' 設定
        kougaku_hp = 35 ' 各行の上半分の行の高さ
        ' Each data row is 50 high and sits under the 35-high header row.
        maxCount = 50 '  １行の高さ
        fontsizeMax = RGB(212, 212, 212)    ' 背景色になる色

        left = 10
        top = endOfTop + 10

        ybTekiyo = New c印刷_Cell

        pDataList.Add(ybTekiyo)

        With ybTekiyo
            .top = top
            .left = left
            .width = 170
            ' The label height uses the instance's identifier. For 7157 and 7158 it is 35 + 50 =
            ' 85 (one data row); otherwise it is 35 + 100 = 135 (two rows). It does not depend on
            ' the record count.
            Select Case 交換情報識別番号
                Case "7157", "7158"
                    .height = kougaku_hp + maxCount
                Case Else
                    .height = kougaku_hp + maxCount * 2
            End Select
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .Text1 = "基本摘要"
        End With

        ' endOfTop is set to the label's bottom with no margin. The loop below does not change it.
        endOfTop = ybTekiyo.top + ybTekiyo.height

        ybTekiyo = ybTekiyo.CellCopy(ybTekiyo, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybTekiyo
            .width = 260
            .height = kougaku_hp
            .Fontsize = 6
            .Text1 = "摘要種類"
        End With
        ' ybContent tracks the type-column cell of the most recent row. Each new row is copied
        ' below it.
        ybContent = ybTekiyo
        ybTekiyo = ybTekiyo.CellCopy(ybTekiyo, pDataList, en.印刷セル_コピー方向.右, 1)
        With ybTekiyo
            .width = printWidth - .left
            .Text1 = "内容"
        End With
        ' An empty array prints only the header and the label.
        For I = 0 To tekiyoLen - 1
            ' The framed 260-wide type cell spans the row and frames the two code boxes drawn over
            ' it.
            ybTekiyo = ybTekiyo.CellCopy(ybContent, pDataList, en.印刷セル_コピー方向.下, 1)
            With ybTekiyo
                .FrameBold = 5 '実線枠
                .width = 260
                .height = maxCount
                ' また元の場所に戻って今度は１行目。
            End With
            ybContent = ybTekiyo
            '２行目
            ybTekiyo = ybTekiyo.CellCopy(ybContent, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With ybTekiyo
                .FrameBold = 1 '実線枠
                .width = 130
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                ' The two-character type code is split into two 130-wide boxes, one character
                ' each.
                .Text1 = Mid(ydKihonTekiyo(I).基本摘要情報_摘要種類コード, 1, 1)
            End With
            ybTekiyo = ybTekiyo.CellCopy(ybTekiyo, pDataList, en.印刷セル_コピー方向.右, 1)
            With ybTekiyo
                .width = 130
                .Text1 = Mid(ydKihonTekiyo(I).基本摘要情報_摘要種類コード, 2, 1)
            End With
            ybTekiyo = ybTekiyo.CellCopy(ybTekiyo, pDataList, en.印刷セル_コピー方向.右, 1)
            With ybTekiyo
                .FrameBold = 5 '実線枠
                ' The content cell runs from the type column to printWidth and holds the record's
                ' text, left-aligned.
                .width = printWidth - .left
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = ydKihonTekiyo(I).基本摘要情報_内容
            End With
        Next

    End Sub


End Class
