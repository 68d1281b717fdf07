Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 38 item 5 (screens): 評価表 lays out the plan's 計画書2 lines with their results, and a result entered there
''' saves with a new sheet (on DataLayerTests' database).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub EvaluationSheet_NewSheetSavesTheResultEnteredForAPlan2Service()
        mFirstCare_共通情報.Selected利用者Key = "KYHY62"
        Dim plan As New cデータ_計画書_計画書1
        plan.ClearData()
        plan.FK_利用者 = "KYHY62"
        plan.S計画変更日 = New Date(2023, 4, 1)
        Assert.True(plan.SaveData(True))
        For Each goal In {"入浴できる", "外出できる"}
            Dim k = cデータ_計画書2_詳細01_課題.CreateWithDescendants(plan.FK_計画_基準, "KYHY62")
            k.長期目標List(0).長期目標 = goal
            Assert.True(k.SaveDataHierarchyWithNewFk(True, "", ""))
        Next

        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c計画書_評価表()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_評価表)
        Try
            screen.InvokeClearData()
            screen.Invoke新規作成時DataSet(New Date(2023, 4, 20), plan, "", Nothing)
            screen.InvokeData2Screen()
            Assert.Equal({"入浴できる", "外出できる"}, form.dgv評価.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("長期目標").Value)).ToArray())
            form.dgv評価.Rows(1).Cells("結果").Value = "○"
            Assert.True(screen.IsUpdate)
            Assert.True(screen.PropData.SaveData(True))
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        Dim saved As New cデータ_計画書_評価表
        Assert.True(saved.LoadData("", "[FK_利用者] = 'KYHY62'", ""))
        Assert.Equal({"", "○"}, saved.詳細List.OrderBy(Function(r) r.課題_詳細番号).Select(Function(r) If(r.結果, "")).ToArray())
    End Sub

End Class
