' Builds the print cells for a visiting-nursing expense claim: the footer of page two of form one,
' and the pages of form two, one per month and insurer. Print様式第二 splits the incoming records into
' runs with the same 出力対象年月 and hands each run to m_集計2Print様式第二. That method sorts the run by
' insurer number, adds days and amounts into category slots, and prints a header, detail and
' footer whenever the insurer key changes. Each finished page is a List(Of c印刷_Cell) appended to
' pdListOfList, after which pdList is replaced and pageカウント is incremented. Cells are laid out by
' copying the previous cell with CellCopy and then adjusting its position, size, font and text.
Imports FCLib
Imports FCLib.fc.d日付関係
Imports FCLib.fc

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' Draws the framed remarks box, 1220 below the top margin and 1560 by 1300 with frame weight
    ''' 4. It puts a label in the box's upper left and prints the paper-size note on a line at the
    ''' page height.
    ''' </summary>
    Private Sub Print様式第一_P2_Footer(ByVal i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim cl As New c印刷_Cell

        cl = New c印刷_Cell(pdList)

        With cl
            .top = mA4_上端_top + 1220
            .left = mA4_左端_left + 30
            .width = 1560
            .height = 1300
            .NoFrame = False
            .FrameBold = 4
        End With


        ' --------------------------------記事 左上の(備考)表示 2013 10 18 -----------------------------'
        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        ' The label cell is copied at the same position as the box, so it inherits the box's top;
        ' only left, size and text change.
        With cl
            .left = mA4_左端_left + 60
            .width = 100
            .height = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .Text1 = "備　　　考"
        End With

        ' --------------------------------記事 最下行の(備考欄)表示 2013 10 18 -------------------------'
        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.下)


        ' top is set explicitly, so this note sits at the page height plus the top margin rather
        ' than just below the label.
        With cl
            .top = mA4_たて_height + mA4_上端_top
            .left = mA4_左端_left + 80
            .width = 800
            .height = 40
            .NoFrame = True
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "備考　この用紙は、日本工業規格A列4番とすること。"
        End With

    End Sub
    ''' <summary>
    ''' Records must arrive ordered by 出力対象年月, because a month boundary is seen only when the value
    ''' differs from the previous record. A month that appears in two separate runs produces two
    ''' sets of pages. Empty input leaves pdList as a new empty list and adds nothing to
    ''' pdListOfList.
    ''' </summary>
    Public Sub Print様式第二(ByVal i医療請求データリスト As List(Of cデータ_医療_保険請求), ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        Dim i As Integer, 処理件数 As Integer
        Dim List月ごと As New List(Of cデータ_医療_保険請求)
        Dim 前回出力対象年月 As Integer
        Dim i対象年月別_医療請求データリスト As List(Of cデータ_医療_保険請求)

        前回出力対象年月 = 0 : 処理件数 = 0
        pdList = New List(Of c印刷_Cell)
        For Each wdata As cデータ_医療_保険請求 In i医療請求データリスト
            ' The run is flushed before the current record is added. m_集計2Print様式第二 clears the
            ' list it receives, which empties List月ごと so the next month starts fresh. Example: for
            ' months 202301, 202301, 202302, the third record flushes the first two, is added, and
            ' then, being last, is flushed alone.
            If 0 < 処理件数 AndAlso 前回出力対象年月 <> wdata.出力対象年月 Then
                m_集計2Print様式第二(List月ごと, pdList, pdListOfList)
            End If
            List月ごと.Add(wdata)
            前回出力対象年月 = wdata.出力対象年月
            処理件数 += 1
            ' The last record has no successor to trigger the change test, so the final run is
            ' flushed here.
            If 処理件数 = i医療請求データリスト.Count Then
                m_集計2Print様式第二(List月ごと, pdList, pdListOfList)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Pages are cut on an insurer key, not on the raw number. For 退職者 the first two characters are
    ''' dropped. A designated city that bills as one is mapped to the city's number, so several
    ''' wards share one page.
    ''' </summary>
    Private Sub m_集計2Print様式第二(ByVal i対象年月別_医療請求データリスト As List(Of cデータ_医療_保険請求), ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        Dim i As Integer
        Dim 処理件数 As Integer, w前回保険者番号 As String, w保険者番号 As String
        Dim List保険者名ごと As List(Of cデータ_医療_保険請求)

        List保険者名ごと = 医療請求_集計.保険者番号でソート(i対象年月別_医療請求データリスト)
        ' Clearing the argument is what resets the caller's month buffer; List保険者名ごと is the list
        ' iterated below.
        i対象年月別_医療請求データリスト.Clear()

        Dim w前回のデータ As cデータ_医療_保険請求
        ' data国保公費 holds eight slots, filled below by insurance type and 本人_家族. data公費 has 101
        ' slots indexed by the first two digits of a public-expense payer number, so any two-digit
        ' value 0–99 fits.
        Dim data国保公費(7) As 医療請求様式データ, data公費(100) As 医療請求様式データ
        For i = 0 To data国保公費.Length - 1
            data国保公費(i) = New 医療請求様式データ
        Next i

        For i = 0 To data公費.Length - 1
            data公費(i) = New 医療請求様式データ
        Next i

        処理件数 = 0
        w前回のデータ = New cデータ_医療_保険請求
        w保険者番号 = ""
        w前回保険者番号 = ""
        For Each w一人のデータ As cデータ_医療_保険請求 In List保険者名ごと
            If w一人のデータ.保険種類 = "退職者" Then
                w保険者番号 = Mid(w一人のデータ.保険者番号, 3)
            Else
                w保険者番号 = w一人のデータ.保険者番号
            End If
            Dim b_決まり As Boolean = False
            If c医療_請求_利用者情報.c医療_政令指定都市.f_Is市で一つの請求書にする政令指定都市(w保険者番号) Then
                w保険者番号 = c医療_請求_利用者情報.c医療_政令指定都市.f_Find番号_政令指定都市(w保険者番号)
            End If

            ' A change is only possible from the second record on; the first record just starts
            ' the group.
            If 0 <> 処理件数 Then
                If w前回保険者番号 <> w保険者番号 Then
                    b_決まり = True
                Else
                    b_決まり = False
                End If
            Else
                b_決まり = False
            End If


            ' The finished group's page is printed from w前回のデータ, its last record, which supplies
            ' header fields such as month, station and insurer. Example: with keys A, A, B, the
            ' third record prints the A page from the second record and clears the totals. The B
            ' record then starts new totals.
            If b_決まり Then
                Print様式第二_Header(w前回のデータ, pdList)
                Print様式第二_Detail(w前回のデータ, pdList, data国保公費, data公費)
                Print様式第二_Footer(w前回のデータ, pdList)
                pdListOfList.Add(pdList)
                pageカウント += 1
                For i = 0 To data国保公費.Length - 1
                    data国保公費(i).clear()
                Next i

                For i = 0 To data公費.Length - 1
                    data公費(i).clear()
                Next i

                pdList = New List(Of c印刷_Cell)

            End If

            Dim f公費負担者番号1 As Integer, f公費負担者番号2 As Integer, f公費負担者番号3 As Integer
            ' A record with no first payer number adds nothing to data公費, even if the second field
            ' is filled.
            If w一人のデータ.公費負担者番号(0) <> "" Then
                f公費負担者番号1 = fc.ToInt(Mid(w一人のデータ.公費負担者番号(0), 1, 2), False)
                If "" = w一人のデータ.公費負担者番号(1) Then
                    data公費(f公費負担者番号1).add公費(w一人のデータ.実日数_公費１, w一人のデータ.請求金額_公費１, w一人のデータ.負担金額_公費１)
                Else
                    f公費負担者番号2 = fc.ToInt(Mid(w一人のデータ.公費負担者番号(1), 1, 2), False)
                    ' Two payer numbers with the same leading two digits fall into one slot, so
                    ' their days, billed amounts and burdens are summed and added once. Different
                    ' leading digits add each number's figures to its own slot.
                    If f公費負担者番号1 = f公費負担者番号2 Then

                        data公費(f公費負担者番号1).add公費(w一人のデータ.実日数_公費１ + w一人のデータ.実日数_公費２, w一人のデータ.請求金額_公費１ + w一人のデータ.請求金額_公費２, w一人のデータ.負担金額_公費１ + w一人のデータ.負担金額_公費２)
                    Else

                        data公費(f公費負担者番号1).add公費(w一人のデータ.実日数_公費１, w一人のデータ.請求金額_公費１, w一人のデータ.負担金額_公費１)
                        data公費(f公費負担者番号2).add公費(w一人のデータ.実日数_公費２, w一人のデータ.請求金額_公費２, w一人のデータ.負担金額_公費２)
                    End If
                End If
            End If

            ' 国保 records go to slots 0–3 by 本人_家族, and other 本人_家族 values are not added. 退職者
            ' records go to slot 5 for 家族, 6 for ６歳 and 4 for any other value. Other insurance
            ' types add only to data公費.
            If w一人のデータ.保険種類 = "国保" Then
                Select Case w一人のデータ.本人_家族
                    Case "高齢"
                        data国保公費(0).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                    Case "高齢７"
                        data国保公費(1).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                    Case "本人", "家族"
                        data国保公費(2).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                    Case "６歳"
                        data国保公費(3).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                End Select
            ElseIf w一人のデータ.保険種類 = "退職者" Then
                Select Case w一人のデータ.本人_家族
                    Case "家族"
                        data国保公費(5).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                    Case "６歳"
                        data国保公費(6).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                    Case Else
                        data国保公費(4).add(w一人のデータ.実日数_保険, w一人のデータ.請求金額_保険, w一人のデータ.様式記載用_負担額)
                End Select

            End If

            処理件数 += 1
            ' The last record closes its own group, so its page is printed from the current
            ' record. Accumulators are cleared and pdList replaced as in the change branch.
            If 処理件数 = List保険者名ごと.Count Then

                Print様式第二_Header(w一人のデータ, pdList)
                Print様式第二_Detail(w一人のデータ, pdList, data国保公費, data公費)
                Print様式第二_Footer(w一人のデータ, pdList)
                pdListOfList.Add(pdList)
                pageカウント += 1
                For i = 0 To data国保公費.Length - 1
                    data国保公費(i).clear()
                Next i

                For i = 0 To data公費.Length - 1
                    data公費(i).clear()
                Next i

                pdList = New List(Of c印刷_Cell)
            Else
                ' The previous record and key are kept only while more records follow.
                w前回のデータ = w一人のデータ
                w前回保険者番号 = w保険者番号
            End If
        Next
    End Sub
    ''' <summary>
    ''' Lays out the header of one form-two page. Most cells are placed by copying the previous one
    ''' right or down, so reordering blocks shifts everything after them.
    ''' </summary>
    Private Sub Print様式第二_Header(ByVal i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim cl As New c印刷_Cell

        cl = New c印刷_Cell(pdList)

        ' A full-page frame running from the top margin down to the page height.
        With cl
            .top = mA4_上端_top
            .left = mA4_左端_left
            .width = mA4_たて_width
            .height = mA4_たて_height - mA4_上端_top
            .NoFrame = False
            .FrameBold = 8
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.同位置)
        With cl
            .top = mA4_上端_top + 20
            .left = mA4_左端_left
            .width = 80
            .height = 40
            .NoFrame = True
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The billing month: the integer 出力対象年月 is turned into the first day of that month and
            ' printed in Japanese era year-month form, followed by 分.
            .Text1 = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i医療請求データリスト.出力対象年月), False) & "分"
        End With

        ' Keeps the month cell so the left column can resume below it after the title and side
        ' label are placed to the right.
        Dim cl注意書き As c印刷_Cell = cl

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.右)

        With cl
            .width = 760
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "訪問看護療養費請求書"
        End With


        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.右)
        ' top and left are reset, so this label sits at the right page edge rather than beside the
        ' title; its four lines read vertically.
        With cl
            .top = mA4_上端_top
            .left = mA4_たて_width
            .width = 60
            .height = 4 * 45
            .NoFrame = True
            .FontSet(11, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "様" & vbCrLf & "式" & vbCrLf & "第" & vbCrLf & "二"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With

        ' A 20-high blank spacer under the month cell, before the 保険者 row.
        cl = cl注意書き.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cl
            .height = 20
            .Text1 = ""
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cl
            .width = 180
            .height = 40
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .NoFrame = True
            .Text1 = "保  険  者"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cl
            .left = mA4_左端_left + 1000
            .width = 240
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "ステーションコード"
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cl
            .width = 500
            .height = 20
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = i医療請求データリスト.都道府県番号 & " - " & i医療請求データリスト.訪問看護ステーションコード
            .WithUnderLine = 4
        End With

        Dim w保険者名 As String
        Dim w保険者番号 As String

        ' Copied at the same position, then moved back to the left margin for the addressee line.
        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.同位置)


        With cl
            .left = mA4_左端_left
            .width = 600
            .height = 40
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.各段下詰め
            .Text1 = "　"
            w保険者名 = i医療請求データリスト.保険者名
            w保険者番号 = ""

            ' Here 退職者 numbers take six characters starting at the third, while page grouping
            ' takes everything from the third. The designated-city mapping then replaces both the
            ' number and the name.
            If i医療請求データリスト.保険種類 = "退職者" Then
                w保険者番号 = Mid(i医療請求データリスト.保険者番号, 3, 6)
            Else
                w保険者番号 = i医療請求データリスト.保険者番号
            End If

            If c医療_請求_利用者情報.c医療_政令指定都市.f_Is市で一つの請求書にする政令指定都市(w保険者番号) Then
                w保険者番号 = c医療_請求_利用者情報.c医療_政令指定都市.f_Find番号_政令指定都市(w保険者番号)
                w保険者名 = c医療_請求_利用者情報.c医療_政令指定都市.f_Find都市名_政令指定都市(w保険者番号)
            End If
            ' m請求先_様式二 selects number, name or both. Any other value leaves only the leading
            ' full-width space before 殿.
            If "両方" = m請求先_様式二 Then
                .Text1 = .Text1 & " " & w保険者番号 & " " & w保険者名
            ElseIf "保険者番号" = m請求先_様式二 Then
                .Text1 = .Text1 & " " & w保険者番号
            ElseIf "保険者名" = m請求先_様式二 Then
                .Text1 = .Text1 & " " & w保険者名
            End If

            .Text1 = .Text1 & "  殿"
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cl
            .left = 350
            .width = 350
            .Text1 = "下記のとおり請求する。"
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cl
            .left = mA4_左端_left + 750
            .width = 270
            .height = 4 * 22.5
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .Text1 = "訪問看護ステーション  "
            .Text2 = "の所在地および名称    "
        End With

        Dim j As Integer
        Dim strステーション住所(1) As String
        Dim totalステーション住所 As Integer
        totalステーション住所 = 2
        Dim ステーション住所 As String
        ステーション住所 = i医療請求データリスト.訪問看護ステーションの住所地_都道府県 & i医療請求データリスト.訪問看護ステーションの住所地_市区町村 & i医療請求データリスト.訪問看護ステーションの住所地
        ' The address prints in at most two lines of 一行あたりの文字数_ステーション住所 characters. With a second
        ' address line, line one is the combined address cut to that width and line two is the
        ' second address cut the same way. Any overflow of the first line is dropped.
        If "" <> i医療請求データリスト.訪問看護ステーションの住所地2 Then

            strステーション住所(0) = Mid(ステーション住所, 1, 一行あたりの文字数_ステーション住所)
            strステーション住所(1) = Mid(i医療請求データリスト.訪問看護ステーションの住所地2, 1, 一行あたりの文字数_ステーション住所)

        Else
            ' LenB is compared against twice the character count, so the single-line limit is in
            ' byte units. A longer address is wrapped by MakeSentence, and its pieces at indices 1
            ' and 2 are used.
            If s文字関係.LenB(ステーション住所) > 一行あたりの文字数_ステーション住所 * 2 Then
                strステーション住所(0) = MakeSentence(ステーション住所, 一行あたりの文字数_ステーション住所, vbCrLf, False)(1)
                strステーション住所(1) = MakeSentence(ステーション住所, 一行あたりの文字数_ステーション住所, vbCrLf, False)(2)
            Else
                totalステーション住所 = 1
                strステーション住所(0) = ステーション住所
            End If
        End If


        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.右)
        Dim c印刷セル住所 As c印刷_Cell
        ' Each pass styles the current cell as one address line and copies it downward. After the
        ' loop, cl is the cell below the last address line; it receives the corporate name,
        ' station name and phone.
        For j = 0 To totalステーション住所 - 1

            c印刷セル住所 = cl
            With c印刷セル住所
                .FontSet(6, "ＭＳ ゴシック", False, False)
                .Text1 = strステーション住所(j)
                .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .width = 700
                .height = 30
                .BackColor = Color.White
                .NoFrame = True

            End With
            cl = cl.CellCopy(cl, pdList, en.印刷セル_コピー方向.下, 1)
        Next

        With cl
            .width = 800
            .height = 60
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .FontSet(6, "ＭＳ ゴシック", False, False)
            ' Names are shortened with PropLog.midByte to 50 so they fit the 800-wide cell.
            .Text1 = PropLog.midByte(i医療請求データリスト.法人名, 50)
            .Text2 = PropLog.midByte(i医療請求データリスト.訪問看護ステーションの名称, 50)

            ' The TEL prefix is printed only when a number exists; otherwise the third text line
            ' is blank.
            If "" <> i医療請求データリスト.訪問看護ステーションのTEL Then
                .Text3 = "TEL " & i医療請求データリスト.訪問看護ステーションのTEL
            Else
                .Text3 = ""
            End If
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With cl
            .left = mA4_左端_left + 750
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .width = 700
            .height = 40
            .TextAlignV = en.印刷セル_テキスト印刷位置.各段下詰め

            ' The label and the operator name together are cut to 58 by PropLog.midByte.
            .Text1 = PropLog.midByte("指定訪問看護事業者氏名  " & i医療請求データリスト.事業者氏名, 58)
        End With

        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cl
            .width = 200
            .Text1 = ""
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央

        End With

        ' Copied to the right, then left is reset to the left margin, so the date cell lands in
        ' the left column on the same row.
        cl = cl.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With cl
            .left = mA4_左端_left
            .width = 340
            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The Tag marks this cell as holding the print-day date.
            .Tag = "当日"
        End With

    End Sub
End Class
