Imports FCLib
Imports FirstCareV5

''' <summary>
''' The 国保連/包括 claim's 給付管理票 (cデータ_様式第十一.Add, what 請求計算 calls for each user with the 別表 it built)
''' and the 給付管理票の結合 dialog, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub ClaimFlow_TheHoukatsuClaimOfAYoushienUserIsTheOwn46OfficesForm()
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            For Each o In {"1310100043", "1310100046"}
                For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_サービス事業者", o & "_0")
                    rec.SetString("事業所番号", o)
                    rec.SetString("名称", "事業所" & o)
                    rec.SetString("有効フラグ", "1")
                Next
            Next
            For Each rec As cAdo In New SelectAppend("M_登録情報_自社", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("自己_PK_事業所_43", "1310100043_0")
                rec.SetString("自己_PK_事業所_46", "1310100046_0")
            Next
            mCashManager.ReloadCashData(True)

            ' A 要支援 user's 別表 as the claim builds it (プラン mode): the 介護予防訪問看護 total row holds its units
            ' in 公費含む種類支給限度基準内単位数.
            Dim user As New c請求_利用者情報(en.請求計算方式.国保連請求_方式) With {.FK_利用者 = "KC000001", .請求年月_月初 = #3/1/2021#}
            user.保険証情報.月末の要介護度 = "要支援１"
            user.保険証情報.保険者番号 = "131011"
            Dim row As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", "63", "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue) With {.Is合計行 = True, .サービス種類 = "63", .事業所番号 = "1310100011"}
            row.公費含む種類支給限度基準内単位数(0) = 1176
            Dim data As New List(Of cデータ_請求_国保連), made As Boolean

            Assert.True(cデータ_様式第十一.Add(made, user, "新規", New List(Of c請求_基本) From {row}, data))

            Dim office = Assert.Single(data)
            Assert.Equal("1310100046", office.事業所番号)
            Assert.Equal(1176, Assert.Single(office.様式第十一_リスト).給付計画合計単位数)
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

    <Fact>
    Public Sub ClaimFlow_TheMergeAddsTheEarlierMonthsFormsToTheClaimsKFile()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "merge_" & Guid.NewGuid().ToString("N"))
        Dim office As String = IO.Path.Combine(folder, "J13101000430")
        IO.Directory.CreateDirectory(office)
        ' The previous version's 給付管理票 file of 平成30年03月 for the office.
        Dim old As String = IO.Path.Combine(office, "K20180301.csv")
        IO.File.WriteAllLines(old, {"1,000001,0,2,8222,,,1310100043,13,7,201803,0",
                                    "2,000002,""8222"",""201803"",""131011"",""1310100043"",""1"",""old1""",
                                    "2,000003,""8222"",""201803"",""131011"",""1310100043"",""1"",""old2""",
                                    "3,000004"}, Text.Encoding.GetEncoding("shift_jis"))
        ' The claim of 平成30年04月 as 請求計算 made it.
        Dim claim As New c画面_国保連or包括.c伝送データ_フォーマット With {.事業所番号 = "1310100043", .ファイル名 = "K20180401.csv",
            .Is様式第十一 = True, .対象年月_開始 = #4/1/2018#}
        claim.データ行_リスト.Add("""8222"",""201804"",""131011"",""1310100043"",""1"",""new""")
        claim.対象年月List.Add(#4/1/2018#)
        d給付管理票の結合1.請求対象年月YYYYMM_Int = 201804
        d給付管理票の結合1.特定事業所番号_指定あり = ""
        Using dlg As New d給付管理票の結合1
            dlg.伝送データ_リスト = New List(Of c画面_国保連or包括.c伝送データ_フォーマット) From {claim}
            dlg.スマート伝送フォルダ = folder
            dlg.radioファーストケア伝送.Checked = True
            dlg.Show()
            dlg.OK_Button.PerformClick()
        End Using
        Try
            Assert.Equal({old}, d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト)
            Assert.Equal("K201803_99.csv", claim.ファイル名)
            Assert.Equal(3, claim.データ行_リスト.Count)
            Assert.EndsWith("""old1""", claim.データ行_リスト(0))
            Assert.EndsWith("""new""", claim.データ行_リスト(2))
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

End Class
