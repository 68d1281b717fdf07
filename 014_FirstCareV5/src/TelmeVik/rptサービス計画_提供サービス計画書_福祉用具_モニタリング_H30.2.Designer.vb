Imports FirstCareV5
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    'クリーンアップ処理を実行している項目をオーバーライドして、コンポーネントの一覧をクリーンアップします。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
End Class
