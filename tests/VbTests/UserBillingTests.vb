Imports FirstCareV5

''' <summary>014's per-user billing (c請求_利用者情報): the welfare-only recalculation and the send sheet's units.</summary>
Public Class UserBillingTests

    <Fact>
    Public Sub 生保単独_PersonalChargeIsTakenOnceInListOrderAndAPerTypeChargeWins()
        Dim list As New List(Of c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算)
        c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(list, "11", "J1", 10000, 0.0, 1000, 0, 0, 0, 0)
        c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(list, "15", "J2", 8000, 0.0, 1000, 0, 0, 0, 0)
        c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(list, "1100", "J1", 2000, 0.0, 1000, 0, 0, 0, 0)
        c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Add(list, "11", "J3", 4000, 0.0, 1000, 0, 0, 0, 0)
        Dim perType As New _SS(Of Integer)(True)
        perType("15") = 3000

        c請求_利用者情報.c生保単独専用_公費請求額_利用者負担額_公費本人負担額_再計算.Calc利用者負担額と公費本人負担額(list, 1500, perType)

        Assert.Equal(3, list.Count)
        Assert.Equal({10500, 1500}, {list(0).公費請求額, list(0).利用者負担額})
        Assert.Equal({5000, 3000}, {list(1).公費請求額, list(1).利用者負担額})
        Assert.Equal({4000, 0}, {list(2).公費請求額, list(2).利用者負担額})
    End Sub

    <Fact>
    Public Sub 送信票単位数_SumsTheOfficesTypesAndARecalculatedTypeReplacesItsShare()
        Dim byOffice As New Dictionary(Of String, c請求_利用者情報.提供票別表送信票印刷用単位数)
        c請求_利用者情報.提供票別表送信票印刷用単位数.AddTo事業所(byOffice, "1234567890", "11", 1000, 800, 200)
        c請求_利用者情報.提供票別表送信票印刷用単位数.AddTo事業所(byOffice, "1234567890", "11", 1100, 900, 200)
        c請求_利用者情報.提供票別表送信票印刷用単位数.AddTo事業所(byOffice, "1234567890", "15", 500, 500, 0)
        c請求_利用者情報.提供票別表送信票印刷用単位数.AddTo事業所(byOffice, "9999999999", "11", 70, 70, 0)

        With byOffice("1234567890")
            Assert.Equal({1600, 1400, 200}, {.予定単位数, .国保請求単位数, .超過単位数})
        End With
    End Sub

End Class
