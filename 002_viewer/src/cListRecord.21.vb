' Builds the print layout of form 9's facility-care section by appending c印刷_Cell objects to the
' shared pDataList; the cells are only positioned and filled here, not drawn. The main routine
' takes totals and remarks from the record whose sequence number is "99", and collects disease
' name and start-date pairs from the records. It then builds the outer frame, two disease bands,
' the special-treatment table, the remarks area and the home-visit and outpatient row. The two
' PrintParts helpers fill the bands and the value cells from anchor cells created here. Most cells
' are placed by CellCopy relative to a neighbour, so the order of the copies sets the geometry,
' and endOfTop is returned by reference for the caller to continue below.
Option Strict Off
Option Explicit On

Partial Public Class cListRecord

    ' 様式９の印刷
    Private Sub Print様式9_所定疾患施設療養費(ByRef pDataList As List(Of c印刷_Cell),
                                   ByVal RecordList As cRecord(),
                                   ByRef endOfTop As Int32,
                                   ByVal perPageNo As Integer)

        Dim Cell42 As New c印刷_Cell
        Dim Cell1 As c印刷_Cell

        Dim lftStart As Int32
        Dim hgt_120 As Int32

        Dim hgt_35 As Int32
        Dim wid_70 As Int32


        Dim c_tokutei As c印刷_Cell
        Dim tougo As c印刷_Cell
        Dim wkCell As c印刷_Cell

        Dim kiteki As New cRecord
        Dim buf() As String


        Dim 緊急時病名 As New List(Of String())
        Dim 所定病名 As New List(Of String())
        Dim src As String

        ' These are fixed layout metrics. Each disease band is 120 high and each treatment row is
        ' 35 high, so the outer frame is 120*2 + 35*6 = 450 high.
        lftStart = 10
        hgt_120 = 120
        hgt_35 = 35
        wid_70 = 70


        ' RecordList is passed ByVal, so ReDim replaces only the local array with three Nothing
        ' entries. On any page other than the first, no caller data is read, and kiteki stays the
        ' fresh cRecord declared above.
        If perPageNo <> 1 Then
            ReDim RecordList(2)
        End If

        ' Sorting a copy leaves the caller's array order unchanged. The band helper reads only
        ' entries 0 to 2, so only the first qualifying record in sort order has its pairs printed.
        Dim sortedList As List(Of cRecord) = New List(Of cRecord)(RecordList)
        sortedList.Sort()
        For Each rec As cRecord In sortedList
            ' A Nothing entry becomes an empty record for this iteration only, so the field reads
            ' below do not fail; the list itself keeps the Nothing.
            If rec Is Nothing Then
                rec = New cRecord
            End If

            ' The "99" record supplies every subtotal, unit, day count, treatment point, visit
            ' field and remark printed below. If several records carry "99", the last one in sort
            ' order wins.
            If rec.緊急時施設療養情報レコード順次番号 = "99" Then
                kiteki = rec
            End If

            ' Every record with a non-empty sequence number adds three emergency pairs and three
            ' designated pairs, the "99" record included. Each pair is a two-element array {name,
            ' start date string}.
            If rec.緊急時施設療養情報レコード順次番号 <> "" Then
                buf = New String(1) {}
                buf(0) = rec.緊急時傷病名1
                buf(1) = rec.緊急時治療開始年月日1
                緊急時病名.Add(buf)

                buf = New String(1) {}
                buf(0) = rec.緊急時傷病名2
                buf(1) = rec.緊急時治療開始年月日2
                緊急時病名.Add(buf)

                buf = New String(1) {}
                buf(0) = rec.緊急時傷病名3
                buf(1) = rec.緊急時治療開始年月日3
                緊急時病名.Add(buf)

                buf = New String(1) {}
                buf(0) = rec.所定疾患施設療養費傷病名1
                buf(1) = rec.所定疾患施設療養費開始年月日1
                所定病名.Add(buf)

                buf = New String(1) {}
                buf(0) = rec.所定疾患施設療養費傷病名2
                buf(1) = rec.所定疾患施設療養費開始年月日2
                所定病名.Add(buf)

                buf = New String(1) {}
                buf(0) = rec.所定疾患施設療養費傷病名3
                buf(1) = rec.所定疾患施設療養費開始年月日3
                所定病名.Add(buf)
            End If

        Next

        ' Padding with three empty pairs keeps the helper's indexing of entries 0 to 2 valid when
        ' no record qualified. Their elements are Nothing.
        If 緊急時病名.Count = 0 Then
            For i = 1 To 3
                buf = New String(1) {}
                緊急時病名.Add(buf)
            Next
        End If

        If 所定病名.Count = 0 Then
            For i = 1 To 3
                buf = New String(1) {}
                所定病名.Add(buf)
            Next

        End If

        ' This is the outer bold frame: left 10, width 50, height 450. The same-position copy
        ' tougo is then widened to printWidth to draw the full-width box.
        Cell1 = New c印刷_Cell
        pDataList.Add(Cell1)
        With Cell1
            .top = endOfTop + 10
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9

            .FrameBold = 5
            .left = lftStart
            .width = 50
            .height = hgt_120 * 2 + hgt_35 * 6
        End With
        tougo = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)


        With tougo
            .width = printWidth - .left
        End With
        With Cell1
            ' This is a provisional value; endOfTop is reassigned once the visit row exists.
            endOfTop = .top + .height
        End With

        ' The caption is printed vertically, one character per 33-high frameless cell, starting 50
        ' below the frame top. Each pass copies the previous cell downward and gives it the next
        ' character.
        src = ("所定疾患施設療養費")
        wkCell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        c_tokutei = wkCell

        With c_tokutei
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top = .top + 50
            .height = 33
            .Text1 = Mid(src, 1, 1)
        End With
        For index = 1 To src.Length
            wkCell = wkCell.CellCopy(wkCell, pDataList, en.印刷セル_コピー方向.下, 1)
            wkCell.Text1 = Mid(src, index + 1, 1)
        Next

        ' The designated-disease band starts at the frame top and the emergency band 120 below it.
        ' Both start just right of the 50-wide column, and together they fill the top 240 of the
        ' frame.
        PrintParts様式4_9_所定疾患施設療養費_傷病名_開始日_単位数(pDataList, Cell1.top, Cell1.left + Cell1.width, hgt_120, 所定病名, "所定疾患", "施設療養費", "所定疾患施設", "療養費開始年月日", kiteki.所定疾患施設療養費小計, kiteki.所定疾患施設療養費単位数, kiteki.所定疾患施設療養費日数)

        PrintParts様式4_9_所定疾患施設療養費_傷病名_開始日_単位数(pDataList, Cell1.top + hgt_120, Cell1.left + Cell1.width, hgt_120, 緊急時病名, "緊急時", "治療管理", "緊急時治療", "開始年月日", kiteki.緊急時治療管理小計, kiteki.緊急時治療管理単位数, kiteki.緊急時治療管理日数)

        ' This cell is copied rightward, then moved down 240 to sit beneath the two bands. It is
        ' given the six treatment rows' height, 210.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .top = .top + 240
            .height = hgt_35 * 6
        End With


        ' Same vertical-caption technique as above, in a smaller font, with one copy for each
        ' remaining character.
        src = "特定治療"
        wkCell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        c_tokutei = wkCell
        With c_tokutei
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top = .top + 50
            .height = 33
            .Text1 = Mid(src, 1, 1)
        End With
        For index = 1 To src.Length - 1
            wkCell = wkCell.CellCopy(wkCell, pDataList, en.印刷セル_コピー方向.下, 1)
            wkCell.Text1 = Mid(src, index + 1, 1)
        Next

        Dim PrintWidth_ As Int32 = 0

        ' These keep the value cell of each treatment row so PrintParts様式4_9_特定治療など_追加分 can fill
        ' them later.
        Dim 特定治療_リハビリテーション As c印刷_Cell = Nothing, 特定治療_処置 As c印刷_Cell = Nothing, 特定治療_手術 As c印刷_Cell = Nothing, 特定治療_麻酔 As c印刷_Cell = Nothing,
            特定治療_放射線治療 As c印刷_Cell = Nothing, 特定治療_合計 As c印刷_Cell = Nothing

        Dim cel1base As c印刷_Cell = Nothing, celout As c印刷_Cell = Nothing, cel3base As c印刷_Cell = Nothing, cel4base As c印刷_Cell = Nothing

        Dim 特定治療項目() As String = {"ﾘﾊﾋﾞﾘﾃｰｼｮﾝ", "処置", "手術", "麻酔", "放射線治療", "合計"}

        ' Each of the six rows has a 250-wide label, a 100-wide value cell and a 60-wide "点" cell.
        ' Row 0 is copied rightward from the caption column; later rows are copied down from the
        ' previous label, so they inherit its font, width and height.
        For idx = 0 To 特定治療項目.Length - 1
            If idx = 0 Then
                Cell42 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
                With Cell42
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 6
                    .width = 250
                    .height = hgt_35
                End With
            Else
                Cell42 = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.下, 1)
            End If
            With Cell42
                If idx = 5 Then
                    Cell42.TextAlignH = en.印刷セル_テキスト印刷位置.センター
                Else
                    Cell42.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                End If

                .Text1 = 特定治療項目(idx)
            End With
            ' The value cell is copied rightward from the label, and its reference is stored by
            ' row index.
            tougo = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.右, 1)
            tougo.width = 100
            If 0 = idx Then
                特定治療_リハビリテーション = tougo
            End If
            If 1 = idx Then
                特定治療_処置 = tougo
            End If
            If 2 = idx Then
                特定治療_手術 = tougo
            End If
            If 3 = idx Then
                特定治療_麻酔 = tougo
            End If
            If 4 = idx Then
                特定治療_放射線治療 = tougo
            End If
            If 5 = idx Then
                特定治療_合計 = tougo
            End If
            tougo = tougo.CellCopy(tougo, pDataList, en.印刷セル_コピー方向.右, 1)
            tougo.width = 60
            tougo.Text1 = "点"
            tougo.TextAlignH = en.印刷セル_テキスト印刷位置.センター


            ' PrintWidth_ is the right edge of the first row's "点" cell; the remarks label is
            ' placed at this x position.
            If idx = 0 Then
                PrintWidth_ = tougo.left + tougo.width
            End If
        Next

        ' This frameless region runs from the treatment column to printWidth across all six rows.
        ' It anchors the remarks label and is later copied down to start the visit row.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = printWidth - .left
            .height = hgt_35 * 6
            .NoFrame = True
        End With


        Cell42 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With Cell42
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = ("摘要")
            .height = 40
            .width = 120
            .left = PrintWidth_
        End With

        ' Index 0 is a blank placeholder so that remarks(n) matches 摘用n for n = 1 to 20.
        Dim remarks(0 To 20) As String

        With kiteki
            remarks = {"", .摘用1, .摘用2, .摘用3, .摘用4, .摘用5,
                                      .摘用6, .摘用7, .摘用8, .摘用9, .摘用10,
                                      .摘用11, .摘用12, .摘用13, .摘用14, .摘用15,
                                      .摘用16, .摘用17, .摘用18, .摘用19, .摘用20}


        End With

        ' Remarks print only on the first page, as two columns of ten 20-high lines. Remarks 1 to
        ' 10 go down the left column; 11 to 20 start from a copy to the right of the first
        ' left-column line.
        If perPageNo = 1 Then
            Cell42 = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.右, 1)
            With Cell42
                .Fontsize = 4
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = 550
                .height = 20
                .Text1 = remarks(1)
            End With
            Dim 摘要1列目 As c印刷_Cell = Cell42
            For i = 2 To 10
                Cell42 = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.下, 1)
                Cell42.Text1 = remarks(i)
            Next

            Cell42 = 摘要1列目.CellCopy(摘要1列目, pDataList, en.印刷セル_コピー方向.右, 1)
            With Cell42
                .Text1 = remarks(11)
            End With
            For i = 12 To 20
                Cell42 = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.下, 1)
                Cell42.Text1 = remarks(i)
            Next
        End If

        ' The visit row starts from a downward copy of the frameless region. It is then pulled
        ' back to lftStart, its frame is turned back on, and its size is reset.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
        With Cell1
            .NoFrame = False
            .left = lftStart
            .height = 50
            .width = 210
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            .Text1 = "往診日数"
        End With
        With Cell1
            ' This is the final endOfTop the caller receives: the bottom of the visit row.
            endOfTop = .top + .height
        End With
        ' Each day count uses two 40-wide boxes with FrameBold 1. An 80-wide overlay with
        ' FrameBold 5 draws the outer frame across both boxes, and a copy of that overlay
        ' (cel1base) is the anchor handed on for two-digit printing.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 40
            .FrameBold = 1  '下の罫線
        End With
        Cell42 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With Cell42
            .FrameBold = 5
            .width = 80

        End With
        cel1base = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.同位置, 1)

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 40
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 160
            .Text1 = "医療"
            .Text2 = "機関名"
            .FrameBold = 5
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 470
        End With

        ' celout is the 470-wide cell that will hold the home-visit institution name.
        celout = Cell1
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 180
            .Text1 = ("通院日数")
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 40
            .FrameBold = 1  '下の罫線
        End With

        ' Same two-box, overlay and anchor pattern for the outpatient day count, anchored at
        ' cel3base.
        Cell42 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With Cell42
            .FrameBold = 5
            .width = 80
        End With
        cel3base = Cell42.CellCopy(Cell42, pDataList, en.印刷セル_コピー方向.同位置, 1)

        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 40
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .FrameBold = 5
            .width = 180
            .Text1 = "医療"
            .Text2 = "機関名"
        End With
        ' The last cell stretches to printWidth and receives the outpatient institution name.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = printWidth - .left
        End With

        cel4base = Cell1

        ' Every value passed here is a field of kiteki, so pages other than the first receive
        ' whatever a fresh cRecord holds.
        PrintParts様式4_9_特定治療など_追加分(pDataList,
                              特定治療_リハビリテーション, kiteki.リハビリテーション点数,
                              特定治療_処置, kiteki.処置点数,
                              特定治療_手術, kiteki.手術点数,
                              特定治療_麻酔, kiteki.麻酔点数,
                              特定治療_放射線治療, kiteki.放射線治療点数,
                              特定治療_合計, kiteki.特定治療_合計,
                              cel1base, kiteki.往診日数,
                              celout, kiteki.往診医療機関名,
                              cel3base, kiteki.通院日数,
                              cel4base, kiteki.通院医療機関名)

    End Sub

    ''' <summary>
    ''' Fills cells already built by the caller. The six treatment point cells are right-aligned and
    ''' get text only when the value is positive. The two day counts go through s_print一桁づつの数値 with
    ''' a digit count of 2, and the institution names are left-aligned as given.
    ''' </summary>
    Private Sub PrintParts様式4_9_特定治療など_追加分(
                                     ByVal pdList As List(Of c印刷_Cell),
                                     ByVal pCell特定治療_リハビリテーション As c印刷_Cell, ByVal value特定治療_リハビリテーション As String,
                                     ByVal pCell特定治療_処置 As c印刷_Cell, ByVal value特定治療_処置 As String,
                                     ByVal pCell特定治療_手術 As c印刷_Cell, ByVal value特定治療_手術 As String,
                                     ByVal pCell特定治療_麻酔 As c印刷_Cell, ByVal value特定治療_麻酔 As String,
                                     ByVal pCell特定治療_放射線治療 As c印刷_Cell, ByVal value特定治療_放射線治療 As String,
                                     ByVal pCell特定治療_合計 As c印刷_Cell, ByVal value特定治療_合計 As String,
                                     ByVal pCell往診日数 As c印刷_Cell, ByVal value往診日数 As String,
                                     ByVal pCell往診医療機関 As c印刷_Cell, ByVal value往診医療機関 As String,
                                     ByVal pCell通院日数 As c印刷_Cell, ByVal value通院日数 As String,
                                     ByVal pCell通院医療機関 As c印刷_Cell, ByVal value通院医療機関 As String
                                     )
        Dim work As c特定治療など
        ' Pairing each cell with its value through c特定治療など lets one loop handle all six treatment
        ' rows.
        Dim targets() As c特定治療など = {
                            New c特定治療など(pCell特定治療_リハビリテーション, value特定治療_リハビリテーション),
                            New c特定治療など(pCell特定治療_処置, value特定治療_処置),
                            New c特定治療など(pCell特定治療_手術, value特定治療_手術),
                            New c特定治療など(pCell特定治療_麻酔, value特定治療_麻酔),
                            New c特定治療など(pCell特定治療_放射線治療, value特定治療_放射線治療),
                            New c特定治療など(pCell特定治療_合計, value特定治療_合計)
                            }
        For Each work In targets
            With work.pCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' Val then CInt turns the string into an integer; for example "12345" prints as
                ' "12,345 " with a trailing space. Zero, empty or non-numeric input gives 0, and
                ' Text1 is then left untouched.
                If 0 < CInt(Val(work.text)) Then
                    .Text1 = (Format(CInt(Val(work.text)), "##,##0")) & " "
                End If
            End With
        Next


        ' The day-count string is converted with Val before being passed, so an empty string
        ' arrives as 0.
        s_print一桁づつの数値(pdList, Val(value往診日数), 2, pCell往診日数, False)
        With pCell往診医療機関
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = value往診医療機関
        End With
        s_print一桁づつの数値(pdList, Val(value通院日数), 2, pCell通院日数, False)

        With pCell通院医療機関
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = value通院医療機関
        End With
    End Sub

    ''' <summary>
    ''' Lays out one 120-high band: a two-line caption and the "傷病名" label above a units row, three
    ''' name lines, a start-date label, an era column and nine date columns. The units row then
    ''' shows subtotal, unit value and day count. Only entries 0 to 2 of Str病名List are read, each as
    ''' {name, date string}.
    ''' </summary>
    Private Sub PrintParts様式4_9_所定疾患施設療養費_傷病名_開始日_単位数(
                      ByRef pDataList As List(Of c印刷_Cell),
                            ByVal argTop As Int32,
                            ByVal argLeft As Int32,
                            ByVal Int傷病名hgt As Int32,
                            ByVal Str病名List As List(Of String()),
                            ByVal arg費用名_1行目 As String,
                            ByVal arg費用名_2行目 As String,
                            ByVal arg開始年月日名_1行目 As String,
                            ByVal arg開始年月日名_2行目 As String,
                            ByVal arg小計 As String,
                            ByVal arg単位 As String,
                            ByVal arg日数 As String
        )

        Dim Cell1 As New c印刷_Cell
        Dim cell6 As New c印刷_Cell
        Dim Cell2 As New c印刷_Cell

        ' Fontsize is set to 9 and then 6; 6 is the size that takes effect.
        With Cell2
            pDataList.Add(Cell2)
            .FrameBold = 5
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .top = argTop
            .left = argLeft

            .width = 125
            .height = 120
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = arg費用名_1行目
            .Text2 = arg費用名_2行目
            .Fontsize = 6
        End With
        ' The 傷病名 cell is 90 high, matching three 30-high name lines. cell単位, copied below it, is
        ' reused later as the start of the units row.
        Cell2 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell2
            .height = 90
            .width = 125
            .Text1 = "傷病名"

        End With
        Dim cell単位 As c印刷_Cell = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.下, 1)
        Cell1 = Cell2.CellCopy(Cell2, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 650
        End With

        Dim Cel_label_丸数字() As String = {"①", "②", "③"}
        Dim temp_Str傷病名() As String
        Dim ForCount1 As Int32
        ' Row 0 is a same-position copy of the 650-wide name area; rows 1 and 2 are copied
        ' downward. Each row shows its circled number, a full-width space and the entry's name.
        For ForCount1 = 0 To 2
            If ForCount1 = 0 Then
                cell6 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                cell6 = cell6.CellCopy(cell6, pDataList, en.印刷セル_コピー方向.下, 1)
            End If
            With cell6
                .NoFrame = True
                .height = 30
                .Text1 = Cel_label_丸数字(ForCount1) & "　" & Str病名List(ForCount1)(0)
            End With
        Next
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 200
            .Text1 = arg開始年月日名_1行目
            .Text2 = arg開始年月日名_2行目
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .width = 120

        End With


        Dim dateForCount1 As Integer
        Dim 開始年月日 As Date
        Dim wagengo As String
        temp_Str傷病名 = {"①", "②", "③"}


        ' For the era column, the date string is parsed. If that gives a null date, as with the
        ' padded empty entries, the class-level 年月 is parsed instead, so an era name is still
        ' printed for an empty row.
        For ForCount1 = 0 To 2
            If ForCount1 = 0 Then
                cell6 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                cell6 = cell6.CellCopy(cell6, pDataList, en.印刷セル_コピー方向.下, 1)
            End If

            With cell6
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .height = 30

                開始年月日 = Pinrt西暦年月日StrToData(Str病名List(ForCount1)(1))
                If isNullDate(開始年月日) Then
                    開始年月日 = fc.d日付関係.ParseYYYYMM(年月)
                End If

                wagengo = fc.d日付関係.Get元号(開始年月日)
                .Text1 = temp_Str傷病名(ForCount1) & wagengo
            End With

        Next
        Dim ForCount2 As Int32

        ' The nine 60-wide columns hold the year digits, "年", the month digits, "月", the day
        ' digits and "日". The date string is read as YYYYMMDD, so "20190415" gives month "0","4"
        ' and day "1","5". The year digits are characters 3 and 4 of 和暦YMD_YearAsNumber and are
        ' skipped for an empty date.
        For dateForCount1 = 1 To 9
            Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

            With Cell1
                .width = 60
                .FrameBold = 1
            End With
            For ForCount2 = 0 To 2
                If ForCount2 = 0 Then
                    cell6 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    cell6 = cell6.CellCopy(cell6, pDataList, en.印刷セル_コピー方向.下, 1)
                End If

                With cell6
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .NoFrame = True
                    .height = 30
                    Select Case dateForCount1
                        Case 1
                            If Not Str病名List(ForCount2)(1) = "" Then
                                .Text1 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(Pinrt西暦年月日StrToData(Str病名List(ForCount2)(1))), 3, 1)
                            End If
                        Case 2
                            If Not Str病名List(ForCount2)(1) = "" Then
                                .Text1 = Mid(fc.d日付関係.和暦YMD_YearAsNumber(Pinrt西暦年月日StrToData(Str病名List(ForCount2)(1))), 4, 1)

                            End If
                        Case 3
                            .Text1 = "年"

                        Case 4
                            ' For an empty or Nothing date string, Mid returns an empty string, so
                            ' the month and day boxes stay blank.
                            .Text1 = Mid(Str病名List(ForCount2)(1), 5, 1)
                        Case 5
                            .Text1 = Mid(Str病名List(ForCount2)(1), 6, 1)
                        Case 6
                            .Text1 = "月"
                        Case 7
                            .Text1 = Mid(Str病名List(ForCount2)(1), 7, 1)
                        Case 8
                            .Text1 = Mid(Str病名List(ForCount2)(1), 8, 1)
                        Case 9
                            .Text1 = "日"

                    End Select

                End With
            Next
            ' Overlays group the boxes. At columns 1, 4 and 7, a 120-wide bold cell frames each
            ' digit pair; at columns 3, 6 and 9, a 60-wide bold cell frames the single label box.
            Select Case dateForCount1
                Case 1, 4, 7
                    Dim addCell As c印刷_Cell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    With addCell
                        .FrameBold = 5  '右枠
                        .width = 120
                    End With
                Case 3, 6, 9
                    Dim addCell As c印刷_Cell = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    With addCell
                        .FrameBold = 5  '右枠
                        .width = 60
                    End With
            End Select
        Next

        ' The units row reuses the cell saved below 傷病名 rather than copying from the date columns.
        Cell1 = cell単位
        With Cell1
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "単位（再掲）"
            .height = 30

        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            ' Subtotal and unit value print only when Val gives non-zero, so an empty string shows
            ' nothing.
            If Not Val(arg小計) = 0 Then
                .Text1 = Val(arg小計)
            End If

            .width = 150
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .Text1 = "単位"
            .width = 60
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            If Not Val(arg単位) = 0 Then
                .Text1 = Val(arg単位)
            End If
            .width = 200
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .Text1 = "単位×"
            .width = 140
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

        With Cell1

            .FrameBold = 1
            ' The day count gets two boxes, split on the length of Val's result. "15" gives "1"
            ' and "5"; "07" becomes 7 and prints only "7" in the second box. "0" or empty leaves
            ' both boxes blank, and a three-digit count prints whole in the second box.
            If Val(arg日数).ToString.Length = 2 Then
                .Text1 = Mid(Val(arg日数).ToString, 1, 1)
            End If

            .width = 45
        End With

        ' A 90-wide overlay with FrameBold 5 draws one outer frame around both 45-wide day boxes.
        cell6 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With cell6
            .FrameBold = 5  '右枠
            .width = 45 * 2
        End With
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)

        With Cell1
            If Val(arg日数).ToString.Length = 2 Then
                .Text1 = Mid(Val(arg日数).ToString, 2, 1)
            Else
                If Not Val(arg日数) = 0 Then
                    .Text1 = Val(arg日数)
                End If
            End If

        End With

        ' The closing "日" cell carries the bold right frame for the band.
        Cell1 = Cell1.CellCopy(Cell1, pDataList, en.印刷セル_コピー方向.右, 1)
        With Cell1
            .FrameBold = 5  '右枠
            .Text1 = "日"
        End With
    End Sub

End Class
