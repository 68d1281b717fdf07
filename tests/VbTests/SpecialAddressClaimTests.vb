''' <summary>
''' Issue 60.3: a 住所地特例 period takes the facility insurer's 総合事業単価 (地域区分) on the user's 地域密着 (78) claim line
''' of that month, from the program's first load on (as 予定管理/国保連請求 build the line), not only after the unit-price
''' screen has saved.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub SpecialAddressPeriod_ClaimLineTakesTheFacilityInsurersAreaFromTheFirstLoad()
        AddUserWithCard("KYJT61", "と", "6100000001")
        For Each rec As FCLib.cAdo In New FCLib.SelectAppend("M_登録情報_総合事業単価", FCLib.fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("保険者番号", "132019")
            rec.SetString("地域区分", "7.３級地")
            rec.SetDate("適用開始年月", #4/1/2015#)
        Next
        For Each rec As FCLib.cAdo In New FCLib.SelectAppend("M_利用者情報_住所地特例", FCLib.fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("FK_利用者", "KYJT61")
            rec.SetString("施設所在保険者番号", "132019")
            rec.SetDate("適用期間_開始", #3/1/2021#)
            rec.SetDate("適用期間_終了", #9/30/2021#)
        Next
        FirstCareV5.cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ = Nothing ' as the program starts
        FCLib.mCashManager.ReloadCashData(True)

        Dim line As New FirstCareV5.c請求_基本("", "1370000078_0", "1370000078", "1.１級地", "5.地域密着型", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", "", "", FCLib.en.送迎減算.不明, "", "78", "KYJT61", #3/1/2021#)

        Assert.Equal({"132019", "7.３級地"}, {line.事業所所在地_保険者番号, line.地域区分})
    End Sub

End Class
