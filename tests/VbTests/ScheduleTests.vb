Imports FirstCareV5

''' <summary>The schedule classes' service-code rules that the monthly billing rows rest on.</summary>
Public Class ScheduleTests

    <Fact>
    Public Sub Medical_nursing_codes_come_from_the_revision_tables_the_master_builds_at_start()
        Ver4対応_サービスコード.m国保連マスタ_V4 = New 国保連サービスコード

        Assert.Equal("難病等複数回訪問加算(２回)", Ver4対応_サービスコード.get医療サービス名称Byコード("A151"))

        ' 複数回訪問加算: the count picks the row, the same-building class the variant; one visit has none.
        Dim m As New c医療_月間DB_データ
        Assert.Equal("A152", m.get複数回訪問加算コード(3, 0))
        Assert.Equal("A151", m.get複数回訪問加算コード(2, 0))
        Assert.Equal("A157", m.get複数回訪問加算コード(3, 2))
        Assert.Equal("A675", m.get複数回訪問加算コード(2, 3, True))
        Assert.Equal("", m.get複数回訪問加算コード(1, 0))
        Assert.Equal("", m.get複数回訪問加算コード(2, 4))
    End Sub

    <Fact>
    Public Sub A_month_with_one_special_area_day_bills_only_that_day_at_the_raised_price()
        ' 基本療養費Ⅱ (A311) of 5,550 on three days, the special-area add-on (×1.5) on the second only.
        Dim fees As New c医療_単価と日数.基本Ⅱ_精神Ⅲ_同一日に３人以上
        Dim done As Boolean
        fees.calculate("A311", New c医療_月間DB_データ, 5550, done)
        fees.calculate("A311", New c医療_月間DB_データ With {._特別地域訪問看護加算 = True}, 5550, done)
        fees.calculate("A311", New c医療_月間DB_データ, 5550, done)
        Assert.Equal(5550 + 8325 + 5550, fees.基本療養費Ⅱ_看護師等３日まで_３人以上.合計)
    End Sub

    <Fact>
    Public Sub Psychiatric_fee_II_limit_counts_visit_days_not_rows()
        ' Two visits on the 9th, one on the 10th and one on the 11th: three days, within the limit of three a week.
        Dim rows As New List(Of c医療_月間DB_データ)
        For Each t In {#3/9/2021 10:00:00 AM#, #3/9/2021 2:00:00 PM#, #3/10/2021 10:00:00 AM#, #3/11/2021 10:00:00 AM#}
            Dim v As New c医療_月間DB_データ With {.サービス開始日時 = t, .サービス終了日時 = t.AddHours(1)}
            v._療養費区分 = c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ
            rows.Add(v)
        Next
        Assert.False(c月間スケジュール13_訪問看護.calculate精神基本療養費Ⅱ回数(rows, FCLib.en.プランまたは実績.実績))
        Assert.Equal(4, rows.Count)
    End Sub

    <Fact>
    Public Sub Calendar_print_in_time_order_drops_an_entry_when_all_sixteen_slots_of_the_day_are_taken()
        Dim grid(31, 16) As c印刷_データ_カレンダ
        For d = 0 To 31
            For s = 0 To 16
                grid(d, s) = New c印刷_データ_カレンダ
            Next
        Next
        For s = 1 To 16
            grid(9, s).serviceSyurui = "11"
            grid(9, s).FromDate = #3/9/2021 8:00:00 AM#
        Next
        Dim cell As New c印刷_データ_カレンダ
        cell.AddData(grid, #3/9/2021 10:00:00 AM#, #3/9/2021 11:00:00 AM#, "11", "111111", "身体介護", iIs時系列考慮:=True)
        Assert.Equal(#3/9/2021 8:00:00 AM#, grid(9, 16).FromDate)
    End Sub

    <Fact>
    Public Sub Medical_nursing_code_for_a_30_minute_psychiatric_visit_and_a_basic_III_without_qualification()
        Ver4対応_サービスコード.m国保連マスタ_V4 = New 国保連サービスコード
        Dim name As String = "", code As String = "", msg As String = ""

        ' Exactly 30 minutes is 30分以上.
        Ver4対応_サービスコード.Get_03_ServiceCode_医療(#6/7/2021#, "精神Ⅰ", "看護師", 1, "", "", name, code, msg, 30)
        Assert.Equal("A612", code)

        ' 基本Ⅲ with no qualification is billed as 正看, not refused.
        Ver4対応_サービスコード.Get_03_ServiceCode_医療(#6/7/2021#, "基本Ⅲ", "", 1, "", "", name, code, msg, 60)
        Assert.Equal("", msg)
        Assert.Equal("A261", code)
    End Sub

    <Fact>
    Public Sub Medical_nursing_name_with_no_code_in_the_table_returns_a_message()
        Ver4対応_サービスコード.m国保連マスタ_V4 = New 国保連サービスコード
        Dim name As String = "", code As String = "", msg As String = ""

        ' 基本療養費Ⅲ has no 准看 code.
        Ver4対応_サービスコード.Get_03_ServiceCode_医療(#6/7/2021#, "基本Ⅲ", "准看護師", 1, "", "", name, code, msg, 60)
        Assert.Equal("", code)
        Assert.Equal("サービスコード取得不可", msg)
    End Sub

    <Fact>
    Public Sub Two_staff_nursing_visit_of_30_minutes_or_more_is_told_by_the_second_digit()
        ' 複１ marks 30分未満 (複１１, 複２１); 複２ marks 30分以上 (複１２, 複２２), in the month and the week rows alike.
        For Each row In {New With {.Name = "訪看Ⅰ３・複２１", .Over = "1.非該当"}, New With {.Name = "訪看Ⅰ３・複１２", .Over = "2.該当"}}
            Assert.Equal(row.Over, New c月間DB_データ With {.対象_サービスコード名称 = row.Name}.対象_13_二人訪問_複２)
            Assert.Equal(row.Over, New c週間DB_データ With {.対象_サービスコード名称 = row.Name}.対象_13_二人訪問_複２)
        Next
    End Sub
End Class
