' Base of the plan and record reports written in their plainest form (rpt訪問介護計画書, rpt訪問介護指示書, rpt訪問介護評価書, rpt利用者状況記録, rptH27…, rpt計画書_課題整理総括表, rptレポート一覧): a title band (and a line under it) on every page, then one heading/content row per item the subclass gives, each its own Detail, so that the rows flow over pages.

Public MustInherit Class rpt簡易帳票
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Const 幅 As Single = 7.2!
    Private Const 見出し幅 As Single = 1.8!
    Private Const 行高 As Single = 0.25!

    Protected WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Protected WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Protected WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private ReadOnly txt見出し As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private ReadOnly txt内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private ReadOnly txt全幅 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()
        PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader() With {.Name = "PageHeader", .Height = 0.75!}
        Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail() With {.Name = "Detail", .Height = 行高, .CanGrow = True}
        PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter() With {.Name = "PageFooter", .Height = 0.3!}
        txt見出し = New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt見出し", .DataField = "見出し", .Left = 0, .Top = 0, .Width = 見出し幅, .Height = 行高,
                                                        .Style = "font-size: 9pt; font-weight: bold; font-family: ＭＳ ゴシック; background-color: #D4D4D4"}
        txt内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt内容", .DataField = "内容", .Left = 見出し幅, .Top = 0, .Width = 幅 - 見出し幅, .Height = 行高, .CanGrow = True,
                                                        .Style = "font-size: 9pt; font-family: ＭＳ ゴシック"}
        txt全幅 = New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt全幅", .DataField = "内容", .Left = 0, .Top = 0, .Width = 幅, .Height = 行高, .CanGrow = True,
                                                        .Style = "font-size: 9pt; font-weight: bold; font-family: ＭＳ ゴシック"}
        Detail.Controls.AddRange({txt見出し, txt内容, txt全幅})
        PageFooter.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.ReportInfo() With {.Name = "txtページ", .FormatString = "{PageNumber} / {PageCount}", .Left = 幅 - 1.2!, .Top = 0.05!, .Width = 1.2!, .Height = 0.2!,
                                                        .Style = "font-size: 9pt; text-align: right; font-family: ＭＳ ゴシック"})
        Me.Sections.Add(PageHeader)
        Me.Sections.Add(Detail)
        Me.Sections.Add(PageFooter)
        Me.PrintWidth = 幅
    End Sub

    ''' <summary> The title printed at the top of every page ("" prints none). </summary>
    Protected MustOverride ReadOnly Property 帳票タイトル As String

    ''' <summary> A line printed under the title on every page (whom and when the sheet is for); "" prints none. </summary>
    Protected Overridable ReadOnly Property 帳票副題 As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary> The rows of the report: heading and content; a Nothing heading spans the full width. </summary>
    Protected MustOverride Function Get行() As List(Of String())

    Private Sub rpt簡易帳票_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Dim title As String = 帳票タイトル
        If Not String.IsNullOrEmpty(title) AndAlso PageHeader.Controls("txtタイトル") Is Nothing Then
            PageHeader.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txtタイトル", .Text = title, .Left = 0, .Top = 0.05!, .Width = 幅, .Height = 0.35!,
                                                        .Style = "font-size: 14pt; text-align: center; font-family: ＭＳ ゴシック"})
        End If
        Dim 副題 As String = 帳票副題
        If Not String.IsNullOrEmpty(副題) AndAlso PageHeader.Controls("txt副題") Is Nothing Then
            PageHeader.Controls.Add(New GrapeCity.ActiveReports.SectionReportModel.TextBox() With {.Name = "txt副題", .Text = 副題, .Left = 0, .Top = 0.45!, .Width = 幅, .Height = 0.25!, .CanGrow = False,
                                                        .Style = "font-size: 9pt; text-align: right; font-family: ＭＳ ゴシック"})
        End If
        ' One record per row: pages break between them.
        Dim t As New DataTable
        t.Columns.Add("見出し", GetType(String))
        t.Columns.Add("内容", GetType(String))
        For Each r As String() In Get行()
            If r Is Nothing Then Continue For
            t.Rows.Add(If(r.Length > 0 AndAlso r(0) IsNot Nothing, CObj(r(0)), DBNull.Value), If(r.Length > 1, If(r(1), ""), ""))
        Next
        Me.DataSource = t
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim 全幅 As Boolean = IsDBNull(Fields("見出し").Value) OrElse Fields("見出し").Value Is Nothing
        txt全幅.Visible = 全幅
        txt見出し.Visible = Not 全幅
        txt内容.Visible = Not 全幅
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Heading and content take the taller one's height: the heading's shading runs down beside its content.
        Dim h As Single = Math.Max(txt見出し.Height, txt内容.Height)
        txt見出し.Height = h
        txt内容.Height = h
    End Sub

    ''' <summary> A sheet's title data as the line under its title: the user, the sheet's number, date and author. </summary>
    Protected Shared Function Get副題(ByVal t As cデータ_Title訪問介護_印刷) As String
        If t Is Nothing Then Return ""
        Return String.Join("　", {t.タイトル利用者, t.作成No, If(String.IsNullOrEmpty(t.作成年月日), "", "作成日 " & t.作成年月日),
                                 If(String.IsNullOrEmpty(t.作成者), "", "作成者 " & t.作成者)}.Where(Function(x) Not String.IsNullOrEmpty(x)))
    End Function

    ''' <summary> The user's basic information under its own heading: each filled text field, by its name. </summary>
    Protected Shared Function Get基本情報行(ByVal o As cデータ_サービス計画_基本情報_印刷) As List(Of String())
        Dim r As New List(Of String())
        If o Is Nothing Then Return r
        r.Add(New String() {Nothing, "■基本情報"})
        For Each f As System.Reflection.FieldInfo In o.GetType().GetFields(System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
            If f.FieldType IsNot GetType(String) Then Continue For
            Dim v As String = CStr(f.GetValue(o))
            If Not String.IsNullOrEmpty(v) Then r.Add(New String() {f.Name.Replace("_", "・"), v})
        Next
        Return r
    End Function

    ''' <summary> A visiting-care plan's services: each service's type and name, days and time, helper, notes and contents. </summary>
    Protected Shared Function Get援助内容行(ByVal services As List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)) As List(Of String())
        Dim r As New List(Of String())
        r.Add(New String() {Nothing, "■援助内容"})
        If services Is Nothing Then Return r
        For Each s In services
            r.Add(New String() {"サービス区分", String.Join("　", {s.サービス区分, s.サービス名称}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
            r.Add(New String() {"　派遣曜日・時間", String.Join("　", {s.派遣曜日, s.サービス提供時間}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
            If Not String.IsNullOrEmpty(s.訪問予定ヘルパー) Then r.Add(New String() {"　訪問予定ヘルパー", s.訪問予定ヘルパー})
            For Each c In s.サービス内容List
                r.Add(New String() {"　サービス内容", c.サービス内容 & If(String.IsNullOrEmpty(c.所要時間), "", "（" & c.所要時間 & "）")})
            Next
            If Not String.IsNullOrEmpty(s.留意事項) Then r.Add(New String() {"　留意事項", s.留意事項})
        Next
        Return r
    End Function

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
