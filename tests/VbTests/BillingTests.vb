Imports FirstCareV5

''' <summary>The billing rules of 014's c請求_基本 that the claim jobs (提供票, 別表, 国保連請求) rest on.</summary>
Public Class BillingTests

    <Fact>
    Public Sub Service_type_names_read_the_same_by_number_or_by_code()
        Assert.Equal("11:訪問介護", c請求_基本.Getサービス種類名称(11))
        Assert.Equal(c請求_基本.Getサービス種類名称("1111"), c請求_基本.Getサービス種類名称(11))
        Assert.Equal("訪みなし", c請求_基本.Getサービス種類名称("A1", FCLib.en.Getサービス種類名称_オプション.カレンダー表示名称))
    End Sub

    <Fact>
    Public Sub Each_deduction_row_follows_its_own_group_when_two_are_inserted()
        ' The 提供票 rows: 訪問介護 of office A, then 通所介護 of office B. The first deduction goes after B, the
        ' second after A; the second must not land one row off because of the first insert.
        Dim rowA = 請求行("11", "A", "rowA") : Dim rowB = 請求行("15", "B", "rowB")
        Dim dedB = 請求行("15", "B", "dedB") : Dim dedA = 請求行("11", "A", "dedA")
        Dim result = New c請求_減算型計算().insert減算行(New List(Of c請求_基本) From {rowA, rowB}, New List(Of c請求_基本) From {dedB, dedA})
        Assert.Equal({"rowA", "dedA", "rowB", "dedB"}, result.Select(Function(r) r.サービスコード))
    End Sub

    <Fact>
    Public Sub Preventive_facility_and_group_living_totals_carry_their_own_heading()
        Assert.Equal("介護予防特定施設入居者生活介護合計", c請求_基本.Get合計サービス種類名称("35", ""))
        Assert.Equal("介護予防認知症対応型共同生活介護合計", c請求_基本.Get合計サービス種類名称("37", ""))
    End Sub

    <Fact>
    Public Sub A_clone_keeps_the_pharmacy_visit_on_the_31st()
        Dim row = 請求行("34", "A", "row")
        ReDim row.居宅療養_サポート薬局_サービス日List(31)
        row.居宅療養_サポート薬局_サービス日List(31) = 1
        Assert.Equal(1, c請求_基本.Clone数値項目以外(row).居宅療養_サポート薬局_サービス日List(31))
    End Sub

    <Fact>
    Public Sub Medical_base_visits_lose_only_the_days_of_an_earlier_base_record()
        ' 医療 visits (type 13): an earlier B999 line, not a base 療養費, insured on the 10th; then the base A341
        ' insured on the 3rd, 10th and 17th. Only an earlier base line takes days away, so A341 keeps all three.
        Dim other = 請求行("13", "A", "B999") : other.日付リスト.サービス日(8, 10) = 1
        Dim base = 請求行("13", "A", "A341")
        For Each d In {3, 10, 17}
            base.日付リスト.サービス日(8, d) = 1
        Next
        c画面_請求_医療保険請求.Calc_医療_本体の保険分回数(New List(Of c請求_基本) From {other, base})
        Assert.Equal(3, base.公費含む回数(0))
    End Sub

    <Fact>
    Public Sub Same_building_reduction_is_one_row_for_several_visits_of_one_office()
        ' Two 訪問介護 visits of one office in band 2 (同一建物 20人以上) make one reduction row, not one a visit.
        Dim visits = New List(Of c請求_基本) From {請求行("11", "A", "111111"), 請求行("11", "A", "111111")}
        For Each v In visits
            v.対象_XX_同一建物居住減算_20人以上or50人以上 = "2"
        Next
        Dim result = New c請求_同一建物減算計算().New_Remake同一建物減算行_国保連用(visits, visits.ToList, #4/1/2021#)
        Assert.Single(result.Where(Function(r) r.Is同一建物減算1or2行))
    End Sub

    Private Shared Function 請求行(type As String, office As String, code As String) As c請求_基本
        Return New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, FCLib.en.送迎減算.不明, "", type, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue) With {.サービス種類 = type, .FK_事業所 = office, .サービスコード = code}
    End Function

End Class
