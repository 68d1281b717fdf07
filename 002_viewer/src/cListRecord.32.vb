' Lays out the 様式11 service-provider table as a list of c印刷_Cell objects for printing.
' print様式11_Detail appends a title band, a header row and fifteen data rows read from yd(0) to
' yd(14). It returns, through endOfTop, the bottom edge of the last cell it placed.
' print様式11_Footer takes that value as its top and appends the 合計 row under the table. Both
' methods only append to the caller's pDataList, and most cells are made with CellCopy from an
' earlier cell, so they inherit its font, size and position before the With block overrides some
' of them.
Option Strict Off
Option Explicit On

Partial Public Class cListRecord

#Region "様式11"

    ''' <summary>
    ''' Builds the header and 15 data rows, so yd must hold at least 15 records (indices 0 to 14).
    ''' The header columns are chained to the right with widths w1+w3+w2+w4+w5+w6 =
    ''' 280+430+260+380+210+220 = 1780. Each data row is then placed with CellCopy down from the
    ''' previous row's name cell (endRC), so the rows stack under the 140-high header row.
    ''' </summary>
    Private Sub print様式11_Detail(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, yd() As cRecord,
                                   ByRef endOfTop As Integer)
        Dim i3 As Integer
        Dim RC As c印刷_Cell, oldRC As c印刷_Cell, endRC As c印刷_Cell
        Dim subRC As c印刷_Cell
        Dim Jcnt As Integer
        Dim j As Integer
        Dim csMoji() As String = New String() {""}
        Dim DataLeftAdd As Integer
        Dim clFugou As Long
        clFugou = RGB(212, 212, 212)

        DataLeftAdd = 10

        ' Fixed top of the title band. Every later cell in this method is positioned relative to
        ' it through CellCopy.
        Dim hY As Integer = 910

        RC = New c印刷_Cell
        pDataList.Add(RC)
        With RC
            .Text1 = " 居宅サービス・介護予防サービス・総合事業"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
            .left = CShort(DataLeftAdd + 0)
            .top = hY
            .width = m共通情報.printWidth - 40
            .height = 60
        End With

        Dim w1 As Short = 280
        Dim w3 As Short = 430
        Dim w2 As Short = 260
        Dim w4 As Short = 380
        Dim w5 As Short = 210
        Dim w6 As Short = 220

        ' Copying down from the title cell starts the header row directly under it; the height,
        ' font and width are then reset for the first column.
        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.下, 1)
        With RC
            .height = 140
            .Fontsize = 9
            .FontBold = False
            .width = w1
            .Text1 = "サービス事業者の"
            .Text2 = "事業所名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With
        ' endRC remembers the leftmost cell of the current row, so the next row can be copied down
        ' from it.
        endRC = RC
        oldRC = New c印刷_Cell

        With oldRC
            .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
            .left = RC.left
            .top = RC.top
            .width = m共通情報.printWidth - 40
            .height = RC.height
        End With

        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .width = w3
            .Text1 = "　事業所番号"
            .Text2 = "　（県番号－事業所番号）"
        End With
        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .width = w2
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ' Four unframed 30-high text lines are stacked inside the 140-high w2 header column,
        ' starting 10 below its top: 10 + 4×30 = 130, which stays inside the cell.
        subRC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With subRC
            .top = .top + 10
            .width = w2
            .height = 30
            .NoFrame = True
            .Fontsize = 8
            .Text1 = "指定／基準該当／"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        subRC = subRC.CellCopy(subRC, pDataList, en.印刷セル_コピー方向.下, 1)
        With subRC
            .Text1 = "　地域密着型　"
        End With

        subRC = subRC.CellCopy(subRC, pDataList, en.印刷セル_コピー方向.下, 1)
        With subRC
            .Text1 = " サービス／"
        End With

        subRC = subRC.CellCopy(subRC, pDataList, en.印刷セル_コピー方向.下, 1)
        With subRC
            .Text1 = "総合事業識別"
        End With

        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .width = w4
            .Text1 = "サービス"
            .Text2 = "　種類名　"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .width = w5
            .Text1 = " サービス"
            .Text2 = "種類コード　　　"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = w6
            .Text1 = "給付計画単位数"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        pDataList.Add(oldRC)

        For Jcnt = 0 To 14
            RC = RC.CellCopy(endRC, pDataList, en.印刷セル_コピー方向.下, 1)
            With RC
                .width = w1
                .height = 100
                i3 = RC.height
                .Fontsize = 6
                ' Wraps the office name at 12 per line. ReDim Preserve guarantees indices 1 to 3
                ' exist even when fewer lines come back; added elements are Nothing, which
                ' compares equal to "" in VB, so empty lines leave Text2 and Text3 unset.
                csMoji = m印刷処理.MakeSentence(yd(Jcnt).サービス事業所名, 12, vbCrLf, False)
                ReDim Preserve csMoji(3)

                .Text1 = csMoji(1)
                If csMoji(2) <> "" Then
                    .Text2 = csMoji(2)
                End If
                If csMoji(3) <> "" Then
                    .Text3 = csMoji(3)
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            endRC = RC
            ' Ten single-character cells of width 430/10 = 43, one per character of the office
            ' number. Mid returns "" past the end of a shorter number, so the remaining boxes
            ' print empty.
            For j = 1 To 10
                RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
                With RC
                    .FrameBold = en.印刷セル_罫線設定.全セル罫線有り
                    .width = w3 / 10
                    .Fontsize = 9
                    .Text1 = Mid(yd(Jcnt).サービス事業所番号, j, 1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With
            Next
            ' oldRC keeps the last digit box so the next column (w2) can be placed to its right
            ' after the two overlay frames below.
            oldRC = RC
            ' The outer frame spans all ten digit boxes. The second frame, width 43×2 = 86 at the
            ' same position, outlines the first two digits as their own group.
            RC = RC.CellCopy(endRC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
                .width = w3
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
                .width = w3 / 10 * 2
            End With
            RC = RC.CellCopy(oldRC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
                .width = w2
            End With
            ' kubun keeps the w2 column cell of this row, so the service-name column can later be
            ' placed to its right after the label cells have moved RC elsewhere.
            Dim kubun As New c印刷_Cell
            kubun = RC
            ' The six label cells are laid out as three 30-high lines at offsets 0, 30 and 60
            ' inside the 100-high row. Only the label whose code matches ("1", "2", "5" or "6")
            ' gets WithCircle set; any other code leaves every label unmarked.
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .width = 40
                .height = 30
                .left = .left + 40
                .NoFrame = True
                .Fontsize = 6
                .Text1 = "指定"
                If yd(Jcnt).指定_基準該当_地域密着型サービス識別コード = "1" Then
                    .WithCircle = 15
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .width = 20
                .left = .left + 10
                .NoFrame = True
                .Text1 = "・"
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .width = 130
                .left = .left + 10
                .NoFrame = True
                .Text1 = "基準該当・"
                If yd(Jcnt).指定_基準該当_地域密着型サービス識別コード = "2" Then
                    .WithCircle = 15
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .top = .top + 30
                .width = 90
                .left = .left - 40
                .NoFrame = True
                .Text1 = "地域密着"
                If yd(Jcnt).指定_基準該当_地域密着型サービス識別コード = "5" Then
                    .WithCircle = 15
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .width = 20
                .left = .left + 0
                .NoFrame = True
                .Text1 = "・"
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .top = .top + 30
                .width = 130
                .left = .left - 80
                .NoFrame = True
                .Text1 = "総合事業"
                If yd(Jcnt).指定_基準該当_地域密着型サービス識別コード = "6" Then
                    .WithCircle = 15
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            RC = RC.CellCopy(kubun, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .Fontsize = 7
                .width = w4
                ' Splits the service type name over two lines. Branches are tried in order and the
                ' first match decides the split. For example, a 20-character name containing 定期巡回
                ' gives Text1 = characters 1 to 14 and Text2 = the last 6.
                If InStr(yd(Jcnt).サービス種類名, "看護小規模多機能型") > 0 Then
                    .Text1 = Mid(yd(Jcnt).サービス種類名, 1, 11)
                    .Text2 = Mid(yd(Jcnt).サービス種類名, 12, 11)
                Else
                    If InStr(yd(Jcnt).サービス種類名, サービス名称_69_介護予防小規模多機能型居宅介護_短期利用型) > 0 Then
                        .Text1 = Mid(yd(Jcnt).サービス種類名, 1, Len(yd(Jcnt).サービス種類名) - 8)
                        .Text2 = Mid(yd(Jcnt).サービス種類名, Len(yd(Jcnt).サービス種類名) - 7)

                    ElseIf InStr(yd(Jcnt).サービス種類名, サービス名称_68_小規模多機能型居宅介護_短期利用型) > 0 Then
                        .Text1 = Mid(yd(Jcnt).サービス種類名, 1, Len(yd(Jcnt).サービス種類名) - 7)
                        .Text2 = Mid(yd(Jcnt).サービス種類名, Len(yd(Jcnt).サービス種類名) - 6)

                    ElseIf InStr(yd(Jcnt).サービス種類名, "小規模多機能") > 0 Then
                        .Text1 = Mid(yd(Jcnt).サービス種類名, 1, Len(yd(Jcnt).サービス種類名) - 4)
                        .Text2 = Mid(yd(Jcnt).サービス種類名, Len(yd(Jcnt).サービス種類名) - 3)


                    ElseIf 0 < InStr(yd(Jcnt).サービス種類名, "定期巡回") Then
                        .Text1 = Mid(yd(Jcnt).サービス種類名, 1, Len(yd(Jcnt).サービス種類名) - 6)
                        .Text2 = Mid(yd(Jcnt).サービス種類名, Len(yd(Jcnt).サービス種類名) - 5)

                    Else
                        .Text1 = yd(Jcnt).サービス種類名
                    End If

                    ' In every branch except the 看護小規模多機能型 one, a full-width "（" moves the
                    ' bracketed part to line two. This overwrites any Text2 set by the branch
                    ' above: for example, "ＡＢ（Ｃ）" becomes Text1 "ＡＢ" and Text2 "（Ｃ）".
                    If InStr(.Text1, "（") > 0 Then

                        .Text2 = Mid(.Text1, InStr(.Text1, "（"))
                        .Text1 = Mid(.Text1, 1, InStr(.Text1, "（") - 1)
                    End If
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .width = w5
            End With

            ' oldRC keeps the outer w5 cell. The two code-character boxes (105 wide each) are
            ' drawn inside it, and then a copy of it with a double bottom frame is appended over
            ' them.
            oldRC = RC
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .FrameBold = en.印刷セル_罫線設定.全セル罫線有り
                .Fontsize = 8
                .width = w5 / 2
                .Text1 = Mid(yd(Jcnt).サービス種類コード, 1, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With

            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .Text1 = Mid(yd(Jcnt).サービス種類コード, 2, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With

            RC = RC.CellCopy(oldRC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
            End With

            Dim iTanis As Integer
            Dim sTanisu As String

            ' Val turns non-numeric or empty input into 0, and 0 prints as five blanks. Other
            ' values are right-aligned in five characters: 123 becomes "  123", filling boxes " ",
            ' " ", "1", "2", "3".
            iTanis = Val(yd(Jcnt).給付計画単位数_日数)
            If iTanis <> 0 Then
                sTanisu = Space(5 - Len(CStr(iTanis))) & iTanis
            Else
                sTanisu = Space(5)
            End If

            ' Copying right of oldRC (the w5 code cell), not of the last code box, puts the units
            ' column right after the service code column.
            RC = RC.CellCopy(oldRC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .width = w6
            End With

            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With RC
                .FrameBold = en.印刷セル_罫線設定.全セル罫線有り
                .Fontsize = 9
                ' Five boxes of 220/5 = 44 width, one character of sTanisu each.
                .width = w6 / 5
                .Text1 = Mid(sTanisu, 1, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With

            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .Text1 = Mid(sTanisu, 2, 1)
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .Text1 = Mid(sTanisu, 3, 1)
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .Text1 = Mid(sTanisu, 4, 1)
            End With
            RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            With RC
                .Text1 = Mid(sTanisu, 5, 1)
            End With
        Next
        ' The bottom edge of the last units box of row 15, handed back so the footer can start
        ' directly under the table.
        endOfTop = RC.top + RC.height
    End Sub
    ''' <summary>
    ''' Appends the totals row below the detail table, starting at iEndOfTop as returned by
    ''' print様式11_Detail.
    ''' </summary>
    Private Sub print様式11_Footer(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, yd As cRecord, iEndOfTop As Integer)
        Dim clFugou As Long
        clFugou = RGB(212, 212, 212)
        Dim top As Short = iEndOfTop
        Dim csMoji() As String = New String() {""}

        Dim DataLeftAdd As Short
        DataLeftAdd = 10

        Dim w11 As Short = 180

        Dim RC As c印刷_Cell, oldRC As c印刷_Cell
        Dim j As Integer
        Dim sTanisu As String

        Dim w6 As Integer = 220

        ' A full-width, 180-high block with NoFrame set and no text, placed before the totals
        ' cell. Its FrameBold value is kept but NoFrame is True on this cell.
        RC = New c印刷_Cell
        pDataList.Add(RC)

        With RC
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .left = DataLeftAdd
            .height = w11
            .top = top
            .width = m共通情報.printWidth - 40
            .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
        End With

        ' The 合計 cell is copied from the blank block, then given a fixed left of 980, a 60 height
        ' and a visible frame. Its 590 width brings its right edge to 1570, where the w6 total
        ' column begins.
        RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .Fontsize = 9
            .height = 60
            .left = 980
            .width = 590
            .Text1 = " 合計"
            .NoFrame = False
        End With
        oldRC = RC
        RC = RC.CellCopy(oldRC, pDataList, en.印刷セル_コピー方向.右, 1)
        With RC
            .width = w6
        End With
        oldRC = RC

        ' Unlike the detail rows, a zero total still prints: Val gives 0, so Len("0") = 1 and the
        ' result is "    0". Values over five digits make Space get a negative count.
        sTanisu = Space(5 - Len(CStr(CInt(Val(yd.給付計画合計単位_日数))))) & CInt(Val(yd.給付計画合計単位_日数))
        oldRC = RC

        ' The first box is copied at the same position as the w6 cell so it starts at its left
        ' edge; each following box is copied to the right of the previous one.
        For j = 1 To 5
            If j = 1 Then
                RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                RC = RC.CellCopy(RC, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With RC
                .FrameBold = en.印刷セル_罫線設定.全セル罫線有り
                .Fontsize = 9
                .width = w6 / 5
                .Text1 = Mid(sTanisu, j, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
        Next
        ' Appended last, a copy of the w6 cell with a double bottom frame outlines the five boxes
        ' as one group.
        RC = RC.CellCopy(oldRC, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With RC
            .FrameBold = en.印刷セル_罫線設定.下二重罫線つき外枠罫線
        End With
    End Sub

#End Region

End Class
