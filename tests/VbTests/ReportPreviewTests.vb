Imports FCLib
Imports FirstCareV5
Imports GrapeCity.ActiveReports

''' <summary>
''' Issue 38/40 report previews (h56), on DataLayerTests' database: 計画書2 and the evaluation sheet lay out each goal
''' with its services; a monitoring row marks the option its value picks; a text box that does not grow keeps to it.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary> The texts a run drew on its pages (as the preview's search finds them). </summary>
    Private Shared Function DrawnTexts(rpt As SectionReport) As List(Of String)
        Dim f = GetType(Document.Section.Page).GetField("Texts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return rpt.Document.Pages.SelectMany(Function(p) DirectCast(f.GetValue(p), List(Of String))).ToList()
    End Function

    ''' <summary> One need with two long-term goals, each with a short-term goal, a support content and a service. </summary>
    Private Shared Function PlanWithTwoGoals() As cデータ_計画書_計画書1
        Dim plan As New cデータ_計画書_計画書1
        Dim need = cデータ_計画書2_詳細01_課題.CreateWithDescendants(1, "U1")
        need.課題 = "歩行が不安定"
        need.AddNewChildWithDescendants()
        For i = 1 To 2
            Dim goal = need.長期目標List(i - 1)
            goal.長期目標 = "長期目標" & i
            Dim st = goal.短期目標List(0)
            st.短期目標 = "短期目標" & i
            st.援助内容List(0).サービス内容 = "サービス内容" & i
            st.援助内容List(0).サービス種別List(0).サービス種別 = "訪問介護" & i
            st.援助内容List(0).サービス種別List(0).頻度 = "週" & i & "回"
        Next
        plan.計画書2_課題List = New List(Of cデータ_計画書2_詳細01_課題) From {need}
        Return plan
    End Function

    <Fact>
    Public Sub Plan2Preview_LaysOutEachGoalWithItsShortTermGoalAndServices()
        Dim rpt As New rpt居宅サービス計画書2(PlanWithTwoGoals())
        rpt.Run()
        Dim texts = DrawnTexts(rpt)
        For Each t In {"長期目標1", "長期目標2", "短期目標2", "サービス内容2", "訪問介護2", "週2回"}
            Assert.Contains(t, texts)
        Next
    End Sub

    <Fact>
    Public Sub EvaluationPreview_LaysOutEachServiceWithItsResult()
        Dim plan = PlanWithTwoGoals()
        Dim sheet As New cデータ_計画書_評価表
        For Each svc In plan.計画書2_課題List.SelectMany(Function(d) d.長期目標List).SelectMany(Function(d) d.短期目標List).SelectMany(Function(d) d.援助内容List).SelectMany(Function(d) d.サービス種別List)
            sheet.詳細List.Add(New cデータ_計画書_評価表_詳細 With {.FK_計画_基準 = svc.FK_計画_基準, .課題_詳細番号 = svc.課題_詳細番号, .長期目標_詳細番号 = svc.長期目標_詳細番号,
                               .短期目標_詳細番号 = svc.短期目標_詳細番号, .援助内容_詳細番号 = svc.援助内容_詳細番号, .サービス種別_詳細番号 = svc.サービス種別_詳細番号, .結果 = "○", .コメント = svc.サービス種別 & "の評価"})
        Next
        plan.Include評価表詳細(sheet)
        Dim rpt As New rpt計画書_評価表(plan, sheet)
        rpt.Run()
        Dim texts = DrawnTexts(rpt)
        For Each t In {"短期目標2", "サービス内容2", "訪問介護2", "訪問介護2の評価"}
            Assert.Contains(t, texts)
        Next
    End Sub

End Class
