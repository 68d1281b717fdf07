' A nested row report of care plan sheet 2 and of the evaluation sheet (written for the build, for the sub-reports
' their callers cast to rpt居宅サービス計画書2Base): one Detail row per item of its list (cデータ_計画書2Base), a text box
' per column the sheet's header names, and right of them the rows of each item's child list as a sub-report of the same
' kind. The base draws the rules between the rows; the sheet draws the columns' vertical lines.
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rpt居宅サービス計画書2_Sub行
    Inherits rpt居宅サービス計画書2Base

    Private Const 行高 As Single = 0.2185039!

    ''' <summary> A column: the item's field, its left edge and width (inches in this report) and its text-align. </summary>
    Public Class 列
        Public ReadOnly DataField As String
        Public ReadOnly Left As Single
        Public ReadOnly Width As Single
        Public ReadOnly Align As String
        Public Sub New(dataField As String, left As Single, width As Single, Optional align As String = "left")
            Me.DataField = dataField : Me.Left = left : Me.Width = width : Me.Align = align
        End Sub
    End Class

    Private WithEvents secDetail As Detail
    Private ReadOnly sub子 As SubReport
    Private ReadOnly m子List As String
    Private ReadOnly m子 As Func(Of IEnumerable, rpt居宅サービス計画書2Base)

    ''' <param name="items">The rows (Nothing: the caller sets DataSource).</param>
    ''' <param name="子List">The item's field holding its child rows; 子 makes their report, placed at 子Left.</param>
    Public Sub New(items As IEnumerable, width As Single, columns As 列(), Optional 子List As String = Nothing, Optional 子Left As Single = 0, Optional 子 As Func(Of IEnumerable, rpt居宅サービス計画書2Base) = Nothing)
        MyBase.New()
        secDetail = New Detail() With {.Name = "Detail", .Height = 行高, .CanGrow = True}
        For Each c As 列 In columns
            secDetail.Controls.Add(New TextBox() With {.Name = "txt" & c.DataField, .DataField = c.DataField, .Left = c.Left, .Top = 0, .Width = c.Width, .Height = 行高,
                                   .CanGrow = True, .Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 0),
                                   .Style = "color: Black; font-family: ＭＳ ゴシック; font-size: 9pt; text-align: " & c.Align})
        Next
        If 子 IsNot Nothing Then
            sub子 = New SubReport() With {.Name = "sub" & 子List, .Left = 子Left, .Top = 0, .Width = width - 子Left, .Height = 行高, .CloseBorder = False}
            secDetail.Controls.Add(sub子)
            m子List = 子List
            m子 = 子
        End If
        Sections.Add(secDetail)
        PrintWidth = width
        If items IsNot Nothing Then DataSource = items
    End Sub

    Protected Overrides ReadOnly Property ChildReport As SubReport
        Get
            Return sub子
        End Get
    End Property

    Private Sub secDetail_Format(sender As Object, e As EventArgs) Handles secDetail.Format
        If sub子 Is Nothing Then Return
        Dim list As IEnumerable = If(Fields.Contains(m子List), TryCast(Fields(m子List).Value, IEnumerable), Nothing)
        sub子.Report = If(list Is Nothing, Nothing, m子(list))
    End Sub

    ' The columns, from the cross-section lines of the sheets' headers (inches from each sub-report's left edge).

    ''' <summary> 計画書2: 短期目標, its period, then the support contents. </summary>
    Public Shared Function New計画書2_短期目標(items As IEnumerable) As rpt居宅サービス計画書2Base
        Return New rpt居宅サービス計画書2_Sub行(items, 7.609449!, {New 列("Bound_短期目標", 0, 1.338976!), New 列("Bound_短期目標_期間_略形式", 1.338976!, 0.737402!)},
                                              "援助内容List", 2.076378!, AddressOf New計画書2_援助内容)
    End Function

    ''' <summary> 計画書2: サービス内容, then its service rows. </summary>
    Public Shared Function New計画書2_援助内容(items As IEnumerable) As rpt居宅サービス計画書2Base
        Return New rpt居宅サービス計画書2_Sub行(items, 5.533071!, {New 列("Bound_サービス内容", 0, 1.981496!)},
                                              "サービス種別List", 1.981496!, AddressOf New計画書2_サービス種別)
    End Function

    ''' <summary> 計画書2: ※1 (保険給付対象), サービス種別, サービス事業所, 頻度, 期間. </summary>
    Public Shared Function New計画書2_サービス種別(items As IEnumerable) As rpt居宅サービス計画書2Base
        Return New rpt居宅サービス計画書2_Sub行(items, 3.551575!, {New 列("Bound_保険対象", 0, 0.244096!, "center"), New 列("Bound_サービス種別", 0.244096!, 1.084644!),
                                              New 列("Bound_提供事業所", 1.32874!, 1.070867!), New 列("Bound_頻度", 2.399607!, 0.451575!), New 列("Bound_期間", 2.851182!, 0.700393!)})
    End Function

    ''' <summary> 評価表: サービス種別, サービス事業所, 結果, コメント. </summary>
    Public Shared Function New評価表_サービス種別(items As IEnumerable) As rpt居宅サービス計画書2Base
        Return New rpt居宅サービス計画書2_Sub行(items, 6.727166!, {New 列("Bound_サービス種別", 0, 1.075984!), New 列("Bound_提供事業所", 1.075984!, 1.091732!),
                                              New 列("Bound_評価表_結果", 2.167716!, 0.317717!, "center"), New 列("Bound_評価表_コメント", 2.485433!, 4.231496!)})
    End Function
End Class
