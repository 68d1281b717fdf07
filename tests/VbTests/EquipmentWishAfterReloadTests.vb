''' <summary>
''' Issue 63.1, 福祉用具 基本情報 (on DataLayerTests' database): the 気持ち text and the 留意事項, typed in the boxes an
''' edition shows and saved, are shown in them again when the plan is reopened (the screen blanks the hidden boxes of
''' the same fields after its load; that blank stays there).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub EquipmentPlan_ShowsTheSavedWishAndNotesAgain()
        EquipmentPlanSavedAndReopened("KYEQ63",
            Sub(form)
                form.txt_意欲意向_ご本人の気持ち_内容.Text = "自分でトイレに行きたい"
                form.txt留意事項_New.Text = "段差に注意"
            End Sub,
            Sub(form, saved) Assert.Equal({"自分でトイレに行きたい", "段差に注意"}, {form.txt_意欲意向_ご本人の気持ち_内容.Text, form.txt留意事項_New.Text}))
    End Sub

End Class
