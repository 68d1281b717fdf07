Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issues 58.2 and 60.2, 福祉用具 plan (on DataLayerTests' database): a radio button whose Tag has no value part
''' (基本情報's ADL choices, モニタリング's あり/なし) is saved as its Text and shown chosen again; モニタリング's
''' 意欲・意向等の変化 is saved and shown again. Saved through the screen, reopened as its plan list opens it.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub EquipmentPlan_SavesTheChosenRadiosTextAndShowsItChosenAgain()
        EquipmentPlanSavedAndReopened("KYEQ58",
            Sub(form) form.RadioButton3.Checked = True, ' 寝返り できない
            Sub(form, saved)
                Assert.Equal("できない", saved.身体状況ADL_寝返り)
                Assert.True(form.RadioButton3.Checked)
                Assert.False(form.RadioButton36.Checked)
            End Sub)
    End Sub

    <Fact>
    Public Sub EquipmentPlan_SavesTheMotivationChangeAndShowsItAgain()
        EquipmentPlanSavedAndReopened("KYEQ60",
            Sub(form)
                form.MyRadioButton30.Checked = True ' 意欲・意向等の変化 あり
                form.txt意欲意向等の変化.Text = "外出の意欲が出てきた"
            End Sub,
            Sub(form, saved)
                Assert.Equal("あり", saved.意欲意向等の変化_有無)
                Assert.Equal("外出の意欲が出てきた", saved.意欲意向等の変化_内容)
                Assert.True(form.MyRadioButton30.Checked)
                Assert.Equal("外出の意欲が出てきた", form.txt意欲意向等の変化.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EquipmentPlan_ClearingTheHeightsDecimalsKeepsItsWholeNumber()
        ' The screen's two boxes: 160 and 5 shown; the user empties the second one.
        Dim plan As New cデータ_サービス計画_提供サービス計画書_福祉用具 With {.身体状況ADL_身長 = "160.5"}
        plan.身体状況ADL_身長_小数 = ""
        Assert.Equal("160", plan.身体状況ADL_身長)
    End Sub

    ''' <summary>A new plan for the user, filled and saved through the screen; then the row as the print loads it, and
    ''' the screen cleared and the plan chosen from its list again.</summary>
    Private Shared Sub EquipmentPlanSavedAndReopened(user As String, fill As Action(Of fサービス計画_提供サービス計画書_福祉用具),
                                                     check As Action(Of fサービス計画_提供サービス計画書_福祉用具, cデータ_サービス計画_提供サービス計画書_福祉用具))
        mCashManager.ReloadCashData(True)
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Dim placed As Boolean = Run.Is利用者リスト座標初期化済み
        Run.Is利用者リスト座標初期化済み = True ' no main frame to place the side list by
        mFirstCare_共通情報.Selected利用者Key = user
        Dim screen As cサービス計画_提供サービス計画書_福祉用具
        Using closer As New Timer With {.Interval = 200, .Enabled = True} ' the debug build's notices of tags without a field
            AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList().ForEach(Sub(f) f.Close())
            screen = New cサービス計画_提供サービス計画書_福祉用具()
        End Using
        Run.クライアントClass = screen
        Dim form = DirectCast(screen.画面_クライアントForm, fサービス計画_提供サービス計画書_福祉用具)
        Try
            screen.InvokeClearData()
            fill(form)
            Assert.True(screen.InvokeScreen2Data())
            Assert.True(screen.PropData.SaveData(True))

            Dim saved As New cデータ_サービス計画_提供サービス計画書_福祉用具
            Assert.True(saved.LoadData("", String.Format("[FK_利用者] = '{0}'", user), ""))
            screen.InvokeClearData()
            screen.InvokeMakeList()
            form.cmb計画作成日.SelectedIndex = 0
            screen.クライアントForm_DataListSelected(form.cmb計画作成日, EventArgs.Empty)
            check(form, saved)
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
            Run.Is利用者リスト座標初期化済み = placed
            mFirstCare_共通情報.Selected利用者Key = ""
        End Try
    End Sub

End Class
