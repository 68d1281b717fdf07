''' <summary>
''' Lays out the 様式第一 or 様式第一の二 claim summary page as a list of c印刷_Cell boxes. Print様式1_DoPrint
''' folds the cRecord list into one cPrintData様式1 and draws the shared header. It then picks the
''' detail tables from myRecord.交換情報識別番号 (7111 or 7113) and appends the finished cell list to
''' PrintDataListOfList. The detail methods build each table by chaining CellCopy calls from anchor
''' cells (区分 label, 件数 cell, サービス費用 heading) that are reassigned row by row, adding up row heights
''' so the bold outer frames can be drawn last. myRecord.年月 and the service month in the data decide
''' which 公費 rows are drawn.
''' </summary>
Public Class cPirntModule_様式第一
    ''' <summary>
    ''' Record given at construction. Its 交換情報識別番号 selects which form is drawn and its 年月 gates the
    ''' 54, 57 and some 特定入所者 rows, so it must be set before any Print method runs.
    ''' </summary>
    Public myRecord As cListRecord
    Sub New(targetRecord As cListRecord)
        myRecord = targetRecord
    End Sub

    ''' <summary>
    ''' Aggregates all records into one cPrintData様式1 and prints a single page from it. Office
    ''' fields come only from the first record. Per-category figures are assigned with =, so when
    ''' two records share a 法別番号 and 請求情報区分コード the later one wins, while the 合計 and 公費合計 fields are
    ''' summed with += across records. An empty list skips the loop and leaves y as a freshly
    ''' constructed cPrintData様式1.
    ''' </summary>
    Public Sub Print様式1_DoPrint(_MyListOfRecord As List(Of cRecord))
        Dim columnList() As Short
        Dim pDataList As List(Of c印刷_Cell)

        Dim y As cPrintData様式1
        y = New cPrintData様式1
        For i = 0 To _MyListOfRecord.Count - 1
            Dim _MyRecord As cRecord
            _MyRecord = _MyListOfRecord.Item(i)
            ' Only the first record supplies the service month and office details; y is recreated
            ' here, so the instance made before the loop is discarded.
            If i = 0 Then
                y = New cPrintData様式1
                y._サービス提供年月 = _MyRecord._サービス提供年月
                y._事業所番号 = _MyRecord._事業所番号
                y._事業所名称 = _MyRecord._事業所名称
                y.事業所郵便番号 = _MyRecord.事業所郵便番号
                y.事業所住所 = _MyRecord.事業所住所
                y.事業所連絡先 = _MyRecord.事業所連絡先
            End If
            ' Val turns each text amount into a Double: Val("1200") is 1200, Val("") is 0, and Val
            ' stops at the first character that is not part of a number, so "12円" gives 12. This
            ' 00/01 branch is the only 00 branch that also carries the 特定入所者 figures.
            If (_MyRecord.法別番号 = "00") And (_MyRecord.請求情報区分コード = "01") Then
                '法別番号と請求情報区分コードが，00 と　01　ならば
                '2012 02 15 rev
                y.Y1_提供_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_提供_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_提供_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_提供_サービス費用保険請求額 = Val(_MyRecord.サービス費用保険請求額)
                y.Y1_提供_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                y.Y1_提供_サービス費用利用者負担 = Val(_MyRecord.サービス費用利用者負担)

                y.Y1_特定入所者介護サービス費等件数 = Val(_MyRecord.特定入所者介護サービス費等件数)
                y.Y1_特定入所者介護サービス費等費用合計 = Val(_MyRecord.特定入所者介護サービス費等費用合計)
                y.Y1_特定入所者介護サービス費等利用者負担 = Val(_MyRecord.特定入所者介護サービス費等利用者負担)
                y.Y1_特定入所者介護サービス費等公費請求額 = Val(_MyRecord.特定入所者介護サービス費等公費請求額)
                y.Y1_特定入所者介護サービス費等保険請求額 = Val(_MyRecord.特定入所者介護サービス費等保険請求額)
            ElseIf (_MyRecord.法別番号 = "00") And (_MyRecord.請求情報区分コード = "02") Then
                '法別番号と請求情報区分コードが，00 と　02　ならば
                y.Y1_支援_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_支援_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_支援_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_支援_サービス費用保険請求額 = Val(_MyRecord.サービス費用保険請求額)
            ElseIf _MyRecord.法別番号 = "00" And (_MyRecord.請求情報区分コード = "05") Then
                '2013 02 13
                y.Y1_総合事業_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_総合事業_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_総合事業_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_総合事業_サービス費用保険請求額 = Val(_MyRecord.サービス費用保険請求額)
                y.Y1_総合事業_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                y.Y1_総合事業_サービス費用利用者負担 = Val(_MyRecord.サービス費用利用者負担)
            ElseIf (_MyRecord.法別番号 = "00") And (_MyRecord.請求情報区分コード = "06") Then
                y.Y1_介護予防ケアマネ_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_介護予防ケアマネ_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_介護予防ケアマネ_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_介護予防ケアマネ_サービス費用保険請求額 = Val(_MyRecord.サービス費用保険請求額)
                y.Y1_介護予防ケアマネ_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                y.Y1_介護予防ケアマネ_サービス費用利用者負担 = Val(_MyRecord.サービス費用利用者負担)
            End If

            ' Every 00 record is summed into the 合計 fields whatever its 区分 code, including codes
            ' that fill no per-row fields. For example, 00/01 with 費用合計 "1000" and 00/02 with
            ' "300" give Y1_合計_サービス費用費用合計 = 1300. Records of any other 法別番号 add only their 公費
            ' amounts, to the 公費合計 fields that the 公費請求 合計 row prints.
            If _MyRecord.法別番号 = "00" Then
                y.Y1_合計_サービス費用件数 += Val(_MyRecord.サービス費用件数)
                y.Y1_合計_サービス費用単位数 += Val(_MyRecord.サービス費用単位数)
                y.Y1_合計_サービス費用費用合計 += Val(_MyRecord.サービス費用費用合計)
                y.Y1_合計_サービス費用保険請求額 += Val(_MyRecord.サービス費用保険請求額)
                y.Y1_合計_サービス費用公費請求額 += Val(_MyRecord.サービス費用公費請求額)
                y.Y1_合計_サービス費用利用者負担 += Val(_MyRecord.サービス費用利用者負担)

                y.Y1_合計_特定入所者介護サービス費等件数 += Val(_MyRecord.特定入所者介護サービス費等件数)
                y.Y1_合計_特定入所者介護サービス費等費用合計 += Val(_MyRecord.特定入所者介護サービス費等費用合計)
                y.Y1_合計_特定入所者介護サービス費等利用者負担 += Val(_MyRecord.特定入所者介護サービス費等利用者負担)
                y.Y1_合計_特定入所者介護サービス費等公費請求額 += Val(_MyRecord.特定入所者介護サービス費等公費請求額)
                y.Y1_合計_特定入所者介護サービス費等保険請求額 += Val(_MyRecord.特定入所者介護サービス費等保険請求額)
            Else
                y.Y1_公費合計_サービス費用公費請求額 += Val(_MyRecord.サービス費用公費請求額)
                y.Y1_公費合計_特定入所者介護サービス費等公費請求額 += Val(_MyRecord.特定入所者介護サービス費等公費請求額)
            End If
            ' 法別番号 12 records fill the 生保 rows by 区分 code, like the 00 branch but without 保険請求額 or
            ' 利用者負担. Only code 01 also keeps 特定入所者 figures.
            If (_MyRecord.法別番号 = "12") And (_MyRecord.請求情報区分コード = "01") Then
                y.Y1_生保12_提供_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_生保12_提供_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_生保12_提供_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_生保12_提供_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                y.Y1_生保12_特定入所者介護サービス費等件数 = Val(_MyRecord.特定入所者介護サービス費等件数)
                y.Y1_生保12_特定入所者介護サービス費等費用合計 = Val(_MyRecord.特定入所者介護サービス費等費用合計)
                y.Y1_生保12_特定入所者介護サービス費等公費請求額 = Val(_MyRecord.特定入所者介護サービス費等公費請求額)
            ElseIf (_MyRecord.法別番号 = "12") And (_MyRecord.請求情報区分コード = "02") Then
                y.Y1_生保12_支援_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_生保12_支援_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_生保12_支援_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_生保12_支援_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
            ElseIf (_MyRecord.法別番号 = "12") And (_MyRecord.請求情報区分コード = "05") Then
                y.Y1_生保12_総合事業_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_生保12_総合事業_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_生保12_総合事業_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_生保12_総合事業_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
            ElseIf (_MyRecord.法別番号 = "12") And (_MyRecord.請求情報区分コード = "06") Then
                y.Y1_生保12_介護予防ケアマネ_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                y.Y1_生保12_介護予防ケアマネ_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                y.Y1_生保12_介護予防ケアマネ_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                y.Y1_生保12_介護予防ケアマネ_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
            End If
            ' Val makes the match numeric, so " 34" or "034" would also hit Case 34, while "00"
            ' and "12" give 0 and 12 and match no case. 法別番号 34 and 10 share the 結核34 fields,
            ' which feed the row that the detail table labels 10.
            Select Case Val(_MyRecord.法別番号)
                Case 34, 10
                    y.Y1_結核34_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_結核34_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_結核34_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_結核34_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)

                Case 35
                    y.Y1_結核35_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_結核35_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_結核35_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_結核35_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 21
                    y.Y1_障自通院21_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_障自通院21_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_障自通院21_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_障自通院21_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 15
                    y.Y1_障自更生15_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_障自更生15_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_障自更生15_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_障自更生15_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 19
                    y.Y1_原爆一般19_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_原爆一般19_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_原爆一般19_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_原爆一般19_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 51
                    y.Y1_特定疾患51_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_特定疾患51_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_特定疾患51_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_特定疾患51_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 57
                    y.Y1_障害57_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_障害57_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_障害57_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_障害57_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 81
                    y.Y1_被爆者助成81_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_被爆者助成81_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_被爆者助成81_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_被爆者助成81_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 86
                    y.Y1_被爆体験者86_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_被爆体験者86_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_被爆体験者86_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_被爆体験者86_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 87
                    y.Y1_有機ヒ素87_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_有機ヒ素87_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_有機ヒ素87_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_有機ヒ素87_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                Case 88
                    y.Y1_水俣メチル88_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_水俣メチル88_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_水俣メチル88_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_水俣メチル88_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                ' 66, 58 and 25 also keep 特定入所者 figures. Print様式1_Detail shows them in the 特定入所者
                ' column beside those rows in the periods where those rows are not struck through.
                Case 66
                    y.Y1_石綿66_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_石綿66_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_石綿66_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_石綿66_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                    y.Y1_石綿66_特定入所者介護サービス費等件数 = Val(_MyRecord.特定入所者介護サービス費等件数)
                    y.Y1_石綿66_特定入所者介護サービス費等費用合計 = Val(_MyRecord.特定入所者介護サービス費等費用合計)
                    y.Y1_石綿66_特定入所者介護サービス費等公費請求額 = Val(_MyRecord.特定入所者介護サービス費等公費請求額)
                Case 58
                    y.Y1_障害58_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_障害58_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_障害58_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_障害58_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                    y.Y1_障害58_特定入所者介護サービス費等件数 = Val(_MyRecord.特定入所者介護サービス費等件数)
                    y.Y1_障害58_特定入所者介護サービス費等費用合計 = Val(_MyRecord.特定入所者介護サービス費等費用合計)
                    y.Y1_障害58_特定入所者介護サービス費等公費請求額 = Val(_MyRecord.特定入所者介護サービス費等公費請求額)
                Case 25
                    y.Y1_残留法人25_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_残留法人25_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_残留法人25_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_残留法人25_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
                    y.Y1_残留法人25_特定入所者介護サービス費等件数 = Val(_MyRecord.特定入所者介護サービス費等件数)
                    y.Y1_残留法人25_特定入所者介護サービス費等費用合計 = Val(_MyRecord.特定入所者介護サービス費等費用合計)
                    y.Y1_残留法人25_特定入所者介護サービス費等公費請求額 = Val(_MyRecord.特定入所者介護サービス費等公費請求額)
                Case 54
                    y.Y1_難病法54_サービス費用件数 = Val(_MyRecord.サービス費用件数)
                    y.Y1_難病法54_サービス費用単位数 = Val(_MyRecord.サービス費用単位数)
                    y.Y1_難病法54_サービス費用費用合計 = Val(_MyRecord.サービス費用費用合計)
                    y.Y1_難病法54_サービス費用公費請求額 = Val(_MyRecord.サービス費用公費請求額)
            End Select
            _MyRecord = Nothing
        Next
        pDataList = New List(Of c印刷_Cell)

        ReDim columnList(10)
        pDataList = New List(Of c印刷_Cell)
        ' The header is built first so its cells come before the table cells in pDataList. Header
        ' and detail methods each compute their positions from m共通情報.printTop on their own.
        Print様式1_1no2_Header(pDataList, columnList, y)

        ' 7111 draws the 保険請求 and 公費請求 tables of 様式第一, and 7113 draws the 事業費請求 and 公費請求 tables of
        ' 様式第一の二. Any other value leaves only the header on the page.
        If "7111" = myRecord.交換情報識別番号 Then
            Print様式1_Detail(pDataList, columnList, y)
        ElseIf "7113" = myRecord.交換情報識別番号 Then
            Print様式1の2_Detail(pDataList, columnList, y)
        End If

        ' Each call adds exactly one page's cell list to PrintDataListOfList.
        PrintDataListOfList.Add(pDataList)
    End Sub
    ''' <summary>
    ''' Draws the part shared by both forms: title, month boxes, 事業所番号 digit boxes, the office block
    ''' (名称, 所在地, 連絡先), the addressee lines and the claim date. c3 keeps the label cell of the
    ''' current office row so the next label can be copied downward from it while pCell moves
    ''' rightward across the row. yd must already hold the office fields and a サービス提供年月 in YYYYMM
    ''' form.
    ''' </summary>
    Public Sub Print様式1_1no2_Header(ByRef pDataList As List(Of c印刷_Cell),
                              ByRef columnList() As Short,
                              yd As cPrintData様式1)
        Dim subString As String
        Dim myLeft As Short
        If 1 Then
            Dim pHeaderString() As String
            ReDim pHeaderString(0)
            myLeft = 10

            ' Every header cell is placed relative to top, 30 below m共通情報.printTop; the detail
            ' methods use the same base.
            Dim top As Short = m共通情報.printTop + 30
            Dim pCell As c印刷_Cell
            pCell = New c印刷_Cell(pDataList, False, 0, top, 0, 0, Color.White)
            With pCell
                If "7111" = myRecord.交換情報識別番号 Then
                    .Text1 = "様式第一 (附則第二条関係)"
                ElseIf "7113" = myRecord.交換情報識別番号 Then
                    .Text1 = "様式第一の二 (附則第二条関係)"
                End If
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                ' The form number cell has width 0. It is anchored either at printWidth with right
                ' alignment or at myLeft with left alignment, so the text grows away from its
                ' anchor in both cases.
                If PropIni.Print請求_様式番号位置_右 = True Then
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                    .left = m共通情報.printWidth
                Else
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                    .left = myLeft
                End If
                .NoFrame = True
            End With
            '
            pCell = New c印刷_Cell(pDataList, False, myLeft, top + 100, m共通情報.printWidth, 40, Color.White)
            With pCell
                ' For 7113 the title takes two lines, the second padded with full-width spaces on
                ' both sides so 請求書 is centred under the first line.
                If "7111" = myRecord.交換情報識別番号 Then
                    .Text1 = "介護給付費請求書"
                ElseIf "7113" = myRecord.交換情報識別番号 Then
                    .Text1 = "介護予防・日常生活支援総合事業費"
                    .Text2 = "　　　　　　 請求書　　　　　　 "
                End If
                .Fontsize = 10
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                .NoFrame = True
            End With
            '
            Dim s年 As String
            Dim s月 As String
            ' サービス提供年月 is read as YYYYMM: for "201504", s年 is "2015" and s月 is "04", so mdate
            ' becomes 1 April 2015. A value not in that form makes CDate throw.
            s年 = Left(yd._サービス提供年月, 4)
            s月 = Mid(yd._サービス提供年月, 5, 2)
            Dim mdate As Date
            mdate = CDate(s年 & "/" & s月 & "/01 00:00:00")
            pCell = New c印刷_Cell(pDataList, True, 20, top + 70, 140, 70, Color.White)
            With pCell
                ' The era cell shows the first two characters of the string that 和暦YM returns for
                ' mdate.
                .Text1 = Mid(fc.d日付関係.和暦YM(mdate), 1, 2)
                .Fontsize = 9
                .FrameBold = 5
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            End With
            '
            Dim c3 As c印刷_Cell
            c3 = pCell
            Dim c2 As c印刷_Cell
            ' c2 and the first digit box are both copied right of the era cell. The 140-wide bold
            ' c2 (twice its 70 height) spans two of the 70-wide digit boxes made in the loop.
            c2 = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With c2
                .FrameBold = 5
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .width = .height * 2
            End With
            '
            subString = Mid(fc.d日付関係.和暦YM_YearAsNumber(mdate), 3, 8)
            For i = 1 To 5
                pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pCell
                    .width = .height
                    .FrameBold = 1
                    .Text1 = Mid(subString, i, 1)
                End With
            Next
            ' Adding c2 after the loop puts its bold frame later in pDataList than the thin digit
            ' boxes it overlaps.
            pDataList.Add(c2)
            '
            c2 = pCell.CellCopy(c2, pDataList, en.印刷セル_コピー方向.右, 1)
            ' Two more boxes follow c2, 70 and then 140 wide at the 70 height, and after them
            ' comes the 120-wide 月分 label.
            c2.width = c2.height
            c2 = pCell.CellCopy(c2, pDataList, en.印刷セル_コピー方向.右, 1)
            c2.width = c2.height * 2
            pCell = pCell.CellCopy(c2, pDataList, en.印刷セル_コピー方向.右, 1)
            With pCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .width = 120
                .Text1 = "月分"
            End With

            pCell = New c印刷_Cell
            pDataList.Add(pCell)
            With pCell
                .FrameBold = 5
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .width = 180
                ' The label is placed so that it and the 650-wide number area end exactly at
                ' printWidth. With printWidth 1800, the label starts at 970 and the number area
                ' runs from 1150 to 1800.
                .left = m共通情報.printWidth - .width - 650
                .top = top + 170
                .height = 80
                .Text1 = "事業所番号"
            End With

            c3 = pCell
            c2 = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
            ' 650 = 10 boxes × 65, so c2 is a frame around all ten digit boxes.
            c2.width = 650
            ' One box per character of 事業所番号. Characters past the tenth are not printed, and a
            ' shorter number leaves blank boxes at the end.
            For i = 1 To 10
                pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pCell
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 11
                    .FrameBold = 1
                    .width = 65
                    .Text1 = Mid(yd._事業所番号, i, 1)
                End With
            Next
            pDataList.Add(c2)

            ''"請求事業所"
            pCell = pCell.CellCopy(c3, pDataList, en.印刷セル_コピー方向.下, 1)
            ' Copied down from the 事業所番号 label, the 380-high 請求事業所 label spans the 名称 (100), 所在地
            ' (180) and 連絡先 (100) rows: 100 + 180 + 100 = 380.
            With pCell
                .height = 380
                .Text1 = "請求事業所"
            End With

            ''"名称"
            c3 = pCell
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With pCell
                .height = 100
                .width = 140
                .Text1 = "名　称"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            ''"-----"
            c3 = pCell
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With pCell
                .width = m共通情報.printWidth - .left
                ' MakeSentence is given the name, 15 and vbCrLf, and its result is read from index
                ' 1. ReDim Preserve to 3 guarantees that indices 1 to 3 exist: a fourth line is
                ' dropped and missing lines stay Nothing.
                pHeaderString = m印刷処理.MakeSentence(yd._事業所名称, 15, vbCrLf, False)
                ReDim Preserve pHeaderString(3)
                .Text1 = pHeaderString(1)
                .Text2 = pHeaderString(2)
                .Text3 = pHeaderString(3)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            ''"所在地"
            pCell = pCell.CellCopy(c3, pDataList, en.印刷セル_コピー方向.下, 1)
            ' The 所在地 label is copied down from the 名称 label and set to 180 high, which leaves
            ' room for the postal row above the address text.
            With pCell
                .height = 180
                .Text1 = "所在地"
            End With

            ''"郵便番号"
            c3 = pCell
            subString = "〒" & yd.事業所郵便番号
            ' Nine 50-wide, 60-high boxes hold one character each of "〒" plus the postal code. A
            ' code stored as "123-4567" fills all nine boxes; one without the hyphen leaves the
            ' last box blank.
            For i = 1 To 9
                pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
                With pCell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 8
                    .width = 50
                    .height = 60
                    .Text1 = Mid(subString, i, 1)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                End With
            Next
            ''"-"
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With pCell
                .width = m共通情報.printWidth - .left
            End With


            ''"住所"
            pCell = pCell.CellCopy(c3, pDataList, en.印刷セル_コピー方向.右, 1)
            ' This cell is copied right of c3 (the 180-high 所在地 label) and moved down 60 below the
            ' postal boxes, so it fills the remaining 120 of the row.
            With pCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .width = m共通情報.printWidth - .left
                .top = .top + 60
                .height = .height - 60
                pHeaderString = m印刷処理.MakeSentence(yd.事業所住所, 15, vbCrLf, False)
                ReDim Preserve pHeaderString(3)
                .Text1 = pHeaderString(1)
                .Text2 = pHeaderString(2)
                .Text3 = pHeaderString(3)
            End With

            ''"連絡先"
            pCell = pCell.CellCopy(c3, pDataList, en.印刷セル_コピー方向.下, 1)
            With pCell
                .height = 100
                .Text1 = "連絡先"
            End With

            ''"連絡先"
            c3 = pCell
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
            With pCell
                .width = m共通情報.printWidth - .left
                .Text1 = "電話番号　" & yd.事業所連絡先
            End With
            ' The addressee, greeting and date lines are frameless text placed at fixed offsets
            ' from top rather than chained from the office block, so changes to the block's sizes
            ' do not move them.
            pCell = New c印刷_Cell
            pDataList.Add(pCell)
            With pCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
                .left = myLeft + 80
                .top = top + 350
                .Text1 = "保　険　者"
            End With

            ''"（別記）殿"
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With pCell
                .left = myLeft + 130
                .top = top + 430
                .Text1 = "（別　記）殿"
            End With

            ''"下記の通り"
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With pCell
                .left = myLeft + 60
                .top = top + 570
                .Text1 = "下記のとおり請求します。"
            End With

            ''"平成00年7月末日請求"
            Dim pPrintSeikyuDate As Date
            ' A null dialog date is replaced by Now, so the printed claim date defaults to today.
            If (mAdo.isNullDate(PropRes.DlgSeikyuDate)) Then
                pPrintSeikyuDate = Now()
            Else
                pPrintSeikyuDate = PropRes.DlgSeikyuDate
            End If
            pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.同位置, 1)
            With pCell
                .left = myLeft + 580 - 30
                ' When the date still counts as null, only the era of the service month is
                ' printed, with blank year, month and day. Otherwise the era, the era year from
                ' GetJapaneseEraYearAs元Or00, and the month and day are cut from the 和暦 strings at
                ' fixed character positions 6 to 8 and 9 to 11.
                If (mAdo.isNullDate(pPrintSeikyuDate)) Then
                    .Text1 = fc.d日付関係.Get元号(fc.d日付関係.ParseYYYYMM(yd._サービス提供年月)) & "    年    月    日"
                Else
                    .Text1 = Mid(fc.d日付関係.和暦YMD(pPrintSeikyuDate), 1, 2) & "  " & fc.d日付関係.GetJapaneseEraYearAs元Or00(pPrintSeikyuDate) _
                            & "年  " & Mid(fc.d日付関係.和暦YMD_YearAsNumber(pPrintSeikyuDate), 6, 3) _
                            & "  " & Mid(fc.d日付関係.和暦YMD_YearAsNumber(pPrintSeikyuDate), 9, 3)
                End If
            End With

        End If
    End Sub

    ''' <summary>
    ''' Draws the 保険請求 and 公費請求 tables of 様式第一, each with a 特定入所者介護サービス費等 block on its right. Cells
    ''' are chained with CellCopy from moving anchors: c保険 is the current row's 区分 label, c単位 the
    ''' current row's first figure cell, and c件数 the サービス費用 heading. pBKBottom sums the row heights
    ''' from the 区分 header so the bold outer frames drawn at the end enclose every row. The save*,
    ''' p*, kohi* and tokuKohi* rectangles record the columns that get their own bold frame.
    ''' </summary>
    Public Sub Print様式1_Detail(ByRef pDataList As List(Of c印刷_Cell),
                                    ByRef columnList() As Short,
                                    yd As cPrintData様式1)
        Dim pHeaderString() As String
        Dim myLeft As Short
        Dim top As Short
        Dim saveX, saveY, saveW, saveH As Integer
        Dim kohiX, kohiY, kohiW, kohiH As Integer
        Dim tokuKohiX, tokuKohiY, tokuKohiW, tokuKohiH As Integer
        Dim pX As Integer
        Dim pY As Integer
        Dim pW As Integer
        Dim pH As Integer
        Dim pwk As Integer
        Dim pBKtop As Integer
        Dim pBKLeft As Integer
        Dim pBKBottom As Integer
        Dim c As c印刷_Cell
        Dim c保険 As c印刷_Cell
        Dim c枠 As c印刷_Cell
        Dim ps As String

        ReDim pHeaderString(0)
        myLeft = 10

        ' top is recomputed the same way as in the header. The 保険請求 title sits 720 below it,
        ' beneath the header's greeting line at 570.
        top = m共通情報.printTop + 30
        ''"保険請求"
        c = New c印刷_Cell
        pDataList.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = myLeft
            .top = top + 720
            .Text1 = "保険請求"
        End With

        ''"区分"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = False
            .FrameBold = 1
            .width = 300
            .left = myLeft + 15
            .top = .top + 10
            .height = 120
            .Text1 = "区　分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
        End With
        ''"サービス費用"
        c保険 = c
        ' pBKLeft and pBKtop mark the table's top-left corner. pBKBottom starts at the 120 header
        ' height and grows by each data row's height, so it holds the frame height rather than a y
        ' coordinate.
        pBKLeft = c.left
        pBKtop = c.top
        pBKBottom = c.height
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FrameBold = 1
            ' 780 = 6 × 130, the widths of the six figure columns below it.
            .width = 780
            .height = 50
            .Text1 = "サービス費用"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ''"件数"
        Dim c件数 As c印刷_Cell
        c件数 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .width = 130
            .height = 70
            .Text1 = "件数"
        End With

        ''"単位数"
        Dim c単位 As c印刷_Cell
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "単位数"
            .Text2 = "・点数"
        End With

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "費用"
            .Text2 = "合計"
        End With

        ''"保険請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = " 保険 "
            .Text2 = "請求額"
            ' saveX, saveW and saveY record the 保険請求額 heading. saveH is set once the 合計 row
            ' exists, which completes the rectangle of that column's bold frame.
            saveX = .left
            saveW = .width
            saveY = .top
        End With
        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = " 公費 "
            .Text2 = "請求額"
        End With

        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "利用者"
            .Text2 = " 負担 "
        End With

        ''"居宅介護サービス"
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        ' Row labels are copied downward from c保険, which then moves to the new row so the next
        ' label stacks under it. Figures are copied downward from c単位, the first figure cell of
        ' the row above, which is then reassigned in the same way.
        With c
            .Fontsize = 7
            .Text1 = "居宅・施設サービス"
            .Text2 = "介護予防サービス"
            .Text3 = "地域密着型サービス等"
            .height = 88
            pBKBottom = pBKBottom + .height
        End With

        ''"件数"  居宅介護サービス
        c保険 = c
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .width = 130
            .height = c保険.height
            ' ps is a String, so CInt's result is stored as text. CInt rounds to the nearest
            ' integer with halves going to even (2.5 gives "2"), and a zero becomes "" so empty
            ' categories print blank. Values outside the Integer range make CInt throw.
            ps = CInt(yd.Y1_提供_サービス費用件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ''"単位数" 居宅介護サービス
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ' This column writes only a nonzero value, which gives the same blank-for-zero result as
        ' the ps pattern around it.
        If 0 <> CInt(yd.Y1_提供_サービス費用単位数) Then c.Text1 = CInt(yd.Y1_提供_サービス費用単位数)

        ''"費用合計"     居宅介護サービス
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            ' Amounts of eight digits or more (10000000 and up) drop to 7 point to fit the
            ' 130-wide column; 9999999 stays at 8 point.
            If CInt(yd.Y1_提供_サービス費用費用合計) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            ps = CInt(yd.Y1_提供_サービス費用費用合計)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"保険請求額" 居宅介護サービス
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_提供_サービス費用保険請求額) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            ps = CInt(yd.Y1_提供_サービス費用保険請求額)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"公費請求額" 居宅介護サービス
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            ps = CInt(yd.Y1_提供_サービス費用公費請求額)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"利用者負担" 居宅介護サービス
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_提供_サービス費用利用者負担)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"居宅介護支援介護予防支援"
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The 支援 row adds its height to pBKBottom like every other row, so the outer frame grows
        ' with it.
        With c
            .Text1 = "居宅介護支援・"
            .Text2 = "介護予防支援"
            pBKBottom = pBKBottom + .height
        End With

        ''"件数" 居宅介護支援介護予防支援
        c保険 = c
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            ps = CInt(yd.Y1_支援_サービス費用件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"単位数" 居宅介護支援介護予防支援
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_支援_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"費用合計" 居宅介護支援介護予防支援
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_支援_サービス費用費用合計) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            ps = CInt(yd.Y1_支援_サービス費用費用合計)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"保険請求額" 居宅介護支援介護予防支援
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_支援_サービス費用保険請求額) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            ps = CInt(yd.Y1_支援_サービス費用保険請求額)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"公費請求額" 居宅介護支援介護予防支援
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The 公費請求額 and 利用者負担 cells of the 支援 row get a same-position copy with AttrLine set and
        ' its height negated instead of a figure; DoPrint keeps no such amounts for 支援. c枠 holds
        ' the real grid cell so the next column is copied from it, not from the overlay.
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With

        ''"利用者負担" 居宅介護支援介護予防支援
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With

        ''"------------"
        ''"合計"
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = "合　計"
            ' This row closes the 保険 table, and pBKBottom now holds 120 plus the three data row
            ' heights.
            pBKBottom = pBKBottom + .height
        End With

        ''"件数" 合計
        c保険 = c
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_合計_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        ''"単位数" 合計
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_合計_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"費用合計" 合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_合計_サービス費用費用合計) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            ps = CInt(yd.Y1_合計_サービス費用費用合計)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With


        ''"保険請求額" 合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ' saveH runs from the top of the 保険請求額 heading to the bottom of the 合計 row.
        saveH = c.top + c.height - saveY
        c枠 = c
        ' A copy inset by 5 on each side and 4 top and bottom draws an inner box around the total
        ' 保険請求額. The next column is copied from c枠, the full-size cell, so the inset does not
        ' shift it.
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .left = .left + 5
            .top = .top + 4
            .width = .width - 10
            .height = .height - 8
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_合計_サービス費用保険請求額) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            ps = CInt(yd.Y1_合計_サービス費用保険請求額)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"公費請求額" 合計
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            ps = CInt(yd.Y1_合計_サービス費用公費請求額)
            If "0" = ps Then ps = ""
            .Text1 = ps
        End With

        ''"利用者負担" 合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_合計_サービス費用利用者負担)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"特定入所者介護サービス費等"
        c = c.CellCopy(c件数, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The 特定入所者 block starts right of the 780-wide サービス費用 heading and stretches to printWidth.
        ' pwk keeps its left edge, where the outer frame is later split in two.
        With c
            .width = m共通情報.printWidth - .left
            .Text1 = "特定入所者介護サービス費等"
            pwk = .left
        End With
        ''"件数"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            ' The block has five 132-wide columns; the last one is widened to printWidth and takes
            ' whatever space remains.
            .width = 132
            .height = 70
            .Text1 = "件数"
        End With

        ''"費用合計"
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "費用"
            .Text2 = "合計"
        End With

        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "利用者"
            .Text2 = " 負担 "
            ' pX, pY and pW record the 利用者負担 heading. pH, set in the 合計 row, completes that
            ' column's bold frame.
            pY = .top
            pX = .left
            pW = .width
        End With

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = " 公費 "
            .Text2 = "請求額"
        End With

        ''"保険請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .width = m共通情報.printWidth - .left
            .Text1 = " 保険 "
            .Text2 = "請求額"
        End With

        ''"居宅介護サービス"
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The first figure row takes c保険's height, the height of the left-hand rows, so both
        ' blocks stay aligned row by row.
        With c
            .height = c保険.height
            ps = CInt(yd.Y1_特定入所者介護サービス費等件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        c単位 = c

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_特定入所者介護サービス費等費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_特定入所者介護サービス費等利用者負担)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_特定入所者介護サービス費等公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"保険請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.width = m共通情報.printWidth - c.left
        ps = CInt(yd.Y1_特定入所者介護サービス費等保険請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"居宅介護支援介護予防支援"
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The 支援 row has no 特定入所者 figures, so all five of its cells get the AttrLine overlay. c枠
        ' is advanced to each real cell so the columns keep their spacing.
        c単位 = c
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .AttrLine = True
            .height = -.height
        End With
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .AttrLine = True
            .height = -.height
        End With
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .AttrLine = True
            .height = -.height
        End With
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .AttrLine = True
            .height = -.height
        End With
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c.width = m共通情報.printWidth - c.left
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .AttrLine = True
            .height = -.height
        End With

        ''"合計"
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .height = c保険.height
            ps = CInt(yd.Y1_合計_特定入所者介護サービス費等件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        c単位 = c

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_合計_特定入所者介護サービス費等費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_合計_特定入所者介護サービス費等利用者負担)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        ' pH reaches from the 利用者負担 heading to the bottom of the 合計 row.
        pH = c.top + c.height - pY

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_合計_特定入所者介護サービス費等公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''オオバコ
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The last column is widened to printWidth before the inset copy, so the inner box (5 and
        ' 4 in, 11 narrower) is sized from the full column width.
        c枠 = c
        c.width = m共通情報.printWidth - c.left
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .left = .left + 5
            .top = .top + 4
            .width = .width - 11
            .height = .height - 8
            ps = CInt(yd.Y1_合計_特定入所者介護サービス費等保険請求額)
            If ("0" = ps) Then
                c.Text1 = ""
            Else
                c.Text1 = ps
            End If
        End With
        ' The first outer frame encloses 区分 plus サービス費用, from pBKLeft to pwk and pBKBottom high.
        ' Its copy to the right covers the 特定入所者 block out to printWidth.
        c = New c印刷_Cell
        pDataList.Add(c)
        With c
            .FrameBold = 5
            .left = pBKLeft
            .width = pwk - pBKLeft
            .top = pBKtop
            .height = pBKBottom
        End With


        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.width = m共通情報.printWidth - pwk

        ' Two same-position copies of the outer frame take the saved rectangles and frame the
        ' 保険請求額 column of サービス費用 and the 利用者負担 column of 特定入所者.
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .left = saveX
            .width = saveW
            .top = saveY
            .height = saveH
        End With
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .left = pX
            .width = pW
            .top = pY
            .height = pH
        End With

        ''"------------"
        ''"公費請求"
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The 公費請求 title is copied down from the 合計 label and pushed 60 further, so the second
        ' table follows the first without a fixed page offset.
        With c
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .left = myLeft
            .top = .top + 60
            .height = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .Text1 = "公費請求"
        End With

        ''"------------"
        ''"区分"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .NoFrame = False
            .top = .top + 10
            .width = 300
            .height = 120
            .left = myLeft + 20
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "区　分"
            ' pBKLeft, pBKtop and pBKBottom are reset here, so the 公費 table gets its own outer
            ' frame.
            pBKLeft = .left
            pBKtop = .top
            pBKBottom = .height
        End With

        ''"サービス費用"
        c保険 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FrameBold = 1
            .width = 780
            .height = 50
            .Text1 = "サービス費用"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ''"件数"
        c件数 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            ' 200 + 200 + 190 + 190 = 780, the width of the heading above. Each 費用合計 cell below is
            ' set back to 190 because it is copied from a 200-wide 単位数 cell.
            .width = 200
            .height = 70
            .Text1 = "件　数"
        End With

        ''"単位数"
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "単位数"
            .Text2 = "・点数"
        End With

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .width = 190
            .Text1 = "費用"
            .Text2 = "合計"
        End With

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = " 公費 "
            .Text2 = "請求額"
            kohiX = .left
            kohiW = .width
            kohiY = .top
        End With
        ' The 12 row is 224 high: a 140-high 提供 sub-row plus an 84-high 支援 sub-row. Its code cell
        ' is 70 wide and the name cells beside it are 230 wide, so 70 + 230 = 300, the width of
        ' the 区分 header.
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .Text1 = "12"
            .height = 224
            .width = 70
            pBKBottom = pBKBottom + .height
        End With

        '生活保護法
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .height = 140
            .width = 230
        End With

        ' A frameless text cell over the framed 140-high box holds three name lines. The cell
        ' copied below it is pulled up 20 and adds the fourth line.
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .height = 110
            .width = 230
            .Text1 = "生　保"
            .Text2 = "居宅・施設サービス"
            .Text3 = "介護予防サービス"
        End With

        ''"--"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .height = 40
            .top = .top - 20
            .Text1 = "地域密着型サービス等"
        End With

        ''"件数"
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            ps = CInt(yd.Y1_生保12_提供_サービス費用件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
            ' Height 140 matches the 提供 sub-row; the 支援 figures below use 84.
            .height = 140
        End With


        ''"単位数"
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_提供_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            ps = CInt(yd.Y1_生保12_提供_サービス費用費用合計)
            If "0" = ps Then ps = ""
            .Text1 = ps
            .width = 190
        End With

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_提供_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '生活保護法  居宅介護支援・介護予防支援
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The 支援 name cell is copied right of the 12 cell and moved down 140 (110 + 30) to start
        ' under the 提供 sub-row. Its 84 height makes 140 + 84 = 224.
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .Text1 = "生　保"
            .Text2 = "居宅介護支援・"
            .Text3 = "介護予防支援"
            .top = .top + 110 + 30
            .height = 84
            .width = 230
        End With

        ''"件数"
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            ps = CInt(yd.Y1_生保12_支援_サービス費用件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
            .height = 84
        End With

        '文言変更  69　公費請求額 または 71　公費請求額
        '           単位数
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_支援_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_支援_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        '           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_支援_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '感染症法（３７条の２）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        ' From here on, each 公費 row pairs a 70-wide code cell with a 230-wide name cell and prints
        ' the fields that DoPrint filled for that 法別番号.
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "10"
            .height = 84
            .width = 70
            pBKBottom = pBKBottom + .height
        End With

        '感染症法（３７条の２）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Fontsize = 8
            If CInt(yd._サービス提供年月) <= 200703 Then
                .Text1 = "結核　34条"
            Else
                .Text1 = "感染症　37条の2"
            End If
            .width = 230
        End With
        '
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_結核34_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_結核34_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_結核34_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        '           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_結核34_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        '結核（３５条）   2007年3月まで
        If CInt(yd._サービス提供年月) <= 200703 Then
            ' The 11 row exists only for service months up to 200703. Otherwise the whole block is
            ' skipped, the rows below move up and pBKBottom does not grow.
            c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
            With c
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .Text1 = "11"
                pBKBottom = pBKBottom + .height
            End With

            c保険 = c
            c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
            With c
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "結核　35条"
                .width = 230
            End With

            c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
            ps = CInt(yd.Y1_結核35_サービス費用件数)
            If "0" = ps Then ps = ""
            c.Text1 = ps
            c単位 = c

            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_結核35_サービス費用単位数)
            If "0" = ps Then ps = ""
            c.Text1 = ps

            ''           費用合計
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_結核35_サービス費用費用合計)
            If "0" = ps Then ps = ""
            c.Text1 = ps
            c.width = 190

            ''           公費請求額
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_結核35_サービス費用公費請求額)
            If "0" = ps Then ps = ""
            c.Text1 = ps
        End If
        '身体障害者福祉法（２１条）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "21"
            pBKBottom = pBKBottom + .height
        End With

        '身体障害者福祉法（２１条）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "障自・通院医療"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_障自通院21_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        '           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障自通院21_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障自通院21_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        '           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障自通院21_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '身体障害者福祉法（１５条）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "15"
            pBKBottom = pBKBottom + .height
        End With

        '身体障害者福祉法（１５条）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "障自・更生医療"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_障自更生15_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障自更生15_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障自更生15_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障自更生15_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '原子爆弾被爆者法（一般）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "19"
            pBKBottom = pBKBottom + .height
        End With

        '原子爆弾被爆者法（一般）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "原爆・一般"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_原爆一般19_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_原爆一般19_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_原爆一般19_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_原爆一般19_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '難病の患者に対する医療等に関する法律
        If Val(myRecord.年月) >= 201501 Then
            ' The 54 row is gated on myRecord.年月, not on the service month in yd. pirnt様式第一_公費行
            ' draws it and advances c, c保険, c単位 and pBKBottom ByRef, just as the inline rows do.
            Call pirnt様式第一_公費行("54", "難病法", _
                  yd.Y1_難病法54_サービス費用件数, _
                  yd.Y1_難病法54_サービス費用単位数, _
                  yd.Y1_難病法54_サービス費用費用合計, _
                  yd.Y1_難病法54_サービス費用公費請求額, _
                  pBKBottom, c, c保険, c単位, pDataList)
        End If

        '特定疾患等治療研究
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "51"
            pBKBottom = pBKBottom + .height
        End With

        '特定疾患等治療研究
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "特定疾患等"
            .Text2 = "治療研究"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_特定疾患51_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_特定疾患51_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_特定疾患51_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_特定疾患51_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '障害者・支援措置(経過措置)
        If (Val(myRecord.年月) < 200904) Then
            ' The 57 row appears only when myRecord.年月 is before 200904.
            c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
            With c
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .Text1 = "57"
                pBKBottom = pBKBottom + .height
            End With

            '障害者・支援措置(経過措置)
            c保険 = c
            c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
            With c
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 6
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "障害者・支援措置(経"
                .Text2 = "過措置)"
                .width = 230
            End With

            ''“件数”
            c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
            ps = CInt(yd.Y1_障害57_サービス費用件数)
            If "0" = ps Then ps = ""
            c.Text1 = ps
            c単位 = c

            ''           単位数
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_障害57_サービス費用単位数)
            If "0" = ps Then ps = ""
            c.Text1 = ps

            ''           費用合計
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_障害57_サービス費用費用合計)
            If "0" = ps Then ps = ""
            c.Text1 = ps
            c.width = 190

            ''           公費請求額
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_障害57_サービス費用公費請求額)
            If "0" = ps Then ps = ""
            c.Text1 = ps
        End If

        '被爆者一般疾病医療費
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "81"
            pBKBottom = pBKBottom + .height
        End With

        '被爆者一般疾病医療費
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "被爆者助成"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_被爆者助成81_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_被爆者助成81_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_被爆者助成81_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_被爆者助成81_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '原子爆弾被爆者法（被爆体験者）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "86"
            pBKBottom = pBKBottom + .height
        End With

        '原子爆弾被爆者法（被爆体験者）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "被爆体験者"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_被爆体験者86_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_被爆体験者86_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_被爆体験者86_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_被爆体験者86_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '有機ヒ素緊急措置
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "87"
            pBKBottom = pBKBottom + .height
        End With

        '有機ヒ素緊急措置
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "有機ヒ素・緊急"
            .Text2 = "措置"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_有機ヒ素87_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_有機ヒ素87_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_有機ヒ素87_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_有機ヒ素87_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        '水俣病総合対策に係る療養（メチル水銀関連）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "88"
            pBKBottom = pBKBottom + .height
        End With

        '水俣病総合対策に係る療養（メチル水銀関連）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "水俣病総合対策"
            .Text2 = "メチル水銀"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_水俣メチル88_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_水俣メチル88_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_水俣メチル88_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_水俣メチル88_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        '石綿による健康被害の救済
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "66"
            pBKBottom = pBKBottom + .height
        End With

        '石綿による健康被害の救済
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "石綿・救済措置"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_石綿66_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_石綿66_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_石綿66_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_石綿66_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        '障害者支援措置（全額免除）
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "58"
            pBKBottom = pBKBottom + .height
        End With

        '障害者支援措置（全額免除）
        c保険 = c
        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "障害者・支援措置(全"
            .Text2 = "額免除)"
            .width = 230
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(yd.Y1_障害58_サービス費用件数)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障害58_サービス費用単位数)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障害58_サービス費用費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = 190

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_障害58_サービス費用公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        '残留邦人等支援
        If 200804 <= CInt(yd._サービス提供年月) Then
            '中国残留邦人等
            c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
            ' The 25 row is drawn only for service months from 200804 on; before that the table
            ' ends with the 58 row.
            With c
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .Text1 = "25"
                pBKBottom = pBKBottom + .height
            End With

            '中国残留邦人等
            c保険 = c
            c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.右, 1)
            With c
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "中国残留邦人等"
                .width = 230
            End With

            ''“件数”
            c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
            ps = CInt(yd.Y1_残留法人25_サービス費用件数)
            If "0" = ps Then ps = ""
            c.Text1 = ps
            c単位 = c

            ''           単位数
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_残留法人25_サービス費用単位数)
            If "0" = ps Then ps = ""
            c.Text1 = ps

            ''           費用合計
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_残留法人25_サービス費用費用合計)
            If "0" = ps Then ps = ""
            c.Text1 = ps
            c.width = 190

            ''           公費請求額
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            ps = CInt(yd.Y1_残留法人25_サービス費用公費請求額)
            If "0" = ps Then ps = ""
            c.Text1 = ps
        End If

        '合計

        c = c.CellCopy(c保険, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The 合計 label is 300 wide and spans both the 70-wide code column and the 230-wide name
        ' column.
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "合　計"
            .width = 300
            pBKBottom = pBKBottom + .height
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        ' 件数, 単位数 and 費用合計 of the 合計 row get the AttrLine overlay; only the 公費請求額 total is
        ' printed.
        c単位 = c
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With
        ''           単位数
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With
        ''           費用合計
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        ' kohiH runs from the 公費請求額 heading to the bottom of the 合計 row, which sets the height of
        ' that column's bold frame.
        kohiH = c.top + c.height - kohiY
        c.width = 190
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With

        ''           公費請求額
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .left = .left + 9
            .top = .top + 6
            .width = .width - 18
            .height = .height - 10

            ' The total is printed with CStr of the summed Double, without the CInt rounding used
            ' elsewhere, so 1500.5 would print as "1500.5". A zero total leaves the inset box
            ' blank.
            If yd.Y1_公費合計_サービス費用公費請求額 <> 0 Then
                .Text1 = CStr(yd.Y1_公費合計_サービス費用公費請求額)
            End If

        End With

        '特定入所者介護サービス費等
        c = c.CellCopy(c件数, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The 公費 table's 特定入所者 block starts right of its 780-wide heading: 220-wide 件数 and 費用合計
        ' columns, then 公費請求額 out to printWidth.
        With c
            .width = m共通情報.printWidth - .left
            .Text1 = "特定入所者介護サービス費等"
            pwk = .left
        End With
        ''件数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .width = 220
            .height = 70
            .Text1 = "件数"
        End With

        ''費用合計
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "費用"
            .Text2 = "合計"
        End With

        ''公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .width = m共通情報.printWidth - .left
            .Text1 = " 公費 "
            .Text2 = "請求額"
            tokuKohiX = .left
            tokuKohiW = .width
            tokuKohiY = .top
        End With

        ' The first row is 140 high to line up with the 生保 提供 sub-row on the left.
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .height = 140
            ps = CInt(yd.Y1_生保12_特定入所者介護サービス費等件数)
            If "0" = ps Then ps = ""
            .Text1 = ps
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ''費用合計
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_特定入所者介護サービス費等費用合計)
        If "0" = ps Then ps = ""
        c.Text1 = ps

        ''公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(yd.Y1_生保12_特定入所者介護サービス費等公費請求額)
        If "0" = ps Then ps = ""
        c.Text1 = ps
        c.width = m共通情報.printWidth - c.left
        ' pCol1 is the number of 84-high rows this 特定入所者介護サービス費等 column draws below its 140-high
        ' 生保 row, so that its grid lines up with the rows of the 公費 table on the left. The first
        ' pCol2 of those rows are struck through, and the rest show the amounts of the row beside them.
        Dim pCol1 As Integer
        Dim pCol2 As Integer
        pCol1 = 0
        pCol2 = 0
        ' Counts by period. Up to 200703, the rows after the 生保 提供 sub-row are 生保支援, 10, 11, 21,
        ' 15, 19, 51, 57, 81, 86, 87, 88, 66 and 58, which is 14, and 66 and 58 stay unstruck.
        ' 200704 to 200803 drops 11: 13 rows, pCol2 11. From 200804 the 25 row is added and it
        ' alone stays unstruck: 14 rows until 200903 while 57 is present, 13 from 200904 after 57
        ' goes, and 14 again from 201501 once 54 is added. The later branches read myRecord.年月,
        ' like the 57 and 54 gates.
        If CInt(Val(yd._サービス提供年月)) <= 200703 Then
            pCol1 = 14
            pCol2 = 12
        ElseIf (200704 <= CInt(Val(yd._サービス提供年月))) And
               (CInt(Val(yd._サービス提供年月)) <= 200803) Then
            pCol1 = 13
            pCol2 = 10 + 1
        ElseIf (200904 <= Val(myRecord.年月)) And
               (Val(myRecord.年月) < 201501) Then
            pCol1 = 13
            pCol2 = 12
        Else
            pCol1 = 14
            pCol2 = 11 + 2
        End If
        Dim s As Integer
        Dim tk件数, tk費用合計, tk公費請求額 As Double
        For s = 1 To pCol1
            ' Each pass copies a row below c単位, moves c単位 to it and makes it 84 high. c枠 then
            ' keeps each real cell so the next column is copied from it rather than from an
            ' overlay.
            c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
            c単位 = c
            c.height = 84
            ' Up to 200803, row pCol1 - 1 loads the 66 figures and the other rows load the 58
            ' figures; only the last two rows pass pCol2 and print them. From 200804 every row
            ' loads the 25 figures, but only the last row prints them.
            If CInt(Val(yd._サービス提供年月)) <= 200803 AndAlso s = pCol1 - 1 Then
                tk件数 = yd.Y1_石綿66_特定入所者介護サービス費等件数
                tk費用合計 = yd.Y1_石綿66_特定入所者介護サービス費等費用合計
                tk公費請求額 = yd.Y1_石綿66_特定入所者介護サービス費等公費請求額
            ElseIf CInt(Val(yd._サービス提供年月)) <= 200803 Then
                tk件数 = yd.Y1_障害58_特定入所者介護サービス費等件数
                tk費用合計 = yd.Y1_障害58_特定入所者介護サービス費等費用合計
                tk公費請求額 = yd.Y1_障害58_特定入所者介護サービス費等公費請求額
            Else
                tk件数 = yd.Y1_残留法人25_特定入所者介護サービス費等件数
                tk費用合計 = yd.Y1_残留法人25_特定入所者介護サービス費等費用合計
                tk公費請求額 = yd.Y1_残留法人25_特定入所者介護サービス費等公費請求額
            End If

            c枠 = c
            If s <= pCol2 Then
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c
                    .FrameBold = 1
                    .AttrLine = True
                    .height = -.height
                End With
            Else
                ' Rows past pCol2 show the 特定入所者 figures of the row beside them: 66 and 58 up to
                ' 200803, 25 later. The rows up to pCol2 are struck through.
                ps = CInt(tk件数)
                If "0" = ps Then ps = ""
                c.Text1 = ps
            End If

            c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
            c枠 = c
            If s <= pCol2 Then
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c
                    .FrameBold = 1
                    .AttrLine = True
                    .height = -.height
                End With
            Else
                ps = CInt(tk費用合計)
                If "0" = ps Then ps = ""
                c.Text1 = ps
            End If

            c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
            c枠 = c
            ' The 公費請求額 cell is widened to printWidth in every row, so the right edge stays flush
            ' whatever width was copied.
            c.width = m共通情報.printWidth - c.left

            If s <= pCol2 Then
                c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
                With c
                    .FrameBold = 1
                    .AttrLine = True
                    .height = -.height
                End With
            Else
                ps = CInt(tk公費請求額)
                If "0" = ps Then ps = ""
                c.Text1 = ps
            End If

        Next

        ' In the 合計 row, 件数 and 費用合計 are overlaid and only the 公費合計 特定入所者 amount is printed, in an
        ' inset box.
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        ' tokuKohiH reaches from the 公費請求額 heading down to the bottom of this 合計 row.
        tokuKohiH = c.top + c.height - tokuKohiY
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height

        End With
        ''-------------
        ''合計
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c.width = m共通情報.printWidth - c.left
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .left = .left + 6
            .top = .top + 6
            .width = .width - 14
            .height = .height - 10

            ps = CInt(yd.Y1_公費合計_特定入所者介護サービス費等公費請求額)
            If "0" = ps Then ps = ""
            .Text1 = ps

        End With

        ' As in the 保険 table, the outer frame is split at pwk into the 区分 plus サービス費用 part and the
        ' 特定入所者 part. The two copies that follow frame the saved 公費請求額 columns.
        c = New c印刷_Cell
        pDataList.Add(c)
        With c
            .FrameBold = 5
            .left = pBKLeft
            .top = pBKtop
            .height = pBKBottom
            .width = pwk - pBKLeft
        End With

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.width = m共通情報.printWidth - c.left

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .left = kohiX
            .width = kohiW
            .top = kohiY
            .height = kohiH
        End With
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .left = tokuKohiX
            .width = tokuKohiW
            .top = tokuKohiY
            .height = tokuKohiH
        End With
    End Sub

    ''' <summary>
    ''' Draws the 事業費請求 and 公費請求 tables of 様式第一の二 with the same anchor chaining as Print様式1_Detail,
    ''' using 400-wide 区分 cells, 210-wide figure columns and no 特定入所者 block. Figures go through
    ''' convertDouble2String, so zeros print blank and other values are rounded by CInt. Rows come
    ''' from the 総合事業 and 介護予防ケアマネ fields; the 公費 table also shows 12, 81, 58 and, from 200804, 25.
    ''' </summary>
    Public Sub Print様式1の2_Detail(ByRef pDataList As List(Of c印刷_Cell),
                                    ByRef columnList() As Short,
                                    yd As cPrintData様式1)
        Dim pHeaderString() As String
        Dim myLeft As Short
        Dim top As Short
        Dim saveX, saveY, saveW, saveH As Integer
        Dim pY As Integer
        Dim pX As Integer
        Dim pH As Integer
        Dim pBKtop As Integer
        Dim pBKLeft As Integer
        Dim pBKBottom As Integer
        Dim c, c枠 As c印刷_Cell

        ReDim pHeaderString(0)
        myLeft = 10

        top = m共通情報.printTop + 30
        ''"事業費請求"
        c = New c印刷_Cell
        pDataList.Add(c)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = myLeft
            .top = top + 800
            .Text1 = "事業費請求"
        End With

        ''"区分"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = False
            .FrameBold = 1
            .width = 400
            .left = myLeft + 15
            .top = .top + 10
            .height = 120
            .Text1 = "区　分"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
        End With
        ''"-----"
        Dim c区分 As c印刷_Cell
        c区分 = c
        pBKLeft = c.left
        pBKtop = c.top
        pBKBottom = c.height


        ''”サービス費用”
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FrameBold = 1
            ' 1260 = 6 × 210, the widths of the six figure columns below it.
            .width = 1260
            .height = 50
            .Text1 = "サービス費用"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ''"件数"
        Dim c件数 As c印刷_Cell
        c件数 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .width = 210
            .height = 70
            .Text1 = "件数"
        End With

        ''"単位数"
        Dim c単位 As c印刷_Cell
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "単位数"
        End With

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "費用"
            .Text2 = "合計"
        End With

        ''"事業費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "事業費"
            .Text2 = "請求額"
            saveX = .left
            saveW = .width
            saveY = .top
        End With
        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = " 公費 "
            .Text2 = "請求額"
        End With

        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "利用者"
            .Text2 = " 負担 "
        End With
        '
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Fontsize = 7
            .Text1 = "訪問型サービス費・　　　　"
            .Text2 = "通所型サービス費・　　　　"
            .Text3 = "その他の生活支援サービス費"
            .height = 88
            pBKBottom = pBKBottom + .height
        End With

        ''"件数"
        c区分 = c
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .height = c区分.height
            ' convertDouble2String prints zero as blank, and 3.0 becomes "3".
            .Text1 = convertDouble2String(yd.Y1_総合事業_サービス費用件数)
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With
        ''"単位数"
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        ' 単位数 is written only when nonzero, which gives the same blank-for-zero result as
        ' convertDouble2String.
        If 0 <> CInt(yd.Y1_総合事業_サービス費用単位数) Then c.Text1 = CInt(yd.Y1_総合事業_サービス費用単位数)
        ''費用

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_総合事業_サービス費用費用合計) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .Text1 = convertDouble2String(yd.Y1_総合事業_サービス費用費用合計)
        End With

        ''"保険請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_総合事業_サービス費用保険請求額) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .Text1 = convertDouble2String(yd.Y1_総合事業_サービス費用保険請求額)
        End With

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = convertDouble2String(yd.Y1_総合事業_サービス費用公費請求額)
        End With

        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_総合事業_サービス費用利用者負担)


        ''"介護予防ケアマネジメント費"
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .Text1 = "介護予防ケアマネジメント費"
            pBKBottom = pBKBottom + .height
        End With

        ''"件数"

        c区分 = c
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = convertDouble2String(yd.Y1_介護予防ケアマネ_サービス費用件数)
        End With

        ''"単位数"

        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_介護予防ケアマネ_サービス費用単位数)

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_介護予防ケアマネ_サービス費用費用合計) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .Text1 = convertDouble2String(yd.Y1_介護予防ケアマネ_サービス費用費用合計)
        End With

        ''"保険請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_介護予防ケアマネ_サービス費用保険請求額) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .Text1 = convertDouble2String(yd.Y1_介護予防ケアマネ_サービス費用保険請求額)
        End With

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Fontsize = 8
            .Text1 = convertDouble2String(yd.Y1_介護予防ケアマネ_サービス費用公費請求額)
        End With

        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = convertDouble2String(yd.Y1_介護予防ケアマネ_サービス費用利用者負担)
        End With

        ''"合計"
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = "合　計"
            pBKBottom = pBKBottom + .height
        End With

        ''"件数"

        c区分 = c
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        c.Text1 = convertDouble2String(yd.Y1_合計_サービス費用件数)

        ''"単位数"

        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_合計_サービス費用単位数)

        ''"費用合計"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_合計_サービス費用費用合計) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .Text1 = convertDouble2String(yd.Y1_合計_サービス費用費用合計)
        End With

        ''"事業費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            If CInt(yd.Y1_合計_サービス費用保険請求額) >= 10000000 Then
                .Fontsize = 7
            Else
                .Fontsize = 8
            End If
            .Text1 = convertDouble2String(yd.Y1_合計_サービス費用保険請求額)
        End With

        ''"公費請求額"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = convertDouble2String(yd.Y1_合計_サービス費用公費請求額)
        End With
        ''"利用者負担"
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_合計_サービス費用利用者負担)

        ''外枠
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        ' The outer frame is a same-position copy of the last cell, resized to pBKLeft and pBKtop
        ' with width 1660 = 400 + 1260 and pBKBottom high, and then added to pDataList explicitly.
        With c
            .NoFrame = False
            .FrameBold = 5
            .left = pBKLeft
            .top = pBKtop
            .height = pBKBottom
            .width = 1660
        End With

        pDataList.Add(c)
        ''公費請求
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        ' Copied down from the 合計 label and pushed 120 further to start the 公費請求 table.
        With c
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .left = myLeft
            .top = .top + 120
            .height = 0
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .Text1 = "公費請求"
        End With

        ''区分
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .NoFrame = False
            .top = .top + 10
            .width = 400
            .height = 120
            .left = myLeft + 20
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .TextAlignV = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "区　分"
            pBKLeft = .left
            pBKtop = .top
            pBKBottom = .height
        End With

        ''"サービス費用"
        c区分 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FrameBold = 1
            ' 840 = 4 × 210, the widths of the four figure columns.
            .width = 840
            .height = 50
            .Text1 = "サービス費用"
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
        End With

        ''"件数"
        c件数 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .width = 210
            .height = 70
            .Text1 = "件　数"
        End With
        ''単位数
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "単位数"
        End With


        ''費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "費用合計"
        End With

        ''公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = "公費請求額"
            pX = .left
            pY = .top
            pH = .width
        End With

        ''生活保護法
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        ' The 12 row is 224 high, as in 様式第一: a 140-high 総合事業 sub-row and an 84-high 介護予防ケアマネ
        ' sub-row. Its name cells are 330 wide, so 70 + 330 = 400.
        With c
            .Text1 = "12"
            .height = 224
            .width = 70
            pBKBottom = pBKBottom + .height
        End With

        ''生活保護法
        c区分 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .height = 110
            .width = 330
            .Text1 = "生　保"
            .Text2 = "訪問型サービス費・"
            .Text3 = "通所型サービス費・"
        End With
        ''--
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .height = 40
            .top = .top - 20
            .Text1 = "その他の生活支援サービス費"
        End With
        ''件数

        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .Text1 = convertDouble2String(yd.Y1_生保12_総合事業_サービス費用件数)
            .height = 140
        End With
        ''単位数

        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_生保12_総合事業_サービス費用単位数)
        ''費用合計

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .Text1 = convertDouble2String(yd.Y1_生保12_総合事業_サービス費用費用合計)
        End With


        ''公費請求額

        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_生保12_総合事業_サービス費用公費請求額)


        ''生活保護法  介護予防ケアマネジメント
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .Text1 = "生　保"
            .Text2 = "介護予防ケアマネジメント"
            ' Moved down 140 (110 + 30) to start under the 140-high 総合事業 sub-row, and 84 high so
            ' the two sub-rows fill the 224 of the 12 row.
            .top = .top + 110 + 30
            .height = 84
            .width = 330
        End With

        ''件数
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .Text1 = convertDouble2String(yd.Y1_生保12_介護予防ケアマネ_サービス費用件数)
            .height = 84
        End With

        '文言変更　69　公費請求額　または　71　公費請求額
        ''単位数
        c単位 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_生保12_介護予防ケアマネ_サービス費用単位数)
        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_生保12_介護予防ケアマネ_サービス費用費用合計)
        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_生保12_介護予防ケアマネ_サービス費用公費請求額)

        ''被爆者一般疾病医療費
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "81"
            .height = 84
            pBKBottom = pBKBottom + .height
        End With

        ''被爆者一般疾病医療費
        c区分 = c
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            .Text1 = "被爆者助成"

            .width = 330
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        c.Text1 = convertDouble2String(yd.Y1_被爆者助成81_サービス費用件数)
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_被爆者助成81_サービス費用単位数)

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_被爆者助成81_サービス費用費用合計)

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_被爆者助成81_サービス費用公費請求額)

        '障害者支援措置（全額免除）
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "58"
            pBKBottom = pBKBottom + .height
        End With

        '障害者支援措置（全額免除）
        c区分 = c
        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.右, 1)
        With c
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = "障害者・支援措置(全額免除)"
            .width = 330
        End With

        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        c.Text1 = convertDouble2String(yd.Y1_障害58_サービス費用件数)
        c単位 = c

        ''           単位数
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_障害58_サービス費用単位数)

        ''           費用合計
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_障害58_サービス費用費用合計)

        ''           公費請求額
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
        c.Text1 = convertDouble2String(yd.Y1_障害58_サービス費用公費請求額)

        '残留邦人等支援
        If 200804 <= CInt(yd._サービス提供年月) Then
            '中国残留邦人等
            c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
            ' The 25 row is drawn only for service months from 200804 on, the same gate as in
            ' 様式第一.
            With c
                .TextAlignH = en.印刷セル_テキスト印刷位置.センター
                .Text1 = "25"
                pBKBottom = pBKBottom + .height
            End With

            '中国残留邦人等
            c区分 = c
            c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.右, 1)
            With c
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 7
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "中国残留邦人等"
                .width = 330
            End With

            ''“件数”
            c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
            c.Text1 = convertDouble2String(yd.Y1_残留法人25_サービス費用件数)
            c単位 = c

            ''           単位数
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            c.Text1 = convertDouble2String(yd.Y1_残留法人25_サービス費用単位数)

            ''           費用合計
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            c.Text1 = convertDouble2String(yd.Y1_残留法人25_サービス費用費用合計)

            ''           公費請求額
            c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.右, 1)
            c.Text1 = convertDouble2String(yd.Y1_残留法人25_サービス費用公費請求額)
        End If
        '合計

        c = c.CellCopy(c区分, pDataList, en.印刷セル_コピー方向.下, 1)
        With c
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = "合　計"
            ' The 合計 label is 400 wide and spans the 70-wide code column and the 330-wide name
            ' column.
            .width = 400
            pBKBottom = pBKBottom + .height
        End With
        ''“件数”
        c = c.CellCopy(c単位, pDataList, en.印刷セル_コピー方向.下, 1)
        c単位 = c
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With
        ''           単位数

        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With
        ''           費用合計

        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c枠 = c
        saveH = c.top + c.height - pY
        c.width = 210
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .AttrLine = True
            .height = -.height
        End With
        ''           公費請求額
        c = c.CellCopy(c枠, pDataList, en.印刷セル_コピー方向.右, 1)
        c = c.CellCopy(c, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 1
            .left = .left + 8
            .top = .top + 4
            .height = .height - 11
            .width = .width - 16
            ' As in 様式第一, the 公費 total is printed with CStr and left blank when it is zero.
            If yd.Y1_公費合計_サービス費用公費請求額 <> 0 Then
                .Text1 = CStr(yd.Y1_公費合計_サービス費用公費請求額)
            End If
        End With


        ''-------------
        ''外枠
        c = c.CellCopy(c件数, pDataList, en.印刷セル_コピー方向.右, 1)
        ' The outer frame of the 公費 table is 1240 = 400 + 840 wide and pBKBottom high, starting at
        ' the corner saved for this table.
        With c
            .FrameBold = 5
            .left = pBKLeft
            .top = pBKtop
            .height = pBKBottom
            .width = 1240
        End With

        ' A second bold frame marks the 公費請求額 column. It starts 400 + 630 from the left edge (630
        ' = 3 × 210, past 件数, 単位数 and 費用合計), sits 50 below the top to clear the サービス費用 heading,
        ' and is 210 wide.
        c = c.CellCopy(c件数, pDataList, en.印刷セル_コピー方向.同位置, 1)
        With c
            .FrameBold = 5
            .left = pBKLeft + 400 + 630
            .top = pBKtop + 50
            .height = pBKBottom - 50
            .width = 210
        End With
        pDataList.Add(c)
    End Sub
    ''' <summary>
    ''' Returns "" for 0 and otherwise the text of CInt(i): 1234.6 gives "1235" and 2.5 gives "2".
    ''' IIf evaluates both branches, so CInt(i) runs even when i is 0, and a value outside the
    ''' Integer range throws.
    ''' </summary>
    Private Function convertDouble2String(i As Double) As String
        Return IIf(0 = i, "", CInt(i)).ToString()
    End Function

    ''' <summary>
    ''' Appends one 公費 row: a centred 法別番号 cell under pOrgCell, a 230-wide name cell beside it, and
    ''' 件数, 単位数, 費用合計 (190 wide) and 公費請求額 under pKensuCell. The ByRef anchors move to the new row
    ''' and wakuHeight grows by its height, so the caller carries on exactly as after an inline row.
    ''' Zero amounts print blank.
    ''' </summary>
    Private Sub pirnt様式第一_公費行(法別番号 As String,
                                        公費名 As String,
                                        サービス費用件数 As Double,
                                        サービス費用単位数 As Double,
                                        サービス費用費用合計 As Double,
                                        サービス費用公費請求額 As Double,
                                        ByRef wakuHeight As Integer,
                                        ByRef pCell As c印刷_Cell,
                                        ByRef pOrgCell As c印刷_Cell,
                                        ByRef pKensuCell As c印刷_Cell,
                                        ByRef pDataList As List(Of c印刷_Cell))
        pCell = pCell.CellCopy(pOrgCell, pDataList, en.印刷セル_コピー方向.下, 1)
        Dim ps As String
        With pCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.センター
            .Text1 = 法別番号
            ' wakuHeight plays the role of the caller's pBKBottom and grows by this row's height.
            wakuHeight = wakuHeight + .height
        End With
        '
        '公費名
        pOrgCell = pCell
        pCell = pCell.CellCopy(pOrgCell, pDataList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .Text1 = 公費名
            .width = 230
        End With

        '件数
        pCell = pCell.CellCopy(pKensuCell, pDataList, en.印刷セル_コピー方向.下, 1)
        ps = CInt(サービス費用件数)
        If "0" = ps Then
            ps = ""
        End If
        pCell.Text1 = ps
        ' pKensuCell becomes this row's 件数 cell so the caller's next row stacks beneath it.
        pKensuCell = pCell
        '単位数
        pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(サービス費用単位数)
        If "0" = ps Then
            ps = ""
        End If
        pCell.Text1 = ps

        '費用合計
        pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(サービス費用費用合計)
        If "0" = ps Then
            ps = ""
        End If
        pCell.Text1 = ps
        pCell.width = 190

        '公費請求額
        pCell = pCell.CellCopy(pCell, pDataList, en.印刷セル_コピー方向.右, 1)
        ps = CInt(サービス費用公費請求額)
        If "0" = ps Then
            ps = ""
        End If
        pCell.Text1 = ps
    End Sub
End Class
