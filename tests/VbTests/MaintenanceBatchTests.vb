Imports FCLib

''' <summary>
''' 014's start-up maintenance batches (AbstractMentenanceBatch): a batch does its work once per
''' database and stamps its K_管理情報 field. Runs in DataLayerTests' database (014's schema script
''' through the SQL Server stand-in), so the two never run side by side.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Function Read利用サービス78(user As String) As String
        fc.AdoObj_Seq.GetRs_SelectAll("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", user), "")
        Return fc.AdoObj_Seq.GetString("種類78_地域密着型通所介護")
    End Function

    <Fact>
    Public Sub MaintenanceBatch_RunsOncePerDatabase()
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "MB1")
            rec.SetString("種類15_通所介護", "1")
        Next
        Dim batch As New FirstCareV5.MentenanceBatch78利用者情報_利用サービス更新()

        batch.doMentenance()
        Assert.Equal("1", Read利用サービス78("MB1"))
        fc.AdoObj_Seq.GetRs_SelectAll("K_管理情報", "", "")
        Assert.StartsWith("済,", fc.AdoObj_Seq.GetString("データ更新情報_78利用情報_更新日"))

        With fc.AdoObj_Upd
            .GetRs_Update("M_利用者_個人", "[PK_利用者] = 'MB1'")
            .SetString("種類78_地域密着型通所介護", "")
            .Update()
        End With
        batch.doMentenance()
        Assert.Equal("", Read利用サービス78("MB1"))
    End Sub

    <Fact>
    Public Sub MonitoringDatePatch_SetsTheUsersNewestMonitoringDate()
        OnOwnDatabase(
            Sub()
                For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_利用者", "MD1")
                Next
                For Each rec As cAdo In New SelectAppend("T_サービス計画_居宅_モニタリング評価_01基本", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("FK_利用者", "MD1")
                    rec.SetDate("作成年月日", #5/1/2020#)
                Next
                GetType(FirstCareV5.mMaintenance).GetMethod("Patch_居宅サービス計画_モニタリング_リストに表示する更新日修正", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {Nothing, Nothing})
                fc.AdoObj_Seq.GetRs_SelectAll("M_利用者_個人", "[PK_利用者] = 'MD1'", "")
                Assert.Equal(#5/1/2020#, fc.AdoObj_Seq.GetDate("サービス計画書_モニタリング_最終更新日"))
            End Sub)
    End Sub

    <Fact>
    Public Sub NewChargeMasterPatch_WritesTheDayRateWithoutTaxAsTheBodyDayRate()
        ' The fixed monthly charge MP01 of the new master; an April 2020 row not yet switched over takes 1000 as
        ' 日割り本体単価 and 1100 as 日割り単価.
        OnOwnDatabase(
            Sub()
                AddMonthlyChargeMP01()
                For Each rec As cAdo In New SelectAppend("T_実績管理_居住サービス割当", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("課金コード", "MP01")
                    rec.SetString("対象年月", "202004")
                    rec.SetString("課金単位", "1.月単位")
                    rec.SetInt("単価", 33000)
                Next
                GetType(FirstCareV5.mMaintenance).GetMethod("Patch_R01年10月新保険外切替_居住サービス", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, {fc.AdoObj_Upd, FirstCareV5.cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類})
                fc.AdoObj_Seq.GetRs_SelectAll("T_実績管理_居住サービス割当", "[課金コード] = 'MP01'", "")
                Assert.Equal(1000, fc.AdoObj_Seq.GetInt("日割り本体単価"))
                Assert.Equal(1100, fc.AdoObj_Seq.GetInt("日割り単価"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AbsenceDayCheck_QueriesByTheDayServiceTypeNames()
        ' No actuals: the check finds nothing and shows nothing.
        Dim saved = mCashManager.mJisyaJoho
        Try
            mCashManager.mJisyaJoho = New FirstCareV5.cデータ_登録_自社情報 With {.自己_PK_事業所_15 = "J15", .自己_PK_事業所_78 = "J78", .自己_PK_事業所_65 = "J65"}
            FirstCareV5.mMaintenance.executePatch_欠席キャンセル記録が存在する実績スケジュールを抽出(Nothing)
        Finally
            mCashManager.mJisyaJoho = saved
        End Try
    End Sub

    <Fact>
    Public Sub HistorySeqPatch_RenumbersTheDuplicatedSeqOnly()
        OnOwnDatabase(
            Sub()
                Dim t As Date = #4/1/2020 9:00:00 AM#
                For Each row As Object() In {New Object() {"A", 1}, New Object() {"B", 2}, New Object() {"C", 3}, New Object() {"D", 3}, New Object() {"E", 4}}
                    For Each rec As cAdo In New SelectAppend("M_履歴", fc.AdoObj_Upd)
                        rec.Append()
                        rec.SetString("項目名", "HS")
                        rec.SetString("値", row(0))
                        rec.SetInt("登録seq番号", row(1))
                        rec.SetDate("レコード更新情報", t)
                    Next
                    t = t.AddMinutes(1)
                Next
                FirstCareV5.mMaintenance.Patch_M_履歴_Seq番号修正()
                Dim seqs As New List(Of String)
                For Each rec As cAdo In New SelectAll("M_履歴", "[項目名] = 'HS'", "[登録seq番号]", Nothing)
                    seqs.Add(rec.GetString("値") & rec.GetInt("登録seq番号"))
                Next
                Assert.Equal({"A1", "B2", "C3", "E4", "D5"}, seqs)
            End Sub)
    End Sub

End Class
