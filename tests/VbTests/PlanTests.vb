Imports FCLib
Imports FirstCareV5

''' <summary>Assessments and plans (issue 30), on DataLayerTests' database.</summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub Plan_NewAssessmentTakesTheNextNumberAmongItsUsersSheets()
        Dim numbers As New List(Of Integer)
        For i As Integer = 1 To 10
            Dim sheet As New cデータ_簡易アセスメント
            sheet.ClearData()
            sheet.FK_利用者 = "AS1"
            sheet.作成年月日 = New Date(2023, 4, i)
            Assert.True(sheet.SaveData(True))
            numbers.Add(sheet.作成番号)
        Next
        Assert.Equal(Enumerable.Range(1, 10), numbers)

        Dim other As New cデータ_簡易アセスメント
        other.ClearData()
        other.FK_利用者 = "AS2"
        other.SaveData(True)
        Assert.Equal(1, other.作成番号)

        ' As the screen lists them: the user's sheets, newest number first.
        Dim listed = cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(mAdo.TBL_ASESUMENTO, "[FK_利用者] = 'AS1'", "[作成番号] desc")
        Assert.Equal(10, listed(0).作成番号)
        Assert.Equal(New Date(2023, 4, 10), listed(0).作成年月日)
    End Sub

    <Fact>
    Public Sub Plan_EveryUserOfTheCacheHoldsItsInsuranceCard()
        ' What 計画書1's 新規 copies (被保険者番号, 要介護度) comes from the cached user's card.
        For Each u In {"CU1", "CU2"}
            For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_利用者", u)
                rec.SetString("姓", "姓" & u)
                rec.SetBoolean("有効フラグ", True)
            Next
            For Each rec As cAdo In New SelectAppend("M_利用者情報_被保険者証", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("FK_利用者", u)
                rec.SetString("被保険者番号", "H" & u)
                rec.SetString("要介護状態区分等", "要介護２")
                rec.SetDate("認定の有効期間_開始", New Date(2022, 4, 1))
                rec.SetDate("認定の有効期間_終了", New Date(2027, 3, 31))
            Next
        Next
        mCashManager.ReloadCashData(True)

        For Each u In {"CU1", "CU2"}
            Dim card As cCashHokensyo = mCashManager.Get利用者情報(u).GetHokensyoInf(#12/31/2099#, False, "")
            Assert.Equal("H" & u, card.HihoNo)
            Assert.Equal("要介護２", card.Yokaigodo)
        Next
    End Sub

End Class
