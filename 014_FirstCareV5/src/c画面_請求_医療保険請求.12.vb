' Builds the cell layout for the detail table on the second page of form one (様式第一) of the medical
' insurance claim, covering the public-expense rows and the closing totals. One method does all
' the work: it starts from a header cell and creates every later cell with CellCopy from an
' earlier cell, placing it to the right, below or at the same spot, and passes pdList to every
' call. Three sections follow in a fixed order: public expense with insurance, public expense with
' public expense, and public expense alone. Each section has a fixed '12 (生保)' row plus further
' numbered rows. A ② total row and a grand total row close the table. A running 件数合計 collects the
' counts printed in the three sections and feeds both totals.
Imports FCLib

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本


#Region "様式第一"

    ''' <summary>
    ''' 公費_医保 and 公費_単独 are indexed by public-expense number, with index 12 read directly for the 生保
    ''' rows, so both arrays need at least 13 entries. Each value k listed in 公費組み合わせ(i, j) is a
    ''' start index into 公費_公費: entry k belongs to number i and entry k + 1 to number j. 医保 supplies
    ''' only the count that is added into the grand total.
    ''' </summary>
    Private Sub Print様式第一_P2_Detail(ByVal i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell), ByVal 公費_医保() As 医療請求様式データ, _
                                        ByVal 公費_公費() As 医療請求様式データ, ByVal 公費_単独() As 医療請求様式データ, ByVal 医保 As 医療請求様式データ, _
                                        ByVal 公費組み合わせ(,) As List(Of Integer))

        ' Sum of every count printed in the three public-expense sections; it fills the ② total
        ' and, plus 医保.件数, the grand total.
        Dim 件数合計 As Integer = 0

        Dim c As New c印刷_Cell

        '区分
        c = New c印刷_Cell(pdList)
        ' Header row: this 470-wide label cell, kept as c1, anchors both the header columns to its
        ' right and the 公費負担 block below it.
        With c
            .top = mA4_上端_top + 280
            .left = mA4_左端_left + 30
            .width = 470
            .height = 80
            .NoFrame = False
            .FrameBold = 4
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置._2_中上
            .TextAlignV = en.印刷セル_テキスト印刷位置._2_中上
            .Text1 = "区　　　　　　　　分"
        End With
        Dim c1 As c印刷_Cell = c

        '件数
        c = c1.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .Text1 = "件数"
        End With

        '日数
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .Text1 = "日数"
        End With

        '金額
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 300
            .Text1 = "金額"
        End With

        '控除額
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        ' The 控除額 header is a framed 80-high box with two frameless 40-high text cells inside it,
        ' one copied at the same spot and one copied below that.
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With c
            .height = 40
            .NoFrame = True
            .Text1 = "控除額"
        End With

        '公費負担医療
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        With c
            .Text1 = "(公費負担医療)"
        End With

        '公
        c = c1.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        ' Tall 40-wide side label spanning all three sections (760 high); it is kept as c_公費負担 so
        ' that the grand total row can later be placed below it.
        With c
            .width = 40
            .height = 760
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .TextAlignV = en.印刷セル_テキスト印刷位置._2_中上
            .Text1 = "公" & vbCrLf & "費" & vbCrLf & "負" & vbCrLf & "担"
        End With
        Dim c_公費負担 As c印刷_Cell = c

        Dim 行 As Integer
        '様式１ _公費_P2_医保
        Dim 医保公費単独 As New List(Of Integer)

        ' Collects, in ascending order, the public-expense numbers that have at least one claim,
        ' for the rows under the 生保 row. Number 12 is left out because it has its own fixed row.
        ' Only the first five numbers are printed by the loop below.
        For 行 = 0 To UBound(公費_医保)
            If 公費_医保(行).件数 > 0 Then
                If 行 <> 12 Then
                    医保公費単独.Add(行)
                End If
            End If
        Next

        ' 80-wide, 240-high bracket cell for the section; 240 equals six 40-high rows, the 生保 row
        ' plus five more.
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 80
            .height = 240
        End With

        '公
        Dim c_公 As c印刷_Cell
        c_公 = c
        ' c_公 keeps the bracket so that the next section can be placed below it; the vertical
        ' label text is split over two 40-wide frameless cells inside it.
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With c
            .width = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .NoTextalignV = True
            .Text1 = "公" & vbCrLf & "費" & vbCrLf & "と" & vbCrLf & "医" & vbCrLf & "保"
        End With

        '公
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .NoTextalignV = False
            .TextAlignV = en.印刷セル_テキスト印刷位置._3_左下
            .Text1 = "の" & vbCrLf & "併" & vbCrLf & "用"
        End With

        '12(生保)
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 350
            .height = 40
            .NoFrame = False
            .TextAlignV = en.印刷セル_テキスト印刷位置._2_中上
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "12 (生保)"
        End With

        ' x is the left edge of the number column. Each later row starts by copying downward from
        ' the previous row's last cell and then resets left to x, which pulls the new row back
        ' under this column.
        Dim x As Integer = c.left

        '公費（生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With c
            .NoFrame = False
        End With

        '12（生保）件数
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下

            ' A zero count leaves the cell blank instead of printing 0.
            If 公費_医保(12).件数 > 0 Then
                .Text1 = Format(公費_医保(12).件数, "#,###,###") & " "
                件数合計 += 公費_医保(12).件数
            Else
                .Text1 = ""
            End If

        End With

        '日数
        Dim c1日数 As c印刷_Cell
        ' The 日数 overlay and the plain cell after it are both copied rightward from the same 件数
        ' cell. The day column gets no text on this form, only the bold frame, AttrLine and a
        ' negated height; every data row below repeats this pattern.
        c1日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c1日数
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        '公費
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

        '公費（生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 300
            If 公費_医保(12).件数 > 0 Then
                .Text1 = Format(公費_医保(12).金額, "#,###,###") & " "
            Else
                .Text1 = ""
            End If
        End With

        'その他
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .Tag = "公費と医保の併用_生保_控除額"

            ' The deduction column is filled only when the print option is on and the row has
            ' claims; otherwise it stays blank.
            If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And 公費_医保(12).件数 > 0 Then
                If 公費_医保(12).公費自己負担額 = 0 Then
                    ' A zero amount would format to an empty string with '#,###,###', so '0 ' is
                    ' written out explicitly, and only when the zero-amount option is also on.
                    .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                Else
                    .Text1 = Format(公費_医保(12).公費自己負担額, "#,###,###") & " "
                End If
            Else
                .Text1 = ""
            End If

        End With


        ' Five rows, one per entry of 医保公費単独 in order. When fewer than five numbers exist, the
        ' remaining rows stay blank; entries past the fifth are not printed.
        For 番号 As Integer = 0 To 4
            '公費負担医療下段
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With c
                .width = 350
                .left = x
                .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
                If 医保公費単独.Count > 番号 Then
                    .Text1 = 医保公費単独(番号).ToString()
                Else
                    .Text1 = ""
                End If
            End With

            '公費負担医療下段（件数）
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c
                .width = 260
                .height = 40
                .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
                If 医保公費単独.Count > 番号 Then
                    .Text1 = Format(公費_医保(医保公費単独(番号)).件数, "#,###,###") & " "
                    件数合計 += 公費_医保(医保公費単独(番号)).件数
                Else
                    .Text1 = ""
                End If

            End With

            '日数
            c1日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c1日数
                .FrameBold = 4
                .AttrLine = True
                .height = -.height
            End With

            '公費
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            '公費負担医療下段金額

            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With c
                .width = 300
                If 医保公費単独.Count > 番号 Then
                    .Text1 = Format(公費_医保(医保公費単独(番号)).金額, "#,###,###") & " "
                Else
                    .Text1 = ""
                End If
            End With

            'その他
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c
                ' Each deduction cell gets its own Tag, with the row number appended inside loops,
                ' so that every row's cell carries a distinct name.
                .Tag = "公費と医保の併用_その他_控除額" & 番号
                .width = 300
                If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And 医保公費単独.Count > 番号 Then
                    If 公費_医保(医保公費単独(番号)).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(公費_医保(医保公費単独(番号)).公費自己負担額, "#,###,###") & " "
                    End If
                Else
                    .Text1 = ""
                End If
            End With

        Next

        '公
        c = c_公.CellCopy(pdList, en.印刷セル_コピー方向.下へ)


        Dim t As 医療請求様式データ

        ' ls/idx and cr/cr_idx are parallel lists: each data entry sits at the same position as
        ' the public-expense number it belongs to.
        Dim ls As New List(Of 医療請求様式データ)
        Dim idx As New List(Of Integer)

        Dim cr As New List(Of 医療請求様式データ)
        Dim cr_idx As New List(Of Integer)

        Dim i As Integer
        Dim j As Integer
        ' Walks every pair (i, j) of the combination table; both loops are bounded by the upper
        ' bound of the first dimension. For each start index k, entries k and k + 1 are added
        ' together, so every list grows by two and always has an even length.
        For i = 0 To UBound(公費組み合わせ)
            For j = 0 To UBound(公費組み合わせ)
                If 公費組み合わせ(i, j).Count > 0 Then
                    Dim k As Integer
                    For Each k In 公費組み合わせ(i, j)
                        ' Pairs that include 12 go to cr so that they can be listed first.
                        ' Example: if 公費組み合わせ(12, 21) holds 4, cr gets 公費_公費(4) tagged 12 and
                        ' 公費_公費(5) tagged 21.
                        If i = 12 OrElse j = 12 Then
                            cr.Add(公費_公費(k))
                            cr_idx.Add(i)
                            cr.Add(公費_公費(k + 1))
                            cr_idx.Add(j)
                        Else
                            ls.Add(公費_公費(k))
                            idx.Add(i)
                            ls.Add(公費_公費(k + 1))
                            idx.Add(j)
                        End If
                    Next
                End If
            Next
        Next

        '二列にそろえてみる
        Dim idx_sort As New List(Of Integer)
        ' ls_sort is cr followed by ls, so any pair that involves 12 comes first. The pairs keep
        ' their order, and idx_sort keeps the matching numbers.
        Dim ls_sort As New List(Of 医療請求様式データ)
        For 番号 As Integer = 0 To cr.Count - 1
            ls_sort.Add(cr(番号))
            idx_sort.Add(cr_idx(番号))
        Next
        For 番号 As Integer = 0 To ls.Count - 1
            ls_sort.Add(ls(番号))
            idx_sort.Add(idx(番号))
        Next

        '公
        c_公 = c
        ' c_公 now points at this section's bracket; both the blank block and the 公費単独 section are
        ' placed from it.
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With c
            .width = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .NoTextalignV = True
            .Text1 = "公" & vbCrLf & "費" & vbCrLf & "と" & vbCrLf & "公" & vbCrLf & "費"
        End With

        '公
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .NoTextalignV = False
            .TextAlignV = en.印刷セル_テキスト印刷位置._3_左下
            .Text1 = "の" & vbCrLf & "併" & vbCrLf & "用"
        End With

        '12(生保)
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 350
            .height = 40
            .NoFrame = False
            .FrameBold = 1
            .TextAlignV = en.印刷セル_テキスト印刷位置._2_中上
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "12 (生保)"
        End With


        '公費（生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With c
            .NoFrame = False
        End With

        '12（生保）件数
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
            ' Entries arrive in pairs, so ls_sort holds at least two entries whenever it is not
            ' empty, and idx_sort(1) can be read. The 生保 row shows whichever half of the first
            ' pair is number 12.
            If ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    .Text1 = Format(ls_sort(0).件数, "#,###,###") & " "
                    件数合計 += ls_sort(0).件数
                ElseIf idx_sort(1) = 12 Then
                    .Text1 = Format(ls_sort(1).件数, "#,###,###") & " "
                    件数合計 += ls_sort(1).件数
                End If
            Else
                .Text1 = ""
            End If

        End With

        '日数
        c1日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c1日数
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        '公費
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

        '公費（生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 300
            If ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    .Text1 = Format(ls_sort(0).金額, "#,###,###") & " "
                ElseIf idx_sort(1) = 12 Then
                    .Text1 = Format(ls_sort(1).金額, "#,###,###") & " "
                End If
            Else
                .Text1 = ""
            End If

        End With

        'その他
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .Tag = "公費と公費の併用_生保_控除額"

            .width = 300
            If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    If ls_sort(0).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(ls_sort(0).公費自己負担額, "#,###,###") & " "
                    End If
                ElseIf idx_sort(1) = 12 Then
                    If ls_sort(1).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(ls_sort(1).公費自己負担額, "#,###,###") & " "
                    End If
                End If
            Else
                .Text1 = ""
            End If

        End With

        '公費負担医療下段
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        ' The second row shows the partner of the 12 entry, labelled with its own number. With
        ' idx_sort = [12, 21, …] it prints '21' together with the data of ls_sort(1).
        With c
            .width = 350
            .left = x
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            If ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    .Text1 = idx_sort(1).ToString()
                ElseIf idx_sort(1) = 12 Then
                    .Text1 = idx_sort(0).ToString()
                End If
            Else
                .Text1 = ""
            End If

        End With

        '公費負担医療下段（件数）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下

            If ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    .Text1 = Format(ls_sort(1).件数, "#,###,###") & " "
                    件数合計 += ls_sort(1).件数
                ElseIf idx_sort(1) = 12 Then
                    .Text1 = Format(ls_sort(0).件数, "#,###,###") & " "
                    件数合計 += ls_sort(0).件数
                End If
            Else
                .Text1 = ""
            End If

        End With

        '日数
        c1日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c1日数
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        '公費
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

        '公費負担医療下段金額

        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

        With c
            .width = 300
            If ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    .Text1 = Format(ls_sort(1).金額, "#,###,###") & " "
                ElseIf idx_sort(1) = 12 Then
                    .Text1 = Format(ls_sort(0).金額, "#,###,###") & " "
                End If
            Else
                .Text1 = ""
            End If
        End With

        'その他
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .Tag = "公費と公費の併用_その他_控除額"
            .width = 300

            If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And ls_sort.Count > 0 Then
                If idx_sort(0) = 12 Then
                    If ls_sort(1).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(ls_sort(1).公費自己負担額, "#,###,###") & " "
                    End If
                ElseIf idx_sort(1) = 12 Then
                    If ls_sort(0).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(ls_sort(0).公費自己負担額, "#,###,###") & " "
                    End If
                End If
            Else
                .Text1 = ""
            End If
        End With

        ' When the first pair involves 12, cnt skips that pair because it already fills the first
        ' two rows; otherwise the four remaining rows start at entry 0. Each remaining entry gets
        ' its own row, labelled with its own number. Example: idx_sort = [12, 21, 10, 15] gives
        ' cnt = 2, so the loop prints rows 10 and 15, then two blank rows for i = 4 and 5.
        Dim cnt As Integer = 0

        If ls_sort.Count > 0 Then
            If idx_sort(0) = 12 OrElse idx_sort(1) = 12 Then
                cnt = 2
            End If
        End If

        '公費負担医療下段（件数）
        For i = cnt To cnt + 3
            '公費負担医療下段
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With c
                .width = 350
                .left = x
                .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
                If ls_sort.Count > i Then
                    .Text1 = idx_sort(i).ToString()
                Else
                    .Text1 = ""
                End If
            End With

            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c
                .width = 260
                .height = 40
                .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
                If ls_sort.Count > i Then
                    .Text1 = Format(ls_sort(i).件数, "#,###,###") & " "
                    件数合計 += ls_sort(i).件数
                Else
                    .Text1 = ""
                End If
            End With

            '日数
            c1日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c1日数
                .FrameBold = 4
                .AttrLine = True
                .height = -.height
            End With

            '公
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            '公費

            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With c
                .width = 300

                If ls_sort.Count > i Then
                    .Text1 = Format(ls_sort(i).金額, "#,###,###") & " "
                Else
                    .Text1 = ""
                End If
            End With

            'その他
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c
                ' i starts at cnt, so these Tag suffixes run from 0 to 3 or from 2 to 5.
                .Tag = "公費と公費の併用_2_3行目_その他_控除額" & i
                .width = 300
                If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And ls_sort.Count > i Then
                    If ls_sort(i).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(ls_sort(i).公費自己負担額, "#,###,###") & " "
                    End If
                Else
                    .Text1 = ""
                End If
            End With

        Next

        '黒四角
        c = c_公.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        ' Block placed to the right of the 公費と公費 bracket: an 80-high bold frame, then three passes
        ' of empty cells in the same column widths as the data rows; none of them gets any text.
        With c
            .width = 350
            .height = 80
            .FrameBold = 4
            .Text1 = ""
        End With

        For i = 0 To 2
            '空白部分
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)

            With c
                .NoFrame = False
            End With


            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With c
                .width = 260
            End With

            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            '公費負担医療下段金額

            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With c
                .width = 300
            End With

            'その他
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            ' Steps down and back to column x so that the next pass starts a new row. The cell is
            ' frameless here, and the next pass turns the frame on.
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With c
                .width = 350
                .left = x
                .NoFrame = True

            End With

        Next

        '公費単独
        医保公費単独 = New List(Of Integer)
        ' 医保公費単独 is reused for the 公費単独 section and rebuilt from 公費_単独 with the same rules: only
        ' numbers with claims, 12 left out, first five printed.
        Dim 行2 As Integer
        For 行2 = 0 To UBound(公費_単独)
            If 公費_単独(行2).件数 > 0 Then
                If 行2 <> 12 Then
                    医保公費単独.Add(行2)
                End If
            End If
        Next

        '公
        c = c_公.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        ' Placed below the 公費と公費 bracket and copied from it, so it keeps that bracket's size. c_公
        ' then moves here so that the ② row lands below this section.
        With c
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置._2_中上
            .NoTextalignV = True
            .Text1 = "公" & vbCrLf & "費" & vbCrLf & "単" & vbCrLf & "独"
        End With
        c_公 = c

        '12(生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 350
            .height = 40
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "12 (生保)"
        End With

        '公費（生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.同じ位置)
        With c
            .NoFrame = False
        End With

        '12（生保）件数
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
            ' Same rules as the 生保 row of the first section, but reading 公費_単独(12).
            If 公費_単独(12).件数 > 0 Then
                .Text1 = Format(公費_単独(12).件数, "#,###,###") & " "
                件数合計 += 公費_単独(12).件数
            Else
                .Text1 = ""
            End If
        End With

        '日数
        Dim c1_日数 As c印刷_Cell
        c1_日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c1_日数
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        '公費
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

        '公費（生保）
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 300
            If 公費_単独(12).件数 > 0 Then
                .Text1 = Format(公費_単独(12).金額, "#,###,###") & " "
            Else
                .Text1 = ""
            End If
        End With


        'その他
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .Tag = "公費単独_生保_控除額"
            .width = 300

            If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And 公費_単独(12).件数 > 0 Then
                If 公費_単独(12).公費自己負担額 = 0 Then
                    .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                Else
                    .Text1 = Format(公費_単独(12).公費自己負担額, "#,###,###") & " "
                End If
            Else
                .Text1 = ""
            End If
        End With

        ' Five rows from the rebuilt list, with the same blank-filling and deduction rules as the
        ' first section.
        For i = 0 To 4

            '公費単独下段
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
            With c
                .width = 350
                .left = x
                .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
                If 医保公費単独.Count > i Then
                    .Text1 = 医保公費単独(i).ToString()
                Else
                    .Text1 = ""
                End If
            End With

            '公費単独下段（件数）
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c
                .width = 260
                .height = 40
                .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
                If 医保公費単独.Count > i Then
                    .Text1 = Format(公費_単独(医保公費単独(i)).件数, "#,###,###") & " "
                    件数合計 += 公費_単独(医保公費単独(i)).件数
                Else
                    .Text1 = ""
                End If
            End With

            '日数
            c1_日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c1_日数
                .FrameBold = 4
                .AttrLine = True
                .height = -.height
            End With

            '公費
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)


            '公費単独下段金額
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

            With c
                .width = 300
                If 医保公費単独.Count > i Then
                    .Text1 = Format(公費_単独(医保公費単独(i)).金額, "#,###,###") & " "
                Else
                    .Text1 = ""
                End If
            End With

            'その他
            c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
            With c
                .Tag = "公費単独_その他_控除額" & i
                .width = 300
                If PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載 And 医保公費単独.Count > i Then
                    If 公費_単独(医保公費単独(i)).公費自己負担額 = 0 Then
                        .Text1 = IIf(PropIni.PrintOption医療保険請求_様式四_Is公費の負担金額を記載_0円でも記載, "0 ", "")
                    Else
                        .Text1 = Format(公費_単独(医保公費単独(i)).公費自己負担額, "#,###,###") & " "
                    End If
                Else
                    .Text1 = ""
                End If
            End With

        Next

        '②合計
        c = c_公.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        ' The ② row spans the 80-wide bracket plus the 350-wide number column (430). Only its
        ' count cell gets a figure, 件数合計; the day, amount and other cells stay empty.
        With c
            .width = 430
            .height = 40
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置._1_左上
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "②　合　計"
        End With

        '件数
        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
            .Text1 = Format(件数合計, "#,###,###") & " "
        End With

        '日数
        Dim c日数 As c印刷_Cell
        c日数 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c日数

            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)

        '公費
        Dim c公費 As c印刷_Cell
        ' c公費 and c他 are overlays with the same bold frame, AttrLine and negated height as the 日数
        ' cells. Each is copied from the same source cell as the plain cell created after it.
        c公費 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c公費
            .width = 300
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With


        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 300
        End With

        '他
        Dim c他 As c印刷_Cell
        c他 = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c他
            .FrameBold = 4
            .AttrLine = True
            .height = -.height
        End With

        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)


        ' t starts at zero, so t.件数 becomes 件数合計 plus 医保.件数. The amount comes straight from
        ' 社保_リアルな請求金額, not from the sections above. Example: 件数合計 = 7 and 医保.件数 = 120 print '127
        ' 件 '.
        t = New 医療請求様式データ
        t.件数 += 件数合計 + 医保.件数
        t.金額 += 社保_リアルな請求金額

        '①　②
        c = c_公費負担.CellCopy(pdList, en.印刷セル_コピー方向.下へ)
        ' The grand total row sits below the tall side label and spans the full 470-wide label
        ' column.
        With c
            .width = 470
            .height = 40
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置._2_中上
            .Text1 = "総件数①＋②"
        End With

        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 260
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
            .Text1 = Format(t.件数, "#,###,###") & " " & " 件 "
        End With

        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置._2_中上
            .Text1 = "請求金額"
        End With

        c = c.CellCopy(pdList, en.印刷セル_コピー方向.右へ)
        With c
            .width = 300
            .TextAlignH = en.印刷セル_テキスト印刷位置._3_右下
            ' The amount is followed by Me.txt円; a zero amount formats to an empty string, which
            ' leaves only the space and the suffix.
            .Text1 = Format(t.金額, "#,###,###") & " " & Me.txt円
        End With

    End Sub

#End Region

End Class
