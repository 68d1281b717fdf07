' Lays out the emergency facility care section of a printed form as a list of positioned cells,
' working from the records passed in. Each record with a sequence number adds three pairs of
' disease name and treatment start date. The record numbered "99" supplies the subtotals, day
' count, remarks lines and the values for the specific-treatment rows. Every cell is made by
' calling CellCopy on an earlier cell, with pDataList and a direction, and is then resized or
' given text, so the order of the calls sets the geometry. endOfTop is passed ByRef and is moved
' down so the caller can place the next section.
Partial Public Class cListRecord

    Private Sub Print様式4_緊急時施設療養費(ByRef pDataList As List(Of c印刷_Cell), ByVal RecordList() As cRecord, ByRef endOfTop As Integer, ByVal perPageNo As Integer)
        Dim c As New c印刷_Cell

        Dim left基準 As Integer = 10
        Dim TitleWidth As Integer = 90
        Dim dateWidth As Integer = 35
        Dim DayWidth As Integer = 70

        Dim sStr() As String

        Dim tekiyou As New cRecord
        Dim KagoRecord As New List(Of String())
        If perPageNo <> 1 Then
            ' On any page other than the first, the passed array is replaced by three Nothing
            ' slots, so later pages draw the empty frame with no disease or date data.
            ReDim RecordList(2)
        End If
        Dim _RecordList As New List(Of cRecord)(RecordList)
        ' sort
        _RecordList.Sort()

        Dim CellTitle As c印刷_Cell


        Dim mainArea As c印刷_Cell
        Dim 項 As String()

        For Each r As cRecord In _RecordList
            ' Only the loop variable is replaced, so the list still holds Nothing, but the checks
            ' below can read fields without failing.
            If r Is Nothing Then
                r = New cRecord
            End If

            ' When no record has "99", tekiyou stays the empty cRecord created above, and every
            ' Val() check below sees 0 and prints nothing.
            If r.緊急時施設療養情報レコード順次番号 = "99" Then
                tekiyou = r
            End If
            ' The "99" record also adds three pairs if its fields are set. Only entries 0 to 2 of
            ' KagoRecord are ever printed, so only the first sorted record's three diseases
            ' appear.
            If r.緊急時施設療養情報レコード順次番号 <> "" Then
                KagoRecord.Add(New String() {r.緊急時傷病名1, r.緊急時治療開始年月日1})
                KagoRecord.Add(New String() {r.緊急時傷病名2, r.緊急時治療開始年月日2})
                KagoRecord.Add(New String() {r.緊急時傷病名3, r.緊急時治療開始年月日3})
            End If
        Next
        ' Three two-element arrays whose elements are Nothing keep KagoRecord(i)(0) and
        ' KagoRecord(i)(1) valid for indices 0 to 2. VB treats Nothing = "" as True, so the date
        ' branches below see these entries as blank.
        If KagoRecord.Count = 0 Then
            For i = 1 To 3
                KagoRecord.Add(New String(1) {})
            Next
        End If

        '①
        mainArea = New c印刷_Cell
        pDataList.Add(mainArea)
        ' The outer title frame is 50 wide and 90 + 35 × 7 = 335 tall. It is kept as CellTitle so
        ' that the disease header and the lower band can be placed from it.
        With mainArea
            .top = endOfTop + 10
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .left = left基準
            .width = 50
            .height = TitleWidth + dateWidth * 7
        End With

        '退避
        CellTitle = mainArea

        項 = New String() {"緊",
                          "急",
                          "時",
                          "施",
                          "設",
                          "療",
                          "養",
                          "費"}

        ' For these three exchange identifiers the vertical label reads 診療 instead of 療養. The
        ' number of characters, and so the label height, stays the same.
        If 交換情報識別番号.Equals("7157") OrElse 交換情報識別番号.Equals("7158") OrElse 交換情報識別番号.Equals("7196") Then
            項 = New String() {"緊",
                               "急",
                               "時",
                              "施",
                              "設",
                              "診",
                              "療",
                              "費"}
        End If

        ' Writes the label one character per cell, each 33 high, starting 50 below the frame top.
        ' Eight characters take 264 of the frame's 335.
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With mainArea
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top += 50
            .height = 33
            .Text1 = 項(0)
        End With
        For i = 1 To 項.Length - 1
            mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.下, 1)
            mainArea.Text1 = 項(i)
        Next

        ' 傷病名
        mainArea = CellTitle.CellCopy(CellTitle, pDataList, en.印刷セル_コピー方向.右, 1)

        With mainArea
            .width = 250
            .height = TitleWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "緊急時"
            .Text2 = "傷病名"
            .Fontsize = 6
        End With

        ' 黒帯
        Dim c_saved As c印刷_Cell = mainArea

        ' A 650-wide frame holds the three disease-name rows. Each row is CInt(90 / 3) = 30 high,
        ' so the three rows fill the 90-high header band exactly.
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 650
        End With
        ' 白枠 
        項 = New String() {"①", "②", "③"}
        Dim cellGyou中項 As c印刷_Cell
        For i = 0 To 2
            If i = 0 Then
                cellGyou中項 = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                cellGyou中項 = cellGyou中項.CellCopy(cellGyou中項, pDataList, en.印刷セル_コピー方向.下, 1)
            End If
            With cellGyou中項
                .NoFrame = True
                .height = CInt(TitleWidth / 3)
                .Text1 = 項(i) & "　" & KagoRecord(i)(0)
            End With
        Next

        ' 治療開始
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 200
            .Text1 = "緊急時治療"
            .Text2 = "開始年月日"
        End With
        ' yoko黒枠（治療）
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 120
        End With
        ' yoko白枠（治療）
        項 = New String() {"①", "②", "③"}
        Dim cellGyou治療 As c印刷_Cell
        For i = 0 To 2
            If i = 0 Then
                cellGyou治療 = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                cellGyou治療 = cellGyou治療.CellCopy(cellGyou治療, pDataList, en.印刷セル_コピー方向.下, 1)
            End If
            With cellGyou治療
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .height = CInt(TitleWidth / 3)
                ' When the start date can't be turned into a date, the claim month 年月 is used
                ' instead. The era label is then still printed for empty rows.
                Dim baseDate As Date = Pinrt西暦年月日StrToData(KagoRecord(i)(1))
                If isNullDate(baseDate) Then
                    baseDate = fc.d日付関係.ParseYYYYMM(年月)
                End If
                .Text1 = 項(i) & fc.d日付関係.Get元号(baseDate)
            End With
        Next

        ' Nine 60-wide cells follow the era box. Cells 1 and 2 get the 3rd and 4th characters of
        ' the converted year. Cells 4 and 5 get characters 5 and 6 of the raw date string, and
        ' cells 7 and 8 get characters 7 and 8. Cells 3, 6 and 9 hold the unit characters.
        For i = 1 To 9
            mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
            With mainArea
                .width = 60
                .FrameBold = 1
            End With

            For j = 0 To 2
                If j = 0 Then
                    c = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
                End If
                With c
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .height = CInt(TitleWidth / 3)
                    Select Case i
                        Case 1
                            ' An empty date leaves both year cells blank, so the conversion is
                            ' never called on an empty string. The month and day cells need no
                            ' such guard, because Mid on an empty string gives "".
                            If KagoRecord(j)(1) = "" Then
                            Else
                                .Text1 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(Pinrt西暦年月日StrToData(KagoRecord(j)(1))), 3, 1)
                            End If
                        Case 2
                            If KagoRecord(j)(1) = "" Then
                            Else
                                .Text1 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(Pinrt西暦年月日StrToData(KagoRecord(j)(1))), 4, 1)
                            End If
                        Case 3
                            .Text1 = "年"
                        Case 4
                            .Text1 = Mid(KagoRecord(j)(1), 5, 1)
                        Case 5
                            .Text1 = Mid(KagoRecord(j)(1), 6, 1)
                        Case 6
                            .Text1 = "月"
                        Case 7
                            .Text1 = Mid(KagoRecord(j)(1), 7, 1)
                        Case 8
                            .Text1 = Mid(KagoRecord(j)(1), 8, 1)
                        Case 9
                            .Text1 = "日"
                    End Select
                End With
            Next
            ' A bold frame 120 wide (two 60-wide digit cells) is laid over each digit pair, and a
            ' 60-wide one over each unit cell. This gives thick borders around year, month and day
            ' groups while the thin inner lines stay.
            Select Case i
                Case 1, 4, 7
                    Dim CellWakuSpace As c印刷_Cell = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    CellWakuSpace.FrameBold = 5
                    CellWakuSpace.width = 120
                Case 3, 6, 9
                    Dim CellWakuSpace As c印刷_Cell = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    CellWakuSpace.FrameBold = 5
                    CellWakuSpace.width = 60
            End Select
        Next

        ' 治療管理
        mainArea = c_saved.CellCopy(c_saved, pDataList, en.印刷セル_コピー方向.下, 1)
        With mainArea
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "緊急時治療管理（再掲）"
            .height = dateWidth
            .width = 250 + 60
        End With
        '退避
        c_saved = mainArea

        ' These handles stay Nothing until the loops below fill them. They are then passed, each
        ' with its tekiyou value, to PrintParts様式4_9_特定治療など_追加分 at the end.
        Dim rehabiri As c印刷_Cell = Nothing
        Dim syotiteki As c印刷_Cell = Nothing
        Dim syujyutu As c印刷_Cell = Nothing
        Dim ninnzai As c印刷_Cell = Nothing
        Dim hou As c印刷_Cell = Nothing
        Dim plusCell As c印刷_Cell = Nothing
        Dim ousinNissu As c印刷_Cell = Nothing
        Dim ousinKikan As c印刷_Cell = Nothing
        Dim tuuinNissu As c印刷_Cell = Nothing
        Dim tuuinKikan As c印刷_Cell = Nothing

        項 = New String() {"ﾘﾊﾋﾞﾘﾃｰｼｮﾝ", "処置", "手術", "麻酔", "放射線治療", "合計"}
        ' ①②・・・ｺﾝﾄﾛｰﾙ
        For i = 0 To 項.Length - 1
            ' The first label row is moved 60 right and made 250 wide, so it ends at the same
            ' right edge (left + 310) as the header. The 60-wide gap is covered later by the
            ' vertical 特定治療 cell.
            If i = 0 Then
                c = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.下, 1)
                With c
                    .left = .left + 60
                End With
                c.width = 250
            Else
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
            End If
            With c
                If i = 5 Then
                    c.TextAlignH = en.印刷セル_テキスト印刷位置.センター
                Else
                    c.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                End If
                .Text1 = 項(i)
            End With
        Next

        '単位（数）
        ' アッパーの箱
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            ' Val returns 0 for blank or non-numeric text, so a missing subtotal leaves the cell
            ' empty instead of showing "0".
            If Val(tekiyou.緊急時治療管理小計) <> 0 Then
                .Text1 = Val(tekiyou.緊急時治療管理小計)
            End If
            .width = 250 - 110
        End With
        ' 口数
        For i = 1 To 6
            If i = 1 Then
                c = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.下, 1)
            Else
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
            End If


            If 1 = i Then
                rehabiri = c
            End If
            If 2 = i Then
                syotiteki = c
            End If
            If 3 = i Then
                syujyutu = c
            End If
            If 4 = i Then
                ninnzai = c
            End If
            If 5 = i Then
                hou = c
            End If

            If 6 = i Then
                plusCell = c
            End If
        Next

        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .Text1 = "単位"
            .width = 90
        End With
        ' ②～
        For i = 1 To 6
            If i = 1 Then
                c = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.下, 1)
            Else
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
            End If
            With c
                .Text1 = "点"
            End With
        Next
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The points column runs from its left edge to printWidth and is 35 × 7 = 245 high,
        ' covering the header row plus the six rows.
        With mainArea
            ' 点数
            .width = m共通情報.printWidth - mainArea.left
            .height = dateWidth * 7

        End With

        ' 大枠白
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)

        With mainArea
            ' 単位
            If Val(tekiyou.緊急時治療管理単位数) <> 0 Then
                .Text1 = Val(tekiyou.緊急時治療管理単位数)
            End If
            .height = dateWidth
            .width = 100
        End With

        ' se50 黒帯
        '①
        c = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "摘要"
        End With
        ' se51 白枠
        ReDim sStr(20)
        ' Index 0 is a blank placeholder, so sStr(n) matches 摘用n for n from 1 to 20. The ReDim
        ' just above is discarded by this assignment.
        sStr = New String() {"",
        tekiyou.摘用1,
        tekiyou.摘用2,
        tekiyou.摘用3,
        tekiyou.摘用4,
        tekiyou.摘用5,
        tekiyou.摘用6,
        tekiyou.摘用7,
        tekiyou.摘用8,
        tekiyou.摘用9,
        tekiyou.摘用10,
        tekiyou.摘用11,
        tekiyou.摘用12,
        tekiyou.摘用13,
        tekiyou.摘用14,
        tekiyou.摘用15,
        tekiyou.摘用16,
        tekiyou.摘用17,
        tekiyou.摘用18,
        tekiyou.摘用19,
        tekiyou.摘用20}

        If perPageNo = 1 Then
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            With c
                .Fontsize = 4
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = 550
                .height = 34 * 20 / 34
                .Text1 = sStr(1)
            End With
            Dim c_save As c印刷_Cell = c
            For x = 2 To 10
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
                c.Text1 = sStr(x)
            Next
            c = c_save.CellCopy(c_save, pDataList, en.印刷セル_コピー方向.右, 1)
            c.Text1 = sStr(11)
            For x = 12 To 20
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
                c.Text1 = sStr(x)
            Next
        End If


        '②
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .Text1 = "単位×"
            .width = 140


        End With


        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)

        With mainArea

            ' The day count is split over two cells. Two digits put the tens digit in the first
            ' cell and the ones digit in the second, so 12 shows as "1" and "2". One digit leaves
            ' the first cell blank and puts 7 in the second. Three or more digits also leave the
            ' first cell blank and print the whole number in the second.
            If Val(tekiyou.緊急時治療管理日数).ToString.Length = 2 Then
                .Text1 = Mid(Val(tekiyou.緊急時治療管理日数).ToString, 1, 1)
            End If
            .width = 45
        End With
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            If Val(tekiyou.緊急時治療管理日数).ToString.Length = 2 Then
                .Text1 = Mid(Val(tekiyou.緊急時治療管理日数).ToString, 2, 1)
            Else
                If Val(tekiyou.緊急時治療管理日数) <> 0 Then
                    .Text1 = Val(tekiyou.緊急時治療管理日数)
                End If
            End If
        End With
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .Text1 = "日"
        End With

        ' A 60-wide, 35 × 6 = 210-high cell under the 治療管理 header spans the six label rows. It
        ' fills the gap left by the 60 offset of the labels.
        mainArea = c_saved.CellCopy(c_saved, pDataList, en.印刷セル_コピー方向.下, 1)
        With mainArea
            .Text1 = ""
            .width = 60
            .height = dateWidth * 6
        End With


        項 = New String() {"特", "定", "治", "療"}
        ' The vertical 特定治療 label follows the same layout as the title label: 33-high cells
        ' starting 50 below the top.
        c_saved = c_saved.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c_saved
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top += 50
            .height = 33
            .Text1 = 項(0)
        End With

        For i = 1 To 項.Length - 1
            c_saved = c_saved.CellCopy(c_saved, pDataList, en.印刷セル_コピー方向.下, 1)
            c_saved.Text1 = 項(i)
        Next


        '縦
        mainArea = CellTitle.CellCopy(CellTitle, pDataList, en.印刷セル_コピー方向.下, 1)
        With mainArea
            .height = 50
            .width = 210
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "往診日数"
        End With


        ' The band's bottom edge goes back to the caller through ByRef endOfTop, so the next
        ' section starts below this form. It must be read from this row cell, because the cells
        ' added after it share its top and height.
        endOfTop = mainArea.top + mainArea.height
        '②
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 40
            .FrameBold = 1
        End With
        ' The 80-wide bold frame covers both 40-wide digit cells. A copy of it at the same
        ' position becomes the handle ousinNissu, so the helper writes the home-visit days across
        ' the whole two-digit area.
        Dim boldFrame As c印刷_Cell = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With boldFrame
            .FrameBold = 5
            .width = 80

        End With

        ousinNissu = boldFrame.CellCopy(boldFrame, pDataList, en.印刷セル_コピー方向.同位置, 1)
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)

        With mainArea
            .width = 40

        End With

        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 210
            .Text1 = "医療"
            .Text2 = "機関名"
            .FrameBold = 5
        End With
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 450
        End With

        ' The 450-wide cell itself becomes the handle for the home-visit institution name, so no
        ' separate overlay is added.
        ousinKikan = mainArea

        '①
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 150
            .Text1 = "通院日数"
        End With
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 40
            .FrameBold = 1
        End With
        ' Outpatient days repeat the home-visit pattern: two thin 40-wide cells, a bold 80-wide
        ' frame, and a same-position copy kept as tuuinNissu.
        boldFrame = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With boldFrame
            .FrameBold = 5
            .width = 80
        End With
        tuuinNissu = boldFrame.CellCopy(boldFrame, pDataList, en.印刷セル_コピー方向.同位置, 1)

        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .width = 40

        End With
        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea
            .FrameBold = 5
            .width = 180
            .Text1 = "医療"
            .Text2 = "機関名"
        End With

        mainArea = mainArea.CellCopy(mainArea, pDataList, en.印刷セル_コピー方向.右, 1)
        With mainArea

            ' The last cell stretches to printWidth and becomes the outpatient institution handle.
            .width = m共通情報.printWidth - mainArea.left
        End With
        tuuinKikan = mainArea
        ' By this point all ten handles have been assigned, because every loop above runs a fixed
        ' count. Each is paired with the tekiyou field to be written into it.
        Call PrintParts様式4_9_特定治療など_追加分(pDataList, _
                              rehabiri, tekiyou.リハビリテーション点数, _
                              syotiteki, tekiyou.処置点数, _
                              syujyutu, tekiyou.手術点数, _
                              ninnzai, tekiyou.麻酔点数, _
                              hou, tekiyou.放射線治療点数, _
                              plusCell, tekiyou.特定治療_合計, _
                              ousinNissu, tekiyou.往診日数, _
                              ousinKikan, tekiyou.往診医療機関名, _
                              tuuinNissu, tekiyou.通院日数, _
                              tuuinKikan, tekiyou.通院医療機関名 _
                              )

    End Sub


End Class
