' Builds the right-hand half of body 2 of the 様式第四 printout by appending c印刷_Cell entries to
' pdList, using the amounts, counts and flags held in one cデータ_医療_保険請求. The method works through a
' single working cell, CellM. Each block sets some of its properties in a With block, then calls
' CellCopy, and the returned cell becomes the next working cell, so any property a block leaves
' unset keeps the value it had before. The sections run from top to bottom: the (24) block at
' 780–1300, the (41) block at 1300–1800, the single-row (49) and (50) items, a call to
' Print様式第四_Body２_訪問日_Option, then the report date, the information summary, the municipality name
' and the 特記事項 lines. The two public-fund columns are filled only when CanPrint様式四_公費1金額 or
' CanPrint様式四_公費2金額 is set. The statements must stay in their current order, because many cells
' rely on settings left by the cells before them.
Imports System.Text

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' iData supplies every printed value, and pdList is only appended to, never reassigned. Each
    ''' number goes through Format with # placeholders only, so zero prints as an empty string
    ''' followed by its unit. For example, 1234 with "###,###" gives "1,234", and 0 gives "".
    ''' </summary>
    Public Sub Print様式第四_Body２_Right(iData As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))

        Dim Caption() As String                 '項目
        Dim spCaption() As Integer              '項目の上端
        Dim sp() As Integer                     'spacing上端
        Dim tanka() As String                   '単価
        Dim money() As String                   '日数
        Dim money2() As String                  '合計
        Dim shiji() As Integer                  '上端
        Dim i As Integer
        Dim cMaxRows As Integer
        Dim MonthSub As Integer
        Dim MonthRows As Integer
        ' tensuu2 is re-dimensioned three times, once per section. A ReDim without Preserve clears
        ' the old contents, so values from an earlier section never reach a later one.
        Dim tensuu2(,) As String
        Dim money2_(,) As Integer
        Dim tennisuu As Integer
        Dim tennisuu2 As Integer
        Dim j As Integer

        Dim mleLeft1 As Integer '各欄の左位置
        Dim mleLeft2 As Integer '各欄の左位置
        Dim mleLeft3 As Integer '各欄の左位置
        Dim mleLeft4 As Integer '各欄の左位置
        Dim mleLeftm_data As Integer '各欄の左位置
        Dim mtHeight As Integer '各欄の高さ
        Dim mleWidth As Integer '各欄の横幅　1行目　項目名
        Dim MoneyBou2 As Integer '各欄の高さ　2行目
        Dim mleWidthSub As Integer '公費の各欄の横幅

        '--------パラメータ
        mtHeight = 40
        ' These are the fixed sizes for the method. mtHeight is the caption cell height, cMaxRows
        ' is the height of each amount cell in the (24) block, MonthSub is the width passed to
        ' MakeSentence for the summary, and MonthRows is both the character cut-off for the
        ' municipality name and the base of charRows.
        MonthSub = 34
        MonthRows = 29
        cMaxRows = 30
        '--------

        '    -----訪問看護療養費明細書
        mleLeft1 = 1020
        ' These are the column edges shared by every amount row. Rate cells span 1020–1400 (or
        ' 1300–1400 in the (41) block), counts span 1400–1470 and totals span 1470–1570. The two
        ' public-fund columns start at 1570 and 1667 and are mleWidthSub (97) wide each.
        mleLeft2 = 1300
        mleLeft3 = 1400
        mleLeft4 = 1470
        mleLeftm_data = 1570
        mleWidth = 550
        mleWidthSub = 97

        ' The first cell goes into pdList directly. Every later cell comes from CellCopy, which is
        ' handed pdList each time.
        Dim CellM As New c印刷_Cell
        pdList.Add(CellM)
        With CellM
            .FontName = "ＭＳ Ｐゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            ' Each vbCrLf pair puts the next character on its own line, so the caption prints
            ' vertically, centred in a 50×520 box.
            .Text1 = "(24)" & vbCrLf & vbCrLf & " 精 " & vbCrLf & vbCrLf & " 神 " & vbCrLf & vbCrLf & " 科 " & vbCrLf & vbCrLf & " 基 " & vbCrLf & vbCrLf & " 本 " & vbCrLf & vbCrLf & " 療 " & vbCrLf & vbCrLf & " 養 " & vbCrLf & vbCrLf & " 費 "
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = 780
            .width = 50
            .left = 970
            .height = 520
            .BackColor = Color.White
            .NoFrame = True
        End With
        ' The label cell is drawn with NoFrame True. The next block repeats the same rectangle
        ' with NoFrame False and FrameBold 2 to draw a bold border around it.
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FrameBold = 2
            .top = 780
            .width = 50
            .left = 970
            .height = 520
            .BackColor = Color.White
            .NoFrame = False
        End With
        ' After this RetuKudari copy, the next block sets only width, height and frame, so its top
        ' and left come from CellCopy.
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .FrameBold = 1
            .width = mleWidth
            .height = 520
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' Only the width and frame weight change here, and the position comes from the preceding
        ' Right copy.
        With CellM
            .FrameBold = 2
            .width = 740
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        With CellM
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            ' The (Ⅱ) and (Ⅳ) headings print no amounts of their own. The Ⅳ amounts appear at rows
            ' 12 and 13 of the amount arrays, beside the "(40)" captions.
            .Text1 = "基本療養費(Ⅱ)"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = 1080
            .width = mleWidth
            .left = mleLeft1
            .height = mtHeight
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "基本療養費(Ⅳ)"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = 1200
            .width = mleWidth
            .left = mleLeft1
            .height = mtHeight
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' Caption and spCaption pair by index, 15 each. Changing one list without the other shifts
        ' every caption below the change.
        Caption = {"(31)緊急訪問看護加算",
            "(32)長時間訪問看護加算",
            "(35)複数名訪問看護加算",
            "    看護師等",
            "    作業療法士",
            "    准看護師",
            "    看護補助者",
            "    精神保健福祉士",
            "(36)夜間･早朝訪問看護加算",
            "(37)深夜訪問看護加算",
            "(38)看護師等",
            "    作業療法士",
            "(39)延長時間加算",
            "(40)看護師等",
            "    作業療法士"}
        spCaption = {780, 810, 840, 870, 900, 930, 960, 990, 1020, 1050, 1110, 1140, 1170, 1230, 1260}
        ' sp has 14 tops because it skips 840, the "(35)" heading, which has no amounts. From
        ' amount row 2 on, amount row k therefore lines up with caption k+1; for example,
        ' sp(2)=870 sits beside Caption(3) "    看護師等".
        sp = {780, 810, 870, 900, 930, 960, 990, 1020, 1050, 1110, 1140, 1170, 1230, 1260}
        ' Each caption is printed left-aligned at x 1020, borderless and mtHeight (40) high.
        For i = 0 To UBound(Caption)
            With CellM
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                .Text1 = Caption(i)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .top = spCaption(i)
                .width = mleWidth
                .left = mleLeft1
                .height = mtHeight
                .BackColor = Color.White
                .NoFrame = True
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        Next i

        ' All three arrays are sized from sp, so they hold 14 slots, indices 0–13, matching the
        ' rows of the amount loop below.
        ReDim tanka(UBound(sp))
        ReDim money(UBound(sp))
        ReDim money2(UBound(sp))
        tanka(0) = Format(iData.緊急訪問看護加算_精神_単価, "###,###")
        tanka(1) = Format(iData.長時間訪問看護加算_精神_単価, "###,###")
        tanka(2) = Format(iData.複数名訪問看護加算_精神_看護師等_単価, "###,###")
        tanka(3) = Format(iData.複数名訪問看護加算_精神_作業療法士_単価, "###,###")
        tanka(4) = Format(iData.複数名訪問看護加算_精神_准看護師_単価, "###,###")
        tanka(5) = Format(iData.複数名訪問看護加算_精神_看護補助者_単価, "###,###")
        tanka(6) = Format(iData.複数名訪問看護加算_精神_精神保健福祉士_単価, "###,###")
        tanka(7) = Format(iData.夜間早朝加算_精神_単価, "###,###")
        tanka(8) = Format(iData.深夜加算_精神_単価, "###,###")
        ' Rows 9 and 10 sit at 1110 and 1140 beside "(38)" and are fixed at 0. Format turns 0 into
        ' "", so these rows show only "円×", "日" and the yen suffix.
        tanka(9) = Format(0, "###,###")
        tanka(10) = Format(0, "###,###")
        tanka(11) = Format(iData.延長時間加算_単価, "###,###")
        tanka(12) = Format(iData.精神基本療養費Ⅳ_看護師等_単価, "###,###")
        tanka(13) = Format(iData.精神基本療養費Ⅳ_作業療法士_単価, "###,###")

        money(0) = Format(iData.緊急訪問看護加算_精神_日数, "###,###")
        money(1) = Format(iData.長時間訪問看護加算_精神_日数, "###,###")
        money(2) = Format(iData.複数名訪問看護加算_精神_看護師等_日数, "###,###")
        money(3) = Format(iData.複数名訪問看護加算_精神_作業療法士_日数, "###,###")
        money(4) = Format(iData.複数名訪問看護加算_精神_准看護師_日数, "###,###")
        money(5) = Format(iData.複数名訪問看護加算_精神_看護補助者_日数, "###,###")
        money(6) = Format(iData.複数名訪問看護加算_精神_精神保健福祉士_日数, "###,###")
        money(7) = Format(iData.夜間早朝加算_精神_日数, "###,###")
        money(8) = Format(iData.深夜加算_精神_日数, "###,###")
        money(9) = Format(0, "###,###")
        money(10) = Format(0, "###,###")
        ' Row 11 takes an hour count instead of a day count, and the loop below switches its unit
        ' to "時間".
        money(11) = Format(iData.延長時間加算_時間, "###,###")
        money(12) = Format(iData.精神基本療養費Ⅳ_看護師等_日数, "###,###")
        money(13) = Format(iData.精神基本療養費Ⅳ_作業療法士_日数, "###,###")

        money2(0) = Format(iData.緊急訪問看護加算_精神_合計, "###,###")
        money2(1) = Format(iData.長時間訪問看護加算_精神_合計, "###,###")
        money2(2) = Format(iData.複数名訪問看護加算_精神_看護師等_合計, "###,###")
        money2(3) = Format(iData.複数名訪問看護加算_精神_作業療法士_合計, "###,###")
        money2(4) = Format(iData.複数名訪問看護加算_精神_准看護師_合計, "###,###")
        money2(5) = Format(iData.複数名訪問看護加算_精神_看護補助者_合計, "###,###")
        money2(6) = Format(iData.複数名訪問看護加算_精神_精神保健福祉士_合計, "###,###")
        money2(7) = Format(iData.夜間早朝加算_精神_合計, "###,###")
        money2(8) = Format(iData.深夜加算_精神_合計, "###,###")
        money2(9) = Format(0, "###,###")
        money2(10) = Format(0, "###,###")
        money2(11) = Format(iData.延長時間加算_合計, "###,###")
        money2(12) = Format(iData.精神基本療養費Ⅳ_看護師等_合計, "###,###")
        money2(13) = Format(iData.精神基本療養費Ⅳ_作業療法士_合計, "###,###")

        ' Each of the 14 rows produces three borderless, right-aligned cells 30 high. The first
        ' holds the rate plus "円×" across 1020–1400, the second the count across 1400–1470, and
        ' the third the total across 1470–1570.
        For i = 0 To UBound(sp)
            With CellM
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                .Text1 = tanka(i) & "円×"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                .top = sp(i)
                .width = mleLeft3 - mleLeft1
                .left = mleLeft1
                .height = cMaxRows
                .BackColor = Color.White
                .NoFrame = True
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

            With CellM
                ' Only index 11 (延長時間) is labelled in hours; every other row uses "日".
                If (i = 11) Then _
                    .Text1 = money(i) & "時間" _
                Else _
                    .Text1 = money(i) & "日"

                .width = mleLeft4 - mleLeft3
                .left = mleLeft3
            End With
            ' The count and total cells set only text, width and left. Font, top, height and
            ' alignment carry over from the rate cell, so all three stay on sp(i).
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

            With CellM
                .Text1 = money2(i) & txt円
                .width = mleLeftm_data - mleLeft4
                .left = mleLeft4
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        Next i

        ' The grid is 14×3, but only columns 0 and 1 are read. Entries a false flag leaves as
        ' Nothing print as txt円 alone, because concatenating Nothing with a string yields that
        ' string.
        ReDim tensuu2(UBound(sp), 2)
        With iData
            ' Each public-fund column is filled only when its own flag is set, so one column can
            ' be printed while the other stays blank.
            If .CanPrint様式四_公費1金額 Then
                tensuu2(0, 0) = Format(.緊急訪問看護加算_精神_公費金額１, "###,###")
                tensuu2(1, 0) = Format(.長時間訪問看護加算_精神_公費金額１, "###,###")
                tensuu2(2, 0) = Format(.複数名訪問看護加算_精神_看護師等_公費金額１, "###,###")
                tensuu2(3, 0) = Format(.複数名訪問看護加算_精神_作業療法士_公費金額１, "###,###")
                tensuu2(4, 0) = Format(.複数名訪問看護加算_精神_准看護師_公費金額１, "###,###")
                tensuu2(5, 0) = Format(.複数名訪問看護加算_精神_看護補助者_公費金額１, "###,###")
                tensuu2(6, 0) = Format(.複数名訪問看護加算_精神_精神保健福祉士_公費金額１, "###,###")
                tensuu2(7, 0) = Format(.夜間早朝加算_精神_公費金額１, "###,###")
                tensuu2(8, 0) = Format(.深夜加算_精神_公費金額１, "###,###")
                tensuu2(9, 0) = Format(0, "###,###")
                tensuu2(10, 0) = Format(0, "###,###")
                tensuu2(11, 0) = Format(.延長時間加算_公費金額１, "###,###")
                tensuu2(12, 0) = Format(.精神基本療養費Ⅳ_看護師等_公費金額１, "###,###")
                tensuu2(13, 0) = Format(.精神基本療養費Ⅳ_作業療法士_公費金額１, "###,###")
            End If
            If .CanPrint様式四_公費2金額 Then
                tensuu2(0, 1) = Format(.緊急訪問看護加算_精神_公費金額２, "###,###")
                tensuu2(1, 1) = Format(.長時間訪問看護加算_精神_公費金額２, "###,###")
                tensuu2(2, 1) = Format(.複数名訪問看護加算_精神_看護師等_公費金額２, "###,###")
                tensuu2(3, 1) = Format(.複数名訪問看護加算_精神_作業療法士_公費金額２, "###,###")
                tensuu2(4, 1) = Format(.複数名訪問看護加算_精神_准看護師_公費金額２, "###,###")
                tensuu2(5, 1) = Format(.複数名訪問看護加算_精神_看護補助者_公費金額２, "###,###")
                tensuu2(6, 1) = Format(.複数名訪問看護加算_精神_精神保健福祉士_公費金額２, "###,###")
                tensuu2(7, 1) = Format(.夜間早朝加算_精神_公費金額２, "###,###")
                tensuu2(8, 1) = Format(.深夜加算_精神_公費金額２, "###,###")
                tensuu2(9, 1) = Format(0, "###,###")
                tensuu2(10, 1) = Format(0, "###,###")
                tensuu2(11, 1) = Format(.延長時間加算_公費金額２, "###,###")
                tensuu2(12, 1) = Format(.精神基本療養費Ⅳ_看護師等_公費金額２, "###,###")
                tensuu2(13, 1) = Format(.精神基本療養費Ⅳ_作業療法士_公費金額２, "###,###")
            End If
        End With

        ' This produces 28 cells, two per amount row. The left edge is 1570 + 97×tennisuu: 1570
        ' for column 0 and 1667 for column 1, each at the same top as the row's total.
        For j = 0 To UBound(sp)
            For tennisuu = 0 To 1
                With CellM
                    If j = 0 Then
                        .top = 10 + 780
                    End If
                    .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                    .Text1 = tensuu2(j, tennisuu) & txt円
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                    .top = sp(j)
                    .width = mleWidthSub
                    .left = mleLeftm_data + mleWidthSub * tennisuu
                    .height = cMaxRows
                    .BackColor = Color.White
                    .NoFrame = True
                End With
                CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
            Next tennisuu
        Next j

        ' Caption is reassigned with the eight captions of the (41) block. Its tops come from the
        ' new sp, while the amounts use shiji.
        Caption = {
            "(42)管理療養費",
            "(43)24時間対応体制加算・24時間連絡体制加算",
            "(44)特別管理加算",
            "(45)退院時共同指導加算",
            "    特別管理指導加算",
            "(46)退院支援指導加算",
            "(47)在宅患者連携指導加算",
            "(48)在宅患者緊急時等カンファレンス加算"}
        ' shiji has nine tops against eight captions. shiji(0)=1340 is the rate line of 管理療養費, and
        ' shiji(1)=1370 is its total line. From there on, shiji(k+1) holds the amount for item k:
        ' for example 1430 for the 24-hour item, 1490 for 特別管理加算, and 1770 for the conference
        ' item.
        sp = {1310, 1400, 1460, 1530, 1560, 1620, 1680, 1740}
        shiji = {1340, 1370, 1430, 1490, 1530, 1560, 1650, 1710, 1770}
        MoneyBou2 = 30

        ' A bordered 50×500 box at x 970, y 1300 frames the left edge of the whole (41) block,
        ' which reaches down to 1800.
        With CellM
            .top = 1300
            .width = 50
            .left = 970
            .height = 500
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            ' Unlike the (24) caption, this one is top-aligned in a 300-high cell rather than
            ' centred over the full 500.
            .Text1 = "(41)" & vbCrLf & vbCrLf & " 管 " & vbCrLf & vbCrLf & " 理 " & vbCrLf & vbCrLf & " 療 " & vbCrLf & vbCrLf & " 養 " & vbCrLf & vbCrLf & " 費 "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上
            .top = 1320
            .height = 300
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .FrameBold = 1
            .top = 1300
            .width = 550
            .height = 500
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FrameBold = 2
            .width = 740
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' The eight captions print at sp(0)…sp(7) with the same style as the (24) captions.
        For i = 0 To UBound(Caption)
            With CellM
                .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                .Text1 = Caption(i)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .top = sp(i)
                .width = mleWidth
                .left = mleLeft1
                .height = mtHeight
                .BackColor = Color.White
                .NoFrame = True
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        Next i

        ' This is a marker cell on the "(43)" caption line, sp(1)=1400. A value of 2 puts
        ' WithCircle 20 at x 1150, 3 puts it at x 1367, and any other value sets WithCircle 0 at x
        ' 1340. For example, "3" converts to 3 and the circle lands at 1367.
        With CellM
            If (FCLib.fc.ToInt(iData.体制加算_２４時間, False) = 2) Then
                .WithCircle = 20
                .left = 1150
            Else
                If (FCLib.fc.ToInt(iData.体制加算_２４時間, False) = 3) Then
                    .WithCircle = 20
                    .left = 1367
                Else
                    .WithCircle = 0
                    .left = 1340
                End If

            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = sp(1)
            .width = CircleSize
            .height = mtHeight
            .BackColor = Color.White
            .NoFrame = True

        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' 管理療養費 is printed as first-day rate "円 ＋ " across 1020–1300, then the later-day rate
        ' "円×", then the later-day count, all on shiji(0). The total follows on the next line,
        ' shiji(1).
        With CellM
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = Format(iData.管理療養費初日_単価, "#,###") & "円 ＋ "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(0)
            .width = mleLeft2 - mleLeft1
            .left = mleLeft1
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = True
        End With
        ' The next two cells set only text, alignment and width. Their left and top come from the
        ' RetuKudari copies, so their widths must keep matching the column edges: 100 for
        ' 1300–1400 and 70 for 1400–1470.
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.管理療養費２日以降_単価, "#,###") & "円×"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeft3 - mleLeft2
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            ' "##" also blanks zero, so a later-day count of 0 prints as "日" alone.
            .Text1 = Format(iData.管理療養費２日以降_日数, "##") & "日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeft4 - mleLeft3
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        ' The total drops to shiji(1)=1370 so that it shares a line with the public-fund amounts
        ' for row 0, drawn further below.
        With CellM
            .Text1 = Format(iData.管理療養費_合計, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(1)
            .width = mleLeftm_data - mleLeft4
            .left = mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)


        ' The 24-hour item and 特別管理加算 print only a total, at shiji(2)=1430 and shiji(3)=1490.
        With CellM
            .Text1 = Format(iData.体制加算_２４時間_金額, "###,###") & txt円

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(2)
            .width = mleLeftm_data - mleLeft4
            .left = mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .Text1 = Format(iData.特別管理加算_金額, "###,###") & txt円

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(3)
            .width = mleLeftm_data - mleLeft4
            .left = mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' 退院時共同指導加算 uses the rate×count×total pattern starting at x 1300 on shiji(4)=1530. The
        ' count and total cells do not set top, so they follow the row through the copies.
        With CellM
            .Text1 = Format(iData.退院時共同指導加算_単価, "#,###") & "円×"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(4)
            .width = mleLeft3 - mleLeft2
            .left = mleLeft2
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.退院時共同指導加算_日数, "##") & "回"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeft4 - mleLeft3
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.退院時共同指導加算_合計, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeftm_data - mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' 特別管理指導加算 repeats the same three-cell pattern one line lower, at shiji(5)=1560.
        With CellM
            .Text1 = Format(iData.特別管理指導加算_単価, "#,###") & "円×"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(5)
            .width = mleLeft3 - mleLeft2
            .left = mleLeft2
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.特別管理指導加算_日数, "##") & "回"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeft4 - mleLeft3
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.特別管理指導加算_合計, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeftm_data - mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' 退院支援指導加算 and 在宅患者連携指導加算 print totals only, at 1650 and 1710.
        With CellM
            .Text1 = Format(iData.退院支援指導加算_合計, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(6)
            .width = mleLeftm_data - mleLeft4
            .left = mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .Text1 = Format(iData.在宅患者連携指導加算_金額, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(7)
            .width = mleLeftm_data - mleLeft4
            .left = mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' The conference item returns to the rate×count×total pattern at shiji(8)=1770.
        With CellM
            .Text1 = Format(iData.在宅患者緊急時等カンファレンス加算_単価, "#,###") & "円×"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .top = shiji(8)
            .width = mleLeft3 - mleLeft2
            .left = mleLeft2
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.在宅患者緊急時等カンファレンス加算_日数, "##") & "回"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeft4 - mleLeft3
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)

        With CellM
            .Text1 = Format(iData.在宅患者緊急時等カンファレンス加算_合計, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .width = mleLeftm_data - mleLeft4
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' money2_ is a 9×2 Integer grid and starts at 0. Rows 0–7 are filled only under their
        ' flags, and an unfilled 0 prints as "" under "#,###,###".
        ReDim money2_(UBound(shiji), 1)
        With iData
            If .CanPrint様式四_公費1金額 Then
                money2_(0, 0) = .管理療養費_公費金額１
                money2_(1, 0) = .体制加算_２４時間_公費金額１
                money2_(2, 0) = .特別管理加算_公費金額１
                money2_(3, 0) = .退院時共同指導加算_公費金額１
                money2_(4, 0) = .特別管理指導加算_公費金額１
                money2_(5, 0) = .退院支援指導加算_公費金額１
                money2_(6, 0) = .在宅患者連携指導加算_公費金額１
                money2_(7, 0) = .在宅患者緊急時等カンファレンス加算_公費金額１
            End If
            If .CanPrint様式四_公費2金額 Then
                money2_(0, 1) = .管理療養費_公費金額２
                money2_(1, 1) = .体制加算_２４時間_公費金額２
                money2_(2, 1) = .特別管理加算_公費金額２
                money2_(3, 1) = .退院時共同指導加算_公費金額２
                money2_(4, 1) = .特別管理指導加算_公費金額２
                money2_(5, 1) = .退院支援指導加算_公費金額２
                money2_(6, 1) = .在宅患者連携指導加算_公費金額２
                money2_(7, 1) = .在宅患者緊急時等カンファレンス加算_公費金額２
            End If
        End With

        ' Row k is drawn at shiji(k+1), because shiji(0) is the rate line. For example, k=0
        ' (管理療養費) prints at 1370 beside its total, and k=7 (conference) prints at 1770. Columns
        ' sit at 1570 and 1667.
        For tennisuu = 0 To UBound(shiji) - 1
            For tennisuu2 = 0 To 1
                With CellM
                    .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
                    .Text1 = Format(money2_(tennisuu, tennisuu2), "#,###,###") & txt円
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                    .top = shiji(tennisuu + 1)
                    .width = mleWidthSub
                    .left = mleLeftm_data + mleWidthSub * (tennisuu2)
                    .height = MoneyBou2
                    .BackColor = Color.White
                    .NoFrame = True
                End With
                CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
            Next tennisuu2
        Next tennisuu

        ' The (49) row at 1800 is a bordered 250-wide box with the caption laid into it. It is
        ' followed by a thin 350-wide frame, a bold 540-wide frame, and the amount.
        With CellM
            .top = 1800
            .width = 250
            .left = 970
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "(49) 情報提供療養費"
            .FontBold = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 250
            .left = 970
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)
        With CellM
            .FrameBold = 1
            .width = 350
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FrameBold = 2
            .width = 540
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            ' The amount is bottom-aligned and right-aligned in 350 width, and keeps the top and
            ' height of the frames before it.
            .Text1 = Format(iData.情報提供療養費_金額, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .width = 350
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' This ReDim clears the 14-row values of the (24) block, so only (0,0) and (0,1) can print
        ' here, and only under their flags.
        ReDim tensuu2(1, 2)
        With iData
            If .CanPrint様式四_公費1金額 Then
                tensuu2(0, 0) = Format(.情報提供療養費_公費金額１, "###,###")
            End If
            If .CanPrint様式四_公費2金額 Then
                tensuu2(0, 1) = Format(.情報提供療養費_公費金額２, "###,###")
            End If

        End With

        ' These cells set only text, width and left, so they share the amount cell's top, height,
        ' font and right alignment.
        For tennisuu = 0 To 1
            With CellM
                .Text1 = tensuu2(0, tennisuu) & txt円
                .width = mleWidthSub
                .left = mleLeftm_data + mleWidthSub * tennisuu
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        Next tennisuu

        ' The (50) row at 1830 repeats the (49) layout exactly, with its own amount and
        ' public-fund values.
        With CellM
            .top = 1830
            .width = 250
            .left = 970
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSss, "ＭＳ ゴシック", False, False)
            .Text1 = "(50) ターミナルケア療養費"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 250
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)
        With CellM
            .FrameBold = 1
            .width = 350
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FrameBold = 2
            .width = 540
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = Format(iData.訪問看護ターミナルケア療養費_金額, "###,###") & txt円
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .width = 350
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        ' This is cleared again so the (49) public-fund values do not reappear in the (50) row.
        ReDim tensuu2(1, 2)
        With iData
            If .CanPrint様式四_公費1金額 Then
                tensuu2(0, 0) = Format(.訪問看護ターミナルケア療養費_公費金額１, "###,###")
            End If
            If .CanPrint様式四_公費2金額 Then
                tensuu2(0, 1) = Format(.訪問看護ターミナルケア療養費_公費金額２, "###,###")
            End If

        End With

        For tennisuu = 0 To 1
            With CellM
                .Text1 = tensuu2(0, tennisuu) & txt円
                .width = mleWidthSub
                .left = mleLeftm_data + mleWidthSub * tennisuu
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        Next tennisuu

        ' The call receives pdList but not CellM, so the cells after it still derive from CellM as
        ' it stood after the (50) row.
        Print様式第四_Body２_訪問日_Option(iData, pdList)

        ' This is a bordered 790-wide strip at 2080 for the report-date line. The label takes the
        ' first 250 and the date is centred in the next 540.
        With CellM
            .top = 2080
            .width = 790
            .left = 970
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "主治医への直近報告年月日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 250
            .left = 970
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.RetuKudari, 1)
        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
            ' Date.MinValue is treated as no date and prints blank; any other value is passed to
            ' 和暦YMD for formatting.
            If Date.MinValue = iData.主治医への直近報告年月日 Then _
                    .Text1 = "" _
                Else _
                    .Text1 = FCLib.fc.d日付関係.和暦YMD(iData.主治医への直近報告年月日, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 540
            .height = MoneyBou2
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Left, 1)
        ' This 790×100 bordered box holds the heading "提供した情報の概要" and the summary lines that
        ' follow. These cells set width, left and height but no top.
        With CellM
            .width = 790
            .left = 970
            .height = 100
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "提供した情報の概要"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = 28
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Left, 1)
        Dim mskYJ As String()
        ' The decoded summary text is passed to MakeSentence with width MonthSub (34) and vbCrLf,
        ' and the returned array is read starting at index 1.
        mskYJ = m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(iData.提供した情報の概要, True), MonthSub, vbCrLf, False)
        ' When the (49) amount plus both of its public-fund amounts total 0, the array becomes
        ' empty, UBound gives -1, and the loop below does not run. The summary then prints blank
        ' even if text exists; the municipality name at 817 uses the same test.
        If (0 = iData.情報提供療養費_金額 + iData.情報提供療養費_公費金額１ + iData.情報提供療養費_公費金額２) Then _
            mskYJ = {}

        Const 概要行数 As Integer = 3  '概要の行数
        Dim XX_top As Integer
        Dim XX_left As Integer

        Dim OpenBounder As Integer
        ' bangou_width only sets heights below: 150/6 = 25 for each municipality line.
        Const bangou_width As Single = 150

        ' Lines are read from index 1, and at most 概要行数 (3) are printed, each 72 \ 3 = 24
        ' high. Any further lines are dropped without a warning, unlike the special notes.
        For i = 1 To UBound(mskYJ) Step 1
            If i > 概要行数 Then Exit For
            With CellM
                .FontName = "ＭＳ ゴシック"
                .Text1 = "　" & mskYJ(i)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 790
                .height = 72 \ 概要行数
                .BackColor = Color.White
                .NoFrame = True
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Left, 1)
        Next i

        ' This starts the municipality box at 2210, with height 40 + 40/4 = 50, room for the two
        ' 25-high lines that follow.
        With CellM
            .top = 2210
            .height = mtHeight + mtHeight / 4
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "情報提供先の市（区）町村等の名称"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = bangou_width / 6
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Left, 1)
        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            If (0 = iData.情報提供療養費_金額 + iData.情報提供療養費_公費金額１ + iData.情報提供療養費_公費金額２) Then
                .Text1 = ""
            Else
                ' Only the first MonthRows (29) characters are kept, after a full-width space.
                .Text1 = "　" & Mid(iData.情報提供先の市区町村の名称, 1, MonthRows)
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = bangou_width / 6
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Left, 1)

        With CellM
            ' This is a 230-high bordered box for 特記事項. The heading above sets height 20, and
            ' every line below it is placed at an explicit y.
            .height = 230
            .BackColor = Color.White
            .NoFrame = False
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)

        With CellM
            .FontName = "ＭＳ ゴシック"
            .FontSet(F_FSS, "ＭＳ ゴシック", False, False)
            .Text1 = "特記事項"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .height = 20
            .BackColor = Color.White
            .NoFrame = True
        End With
        CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Left, 1)

        Dim y As Integer
        Dim fontsize As Integer
        Dim charRows As Integer
        y = 0
        fontsize = 0
        charRows = 0
        ' y is a running vertical cursor starting at 2285, and each line added below advances it
        ' by OpenBounder (25). The lines are indented 15 from the current cell's left and use a
        ' font one size smaller than that cell. charRows = 29 + 11 = 40 is the character limit per
        ' line.
        XX_top = 2285
        y = XX_top
        XX_left = CellM.left + 15

        OpenBounder = 25
        fontsize = CellM.Fontsize - 1
        charRows = MonthRows + 11

        '特別指示の記載はここに → 特別指示期間について
        Dim workstr As StringBuilder = New StringBuilder()
        ' The line prints when at least one of the two dates is not null. For example, a start
        ' date with a null end date gives False And True = False, which equals False, so the line
        ' prints.
        If (FCLib.mAdo.isNullDate(iData.特別指示３_開始) And FCLib.mAdo.isNullDate(iData.特別指示３_終了)) = False Then
            workstr.AppendFormat("特別指示書期間：{0}　～　{1}", FCLib.fc.d日付関係.和暦YMD(iData.特別指示３_開始, False), FCLib.fc.d日付関係.和暦YMD(iData.特別指示３_終了, False))
        End If
        ' workstr stays empty unless the date line was appended, so no cell is added in that case.
        If Not String.IsNullOrEmpty(workstr.ToString()) Then
            With CellM
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Fontsize = fontsize
                .Text1 = workstr.ToString
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .top = y
                .width = 760
                .left = XX_left
                .height = OpenBounder
                .BackColor = Color.White
                .NoFrame = True
                y = y + .height
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        End If

        ' Each set flag from (1) to (6) adds exactly one 25-high line in fixed order, and the
        ' flagged location texts are cut to 40 characters.
        If iData.特記事項１_他１ Then
            With CellM
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Fontsize = fontsize
                .Text1 = "(1)他① " & Mid(iData.特記事項１_他１_所在地及び名称, 1, charRows)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .top = y
                .width = 760
                .left = XX_left
                .height = OpenBounder
                .BackColor = Color.White
                .NoFrame = True
                y = y + .height
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        End If

        If iData.特記事項２_他２ Then
            With CellM
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Fontsize = fontsize

                .Text1 = "(2)他② " & Mid(iData.特記事項２_他２_所在地及び名称, 1, charRows)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .top = y
                .width = 760
                .left = XX_left
                .height = OpenBounder
                .BackColor = Color.White
                .NoFrame = True
                y = y + .height
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        End If

        If iData.特記事項３_従 Then
            With CellM
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Fontsize = fontsize
                .Text1 = "(3)従 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .top = y
                .width = 760
                .left = XX_left
                .height = OpenBounder
                .BackColor = Color.White
                .NoFrame = True
                y = y + .height
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        End If

        ' The 特地 line joins the label, address, "(片道", the one-way time and "分)". It is wrapped
        ' through MakeSentence at 40 characters, and every line from index 1 on is printed. This
        ' loop does not check how much room is left.
        If iData.特記事項４_特地 Then
            Dim 加工文字列 As String()
            加工文字列 = {"(4)特地 ",
                iData.特記事項４_特地_利用者の住所及び片道等,
                "(片道",
                iData.特記事項４_特地_片道時間,
                "分)"}

            Dim mskHK As String() = m印刷処理.MakeSentence(String.Concat(加工文字列), charRows, vbCrLf, False)
            For i = 1 To UBound(mskHK) Step 1
                With CellM
                    .FontName = "ＭＳ ゴシック"
                    .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                    .Fontsize = fontsize

                    .Text1 = mskHK(i)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .top = y
                    .width = 760
                    .left = XX_left
                    .height = OpenBounder
                    .BackColor = Color.White
                    .NoFrame = True
                    y = y + .height
                End With
                CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
            Next i
        End If

        If iData.特記事項５_介 Then
            With CellM
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Fontsize = fontsize

                .Text1 = "(5)介 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .top = y
                .width = 760
                .left = XX_left
                .height = OpenBounder
                .BackColor = Color.White
                .NoFrame = True
                y = y + .height
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        End If

        If iData.特記事項６_支援 Then
            With CellM
                .FontName = "ＭＳ ゴシック"
                .FontSet(F_FSM, "ＭＳ ゴシック", False, False)
                .Fontsize = fontsize

                .Text1 = "(6)支援 "
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .top = y
                .width = 760
                .left = XX_left
                .height = OpenBounder
                .BackColor = Color.White
                .NoFrame = True
                y = y + .height
            End With
            CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
        End If

        ' VB string comparison treats Nothing as equal to "", so a Nothing value also skips this
        ' block.
        If "" <> iData.特記事項 Then
            Dim mskHK As String() = m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(iData.特記事項, True), charRows, vbCrLf, False)
            For i = 1 To UBound(mskHK) Step 1
                ' Lines stop once y passes 2285 + 6×25 = 2435. With no earlier 特記事項 lines, lines
                ' at y 2285, 2310, … 2435 print, which is seven. The eighth line finds y = 2460
                ' and triggers the message. Each earlier item or date line leaves room for one
                ' fewer.
                If XX_top + (OpenBounder * 6) < y Then
                    ' The message names the output month, built from the first day of 出力対象年月, and
                    ' 氏名. After the message, Exit For drops every remaining line.
                    MsgBox(FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(iData.出力対象年月), False) & "の" & iData.氏名 & "さんの 訪問看護療養費明細書(様式第四)の「特記事項」欄について、記載しきれない部分を割愛します。")
                    Exit For
                End If
                ' Width and FontSet are not set here, so each line keeps the width and font of the
                ' cell before it.
                With CellM
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = fontsize

                    .Text1 = mskHK(i)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                    .top = y
                    .left = XX_left
                    .height = OpenBounder
                    .BackColor = Color.White
                    .NoFrame = True
                    y = y + .height
                End With
                CellM = CellM.CellCopy(CellM, pdList, FCLib.en.印刷セル_コピー方向.Right, 1)
            Next i
        End If

    End Sub

End Class
