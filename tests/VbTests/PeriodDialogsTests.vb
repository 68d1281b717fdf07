Imports FirstCareV5

''' <summary>
''' Date dialogs' own range checks: the 被保険者証 記載期間 takes only a month-end as its end.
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

End Class
