' The issue-summary sheet report in its plainest form (rpt簡易帳票), written from its caller Abstract印刷_サービス計画_居宅サービス計画 (New(plan sheet 1, summary record)), printed as heading/content rows.
Public Class rpt計画書_課題整理総括表
    Inherits rpt簡易帳票

    Private ReadOnly m計画書1 As cデータ_計画書_計画書1
    Private ReadOnly m課題整理総括表 As cデータ_計画書_課題整理総括表01_基本

    Public Sub New(ByVal arg計画書1 As cデータ_計画書_計画書1, ByVal arg課題整理総括表 As cデータ_計画書_課題整理総括表01_基本)
        MyBase.New()
        m計画書1 = arg計画書1
        m課題整理総括表 = arg課題整理総括表
    End Sub

    Protected Overrides ReadOnly Property 帳票タイトル As String
        Get
            Return "課題整理総括表"
        End Get
    End Property

    Protected Overrides Function Get行() As List(Of String())
        Dim r As New List(Of String())
        r.AddRange(Get項目行(m計画書1))
        r.AddRange(Get全項目行(m課題整理総括表))
        If m課題整理総括表 Is Nothing Then Return r
        ' The sheet's rows as it holds them: each finding with its state, causes and outlook, then notes, outlooks and issues (empty rows left out).
        r.Add(New String() {Nothing, "■状況の事実"})
        For Each d In m課題整理総括表.状況事実List.Where(Function(x) Not String.IsNullOrEmpty(x.項目))
            r.Add(New String() {d.項目, String.Join("　", {d.現在, d.Bound_要因_表示文字列, d.可能性}.Where(Function(x) Not String.IsNullOrEmpty(x)))})
        Next
        r.AddRange(m課題整理総括表.備考List.Where(Function(d) d.備考 <> "").Select(Function(d) New String() {"備考", d.備考}))
        r.AddRange(m課題整理総括表.見通しList.Where(Function(d) d.内容 <> "").Select(Function(d) New String() {"見通し", d.内容}))
        r.AddRange(m課題整理総括表.課題List.Where(Function(d) d.内容 <> "").Select(Function(d) New String() {"課題" & If(d.Bound_優先順位 = "", "", "（" & d.Bound_優先順位 & "）"), d.内容}))
        Return r
    End Function

End Class
