Imports FCLib
Imports FirstCareV5

''' <summary>
''' The 介護予防 支援計画表 printed on A3 (not row-aligned): a plan with assessment rows and no goal or point
''' rows prints its page.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub PreventionPlanA3_PrintsAPlanWhosePointSectionIsEmpty()
        Dim row As New cデータ_予防支援計画_アセスメント行
        row.アセスメント題名 = "運動・移動について"
        row.アセスメント = "杖を使って屋内を歩く"
        row.意欲意向 = "散歩を続けたい"
        row.課題_有無 = "有"
        row.課題 = "転倒の不安"
        Dim plan As New cデータ_予防計画書_支援計画表
        plan.詳細_アセスメント行データ = {row}
        Dim pages As New List(Of List(Of c印刷_Cell))
        plan.PrintA3_通常(1, pages, New cデータ_予防計画書_基本情報1)
        Assert.Single(pages)
    End Sub

End Class
