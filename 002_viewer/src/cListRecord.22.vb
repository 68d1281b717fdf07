' Lays out receipt print data as lists of c印刷_Cell objects, where each new cell is made by
' CellCopy from an earlier one at the same position, to its right or below it, so the layout flows
' outward from a few anchor cells. Print様式4_9_特別療養費 draws the special-treatment block: an outer
' frame with a vertical label, a titled column grid and a totals row, then one line of cells per
' record. Every number shown in digit boxes goes through s_print一桁づつの数値.
' print様式2_3_4_5_6_7no3_8_9_枚数 appends a page-count line. print様式7_DoPrint groups records by
' insurer and public payer, passes users two at a time to print様式7_Detail, and queues each
' resulting cell list as a page in m印刷処理.PrintDataListOfList.
Partial Public Class cListRecord

    ''' <summary>
    ''' Starts 10 units under endOfTop and hands back the new bottom through endOfTop; that value is
    ''' set once from the outer frame, so cells added later for records are not counted in it.
    ''' </summary>
    Private Sub Print様式4_9_特別療養費(ByRef pDataList As List(Of c印刷_Cell), ByRef columnList() As Short, ByVal ydKihon As cRecord, ByVal yd特別療養費() As cRecord, ByRef endOfTop As Integer, i特別療養費99Record As cRecord, iPerPageNo1名中 As Integer)

        '-------------------------------------------------
        ' 入力：pDataList        印刷データ
        '       columnList()     余白横座標
        '       ydKihon          ydKihonレコード
        '       yd特別療養費()   yd特別療養費レコード
        '       endOfTop         
        ' 出力：endOfTop         終端の座標（印刷範囲の下端座標）
        ' 備考：利用者印刷
        '-------------------------------------------------
        Dim col特別療養費名 As Integer = 10      '提供日の開始座標
        Dim row特別療養費名 As Integer = 60     '施術日付の開始高さ
        Dim w_Height特別診療費 As Integer = 40  '日にち、施術日数
        Dim w_Height特別診療費名 As Integer = 30 '施術日数
        Dim r As New c印刷_Cell

        pDataList.Add(r)

        'レセヘッダーの設定 -----
        With r
            .top = endOfTop + 10
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FrameBold = 5
            .left = col特別療養費名
            .width = 50
            ' The frame height is 60 + 40 + 3 × 30 = 190, matching the 60-high 傷病名 header, the
            ' 40-high title row and the 30-high rows set below.
            .height = row特別療養費名 + w_Height特別診療費 + (w_Height特別診療費名 * 3)
        End With
        ' Nothing drawn later in this method moves endOfTop again.
        endOfTop = r.top + r.height

        '特別療養費欄 ---------------------------
        '*** カットと管理のために重要なセル
        Dim w_Cell1 As c印刷_Cell
        Dim w_特別療養費名() As String
        w_特別療養費名 = New String() {"特", "別", "療", "養", "費"}

        ' The label defaults to 特別療養費 and reads 特別診療費 for exchange codes 7157, 7158 and 7196.
        Select Case 交換情報識別番号
            Case "7157", "7158", "7196"
                w_特別療養費名 = New String() {"特", "別", "診", "療", "費"}
        End Select

        ' Each character of the label gets its own cell. The first cell sits 10 units inside the
        ' frame and is 33 high, and each later character is copied directly below the previous
        ' one, so five characters span 5 × 33 = 165 of the 190 units.
        w_Cell1 = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With w_Cell1
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .NoFrame = True
            .top += 10
            .height = 33
            .Text1 = w_特別療養費名(0)
        End With
        For i施術対象者 As Integer = 1 To w_特別療養費名.Length - 1
            w_Cell1 = w_Cell1.CellCopy(w_Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
            w_Cell1.Text1 = w_特別療養費名(i施術対象者)
        Next

        ' Moving right of the 50-wide label gives the 傷病名 header cell, which becomes the anchor
        ' that the grid rows start below.
        r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
        With r
            .NoFrame = False
            .Text1 = "傷病名"
            .width = 130
            .height = row特別療養費名
        End With

        ' This cell stretches from the right of 傷病名 to the print edge; it is kept as w_Cellタイトル
        ' and later holds the records' disease-name text.
        w_Cell1 = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
        With w_Cell1
            .width = m共通情報.printWidth - .left
        End With

        '施術日数 -------------------------------
        Dim w_Cellタイトル As c印刷_Cell
        Dim w_Cell識別番号 As c印刷_Cell
        Dim w_Cell傷病名 As c印刷_Cell
        Dim w_Cell単位数 As c印刷_Cell
        Dim w_Cell回数セル As c印刷_Cell
        Dim w_Cell保険単位数セル As c印刷_Cell
        Dim w_Cell公費負担日数 As c印刷_Cell
        Dim w_Cell公費負担単位数 As c印刷_Cell
        Dim w_Cell摘要セル As c印刷_Cell
        Dim wk余白Cell As c印刷_Cell

        w_Cellタイトル = w_Cell1
        '*** ※accessと座標仕組みが違う   左上が始点(0, 0)
        Dim cellWidthBangou As Integer = 130
        Dim cellWidthNaiyou As Integer = 300
        Dim cellWidth単位数 As Integer = 188
        Dim cellWidth回数 As Integer = 100
        Dim cellWidth保険分単位数 As Integer = 228
        Dim cellWidth公費回数 As Integer = 100
        Dim cellWidth公費分単位数 As Integer = 228
        ' The remark column gets whatever printWidth leaves after the 60 units of margin plus
        ' label (10 + 50) and the other seven columns (1274 units), so each row ends at the print
        ' edge.
        Dim cellWidth摘要 As Integer = m共通情報.printWidth - (60 + cellWidthBangou + cellWidthNaiyou + cellWidth単位数 + cellWidth回数 + cellWidth保険分単位数 + cellWidth公費回数 + cellWidth公費分単位数)
        Dim widthList() As Integer = New Integer() {cellWidthBangou, cellWidthNaiyou, cellWidth単位数, cellWidth回数, cellWidth保険分単位数, cellWidth公費回数, cellWidth公費分単位数, cellWidth摘要}
        Dim 枠No As Integer
        Dim w_Title() As String = New String() {"識別番号", "内容", "単位数", "回数", "保険分単位数", "公費回数", "公費分単位数", "摘要"}

        w_Cell識別番号 = New c印刷_Cell
        w_Cell傷病名 = New c印刷_Cell
        w_Cell単位数 = New c印刷_Cell
        w_Cell回数セル = New c印刷_Cell
        w_Cell保険単位数セル = New c印刷_Cell
        w_Cell公費負担日数 = New c印刷_Cell
        w_Cell公費負担単位数 = New c印刷_Cell
        w_Cell摘要セル = New c印刷_Cell

        ' w_Cell1 tracks the first cell of the current row, so each new row starts below the
        ' previous row's first cell while r walks right across the row.
        w_Cell1 = r
        wk余白Cell = New c印刷_Cell
        ' There are three rows. cnt1 0 is the 40-high title row, and cnt1 1 and 2 are 30-high data
        ' rows; only row 1's cells are kept as per-column anchors for the record loop.
        For cnt1 As Integer = 0 To 2
            For i項目 As Integer = 0 To w_Title.Length - 1
                If 0 = i項目 Then
                    r = r.CellCopy(w_Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
                    w_Cell1 = r
                Else
                    r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With r
                    .Fontsize = 6
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    If cnt1 = 0 Then .Text1 = w_Title(i項目)
                    If cnt1 = 0 Then
                        .height = w_Height特別診療費
                    Else
                        .height = w_Height特別診療費名
                    End If
                    .width = widthList(i項目)
                End With

                If 1 = cnt1 Then
                    If 0 = i項目 Then w_Cell識別番号 = r
                    If 1 = i項目 Then w_Cell傷病名 = r
                    If 2 = i項目 Then w_Cell単位数 = r
                    If 3 = i項目 Then w_Cell回数セル = r
                    If 4 = i項目 Then w_Cell保険単位数セル = r
                    If 5 = i項目 Then w_Cell公費負担日数 = r
                    If 6 = i項目 Then w_Cell公費負担単位数 = r
                    If 7 = i項目 Then w_Cell摘要セル = r
                End If

                ' Numeric columns in data rows are split into one thin-framed box per digit: 2
                ' boxes for 識別番号, 回数 and 公費回数, 4 for 単位数, and 5 or 6 for the two unit-count
                ' columns depending on the exchange code. For example, a 228-wide 保険分単位数 cell
                ' becomes six boxes 38 units wide.
                If Not cnt1 = 0 Then
                    '余白セル追加
                    Select Case i項目
                        Case 0, 2, 3, 4, 5, 6    '幅の変化する列
                            Select Case i項目
                                Case 0, 3, 5    '識別番号
                                    枠No = 2
                                Case 2  '単位数
                                    枠No = 4
                                Case Else
                                    Select Case 交換情報識別番号
                                        Case "7157", "7158", "7195", "7196"
                                            枠No = 6
                                        Case Else
                                            枠No = 5
                                    End Select
                            End Select
                            ' Each box is copied right from the last one, so the boxes line up
                            ' left to right across r at r.width / 枠No each.
                            For 余白Cell枠番号 As Integer = 1 To 枠No
                                If 余白Cell枠番号 = 1 Then
                                    wk余白Cell = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.同位置, 1)
                                Else
                                    wk余白Cell = wk余白Cell.CellCopy(wk余白Cell, pDataList, en.印刷セル_コピー方向.右, 1)
                                End If
                                With wk余白Cell
                                    .FrameBold = 1
                                    .width = r.width / 枠No
                                End With
                            Next
                    End Select
                End If
            Next
        Next

        '合計 -------------------------------
        Dim w_保険単位数SUM As Integer = 0
        Dim w_公費単位数SUM As Integer = 0
        ' The insurance total comes straight from the summary record. The public total is chosen
        ' by 公費識別フラグ 1 to 3 and stays 0 for any other flag, which then prints as blank boxes.
        w_保険単位数SUM = i特別療養費99Record.保険_単位数合計
        Select Case ydKihon.公費識別フラグ
            Case 1
                w_公費単位数SUM = i特別療養費99Record.公費1_単位数合計
            Case 2
                w_公費単位数SUM = i特別療養費99Record.公費2_単位数合計
            Case 3
                w_公費単位数SUM = i特別療養費99Record.公費3_単位数合計
        End Select

        ' After the grid loop, w_Cell1 is the first cell of the last data row, so the totals row
        ' lands below it. Its label cell spans the first four columns: 130 + 300 + 188 + 100 = 718
        ' units.
        r = r.CellCopy(w_Cell1, pDataList, en.印刷セル_コピー方向.下, 1)
        With r
            .width = cellWidthBangou + cellWidthNaiyou + cellWidth単位数 + cellWidth回数
            .Text1 = "合計"
        End With

        ' These are the widths of the remaining four columns, walked left to right: insurance
        ' units, public count, public units and remarks.
        Dim work列幅 As Integer() = New Integer() {cellWidth保険分単位数, cellWidth公費回数, cellWidth公費分単位数, cellWidth摘要}

        For i桁 As Integer = 0 To work列幅.Length - 1
            r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
            With r
                .width = work列幅(i桁)
            End With
            ' Only the two unit-count columns (i桁 0 and 2) carry a total drawn as digit boxes.
            ' Public count and remarks instead get a same-position cell with FrameBold 2, AttrLine
            ' set and its height negated.
            If i桁 = 0 OrElse i桁 = 2 Then  'print_一桁づつの数値で括ると余白Cellの順番が逆になる
                Dim i数値枠数 As Integer = 5
                Select Case 交換情報識別番号
                    Case "7157", "7158", "7195", "7196"
                        i数値枠数 = 6
                End Select
                For 余白Cell枠番号 As Integer = 1 To i数値枠数
                    If 余白Cell枠番号 = 1 Then
                        wk余白Cell = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    Else
                        wk余白Cell = wk余白Cell.CellCopy(wk余白Cell, pDataList, en.印刷セル_コピー方向.右, 1)
                    End If
                    With wk余白Cell
                        .FrameBold = 1
                        .width = r.width / i数値枠数
                    End With
                Next
                ' IIf picks the insurance sum for column 0 and the public sum for column 2; the
                ' boxes are added before this call to keep the order noted on the If line.
                Call s_print一桁づつの数値(pDataList, IIf(0 = i桁, w_保険単位数SUM, w_公費単位数SUM), i数値枠数, r)
            Else
                w_Cell1 = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With w_Cell1
                    .FrameBold = 2
                    .AttrLine = True
                    .height = -.height
                End With
            End If
        Next

        Dim w_YD特別療養費の数 As Integer = yd特別療養費.Length
        Dim w_print_flg As Boolean = False
        Dim yd特別療養費Data As cRecord
        Dim work内容 As c印刷_Cell

        ' The text cell is half of the 60-high title cell, so two disease names fit inside it;
        ' each record writes its name and then moves the text cell down.
        work内容 = w_Cellタイトル.CellCopy(w_Cellタイトル, pDataList, en.印刷セル_コピー方向.同位置, 1)
        work内容.height = w_Cellタイトル.height / 2
        ' After each record, the column anchors are copied one row down. 識別番号, 傷病名, 単位数 and 回数
        ' skip this after the last record, while the insurance units, public days, public units
        ' and remarks anchors always move.
        For ii As Integer = 0 To w_YD特別療養費の数 - 1
            yd特別療養費Data = yd特別療養費(ii)
            ' A record counts as filled when its 識別番号 is non-empty. The number columns below use
            ' the same test, while name, disease and remark text is written for every non-Nothing
            ' record.
            Dim w_印字 As Boolean = ("" <> yd特別療養費Data.特別療養費_識別番号)
            If False = w_print_flg Then
                w_print_flg = w_印字
            End If

            With work内容
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                If Not yd特別療養費Data Is Nothing Then .Text1 = yd特別療養費Data.特別療養費_傷病名
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With
            work内容 = work内容.CellCopy(work内容, pDataList, en.印刷セル_コピー方向.下, 1)

            '識別番号 -------------------------------
            Dim w_col As Integer = 0
            Dim w_col_MAX As Integer = 2 '列規定数
            ' 識別番号 is drawn as two boxes of half the column width (130 / 2 = 65). Mid puts
            ' character 1 in the left box and character 2 in the right, so an empty number leaves
            ' both boxes blank.
            Dim w_col_Width As Integer = CInt(w_Cell識別番号.width / 2)
            Dim workCell As New c印刷_Cell

            r = w_Cell識別番号
            For w_col = 1 To w_col_MAX
                If 1 = w_col Then
                    r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.同位置, 1)
                    r.width = w_col_Width
                    workCell = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.同位置, 1)
                Else
                    r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
                End If
                With r
                    .FrameBold = 1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .width = w_col_Width
                    If Not yd特別療養費Data Is Nothing Then .Text1 = Mid(yd特別療養費Data.特別療養費_識別番号, w_col, 1)
                End With

                '罫線の母子関係がおかしいようで想定外の動作をする
                workCell.width = CShort(w_col_Width * w_col_MAX)
                workCell.FrameBold = 5
                '特別療養費は１０行なので列毎に罫線を引く
                '印刷データ泣いからカットするときのためにDataListに加える
                pDataList.Add(workCell)

                '印字範囲にカット用セルを指定する
                If Not ii.Equals(w_YD特別療養費の数 - 1) Then
                    w_Cell識別番号 = workCell.CellCopy(workCell, pDataList, en.印刷セル_コピー方向.下, 1)
                End If

            Next

            '傷病名 -------------------------------
            r = w_Cell傷病名.CellCopy(w_Cell傷病名, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With r
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                If Not yd特別療養費Data Is Nothing Then
                    ' The disease name is looked up in c特別療養費_識別番号マスタ by identification number and
                    ' service month, not read from the record. Names longer than 13 characters
                    ' drop to font size 5 to fit the 300-wide cell.
                    .Text1 = c特別療養費_識別番号マスタ.f_Find病名(yd特別療養費Data.特別療養費_識別番号, yd特別療養費Data._サービス提供年月)
                    If 13 < Len(.Text1) Then
                        .Fontsize = 5
                    End If
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            If Not ii.Equals(w_YD特別療養費の数 - 1) Then
                w_Cell傷病名 = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.下, 1)
            End If

            '単位数 -------------------------------
            If Not yd特別療養費Data Is Nothing AndAlso "" <> yd特別療養費Data.特別療養費_識別番号 Then
                ' 単位数 uses 4 digit boxes, matching the four-way split of its grid cell.
                Call s_print一桁づつの数値(pDataList, yd特別療養費Data.単位数, 4, w_Cell単位数)
            End If
            If Not ii.Equals(w_YD特別療養費の数 - 1) Then
                w_Cell単位数 = w_Cell単位数.CellCopy(w_Cell単位数, pDataList, en.印刷セル_コピー方向.下, 1)
            End If

            '日数 -------------------------------
            If Not yd特別療養費Data Is Nothing AndAlso "" <> yd特別療養費Data.特別療養費_識別番号 Then
                ' A day count of zero or less prints nothing; a zero would be blanked by
                ' s_print一桁づつの数値 anyway.
                If 0 < yd特別療養費Data.日数_回数 Then
                    Call s_print一桁づつの数値(pDataList, yd特別療養費Data.日数_回数, 2, w_Cell回数セル)
                End If
            End If
            If Not ii.Equals(w_YD特別療養費の数 - 1) Then
                w_Cell回数セル = w_Cell回数セル.CellCopy(w_Cell回数セル, pDataList, en.印刷セル_コピー方向.下, 1)
            End If

            'サービス単位数 ------------------------------
            If Not yd特別療養費Data Is Nothing AndAlso "" <> yd特別療養費Data.特別療養費_識別番号 Then
                ' The digit count here must match the box count chosen for this column in the
                ' grid: 6 for the four listed codes, otherwise 5.
                Select Case 交換情報識別番号
                    Case "7157", "7158", "7195", "7196"
                        Call s_print一桁づつの数値(pDataList, yd特別療養費Data.サービス単位数, 6, w_Cell保険単位数セル)
                    Case Else
                        Call s_print一桁づつの数値(pDataList, yd特別療養費Data.サービス単位数, 5, w_Cell保険単位数セル)
                End Select
            End If

            w_Cell保険単位数セル = w_Cell保険単位数セル.CellCopy(w_Cell保険単位数セル, pDataList, en.印刷セル_コピー方向.下, 1)

            '公費：日数 ------------------------------
            If Not yd特別療養費Data Is Nothing AndAlso "" <> yd特別療養費Data.特別療養費_識別番号 Then
                If Not yd特別療養費Data.公費1日数 Is Nothing Then
                    ' 公費1日数 is held as a string. Val reads its leading number, so non-numeric text
                    ' becomes 0 and prints as blank boxes.
                    Call s_print一桁づつの数値(pDataList, CInt(Val(yd特別療養費Data.公費1日数)), 2, w_Cell公費負担日数)
                End If
            End If

            w_Cell公費負担日数 = w_Cell公費負担日数.CellCopy(w_Cell公費負担日数, pDataList, en.印刷セル_コピー方向.下, 1)

            '公費：単位数 ------------------------------
            If Not yd特別療養費Data Is Nothing AndAlso "" <> yd特別療養費Data.特別療養費_識別番号 Then
                ' The public unit count is only drawn when positive, using the same 6-or-5 digit
                ' rule as the insurance column.
                If 0 < yd特別療養費Data.公費1対象サービス単位数 Then
                    Select Case 交換情報識別番号
                        Case "7157", "7158", "7195", "7196"
                            Call s_print一桁づつの数値(pDataList, yd特別療養費Data.公費1対象サービス単位数, 6, w_Cell公費負担単位数)
                        Case Else
                            Call s_print一桁づつの数値(pDataList, yd特別療養費Data.公費1対象サービス単位数, 5, w_Cell公費負担単位数)
                    End Select
                End If
            End If

            w_Cell公費負担単位数 = w_Cell公費負担単位数.CellCopy(w_Cell公費負担単位数, pDataList, en.印刷セル_コピー方向.下, 1)

            '摘要 -------------------------------
            r = w_Cell摘要セル.CellCopy(w_Cell摘要セル, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With r
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                If Not yd特別療養費Data Is Nothing Then .Text1 = yd特別療養費Data.摘要
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            w_Cell摘要セル = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.下, 1)

        Next

    End Sub

    ''' <summary>
    ''' Writes i値 right-aligned into i桁数 equal boxes across i開始Cell, one character per box, adding
    ''' each box and an outer frame to pDataList.
    ''' </summary>
    Private Sub s_print一桁づつの数値(ByVal pDataList As List(Of c印刷_Cell), i値 As Integer, i桁数 As Integer, i開始Cell As c印刷_Cell, Optional is値0を印字する As Boolean = False)
        Dim work桁Cell As c印刷_Cell
        Dim work行Cell1 As c印刷_Cell = i開始Cell.CellCopy(i開始Cell, pDataList, en.印刷セル_コピー方向.同位置, 1)
        Dim w_値 As String
        ' Box width is the start cell's width divided by the digit count, for example CInt(188 /
        ' 4) = 47.
        Dim w_align As Integer = CInt(i開始Cell.width / i桁数)

        ' Pads the number on the left and keeps its last i桁数 characters, so 123 in 5 boxes leaves
        ' boxes 1 and 2 blank and puts 1, 2 and 3 in boxes 3 to 5. A 0 becomes a blank unless
        ' is値0を印字する is True, and a value with more digits than boxes keeps only its last i桁数
        ' digits.
        w_値 = Right(fc.s文字関係.RepeatString(i桁数, " ") & CStr(IIf(is値0を印字する, CStr(i値), CStr(IIf(0 = i値, " ", CStr(i値))))), i桁数)

        work桁Cell = Nothing

        For i桁 As Integer = 1 To i桁数
            If 1 = i桁 Then
                work桁Cell = i開始Cell.CellCopy(i開始Cell, pDataList, en.印刷セル_コピー方向.同位置, 1)
                work桁Cell.width = w_align
                ' work行Cell1 is the outer frame. It starts at the first box, is widened to w_align
                ' × i桁数 with FrameBold 5, and is added to pDataList again on every pass.
                work行Cell1 = work桁Cell.CellCopy(work桁Cell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            Else
                work桁Cell = work桁Cell.CellCopy(work桁Cell, pDataList, en.印刷セル_コピー方向.右, 1)
            End If
            With work桁Cell
                .FrameBold = 1
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .width = w_align
                .Text1 = Mid(w_値, i桁, 1)
            End With

            work行Cell1.width = CShort(w_align * i桁数)
            work行Cell1.FrameBold = 5
            ' 罫線の座標がおかしい
            pDataList.Add(work行Cell1)
        Next
    End Sub

    ''' <summary>
    ''' Four cells of 50, 90, 50 and 90 units start at printWidth - 280, so the counter ends exactly
    ''' at the print edge; endOfTop is read but not moved.
    ''' </summary>
    Public Sub print様式2_3_4_5_6_7no3_8_9_枚数(ByRef pDataList As List(Of c印刷_Cell), ByRef endOfTop As Integer, PageNo As Integer, SumPageNo As Integer)
        Dim r As New c印刷_Cell

        pDataList.Add(r)

        'レセヘッダーの設定 -----
        With r
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .top = endOfTop + 10
            .height = 40
            .width = 50
            .left = CShort(m共通情報.printWidth - 280)
            ' Both numbers are left blank only when the ini setting hides one-page counts and
            ' SumPageNo is 1; the 枚中 and 枚目 labels always print.
            If Not (PropIni.Print請求_ページ数が１枚のときページ数を表記しない And SumPageNo = 1) Then
                .Text1 = SumPageNo
            End If
        End With

        r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
        With r
            .width = 90
            .Text1 = "枚中"
        End With

        r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
        With r
            .width = 50
            If Not (PropIni.Print請求_ページ数が１枚のときページ数を表記しない And SumPageNo = 1) Then
                .Text1 = PageNo
            End If
        End With

        r = r.CellCopy(r, pDataList, en.印刷セル_コピー方向.右, 1)
        With r
            .width = 90
            .Text1 = "枚目"
        End With

    End Sub

    ''' <summary>
    ''' Builds one print page per pair of users within each insurer and public-payer group, and
    ''' queues each page's cell list in m印刷処理.PrintDataListOfList.
    ''' </summary>
    Public Sub print様式7_DoPrint()

        Dim columnList(10) As Short

        Dim lst利用者List As List(Of String)

        Dim w_PrintDataList As List(Of c印刷_Cell)

        Dim w_i As Integer
        Dim w_ii As Integer

        Dim wk利用者Record As cListRiyosyaRecords
        Dim wk利用者Record_besho As cListRiyosyaRecords

        Dim sp_List As List(Of cRecord)() = New List(Of cRecord)(0) {}

        w_ii = 0
        w_i = 0
        Dim w_Kodinkan As List(Of List(Of cRecord)) = New List(Of List(Of cRecord))
        Dim wListOfList() As cRecord
        Dim wList As List(Of cRecord) = New List(Of cRecord)
        Dim wListOfList2 As List(Of List(Of cRecord)) = New List(Of List(Of cRecord))
        '--------------
        wListOfList = New cRecord(4) {}
        '--------------

        lst利用者List = New List(Of String)

        Dim lstSelectedOrder As New List(Of cListRecord)

        '保険者毎のlistを作る


        For Each recd As cRecord In _MyListOfRecord
            ' Groups are keyed on the pair 証記載保険者番号 and 公費負担者番号. A record matching an existing
            ' group is appended to it; otherwise it starts a new cListRecord, so groups keep the
            ' order in which their first record appears.
            Dim f_added As Boolean = True
            For Each lst As cListRecord In lstSelectedOrder
                If lst.様式7_保険者番号 = recd._証記載保険者番号 And lst.様式7_公費負担者番号 = recd.公費負担者番号 Then
                    lst._MyListOfRecord.Add(recd)
                    f_added = False
                End If
            Next


            If f_added Then
                Dim list郎 As New cListRecord(recd)
                list郎.様式7_保険者番号 = recd._証記載保険者番号
                list郎.様式7_公費負担者番号 = recd.公費負担者番号

                lstSelectedOrder.Add(list郎)
            End If
        Next

        '印刷用Listの生成
        '保険者の数だけ繰り返す

        w_PrintDataList = New List(Of c印刷_Cell)

        For Each wList様式7 As cListRecord In lstSelectedOrder
            '利用者の数だけ繰り返す   ※2件ずつ
            Dim list1 As List(Of cListRiyosyaRecords)

            ' Users in each group are sorted by _MyList利用者毎_ソート before they are paired.
            list1 = _MyList利用者毎_ソート(wList様式7._MyList利用者毎)

            For wk利用者成分行 As Integer = 0 To list1.Count - 1
                ' Only even indices start a page. A page takes user i and user i + 1, or an empty
                ' placeholder built from a new cRecord when i is the last user; for example, 5
                ' users give pages (0,1), (2,3) and (4, placeholder).
                If wk利用者成分行 Mod 2 = 0 Then
                    '★ 処理済みListクラスの成分を２レコードずつ生成  1 bind    利用者ごとのListクラスのList⊃bind×n
                    w_PrintDataList = New List(Of c印刷_Cell)
                    wk利用者Record = New cListRiyosyaRecords(New cRecord)
                    wk利用者Record = list1(wk利用者成分行)
                    wk利用者Record_besho = New cListRiyosyaRecords(New cRecord)
                    If wk利用者成分行 < list1.Count - 1 Then
                        wk利用者Record_besho = list1(wk利用者成分行 + 1)
                    End If
                    Call print様式7_Detail(w_PrintDataList, wList様式7, {wk利用者Record, wk利用者Record_besho}, wk利用者成分行)
                    '★★ それを保険者成分行数分 繰り返す
                    ' 利用者ペアごとのListクラスのList数 = bind数 / 2 ※bind数2のとき
                    m印刷処理.PrintDataListOfList.Add(w_PrintDataList)
                End If
            Next
        Next

    End Sub

End Class
