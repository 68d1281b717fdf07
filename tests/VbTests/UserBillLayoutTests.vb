Imports FCLib
Imports FirstCareV5

''' <summary>
''' 利用者請求's bill (請求書・領収書印刷) and 請求履歴一覧, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub UserBill_EmptyRowsPrintNoHeading()
        ' As the print lays one page: the care heading row, then the new empty rows that fill the page.
        Dim data As New cデータ_請求_利用者請求書()
        data.行ごとの請求データ_リスト.Add(New cデータ_請求_利用者請求書.c請求_1行分_データ With {
            .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_介護保険サービス})
        Dim cells As New List(Of c印刷_Cell)
        GetType(c印刷_利用者請求書).GetMethod("print_請求書または領収書_Detail", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(New c印刷_利用者請求書(), New Object() {cells, data, 1700, 0, 0})

        Dim texts = cells.Where(Function(c) Trim(c.Text1 & c.Text2) <> "").Select(Function(c) c.Text1).ToList()
        Assert.Equal(1, texts.Where(Function(t) t = "サービス内容／種類").Count)
        Assert.DoesNotContain("【】", texts)
        Assert.Equal(7, texts.Count)   ' the heading row's seven column titles, nothing on the empty rows
    End Sub

    <Fact>
    Public Sub UserBill_HeadRowsEachInTheirOwnPlace()
        Dim data As New cデータ_請求_利用者請求書() With {.氏名 = "山田 太郎", .支援事業者_事業所番号 = "1370000143"}
        Dim cells As New List(Of c印刷_Cell)
        GetType(c印刷_利用者請求書).GetMethod("print_請求書または領収書_Header", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(New c印刷_利用者請求書(), New Object() {cells, data, 1700, 0, "請求書"})

        Dim place = Function(text As String) cells.First(Function(c) (c.Text1 & c.Text2).Trim().StartsWith(text))
        Dim rows = {"利用者氏名", "事業所名", "電話番号", "住所", "居宅サービス計画を作成"}.Select(place).ToList()
        For i = 1 To rows.Count - 1
            Assert.True(rows(i).top >= rows(i - 1).top + rows(i - 1).height, rows(i).Text1 & " overlaps " & rows(i - 1).Text1)
        Next
        Assert.Equal(place("事業所名").top, place("℡").top - place("事業所名").height)  ' the office's values beside their labels
        Assert.Equal(rows(4).top, place("1370000143").top)
    End Sub

    <Fact>
    Public Sub UserBillHistory_ListsEachRowsOutputTimeNewestFirst()
        ' Two outputs of 2019/07 as 請求計算 records them, the later one written an hour after the first.
        For Each t In {#7/1/2020 10:00:00 AM#, #7/1/2020 11:00:00 AM#}
            For Each rec As cAdo In New SelectAppend(cデータ_請求履歴.TBL_NAME, fc.AdoObj_Upd)
                rec.Append()
                rec.SetDate("レコード作成情報", t)
                rec.SetDate("請求対象年月", #7/31/2019#)
                rec.SetString("内容", "利用者請求書")
                rec.SetString("メモ", t.ToString("HH"))
            Next
        Next

        ' As Run.DispatchPage(請求, 請求_履歴一覧) with 2019/07 chosen on the users' billing sheet.
        mFirstCare_共通情報.Selected利用者請求_対象年月日 = #7/31/2019#
        Dim screen As New c請求_履歴一覧()
        Dim form = DirectCast(Run.クライアントForm, f請求_履歴一覧)
        Try
            screen.クライアントForm_Myプログラム開始()
            Dim rows = form.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("出力日時").Value) & " " & CStr(r.Cells("メモ").Value)).ToList()
            Assert.Equal({"2020/07/01 11:00 11", "2020/07/01 10:00 10"}, rows)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub UserBillList_GrandTotalPrintsWhenTheLastPaymentGroupHasNoBill()
        ' Grouped by payment method: 振込 has a bill, 口座振替 (the last group) has none.
        Dim users As New List(Of c請求_利用者情報) From {
            New c請求_利用者情報 With {.FK_利用者 = "U1", .利用者請求書_お支払い方法 = "振込", .請求年月_月初 = #4/1/2024#},
            New c請求_利用者情報 With {.FK_利用者 = "U2", .利用者請求書_お支払い方法 = "口座振替", .請求年月_月初 = #4/1/2024#}}
        Dim bills As New List(Of cデータ_請求_利用者請求書) From {New cデータ_請求_利用者請求書 With {.FK_利用者 = "U1", .氏名 = "山田 太郎"}}
        Dim was = c印刷_利用者請求_一覧表.Is支払方法_対応
        c印刷_利用者請求_一覧表.Is支払方法_対応 = True
        Try
            Call New c印刷_利用者請求_一覧表().Exec利用者請求一覧表_印刷(202404, bills, users)
        Finally
            c印刷_利用者請求_一覧表.Is支払方法_対応 = was
        End Try

        Dim texts = m印刷処理.PrintDataListOfList.SelectMany(Function(p) p).Select(Function(c) Trim(c.Text1)).ToList()
        Assert.Contains(texts, Function(s) s.EndsWith("小計"))
        Assert.Contains("総合計", texts)
    End Sub

    <Fact>
    Public Sub UserBill_CalendarWithNonInsuranceRowStaysInsideThePrintWidth()
        ' A 31-day month, printing the calendar with its non-insurance row and that row's 100-wide label column.
        Dim keepCalendar = PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する
        Dim keep = PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する
        Dim keepMonth = cデータ_請求_利用者請求書.請求対象年月
        mCashManager.ReloadCashData(True)
        Try
            PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する = True
            PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する = True
            cデータ_請求_利用者請求書.請求対象年月 = #1/31/2020#
            Dim cells As New List(Of c印刷_Cell)
            GetType(c印刷_利用者請求書).GetMethod("m_printサービス提供日カレンダー", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                Invoke(New c印刷_利用者請求書(), New Object() {cells, New cデータ_請求_利用者請求書(), 100, New c印刷_Cell, 1700})

            Dim day31 = cells.First(Function(c) c.Text1 = "31")
            Assert.True(day31.left + day31.width <= 1700, "day 31 ends at " & (day31.left + day31.width))
        Finally
            PropIni.PrintOption利用者請求書_ご利用日カレンダーを印刷する = keepCalendar
            PropIni.PrintOption利用者請求書_保険外のご利用日を印刷する = keep
            cデータ_請求_利用者請求書.請求対象年月 = keepMonth
        End Try
    End Sub

End Class
