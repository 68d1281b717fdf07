Imports FCLib
Imports FirstCareV5

''' <summary>
''' The 国保連 claim's calculation (国保連請求CSVCreator.calc請求計算, what 請求計算 runs for each registered job) on
''' DataLayerTests' database: the users registered for the month are billed from their month's actuals. Also the
''' 請求再計算 (c請求_ReCalculator.s_Calc請求計算) on a month's actuals.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AddActuals(user As String, month As Date)
        Dim main As String = user & "_" & Format(month, "yyyyMM") & "_0"
        For Each rec As cAdo In New SelectAppend("T_実績管理_月単位情報", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("FK_利用者", user)
            rec.SetString("PK_実績_メイン", main)
            rec.SetString("保険者番号", "131011")
            rec.SetInt("実績_対象年月", CInt(Format(month, "yyyyMM")))
            rec.SetString("実績_状態", "確定")
            rec.SetString("居宅介護支援費", "431002")
        Next
        For Each rec As cAdo In New SelectAppend("T_実績管理_単位数管理", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_単位数管理", main & "_1310100011_0_11")
            rec.SetString("FK_メイン", main)
            rec.SetString("FK_利用者", user)
            rec.SetString("FK_サービス提供事業所番号", "1310100011_0")
            rec.SetString("サービス種類コード", "11")
            rec.SetString("実績_状態", "確定")
            rec.SetInt("年月", CInt(Format(month, "yyyyMM")))
        Next
        For Each day As Integer In {5, 12}
            For Each rec As cAdo In New SelectAppend("T_実績管理_居宅_月間", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("FK_サービス事業所", "1310100011_0")
                rec.SetString("FK_利用者", user)
                rec.SetString("FK_実績_メイン", main)
                rec.SetDate("サービス開始日時", month.AddDays(day - 1).AddHours(10))
                rec.SetDate("サービス終了日時", month.AddDays(day - 1).AddHours(10.75))
                rec.SetDate("スケジュール_サービス開始日時", month.AddDays(day - 1).AddHours(10))
                rec.SetDate("スケジュール_サービス終了日時", month.AddDays(day - 1).AddHours(10.75))
                rec.SetString("対象_サービスコード", "1001")
                rec.SetString("対象_サービス種類", "11")
            Next
        Next
    End Sub

    <Fact>
    Public Sub KokuhorenClaim_TheRegisteredUsersAreBilledFromTheirMonthsActuals()
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_サービス事業者", "1310100011_0")
                rec.SetString("事業所番号", "1310100011")
                rec.SetString("名称", "みどりケア")
                rec.SetString("種類11_訪問介護", "1")
                rec.SetString("種類43_サービス計画", "1")
                rec.SetString("有効フラグ", "1")
            Next
            ' The office is the company's own for both services (自社情報's combos, which the trial licence greys out).
            For Each rec As cAdo In New SelectAppend("M_登録情報_自社", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("自己_PK_事業所_11", "1310100011_0")
                rec.SetString("自己_PK_事業所_43", "1310100011_0")
            Next
            AddUserWithCard("KC000001", "あ", "0000000001")
            AddUserWithCard("KC000002", "い", "0000000002")
            ' The job 請求対象として登録 saves for 令和03年03月: both users with every form chosen.
            Dim job As New cデータ_請求手順定義() With {.作成番号 = 1, .対象年月 = 202103}
            For Each user In {"KC000001", "KC000002"}
                AddActuals(user, #3/1/2021#)
                For Each rec As cAdo In New SelectAppend("T_請求管理_請求手順_利用者別", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("FK_利用者", user)
                    rec.SetInt("作成番号", 1)
                    rec.SetString("保険者番号", "131011")
                    rec.SetString("被保険者番号", "000000000" & Right(user, 1))
                    rec.SetString("請求区分_様式１１_タイプ", "新規")
                    rec.SetString("請求区分_様式２_区分", "1")
                    rec.SetString("請求区分_様式７_区分", "1")
                Next
            Next
            mCashManager.ReloadCashData(True)

            Dim billed As New List(Of c請求_利用者情報), failed As New List(Of cデータ_請求手順_利用者別)
            Dim data As New List(Of cデータ_請求_国保連), messages As New List(Of String)
            Call New 国保連請求CSVCreator().calc請求計算(job, billed, failed, data, messages, False)

            Assert.Empty(failed)
            Assert.Equal({"KC000001", "KC000002"}, billed.Select(Function(u) u.FK_利用者).OrderBy(Function(k) k))
            Assert.All(billed, Sub(u) Assert.Equal(2, u.DB月間実績_リスト.Count))
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

    <Fact>
    Public Sub Kokuhoren_OwnRateCommunityRowsOfDifferingRatesTakeThePublicFundingInTheirTotal()
        ' 総合事業 独自定率 (A3) of one office and insurer: code 1111 at 90% and 1112 at 80%, 1000 units each, with
        ' public funding 10 at 95% over the row's own insurance rate. The 別表's type total is summed from one subtotal a rate.
        Dim saved = cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
        OnOwnDatabase(
            Sub()
                Try
                    cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ = New List(Of cデータ_登録情報_総合事業サービスコード) From {
                        New cデータ_登録情報_総合事業サービスコード With {.サービス項目コード = "1111", .適用開始年月 = "202104", .給付率 = 90},
                        New cデータ_登録情報_総合事業サービスコード With {.サービス項目コード = "1112", .適用開始年月 = "202104", .給付率 = 80}}
                    Dim rows As New List(Of c請求_基本)
                    For Each code In {"1111", "1112"}
                        Dim r As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", "11", "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue) With {
                            .サービス種類 = "A3", .サービスコード = code, .事業所番号 = "1310100011", .FK_事業所 = "1310100011_0",
                            ._対象_総合事業_保険者番号 = "131011", ._対象_総合事業_適用開始年月 = #4/1/2021#, .単位数単価 = 1000}
                        For Each slot In {0, 1} ' slot 1: the units public funding 1 covers
                            r.公費含む回数(slot) = 1
                            r.公費含むサービス単位数_金額(slot) = 1000
                            r.公費含む区分支給限度基準内単位数(slot) = 1000
                        Next
                        rows.Add(r)
                    Next
                    Dim limits As New _SS(Of Integer)(False)
                    limits("A3") = Integer.MinValue
                    Dim kohi As New List(Of c請求_公費情報) From {New c請求_公費情報 With {.制度 = "10", .公費の給付率 = 95, .Is保険給付率摘要 = True}}
                    Dim result As New List(Of c請求_基本)
                    c請求_基本.Make別表(en.請求計算方式.国保連請求_方式, en.別表_集計タイプ.合計行_事業所サービス種類別, rows, result, False, 90, 5000,
                                       kohi, limits, New List(Of c単位数管理DB_データ), True, 0, New List(Of c請求_基本))
                    Dim total = result.Last()
                    Assert.True(total.Is合計行)
                    ' Public funding 1 bills the rest up to 95% of each subtotal's 10000: 5% at 90 and 15% at 80.
                    Assert.Equal(2000, total.公費請求額(0))
                Finally
                    cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ = saved
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub Recalculation_DropsTheUnitRowOfAnActualMonthWithNoVisitsLeft()
        ' A month's actual record and its 単位数管理 row, its visits all deleted: the 〆's recalculation (実績のみ) removes the row.
        OnOwnDatabase(
            Sub()
                AddUserWithCard("RC000001", "あ", "0000000001")
                mCashManager.ReloadCashData(True)
                AddActuals("RC000001", #3/1/2021#)
                For Each rec As cAdo In New SelectUpdate("T_実績管理_居宅_月間", "[FK_利用者] = 'RC000001'", fc.AdoObj_Upd)
                    rec.Delete()
                    rec.Update()
                Next
                c請求_ReCalculator.s_Calc請求計算({"RC000001"}, #3/1/2021#, 1, Nothing, c請求_ReCalculator.月展開モード_予定または両方.実績のみ)
                fc.AdoObj_Seq.GetRs("Select Count(*) As N From [T_実績管理_単位数管理] Where [レコード削除情報] Is Null And [FK_利用者] = 'RC000001'")
                Assert.Equal(0, fc.AdoObj_Seq.GetInt("N"))
            End Sub)
    End Sub

    <Fact>
    Public Sub VisitActualRegistration_LoadsTheMonthsActuals()
        ' The visit-actual registration loads with 請求_予定実績_両方 and takes the month's actual key from it.
        OnOwnDatabase(
            Sub()
                AddUserWithCard("AP000001", "あ", "0000000001")
                mCashManager.ReloadCashData(True)
                AddActuals("AP000001", #3/1/2021#)
                Dim user As New c請求_利用者情報()
                user.InitLoad("AP000001", #3/5/2021#, en.請求_初期DB読込み_オプション.請求_予定実績_両方, True)
                Assert.Equal("AP000001_202103_0", user.DB月単位情報_実績.PK_XXメイン)
                Assert.Equal(2, user.DB月間実績_リスト.Count)
            End Sub)
    End Sub

End Class
