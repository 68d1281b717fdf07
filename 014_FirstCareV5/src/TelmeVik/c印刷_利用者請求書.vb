' Builds the print cells for the data section of a user-facing invoice or receipt page. For each
' of a fixed number of rows it lays out a description cell on the left and may add a two-part
' supplementary note and a horizontal rule under the row. For rows that are not the plain header
' kind it also adds six cells to the right: units, count, unit total, unit price, insurance claim
' and user charge. Every cell is made by copying an earlier one, so its position and size follow
' from that cell. baseCell holds the current row's description cell and anchors both the next row
' and this row's right-hand cells. The caller passes the top edge in endOfTop and gets the new
' bottom edge back in it.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Partial Public Class c印刷_利用者請求書



    ''' <summary>
    ''' 請求書または領収書 利用者用　データ部分の印刷
    ''' </summary>
    ''' <param name="pdList">印刷クラスリスト　印刷するクラスを登録していく</param>
    ''' <param name="seikyusyoData">請求書データオブジェクト 行ごとの情報を含む</param>
    ''' <param name="printWidth">印刷幅</param>
    ''' <param name="i印刷開始_行インデックス">このメソッドで使用する請求書データ行indexの先頭番号</param>
    Private Sub print_請求書または領収書_Detail(pdList As List(Of c印刷_Cell), seikyusyoData As cデータ_請求_利用者請求書, printWidth As Integer, ByVal i印刷開始_行インデックス As Integer, ByRef endOfTop As Integer)

        Dim backColor As Integer

        ' Holds the service name split on carriage returns. Index 0 is the name line and index 1
        ' is an optional second line that is printed in parentheses.
        Dim sp(0) As String

        Dim point_col As Integer

        backColor = RGB(212, 212, 212)
        ' Left margin base; the seed cell and every description cell copied from it start 30
        ' further right, at 40.
        point_col = 10

        ' Leaves a 30-unit gap below whatever was printed before this section.
        Dim current_top As Integer = endOfTop + 30

        ' Fixed row pitch: each loop pass advances current_top by this amount from the row's top.
        Dim height As Integer = 61

        ' The description column is 490 wide. The following columns are 120, 120, 220, 220 and 220
        ' wide, and the user charge cell takes whatever remains up to printWidth.
        Dim width1 As Integer = 490

        Dim width2, width3, width4, width5 As Integer
        width2 = 120
        width3 = 120
        width4 = 220
        width5 = 220
        Dim width6 As Integer
        width6 = 220

        ' Seed cell with no frame and zero height at the section top. The first row's description
        ' cell is copied downward from it.
        Dim tmpCell As New c印刷_Cell
        Dim baseCell As c印刷_Cell

        pdList.Add(tmpCell)
        With tmpCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = point_col + 30
            .top = current_top
            .width = width1
            .height = 0
        End With
        baseCell = tmpCell
        Dim Font_size = 11
        Dim r As Integer
        ' Always emits mページ内行数 rows, whether or not the data list has that many left, so the page
        ' layout is the same on the last page.
        For r = 0 To Me.mページ内行数 - 1

            Dim current行 As Integer = i印刷開始_行インデックス + r

            Dim data行 As cデータ_請求_利用者請求書.c請求_1行分_データ = Nothing
            ' Rows past the end of the list are printed from a freshly created empty row object,
            ' so they still take up a row and advance current_top.
            If seikyusyoData.行ごとの請求データ_リスト.Count <= current行 Then
                data行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
            Else
                data行 = seikyusyoData.行ごとの請求データ_リスト(current行)
            End If

            '左端 背景貼り付け部
            '-----
            tmpCell = tmpCell.CellCopy(baseCell, pdList, FCLib.en.印刷セル_コピー方向.縦, 1)
            ' The description cell has just been copied downward from baseCell, which is the
            ' previous row's description cell or the seed. Header kinds print a column caption
            ' here, and every other kind prints the adjusted service name.
            With tmpCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = Font_size

                If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス Then

                    .Text1 = "サービス内容／種類"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

                ElseIf {en.利用者請求書_見出し明細情報区分.見出し_その他の費用, en.利用者請求書_見出し明細情報区分.見出し_タイプ3, en.利用者請求書_見出し明細情報区分.見出し_保険外サービス}.Contains(data行.見出し明細情報区分) OrElse {en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス}.Contains(data行.見出し明細情報区分) Then
                    .Text1 = "サービス内容／種類"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = width1 '基本
                Else
                    .Fontsize = Font_size
                    .FontName = "ＭＳ Ｐゴシック"
                    '******************************
                    '* 補足情報区分は明細以下の情報
                    '******************************
                    sp = Split(data行.サービス名称, vbCr)
                    ' Grows the split result to two entries so that sp(1) always exists, even when
                    ' the name has no carriage return. Anything after a second carriage return is
                    ' dropped.
                    ReDim Preserve sp(1)

                    '請求書の可読性向上 2011/09/21
                    If InStr(sp(0), "_精神") > 0 Then
                        ' Moves a trailing marker to a prefix: "X_精神Y" becomes "XY", and then
                        ' "精神科XY".
                        sp(0) = Replace(sp(0), "_精神", "")
                        sp(0) = "精神科" + sp(0)
                    End If

                    '請求書の名称表示の為 2016/04/04
                    sp(0) = Replace(sp(0), "精神基本療養費", "精神科基本療養費")
                    ' Rewrites one exact name into its fuller printed form.
                    If sp(0) = "精神科複数名訪問看護加算保健福祉士" Then
                        sp(0) = "精神科複数名訪問看護加算_精神保健福祉士"
                    End If

                    ' Medical home-nursing detail names can be long, so parts of them are
                    ' abbreviated before printing.
                    If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                        '2012/03/09 追加ここから
                        '名称が長い場合は文字を圧縮して表示する
                        If InStr(sp(0), "精神科基本療養費", vbBinaryCompare) > 0 Then

                            ' The three-or-more marker triggers extra abbreviations. The therapist
                            ' abbreviation below applies to every name containing 精神科基本療養費.
                            If InStr(sp(0), "_３人以上", vbBinaryCompare) > 0 Then
                                sp(0) = Replace(sp(0), "精神科基本療養費", "精神科基本", 1, -1, vbBinaryCompare)
                                sp(0) = Replace(sp(0), "准看護師", "准看", 1, -1, vbBinaryCompare)
                                sp(0) = Replace(sp(0), "看護師等", "看護師", 1, -1, vbBinaryCompare)
                            End If

                            sp(0) = Replace(sp(0), "作業療法士", "療法士", 1, -1, vbBinaryCompare)
                        End If
                        '2012/03/09 追加ここまで
                    End If
                    .Text1 = sp(0)

                    ' Header rows keep their text untrimmed and at the default size. Other rows
                    ' shrink the font according to the LenB count.
                    If data行.見出し明細情報区分 <> en.利用者請求書_見出し明細情報区分.見出し_ヘッダ Then
                        .Text1 = Trim(.Text1)

                        ' Size steps by LenB count: 23–26 gives 10, 27–32 gives 8, 33–38 gives 7,
                        ' and over 38 gives 6. For example, 30 first drops to 10 and then to 8 in
                        ' the inner test.
                        If FCLib.fc.s文字関係.LenB(.Text1) > (44 \ 2) Then
                            .Fontsize = Font_size - 1
                            If FCLib.fc.s文字関係.LenB(Trim(.Text1)) > (76 \ 2) Then
                                .Fontsize = 6
                            ElseIf FCLib.fc.s文字関係.LenB(Trim(.Text1)) > (64 \ 2) Then
                                .Fontsize = 7
                            ElseIf FCLib.fc.s文字関係.LenB(Trim(.Text1)) > (52 \ 2) Then
                                .Fontsize = 8
                            End If
                        End If
                        ' Text longer than 48 by LenB is split. The first 48 go to Text1 via
                        ' Mid_半角文字数指定, and the remaining characters, counted by Text1's length, go
                        ' to Text2.
                        If FCLib.fc.s文字関係.LenB(.Text1) > 48 Then
                            Dim str As String = .Text1
                            .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(str, 48, False)
                            .Text2 = Mid(str, .Text1.Length + 1)
                        End If
                    End If

                    ' When a supplementary note exists, the overlay cells added later print the
                    ' name and the note instead. The single space keeps Text1 non-empty so the
                    ' right-hand columns below are still built.
                    If "" <> data行.補足情報 Then
                        .Text1 = " "
                        .Text2 = ""
                    End If

                    '明細行または合金額か(明細・補足情報・合計)
                    If data行.明細または合計 = en.利用者請求書_行区分.合計行 Then
                        '-------------------------------------------------------
                        ' 合計行
                        '-------------------------------------------------------
                        If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                            ' Medical total rows replace the text with the bracketed full service
                            ' name and a #,##0 amount, so 12345 prints as "12,345".
                            .Text1 = "【" & data行.サービス名称 & "】  " & "合計金額 \" & Format(data行.医療_請求額, "#,##0")
                            '**************
                            '* 公費負担分
                            '**************
                            If data行.医療_公費有無確認用_公費請求額１ > 0 OrElse data行.医療_公費有無確認用_公費給付率２ > 0 Then
                                .Text1 &= " (公費負担金額 \" & Format(data行.医療_公費請求額, "#,##0") & ")"
                            End If
                        Else
                            ' Other totals are bracketed only when there is no note. With a note,
                            ' the bracketed name comes from the overlay cell instead.
                            If String.IsNullOrEmpty(data行.補足情報) Then .Text1 = "【" & .Text1 & "】"
                        End If
                    Else
                        '-------------------------------------------------------
                        ' 明細行
                        '-------------------------------------------------------
                        If sp(1) <> vbNullString Then
                            ' The name's second line goes indented in parentheses into Text2,
                            ' replacing any overflow put there by the length split.
                            .Text2 = Space(2) & "(" & sp(1) & ")"
                        End If
                    End If

                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                End If
            End With

            ' Every row kind ends up frameless and one row pitch tall, including header rows that
            ' were copied from a zero-height seed.
            With tmpCell
                .NoFrame = True
                .height = height
            End With

            ' From here on baseCell is this row's description cell. The next row is copied
            ' downward from it, and this row's columns are copied sideways from it.
            baseCell = tmpCell
            '-----


            If data行.補足情報 <> vbNullString Then
                ' The first overlay is copied in place, raised 10 units and set at font 8, and
                ' shows the name line. Total rows get it bracketed.
                tmpCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                With tmpCell
                    .top = .top - 10
                    .Fontsize = 8
                    .NoFrame = True

                    If data行.明細または合計 = en.利用者請求書_行区分.合計行 Then
                        .Text1 = "【" & sp(0) & "】"
                    Else
                        .Text1 = sp(0)
                    End If
                End With
                ' The second overlay is copied from the first and moved 28 lower, which puts it 18
                ' below the row top. It shows the note cut to 38 via Mid_半角文字数指定, in parentheses.
                tmpCell = tmpCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                With tmpCell
                    .top = .top + 28
                    .Text1 = Space(2) + "(" + FCLib.fc.s文字関係.Mid_半角文字数指定(data行.補足情報, 38, True) + ")"
                End With
            End If
            ' Header rows whose name contains 保険外 get an empty right-aligned cell. It runs from
            ' 400 right of the description cell to the print width.
            If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ AndAlso InStr(data行.サービス名称, "保険外") > 0 Then

                tmpCell = baseCell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.なし)
                With tmpCell
                    .left = .left + 400
                    .width = printWidth - .left
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = Font_size
                    .Text1 = ""
                End With
            End If


            ' Returns to the description cell, so the rule line and the columns are positioned
            ' from it and not from an overlay cell.
            tmpCell = baseCell

            ' Any row whose kind is not なし gets a horizontal rule along its bottom edge, running
            ' to the print width.
            If data行.見出し明細情報区分 <> en.利用者請求書_見出し明細情報区分.なし Then

                tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.なし, 1)
                With tmpCell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .AttrLine = True '横線
                    .FrameBold = 1
                    .NoFrame = False

                    ' Puts the line at the row's bottom. For example, top 100 with height 61 gives
                    ' 161, and setting the height to 0 makes the cell a line.
                    .top = .top + .height - 10 + 10
                    .height = 0
                    .width = printWidth - .left
                End With
                ' Resets again so the first column cell is copied sideways from the description
                ' cell and not from the rule.
                tmpCell = baseCell
            End If

            ' Columns are built only when the description text is non-empty, and never for the
            ' plain header kind. Blank padding rows and header-only rows therefore leave the right
            ' side empty.
            If baseCell.Text1 <> vbNullString Then
                '-----------------------------------------------------------------------------
                ' ヘッダでない場合(ヘッダ以外)
                '-----------------------------------------------------------------------------
                If data行.見出し明細情報区分 <> en.利用者請求書_見出し明細情報区分.見出し_ヘッダ Then
                    '-------------------------------------------------------
                    ' 単位
                    '-------------------------------------------------------
                    tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
                    ' Units column: a caption for care and non-insurance headers, nothing for the
                    ' other-cost and type-3 headers, and values for care and non-insurance detail
                    ' rows.
                    With tmpCell
                        .Fontsize = Font_size
                        .FontName = "ＭＳ ゴシック"
                        .width = width2

                        If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス Then

                            .Text1 = "単位 "
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右

                        ElseIf {en.利用者請求書_見出し明細情報区分.見出し_その他の費用, en.利用者請求書_見出し明細情報区分.見出し_タイプ3}.Contains(data行.見出し明細情報区分) Then

                        ElseIf {en.利用者請求書_見出し明細情報区分.見出し_保険外サービス}.Contains(data行.見出し明細情報区分) Then
                            .Text1 = "課金時間  "
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス Then

                            '2015/07/31　合計行の時は単位を印刷しない
                            If data行.明細または合計 <> en.利用者請求書_行区分.合計行 Then

                                ' Names containing 減算, unless flagged as the same-building
                                ' reduction row, use #,##0 so that zero prints "0". Other rows use
                                ' #,###, where zero prints as empty.
                                If 0 < InStr(data行.サービス名称, "減算") AndAlso (Not data行.TMS_介護保険_別表_合計行.Is同一建物減算1or2行) Then
                                    .Text1 = Format(data行.単位, "#,##0") & " "
                                Else
                                    .Text1 = Format(data行.単位, "#,###") & " "
                                End If
                                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                            End If
                            ' Right alignment is set for every care detail row, including totals
                            ' that print no units.
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then

                            ' Splits the charged minutes into hours and minutes. For example, 135
                            ' gives 2 and 15, which prints as " 2時間15分".
                            Dim 時間部分 As Integer = Fix(data行.保険外サービス用_課金時間 / 60)
                            Dim 分部分 As Integer = data行.保険外サービス用_課金時間 Mod 60

                            Dim strJikan As String = Right(" " & 時間部分, 2) & "時間" & Format(分部分, "00") & "分"

                            ' For per-visit, per-hour and per-month charging the time is replaced
                            ' by dashes.
                            Select Case data行.保険外サービス用_課金単位
                                Case FCLib.en.保険外サービス_課金単位.回, FCLib.en.保険外サービス_課金単位.時間, FCLib.en.保険外サービス_課金単位.月
                                    strJikan = "-----    "
                            End Select

                            .Text1 = strJikan & "    "
                            .Fontsize = 7
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        End If
                    End With

                    '-------------------------------------------------------
                    ' 回数
                    '-------------------------------------------------------
                    tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
                    ' Count column. Medical headers say 日数 and the other header kinds say 回数.
                    With tmpCell
                        .Fontsize = Font_size
                        .width = width3

                        If {en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス, en.利用者請求書_見出し明細情報区分.見出し_その他の費用}.Contains(data行.見出し明細情報区分) OrElse {en.利用者請求書_見出し明細情報区分.見出し_タイプ3, en.利用者請求書_見出し明細情報区分.見出し_保険外サービス}.Contains(data行.見出し明細情報区分) Then
                            .Text1 = "回数 "
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス Then
                            .Text1 = "日数 "
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        Else
                            If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 Then
                                data行.サービス名称 = data行.サービス名称
                            Else

                                '2015/07/31　合計行の時は、金額を印刷しない

                                If data行.明細または合計 <> en.利用者請求書_行区分.合計行 Then
                                    ' Count is printed only on non-total rows that are not flagged
                                    ' to hide it and only when positive, so a zero count leaves
                                    ' the cell blank.
                                    If Not data行.Is回数を印刷しない Then
                                        If data行.回数 > 0 Then

                                            ' The hourly charge unit prints as days, except for
                                            ' medical rows whose name contains 延長時間, which print
                                            ' hours. For example, 3 prints "3日 ".
                                            If data行.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.時間 Then
                                                If (data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス) AndAlso (0 < InStr(data行.サービス名称, "延長時間")) Then
                                                    .Text1 = Format(data行.回数, "#,###") & "時間"
                                                Else
                                                    .Text1 = Format(data行.回数, "#,###") & "日 "
                                                End If
                                            ElseIf data行.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.月 Then
                                                .Text1 = Format(data行.回数, "#,###") & "月 "
                                            Else
                                                ' Per-visit and any other charge unit print 回.
                                                .Text1 = Format(data行.回数, "#,###") & "回 "
                                            End If

                                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                                        End If
                                    End If

                                End If
                            End If
                            ' Right alignment is applied to every non-header kind, even when no
                            ' count was written.
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        End If
                    End With
                    '-------------------------------------------------------
                    ' 単位数
                    '-------------------------------------------------------
                    tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
                    ' Unit total column: a caption for the care header and ##,##0 for care detail
                    ' rows, so zero prints "0".
                    With tmpCell
                        .width = width4

                        If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス Then

                            .Text1 = "請求単位数"
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_その他の費用 Then

                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス Then
                            '明細行の処理
                            .Text1 = Format(data行.請求単位数, "##,##0") & " "
                            If data行.明細または合計 = en.利用者請求書_行区分.合計行 Then
                                ' A negative unit total on a total row is shown as zero.
                                If data行.請求単位数 < 0 Then .Text1 = "0 "
                            End If

                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        End If
                    End With

                    tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
                    ' Unit price column. Captions differ only in padding, which aligns them with
                    ' the right-aligned values.
                    With tmpCell
                        .width = width5

                        '-------------------------------------------------------
                        ' 単位金額
                        '-------------------------------------------------------
                        If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス Then
                            .Text1 = "単位数単価"
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右

                        ElseIf {en.利用者請求書_見出し明細情報区分.見出し_その他の費用, en.利用者請求書_見出し明細情報区分.見出し_タイプ3, en.利用者請求書_見出し明細情報区分.見出し_保険外サービス}.Contains(data行.見出し明細情報区分) Then
                            .Text1 = "単価    "
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス Then
                            .Text1 = "単価　　　"
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        Else

                            ' Total rows with a zero price leave the cell blank. Medical totals
                            ' print nothing, and other totals print the price with two decimals,
                            ' so 10.9 becomes "\10.90 ".
                            If data行.明細または合計 = en.利用者請求書_行区分.合計行 Then
                                If data行.単位数単価 = 0 Then
                                Else
                                    If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                                        .Text1 = ""
                                    Else
                                        .Text1 = "\" & Format(data行.単位数単価, "##.00") & Space(1)
                                    End If
                                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                                End If
                            ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 Then
                            ElseIf (data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分) OrElse (data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_付帯サービス) Then

                                ' Incidental-service rows print a whole-yen price padded with four
                                ' spaces. A zero price leaves the cell blank.
                                If data行.単位数単価 = 0 Then
                                Else
                                    .Text1 = "\" & Format(data行.単位数単価, "###,###") & Space(3) & Space(1)
                                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                                End If
                            ElseIf (data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス) OrElse (data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス) Then

                                ' The suffix defaults to per hour and is then chosen in this
                                ' order: hidden count, per visit, hourly (hours for medical
                                ' extension names, otherwise days), per month, and finally a 1–59
                                ' minute step, so a step of 15 gives "／15分".
                                Dim strTani As String = "／時間"

                                If data行.Is回数を印刷しない Then
                                    strTani = "／--　"
                                ElseIf data行.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.回 Then
                                    strTani = "／回　"
                                ElseIf data行.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.時間 Then
                                    If (data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス) AndAlso (0 < InStr(data行.サービス名称, "延長時間")) Then
                                        strTani = "／時間"
                                    Else
                                        strTani = "／日　"
                                    End If

                                ElseIf data行.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.月 Then
                                    strTani = "／月　"
                                Else
                                    If 0 < data行.保険外サービス用_刻み単位 AndAlso data行.保険外サービス用_刻み単位 < 60 Then
                                        strTani = "／" & data行.保険外サービス用_刻み単位 & "分"
                                    End If
                                End If

                                If data行.Is回数を印刷しない Then
                                    .Text1 = ""
                                Else
                                    .Text1 += Right(Space(10) + "\" & Format(data行.単位数単価, "##,##0") & strTani, 15)
                                End If
                                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                            End If

                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        End If
                    End With

                    '-----------------------------------------------------------------
                    '保険請求額
                    '----------------------------------------------------------------
                    tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
                    ' Insurance claim column. For medical rows, the caption and the amount both
                    ' depend on the Is印刷_医療保険請求額 flag.
                    With tmpCell
                        .width = width6
                        If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス Then

                            .Text1 = "保険請求額"
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右

                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス Then
                            .Text1 = ""
                            If Is印刷_医療保険請求額 = True Then
                                .Text1 = "保険請求額"
                            End If

                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右

                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                            ' Rows flagged to hide amounts leave this cell as it came from the
                            ' copy.
                            If data行.Is金額を印刷しない Then
                            Else
                                .Text1 = ""
                                If Is印刷_医療保険請求額 = True Then
                                    .Text1 = "\" & Format(data行.保険請求額, "##,###,##0") & " "
                                End If
                                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                            End If

                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_その他の費用 Then

                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_保険外サービス Then
                            .Text1 = ""

                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_介護サービス Then
                            ' Care rows show the claim only on total rows.
                            If data行.明細または合計 = en.利用者請求書_行区分.合計行 Then
                                .Text1 = "\" & Format(data行.保険請求額, "##,###,##0") & " "
                                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                            End If


                        ElseIf data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_保険外サービス Then
                            ' Non-insurance rows charged per visit have this cell cleared.
                            If data行.保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.回 Then
                                .Text1 = ""
                            End If
                        End If
                    End With

                    '-------------------------------------------------------
                    ' 利用者負担額
                    '-------------------------------------------------------
                    tmpCell = tmpCell.CellCopy(tmpCell, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
                    ' The user charge cell stretches from its copied left edge to printWidth.
                    With tmpCell
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = Font_size

                        .width = printWidth - .left
                        '--2015/07/31
                        If {en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス, en.利用者請求書_見出し明細情報区分.見出し_その他の費用}.Contains(data行.見出し明細情報区分) OrElse {en.利用者請求書_見出し明細情報区分.見出し_タイプ3}.Contains(data行.見出し明細情報区分) OrElse {en.利用者請求書_見出し明細情報区分.見出し_保険外サービス, en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス}.Contains(data行.見出し明細情報区分) Then
                            .Text1 = "利用者負担額"
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                        Else

                            ' Amounts are printed only on total rows and on limit-excess,
                            ' incidental, medical and non-insurance detail rows.
                            If data行.明細または合計 = en.利用者請求書_行区分.合計行 OrElse {en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分, en.利用者請求書_見出し明細情報区分.明細_付帯サービス}.Contains(data行.見出し明細情報区分) OrElse {en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス, en.利用者請求書_見出し明細情報区分.明細_保険外サービス}.Contains(data行.見出し明細情報区分) Then

                                ' Limit-excess rows print the document-wide fully self-paid total,
                                ' not a per-row figure.
                                If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分 Then
                                    .Text1 = "\" & Format(seikyusyoData.合計_利用者負担額_全額自費分, "##,###,##0") & " "
                                Else
                                    ' Incidental and non-insurance rows print their own user
                                    ' charge.
                                    If {en.利用者請求書_見出し明細情報区分.明細_支給限度基準超過分, en.利用者請求書_見出し明細情報区分.明細_付帯サービス, en.利用者請求書_見出し明細情報区分.明細_保険外サービス}.Contains(data行.見出し明細情報区分) Then
                                        .Text1 = "\" & Format(data行.利用者負担額, "##,###,##0") & " "
                                    Else

                                        ' Medical rows print a charge only on the total row.
                                        If data行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス Then
                                            If data行.明細または合計 = en.利用者請求書_行区分.合計行 Then
                                                .Text1 = "\" & Format(data行.利用者負担額, "##,###,##0") & " "
                                            End If
                                        Else
                                            ' The remaining case is total rows of other kinds. An
                                            ' insured number starting with "H" prints zero, and
                                            ' otherwise the insured-portion charge is printed.
                                            If (Mid(seikyusyoData.被保険者番号, 1, 1) = "H") Then
                                                '■FC2015/11/30
                                                .Text1 = "\" & Format(0, "##,###,##0") & " "
                                            Else
                                                .Text1 = "\" & Format(data行.利用者負担額_保険対象分, "##,###,##0") & " "
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                            ' Right and vertically centred alignment is set whenever the row is
                            ' not a header, even if no amount was written.
                            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                        End If
                    End With
                End If

            End If
            ' Here tmpCell is either the description cell or the last cell copied sideways from
            ' it, so the next row starts one pitch below this row's top.
            current_top = tmpCell.top + height

        Next
        i印刷開始_行インデックス = i印刷開始_行インデックス + r - 1
        ' Returns the top of the first unused row, which the caller uses as the starting point for
        ' what it prints next.
        endOfTop = current_top

    End Sub



End Class
