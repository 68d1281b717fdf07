Imports FCLib
Imports FirstCareV5

''' <summary>
''' The provider's 様式第二 as 請求計算 makes it (cデータ_様式第二.Add様式第二_利用者 over the 別表 国保連請求CSVCreator builds in
''' プラン mode), on DataLayerTests' database: every user's lines and the summary's units and amounts.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Function 別表行(code As String, units As Integer, count As Integer, isDetail As Boolean, isTotal As Boolean) As c請求_基本
        Dim r As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", "11", "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue) With {
            .Is明細行 = isDetail, .Is合計行 = isTotal, .サービス種類 = "11", .サービスコード = code, .事業所番号 = "1370000011", .FK_事業所 = "1370000011_0",
            .サービス単位数 = units, .単位数単価 = 1105, .保険給付率 = If(isTotal, 90, 0)}
        r.公費含む回数(0) = count
        r.公費含むサービス単位数_金額(0) = units * count
        If isTotal Then r.公費含む種類支給限度基準内単位数(0) = units * count ' プラン mode: the units stand here, the amounts are left at 0
        Return r
    End Function

    <Fact>
    Public Sub ProviderClaim_Form2HasEveryUsersLinesAndTheSummarysAmounts()
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_サービス事業者", "1370000011_0")
                rec.SetString("事業所番号", "1370000011")
                rec.SetString("種類11_訪問介護", "1")
                rec.SetString("有効フラグ", "1")
            Next
            For Each rec As cAdo In New SelectAppend("M_登録情報_自社", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("自己_PK_事業所_11", "1370000011_0")
            Next
            mCashManager.ReloadCashData(True)

            ' 山田: two codes ×4 and the type's total row; 佐藤: one code ×4, whose detail row is the total row too.
            Dim total As c請求_基本 = 別表行("", 0, 0, False, True)
            total.公費含む種類支給限度基準内単位数(0) = 800
            Dim users = {New List(Of c請求_基本) From {別表行("111133", 100, 4, True, False), 別表行("111313", 100, 4, True, False), total},
                         New List(Of c請求_基本) From {別表行("111133", 100, 4, True, True)}}
            Dim data As New List(Of cデータ_請求_国保連)
            For i As Integer = 0 To 1
                Dim user As New c請求_利用者情報(en.請求計算方式.国保連請求_方式) With {.FK_利用者 = "KY00000" & (i + 1), .請求年月_月初 = #3/1/2021#}
                Assert.True(cデータ_様式第二.Add様式第二_利用者(請求Utility.様式第二_区分.様式二, user, users(i), data))
            Next

            Dim forms = Assert.Single(data).様式第二_リスト
            Assert.Equal({"1133 400", "1313 400"}, forms(0).明細_リスト.Select(Function(m) m.サービス項目コード & " " & m.サービス単位数))
            Assert.Equal({"1133 400"}, forms(1).明細_リスト.Select(Function(m) m.サービス項目コード & " " & m.サービス単位数))
            Dim s = Assert.Single(forms(0).集計_リスト)
            Assert.Equal({800, 1105, 7956, 884}, {s.保険_単位数合計, s.保険_単位数単価, s.保険_請求額, s.保険_利用者負担額})
            s = Assert.Single(forms(1).集計_リスト)
            Assert.Equal({400, 3978, 442}, {s.保険_単位数合計, s.保険_請求額, s.保険_利用者負担額})
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

End Class
