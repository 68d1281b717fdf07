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

End Class
