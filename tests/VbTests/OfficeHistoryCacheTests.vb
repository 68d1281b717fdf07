Imports FCLib
Imports FirstCareV5

''' <summary>
''' The office cache's 通所介護 施設区分 (what the 通所介護 balloon checks), after 事業所情報 saves an office with its
''' fiscal-year 施設区分 and a history row (適用開始日別), the own 予防通所介護 office's 運動器機能向上 default, and the
''' offices and users the test-data dialog makes, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub OfficeCache_GivesThe通所介護施設区分SetOn事業所情報()
        Dim saved As New cデータ_登録_事業所
        saved.ClearData()
        saved.事業所番号 = "1399999915"
        saved.名称 = "施設区分テスト"
        saved.詳細_通所介護_平成30年度_施設区分 = "4.通常規模型事業所"
        saved.updateList通所介護_施設区分履歴情報.Add(New cデータ_登録_事業所_履歴管理 With {.サービス種類 = "15", .項目ID = "施設区分",
            .適用開始日 = #10/1/2018#, .項目内容 = "7.大規模型事業所（Ⅱ）", .編集用_更新フラグ = True})
        saved.SaveData(True)
        mCashManager.ReloadCashData(True)

        Dim office As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(saved.PK_サービス事業者)
        Assert.Equal("4.通常規模型事業所", office.詳細_通所介護_施設区分(#4/1/2018#, False))
        Assert.Equal("7.大規模型事業所（Ⅱ）", office.f_Get事象優先_事業所体制_施設区分("15", 201810, #10/15/2018#))
        ' 事業所情報 shows the office's history rows again (its list asks for サービス種類 = 15 as a number).
        Assert.Equal("7.大規模型事業所（Ⅱ）", Assert.Single(cデータ_登録_事業所_履歴管理.makeList通所介護_施設区分_履歴情報(saved.PK_サービス事業者)).施設区分)
    End Sub

    <Fact>
    Public Sub OwnPreventiveDayOffice_ExerciseLookupGivesTheExerciseDefault()
        ' The own 予防通所介護 (65) office, with the registered defaults 運動器機能向上 on and 栄養改善 off.
        With fc.AdoObj_Upd
            .GetRs_Update("M_登録情報_自社", "")
            If .EOF Then .Append()
            .SetString("自己_PK_事業所_65", "OX_J65")
            .Update()
        End With
        mCashManager.ReloadCashData(True)
        Dim defaults As cデータ_登録_初期値情報 = mCashManager.m初期値情報
        mCashManager.m初期値情報 = New cデータ_登録_初期値情報 With {.通所_65_運動器機能向上 = True, .通所_65_栄養改善 = False}
        Try
            Dim office As New cCashJigyosyo With {.PK_サービス事業者 = "OX_J65"}
            Assert.Equal("2.該当", office.f_Get事象優先_事業所体制_介護予防通所系_運動器機能向上体制(65))
        Finally
            mCashManager.m初期値情報 = defaults
            With fc.AdoObj_Upd
                .GetRs_Update("M_登録情報_自社", "")
                .SetString("自己_PK_事業所_65", "")
                .Update()
            End With
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

    <Fact>
    Public Sub UserTestDataDialog_MakesAsManyOfficesAsAsked()
        Dim dialog = Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(dlg利用者追加))
        Dim make = GetType(dlg利用者追加).GetMethod("s_createサービス事業所_Forサービスコード生成用", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim ado As cAdo = mLock.LockDB()
        Try
            Dim offices = CType(make.Invoke(dialog, {ado, 2}), cデータ_登録_事業所())
            Assert.Equal({"1401000000_0", "1402000000_0"}, offices.Select(Function(o) o?.PK_サービス事業者).ToArray())
        Finally
            mLock.CancelLockDB(ado)
        End Try
    End Sub

    <Fact>
    Public Sub UserTestDataDialog_WithNoOfficeRowTheNextUserGetsTheNextKey()
        ' The chosen office has no row in M_登録情報_サービス事業者, so each registration stops after the user rows.
        With fc.AdoObj_Upd
            .GetRs_Update("K_管理情報", "")
            If .EOF Then .Append() : .Update()
        End With
        Dim dialog As New dlg利用者追加
        dialog.ComboBox5.Items.Add(New cComboData("事業所なし", "NO_OFFICE"))
        dialog.ComboBox5.SelectedIndex = 0
        Dim add = GetType(dlg利用者追加).GetMethod("f_Add利用者", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim key = GetType(dlg利用者追加).GetField("mFK_利用者_新規追加後", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim keys As New List(Of String)
        For Each n In {1, 2}
            DataFilesTests.ShownText(Sub() fc.AdoObj_Upd.LockありのDB更新(Function(ado) CBool(add.Invoke(dialog, {ado}))))
            keys.Add(CStr(key.GetValue(dialog)))
        Next
        Assert.NotEqual(keys(0), keys(1))
    End Sub
End Class
