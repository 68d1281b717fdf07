' Builds the cell layout for the receivables and payments list report, adding every text and frame
' cell to the shared pdList. print一覧印刷_Header lays out the title, print date, target month, an
' optional payment-method line, a grey band and a two-tier column heading. It returns one heading
' cell per column in pCellリスト, in the fixed order that the c… index variables describe.
' print一覧印刷_Detail is then called once per row with that list; it replaces each entry with the new
' row cell, so each call stacks below the previous one. edit数値 right-aligns formatted amounts into
' fixed-width text.
Option Strict Off
Imports FCLib

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    ''' <summary>
    ''' Only the cells stored in pCellリスト define the columns; the sub-label and frame cells go into
    ''' pdList alone. The list ends with 13 entries: No, name, 未収分累計, 前月繰越分, two unlabelled care and
    ''' non-insurance columns, 調整分, 合計, an unlabelled 回収 column, an unlabelled 次月繰越 column, 状態, 振替結果
    ''' and 備考. The detail routine reads them by index.
    ''' </summary>
    Private Shared Sub print一覧印刷_Header(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer, topOfdata As cV4_データ_売掛入金, is支払い方法印刷なし As Boolean, 印刷日付 As Date, pageCnt As Integer, ByRef pCellリスト As List(Of c印刷_Cell))
        Dim cll As New c印刷_Cell
        Dim top As Integer
        ' Light grey fill used for the band drawn behind the column headings.
        Dim col背景色 As System.Drawing.Color = System.Drawing.Color.FromArgb(212, 212, 212)
        Dim leftMargin As Integer
        Dim gyoHeight1행 As Integer

        ' The If True blocks only scope the font and line variables; they always run.
        If True Then
            Dim fontName As String = "ＭＳ ゴシック"
            Dim fontSize As Integer = 13
            Dim line As Integer = 0
            top = 100

            'シリーズタイトル
            cll = New c印刷_Cell(pdList)
            With cll
                .FontName = fontName
                .Fontsize = fontSize
                .FontBold = True
                .WithUnderLine = line
                .Text1 = "   　　　　売掛入金管理一覧表   "
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
                .NoFrame = True
                .left = 0
                .top = top - 30
                .height = 0
                .width = printWidth
            End With
            cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.下)
            line = 0
            '印刷年月
            With cll
                .FontName = fontName
                .Fontsize = 10
                .FontBold = False
                ' 印刷日付 is passed ByVal, so replacing an unset date with today's date affects only
                ' this printout, not the caller.
                If mAdo.isNullDate(印刷日付) Then 印刷日付 = fc.d日付関係.当日(False)
                .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(印刷日付, "")
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
                .NoFrame = True
                ' The date is placed 450 units in from the right end of the print width.
                .left = printWidth - 450
                .width = 0
            End With
        End If

        If True Then
            Dim left As Integer
            Dim fontName As String = "ＭＳ ゴシック"
            Dim fontSize As Integer = 10
            ' The title was placed at top - 30; top now drops from 100 to 80, which is the
            ' vertical position of the grey band below.
            top -= 20
            leftMargin = 30
            '申請日時 & 説明
            cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.下)
            left = leftMargin
            With cll
                .FontName = fontName
                .Fontsize = fontSize
                .FontBold = False
                ' 対象年月 is an integer year-month; it is turned into the first day of that month and
                ' then printed as a Japanese-era year and month followed by 分.
                .Text1 = "対象年月：" & fc.d日付関係.__和暦YM_MyDate内部用(fc.d日付関係.西暦YM_Int2Date月初(topOfdata.対象年月)) & "分"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
                .NoFrame = True
                .left = left
                .width = 0
            End With

            ' The payment-method line is printed to the right of the target month unless the
            ' caller suppresses it.
            If is支払い方法印刷なし = False Then
                cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.下)
                left = leftMargin + 500
                With cll
                    .FontName = fontName
                    .Fontsize = fontSize
                    .FontBold = False
                    .Text1 = "支払い方法：" & topOfdata._p支払い方法.ToString
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左
                    .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
                    .NoFrame = True
                    .left = left
                    .width = 0
                End With
            End If

        End If

        ' The band is built with the parameterless constructor and added to pdList explicitly. Its
        ' left edge (leftMargin) and width (printWidth) set the horizontal extent that the 備考
        ' column later lines up with.
        cll = New c印刷_Cell
        pdList.Add(cll)
        With cll
            .NoFrame = True
            .BackColor = col背景色
            .left = leftMargin
            .top = top
            .height = 30
            .width = printWidth
        End With

        '   pCellリスト作成スタート
        pCellリスト = New List(Of c印刷_Cell)

        ' First heading cell, 50 below the band. Its top, height, alignment and bottom-frame
        ' setting are the values the following right-hand copies build on.
        cll = New c印刷_Cell(pdList)
        With cll
            .top = top + 50
            .left = leftMargin
            .width = 50
            .height = 80
            .Text1 = "No"
            .NoFrame = True
            .FrameBold = en.印刷セル_フレーム.下
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 240
            .Text1 = "利用者氏名"
        End With
        pCellリスト.Add(cll)

        Dim 幅 As Integer = 181
        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = "未収分累計 "
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = "前月繰越分 "
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        ' This column and the next get no heading text here; their labels are the two-level 当月 /
        ' 介護保険分 / 保険外分 cells added further down.
        With cll
            .width = 幅
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
        End With
        pCellリスト.Add(cll)

        '上半分の計算
        gyoHeight1행 = CInt(cll.height / 2)
        '　介護分　保険外分
        cll = pCellリスト(pCellリスト.Count - 1 - 1).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .height = gyoHeight1행
            .width = 幅 * 2
            .Text1 = "当月"
        End With

        ' cellD, cellB, cellA and cellC keep the split-heading cells so that frame lines can be
        ' copied from them later.
        Dim cellD As c印刷_Cell = cll
        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .width = 幅
            .Text1 = "介護保険分"
        End With
        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = "保険外分"
        End With

        Dim cellB As c印刷_Cell = cll

        ' Continues the column row to the right of the second unlabelled column, not from the
        ' sub-label cells just created.
        cll = pCellリスト(pCellリスト.Count - 1).CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = "調整分 "
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = "【合　計】 "
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = ""
        End With
        pCellリスト.Add(cll)

        'まず当月回収金額
        cll = pCellリスト(pCellリスト.Count - 1).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .height = gyoHeight1행
            .Text1 = "当月"
        End With

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .Text1 = "回収金額"
        End With
        Dim cellA As c印刷_Cell = cll
        '次月繰越分
        cll = pCellリスト(pCellリスト.Count - 1).CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 幅
            .Text1 = ""
        End With
        pCellリスト.Add(cll)

        cll = pCellリスト(pCellリスト.Count - 1).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .height = gyoHeight1행
            .Text1 = "次月"
        End With

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .Text1 = "繰越分"
        End With
        Dim cellC As c印刷_Cell = cll
        cll = pCellリスト(pCellリスト.Count - 1).CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 120
            .Text1 = "状態"
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            .width = 180
            .Text1 = "振替結果"
        End With
        pCellリスト.Add(cll)

        cll = cll.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cll
            ' The width is chosen so the right edge falls at leftMargin + printWidth, the band's
            ' right edge. For example, with left at 1800, printWidth 2600 and leftMargin 30, the
            ' width is 830 and the edge is at 2630.
            .width = printWidth - .left + leftMargin
            .Text1 = "備　　　　考"
        End With
        pCellリスト.Add(cll)

        Dim colIndex As Integer
        Dim c利用者No As Integer
        Dim c利用者氏名 As Integer
        Dim c未収分累計 As Integer
        Dim c前月繰越分 As Integer
        Dim c当月介護顧客負担分 As Integer
        Dim c当月請求分 As Integer
        Dim c調整分 As Integer
        Dim c合計 As Integer
        Dim c当月回収分 As Integer
        Dim c次月繰越分 As Integer
        Dim c状態 As Integer
        Dim c銀行結果 As Integer
        Dim c備考 As Integer

        ' These indices must follow the order in which cells were added to pCellリスト;
        ' print一覧印刷_Detail repeats the same sequence to read the same list.
        colIndex = 0
        c利用者No = colIndex
        c利用者氏名 = c利用者No + 1
        c未収分累計 = c利用者氏名 + 1
        c前月繰越分 = c未収分累計 + 1
        c当月介護顧客負担分 = c前月繰越分 + 1
        c当月請求分 = c当月介護顧客負担分 + 1
        c調整分 = c当月請求分 + 1
        c合計 = c調整分 + 1
        c当月回収分 = c合計 + 1
        c次月繰越分 = c当月回収分 + 1
        c状態 = c次月繰越分 + 1
        c銀行結果 = c状態 + 1
        c備考 = c銀行結果 + 1

        'cellを複写　枠あり
        cll = pCellリスト(c利用者No).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
        End With

        cll = pCellリスト(c利用者氏名).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
        End With

        cll = pCellリスト(c未収分累計).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll

            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
            ' Widens this frame from the left of 未収分累計 to the right edge of 調整分, so a single
            ' outline encloses the five amount columns.
            .width = pCellリスト(c調整分).left + pCellリスト(c調整分).width - .left

            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
        End With

        cll = pCellリスト(c前月繰越分).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            ' A zero-width framed cell at the column's left edge serves as a vertical divider
            ' inside the wide outline; the same pattern is repeated below.
            .width = 0

            .FrameBold = 1
            .NoFrame = False
        End With

        ' A zero-height cell moved down by half a heading row forms the horizontal rule between
        ' the 当月 label and its two sub-labels.
        cll = cellD.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .top += gyoHeight1행
            .height = 0
            .FrameBold = 1
            .NoFrame = False
        End With

        'cellを複写　枠あり
        cll = pCellリスト(c当月介護顧客負担分).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .width = 0
            .FrameBold = 1
            .NoFrame = False
        End With
        cll = pCellリスト(c当月請求分).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .top += gyoHeight1행
            .height = gyoHeight1행
            .width = 0
            .FrameBold = 1
            .NoFrame = False
        End With
        cll = pCellリスト(c調整分).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .width = 0
            .FrameBold = 1
            .NoFrame = False
        End With
        cll = pCellリスト(c合計).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
        End With
        cll = pCellリスト(c当月回収分).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
            ' A second outline runs from the 回収 column to the right edge of 振替結果.
            .width = pCellリスト(c銀行結果).left + pCellリスト(c銀行結果).width - .left
            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
        End With

        cll = cellA.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .height = 0
            .FrameBold = 1
            .NoFrame = False
        End With
        cll = pCellリスト(c次月繰越分).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .width = 0
            .FrameBold = 1
            .NoFrame = False
        End With

        cll = cellC.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .height = 0
            .FrameBold = 1
            .NoFrame = False
        End With
        cll = pCellリスト(c状態).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .width = 0
            .FrameBold = 1
            .NoFrame = False
        End With

        cll = pCellリスト(c銀行結果).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .width = 0
            .FrameBold = 1
            .NoFrame = False
        End With

        cll = pCellリスト(c備考).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .FrameBold = en.印刷セル_フレーム.上下左右
            .NoFrame = False
        End With

    End Sub

    ''' <summary>
    ''' Expects 項目リスト to be the list returned by print一覧印刷_Header, or the list as left by the
    ''' previous call. Because the entries are replaced in place, the caller's list moves down one
    ''' row on each call, so rows must be printed in order. 行番号 is the printed row number, and
    ''' gyoHeight sets every cell's height.
    ''' </summary>
    Private Shared Sub print一覧印刷_Detail(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer, gyoHeight As Integer, 行番号 As Integer, data As cV4_データ_売掛入金, 項目リスト As List(Of c印刷_Cell))
        Dim cll As New c印刷_Cell
        ' row000 is never assigned, so it stays 0 and indexes the No column.
        Dim row000 As Integer
        Dim col背景色 As System.Drawing.Color = System.Drawing.Color.FromArgb(212, 212, 212)
        '項目
        Dim cl利用者 As cCashRiyosya = mCashManager.Get利用者情報(data.FK_利用者)
        Dim colIndex As Integer
        Dim c利用者No As Integer
        Dim c利用者氏名 As Integer
        Dim c未収分累計 As Integer
        Dim c前月繰越分 As Integer
        Dim c当月介護顧客負担分 As Integer
        Dim c当月請求分 As Integer
        Dim c調整分 As Integer
        Dim c合計 As Integer
        Dim c当月回収分 As Integer
        Dim c次月繰越分 As Integer
        Dim c状態 As Integer
        Dim c銀行結果 As Integer
        Dim c備考 As Integer

        colIndex = 0
        c利用者No = colIndex
        c利用者氏名 = c利用者No + 1
        c未収分累計 = c利用者氏名 + 1
        c前月繰越分 = c未収分累計 + 1
        c当月介護顧客負担分 = c前月繰越分 + 1
        c当月請求分 = c当月介護顧客負担分 + 1
        c調整分 = c当月請求分 + 1
        c合計 = c調整分 + 1
        c当月回収分 = c合計 + 1
        c次月繰越分 = c当月回収分 + 1
        c状態 = c次月繰越分 + 1
        c銀行結果 = c状態 + 1
        c備考 = c銀行結果 + 1


        cll = 項目リスト(c利用者No).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            ' The row number is right-aligned in 4 characters. For example, 7 becomes "7 " and is
            ' padded to "  7 ".
            .Text1 = edit数値(行番号, 4, "##0")
            項目リスト(c利用者No) = cll
        End With

        cll = 項目リスト(c利用者氏名).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The name is cut to 15 with Mid_半角文字数指定 so it fits the 240-wide column.
            .Text1 = fc.s文字関係.Mid_半角文字数指定(cl利用者.simei, 15, True)
            項目リスト(c利用者氏名) = cll
        End With

        cll = 項目リスト(c未収分累計).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            ' Amounts are printed with a yen sign, thousands separators and a trailing space,
            ' right-aligned in 12 characters.
            .Text1 = edit数値(data.当月時点_未収分累計, 12, "#,##0", "\")
            項目リスト(c未収分累計) = cll
        End With

        cll = 項目リスト(c前月繰越分).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.合計_前月繰越し分, 12, "#,##0", "\")
            項目リスト(c前月繰越分) = cll
        End With

        cll = 項目リスト(c当月介護顧客負担分).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.当月請求金額_保険内, 12, "#,##0", "\")
            項目リスト(c当月介護顧客負担分) = cll
        End With

        cll = 項目リスト(c当月請求分).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.当月請求金額_保険外, 12, "#,##0", "\")
            項目リスト(c当月請求分) = cll
        End With

        cll = 項目リスト(c調整分).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.当月調整金額1, 12, "#,##0", "\")
            項目リスト(c調整分) = cll
        End With

        cll = 項目リスト(c合計).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.合計_当月請求金額, 12, "#,##0", "\")
            項目リスト(c合計) = cll
        End With

        cll = 項目リスト(c当月回収分).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.合計_回収済み金額, 12, "#,##0", "\")
            項目リスト(c当月回収分) = cll
        End With

        cll = 項目リスト(c次月繰越分).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = edit数値(data.合計_次月繰越し分, 12, "#,##0", "\")
            項目リスト(c次月繰越分) = cll
        End With

        cll = 項目リスト(c状態).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            Dim col As Color = Color.Black
            Dim strj As String = ""
            ' The status text and its display colour come back through ByRef arguments; only the
            ' text is used in the printout.
            data.Get状態_画面と印刷用_表示色も含む(strj, col)
            .Text1 = "" & strj
            項目リスト(c状態) = cll
        End With

        cll = 項目リスト(c銀行結果).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            .Text1 = data._p振替結果_画面と印刷用
            項目リスト(c銀行結果) = cll
        End With

        cll = 項目リスト(c備考).CellCopy(pdList, en.印刷セル_コピー方向.下_right)
        With cll
            .height = gyoHeight
            ' Users flagged as not valid get 【無効】 in front of the remark, and the combined text is
            ' limited to 44 with Mid_半角文字数指定.
            .Text1 = fc.s文字関係.Mid_半角文字数指定(CStr(IIf(cl利用者.IsYuko, "", "【無効】")) & data.備考, 44, True)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            項目リスト(c備考) = cll
        End With

        '最終の下の罫線
        cll = 項目リスト(c備考).CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cll
            .top += .height
            .height = 0
            ' The width is computed before left is moved, because it needs 備考's original left
            ' edge.
            .width = .left + .width - 項目リスト(row000).left
            .left = 項目リスト(row000).left
            .NoFrame = False
            .FrameBold = 1
        End With
    End Sub

    ''' <summary>
    ''' Formats value with ptn, wraps it in prefix and suffix, then right-aligns the result in len
    ''' characters.
    ''' </summary>
    Private Shared Function edit数値(value As Integer, len As Integer,
                                    Optional ptn As String = "#,##0",
                                    Optional prefix As String = "",
                                    Optional suffix As String = " "
                                    ) As String
        Dim str As String
        str = prefix & Format(value, ptn) & suffix
        ' The text is left-padded with len spaces and the last len characters are kept. For
        ' example, 1234 with the defaults gives "\1,234 " (7 characters), which is padded to 5
        ' spaces plus that text. Text longer than len loses its leftmost characters.
        str = Right(fc.s文字関係.RepeatString(len, " ") & str, len)

        Return str
    End Function
End Class
