' Builds the print cells for the two pages of the 様式第一 medical-insurance claim form, with one pair
' of pages for each output year-month. Print様式第一 reads the claim records in list order and totals
' days, amounts and burdens into arrays keyed by insurer-number or public-expense-number prefixes.
' Whenever the month changes, and after the last record, it passes those totals to the page-one
' and page-two header, detail and footer builders. Each finished page's cell list is appended to
' pdListOfList, and pageカウント rises by one per page. The class field 社保_リアルな請求金額 is summed across a
' month's records and reset once that month's pages are built.
Option Explicit On
Imports FCLib
Imports FcLib.fc.d日付関係
Imports FCLib.PropLog

Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

#Region "印刷処理"

#Region "印刷処理用の固有メソッド"

    ''' <summary>
    ''' Records must arrive grouped by 出力対象年月, because a month is flushed as soon as the next
    ''' record's month differs; a month that reappears later gets separate pages. pdListOfList must
    ''' already exist, since pages are only added to it. An empty list produces no pages.
    ''' </summary>
    Public Sub Print様式第一(i医療請求データリスト As List(Of cデータ_医療_保険請求), ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        ' Category accumulators are indexed by the two-digit insurer-number prefix, plus 100 for
        ' the work-related cases, so the highest slot used is 199, within 205.
        Dim 予備データ(205) As 医療請求様式データ
        Dim 本人(205) As 医療請求様式データ
        Dim 高７(205) As 医療請求様式データ
        Dim 家族(205) As 医療請求様式データ
        Dim 六歳(205) As 医療請求様式データ

        For i = 0 To 予備データ.Length - 1
            予備データ(i) = New 医療請求様式データ
            本人(i) = New 医療請求様式データ
            高７(i) = New 医療請求様式データ
            家族(i) = New 医療請求様式データ
            六歳(i) = New 医療請求様式データ
        Next

        ' Public-expense accumulators are indexed by the two-digit law code at the start of a
        ' 公費負担者番号 (0 to 99), except 公費A, which is filled in sequence through pdCI.
        Dim 予備公費(110) As 医療請求様式データ
        Dim 公費A(110) As 医療請求様式データ
        Dim 公費B(110) As 医療請求様式データ
        For i = 0 To UBound(予備公費)
            予備公費(i) = New 医療請求様式データ
            公費A(i) = New 医療請求様式データ
            公費B(i) = New 医療請求様式データ
        Next
        ' c(lower code, higher code) collects the 公費A start positions of records billed under two
        ' different public-expense codes, so page two can look up each pair by its code
        ' combination.
        Dim c(110, 110) As List(Of Integer)
        For i = 0 To UBound(c, 1)
            For j = 0 To UBound(c, 1)
                c(i, j) = New List(Of Integer)
            Next
        Next

        ' Next free slot in 公費A. Each two-code record uses two consecutive slots, so the 111 slots
        ' hold 55 such records per month.
        Dim pdCI As Integer = 0
        ' Holds the previous record. The empty starting instance is never printed, because the
        ' month check is skipped while index is 0.
        Dim jb1 As New cデータ_医療_保険請求
        社保_リアルな請求金額 = 0

        Dim index As Integer = 0
        pdList = New List(Of c印刷_Cell)

        For Each cfi As cデータ_医療_保険請求 In i医療請求データリスト

            ' A month change flushes the previous month using jb1 before the current record is
            ' accumulated, so the current record starts the new month's totals.
            If index <> 0 AndAlso jb1.出力対象年月 <> cfi.出力対象年月 Then
                Call Print様式第一_P1_Header(jb1, pdList)
                Call Print様式第一_P1_Detail(jb1, pdList, 本人, 高７, 家族, 六歳, 予備データ)
                Call Print様式第一_P1_Footer(jb1, pdList)
                pdListOfList.Add(pdList)
                pageカウント += 1

                ' Page two receives the combined total of the five category arrays, alongside the
                ' public-expense arrays and the pair index c.
                pdList = New List(Of c印刷_Cell)
                Call Print様式第一_P2_Header(jb1, pdList)
                Dim 合計データ As 医療請求様式データ = 医療請求様式データ.get合計_医保(本人, 高７, 家族, 六歳, 予備データ)
                Call Print様式第一_P2_Detail(jb1, pdList, 予備公費, 公費A, 公費B, 合計データ, c)
                Call Print様式第一_P2_Footer(jb1, pdList)

                pdListOfList.Add(pdList)
                pageカウント += 1

                ' The accumulators are cleared in place, the pair lists in c are replaced, and
                ' pdCI restarts so the next month refills 公費A from slot 0.
                For i As Integer = 0 To UBound(本人)
                    本人(i).clear()
                    高７(i).clear()
                    家族(i).clear()
                    六歳(i).clear()
                    予備データ(i).clear()
                Next
                For i As Integer = 0 To UBound(公費A)
                    公費A(i).clear()
                    予備公費(i).clear()
                    公費B(i).clear()
                Next
                For i As Integer = 0 To UBound(c, 1)
                    For j = 0 To UBound(c, 1)
                        c(i, j) = New List(Of Integer)
                    Next
                Next
                pdCI = 0
                pdList = New List(Of c印刷_Cell)
                社保_リアルな請求金額 = 0

            End If


            Dim kou1 As Int32 = 0
            Dim kou2 As Int32 = 0
            Dim hoken As Int32 = 0
            ' InStr looks for 保険種類 inside "社保". When it is not found, the record is handled as
            ' public-expense only and nothing is added to the category arrays.
            If InStr("社保", cfi.保険種類) = 0 Then

                ' When a second number is present, the first two characters of each number become
                ' the law codes kou1 and kou2.
                If cfi.公費負担者番号(1) <> "" Then
                    kou1 = fc.ToInt(Mid(cfi.公費負担者番号(0), 1, 2), False)
                    kou2 = fc.ToInt(Mid(cfi.公費負担者番号(1), 1, 2), False)
                    ' Both numbers share a law code, so their days, amounts and burdens are merged
                    ' into one 公費B slot and the overlap amount is not subtracted.
                    If kou1 = kou2 Then
                        社保_リアルな請求金額 += cfi.請求金額_公費１ + cfi.請求金額_公費２
                        With 公費B(kou1)
                            Call .add公費(cfi.実日数_公費１ + cfi.実日数_公費２, cfi.請求金額_公費１ + cfi.請求金額_公費２, cfi.負担金額_公費１ + cfi.負担金額_公費２)
                        End With
                    Else
                        社保_リアルな請求金額 += cfi.請求金額_公費１ + cfi.請求金額_公費２ - cfi.金額_重複分のみ_公費
                        ' The pair is stored with the lower code first. Example: kou1 = 54, kou2 =
                        ' 12 and pdCI = 4 give c(12, 54) containing 4, 公費A(4) holding the 公費２
                        ' figures, 公費A(5) holding the 公費１ figures, and pdCI ending at 6.
                        If kou1 > kou2 Then
                            c(kou2, kou1).Add(pdCI)
                            Call 公費A(pdCI).add公費(cfi.実日数_公費２, cfi.請求金額_公費２, cfi.負担金額_公費２)
                            pdCI += 1
                            Call 公費A(pdCI).add公費(cfi.実日数_公費１, cfi.請求金額_公費１, cfi.負担金額_公費１)
                            pdCI += 1
                        Else
                            c(kou1, kou2).Add(pdCI)
                            Call 公費A(pdCI).add公費(cfi.実日数_公費１, cfi.請求金額_公費１, cfi.負担金額_公費１)
                            pdCI += 1
                            Call 公費A(pdCI).add公費(cfi.実日数_公費２, cfi.請求金額_公費２, cfi.負担金額_公費２)
                            pdCI += 1
                        End If
                    End If
                ElseIf cfi.公費負担者番号(0) <> "" Then
                    ' With a single public-expense number, its figures go to that law code's slot
                    ' in 公費B.
                    kou1 = fc.ToInt(Mid(cfi.公費負担者番号(0), 1, 2), False)
                    Call 公費B(kou1).add公費(cfi.実日数_公費１, cfi.請求金額_公費１, cfi.負担金額_公費１)
                    社保_リアルな請求金額 += cfi.請求金額_公費１
                End If
            Else
                ' The insurer prefix picks the category slot. For example, a 保険者番号 starting "02"
                ' with 職務上の理由 "1.職上" goes to slot 102, and one starting "31" with "2.下３" goes to
                ' slot 131.
                hoken = fc.ToInt(cfi.保険者番号.Substring(0, 2), False)
                Select Case hoken
                    Case 2
                        If cfi.職務上の理由 = "1.職上" Then hoken += 100

                    Case 31, 32, 33, 34 '下３
                        If cfi.職務上の理由 = "2.下３" Then hoken += 100
                End Select

                ' Without public expense, the insurance claim amount is counted in full.
                If "" = cfi.公費負担者番号(0) Then
                    社保_リアルな請求金額 += cfi.請求金額_保険
                Else
                    ' Records with any public-expense number are totalled in category slot 0,
                    ' whatever their insurer prefix.
                    hoken = 0
                    kou1 = fc.ToInt(Mid(cfi.公費負担者番号(0), 1, 2), False)
                    ' Two numbers with the same code merge into one 予備公費 slot; different codes
                    ' each go to their own slot.
                    If cfi.公費負担者番号(1) <> "" Then
                        kou2 = fc.ToInt(Mid(cfi.公費負担者番号(1), 1, 2), False)
                        If kou1 = kou2 Then
                            Call 予備公費(kou1).add公費(cfi.実日数_公費１ + cfi.実日数_公費２, cfi.請求金額_公費１ + cfi.請求金額_公費２, cfi.負担金額_公費１ + cfi.負担金額_公費２)
                            社保_リアルな請求金額 += cfi.請求金額_公費１ + cfi.請求金額_公費２
                        Else
                            With 予備公費(kou1)
                                Call .add公費(cfi.実日数_公費１, cfi.請求金額_公費１, cfi.負担金額_公費１)
                                予備公費(kou2).add公費(cfi.実日数_公費２, cfi.請求金額_公費２, cfi.負担金額_公費２)
                                ' The month's real billed amount takes the larger of the insurance
                                ' claim and the public-expense claims net of their overlap.
                                ' Example: insurance 8000 against 5000 + 4000 − 2000 = 7000 adds
                                ' 8000.
                                If cfi.請求金額_保険 > cfi.請求金額_公費１ + cfi.請求金額_公費２ - cfi.金額_重複分のみ_公費 Then
                                    社保_リアルな請求金額 += cfi.請求金額_保険
                                Else
                                    社保_リアルな請求金額 += cfi.請求金額_公費１ + cfi.請求金額_公費２ - cfi.金額_重複分のみ_公費
                                End If
                            End With
                        End If
                    Else
                        ' The same rule applies with one public-expense number. Example: insurance
                        ' 6000 against 公費１ 9000 adds 9000.
                        If cfi.請求金額_保険 > cfi.請求金額_公費１ Then
                            社保_リアルな請求金額 += cfi.請求金額_保険
                        Else
                            社保_リアルな請求金額 += cfi.請求金額_公費１
                        End If
                        With 予備公費(kou1)
                            Call .add公費(cfi.実日数_公費１, cfi.請求金額_公費１, cfi.負担金額_公費１)
                        End With
                    End If
                End If

                ' 本人_家族 selects which of the five category arrays receives the insurance days,
                ' amount and 様式記載用_負担額 at slot hoken. Any other value adds nothing.
                Select Case cfi.本人_家族
                    Case "高齢"
                        本人(hoken).add(cfi.実日数_保険, cfi.請求金額_保険, cfi.様式記載用_負担額)
                    Case "高齢７"
                        高７(hoken).add(cfi.実日数_保険, cfi.請求金額_保険, cfi.様式記載用_負担額)
                    Case "本人"
                        家族(hoken).add(cfi.実日数_保険, cfi.請求金額_保険, cfi.様式記載用_負担額)
                    Case "家族"
                        六歳(hoken).add(cfi.実日数_保険, cfi.請求金額_保険, cfi.様式記載用_負担額)
                    Case "６歳"
                        予備データ(hoken).add(cfi.実日数_保険, cfi.請求金額_保険, cfi.様式記載用_負担額)
                End Select
            End If

            index += 1

            '最終ループ
            If index = i医療請求データリスト.Count Then
                ' After the last record, its own month is flushed using cfi. If that record began
                ' a new month, the previous month was already flushed above, so both months
                ' appear.
                pdList = New List(Of c印刷_Cell)
                Call Print様式第一_P1_Header(cfi, pdList)
                Call Print様式第一_P1_Detail(cfi, pdList, 本人, 高７, 家族, 六歳, 予備データ)
                Call Print様式第一_P1_Footer(cfi, pdList)
                pdListOfList.Add(pdList)
                pageカウント += 1

                pdList = New List(Of c印刷_Cell)
                Call Print様式第一_P2_Header(cfi, pdList)
                Dim 合計データ As 医療請求様式データ = 医療請求様式データ.get合計_医保(本人, 高７, 家族, 六歳, 予備データ)
                Call Print様式第一_P2_Detail(cfi, pdList, 予備公費, 公費A, 公費B, 合計データ, c)
                Call Print様式第一_P2_Footer(cfi, pdList)
                pdListOfList.Add(pdList)
                pageカウント += 1
                社保_リアルな請求金額 = 0
            End If

            ' The current record becomes the comparison point for the next record's month check.
            jb1 = cfi
        Next


    End Sub

    ''' <summary>
    ''' Each new cell is derived from an earlier one with CellCopy, and each With block then sets
    ''' only the properties that differ for that cell.
    ''' </summary>
    Private Sub Print様式第一_P1_Header(i医療請求データリスト As cデータ_医療_保険請求, ByRef pdList As List(Of c印刷_Cell))
        Dim pd1 As New c印刷_Cell
        pd1 = New c印刷_Cell(pdList)
        'ヘッダー全体
        With pd1
            ' The first cell is a framed box covering the A4 area, with FrameBold 8 for a heavy
            ' border.
            .top = mA4_上端_top
            .left = mA4_左端_left
            .width = mA4_たて_width
            .height = mA4_たて_height
            .NoFrame = False
            .FrameBold = 8
        End With
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.改行)

        'ヘッダー
        With pd1
            .top = mA4_上端_top + 20
            .left = mA4_左端_left
            .width = 80
            .height = 40
            .NoFrame = True
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_上揃え
            ' 出力対象年月 is converted to the first day of that month and printed as a Japanese-era
            ' year and month followed by 分.
            .Text1 = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i医療請求データリスト.出力対象年月), False) & "分"
        End With

        ' pd_左 keeps the date cell so the station-code cells can be placed from it after the
        ' vertical form label is built.
        Dim pd_左 As c印刷_Cell = pd1
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        'ヘッダー
        With pd1
            .width = 780
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_中揃え
            .Text1 = "訪問看護療養費請求書"
        End With

        'ヘッダー
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With pd1
            .top = mA4_上端_top
            .left = mA4_たて_width
            .width = 60
            .height = 180
            .NoFrame = True
            .FontSet(11, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_上揃え
            ' vbCrLf between each character stacks the form name vertically in the narrow cell at
            ' the right edge.
            .Text1 = "様" & vbCrLf & "式" & vbCrLf & "第" & vbCrLf & "一"
        End With


        pd1 = pd_左.CellCopy(pdList, en.印刷セル_コピー方向.右)
        'ヘッダー
        With pd1
            .left = mA4_左端_left + 1000
            .width = 360
            .height = 60
            .FontSet(8, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_上揃え
            .Text1 = "ステーションコード"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        'ヘッダー
        With pd1
            .width = 600
            .height = 30
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_中揃え
            .Text1 = i医療請求データリスト.都道府県番号 & " - " & i医療請求データリスト.訪問看護ステーションコード
            .WithUnderLine = 4
        End With


        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.改行)
        'ヘッダー
        With pd1
            .left = mA4_左端_left
            .width = 400
            .height = 40
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_中揃え
            .TextAlignV = en.印刷セル_テキスト印刷位置.上揃え
            .Text1 = "            別　記  殿"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With pd1
            .left = mA4_左端_left + 750
            .width = 270
            .height = 90
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_上揃え
            .TextAlignV = en.印刷セル_テキスト印刷位置.下揃え
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .Text1 = "訪問看護ステーション    "
            .Text2 = "の所在地および名称      "
        End With

        ' line is the number of address lines printed, and str holds their text.
        Dim line As Integer = 2
        Dim str(1) As String
        Dim a As String = i医療請求データリスト.訪問看護ステーションの住所地_都道府県 + i医療請求データリスト.訪問看護ステーションの住所地_市区町村 + i医療請求データリスト.訪問看護ステーションの住所地

        ' When a second address field exists, the first line is the combined prefecture, city and
        ' address, and the second is 住所地2; each is cut to 一行あたりの文字数_ステーション住所 characters.
        If "" <> i医療請求データリスト.訪問看護ステーションの住所地2 Then
            str(0) = Mid(a, 1, 一行あたりの文字数_ステーション住所)
            str(1) = Mid(i医療請求データリスト.訪問看護ステーションの住所地2, 1, 一行あたりの文字数_ステーション住所)
        Else
            ' Otherwise, the combined address is split with MakeSentence only when its LenB
            ' exceeds twice the per-line count, and elements 1 and 2 of the result become the two
            ' lines.
            If fc.s文字関係.LenB(a) > 一行あたりの文字数_ステーション住所 * 2 Then
                str(0) = m印刷処理.MakeSentence(a, 一行あたりの文字数_ステーション住所, vbCrLf, False)(1)
                str(1) = m印刷処理.MakeSentence(a, 一行あたりの文字数_ステーション住所, vbCrLf, False)(2)
            Else
                ' Shorter text prints as a single line.
                line = 1
                str(0) = a
            End If
        End If
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        ' One cell is made per address line. The copy left after the loop becomes the name cell
        ' below.
        For i = 0 To line - 1
            With pd1
                .FontSet(6, "ＭＳ ゴシック", False, False)
                .Text1 = str(i)
                .TextAlignV = en.印刷セル_テキスト印刷位置.下揃え
                .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_上揃え
                .width = 700
                .height = 30
                .BackColor = Color.White
                .NoFrame = True
            End With
            pd1 = pd1.CellCopy(pd1, pdList, en.印刷セル_コピー方向.右, 1)
        Next
        With pd1
            .width = 800
            .height = 60
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_上揃え
            .FontSet(6, "ＭＳ ゴシック", False, False)
            ' 法人名 and the station name are cut by midByte to 64. The TEL line gets its label only
            ' when a number is present, so an empty number prints blank.
            .Text1 = midByte(i医療請求データリスト.法人名, 64)
            .Text2 = midByte(i医療請求データリスト.訪問看護ステーションの名称, 64)
            If "" <> i医療請求データリスト.訪問看護ステーションのTEL Then
                .Text3 = "TEL " & i医療請求データリスト.訪問看護ステーションのTEL
            Else
                .Text3 = ""
            End If
            .BackColor = Color.White
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.右)

        With pd1
            .left = mA4_左端_left + 750
            .width = 700
            .height = 40
            .FontSet(7, "ＭＳ ゴシック", False, False)
            .TextAlignV = en.印刷セル_テキスト印刷位置.中揃え
            ' The label and the operator name are cut together by midByte to 58.
            .Text1 = midByte("指定訪問看護事業者氏名  " & i医療請求データリスト.事業者氏名, 58)
        End With
        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        'ヘッダー
        With pd1
            .width = 200
            .Text1 = ""
            .FontSet(10, "ＭＳ ゴシック", False, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左揃え_中揃え
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.改行)
        'ヘッダー
        With pd1
            .left = mA4_左端_left + 40
            .width = 350
            .FontSet(9, "ＭＳ ゴシック", False, False)
            .TextAlignV = en.印刷セル_テキスト印刷位置.中揃え
            .Text1 = "下記のとおり請求します。"
        End With

        pd1 = pd1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        'ヘッダー
        With pd1
            .width = 300
            ' Today's date in the Japanese era; the cell is tagged "当日".
            .Text1 = fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False)
            .Tag = "当日"
        End With

    End Sub

#End Region '#Region "印刷処理用の固有メソッド"

#End Region '#Region "印刷処理"


End Class
