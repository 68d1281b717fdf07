Imports FCLib
Imports FirstCareV5

''' <summary>
''' 保険外情報 and 旧:保険外 (居宅 mode) list a charge in their side lists right after its save, on DataLayerTests'
''' database and the never-shown frame OtherInfoPagesTests opens its screens on; 職員グループ's 新規 and page bar stand
''' below the frame's sheet tabs.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub ChargeScreens_ListAChargeRightAfterItsSave()
        UseOtherInfoFrame("-1")
        Try
            ' 旧:保険外's notice is closed as a user would.
            Using closer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険外サービス, 0, True)
                Dim charge As New cデータ_登録_保険外サービス_201910
                charge.ClearData()
                charge.課金コード = "H101" : charge.課金名称 = "おむつ代" : charge.名称カナ = "ｵﾑﾂ" : charge.有効フラグ = True
                Assert.True(charge.SaveData(True))
                ' As the screen's save does after it (Click_保存ボタン's list refresh).
                Run.クライアントClass.bcカテゴリ別共通リスト_Refresh()
                Assert.Contains(charge.更新キー, 保険外サービスリストForm.MyNameList1.MySelectList1.List.Select(Function(r) r.内部キー))

                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_旧保険外サービス, 0, True)
                Dim oldCharge As New cデータ_登録_保険外サービス
                oldCharge.ClearData()
                oldCharge.課金コード = "H201" : oldCharge.課金名称 = "タオル代" : oldCharge.名称カナ = "ﾀｵﾙ" : oldCharge.有効フラグ = True
                Assert.True(oldCharge.SaveData(True))
                Run.クライアントClass.bcカテゴリ別共通リスト_Refresh()
                Assert.Contains(oldCharge.更新キー, 旧保険外サービスリストForm.MyNameList1.MySelectList1.List.Select(Function(r) r.内部キー))
            End Using
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    <Fact>
    Public Sub ChargePageButtons_AskTheirListenersOncePerPress()
        UseOtherInfoFrame("-1")
        Try
            ' The 居住 page's notice is closed as a user would.
            Using closer As New Timer With {.Interval = 300, .Enabled = True}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
                Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険外サービス, 0, True)
                Dim bar = DirectCast(Run.クライアントForm.Controls.Find("My登録情報_保険外サービスPageButton1", True)(0), My登録情報_保険外サービスPageButton)
                Dim asked As Integer
                AddHandler bar._MyButtonsClicking, Sub(sender As MyButton, ByRef isCancel As Boolean) asked += 1
                FollowUpTests.Press(bar.btn居住モード)
                Assert.Equal(1, asked)
            End Using
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    <Fact>
    Public Sub StaffGroupScreen_PutsItsButtonsBelowTheSheetTabs()
        Try
            OpenOtherInfo("-1", en.画面PageNo_登録情報_その他情報.職員グループ)
            Dim form = DirectCast(Run.クライアントForm, f登録_職員グループ)
            Dim sheets = DirectCast(GetType(RunNew_タブボタン_タブシート).GetField("mタブシートリスト", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), List(Of MyPictureボタン))
            Dim tabsBottom As Integer = sheets.Max(Function(t) t.Bottom)
            ' The frame's top of the screen's form, as Run.Dispatchクライアント placed it in the frame's MDI area.
            Dim formTop As Integer = OtherInfoFrame.Controls.OfType(Of MdiClient)().First().Top + form.Top
            Assert.InRange(formTop + form.btn新規.Top, tabsBottom, Integer.MaxValue)
            Assert.InRange(formTop + form.My登録情報_その他情報PageButton1.Top, tabsBottom, Integer.MaxValue)
        Finally
            CloseOtherInfo()
        End Try
    End Sub

End Class
