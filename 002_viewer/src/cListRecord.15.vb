' Lays out the benefit-detail block of a printed claim form as c印刷_Cell objects appended to
' pDataList. The method first draws a tall left frame sized from the row count and prints the
' six-character block title down it. It then adds a header row, one row per yd record and, for
' most form numbers, a totals row taken from ydKihon. Cells are placed with CellCopy relative to
' anchor cells (cellServCodeLeft, celltani_left), so each row goes below the previous row's first
' column and each column goes right of the last. Numeric fields become one narrow box per digit,
' with a heavy-framed cell laid over the group, and endOfTop is moved to the frame's bottom before
' any row is drawn.
Option Strict Off
Option Explicit On

Imports FCLib.fc
Imports Microsoft.VisualBasic.Strings

Partial Public Class cListRecord

    '給付費明細欄
    Private Sub print様式2_3_4_5_6_7no3_8_9_給付費明細欄(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, _
                                        ydKihon As cRecord, yd() As cRecord, ByRef endOfTop As Int32)
        Dim i As Int32

        Dim totalHeight As Int64
        Dim ServKoumokuFlg As Boolean
        Dim kohi As Integer
        Dim maxGyou As Int32
        Dim yoteki As String()

        ' One detail row is printed per yd element, so the frame height and the title offset below
        ' both depend on this count.
        maxGyou = yd.Length

        ReDim yoteki(0)

        totalHeight = RGB(212, 212, 212)
        Dim param As Int32
        Dim top As Int32

        ' The value held in top is used as the frame's left position, and param (10 below the
        ' caller's endOfTop) as its top.
        top = 10
        param = endOfTop + 10

        '就労証明書情報連携加算の有無
        ServKoumokuFlg = False

        ' These form numbers relabel the count column as 回数/日数 and the public-count header as 回数等.
        Select Case 交換情報識別番号

            Case "7143", "7144", "7155", "7156", "7157", "7158", _
            "7171", "7172", "7173", "7174", "7175", "7176", "7183", "7194", "7195", "7196"

                ServKoumokuFlg = True

        End Select

        Dim _cell As c印刷_Cell
        Dim celltani_left As c印刷_Cell
        Dim cellServCodeLeft As c印刷_Cell
        Dim k As Int32

        _cell = New c印刷_Cell()
        pDataList.Add(_cell)
        With _cell
            .top = param
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FrameBold = en罫線.四角太線
            .left = top : .width = 50
            Select Case 交換情報識別番号

                ' The frame is 50 for the header plus 42 per row, and it gets one extra row for
                ' the totals line except for these four numbers, which leave the method before the
                ' totals. For example, 3 rows gives 50+42*4=218 normally, or 176 for 7131.
                Case "7131", "7132", "71R1", "8171"
                    .height = 50 + 42 * maxGyou

                Case Else
                    .height = 50 + 42 * (maxGyou + 1)

            End Select

        End With

        cellServCodeLeft = _cell
        ' endOfTop is set here from the precomputed frame, so the caller gets the block's bottom
        ' even though the rows are added later.
        endOfTop = _cell.top + _cell.height

        Dim str As String = ""

        ' Both titles are six characters long, which is what the six cells reading str(0) to
        ' str(5) rely on.
        If 交換情報識別番号 = num識別番号.様式二の三 OrElse 交換情報識別番号 = num識別番号.様式七の三 Then
            str = "事業費明細欄"
        Else
            str = "給付費明細欄"
        End If


        ' The title cells reuse the frame's position without a frame; they start 20 down for short
        ' tables and 150 down otherwise, and each 40-high cell is copied below the previous one.
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)
        With _cell
            .TextAlignH = 印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            If maxGyou < 5 Then
                .top = .top + 20
            Else
                .top = .top + 150
            End If

            .height = 40

            .Text1 = str(0)

        End With
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.下, 1)
        _cell.Text1 = str(1)
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.下, 1)
        _cell.Text1 = str(2)
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.下, 1)
        _cell.Text1 = str(3)
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.下, 1)
        _cell.Text1 = str(4)
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.下, 1)
        _cell.Text1 = str(5)


        '摘要
        Dim SERVICE_TANI_KETA As Integer = 0
        Dim KOHI_TAISHO_KETA As Integer = 0
        Dim SERVICE_NAME_WIDTH As Int16 = 380
        Dim CELL_WIDTH As Int16 = 34
        Dim SERVICE_CODE_WIDTH As Int16 = CELL_WIDTH * 6
        Dim SERVICE_TANI_WIDTH As Int16 = CELL_WIDTH * 4
        Dim KAISU_WIDTH As Int16 = CELL_WIDTH * 2

        Dim SERVICE_TANI_WIDTH2 As Int16
        Dim KOHI_KAISU_WIDT As Int16
        Dim KOHI_TAISHO_WIDTH As Int16

        ' These form numbers use six-digit boxes for service units and public-target units; all
        ' others use five.
        If 交換情報識別番号 = num識別番号.様式二 OrElse 交換情報識別番号 = num識別番号.様式二の二 OrElse 交換情報識別番号 = num識別番号.様式二の三 OrElse 交換情報識別番号 = num識別番号.様式七の三 OrElse 交換情報識別番号 = num識別番号.様式六 OrElse 交換情報識別番号 = num識別番号.様式六の二 OrElse _
                        交換情報識別番号 = num識別番号.様式六の三 OrElse 交換情報識別番号 = num識別番号.様式六の四 OrElse 交換情報識別番号 = num識別番号.様式八 OrElse 交換情報識別番号 = num識別番号.様式九 OrElse 交換情報識別番号 = num識別番号.様式九_平成24年以降 OrElse _
                        交換情報識別番号 = num識別番号.様式四の三 OrElse 交換情報識別番号 = num識別番号.様式四の四 OrElse 交換情報識別番号 = num識別番号.様式九の二 Then

            SERVICE_TANI_KETA = 6
            KOHI_TAISHO_KETA = 6

        Else
            SERVICE_TANI_KETA = 5
            KOHI_TAISHO_KETA = 5
        End If

        ' Each digit box is CELL_WIDTH wide, so a column's width is 34 times its digit count, e.g.
        ' 6*34=204.
        SERVICE_TANI_WIDTH2 = CELL_WIDTH * SERVICE_TANI_KETA
        KOHI_KAISU_WIDT = CELL_WIDTH * 2
        KOHI_TAISHO_WIDTH = CELL_WIDTH * KOHI_TAISHO_KETA

        ' The header row starts to the right of the left frame, and its first cell becomes the
        ' anchor that the first detail row is copied below.
        _cell = _cell.CellCopy(cellServCodeLeft, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 7 : .width = SERVICE_NAME_WIDTH
            .height = 50

            .Text1 = "サービス内容" : .TextAlignH = 印刷セル_テキスト印刷位置.センター
        End With

        cellServCodeLeft = _cell

        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .width = SERVICE_CODE_WIDTH
            .Text1 = "サービスコード"
        End With


        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .width = SERVICE_TANI_WIDTH
            .Text1 = "単位数"
        End With


        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .width = KAISU_WIDTH
            If ServKoumokuFlg = True Then
                .Text1 = "回数"
                .Text2 = "日数"
                .Fontsize = 6
            Else
                .Text1 = "回数"
            End If


        End With


        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .Fontsize = 6
            .width = SERVICE_TANI_WIDTH2
            .Text1 = "サービス単位数"
        End With


        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 5 : .width = KOHI_KAISU_WIDT
            .Text1 = "公費分"

            If ServKoumokuFlg = True Then
                .Text2 = "回数等"
            Else
                .Text2 = " 回数 "
            End If

        End With


        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 6 : .width = KOHI_TAISHO_WIDTH
            .Text1 = "公費対象単位数"
        End With

        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            ' The last header cell stretches from its left edge to printWidth.
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .width = printWidth - .left
            .Text1 = "摘要"

        End With
        '----------------------------------------------
        For i = 0 To maxGyou - 1
            Dim flg As Boolean

            ' flg records whether the row has a service name and is handed to every digit
            ' conversion for the row.
            flg = yd(i).サービス名称 <> ""
            '一覧枠

            _cell = _cell.CellCopy(cellServCodeLeft, pDataList, 印刷セル_コピー方向.下, 1)
            With _cell
                'サービス内容
                .FontName = "ＭＳ ゴシック"
                Dim str_wk As String
                str_wk = Trim(yd(i).サービス名称)
                ' Names longer than 17 characters drop to font size 5.
                If Len(str_wk) > 17 Then .Fontsize = 5 Else .Fontsize = 6
                .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ
                .height = 42
                ' When the byte length exceeds 40, Text1 gets the part Mid_半角文字数指定 returns for 40
                ' and Text2 gets the rest, starting right after Text1.
                If ByteLengthFromString(str_wk) > 2 * 20 Then
                    .Text1 = Mid_半角文字数指定(str_wk, 40, False)
                    .Text2 = Mid(str_wk, .Text1.Length + 1)
                Else
                    .Text1 = str_wk
                End If

            End With
            cellServCodeLeft = _cell
            _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)

            With _cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = 印刷セル_テキスト印刷位置.センター

            End With

            ' The same-position copy is kept as celltani_left for an outer frame, and the
            ' original's width is set to 0 so that the first right-copy starts at the column's
            ' left edge.
            celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)

            _cell.width = 0
            'サービスコード
            For k = 1 To 6
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                With _cell
                    .FrameBold = en罫線.四角細線
                    .width = CELL_WIDTH
                    .Text1 = Mid(yd(i).サービス種類コード & yd(i).サービス項目コード, k, 1)
                End With


            Next k
            ' Two outer frames are laid over the six code boxes, one spanning the first two boxes
            ' (68) and one spanning the next four (136).
            celltani_left.width = CELL_WIDTH * 2


            pDataList.Add(celltani_left)
            celltani_left = _cell.CellCopy(celltani_left, pDataList, 印刷セル_コピー方向.右, 1)
            celltani_left.width = CELL_WIDTH * 4


            ' The unit-count column follows the same pattern: a heavy-framed cell, a same-position
            ' copy kept as the outer frame, then the digit boxes.
            _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)


            With _cell
                .FrameBold = en罫線.四角太線
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = 印刷セル_テキスト印刷位置.センター
                .width = SERVICE_TANI_WIDTH
            End With

            celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)
            _cell.width = 0
            '単位数 
            For Each moji As String In 数値_枠_変換(4, yd(i).単位数, flg)
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                With _cell
                    .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH

                    ' A zero unit count leaves the four boxes empty, while the count and
                    ' service-unit boxes below write their digits whatever the value.
                    If Val(yd(i).単位数) <> 0 Then .Text1 = moji
                End With

            Next
            pDataList.Add(celltani_left)


            _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)


            With _cell
                .FrameBold = en罫線.四角太線 : .TextAlignH = 印刷セル_テキスト印刷位置.センター : .width = KAISU_WIDTH
            End With

            celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)
            _cell.width = 0
            '日数・回数 
            For Each moji As String In 数値_枠_変換(2, yd(i).日数_回数, flg)
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                With _cell
                    .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH : .Text1 = moji
                End With

            Next
            pDataList.Add(celltani_left)


            _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)


            With _cell
                .FrameBold = en罫線.四角太線 : .TextAlignH = 印刷セル_テキスト印刷位置.センター : .width = SERVICE_TANI_WIDTH2
            End With

            celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)

            _cell.width = 0
            'サービス単位数
            For Each moji As String In 数値_枠_変換(SERVICE_TANI_KETA, yd(i).サービス単位数, flg)
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                With _cell
                    .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH : .Text1 = moji
                End With
            Next
            pDataList.Add(celltani_left)


            _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)


            With _cell
                .FrameBold = en罫線.四角太線 : .TextAlignH = 印刷セル_テキスト印刷位置.センター : .width = KOHI_KAISU_WIDT
            End With

            celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)

            _cell.width = 0

            '公費　日数・回数 
            Select Case ydKihon.公費識別フラグ
                Case en公費識別フラグ.公費_1
                    kohi = yd(i).公費1対象日数_回数
                Case en公費識別フラグ.公費_2
                    kohi = yd(i).公費2対象日数_回数
                Case en公費識別フラグ.公費_3
                    kohi = yd(i).公費3対象日数_回数
            End Select

            For Each moji As String In 数値_枠_変換(2, kohi, flg)
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                With _cell
                    .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH
                    If Val(kohi) <> 0 Then .Text1 = moji
                End With

            Next
            pDataList.Add(celltani_left)


            _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)


            With _cell
                .FrameBold = en罫線.四角太線 : .TextAlignH = 印刷セル_テキスト印刷位置.センター : .width = KOHI_TAISHO_WIDTH
            End With

            celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)

            _cell.width = 0

            ' A Dim inside the loop without an initializer keeps its value between iterations, so
            ' an unmatched flag reuses the previous row's number.
            Dim number As Int32
            '公費　サービス単位数 
            Select Case ydKihon.公費識別フラグ
                Case en公費識別フラグ.公費_1
                    number = yd(i).公費1対象サービス単位数
                Case en公費識別フラグ.公費_2
                    number = yd(i).公費2対象サービス単位数
                Case en公費識別フラグ.公費_3
                    number = yd(i).公費3対象サービス単位数
            End Select

            For Each moji As String In 数値_枠_変換(KOHI_TAISHO_KETA, number, flg)
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                With _cell
                    .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH
                    If number <> 0 Then .Text1 = moji
                End With

            Next


            pDataList.Add(celltani_left)

            '摘要
            _cell = _cell.CellCopy(celltani_left, pDataList, 印刷セル_コピー方向.右, 1)
            With _cell
                .width = printWidth - .left : .TextAlignH = 印刷セル_テキスト印刷位置.左寄せ : .Text1 = yd(i).摘要
            End With

        Next

        ' These four numbers have no totals row, matching the smaller frame height set above.
        Select Case 交換情報識別番号
            Case "7131", "7132", "71R1", "8171"
                Exit Sub
        End Select

        _cell = _cell.CellCopy(cellServCodeLeft, pDataList, 印刷セル_コピー方向.下, 1)
        With _cell
            ' The label spans the name column plus 12 boxes (6 code, 4 unit, 2 count), e.g.
            ' 380+408=788, so the total lines up under the service-unit column.
            .TextAlignH = 印刷セル_テキスト印刷位置.センター : .Text1 = "合計" : .width = SERVICE_NAME_WIDTH + CELL_WIDTH * 12
        End With

        celltani_left = New c印刷_Cell()

        k = 1

        ' The stored total is converted with Val and CInt, and True is always passed, so the boxes
        ' are drawn even when the total is zero.
        For Each moji As String In (数値_枠_変換(SERVICE_TANI_KETA, CInt(Val(ydKihon.合計情報_保険サービス単位数)), True))

            ' Only the first digit box spawns the outer-frame copy, which is then widened to cover
            ' every box.
            If k = 1 Then
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
                celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)
            Else
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
            End If

            With _cell
                .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH : .Text1 = moji
            End With
            k = k + 1
        Next
        celltani_left.width = CELL_WIDTH * SERVICE_TANI_KETA
        celltani_left.FrameBold = en罫線.四角太線
        pDataList.Add(celltani_left)

        _cell = _cell.CellCopy(celltani_left, pDataList, 印刷セル_コピー方向.右, 1)
        ' cellServCodeLeft is reused as the public-count column of the totals row, 68 wide, so the
        ' public total lands under its own column.
        cellServCodeLeft = _cell : cellServCodeLeft.width = CELL_WIDTH * 2
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)

        With _cell
            ' This overlay carries a double frame and AttrLine and has its height negated, and no
            ' digits go in this column.
            .FrameBold = en罫線.二重 : .AttrLine = True : .width = CELL_WIDTH * 2 : .height = -.height
        End With

        Dim intSum As Int32
        ' intSum stays 0 when the flag matches none of the three, and a zero total leaves its
        ' boxes empty.
        Select Case ydKihon.公費識別フラグ
            Case en公費識別フラグ.公費_1
                intSum = Val(ydKihon.合計情報_公費1サービス単位数)
            Case en公費識別フラグ.公費_2
                intSum = Val(ydKihon.合計情報_公費2サービス単位数)
            Case en公費識別フラグ.公費_3
                intSum = Val(ydKihon.合計情報_公費3サービス単位数)
        End Select

        k = 1
        For Each moji As String In (数値_枠_変換(KOHI_TAISHO_KETA, intSum, True))

            If k = 1 Then
                _cell = _cell.CellCopy(cellServCodeLeft, pDataList, 印刷セル_コピー方向.右, 1)
                celltani_left = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.同位置, 1)
            Else
                _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
            End If

            With _cell
                .FrameBold = en罫線.四角細線 : .width = CELL_WIDTH
                If Val(intSum) <> 0 Then .Text1 = moji
            End With
            k = k + 1
        Next

        celltani_left.width = CELL_WIDTH * KOHI_TAISHO_KETA
        celltani_left.FrameBold = en罫線.四角太線
        pDataList.Add(celltani_left)

        ' The closing heavy cell covers the remarks column of the totals row out to printWidth.
        _cell = _cell.CellCopy(_cell, pDataList, 印刷セル_コピー方向.右, 1)
        With _cell
            .FrameBold = en罫線.四角太線 : .width = printWidth - .left
        End With
    End Sub

End Class
