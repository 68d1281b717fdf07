Imports FCLib
Imports FirstCareV5

''' <summary>
''' 付帯サービス設定と表示 (日常業務 提供 付帯サービス設定), on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Function OpenServiceChargeScreen(page As Integer) As c付帯サービス設定と表示
        Run.MajorNo = en.タブボタン_番号.日常業務
        Run.MinorNo = en.タブシート_番号.日常業務_提供_付帯サービス設定
        Run.PageNo = page
        Run.メインフレームForm = New _fプログラム開始()
        mCashManager.ReloadCashData(True)
        Dim screen As New c付帯サービス設定と表示()
        Run.クライアントClass = screen
        Return screen
    End Function

    Private Shared Sub CloseServiceChargeScreen(screen As c付帯サービス設定と表示)
        Run.クライアントForm.Close()
        screen.クライアントForm_Nothing()
        Run.クライアントForm = Nothing
        Run.クライアントClass = Nothing
        Run.メインフレームForm.Dispose()
        Run.メインフレームForm = Nothing
    End Sub

    <Fact>
    Public Sub ServiceChargeScreen_ASaveThatMeetsADatabaseErrorReportsAFailure()
        ' The day's charges are saved while the monthly actuals table cannot be read (it is gone).
        OnOwnDatabase(
            Sub()
                Dim screen = OpenServiceChargeScreen(0)
                Try
                    screen.クライアントForm_Myプログラム開始()
                    Assert.True(screen.InvokeSaveData(False))
                    fc.AdoObj_Upd.ExecCmd("DROP TABLE [T_実績管理_居宅_月間]")
                    Assert.False(screen.InvokeSaveData(False))
                    Assert.False(cAdo.Isロック中)
                Finally
                    CloseServiceChargeScreen(screen)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ServiceChargeScreen_MonthByUserTotalsOnlyTheUsersShownUnderTheHomeCareFilter()
        ' 月別表示 利用者毎 with a home-care user and a prevention user, each with one charge, filtered to 居宅.
        Dim screen = OpenServiceChargeScreen(3)
        Try
            Dim rows = {"K1", "K2"}.Select(Function(k) New c付帯サービス設定と表示.c一覧_日常業務_月別表示_利用者毎用 With {
                .更新キー = k, .サービス年月_1日 = New Date(2023, 4, 1),
                .付帯サービスリスト = New List(Of String) From {"X01"}, .付帯サービス件数 = New List(Of Integer) From {1}}).ToArray()
            GetType(c付帯サービス設定と表示).GetField("m月別表示_利用者毎_全利用者分List", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(screen, rows)
            screen.一覧データリスト = New List(Of c一覧表示_データクラス) From {
                New c一覧表示_データクラス With {.内部キー_更新キー = "K1"}, New c一覧表示_データクラス With {.内部キー_更新キー = "K2", .Chk予防 = True}}
            screen.Option居宅予防 = c一覧表示_基本クラス.Type一覧絞込み_居宅予防絞込み.居宅のみ
            screen.Renew表示用リストBy条件一致()
            Assert.Equal("対象月件数 1 件", DirectCast(Run.クライアントForm, f付帯サービス設定と表示).lbl画面別_対象XX件数.Text)
        Finally
            CloseServiceChargeScreen(screen)
        End Try
    End Sub

End Class
