Imports FCLib
Imports FirstCareV5

''' <summary>
''' The first record of a register (issue 24) through c画面_基本 on DataLayerTests' database: the 職員 screen opened
''' with no staff member chosen, as Run.DispatchPage opens 各種登録情報 職員 next to the staff list; its 新規, 保存 and
''' staff-code check; the first plan of a user (計画書1), whose own 新規 leaves the record without a key, saved as
''' new and reopened; and the office record's detail fields whose DB names hold a "・".
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary>The 職員 screen as Run opens it, with the staff list beside it; no staff member chosen.</summary>
    Private Shared Function OpenStaffScreen() As c登録_職員画面
        Run.MajorNo = en.タブボタン_番号.各種登録情報
        Run.MinorNo = en.タブシート_番号.各種登録情報_職員
        Run.PageNo = 0
        m職員リスト.RenewSyokuinList(, , , True)
        Run.Is職員リスト座標初期化済み = True ' placed once beside the main frame, which no test makes
        mFirstCare_共通情報.Selected職員Key = ""
        Dim screen As New c登録_職員画面()
        Run.クライアントClass = screen
        DirectCast(Run.クライアントForm, f登録_職員画面).Show()
        screen.クライアントForm_Myプログラム開始()
        Return screen
    End Function

    Private Shared Sub CloseStaffScreen(screen As c登録_職員画面)
        DirectCast(Run.クライアントForm, Form).Close()
        screen.クライアントForm_Nothing()
        Run.クライアントForm = Nothing
        Run.クライアントClass = Nothing
    End Sub

    ''' <summary>Clicks the button; a message box it opens is closed as a user would.</summary>
    Private Shared Sub ClickClosingMessages(btn As Button)
        Using closer As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot btn.FindForm()).ToList().ForEach(Sub(f) f.Close())
            btn.PerformClick()
        End Using
    End Sub

    Private Shared ReadOnly SaveStatus As Reflection.FieldInfo = GetType(c画面_基本).GetField("mClick保存ボタン_ステータス", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    <Fact>
    Public Sub StaffScreen_NewOnAnEmptySelectionIsSavedAndReadBack()
        Dim screen = OpenStaffScreen()
        Dim form = DirectCast(Run.クライアントForm, f登録_職員画面)
        Try
            ' No staff member chosen: the edit boxes and 保存 are grey, 新規 can start the first one.
            Assert.False(form.txt職員コード.Enabled)
            Assert.False(form.btn保存.Enabled)
            Assert.True(form.btn新規.Enabled)

            form.btn新規.PerformClick()
            Assert.True(form.txt職員コード.Enabled)
            Assert.True(form.btn保存.Enabled)
            form.txt職員コード.Text = "FR01"
            form.txt職員名称_姓.Text = "初回"
            form.chk有効フラグ.Checked = True
            form.btn保存.PerformClick()
            Assert.Equal(en.保存ボタン_ステータス.保存成功, SaveStatus.GetValue(screen))

            Dim read As New cデータ_登録_職員
            read.LoadData("", "[職員コード] = 'FR01'")
            Assert.NotEqual("", read.更新キー)
            Assert.Equal("初回", read.職員名称_姓)
            Assert.Equal("初回", mCashManager.Get職員情報("FR01").Sei)
            Assert.Equal("FR01", mFirstCare_共通情報.Selected職員Key)
        Finally
            CloseStaffScreen(screen)
        End Try
    End Sub

    <Fact>
    Public Sub StaffScreen_CodeCheckRefusesARegisteredCodeOnlyAfterTheTabBarReadTheLoginUser()
        AddStaff("FR10", "", True, False)
        mCashManager.ReloadCashData(True)
        ' The tab bar reads the login user's record and writes the login id into it (RunNew's
        ' makeタブボタン_タブシート_XXモード別); the built-in admin is no staff code.
        mCashManager.Get職員情報("admin").SyokuinCode = "admin"
        Dim screen = OpenStaffScreen()
        Dim form = DirectCast(Run.クライアントForm, f登録_職員画面)
        Try
            form.btn新規.PerformClick()
            form.txt職員コード.Text = "FR10"
            form.txt職員名称_姓.Text = "二重"
            ClickClosingMessages(form.btn保存)
            Assert.Equal(en.保存ボタン_ステータス.処理を中断, SaveStatus.GetValue(screen))
            Assert.Equal("姓FR10", mCashManager.Get職員情報("FR10").Sei)

            form.txt職員コード.Text = "FR11"
            ClickClosingMessages(form.btn保存)
            Assert.Equal(en.保存ボタン_ステータス.保存成功, SaveStatus.GetValue(screen))
            Assert.Equal("二重", mCashManager.Get職員情報("FR11").Sei)
        Finally
            CloseStaffScreen(screen)
        End Try
    End Sub

    <Fact>
    Public Sub PlanScreen_NewPlanOfTheFirstUserIsSavedAsNewAndReopened()
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "KYFR0001")
            rec.SetString("姓", "計画")
            rec.SetString("名", "一")
            rec.SetBoolean("有効フラグ", True)
        Next
        mCashManager.ReloadCashData(True)
        ' As Run.DispatchPage(居宅サービス計画, 居宅計画書, 0) after the frame made the user list; the user is chosen.
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.居宅サービス計画書_居宅計画書
        Run.PageNo = 0
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Run.Is利用者リスト座標初期化済み = True ' placed once beside the main frame, which no test makes
        mFirstCare_共通情報.Selected利用者Key = "KYFR0001"
        Dim screen As New c計画書_計画書1()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_計画書1)
        form.Show()
        screen.クライアントForm_Myプログラム開始()
        Try
            ' No plan yet: 新規 starts the first one (its dialog answered OK, as a user would).
            Assert.Equal(0, form.cmb計画作成日.Items.Count)
            Assert.True(form.btn新規.Enabled)
            Using ok As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler ok.Tick, Sub() Application.OpenForms.OfType(Of d島村_新規作成_基本Dlg)().ToList().ForEach(Sub(d) d.OK_Button.PerformClick())
                form.btn新規.PerformClick()
            End Using
            ' The plan screens grey 保存 out on 新規 and leave the record without a key; an edit opens it again.
            form.txt居宅S計画1_意向.Text = "自宅で暮らしたい"
            Assert.True(form.btn保存.Enabled)
            ClickClosingMessages(form.btn保存)
            Assert.Equal(en.保存ボタン_ステータス.保存成功, SaveStatus.GetValue(screen))

            Dim plans = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(c計画書_計画書1.DB_TBL_NAME, "[FK_利用者] = 'KYFR0001'", "", "", Nothing)
            Assert.Single(plans)
            Assert.Equal("自宅で暮らしたい", plans(0).意向)
            ' Reopened: the screen lists the plan and shows it.
            screen.クライアントForm_Myプログラム開始()
            Assert.Equal(1, form.cmb計画作成日.Items.Count)
            Assert.Equal("自宅で暮らしたい", form.txt居宅S計画1_意向.Text)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

    <Fact>
    Public Sub PlanPageDialog_OkForAUserWithNoPlanIsRefusedAndTheDialogStaysOpen()
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", "KYFR0002")
            rec.SetString("姓", "計画")
            rec.SetString("名", "二")
            rec.SetBoolean("有効フラグ", True)
        Next
        mCashManager.ReloadCashData(True)
        ' 担当者会議 (page 4) lists the user's 計画書(1) to attach the new sheet to; this user has none yet.
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.居宅サービス計画書_居宅計画書
        Run.PageNo = 4
        mFirstCare_共通情報.Selected利用者Key = "KYFR0002"
        Dim dlg As New d島村_新規作成_基本Dlg(0)
        Try
            dlg.Show()
            Assert.Equal(0, dlg.cmb計画作成日.Items.Count)
            ClickClosingMessages(dlg.OK_Button)
            Assert.NotEqual(DialogResult.OK, dlg.DialogResult)
            Assert.Null(dlg.新規_計画書1データ)
            Assert.True(dlg.Visible)
        Finally
            dlg.Close()
            Run.PageNo = 0
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

    <Fact>
    Public Sub OfficeRecord_DetailFieldsWithAMiddleDotAreSavedAndReadBack()
        Dim saved As New cデータ_登録_事業所
        saved.ClearData()
        saved.事業所番号 = "1399999999"
        saved.名称 = "在宅復帰テスト"
        saved.詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算 = "2.加算Ⅰ"
        saved.詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算 = "3.加算Ⅱ"
        saved.SaveData(True)
        Assert.NotEqual("", saved.更新キー)

        fc.AdoObj_Seq.GetRs_SelectAll("M_登録情報_サービス事業者", "[事業所番号] = '1399999999'", "")
        Assert.Equal("2.加算Ⅰ", fc.AdoObj_Seq.GetString("詳細_短期老健_在宅復帰・在宅療養支援機能加算"))
        Dim read As New cデータ_登録_事業所
        read.LoadData("", "[事業所番号] = '1399999999'", "")
        Assert.Equal("3.加算Ⅱ", read.詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算)
    End Sub

End Class
