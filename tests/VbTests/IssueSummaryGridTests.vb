Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 45 item 4 (screen): 課題整理総括表's grids edit the sheet's detail rows (状況事実 …), which save with the sheet
''' (on DataLayerTests' database).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub IssueSummaryGrid_AFindingTypedIntoTheGridIsSavedAndReadBack()
        mFirstCare_共通情報.Selected利用者Key = "KYKS45"
        Dim plan As New cデータ_計画書_計画書1
        plan.ClearData()
        plan.FK_利用者 = "KYKS45"
        plan.S計画変更日 = New Date(2023, 4, 1)
        Assert.True(plan.SaveData(True))

        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        m利用者リスト.RenewRiyosyaList(, , , True)
        Dim screen As New c計画書_課題整理総括表()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_課題整理総括表)
        Try
            screen.InvokeLoadData($"[更新キー] = '{plan.更新キー}'")
            screen.InvokeData2Screen()
            Assert.Equal(25, form.dgv状況事実.Rows.Count) ' the 24 defaults and the row to type into
            With form.dgv状況事実.Rows(24)
                .Cells("項目").Value = "趣味：園芸"
                .Cells("現在").Value = "支障あり"
                .Cells("要因4").Value = True
                .Cells("可能性").Value = "改善"
            End With
            Assert.True(screen.IsUpdate)
            Assert.True(screen.InvokeSaveData(True))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        Dim saved As New cデータ_計画書_課題整理総括表01_基本
        Assert.True(saved.LoadData("", $"[更新キー] = '{plan.更新キー}'", ""))
        Assert.Equal(25, saved.状況事実List.Count) ' the 24 defaults and the finding; the empty row below it is not saved
        With saved.状況事実List(24)
            Assert.Equal({"趣味：園芸", "支障あり", "④", "改善"}, {.項目, .現在, .Bound_要因_表示文字列, .可能性})
        End With
    End Sub

End Class
