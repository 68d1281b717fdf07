Imports FCLib
Imports FirstCareV5
Imports _請求viewer

''' <summary>The claim CSV 014 writes (サービス計画証明書印刷, 請求計算) as 002's viewer reads it back.</summary>
Partial Public Class ViewerTests

    <Fact>
    Public Sub Form7Csv_WrittenBy014_IsReadBy002WithItsPersonCodesAndTotals()
        Dim screen = NewScreen()
        Dim f As New cデータ_様式第七 With {.事業所番号 = "1370100022", .サービス提供年月 = 202103, .保険者番号 = "131011",
            .被保険者番号 = "0000000001", .生年月日 = #1/15/1940#, .性別 = "女性", .要介護状態区分 = "要介護２",
            .認定有効期間_開始 = #4/1/2020#, .認定有効期間_終了 = #3/31/2022#, .届出年月日 = #4/1/2020#,
            .担当介護支援専門員番号 = "13000001", .単位数単価 = 1090}
        f.明細_リスト.Add(New cデータ_様式第七.c明細 With {.サービスコード = "1121", .単位数 = 1076})
        f.明細_リスト.Add(New cデータ_様式第七.c明細 With {.サービスコード = "4001", .単位数 = 300})
        Dim claim = New cデータ_請求_国保連 With {.事業所番号 = f.事業所番号, .請求対象年月 = #3/1/2021#}
        claim.様式第七_リスト.Add(f)
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "J" & f.事業所番号 & "0_" & Guid.NewGuid().ToString("N"))
        Dim files As New List(Of String)
        For Each fmt In claim.Make伝送データ_リスト(False)
            files.Add(IO.Path.Combine(dir, fmt.ファイル名))
            Assert.True(c画面_国保連or包括.c伝送データ_フォーマット.Save_File(True, files.Last, "4", fmt))
        Next

        ' As the viewer loads its files: read and checked, then records.
        Dim t = GetType(c請求viewer_メイン画面), flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        t.GetMethod("CSVデータToメモリ", flags).Invoke(screen, {t.GetMethod("Csv読み込み", flags).Invoke(screen, {files})})
        Dim records = DirectCast(t.GetField("ListAllRecord", flags).GetValue(screen), List(Of cRecord))
        Dim person = screen.makeListFromAllRecored(records, False).Single(Function(g) g.交換情報識別番号 = "8124")._MyList利用者毎.Single()

        Dim total = person._My様式七_明細番号99レコード
        Assert.Equal("0000000001", total._被保険者番号)
        Assert.Equal("2", total.性別コード)
        Assert.Equal("22", total.要介護状態区分コード)
        Assert.Equal("1090", total.単位数単価)
        Assert.Equal("1376", total.単位数合計)
        Assert.Equal("14998", total.請求金額)
        Assert.Equal({"431121", "434001"}, person._My様式七_明細List.Where(Function(r) r IsNot Nothing).Select(Function(r) r.サービスコード).OrderBy(Function(s) s).ToArray())
    End Sub

End Class

''' <summary>利用者請求's bill as its preview lays it out.</summary>
Public Class UserBillPrintTests

    <Fact>
    Public Sub UserBill_HeadingCarriesTheTitleBeforeTheDocumentName()
        ' The title GetTitle chose (the row's saved title) and the copy's document name, as the converter and the print fill them.
        Dim bill As New FcStandardReports.c利用者請求書ReportSource With {.文書名 = "請求書", .文書対象 = "介護サービスご利用料", .利用者氏名 = "佐藤 花江"}
        Dim rpt As New FcStandardReports.rpt利用者請求書(New List(Of FcStandardReports.c利用者請求書ReportSource) From {bill}, New FcStandardReports.c利用者請求書PrintOption)
        rpt.Run()
        Assert.Equal("介護サービスご利用料　請求書", DirectCast(rpt.Sections("grpHeader").Controls("txt文書名"), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text)
    End Sub

End Class
