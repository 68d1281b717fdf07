' Base of the plan and record reports written in their plainest form (rpt訪問介護計画書, rpt訪問介護指示書, rpt訪問介護評価書, rpt利用者状況記録, rptH27…, rpt計画書_課題整理総括表, rptレポート一覧 and the sub-reports): a title band and one heading/content row per item, laid out when the report starts from the rows the subclass gives.

Public MustInherit Class rpt簡易帳票
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Const 幅 As Single = 7.2!
    Private Const 見出し幅 As Single = 1.8!
    Private Const 行高 As Single = 0.25!

    Protected WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Protected WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Protected WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Public Sub New()
        PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader() With {.Name = "PageHeader", .Height = 0.5!}
        Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail() With {.Name = "Detail", .Height = 0.1!, .CanGrow = True}
        PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter() With {.Name = "PageFooter", .Height = 0.3!}
        Me.Sections.Add(PageHeader)
        Me.Sections.Add(Detail)
        Me.Sections.Add(PageFooter)
        Me.PrintWidth = 幅
    End Sub

    ''' <summary> The title printed at the top of every page ("" prints none). </summary>
    Protected MustOverride ReadOnly Property 帳票タイトル As String

    ''' <summary> The rows of the report: heading and content; a Nothing heading spans the full width. </summary>
    Protected MustOverride Function Get行() As List(Of String())

    Private Sub rpt簡易帳票_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim title As String = 帳票タイトル
        If Not String.IsNullOrEmpty(title) Then
            PageHeader.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txtタイトル", .Text = title, .Left = 0, .Top = 0.05!, .Width = 幅, .Height = 0.35!,
                                                        .Style = "font-size: 14pt; text-align: center; font-family: ＭＳ ゴシック"})
        End If
        Dim top As Single = 0
        Dim i As Integer = 0
        For Each r As String() In Get行()
            If r Is Nothing Then Continue For
            Dim 見出し As String = If(r.Length > 0, r(0), Nothing)
            Dim 内容 As String = If(r.Length > 1, r(1), "")
            If 見出し Is Nothing Then
                Detail.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt内容" & i, .Text = If(内容, ""), .Left = 0, .Top = top, .Width = 幅, .Height = 行高, .CanGrow = True,
                                                        .Style = "font-size: 9pt; font-family: ＭＳ ゴシック"})
            Else
                Detail.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt見出し" & i, .Text = 見出し, .Left = 0, .Top = top, .Width = 見出し幅, .Height = 行高,
                                                        .Style = "font-size: 9pt; font-weight: bold; font-family: ＭＳ ゴシック; background-color: #D4D4D4"})
                Detail.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt内容" & i, .Text = If(内容, ""), .Left = 見出し幅, .Top = top, .Width = 幅 - 見出し幅, .Height = 行高, .CanGrow = True,
                                                        .Style = "font-size: 9pt; font-family: ＭＳ ゴシック"})
            End If
            top += 行高
            i += 1
        Next
    End Sub

    ''' <summary> The public string, number, date and Boolean fields of an object as rows (for list items). </summary>
    Protected Shared Function Get項目行(ByVal o As Object) As List(Of String())
        Dim r As New List(Of String())
        If o Is Nothing Then Return r
        For Each f As System.Reflection.FieldInfo In o.GetType().GetFields(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
            Dim t As Type = f.FieldType
            If t Is GetType(String) OrElse t.IsPrimitive OrElse t Is GetType(Date) OrElse t Is GetType(Decimal) Then
                Dim v As Object = f.GetValue(o)
                r.Add(New String() {f.Name, If(v Is Nothing, "", v.ToString)})
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' The simple fields of an object as rows, then each of its list fields under a full-width row
    ''' naming it.
    ''' </summary>
    Protected Shared Function Get全項目行(ByVal o As Object) As List(Of String())
        Dim r As List(Of String()) = Get項目行(o)
        If o Is Nothing Then Return r
        For Each f As System.Reflection.FieldInfo In o.GetType().GetFields(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
            If f.FieldType Is GetType(String) OrElse Not GetType(IEnumerable).IsAssignableFrom(f.FieldType) Then Continue For
            Dim v As IEnumerable = TryCast(f.GetValue(o), IEnumerable)
            If v Is Nothing Then Continue For
            r.Add(New String() {Nothing, "■" & f.Name})
            r.AddRange(Get一覧行(v))
        Next
        Return r
    End Function

    ''' <summary> The rows of every item of a list, each item after a separating row. </summary>
    Protected Shared Function Get一覧行(ByVal items As IEnumerable) As List(Of String())
        Dim r As New List(Of String())
        If items Is Nothing Then Return r
        Dim n As Integer = 0
        For Each o As Object In items
            n += 1
            r.Add(New String() {Nothing, "（" & n & "）"})
            r.AddRange(Get項目行(o))
        Next
        Return r
    End Function

End Class
