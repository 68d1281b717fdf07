Imports FCLib
Imports FirstCareV5

''' <summary>
''' The month's 居宅介護支援費 and 加算 as 実績管理 → 加減算設定 saves them, and the 様式第七 請求計算 makes of them
''' (cデータ_様式第七.Add with the month record), on a database of its own.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary>Opens 加減算設定 on 令和03年03月 for the users' month records, sets each row's cells (column, choice) as
    ''' a user picks them, saves, and gives each user's 様式第七 as 請求計算 makes it from the saved record.</summary>
    Private Shared Function Form7FromAdditionScreen(users As String(), picks As Action(Of DataGridView)) As List(Of cデータ_様式第七)
        Ver4対応_サービスコード.m国保連マスタ_V4 = New 国保連サービスコード
        For Each u In users
            For Each rec As cAdo In New SelectAppend("T_実績管理_月単位情報", fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_実績_メイン", Guid.NewGuid().ToString())
                rec.SetString("更新キー", Guid.NewGuid().ToString())
                rec.SetString("FK_利用者", u)
                rec.SetInt("実績_対象年月", 202103)
            Next
        Next
        mCashManager.ReloadCashData(True)
        mFirstCare_共通情報.Selected基準年月 = 202103
        Dim screen As New c実績管理_居宅介護支援_New加算設定と表示()
        Dim form = DirectCast(Run.クライアントForm, f実績管理_居宅介護支援_New加算設定と表示)
        Try
            screen.InvokeData2Screen()
            picks(form.DataGridView1)
            screen.Click_保存ボタン(Nothing, Nothing)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
        End Try
        Dim data As New List(Of cデータ_請求_国保連)
        For Each u In users
            Dim rd As New c請求_利用者情報(en.請求計算方式.国保連請求_方式) With {.FK_利用者 = u, .請求年月_月初 = #3/1/2021#}
            rd.保険証情報.月末の要介護度 = mCashManager.Get利用者情報(u).GetHokensyoInf(#3/1/2021#, False, "").Yokaigodo
            rd.保険証情報.月末の居宅サービス計画_事業所番号 = "1310100043"
            For Each a As cAdo In New SelectAll("T_実績管理_月単位情報", "[FK_利用者] = '" & u & "'", "", fc.AdoObj_Seq)
                rd.DB月単位情報_実績.LoadData_Ado(a, en.プランまたは実績.実績)
            Next
            With rd.DB月単位情報_実績
                cデータ_様式第七.Add(rd, .居宅介護支援費, .居宅介護支援_初回加算, .H15_43_運営基準減算, .退院_退所加算, .中山間地域_サービス提供加算, .入院時連携加算,
                                     .緊急時カンファレンス連携加算, .看護小規模連携加算, .小規模多機能連携加算, .居宅介護支援_ターミナルケア加算, "", "", "", "", data)
            End With
        Next
        Return data.SelectMany(Function(d) d.様式第七_リスト).ToList()
    End Function

    <Fact>
    Public Sub PreventionFeeCopyFromLastMonth_AFailedSaveLeavesTheDatabaseUnlocked()
        ' 前月からの一括複写 with one user chosen, whose save meets a database error (the table it writes is gone).
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KYPC0001", "よ", "1000000051")
                mCashManager.ReloadCashData(True)
                Dim row As New c介護予防ケアマネジメント費_一覧データ With {.利用者キャッシュデータ = mCashManager.Get利用者情報("KYPC0001"), .FK_実績_メイン = "M1", .保険者番号 = "131011"}
                Dim t = GetType(c介護予防ケアマネジメント費_一覧データ).Assembly.GetType("FirstCareV5.dlg介護予防ケアマネジメント費_前月からの一括複写")
                Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Using dialog = DirectCast(Activator.CreateInstance(t, New ComponentModel.BindingList(Of c介護予防ケアマネジメント費_一覧データ) From {row}, 202104), Form)
                    Dim rows = DirectCast(t.GetField("List介護予防ケアマネジメント_一括複写", flags).GetValue(dialog), ComponentModel.BindingList(Of c介護予防ケアマネジメント費_一括複写データ))
                    rows(0).selected = True
                    fc.AdoObj_Upd.ExecCmd("DROP TABLE [T_実績管理_介護予防ケアマネジメント費]")
                    Assert.ThrowsAny(Of Exception)(Sub() t.GetMethod("saveDB", flags).Invoke(dialog, Nothing))
                    Assert.False(cAdo.Isロック中)
                    Assert.False(fc.AdoObj_Upd.IsInTransaction)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub CareManagementFee_Form7BillsOnlyTheAdditionSetToAriOfTheSaved1Nashi()
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KF000001", "や", "1000000001")
                Dim forms = Form7FromAdditionScreen({"KF000001"},
                    Sub(grid)
                        grid.Rows(0).Cells("居宅介護支援費").Value = "431002.居宅支援Ⅰ"
                        grid.Rows(0).Cells("入院時連携加算").Value = "3.加算Ⅱ"
                        grid.Rows(0).Cells("退院_退所加算").Value = "4.Ⅱイ"
                    End Sub)
                ' Every other 加算 saved as its 1.なし.
                Dim f = Assert.Single(forms)
                Assert.Equal("43", f.サービス種類)
                Assert.Equal({"1002", "4007", "4010"}, f.明細_リスト.Select(Function(m) m.サービスコード))
                Assert.Equal(120, f.サービス単位数合計)
            End Sub)
    End Sub

    <Fact>
    Public Sub CareManagementFee_AYoushienUsersMonthOffersThe46RowsAndMakesThe46Form7()
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KF000002", "さ", "1000000002")
                For Each rec As cAdo In New SelectUpdate("M_利用者情報_被保険者証", "[FK_利用者] = 'KF000002'", fc.AdoObj_Upd)
                    rec.SetString("要介護状態区分等", "要支援１")
                Next
                Dim forms = Form7FromAdditionScreen({"KF000002"},
                    Sub(grid)
                        Dim cell = DirectCast(grid.Rows(0).Cells("居宅介護支援費"), DataGridViewComboBoxCell)
                        Assert.DoesNotContain("431002.居宅支援Ⅰ", cell.Items.Cast(Of String))
                        cell.Value = "461001.介護予防支援"
                    End Sub)
                Dim f = Assert.Single(forms)
                Assert.Equal("46", f.サービス種類)
                Assert.Equal("1001", Assert.Single(f.明細_リスト).サービスコード)
                Assert.Equal(100, f.サービス単位数合計)
                ' 委託手数料 prints it.
                Dim rpt As New rpt委託手数料(forms.Select(Function(d) New cデータ_委託手数料_印刷用(d, #3/1/2021#)).OrderBy(Function(x) x.包括事業所番号), True)
                rpt.Run()
                ' Its row number (a count with no field) counts the rows.
                Dim texts = DirectCast(GetType(GrapeCity.ActiveReports.Document.Section.Page).GetField("Texts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(rpt.Document.Pages(0)), List(Of String))
                Assert.Contains("1", texts)
                Assert.DoesNotContain("123456", texts)
            End Sub)
    End Sub

    <Fact>
    Public Sub ServiceAdditionScreen_RefusesAPickUpReductionBesideAStoredSameBuildingReduction()
        ' 実績管理 → 加減算設定 (サービス提供), 通所介護: a day whose 同一建物減算 is stored as 2.減算, and the user picks
        ' 2.迎えのみ under 送迎減算 (the button asks with no message holder, so the reason shows in a box).
        Dim screen As New c実績管理_サービス提供_V6_加算設定と表示()
        Dim form = DirectCast(Run.クライアントForm, f実績管理_サービス提供_V6_加減算設定)
        Try
            form.Show()
            form.Myサービス種類ボタン1._選択済み_サービス種類 = 15
            Dim day As New c月間DB_データ With {.対象_サービス種類 = "15", .サービス開始日時 = #3/1/2021 9:00:00 AM#}
            day.対象_XX_同一建物居住減算 = "2"
            Dim row As New c一覧表示_データクラス With {.月間スケジュール = day, .利用者キャッシュデータ = New cCashRiyosya, .被保険者証データ = New cCashHokensyo}
            Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Dim items = DirectCast(screen.GetType().GetMethod("f_get加減算_項目List", flags).Invoke(screen, {15}), Array).Cast(Of Object)()
            Dim pickUp = items.First(Function(i) CStr(i.GetType().GetField("見出し名").GetValue(i)) = "送迎減算")
            Dim allowed As Boolean = True
            Dim shown = DataFilesTests.ShownText(Sub() allowed = CBool(screen.GetType().GetMethod("f_is加算設定_可能", flags).Invoke(screen, {row, pickUp, Nothing, "2"})))
            Assert.StartsWith("「同一建物減算」と「送迎減算」が同時に指定されています。", shown)
            Assert.False(allowed)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub ServiceAdditionScreen_MonthOfTrainingRecordsKeepsOnlyTheDaysWithAServiceClose()
        ' 加減算設定 (サービス提供) on a month: the user's 機能訓練記録 of 3/2 and 3/5, and a 〆 of the service on 3/2 only.
        OnOwnDatabase(
            Sub()
                For Each d In {#3/2/2021#, #3/5/2021#}
                    For Each rec As cAdo In New SelectAppend("T_日常業務_機能訓練記録01_基本", fc.AdoObj_Upd)
                        rec.Append()
                        rec.SetInt("PK_機能訓練記録_基本", d.Day)
                        rec.SetString("FK_利用者", "KT000001")
                        rec.SetString("サービス種類", "15")
                        rec.SetDate("対象年月日", d)
                    Next
                Next
                For Each rec As cAdo In New SelectAppend("T_日常業務_サービス開始終了記録", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("FK_利用者", "KT000001")
                    rec.SetString("サービス種類", "15")
                    rec.SetString("記録区分", en.enumToString(en.サービス開始終了記録.〆, True))
                    rec.SetDate("対象年月日", #3/2/2021#)
                Next
                Dim screen As New c実績管理_サービス提供_V6_加算設定と表示()
                Try
                    Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                    Dim month = [Enum].Parse(screen.GetType().GetNestedType("en記録読込みオプション", Reflection.BindingFlags.NonPublic), "年月_1ヶ月")
                    Dim records = DirectCast(screen.GetType().GetMethod("f_make訓練記録リストByサービス〆記録の日付に限定", flags).Invoke(screen, {month, "KT000001", #3/1/2021#}), List(Of cデータ_機能訓練記録01_基本))
                    Assert.Equal({#3/2/2021#}, records.Select(Function(r) r.対象年月日))
                Finally
                    Run.クライアントForm.Close()
                    screen.クライアントForm_Nothing()
                    Run.クライアントForm = Nothing
                End Try
            End Sub)
    End Sub

End Class
