Imports FirstCareV5

''' <summary>
''' Dialogs' own range checks: the 被保険者証 記載期間 takes only a month-end as its end, a 訪問リハ (64)
''' start date must fall within the range the rehab start dialog shows (not after the first day the add-on is set),
''' and the 区分支給限度額 dialog takes a 事業対象者's limit up to 要支援１'s.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub InsuranceCardPeriodDialog_TakesOnlyAMonthEndAsTheEnd()
        Dim dlg As New dlg被保険者証_記載期間_設定 With {.開始日 = #4/1/2021#, .終了日 = #3/15/2022#}
        Try
            dlg.Show()
            ClickClosingMessages(dlg.OK_Button)
            Assert.NotEqual(DialogResult.OK, dlg.DialogResult)
            Assert.True(dlg.Visible)
            dlg.date有効期間_終了._My日付 = #3/31/2022#
            dlg.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal(#3/31/2022#, dlg.終了日)
        Finally
            dlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RehabStartDialog_RefusesAVisitRehabStartAfterTheFirstAddOnDay()
        Dim dlg As New dlg一括設定_リハビリ起算日 With {.サービス種類 = 64, .リハビリ起算日_名称 = "起算日", .リハビリ起算日 = #4/15/2021#,
            .リハビリ起算日_三ヶ月の月内下限 = #4/10/2021#, .リハビリ起算日_三ヶ月の月内上限 = #4/20/2021#}
        Try
            dlg.Show()
            ClickClosingMessages(dlg.OK_Button)
            Assert.NotEqual(DialogResult.OK, dlg.DialogResult)
            Assert.True(dlg.Visible)
            dlg.MyDate1._My日付 = #4/1/2021#
            dlg.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dlg.DialogResult)
            Assert.Equal(#4/1/2021#, dlg.リハビリ起算日)
        Finally
            dlg.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CareLimitDialog_TakesTheYoushien1AmountForAProgramEligibleUser()
        Using dlg As New dlg区分支給限度額変更(#4/1/2024#) With {.現在の要介護度 = "事業対象者"}
            dlg.Show()
            dlg.txt区分支給限度額.Text = "5032"
            Assert.True(dlg.OK_Button.Enabled)
            Assert.Equal("", dlg.lblvalidate.Text)
        End Using
    End Sub

End Class
