' Builds the cell list for one printed statement page in the 様式第七 or 様式第七の二 layout: a page header,
' then one block per recipient record in ListData. Every cell is a c印刷_Cell in pDataList. A cell
' is either created with New and added explicitly, or produced by CellCopy from an anchor cell, so
' each position is derived from earlier cells. The anchor variables (baseAddr, WorkHead,
' WorkHead0, WorkHead2, WorkHead2i, WorkHead合計, Cell項番) are reassigned as the layout moves on, so
' the order of steps matters. The class member 交換情報識別番号 chooses between the two form variants
' throughout. Each recipient block starts at ROW_HEAD_3, which is moved to the bottom of the
' previous block's 給付費明細欄 area, so blocks stack down the page.
Option Strict Off
Option Explicit On
Imports FCLib
Partial Public Class cListRecord


    ''' <summary>
    ''' Dataヘッダー supplies the 公費負担者番号, 保険者番号, 交換情報識別番号 and 事業所番号 for the header. ListData holds one
    ''' element per recipient. Int項番 is passed ByVal and raised by one before each record, so the
    ''' first record prints Int項番 + 1, and the caller's variable never changes. ListData must hold
    ''' at least one element, because the unit price is read from ListData(0) without a check.
    ''' </summary>
    Public Sub print様式7_Detail(ByRef pDataList As List(Of c印刷_Cell), ByVal Dataヘッダー As cListRecord, ByVal ListData() As cListRiyosyaRecords, ByVal Int項番 As Integer)
        Dim GrayBackColor As Long = RGB(212, 212, 212) 'Grayのセル背景色
        '-----------------------------------------------------------------------
        Dim rec番号 As Integer
        Dim lngDate As Date
        Dim int和暦年 As Integer
        Dim int識別 As Integer
        Dim obj事業所情報 As cFC事業所データ.c事業所情報

        '汎用用軸作業変数
        Dim B1 As Integer
        Dim intLine As Integer
        Dim G1 As Short
        '静的頭位置
        Dim COLUMN_HEAD_1 As Short = 10 '最左端
        Dim ROW_HEAD_3 As Short = 30 '最上端

        ' The form-number caption is the first cell in pDataList. It has no frame and its width is
        ' 0, so only its anchor point and alignment place the text.
        Dim baseCell As New c印刷_Cell
        pDataList.Add(baseCell)

        '動的頭変数
        Dim WorkHead As c印刷_Cell
        Dim WorkHead0 As c印刷_Cell
        Dim Cell項番 As c印刷_Cell
        Dim WorkHead2 As c印刷_Cell
        Dim WorkHead2i As c印刷_Cell
        Dim WorkHead合計 As c印刷_Cell
        Dim wk小 As c印刷_Cell

        '請求先郵便番号ゾーン
        Dim baseAddr As c印刷_Cell
        Dim Addr As c印刷_Cell

        '項位置
        Dim ColumnNo_1 As Short

        Dim words() As String
        Dim outText As String
        Dim tmpString As String
        Dim strYear As String, strMonth As String, strDay As String

        '-----------------------------------------------------------------------様式番号
        With baseCell
            ' If 交換情報識別番号 matches neither form, Text1 is left unset and the caption prints with no
            ' text. The same two-way choice decides the title and several labels further down.
            If 交換情報識別番号 = num識別番号.様式七 Then
                .Text1 = "様式第七 (付則第二条関係)"
            ElseIf 交換情報識別番号 = num識別番号.様式七の二 Then
                .Text1 = "様式第七の二 (付則第二条関係)"
            End If
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            ' With the right-hand option the text is right-aligned at left = printWidth on a
            ' zero-width cell, which pins its end to the page's right edge. Otherwise it starts at
            ' the left origin.
            If PropIni.Print請求_様式番号位置_右 Then
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .left = printWidth
            Else
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = COLUMN_HEAD_1 + 0
            End If
            .top = ROW_HEAD_3 + 30
            .width = 0
        End With

        '表題
        baseCell = New c印刷_Cell
        pDataList.Add(baseCell)
        With baseCell
            ' The certificate title replaces the statement title and is set one point larger (12
            ' instead of 11).
            If PropRes.Is様式七_証明書 Then
                .Text1 = "指定居宅介護支援提供証明書"
                .Fontsize = 12
            Else
                If 交換情報識別番号 = num識別番号.様式七 Then
                    .Text1 = "居宅介護支援介護給付費明細書"
                ElseIf 交換情報識別番号 = num識別番号.様式七の二 Then
                    .Text1 = "介護予防支援介護給付費明細書"
                End If
                .Fontsize = 11
            End If
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .left = COLUMN_HEAD_1
            .top = ROW_HEAD_3 + 80
            .height = 40
            .width = printWidth
        End With

        '年月
        If 年月 <> "" Then
            strYear = Microsoft.VisualBasic.Left(年月, 4)
            strMonth = Mid(年月, 5, 2)
            lngDate = CDate(strYear & "/" & strMonth & "/01 00:00:00")
            int和暦年 = fc.d日付関係.GetJapaneseEraYearAsNumber(lngDate)
        End If
        baseCell = New c印刷_Cell
        pDataList.Add(baseCell)
        With baseCell
            ' The era cell shows the first two characters returned by 和暦YM for the billing month.
            .Text1 = Mid(fc.d日付関係.和暦YM(lngDate), 1, 2)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = COLUMN_HEAD_1 + 1150
            .top = ROW_HEAD_3 + 170
            .height = 70
            .width = 140
        End With
        ' The year is split into two cells, each half the era cell's width (140 / 2 = 70).
        ' ToString("00") always yields at least two characters. A year of 6 becomes "06", so these
        ' cells print "0" and "6". With an empty 年月 both print "0".
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .Text1 = int和暦年.ToString("00").Substring(0, 1)
            .width = CShort(.width / 2)
            .Fontsize = 10
            .FrameBold = 1
        End With
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .Text1 = int和暦年.ToString("00").Substring(1, 1)
        End With
        ' A thick frame is drawn around the two thin digit cells: it starts one digit-width left
        ' of the second digit (left − 70) and is 140 wide. It goes into pDataList after the
        ' digits.
        Addr = New c印刷_Cell
        pDataList.Add(Addr)
        With Addr
            .FrameBold = 5
            .left = baseCell.left - baseCell.width
            .top = baseCell.top
            .width = baseCell.width * 2
            .height = baseCell.height
        End With
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .FrameBold = 5
            .Fontsize = 9
            .Text1 = "年"
        End With
        ' The month digits are the first and second characters of 和暦MD(lngDate), one per cell,
        ' with the same thin frame as the year digits. A second thick frame then wraps both of
        ' them.
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .Text1 = Mid(fc.d日付関係.和暦MD(lngDate), 1, 1)
            .Fontsize = 10
            .FrameBold = 1
        End With
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .Text1 = Mid(fc.d日付関係.和暦MD(lngDate), 2, 1)
        End With
        Addr = New c印刷_Cell
        pDataList.Add(Addr)
        With Addr
            .FrameBold = 5
            .left = baseCell.left - baseCell.width
            .top = baseCell.top
            .width = baseCell.width * 2
            .height = baseCell.height
        End With
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .FrameBold = 5
            .Fontsize = 9
            ' The "月分" label is doubled in width (70 × 2 = 140) so the two-character suffix fits.
            .Text1 = "月分"
            .width = .width * 2
        End With

        '公費負担者番号
        baseCell = New c印刷_Cell
        pDataList.Add(baseCell)
        With baseCell
            .Text1 = "公費負担者番号"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = COLUMN_HEAD_1 + 0
            .top = ROW_HEAD_3 + 260
            .height = 70
            .width = 250
        End With
        ' The label cell is kept in baseAddr so the provider section below can be placed from it.
        ' Addr is built here but added only after its digit cells.
        baseAddr = baseCell
        Addr = New c印刷_Cell
        With Addr
            .FrameBold = 5
            .left = baseCell.left + baseCell.width
            .top = baseCell.top
            .height = baseCell.height
            .width = 560
        End With
        ' Eight digit cells of width 70 give 8 × 70 = 560, which is exactly the width of the thick
        ' frame Addr. Mid returns an empty string past the end of a shorter number, so the
        ' remaining boxes stay blank.
        For B1 = 1 To 8
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = Mid(Dataヘッダー.様式7_公費負担者番号, B1, 1)
                .width = 70
                .Fontsize = 10
                .FrameBold = 1
            End With
        Next
        pDataList.Add(Addr)

        '保険者番号
        baseCell = New c印刷_Cell
        pDataList.Add(baseCell)
        With baseCell
            .Text1 = "保険者番号"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FrameBold = 5
            .left = COLUMN_HEAD_1 + 1150
            .top = ROW_HEAD_3 + 260
            .height = 70
            .width = 210
        End With
        Addr = New c印刷_Cell
        With Addr
            .FrameBold = 5
            .left = baseCell.left + baseCell.width
            .top = baseCell.top
            .height = baseCell.height
            .width = 420
        End With
        ' Six cells of 70 fill the 420-wide frame. As above, the frame is appended after the
        ' digits.
        For B1 = 1 To 6
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = Mid(Dataヘッダー.様式7_保険者番号, B1, 1)
                .width = 70
                .Fontsize = 10
                .FrameBold = 1
            End With
        Next
        pDataList.Add(Addr)

        '支援事業者
        baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .top = .top + 20
            .width = 180
            .height = 290
            If 交換情報識別番号 = num識別番号.様式七 Then
                .Text1 = "居宅介護　"
            ElseIf 交換情報識別番号 = num識別番号.様式七の二 Then
                .Text1 = "介護予防　"
            End If
            .Text2 = " "
            .Text3 = "支援事業者"
        End With
        ' Label for the provider number. It is kept in baseAddr so the name row can be placed
        ' directly below it.
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .width = 185
            .height = 90
            .Text1 = "事業所"
            .Text2 = "番号　"
        End With
        baseAddr = baseCell
        Addr = New c印刷_Cell
        With Addr
            .FrameBold = 5
            .left = baseCell.left + baseCell.width
            .top = baseCell.top
            .height = baseCell.height
            .width = 650
        End With
        ' Ten digit cells of 65 give 650, the width of the frame Addr. That frame width is reused
        ' as the width of the name cell.
        For B1 = 1 To 10
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = Mid(事業所番号, B1, 1)
                .width = 65
                .Fontsize = 10
                .FrameBold = 1
            End With
        Next
        pDataList.Add(Addr)

        '事業所名称
        baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .height = 200
            .Text1 = "事業所"
            .Text2 = "名称　"
        End With
        baseAddr = baseCell
        ' int識別 is chosen from the header's code string: "8124" gives 43, "8125" gives 46, and any
        ' other value leaves 0. It is formatted as two digits ("43", "46" or "00") for both the
        ' lookup and Get個別名称.
        Select Case Dataヘッダー.交換情報識別番号
            Case "8124"
                int識別 = 43
            Case "8125"
                int識別 = 46
        End Select
        obj事業所情報 = FC事業所情報データ.Get事業所情報FromNo(Dataヘッダー.事業所番号, int識別.ToString("00"))
        baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .width = Addr.width
            .Fontsize = 11
            ' MakeSentence wraps the name at 16 per line. ReDim Preserve words(2) makes sure
            ' indexes 1 and 2 exist, so a one-line name leaves Text2 empty and any third line is
            ' dropped. Index 0 is not printed.
            words = MakeSentence(obj事業所情報.Get個別名称(int識別.ToString("00")), 16, vbCrLf, False)
            ReDim Preserve words(2)
            .Text1 = words(1)
            .Text2 = words(2)
        End With

        '所在地
        baseCell = baseCell.CellCopy(Addr, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .width = 170
            .height = 160
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "所在地"
        End With
        baseAddr = baseCell
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .width = 40
            .height = 65
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "〒"
        End With
        ' "-    " is appended so the eight postal-code cells always have characters to read. An
        ' empty code becomes "   -    ", which shows only a hyphen in the fourth cell. A value
        ' such as "123-4567" becomes "123-4567-    ", and the cells show "123-4567".
        outText = obj事業所情報.住所_郵便番号
        If outText = "" Then
            outText = "   -    "
        Else
            outText &= "-    "
        End If
        For B1 = 1 To 8
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = Mid(outText, B1, 1)
                .width = 50
                .Fontsize = 10
            End With
        Next
        ' A filler cell runs from the last postal digit to the right edge of the page.
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .width = printWidth - .left
        End With
        ' The address cell takes the filler's position and is then moved under it. It starts at
        ' the right edge of the 所在地 label, and its height of 95 plus the postal row's 65 equals
        ' the label's height of 160. The address is wrapped at 20 per line and capped at two
        ' lines, the same way as the name.
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With baseCell
            words = MakeSentence(obj事業所情報.住所, 20, vbCrLf, False)
            ReDim Preserve words(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = words(1)
            .Text2 = words(2)
            .left = baseAddr.left + baseAddr.width
            .top = .top + .height
            .width = printWidth - .left
            .height = 95
        End With

        '連絡先
        baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .height = 60
            .Text1 = "連絡先"
        End With
        baseAddr = baseCell
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "電話番号　" & obj事業所情報.電話番号
            .width = printWidth - .left
        End With

        '単位数単価
        baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .height = 70
            .Text1 = "単位数単価"
        End With
        baseAddr = baseCell
        Addr = New c印刷_Cell
        With Addr
            .FrameBold = 5
            .left = baseCell.left + baseCell.width
            .top = baseCell.top
            .height = baseCell.height
            .width = 200
        End With
        ' A zero-size, frameless cell holds the "▲" mark. It is centred on the unit-price frame
        ' (left + width / 2) and sits 10 units below it, with the text aligned to the bottom of
        ' that point.
        baseCell = baseCell.CellCopy(Addr, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With baseCell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .left = CShort(.left + .width / 2)
            .width = 0
            .top = .top + .height + 10
            .height = 0
            .Text1 = "▲"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
        End With
        ' baseCell is set back to the label so the four digit cells start right after it. The
        ' copies inherit NoFrame from the marker chain, so it is switched off again here. Four
        ' cells of 50 fill the 200-wide frame.
        baseCell = baseAddr
        For B1 = 1 To 4
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .NoFrame = False
                .FrameBold = 1
                .Text1 = Mid(ListData(0)._My様式七_明細番号99レコード.単位数単価, B1, 1)
                .width = 50
            End With
        Next
        pDataList.Add(Addr)
        ' The unit text cell restores the thick frame and fills the rest of the row up to
        ' printWidth.
        baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With baseCell
            .FrameBold = 5
            .width = printWidth - .left
            .Text1 = "（円／単位）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With

        '-----------------------------------------------------------------------座標定義
        '項１
        ColumnNo_1 = 365

        ' Row heights for the recipient block. G1 + H3 + H4 + H6 = 70 + 65 + 120 + 100 = 355 is
        ' the height of the insured-person area beside the item number. H5 is the height of the
        ' care-level and certification-period rows.
        G1 = 70
        Dim H3 As Short = 65
        Dim H4 As Short = 120
        Dim H5 As Short = 120
        Dim H6 As Short = 100
        Dim h性別区分 As Short = 35

        Dim W1 As Short = 620

        '欄幅定義
        Dim width保険者番号 As Short = 540
        Dim supWidth2 As Short = 170

        ' The origin is moved for the recipient blocks: the left edge becomes 0 and the first
        ' block starts at 690.
        COLUMN_HEAD_1 = 0
        ROW_HEAD_3 = 690
        rec番号 = 1
        ' One block is built per recipient. ROW_HEAD_3 is moved to the bottom of each block's
        ' detail area near the end of the loop, so the next block is drawn below it.
        For Each objList As _請求viewer.cListRiyosyaRecords In ListData    'listDataからリストのレコードを1件ずつ取り出す
            Int項番 += 1

            '項番号
            baseCell = New c印刷_Cell '項
            pDataList.Add(baseCell)
            With baseCell
                .Text1 = "項"
                .Text2 = "番"
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .FrameBold = 5
                .left = COLUMN_HEAD_1 + 0
                .width = 50
                .height = 80
                .top = ROW_HEAD_3
            End With
            rec番号 += 1
            Cell項番 = baseCell
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            ' This cell is the left column of the insured-person area, 355 tall. It is kept in
            ' WorkHead0 so the 給付費明細欄 block can later be placed directly below it.
            baseCell.height = G1 + H3 + H4 + H6
            WorkHead = baseCell
            WorkHead0 = baseCell

            ' MakeSentence with width 1 splits "被保険者" into one character per line. The loop then
            ' stacks frameless cells 40 tall, starting 80 below the column top, so the word reads
            ' vertically.
            words = MakeSentence("被保険者", 1, vbCrLf, False)
            For intLine = 1 To UBound(words)
                If intLine = 1 Then
                    WorkHead = WorkHead.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    WorkHead.top = WorkHead.top + 80
                Else
                    WorkHead = WorkHead.CellCopy(WorkHead, pDataList, en.印刷セル_コピー方向.下, 1)
                End If
                With WorkHead
                    .NoFrame = True
                    .Text1 = words(intLine)
                    .height = 40
                End With
            Next
            WorkHead = baseCell

            ' The number cell under the 80-tall "項番" label is 355 + 500 − 80 = 775 tall. Together
            ' with the label it covers the insured area (355) plus the 500-tall detail area beside
            ' it.
            baseCell = baseCell.CellCopy(Cell項番, pDataList, en.印刷セル_コピー方向.下, 1)
            With baseCell
                ' The item number is printed only for records that have a 被保険者番号. Int項番 is still
                ' raised for records without one.
                If objList._My様式七_明細番号99レコード._被保険者番号 <> "" Then
                    .Text1 = Int項番
                End If
                .FrameBold = 5
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .height = G1 + H3 + H4 + H6 + 500 - 80
            End With
            '被保険者番号ゾーン
            Cell項番 = baseCell
            baseCell = baseCell.CellCopy(WorkHead, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Fontsize = 8
                .Text1 = "被保険者番号"
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .height = G1
                ' Label width W1 − 420 = 200 plus ten 42-wide digit cells (420) gives W1 = 620, so
                ' the number ends exactly at the frame's right edge.
                .width = W1 - 420
            End With

            baseAddr = baseCell
            Addr = New c印刷_Cell
            With Addr
                .FrameBold = 5
                .left = baseCell.left + baseCell.width
                .top = baseCell.top
                .width = 420
                .height = baseCell.height
            End With
            For B1 = 1 To 10
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .Fontsize = 9
                    .width = 42
                    .FrameBold = 1
                    .Text1 = Mid(objList._My様式七_明細番号99レコード._被保険者番号, B1, 1)
                End With
            Next
            ' WorkHead keeps the last 被保険者番号 digit cell, so the フリガナ column starts right after the
            ' ten digits.
            WorkHead = baseCell
            pDataList.Add(Addr)


            baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
            With baseCell
                .Text1 = "公費受給者番号"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .height = H3
                ' The same split as above: 620 − 294 = 326 for the label and seven 42-wide cells
                ' for the 294-wide frame.
                .width = W1 - 294
            End With

            baseAddr = baseCell
            Addr = New c印刷_Cell
            With Addr
                .FrameBold = 5
                .left = baseCell.left + baseCell.width
                .top = baseCell.top
                .width = 294
                .height = baseCell.height
            End With
            For B1 = 1 To 7
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 42
                    .FrameBold = 1
                    .Text1 = Mid(objList._My様式七_明細番号99レコード.公費受給者番号, B1, 1)
                End With
            Next
            pDataList.Add(Addr)


            baseCell = baseCell.CellCopy(WorkHead, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 6
                .Text1 = "（フリガナ）"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = supWidth2
                .height = h性別区分
                .FrameBold = 5
            End With
            ' WorkHead2 keeps the フリガナ label so the 氏名 label can be placed directly below it.
            WorkHead2 = baseCell

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = objList._My様式七_明細番号99レコード._フリガナ
                .width = width保険者番号
            End With
            WorkHead = baseCell

            baseCell = baseCell.CellCopy(WorkHead2, pDataList, en.印刷セル_コピー方向.下, 1)
            Dim H4width As Integer
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                .Text1 = "氏名"
                ' 氏名 is G1 + H3 − 35 = 100 tall. Together with the 35-tall フリガナ row it matches the
                ' 135-tall 性別 column (G1 + H3).
                .height = G1 + H3 - h性別区分
                .FrameBold = 5
                ' The 氏名 label width is kept in H4width so the 要介護状態区分 label below can use the
                ' same width.
                H4width = .width
            End With

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = objList._My様式七_明細番号99レコード._被保険者氏名
                .width = width保険者番号
            End With

            baseCell = baseCell.CellCopy(WorkHead, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .Text1 = "性別"
                .width = 100
                .height = G1 + H3
                .FrameBold = 5
            End With

            ' A framed cell fills the 性別 row to the page edge. The option cells that follow are
            ' frameless overlays at the same position, moved 40 units in from its left.
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = printWidth - .left
            End With

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

            With baseCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                .left = .left + 40
                .width = 42
                ' A circle is drawn around "1." only when 性別コード is exactly "1", and around "2."
                ' only for "2". Any other code leaves both options unmarked.
                If objList._My様式七_明細番号99レコード.性別コード = "1" Then
                    .WithCircle = 20
                End If
                .Text1 = "1."
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 80
                .Text1 = "男  "
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = 42
                If objList._My様式七_明細番号99レコード.性別コード = "2" Then
                    .WithCircle = 20
                End If
                .Text1 = "2."
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = 80
                .Text1 = "女  "
            End With

            baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
            With baseCell
                .Text1 = "生年月日"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .height = H4
                .width = 200
            End With
            WorkHead = baseCell
            baseAddr = baseCell
            WorkHead2i = baseCell
            tmpString = ""
            ' The date is read as YYYYMMDD. For example, "19500301" becomes 1950/03/01. An empty
            ' field leaves 生年月日 at the Date default, and the digit boxes then use the blank
            ' pattern.
            Dim 生年月日 As Date = Nothing
            If objList._My様式七_明細番号99レコード.被保険者生年月日 <> "" Then
                strYear = Microsoft.VisualBasic.Left(objList._My様式七_明細番号99レコード.被保険者生年月日, 4)
                strMonth = Mid(objList._My様式七_明細番号99レコード.被保険者生年月日, 5, 2)
                strDay = Mid(objList._My様式七_明細番号99レコード.被保険者生年月日, 7, 2)
                生年月日 = CDate(strYear & "/" & strMonth & "/" & strDay & " 00:00:00")
            End If
            ' The 420-wide, 40-tall cell right of the label holds the era options. It is kept in
            ' WorkHead, so the care-level row starts to its right.
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)

            With baseCell
                .width = 420
                .height = 40
                .FrameBold = 5
            End With

            WorkHead = baseCell
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With baseCell
                .NoFrame = True
                .left = .left + 20
                .width = 42
                ' The circle is chosen by comparing the first two characters of 和暦YM(生年月日) with
                ' each era name. At most one of the three options can match.
                If Mid(fc.d日付関係.和暦YM(生年月日), 1, 2) = "明治" Then
                    .WithCircle = 18
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .Text1 = "1."
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 80
                .Text1 = "明治  "
            End With

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 42
                If Mid(fc.d日付関係.和暦YM(生年月日), 1, 2) = "大正" Then
                    .WithCircle = 18
                End If
                .Text1 = "2."
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 80
                .Text1 = "大正  "
            End With

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 42
                If Mid(fc.d日付関係.和暦YM(生年月日), 1, 2) = "昭和" Then
                    .WithCircle = 18
                End If
                .Text1 = "3."
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 60
                .Text1 = "昭和"
            End With
            ' Mid(..., 3) drops the first two characters of the formatted date, which leaves the
            ' part that goes into the nine boxes. The fallback "  年  月  日" has exactly nine
            ' characters, so an empty date prints only the 年, 月 and 日 marks in boxes 3, 6 and 9.
            If objList._My様式七_明細番号99レコード.被保険者生年月日 <> "" Then
                tmpString = Mid(fc.d日付関係.和暦YMD_YearAsNumber(生年月日), 3)
            Else
                tmpString = ("  年  月  日")
            End If
            ' The first box is placed right of the 生年月日 label and 40 units lower, under the era
            ' option row, and is H4 − 40 = 80 tall. Eight boxes of 46 plus the last of 52 give
            ' 420, the width of the thick frame Addr.
            For B1 = 1 To 9
                If B1 = 1 Then
                    baseCell = baseCell.CellCopy(WorkHead2i, pDataList, en.印刷セル_コピー方向.右, 1)
                    baseCell.top = baseCell.top + 40
                    Addr = New c印刷_Cell
                    With Addr
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .left = baseCell.left
                        .top = baseCell.top
                        .width = 420
                        .height = baseCell.height - 40
                        .FrameBold = 5
                    End With
                Else
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                End If

                With baseCell
                    .Text1 = Mid(tmpString, B1, 1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .height = H4 - 40
                    .width = 46
                    If B1 = 9 Then
                        .width = .width + 6
                    End If
                    .FrameBold = 1
                End With
            Next
            pDataList.Add(Addr)


            ' The label is placed to the right of the era option cell. Its text depends on the
            ' form: 要介護 for 様式七, 要支援 for 様式七の二.
            baseCell = baseCell.CellCopy(WorkHead, pDataList, en.印刷セル_コピー方向.右, 1)
            If 交換情報識別番号 = num識別番号.様式七 Then
                baseCell.Text1 = "要介護"
            ElseIf 交換情報識別番号 = num識別番号.様式七の二 Then
                baseCell.Text1 = "要支援"
            End If

            With baseCell
                .Text2 = "状態区分"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .height = H5
                .width = H4width
                .FrameBold = 5
            End With
            baseAddr = baseCell

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = 205
            End With

            WorkHead = baseCell
            ' For 様式七 the options are a frameless "要介護" cell with five digit choices under it,
            ' separated by "・". Each digit is circled when 要介護状態区分コード equals the value it is
            ' compared against.
            If 交換情報識別番号 = num識別番号.様式七 Then
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With baseCell
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 6
                    .NoFrame = True
                    .left = .left + 5
                    .width = 150
                    ' Here the comparisons use the named constants exactly as written, alongside
                    ' the literal codes "22", "23" and "25" for the other choices.
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = サービス番号_11_訪問介護 Then
                        .WithCircle = 22
                    End If
                    .Text1 = "要介護"
                    .height = 40
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
                With baseCell
                    .width = 20
                    .Text1 = "１"
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = サービス番号_21_短期入所生活介護 Then
                        .WithCircle = 15
                    End If
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 10
                    .Text1 = "・"
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 20
                    .Text1 = "２"
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = "22" Then
                        .WithCircle = 15
                    End If
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 10
                    .Text1 = "・"
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 20
                    .Text1 = "３"
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = "23" Then
                        .WithCircle = 15
                    End If
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 10
                    .Text1 = "・"
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 20
                    .Text1 = "４"
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = サービス番号_24_介護予防短期入所生活介護 Then
                        .WithCircle = 15
                    End If
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 10
                    .Text1 = "・"
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 20
                    .Text1 = "５"
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = "25" Then
                        .WithCircle = 15
                    End If
                End With
            Else
                '予防支援
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With baseCell
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 6
                    .NoFrame = True
                    .left = .left + 10
                    .width = 90
                    .Text1 = "要支援１"
                    ' For 様式七の二 there are two choices only: "12" circles 要支援１ and "13" circles
                    ' 要支援２.
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = "12" Then
                        .WithCircle = 30
                    End If
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 10
                    .Text1 = "・"
                End With
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = 90
                    .Text1 = "要支援２"
                    If objList._My様式七_明細番号99レコード.要介護状態区分コード = "13" Then
                        .WithCircle = 30
                    End If
                End With
            End If

            baseCell = baseCell.CellCopy(WorkHead, pDataList, en.印刷セル_コピー方向.右, 1)

            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 8
                .Text1 = "認定　　"
                .Text2 = "有効期間"
                .height = H5
                .FrameBold = 5
                .width = 130
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            baseAddr = baseCell
            ' strGengou stays Nothing when the start date is empty, so neither era option below is
            ' circled.
            Dim strGengou As String = Nothing
            Dim date有効期間_開始 As Date
            If objList._My様式七_明細番号99レコード.認定有効期間_開始 <> "" Then
                strYear = Microsoft.VisualBasic.Left(objList._My様式七_明細番号99レコード.認定有効期間_開始, 4)
                strMonth = Mid(objList._My様式七_明細番号99レコード.認定有効期間_開始, 5, 2)
                strDay = Mid(objList._My様式七_明細番号99レコード.認定有効期間_開始, 7, 2)
                date有効期間_開始 = CDate(strYear & "/" & strMonth & "/" & strDay & " 00:00:00")
                strGengou = fc.d日付関係.Get元号(date有効期間_開始)
            End If

            baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                ' The start-date row takes 5/9 of H5: 120 × 5 / 9 ≈ 66.7, which CShort rounds to
                ' 67. The end-date row below takes the remaining 53.
                .height = CShort(H5 * 5 / 9)
                ' CShort rounds halves to even: (540 − 405) / 2 = 67.5 becomes 68, and the era
                ' column is 68 + 45 = 113 wide. The same width is used for the end date and the
                ' plan-request date.
                .width = CShort((width保険者番号 - 405) / 2) + 45
                .FrameBold = 5
            End With
            wk小 = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With wk小
                .NoFrame = True
                .width = 50
                ' The two era choices split the column height with integer division: 67 \ 2 = 33
                ' each.
                .height = .height \ 2
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "１."
                If strGengou = "平成" Then
                    .WithCircle = 16
                End If
            End With
            ' The era name is written into a copy that is never stored. Its width is the column
            ' width minus the 50 taken by the numbered option.
            With wk小.CellCopy(wk小, pDataList, en.印刷セル_コピー方向.右, 1)
                .width = baseCell.width - .width
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "平成"
            End With
            wk小 = wk小.CellCopy(wk小, pDataList, en.印刷セル_コピー方向.下, 1)
            With wk小
                .Text1 = "２."
                If strGengou = "令和" Then
                    .WithCircle = 16
                End If
            End With
            wk小 = wk小.CellCopy(wk小, pDataList, en.印刷セル_コピー方向.右, 1)
            With wk小
                .width = baseCell.width - .width
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "令和"
            End With
            If objList._My様式七_明細番号99レコード.認定有効期間_開始 <> "" Then
                tmpString = Mid(fc.d日付関係.和暦YMD_YearAsNumber(date有効期間_開始), 3)
            Else
                tmpString = ("  年  月  日")
            End If
            ' Nine 45-wide boxes fill the 405-wide thick frame, which has the height of the era
            ' column.
            For B1 = 1 To 9
                If B1 = 1 Then
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    Addr = New c印刷_Cell
                    With Addr
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .left = baseCell.left
                        .top = baseCell.top
                        .width = 405
                        .height = baseCell.height
                        .FrameBold = 5
                    End With
                Else
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                End If

                With baseCell
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                    .Text1 = Mid(tmpString, B1, 1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 45
                    .FrameBold = 1
                End With
            Next
            pDataList.Add(Addr)

            ' "から" fills the rest of the start-date row to the page edge.
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 7
                .width = printWidth - .left
                .FrameBold = 5
                .Text1 = "から"
            End With

            Dim date有効期間_終了 As Date = Nothing
            If objList._My様式七_明細番号99レコード.認定有効期間_終了 <> "" Then
                strYear = Microsoft.VisualBasic.Left(objList._My様式七_明細番号99レコード.認定有効期間_終了, 4)
                strMonth = Mid(objList._My様式七_明細番号99レコード.認定有効期間_終了, 5, 2)
                strDay = Mid(objList._My様式七_明細番号99レコード.認定有効期間_終了, 7, 2)
                date有効期間_終了 = CDate(strYear & "/" & strMonth & "/" & strDay & " 00:00:00")
            End If
            baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                ' When the end date is empty, the era cell shows the era of the billing month 年月
                ' instead, so that cell is never blank.
                If isNullDate(date有効期間_終了) = False Then
                    .Text1 = Mid(fc.d日付関係.和暦YM(date有効期間_終了), 1, 2)
                Else
                    .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(年月))
                End If

                .FontName = "ＭＳ ゴシック" : .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                ' The end-date row is 53 tall (120 × 4 / 9 ≈ 53.3) and is pushed down by H5 − 53 =
                ' 67, so it sits directly under the start-date row.
                .height = CShort(H5 * 4 / 9)
                .top = .top + (H5 - .height)
                .width = CShort((width保険者番号 - 405) / 2) + 45
                .FrameBold = 5
            End With
            If objList._My様式七_明細番号99レコード.認定有効期間_終了 <> "" Then
                tmpString = Mid(fc.d日付関係.和暦YMD_YearAsNumber(date有効期間_終了), 3)
            Else
                tmpString = ("  年  月  日")
            End If
            For B1 = 1 To 9
                If B1 = 1 Then
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    Addr = New c印刷_Cell
                    With Addr
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .left = baseCell.left
                        .top = baseCell.top
                        .width = 405
                        .height = baseCell.height
                        .FrameBold = 5
                    End With
                Else
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                End If

                With baseCell
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                    .Text1 = Mid(tmpString, B1, 1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 45
                    .FrameBold = 1
                End With
            Next
            pDataList.Add(Addr)

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 7
                .width = printWidth - .left
                .FrameBold = 5
                .Text1 = "まで"
            End With

            '担当者ゾーン
            baseCell = baseCell.CellCopy(WorkHead2i, pDataList, en.印刷セル_コピー方向.下, 1)
            With baseCell
                .Text1 = "担当介護支援"
                .Text2 = "専門員番号"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .height = H6
                .width = W1 - 420
                .FrameBold = 5
                .Fontsize = 7
            End With

            baseAddr = baseCell
            Addr = New c印刷_Cell
            With Addr
                .FrameBold = 5
                .left = baseCell.left + baseCell.width
                .top = baseCell.top
                .width = 420
                .height = baseCell.height
            End With
            Dim dec担当介護支援専門員番号 As Integer
            Dim 予備計画届出年月日 As Date
            If objList._My様式七_明細番号99レコード.担当介護支援専門員番号 <> "" Then
                ' Val turns the number into an Integer only to test it for zero. A value that is
                ' all zeros, empty or not numeric leaves 0, and then no digit is printed.
                dec担当介護支援専門員番号 = Val(objList._My様式七_明細番号99レコード.担当介護支援専門員番号)
            End If
            ' Seven boxes of 52 plus the last of 56 give 420, the width of the thick frame.
            For B1 = 1 To 8
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .Fontsize = 8
                    If B1 = 8 Then '支援NO
                        .width = 56
                    Else
                        .width = 52
                    End If
                    .FrameBold = 1
                    If dec担当介護支援専門員番号 <> 0 Then
                        .Text1 = Mid(objList._My様式七_明細番号99レコード.担当介護支援専門員番号, B1, 1)
                    End If

                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With
            Next
            pDataList.Add(Addr)

            Dim Gengou計画届出 As String = Nothing

            ' The request date is parsed the same way as the other dates. Gengou計画届出 stays Nothing
            ' when the date is empty, so neither era option is circled.
            If objList._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日 <> "" Then
                strYear = Microsoft.VisualBasic.Left(objList._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日, 4)
                strMonth = Mid(objList._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日, 5, 2)
                strDay = Mid(objList._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日, 7, 2)
                予備計画届出年月日 = CDate(strYear & "/" & strMonth & "/" & strDay & " 00:00:00")
                Gengou計画届出 = fc.d日付関係.Get元号(予備計画届出年月日)
            End If
            ' Placed to the right of the care-manager frame. The three-line label uses the narrow
            ' フリガナ column width (supWidth2 = 170).
            baseCell = baseCell.CellCopy(Addr, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 6
                .Text1 = "サービス計"
                .Text2 = "画作成依頼"
                .Text3 = "届出年月日"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = supWidth2
                .FrameBold = 5
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                ' The font is assigned twice; the later assignment gives size 7.
                .FontName = "ＭＳ ゴシック" : .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = CShort((width保険者番号 - 405) / 2) + 45
                .FrameBold = 5
            End With
            wk小 = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With wk小
                .NoFrame = True
                .width = 40
                ' The numbered era options here are 40 wide instead of 50, and their height is
                ' half of the era column.
                .height = .height \ 2
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "１."
                If Gengou計画届出 = "平成" Then
                    .WithCircle = 17
                End If
            End With
            With wk小.CellCopy(wk小, pDataList, en.印刷セル_コピー方向.右, 1)
                .width = baseCell.width - .width
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "平成"
            End With

            wk小 = wk小.CellCopy(wk小, pDataList, en.印刷セル_コピー方向.下, 1)
            With wk小
                .Text1 = "２."
                If Gengou計画届出 = "令和" Then
                    .WithCircle = 17
                End If
            End With
            wk小 = wk小.CellCopy(wk小, pDataList, en.印刷セル_コピー方向.右, 1)
            With wk小
                .width = baseCell.width - .width
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "令和"
            End With
            If objList._My様式七_明細番号99レコード.居宅S計画作成依頼届出年月日 <> "" Then
                tmpString = Mid(fc.d日付関係.和暦YMD_YearAsNumber(予備計画届出年月日), 3)
            Else
                tmpString = ("  年  月  日")
            End If
            For B1 = 1 To 9
                If B1 = 1 Then
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    Addr = New c印刷_Cell
                    With Addr
                        .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                        .left = baseCell.left
                        .top = baseCell.top
                        .width = 405
                        .height = baseCell.height
                        .FrameBold = 5
                    End With
                Else
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                End If

                With baseCell
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                    .Text1 = Mid(tmpString, B1, 1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = 45
                    .FrameBold = 1
                End With
            Next
            pDataList.Add(Addr)
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = printWidth - .left
                .FrameBold = 5
            End With
            '予備計画届 出年月日ゾーン終了


            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            ' A cell with AttrLine set and its height negated is placed at the position of the
            ' last filler cell.
            With baseCell
                .FrameBold = 1
                .AttrLine = True
                .height = -.height
            End With


            ' The 500-tall detail area begins below WorkHead0, the 355-tall insured-person column.
            ' It is kept in baseAddr so the column headers can be placed to its right.
            baseCell = baseCell.CellCopy(WorkHead0, pDataList, en.印刷セル_コピー方向.下, 1)

            With baseCell
                .height = 500
            End With
            baseAddr = baseCell

            ' The bottom of this detail area becomes the top of the next recipient's block.
            ROW_HEAD_3 = baseCell.top + baseCell.height
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With baseCell
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .NoFrame = True
                ' Six frameless cells of 40 spell 給付費明細欄 vertically, starting 150 into the area.
                ' They occupy 150 to 390 of its 500 units.
                .top = .top + 150
                .height = 40
                .Text1 = "給"
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            baseCell.Text1 = "付"
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            baseCell.Text1 = "費"
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            baseCell.Text1 = "明"
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            baseCell.Text1 = "細"
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            baseCell.Text1 = "欄"

            ' Column widths come from one box width of 42: code 6 × 42 = 252, units 4 × 42 = 168,
            ' count 2 × 42 = 84, service units 5 × 42 = 210. These match the digit counts drawn in
            ' each detail row.
            Dim item_width1 As Short = 360
            Dim SingleWidth As Short = 42
            Dim Systaxwidth As Short = SingleWidth * 6
            Dim unitWidth As Short = SingleWidth * 4
            Dim times_dasu_width As Short = SingleWidth * 2
            Dim SysWidth As Short = SingleWidth * 5
            Dim ComentWidth As Short = SingleWidth * 2
            Dim ShukeiWidth As Short = SingleWidth * 5
            ' The 摘要 width comes from DeltaXFor負担割合追加. The total column gets whatever width is
            ' left up to printWidth.
            Dim width摘要 As Integer = DeltaXFor負担割合追加
            baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 8
                .width = item_width1
                .height = 50
                .Text1 = "サービス内容"
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With

            baseAddr = baseCell
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = Systaxwidth
                .Text1 = ("サービスコード")
            End With

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = unitWidth
                .Text1 = ("単位数")
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = times_dasu_width
                .Text1 = ("回数")
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .width = SysWidth
                .Text1 = ("サービス単位数")
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                .width = width摘要
                .Text1 = ("摘要")
            End With
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                .width = printWidth - baseCell.left
                .Text1 = ("サービス単位数合計")
            End With
            ' The total column's width is kept so the six total digit boxes can each take one
            ' sixth of it.
            Dim cellWidth単位数合計 As Integer = baseCell.width
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            WorkHead合計 = baseCell

            ' A zero-width copy at the same position is the starting point for the digit boxes, so
            ' the first box begins at the column's left edge.
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            baseCell.width = 0

            ' 数値_枠_変換 is asked for 4 + 2 = 6 positions. One box is created for each string it
            ' returns, so the number of boxes follows its output.
            For Each representation As String In 数値_枠_変換(4 + 2,
                                            Val(objList._My様式七_明細番号99レコード.単位数合計), True)
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .FrameBold = 1
                    ' Each box is one sixth of the column width, converted with CInt. The rounding
                    ' can leave the boxes a few units short of the column edge or run slightly
                    ' past it.
                    .width = CInt(cellWidth単位数合計 / 6)
                    .Text1 = representation
                End With
            Next

            '請求額合計
            baseCell = baseCell.CellCopy(WorkHead合計, pDataList, en.印刷セル_コピー方向.下, 1)
            With baseCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                .width = printWidth - baseCell.left
                .Text1 = "請求額合計"
            End With


            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.下, 1)
            WorkHead合計 = baseCell
            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            baseCell.width = 0

            For Each representation As String In 数値_枠_変換(4 + 2,
                                            Val(objList._My様式七_明細番号99レコード.請求金額), True)
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .FrameBold = 1
                    .width = CInt(cellWidth単位数合計 / 6)
                    .Text1 = representation
                End With
            Next

            '明細欄クローズ④

            baseCell = baseCell.CellCopy(WorkHead合計, pDataList, en.印刷セル_コピー方向.下, 1)
            ' A 300-tall area is placed below the 請求額合計 digits and overlaid with a line cell, in
            ' the same way as the header area above.
            With baseCell
                .height = 300
            End With

            baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With baseCell
                .FrameBold = 1
                .AttrLine = True
                .height = -.height
            End With
            ' The record list is sorted before the detail rows are drawn.
            objList.ListOfRecord.Sort()

            ' Each detail row is a 50-tall strip. Its first cell is copied below baseAddr, which
            ' starts as the サービス内容 header and then becomes the previous row's first cell, so the
            ' rows stack downward.
            For Each obj様式七_明細 As cRecord In objList._My様式七_明細List
                If obj様式七_明細 Is Nothing Then
                    ' A Nothing entry is replaced by an empty cRecord. A blank row is still drawn
                    ' and keeps its place in the table.
                    obj様式七_明細 = New cRecord
                End If
                ' The flag is True only when the row has a service name. It is passed to every
                ' 数値_枠_変換 call in the row.
                Dim サービス項目あり As Boolean = obj様式七_明細.サービス名称 <> ""
                baseCell = baseCell.CellCopy(baseAddr, pDataList, en.印刷セル_コピー方向.下, 1)
                With baseCell
                    .FontName = "ＭＳ ゴシック"
                    ' Names of up to 10 characters use size 6. Longer names drop to size 5 so they
                    ' fit the 360-wide column.
                    If Len(obj様式七_明細.サービス名称) <= 10 Then
                        .Fontsize = 6
                    Else
                        .Fontsize = 5
                    End If
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .height = 50
                    .Text1 = obj様式七_明細.サービス名称
                End With
                baseAddr = baseCell
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With

                ' Addr copies the framed cell before its width is zeroed, so it keeps the full
                ' position of that cell. The six code digits are then laid from the left edge, one
                ' box of 42 each.
                Addr = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                baseCell.width = 0
                For B1 = 1 To 6
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    With baseCell
                        .FrameBold = 1
                        .width = SingleWidth
                        .Text1 = Mid(obj様式七_明細.サービスコード, B1, 1)
                    End With
                Next

                ' The copy of the code cell is narrowed to the first two digits (84). A second
                ' frame, to its right, covers the remaining four (168), so the code is framed as
                ' groups of 2 and 4.
                Addr.width = SingleWidth * 2
                pDataList.Add(Addr)

                Addr = baseCell.CellCopy(Addr, pDataList, en.印刷セル_コピー方向.右, 1)
                Addr.width = SingleWidth * 4

                ' The units cell is placed after the last code digit. The same pattern follows for
                ' units, count and service units: a thick frame copy, then 42-wide boxes, one for
                ' each string 数値_枠_変換 returns for that value.
                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .FrameBold = 5
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 8
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = unitWidth
                End With

                Addr = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                baseCell.width = 0
                For Each representation As String In 数値_枠_変換(4, obj様式七_明細.単位数,
                                                                 サービス項目あり)
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    With baseCell
                        .FrameBold = 1
                        .width = SingleWidth
                        .Text1 = representation
                    End With
                Next
                pDataList.Add(Addr)

                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .FrameBold = 5
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = times_dasu_width
                End With

                Addr = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)

                baseCell.width = 0
                For Each representation As String In 数値_枠_変換(2, obj様式七_明細.日数_回数,
                                                                 サービス項目あり)
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    With baseCell
                        .FrameBold = 1
                        .width = SingleWidth
                        .Text1 = representation
                    End With
                Next
                pDataList.Add(Addr)

                baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .FrameBold = 5
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = SysWidth
                End With

                Addr = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                baseCell.width = 0
                For Each representation As String In 数値_枠_変換(5, obj様式七_明細.サービス単位数,
                                                                 サービス項目あり)
                    baseCell = baseCell.CellCopy(baseCell, pDataList, en.印刷セル_コピー方向.右, 1)
                    With baseCell
                        .FrameBold = 1
                        .width = SingleWidth
                        .Text1 = representation
                    End With
                Next
                pDataList.Add(Addr)

                ' 摘要 is placed to the right of the service-units frame and shows the record's 摘要
                ' text, left-aligned, in the width taken from DeltaXFor負担割合追加.
                baseCell = baseCell.CellCopy(Addr, pDataList, en.印刷セル_コピー方向.右, 1)
                With baseCell
                    .width = width摘要
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .Text1 = obj様式七_明細.摘要
                End With


            Next
        Next
    End Sub

End Class
