Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 49 (item 3): 請求データ印刷's office group header (NewPage.Before, repeated on its pages) prints once on the page
''' it opens, and once on each page the office runs on to.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub GroupHeader_EachOfficePagePrintsItsHeadingOnce()
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            For Each o In {({"1310100011", "みどり居宅"}), ({"1370000011", "さくら訪問"})}
                For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_サービス事業者", o(0) & "_0")
                    rec.SetString("事業所番号", o(0))
                    rec.SetString("名称", o(1))
                    rec.SetString("有効フラグ", "1")
                Next
            Next
            mCashManager.ReloadCashData(True)
            ' The first office's 40 forms run over two pages; the second office opens the third.
            Dim own As New cデータ_請求_国保連 With {.事業所番号 = "1310100011", .請求対象年月 = #4/1/2018#}
            For i = 1 To 40
                own.様式第七_リスト.Add(New cデータ_様式第七 With {.被保険者番号 = Format(i, "0000000000"), .被保険者_氏名 = "利用者" & i})
            Next
            Dim rpt As New rpt国保連請求データ({New cデータ_請求_国保連 With {.事業所番号 = "1370000011", .請求対象年月 = #4/1/2018#}, own}.ToList(), False)
            rpt.Run()
            Dim texts = GetType(GrapeCity.ActiveReports.Document.Section.Page).GetField("Texts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim headings = rpt.Document.Pages.Select(Function(p) DirectCast(texts.GetValue(p), List(Of String)).Where(Function(t) t.StartsWith("請求データ一覧")).ToList()).ToList()
            Assert.Equal(3, headings.Count)
            Assert.Equal({"請求データ一覧   事業所 1310100011 みどり居宅"}, headings(0))
            Assert.Equal({"請求データ一覧   事業所 1310100011 みどり居宅"}, headings(1))
            Assert.Equal({"請求データ一覧   事業所 1370000011 さくら訪問"}, headings(2))
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

End Class
