' Builds the print cells for a bordered table of 特定入所者介護サービス費 and appends them to the shared
' pDataList. A tall frame down the left holds the section title, one character per cell. To its
' right come a header row, one row per ydTokutei entry, a totals row and a double-height claim
' row. Each column keeps a reference to its newest cell, so the next row is placed by copying
' downward from it. Amounts are split by m共通情報.数値_枠_変換 into one character per box and then
' outlined by a bold frame spanning the boxes.
Option Strict Off
Option Explicit On

Imports FCLib
Partial Public Class cListRecord


    ''' <summary>
    ''' ydTokutei supplies one table row per element, and its length sets the frame height.
    ''' i特定入居者99Record supplies every total and claim amount. iPerPageNo1名中 decides whether the
    ''' insurance claim digits are written.
    ''' </summary>
    Private Sub Print様式3_4_8_9_特定入所者介護サービス費(ByRef pDataList As List(Of c印刷_Cell),
                                                              ByRef columnList() As Short,
                                                              ByVal ydKihon As cRecord, ByVal ydSyukei As cRecord,
                                                              ByVal ydTokutei() As cRecord,
                                                              ByRef endOfTop As Integer,
                                                              i特定入居者99Record As cRecord, iPerPageNo1名中 As Integer)

        Dim i, j, k As Integer
        Dim mC As c印刷_Cell
        Dim keiC As c印刷_Cell
        Dim indizC As c印刷_Cell
        Dim tannkaC As c印刷_Cell
        Dim kanndoC As c印刷_Cell
        Dim nissuC As c印刷_Cell
        Dim hiyouC As c印刷_Cell
        Dim hokenC As c印刷_Cell
        Dim kouhiNissuC As c印刷_Cell
        Dim kouhiC As c印刷_Cell
        Dim riyouC As c印刷_Cell
        Dim cellhoriuserhutann As c印刷_Cell
        Dim saviuserhutann As c印刷_Cell
        Dim ydTok As cRecord
        Dim keta, columnX As Integer, save_i As Integer
        Dim Lrirekiflg As Boolean
        Dim kokuhihiyou, hokeniryou, hokenhihiyou As Integer


        Dim flgnisuu, flgNissuu As Boolean
        Dim hokenseikyuu As Integer
        Dim kouhinissuu As Integer
        Dim itiwari As Integer
        ' Width in boxes of the user-burden column and of every amount printed in it. The
        ' certificate variants tested below widen it from 5 to 6 boxes, e.g. 6 × 36 = 216 instead
        ' of 180.
        Dim RIYOUCOL As Integer = 5

        If PropRes.Is様式三_証明書 OrElse PropRes.Is様式四_証明書 OrElse PropRes.Is様式八_証明書 OrElse PropRes.Is様式九_証明書 Then
            RIYOUCOL = 6
        End If

        cellhoriuserhutann = New c印刷_Cell
        ' keta is the number of data rows and drives the frame height and the stretched cells used
        ' for the six listed exchange codes.
        keta = ydTokutei.Length
        columnX = 10
        mC = New c印刷_Cell
        pDataList.Add(mC)
        With mC
            .top = endOfTop
            .FrameBold = 5
            .left = columnX + 0
            .width = 50
            ' The frame height 54 × (keta + 4) leaves room for the header row, keta data rows, the
            ' totals row and the double-height claim row, so 3 rows give 54 × 7 = 378.
            .height = 54 * (keta + 4)
        End With
        keiC = mC
        ' endOfTop is ByRef, so the caller gets the table's bottom edge before any inner cell
        ' exists; nothing later in this method moves it again.
        endOfTop = mC.top + mC.height
        ' The same-position copy becomes the first title-character cell, while keiC keeps the
        ' frame itself as the anchor for the header row to its right.
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)

        With mC
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .Text1 = "特"
            ' Twelve stacked characters follow. Below four rows the 25-high cells fit inside the
            ' frame, e.g. 3 rows give 5 + 12 × 25 = 305 within 378. Taller frames take 30-high
            ' cells starting 20 down.
            If keta < 4 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .top = .top + 5
                .height = 25
            Else
                .top = .top + 20
                .height = 30
            End If
        End With
        ' Each downward copy stacks the next character directly under the previous one, keeping
        ' its font and height.
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "定"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "入"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "所"

        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "者"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "介"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "護"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "サ"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "｜"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "ビ"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "ス"
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Text1 = "費"


        ' From here columnX is the width of one digit box, and every column width below is a
        ' multiple of it.
        columnX = 36

        ' The header row starts to the right of the title frame at its top and is one 54-high row.
        ' Every further header is copied to the right of the previous one, inheriting font, height
        ' and bold frame unless overridden.
        mC = mC.CellCopy(keiC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .FrameBold = 5

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .height = 54
            .width = 254
            .Text1 = "サービス内容"
        End With
        ' After each header a variable is set to that header cell, and in the row loop it is
        ' reassigned to the newest frame in that column. Columns and variables pair by these
        ' assignments, e.g. tannkaC holds the service-code column and kanndoC the unit-cost
        ' column.
        indizC = mC
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .width = columnX * 6
            .Text1 = "サービスコード"
        End With
        tannkaC = mC

        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .width = columnX * 4
            .Text1 = "費用単価(円)"
        End With
        kanndoC = mC
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .Text1 = "負担限度額"
        End With
        nissuC = mC

        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .width = columnX * 2
            .Text1 = "日数"
        End With
        hiyouC = mC

        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .width = columnX * 6
            .Text1 = "費用額(円)"
        End With
        hokenC = mC

        ' The insurance-portion header inherits the 216 width of the cost header before it.
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .Text1 = "保険分"
        End With
        kouhiNissuC = mC

        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)

        With mC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 4
            .width = columnX * 2
            .Text1 = "公費日数"

        End With
        kouhiC = mC

        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .width = columnX * 6
            .Text1 = "公費分"

        End With
        riyouC = mC


        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
        With mC
            .width = columnX * RIYOUCOL
            .Text1 = "利用者負担額"
        End With
        saviuserhutann = mC

        kokuhihiyou = 0
        hokeniryou = 0
        hokenhihiyou = 0
        kouhinissuu = 0
        hokenseikyuu = 0
        itiwari = 0
        Lrirekiflg = False

        ' Totals and claim amounts come from the summary record rather than from summing
        ' ydTokutei. Val reads the leading number of each field, giving 0 for an empty one.
        kokuhihiyou = Val(i特定入居者99Record.費用額合計)


        hokeniryou = Val(i特定入居者99Record.保険分請求額合計) '保険給付額
        hokenhihiyou = Val(i特定入居者99Record.利用者負担額合計)


        ' The basic record's flag picks which of the three public-fund field groups feeds the
        ' public total, the public claim and the monthly self-pay. Any flag other than 1 to 3
        ' leaves all three at 0.
        Select Case ydKihon.公費識別フラグ
            Case 1
                kouhinissuu = Val(i特定入居者99Record.公費1_負担額合計)
                hokenseikyuu = Val(i特定入居者99Record.公費1_請求額)
                itiwari = Val(i特定入居者99Record.公費1_本人負担月額)
            Case 2
                kouhinissuu = Val(i特定入居者99Record.公費2_負担額合計)
                hokenseikyuu = Val(i特定入居者99Record.公費2_請求額)
                itiwari = Val(i特定入居者99Record.公費2_本人負担月額)
            Case 3

                kouhinissuu = Val(i特定入居者99Record.公費3_負担額合計)
                hokenseikyuu = Val(i特定入居者99Record.公費3_請求額)
                itiwari = Val(i特定入居者99Record.公費3_本人負担月額)

        End Select


        For i = 0 To keta - 1
            ydTok = ydTokutei(i)
            ' A row counts as filled when its service name is non-empty, and that flag goes to
            ' every amount conversion in the row. Lrirekiflg turns True at the first filled row
            ' and then stays True; it governs the user-burden total and the claim-row conversions.
            flgnisuu = ydTok.サービス名称 <> ""
            If Lrirekiflg = False Then
                Lrirekiflg = flgnisuu
            End If

            ' The description cell goes under the previous row's description (the header on the
            ' first pass) and becomes the anchor for the next row.
            mC = mC.CellCopy(indizC, pDataList, en.印刷セル_コピー方向.下, 1)

            mC.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            indizC = mC
            If ydTok IsNot Nothing Then
                mC.Text1 = ydTok.サービス名称
                ' Names of 10 or more characters drop to size 5. From 14 characters they are split
                ' by MakeSentence at 13 per line. ReDim Preserve to upper bound 2 guarantees
                ' hak(1) and hak(2) exist, leaving a missing piece as Nothing and discarding
                ' anything beyond.
                If Len(mC.Text1) >= 10 Then
                    mC.FontName = "ＭＳ ゴシック"
                    mC.Fontsize = 5
                    If Len(mC.Text1) >= 14 Then
                        Dim hak() As String
                        hak = m印刷処理.MakeSentence(mC.Text1, 13, ControlChars.Cr & ControlChars.Lf, False)
                        ReDim Preserve hak(2)
                        mC.Text1 = hak(1)
                        mC.Text2 = hak(2)
                    End If
                End If
            End If

            ' The six code boxes each take one character of the kind code followed by the item
            ' code. Mid returns an empty string past the end, so a shorter code leaves trailing
            ' boxes blank, e.g. "21" & "1111" fills all six.
            k = 6
            Dim jj As String
            jj = ydTok.サービス種類コード & ydTok.サービス項目コード
            For j = 1 To k
                If j = 1 Then
                    mC = mC.CellCopy(tannkaC, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.width = columnX

                    ' A second cell at the first box's position is widened after the loop to six
                    ' boxes with a bold frame to outline the whole field. It is then added to the
                    ' list and becomes this column's anchor for the next row. Every amount field
                    ' below repeats this pattern: first box, remaining boxes, outline.
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    If ydTok IsNot Nothing Then
                        .Text1 = Mid(jj, j, 1)
                    End If

                End With
            Next
            cellhoriuserhutann.width = columnX * 6
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)

            tannkaC = cellhoriuserhutann
            j = 1
            ' 数値_枠_変換 gets the box count and numeric value and yields the strings placed one per
            ' box, left to right. The count passed matches the outline width set after the loop:
            ' unit cost and limit 4, days 2, yen amounts 6.
            For Each moji In m共通情報.数値_枠_変換(4, Val(ydTok.費用単価), flgnisuu)
                If j = 1 Then
                    mC = mC.CellCopy(kanndoC, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.width = columnX
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    .Text1 = moji
                End With
                j = j + 1
            Next
            cellhoriuserhutann.width = columnX * 4
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)
            kanndoC = cellhoriuserhutann

            j = 1
            For Each moji In m共通情報.数値_枠_変換(4, Val(ydTok.負担限度額), flgnisuu)
                If j = 1 Then
                    mC = mC.CellCopy(nissuC, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.width = columnX
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    .Text1 = moji
                End With
                j = j + 1
            Next
            cellhoriuserhutann.width = columnX * 4
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)


            nissuC = cellhoriuserhutann
            j = 1
            ' Days use two boxes, so a value of 15 needs both boxes while the outline is 2 × 36 =
            ' 72 wide.
            For Each moji In m共通情報.数値_枠_変換(2, Val(ydTok.日数), flgnisuu)
                If j = 1 Then
                    mC = mC.CellCopy(hiyouC, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.FontName = "ＭＳ ゴシック"
                    mC.Fontsize = 7
                    mC.width = columnX
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    .Text1 = moji
                End With
                j = j + 1
            Next
            cellhoriuserhutann.width = columnX * 2
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)
            hiyouC = cellhoriuserhutann

            j = 1
            For Each moji In m共通情報.数値_枠_変換(6, Val(ydTok.費用額), flgnisuu)
                If j = 1 Then
                    mC = mC.CellCopy(hokenC, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.width = columnX
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    .Text1 = moji
                End With
                j = j + 1
            Next
            cellhoriuserhutann.width = columnX * 6
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)
            hokenC = cellhoriuserhutann


            j = 1

            For Each moji In m共通情報.数値_枠_変換(6, Val(ydTok.保険分請求額), flgnisuu)
                If j = 1 Then
                    mC = mC.CellCopy(kouhiNissuC, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.width = columnX
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    .Text1 = moji
                End With
                j = j + 1
            Next
            cellhoriuserhutann.width = columnX * 6
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)
            kouhiNissuC = cellhoriuserhutann

            ' For the six listed exchange-information codes the public-days column gets no boxes.
            ' kouhiC therefore stays on its header, and the totals row later covers that column
            ' with one tall cell.
            Select Case ydKihon._交換情報識別番号
                Case "7143", "7144", "7155", "7156", "7157", "7158"
                Case Else
                    j = 1
                    For Each moji In m共通情報.数値_枠_変換(2, Val(ydTok.公費1日数), flgnisuu)
                        If j = 1 Then
                            mC = mC.CellCopy(kouhiC, pDataList, en.印刷セル_コピー方向.下, 1)
                            mC.FontName = "ＭＳ ゴシック"
                            mC.Fontsize = 7
                            mC.width = columnX
                            cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                        Else
                            mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                        End If
                        With mC
                            .FrameBold = 1
                            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                            .width = columnX
                            .Text1 = moji
                        End With
                        j = j + 1
                    Next
                    cellhoriuserhutann.width = columnX * 2
                    cellhoriuserhutann.FrameBold = 5
                    pDataList.Add(cellhoriuserhutann)

                    kouhiC = cellhoriuserhutann


            End Select

            ' Under those codes the public-portion column is drawn once, on the first row. A cell
            ' under the header is stretched to keta + 1 rows, covering every data row and the
            ' totals row (3 rows give 54 × 4 = 216). A copy with negated height and AttrLine is
            ' drawn over it, the same line-cell pattern used below for slots that hold no amount.
            Select Case ydKihon._交換情報識別番号
                Case "7143", "7144", "7155", "7156", "7157", "7158"
                    If i = 0 Then
                        mC = mC.CellCopy(riyouC, pDataList, en.印刷セル_コピー方向.下, 1)
                        mC.height = mC.height * (keta + 1)
                        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                        With mC
                            .FrameBold = 2
                            .AttrLine = True
                            .height = -.height
                            .width = columnX * 6
                        End With

                    End If
                Case Else
                    j = 1
                    For Each moji In m共通情報.数値_枠_変換(6, Val(ydTok.公費1負担額_明細), flgnisuu)

                        If j = 1 Then
                            mC = mC.CellCopy(riyouC, pDataList, en.印刷セル_コピー方向.下, 1)
                            mC.width = columnX
                            cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)

                        Else
                            mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                        End If
                        With mC
                            .FrameBold = 1
                            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                            .width = columnX
                            .Text1 = moji
                        End With
                        j = j + 1
                    Next
            End Select

            cellhoriuserhutann.width = columnX * 6
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)

            riyouC = cellhoriuserhutann
            '現在.負担額
            j = 1
            ' The user-burden field uses RIYOUCOL boxes, so its digits and outline widen together
            ' when the certificate variants apply.
            For Each moji In m共通情報.数値_枠_変換(RIYOUCOL, Val(ydTok.利用者負担額), flgnisuu)
                If j = 1 Then
                    mC = mC.CellCopy(saviuserhutann, pDataList, en.印刷セル_コピー方向.下, 1)
                    mC.width = columnX
                    cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With mC
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = columnX
                    .Text1 = moji
                End With
                j = j + 1
            Next
            cellhoriuserhutann.width = columnX * RIYOUCOL
            cellhoriuserhutann.FrameBold = 5
            pDataList.Add(cellhoriuserhutann)
            saviuserhutann = cellhoriuserhutann

        Next



        ' The totals label spans the description plus the next 16 boxes (code 6, unit cost 4,
        ' limit 4, days 2). Its width is 254 + 16 × 36 = 830, which lines the cost total up under
        ' the cost column.
        mC = mC.CellCopy(indizC, pDataList, en.印刷セル_コピー方向.下, 1)
        indizC = mC
        With mC
            .width = .width + columnX * 16
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "合計"
        End With
        ' This flag for the cost and public totals checks サービス内容 across all entries, unlike the
        ' per-row flag built from サービス名称; an empty ydTokutei leaves it False.
        flgNissuu = False
        For save_i = 0 To ydTokutei.Length - 1
            If ydTokutei(save_i).サービス内容 <> "" Then
                flgNissuu = True
                Exit For
            End If
        Next
        j = 1
        For Each moji In m共通情報.数値_枠_変換(6, kokuhihiyou, flgNissuu)
            If j = 1 Then
                mC = mC.CellCopy(hokenC, pDataList, en.印刷セル_コピー方向.下, 1)
                mC.width = columnX
                cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With mC
                .FrameBold = 1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = columnX
                .Text1 = moji
            End With
            j = j + 1
        Next
        cellhoriuserhutann.width = columnX * 6
        cellhoriuserhutann.FrameBold = 5
        pDataList.Add(cellhoriuserhutann)
        hokenC = cellhoriuserhutann


        ' The totals row holds no insurance-portion amount, so a line cell fills that slot
        ' instead.
        mC = mC.CellCopy(kouhiNissuC, pDataList, en.印刷セル_コピー方向.下, 1)
        kouhiNissuC = mC
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With mC
            .FrameBold = 2
            .AttrLine = True
            .height = -.height
            .width = columnX * 6
        End With

        ' kouhiC and mC are the same cell here, so stretching kouhiC for the listed codes also
        ' stretches the line cell copied from it. Because those codes never moved kouhiC past its
        ' header, the stretched cell covers all data rows and the totals row of the public-days
        ' column.
        mC = mC.CellCopy(kouhiC, pDataList, en.印刷セル_コピー方向.下, 1)
        kouhiC = mC

        '点検チェック
        Select Case ydKihon._交換情報識別番号
            Case "7143", "7144", "7155", "7156", "7157", "7158"
                '保険の金額は印刷しない
                kouhiC.height = kouhiC.height * (keta + 1)
            Case Else
        End Select
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)

        With mC
            .FrameBold = 2
            .AttrLine = True
            .height = -.height
        End With

        Select Case ydKihon._交換情報識別番号
            Case "7143", "7144", "7155", "7156", "7157", "7158"
                '保険の金額は印刷しない
            Case Else
                j = 1

                ' The public-portion total is laid out box by box under the column's last cell.
                ' riyouC is moved to its first box so the public claim below aligns with it, and
                ' no outline frame is added for this total.
                For Each moji In m共通情報.数値_枠_変換(6, kouhinissuu, flgNissuu)
                    If j = 1 Then
                        mC = mC.CellCopy(riyouC, pDataList, en.印刷セル_コピー方向.下, 1)
                        riyouC = mC
                        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    Else
                        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                    End If
                    With mC
                        .FrameBold = 1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = columnX
                        .Text1 = moji
                    End With
                    j = j + 1
                Next

        End Select

        j = 1
        ' The user-burden total uses Lrirekiflg, so it counts as filled once any row has a service
        ' name.
        For Each moji In m共通情報.数値_枠_変換(RIYOUCOL, hokenhihiyou, Lrirekiflg)
            If j = 1 Then
                mC = mC.CellCopy(saviuserhutann, pDataList, en.印刷セル_コピー方向.下, 1)
                mC.width = columnX
                cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With mC
                .FrameBold = 1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = columnX
                .Text1 = moji
            End With

            j = j + 1
        Next
        cellhoriuserhutann.width = columnX * RIYOUCOL
        cellhoriuserhutann.FrameBold = 5
        pDataList.Add(cellhoriuserhutann)
        saviuserhutann = cellhoriuserhutann



        ' The claim row is two rows tall. The area under the totals label gets a line cell, the
        ' insurance claim label sits under the cost column, and its digits sit under the
        ' insurance-portion column.
        mC = mC.CellCopy(indizC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.height = mC.height * 2
        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With mC
            .FrameBold = 2
            .AttrLine = True
            .height = -.height
        End With
        '保険分	請求額 (円)
        mC = mC.CellCopy(hokenC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.height = mC.height * 2
        mC.Text1 = "保険分"
        mC.Text2 = "請求額(円)"

        j = 1

        For Each moji In m共通情報.数値_枠_変換(6, hokeniryou, Lrirekiflg)
            If j = 1 Then
                mC = mC.CellCopy(kouhiNissuC, pDataList, en.印刷セル_コピー方向.下, 1)
                mC.width = columnX
                mC.height = mC.height * 2
                cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With mC
                .FrameBold = 1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = columnX
                ' Insurance claim digits are written only when iPerPageNo1名中 is 1; otherwise the
                ' boxes and outline are drawn empty.
                If iPerPageNo1名中 = 1 Then
                    .Text1 = moji
                End If
            End With
            j = j + 1
        Next
        cellhoriuserhutann.width = columnX * 6
        cellhoriuserhutann.FrameBold = 5
        pDataList.Add(cellhoriuserhutann)
        kouhiNissuC = cellhoriuserhutann

        ' The public claim label is fixed at 108 high, matching the doubled claim row of 2 × 54.
        mC = mC.CellCopy(kouhiC, pDataList, en.印刷セル_コピー方向.下, 1)
        mC.Fontsize = 6
        mC.height = 108

        mC.Text1 = "公費分"
        mC.Text2 = "請求額"

        ' For the listed codes the public claim amount is replaced by one line cell as wide as
        ' riyouC. Otherwise hokenseikyuu fills six double-height boxes under the public-portion
        ' total.
        Select Case ydKihon._交換情報識別番号
            Case "7143", "7144", "7155", "7156", "7157", "7158"
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                mC.width = riyouC.width
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With mC
                    .FrameBold = 2
                    .AttrLine = True
                    .height = -.height
                End With
            Case Else

                j = 1

                For Each moji In m共通情報.数値_枠_変換(6, hokenseikyuu, Lrirekiflg)
                    If j = 1 Then
                        mC = mC.CellCopy(riyouC, pDataList, en.印刷セル_コピー方向.下, 1)
                        mC.width = columnX
                        mC.height = mC.height * 2
                        cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    Else
                        mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
                    End If
                    With mC
                        .FrameBold = 1
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .width = columnX
                        .Text1 = moji
                    End With
                    j = j + 1
                Next
                cellhoriuserhutann.width = columnX * 6
                cellhoriuserhutann.FrameBold = 5
                pDataList.Add(cellhoriuserhutann)

        End Select
        ' The monthly self-pay label takes the top half of the user-burden column in the claim
        ' row, and its digits go in the half beneath it.
        mC = mC.CellCopy(saviuserhutann, pDataList, en.印刷セル_コピー方向.下, 1)
        With mC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 5
            .Text1 = "公費分本人負担月額"
            .width = columnX * RIYOUCOL
        End With


        ' For the listed codes the lower half gets a line cell, and the method returns without
        ' printing itiwari.
        Select Case ydKihon._交換情報識別番号
            Case "7143", "7144", "7155", "7156", "7157", "7158"
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With mC
                    .FrameBold = 2
                    .AttrLine = True
                    .height = -.height
                End With
                Exit Sub
            Case Else

        End Select

        j = 1
        ' itiwari is laid out in RIYOUCOL boxes copied downward from the label cell, so the digits
        ' fill the 54-high half under it.
        For Each moji In m共通情報.数値_枠_変換(RIYOUCOL, itiwari, Lrirekiflg)
            If j = 1 Then
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.下, 1)
                mC.width = columnX
                cellhoriuserhutann = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                mC = mC.CellCopy(mC, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With mC
                .FrameBold = 1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = columnX
                .Text1 = moji
            End With
            j = j + 1
        Next
        cellhoriuserhutann.width = columnX * RIYOUCOL
        cellhoriuserhutann.FrameBold = 5
        pDataList.Add(cellhoriuserhutann)

    End Sub


End Class
