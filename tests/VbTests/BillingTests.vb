Imports FirstCareV5

''' <summary>The billing rules of 014's c請求_基本 that the claim jobs (提供票, 別表, 国保連請求) rest on.</summary>
Public Class BillingTests

    <Fact>
    Public Sub Service_type_names_read_the_same_by_number_or_by_code()
        Assert.Equal("11:訪問介護", c請求_基本.Getサービス種類名称(11))
        Assert.Equal(c請求_基本.Getサービス種類名称("1111"), c請求_基本.Getサービス種類名称(11))
        Assert.Equal("訪みなし", c請求_基本.Getサービス種類名称("A1", FCLib.en.Getサービス種類名称_オプション.カレンダー表示名称))
    End Sub

End Class
