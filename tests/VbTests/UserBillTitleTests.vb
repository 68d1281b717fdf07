Imports FCLib
Imports FirstCareV5

''' <summary>
''' 利用者請求's titles (タイトル設定): the screen keeps one title per row of its form (en.利用者請求書領収書タイトル, column
''' 利用者請求書領収書タイトル_&lt;name&gt; of M_初期値情報, box txt&lt;name&gt;), on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub UserBillTitles_SavedInM初期値情報_AreReadBackIntoTheScreensRowsWhenItOpens()
        ' Saved as the screen's print saves them: each name's column of M_初期値情報's first row.
        Dim titles As New Dictionary(Of String, String) From {
            {"介護のみ", "介護サービスご利用料"}, {"保険外サービスのみ", "保険外サービスご利用料"},
            {"介護と保険外サービス", "介護・保険外ご利用料"}}
        fc.AdoObj_Seq.GetRs_SelectAll("M_初期値情報", "", "")
        If fc.AdoObj_Seq.EOF Then
            For Each rec As cAdo In New SelectAppend("M_初期値情報", fc.AdoObj_Upd)
                rec.Append()
            Next
        End If
        For Each rec As cAdo In New SelectUpdate("M_初期値情報", "", Nothing)
            For Each t In titles
                rec.SetString(NameOf(en.利用者請求書領収書タイトル) & "_" & t.Key, t.Value)
            Next
            rec.Update()
            Exit For
        Next

        ' As Run.DispatchPage(請求, 請求_利用者請求): the controller makes its form, whose start reads the titles.
        Run.MajorNo = en.タブボタン_番号.請求
        Run.MinorNo = en.タブシート_番号.請求_利用者請求
        Dim screen As New c画面_利用者請求()
        Dim form = DirectCast(Run.クライアントForm, f利用者請求)
        Try
            Assert.Equal(titles("介護のみ"), form.txt介護のみ.Text)
            Assert.Equal(titles("保険外サービスのみ"), form.txt保険外サービスのみ.Text)
            Assert.Equal(titles("介護と保険外サービス"), form.txt介護と保険外サービス.Text)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
        End Try
    End Sub

End Class
