' Issue 4's round trip of a 014 data class through cAdo on the SQL Server stand-in: it compiles once cデータ_登録_初期値情報 does.
Partial Public Class DataLayerTests

    <Fact>
    Public Sub DataClass_SavedAndReadBackKeepsTheInitialValuesTheBillingUses()
        Dim saved As New FirstCareV5.cデータ_登録_初期値情報
        saved.ClearData()
        saved.消費税_端数処理 = "四捨五入"
        saved.通所_72_機能訓練 = True
        saved.介護経過記録読込み件数 = 50
        saved.夜勤_終了時刻 = New Date(2020, 1, 1, 7, 30, 0)
        saved.訪問介護計画書_利用者同意欄文章 = "上記の計画について説明を受け、同意しました。"
        saved.SaveData(True)
        Assert.NotEqual("", saved.更新キー)

        Dim read As New FirstCareV5.cデータ_登録_初期値情報
        Assert.True(read.LoadData())
        Assert.Equal(saved.更新キー, read.更新キー)
        Assert.Equal(50, read.介護経過記録読込み件数)
        Assert.Equal(saved.夜勤_終了時刻, read.夜勤_終了時刻)
        Assert.Equal(saved.訪問介護計画書_利用者同意欄文章, read.訪問介護計画書_利用者同意欄文章)
        Assert.Equal("2.あり", read.val対象_72_機能訓練)
        ' 10% of 105 is 10.5: rounded half up by the stored rule, where the default truncates it
        Assert.Equal(11, read.Calc消費税額(105))
    End Sub

    <Fact>
    Public Sub Reservation_LoadedWithTheLegacyTransportKindTakesItIntoItsTransportEntry()
        ' A reservation stored before the slot list: its transport kind is only in the legacy field 送迎区分.
        Dim r As New FirstCareV5.cデータ_予約情報 With {.送迎区分 = "往復"}
        r.f_Load初期値項目リスト()
        Assert.Equal("3.往復", r.f_GetString初期値項目(FirstCareV5.cデータ_予約情報.enum項目ID.加算, FirstCareV5.c利用者_プロパティ.enum加減算名称.送迎加算.ToString))
        Assert.Equal(FCLib.en.送迎加算_タイプ.往復, r.en送迎区分)
    End Sub

    <Fact>
    Public Sub StayChargeListLine_ShowsTheChargeNameOfAMonthFrom201910On()
        Dim d As New FirstCareV5.cデータ_居住利用 With {.FK_利用者 = "KR_U1", .対象年月 = 202001, .日付 = 15, .個数 = 1}
        d.Set有料サービス情報(New FirstCareV5.cデータ_登録_有料サービス_201910 With {.課金コード = "KR01", .課金名称 = "朝食"})
        Dim line As New FirstCareV5.cデータ_居住利用.c一覧表示用データ With {.mData = d}
        Assert.Contains(" 朝食<KR01>", line.ToString())
    End Sub

End Class
