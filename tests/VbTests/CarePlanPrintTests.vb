Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 45 (1, 3), on DataLayerTests' database: the 訪問介護計画書 prints the goal, services and days its screen saves,
''' its goal box keeps its place; 居宅 mode's 標準アセスメント offers the staff with 居宅介護支援 duties.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub HomeCarePlanPrint_ShowsTheGoalServicesAndDaysTheScreenSaved()
        Dim made As New cデータ_提供サービス計画書_訪問介護計画書
        made.ClearData()
        made.FK_利用者 = "KYCP01"
        made.FK_計画基準 = 45
        made.計画書番号 = 1
        made.作成日 = New Date(2023, 4, 1)
        Assert.True(made.SaveData(True))
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問介護
        Run.PageNo = 2
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c提供サービス計画書_訪問介護計画書()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f提供サービス計画書_訪問介護計画書)
        Dim goal = String.Join(vbCrLf, Enumerable.Range(1, 45).Select(Function(i) "援助目標" & i & "行目"))
        Try
            mFirstCare_共通情報.Selected利用者Key = "KYCP01"
            screen.InvokeMakeList()
            form.cmb計画作成日.SelectedIndex = 0
            screen.クライアントForm_DataListSelected(form.cmb計画作成日, EventArgs.Empty)
            form.Ttxt援助目標._MyText = goal
            form.Ttxtサービス区分._MyText = "身体介護"
            form.Ttxtサービス内容._MyText = "入浴介助"
            form.Ttxt派遣曜日時間._MyText = "月・木 10:00～11:00"
            ' The 45 lines scroll in the box: it does not grow over the box below.
            Assert.True(form.Ttxt援助目標.Bottom <= form.Ttxt本人家族の希望.Top)
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.PropData.SaveData(False))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        ' As the print loads the plan and hands it to the report.
        Dim saved As New cデータ_提供サービス計画書_訪問介護計画書
        Assert.True(saved.LoadData("", "[FK_計画基準] = 45", ""))
        Dim rpt As New rpt訪問介護計画書 With {.印刷データ = New cデータ_訪問介護計画書_印刷, .計画書 = saved}
        rpt.Run()
        Dim texts = DrawnTexts(rpt)
        For Each t In {"援助目標1行目", "援助目標45行目", "身体介護", "入浴介助", "月・木 10:00～11:00"}
            Assert.Contains(texts, Function(x) x IsNot Nothing AndAlso x.Contains(t))
        Next
    End Sub

    <Fact>
    Public Sub StandardAssessment_OffersTheStaffWithCareManagementDutiesIn居宅Mode()
        OnOwnDatabase(
            Sub()
                AddStaff("S001", "青木", "太郎", "あおき")
                AddStaff("S002", "佐藤", "美紀", "さとう")
                For Each rec As cAdo In New SelectUpdate("M_登録情報_職員", "[職員コード] = 'S001'", fc.AdoObj_Upd)
                    rec.SetString("種類43_サービス計画", "1")
                Next
                mCashManager.ReloadCashData(True)
                fc.Is居宅支援モード = True
                Run.MajorNo = en.タブボタン_番号.アセスメント
                If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
                Dim screen As New c簡易アセスメント()
                Dim form = DirectCast(Run.クライアントForm, f簡易アセスメント)
                Try
                    screen.InvokeData2Screen()
                    For Each combo In {form.cmb作成者, form.cmb受付対応者}
                        Assert.Equal({"青木 太郎"}, combo.ComboBox1.Items.Cast(Of cComboData)().Select(Function(c) c.内部キー))
                    Next
                Finally
                    form.Close()
                    screen.クライアントForm_Nothing()
                    Run.クライアントForm = Nothing
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub TrainingPlanPrint_WithoutBasicPlanInfoNumbersItOne()
        ' A 機能訓練計画書 handed no basic plan info: its number falls back to 1 and the care level is left blank.
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KYTP0001", "き", "1000000021")
                mCashManager.ReloadCashData(True)
                c提供サービス計画_機能訓練計画書.s_CreateDictionary訓練内容マスター()
                Dim plan As New cデータ_提供サービス計画_機能訓練計画01_基本 With {.FK_利用者 = "KYTP0001"}
                Dim pages As New List(Of List(Of c印刷_Cell))
                Call New c印刷_機能訓練計画書(Nothing, plan, Date.MinValue).doPrint機能訓練計画書(pages, 2350, 1950)
                Assert.Contains(pages.SelectMany(Function(p) p), Function(c) c.Text1 = "No. 1")
            End Sub)
    End Sub

    <Fact>
    Public Sub HomeCareInstructionPrint_AllCategoriesPrintsACategoryWithoutAProcedure()
        ' A plan of two categories; the sheet holds the first one's procedure only. The print ticks まとめて印刷.
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KYHI0001", "ほ", "1000000041")
                mCashManager.ReloadCashData(True)
                Dim plan As New cデータ_提供サービス計画書_訪問介護計画書 With {.FK_利用者 = "KYHI0001", .FK_計画基準 = 7,
                    .訪問介護計画書_サービス区分List = {1, 2}.Select(Function(n) New cデータ_訪問介護計画書_援助内容01_サービス区分 With {.FK_計画基準 = 7, .サービス区分_関連付番号 = n}).ToList()}
                Dim sheet As New cデータ_提供サービス計画書_訪問介護指示書 With {.FK_利用者 = "KYHI0001", .FK_計画基準 = 7, .作成日 = New Date(2023, 4, 1)}
                cデータ_訪問介護指示書_手順.CreateAsChild(sheet, plan.訪問介護計画書_サービス区分List(0)).手順 = "手順1"
                Dim print As New c提供サービス計画書_印刷_訪問介護指示書(Nothing, "KYHI0001", {}, 0, sheet, 7, plan, plan.訪問介護計画書_サービス区分List(0))
                Dim t = GetType(c提供サービス計画書_印刷_訪問介護指示書), flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                t.GetField("mデータ_指示書", flags).SetValue(print, sheet)
                Dim dialog = DirectCast(t.GetField("Dlg印刷_訪問介護", flags).GetValue(print), Form)
                DirectCast(dialog.Controls.Find("chkまとめて印刷", True)(0), CheckBox).Checked = True
                Using closer As New Timer With {.Interval = 300, .Enabled = True}
                    AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
                    print.DoPrint()
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub HomeCareEvaluationPrint_KeepsTheSealChoiceForTheNextPrint()
        ' The stored default prints the office seal; the user unticks 印出力 and prints.
        OnOwnDatabase(
            Sub()
                For Each rec As cAdo In New SelectAppend("M_初期値情報", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("訪問介護計画書_事業所印出力", "1")
                Next
                mCashManager.ReloadCashData(True)
                Dim print As New c提供サービス計画書_印刷_訪問介護評価書(Nothing, "KYHE0001", {}, 0, Nothing, 0, Nothing)
                Dim t = GetType(c提供サービス計画書_印刷_訪問介護評価書), flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Dim dialog = DirectCast(t.GetField("Dlg印刷_訪問介護", flags).GetValue(print), Form)
                DirectCast(dialog.Controls.Find("chk印出力", True)(0), CheckBox).Checked = False
                t.GetMethod("InvokeDlg印刷Screen2Field", flags).Invoke(print, Nothing)
                fc.AdoObj_Seq.GetRs_SelectAll("M_初期値情報", "", "")
                Assert.Equal("0", fc.AdoObj_Seq.GetString("訪問介護計画書_事業所印出力"))
            End Sub)
    End Sub

End Class
