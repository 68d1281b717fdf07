' Builds the print cells for a detail table of service lines under the address-exception label: an
' outer frame, a vertical title, a header row, and one row per record in yd. Each cell is made by
' CellCopy relative to an earlier cell, so positions chain from cell to cell rather than being
' computed. cell2 tracks the leftmost cell of the latest row so the next row lands under it, and
' cell3 is a bold frame laid over a group of single-digit boxes. endOfTop comes in as the bottom
' of the previous section and goes out as the bottom of this frame. Option Strict Off lets the
' record fields flow into Integer variables and Val without explicit conversions.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.fc

Partial Public Class cListRecord

    ''' <summary>
    ''' Appends cells to pDataList and moves endOfTop past the table; columnList is not used here.
    ''' ydKihon supplies the public-expense flag for all rows, and yd supplies one row per element.
    ''' </summary>
    Private Sub print様式2_7no3_給付費明細欄_住所地特例対象者(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal ydKihon As cRecord, ByVal yd() As cRecord, ByRef endOfTop As Integer)
        With Me
            Dim random As Integer
            Dim j As Integer
            Dim ii As Integer
            Dim backColor As Long
            Dim dayWidth As Short
            Dim backWidth4 As Short
            Dim backWidth6 As Short
            Dim backWidth2_2 As Short
            Dim backWidth6_2 As Short
            Dim totalWidth As Short
            Dim cell1 As c印刷_Cell
            Dim cell2 As c印刷_Cell
            Dim cell3 As c印刷_Cell
            Dim b As Boolean
            Dim Data As String
            Dim ss As String
            Dim sss() As String
            Dim myTop As Integer
            Dim myLeft As Integer
            Dim W34 As Short
            Dim 公費単位数 As Integer
            Dim ss3() As String
            Dim 公費回数 As Integer
            Dim W200 As Short

            ' GyoSu counts every element of yd, including Nothing entries, so the frame height
            ' below reserves space for each of them.
            Dim GyoSu As Integer = yd.Length

            ' Header cells are two of these tall, giving the 50-unit header that the frame height
            ' formula assumes.
            Const CELLHEIGHT As Short = 25

            ReDim sss(0)
            backColor = RGB(212, 212, 212)
            '共通項目座標設定
            myLeft = 10
            ' Leaves a 10-unit gap below the previous section.
            myTop = endOfTop + 10

            cell1 = New c印刷_Cell
            pDataList.Add(cell1)
            With cell1
                .top = myTop
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FrameBold = 5
                .left = myLeft
                .width = 100
                Select Case 交換情報識別番号
                    Case "7131", "7132", "71R1", "8171"   '施設サービス
                        ' Height is 50 for the header plus 42 per row, matching the header and row
                        ' cells below; for example, 3 rows give 50 + 126 = 176.
                        .height = 50 + 42 * GyoSu
                End Select
            End With
            cell2 = cell1
            ' The caller gets the frame bottom as its new top, whatever the row loop later draws.
            endOfTop = cell1.top + cell1.height
            Data = ""
            ' Both titles are six characters long, which the six single-character cells below rely
            ' on, since Data.Chars(5) is the last index read.
            If 交換情報識別番号 = num識別番号.様式二の三 OrElse 交換情報識別番号 = num識別番号.様式七の三 Then
                Data = "事業費明細欄"
            Else
                Data = "給付費明細欄"
            End If

            ' The vertical title starts 20 units below the frame top.
            random = cell1.top + 20

            ' Copies in place from the frame and then reshapes it into a 34x25 unframed cell
            ' holding the first title character.
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With cell1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .top = random
                .height = 25
                .width = 34
                .Fontsize = 6
                .Text1 = Data.Chars(0)
            End With
            ' Each downward copy stacks the next title character 25 units lower, spelling the
            ' title top to bottom.
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = Data.Chars(1)
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = Data.Chars(2)
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = Data.Chars(3)
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = Data.Chars(4)
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = Data.Chars(5)

            ' Starts a second title column 5 units right of the first, reset to the same top; its
            ' first cell is left blank.
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .left = .left + 5
                .top = random
                .width = 20
                .Text1 = ""
                .direction = 0
            End With
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "対"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "象"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "者"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "）"
            ' direction is set to 1 only on the parenthesis cells, while the character cells use
            ' 0.
            cell1.direction = 1
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = ""

            ' Third title column, 10 units further right, starting with the opening parenthesis.
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .left = .left + 10
                .top = random
                .width = 20
                .Text1 = "（"
                .direction = 1
            End With
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.direction = 0
            cell1.Text1 = "住"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "所"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "地"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "特"
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            cell1.Text1 = "例"

            '各セルの幅の設定
            W200 = 330
            ' Every digit box is 34 wide, so each column width below is a multiple of the box
            ' count it holds (6, 4, 2, 6, 2, 6).
            W34 = 34
            backWidth6 = W34 * 6
            backWidth4 = W34 * 4
            dayWidth = W34 * 2
            totalWidth = W34 * 6
            backWidth2_2 = W34 * 2
            backWidth6_2 = W34 * 6

            'サービス内容
            cell1 = cell1.CellCopy(cell2, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .width = W200
                .height = CELLHEIGHT * 2
                .Text1 = "サービス内容"
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            ' cell2 now marks the leftmost header cell; each row is copied downward from it.
            cell2 = cell1
            'サービスコード
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .width = backWidth6
                .Text1 = "サービスコード"
            End With

            '単位数
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .width = backWidth4
                .Text1 = "単位数"
            End With
            '日数回数
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .width = dayWidth
                .Text1 = "回数"
            End With
            'サービス単位数
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .Fontsize = 7
                .width = totalWidth
                .Text1 = "サービス単位数"
            End With
            '公費
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            ' Two text lines are used because this narrow 68-wide cell cannot fit the label on one
            ' line.
            With cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 5
                .width = backWidth2_2
                .Text1 = "公費分"
                .Text2 = " 回数 "
            End With
            'サービス単位数
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .width = backWidth6_2
                .Text1 = "公費対象単位数"
            End With
            '所在保険者
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .width = 140
                .Text1 = " 施設所在 "
                .Text2 = "保険者番号"
            End With
            '摘要
            cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
            With cell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                ' The last column stretches from its left edge to the printable width, so the
                ' table always reaches the page's right margin.
                .width = m共通情報.printWidth - .left
                .Text1 = "摘要"
            End With

            For ii = 0 To GyoSu - 1
                ' A missing row draws nothing, and the next row moves up to fill its place.
                If yd(ii) Is Nothing Then Continue For

                ' b records whether the row has a service name and is passed to each digit-box
                ' conversion below.
                If yd(ii).サービス名称 = "" Then
                    b = False
                Else
                    b = True
                End If
                ' Copies below cell2, the previous row's name cell or the header at first, so rows
                ' stack downward.
                cell1 = cell1.CellCopy(cell2, pDataList, en.印刷セル_コピー方向.下, 1)
                '名称
                With cell1
                    .FontName = "ＭＳ ゴシック"
                    ss = Trim(yd(ii).サービス名称)
                    ' The font shrinks as the trimmed name grows; a 16-character name falls in the
                    ' 15 to 17 band and prints at size 5.
                    If Len(ss) <= 14 Then
                        .Fontsize = 6
                    ElseIf Len(ss) <= 17 Then
                        .Fontsize = 5
                    Else
                        .Fontsize = 4
                    End If
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .height = 42

                    .Text1 = yd(ii).サービス名称
                    ' Names over 44 bytes are split: Text1 takes the part returned for a 44
                    ' half-width limit, and Text2 takes the rest, starting just after Text1's
                    ' length.
                    If s文字関係.ByteLengthFromString(ss) > 44 Then
                        .Text1 = s文字関係.Mid_半角文字数指定(ss, 44, False)
                        .Text2 = Mid(ss, .Text1.Length + 1)
                    Else
                        .Text1 = ss
                    End If
                End With
                ' Saves this row's name cell so the next row is placed beneath it.
                cell2 = cell1

                'サービスコード項目
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With
                ' cell3 is a same-position copy that is later resized into the bold frame around a
                ' group of digit boxes.
                cell3 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                ' Zero width makes the first rightward copy start at this cell's left edge, so the
                ' digit boxes fill the column exactly.
                cell1.width = 0
                For j = 1 To 6
                    cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With cell1
                        .FrameBold = 1
                        .width = W34
                        ' Takes character j of the service type code joined with the item code,
                        ' giving one character per box across six boxes.
                        .Text1 = Mid(yd(ii).サービス種類コード & yd(ii).サービス項目コード, j, 1)
                    End With
                Next j
                ' The first bold frame spans two boxes, and the frame copied to the right of it
                ' spans the remaining four.
                cell3.width = W34 * 2
                pDataList.Add(cell3)
                cell3 = cell1.CellCopy(cell3, pDataList, en.印刷セル_コピー方向.右, 1)
                cell3.width = W34 * 4
                '単位数項目
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .FrameBold = 5
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = backWidth4
                End With
                cell3 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                cell1.width = 0

                ' Splits the unit count into four box strings; the box text is set only when the
                ' value is nonzero, so a zero leaves the boxes empty.
                ss3 = m共通情報.数値_枠_変換(4, yd(ii).単位数, b)
                For Each ss In ss3
                    cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With cell1
                        .FrameBold = 1
                        .width = W34
                        If Val(yd(ii).単位数) <> 0 Then .Text1 = ss
                    End With
                Next
                pDataList.Add(cell3)

                '日数回数項目
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .FrameBold = 5
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = dayWidth
                End With
                cell3 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                cell1.width = 0

                ' The count's two boxes get their text whether or not it is zero.
                ss3 = m共通情報.数値_枠_変換(2, yd(ii).日数_回数, b)
                For Each ss In ss3
                    cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With cell1
                        .FrameBold = 1
                        .width = W34
                        .Text1 = ss
                    End With
                Next
                pDataList.Add(cell3)
                'サービス単位数
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .FrameBold = 5
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = totalWidth
                End With
                cell3 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                cell1.width = 0

                ' The service units use six boxes, and their text is set whatever the value.
                ss3 = m共通情報.数値_枠_変換(6, yd(ii).サービス単位数, b)
                For Each ss In ss3
                    cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With cell1
                        .FrameBold = 1
                        .width = W34
                        .Text1 = ss
                    End With
                Next
                pDataList.Add(cell3)

                '公費1回数
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .FrameBold = 5
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = backWidth2_2
                End With
                cell3 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                cell1.width = 0

                ' The header's public-expense flag picks which of the row's three public-expense
                ' day/count fields fills this column.
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        公費回数 = yd(ii).公費1対象日数_回数
                    Case 2
                        公費回数 = yd(ii).公費2対象日数_回数
                    Case 3
                        公費回数 = yd(ii).公費3対象日数_回数
                End Select
                ss3 = m共通情報.数値_枠_変換(2, 公費回数, b)
                For Each ss In ss3
                    cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With cell1
                        .FrameBold = 1
                        .width = W34
                        ' A zero public count leaves the two boxes blank.
                        If Val(公費回数) <> 0 Then .Text1 = ss
                    End With
                Next
                pDataList.Add(cell3)

                '公費1サービス単位
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .FrameBold = 5
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = backWidth6_2
                End With
                cell3 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                cell1.width = 0

                ' The same flag picks the matching public-expense service-unit field.
                Select Case ydKihon.公費識別フラグ
                    Case 1
                        公費単位数 = yd(ii).公費1対象サービス単位数
                    Case 2
                        公費単位数 = yd(ii).公費2対象サービス単位数
                    Case 3
                        公費単位数 = yd(ii).公費3対象サービス単位数
                End Select

                ss3 = m共通情報.数値_枠_変換(6, 公費単位数, b)
                For Each ss In ss3
                    cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                    With cell1
                        .FrameBold = 1
                        .width = W34
                        ' A zero public unit total leaves its six boxes blank.
                        If 公費単位数 <> 0 Then .Text1 = ss
                    End With
                Next
                pDataList.Add(cell3)
                '所在保険者
                cell1 = cell1.CellCopy(cell3, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    .width = 140
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .Text1 = yd(ii).施設所在保険者番号
                End With
                '摘要
                cell1 = cell1.CellCopy(cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With cell1
                    ' The remarks cell extends to the printable width, as the header's remarks
                    ' cell does.
                    .width = m共通情報.printWidth - .left
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .Text1 = yd(ii).摘要
                End With
            Next
        End With
    End Sub
End Class
