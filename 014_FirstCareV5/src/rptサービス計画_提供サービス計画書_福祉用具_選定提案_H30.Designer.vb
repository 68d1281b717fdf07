<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    'Iコンポーネント デザイナーで必要です。
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    'メモ: 以下のプロシージャは Iコンポーネント デザイナーで必要です。
    'Iコンポーネント デザイナーを使って変更できます。  
    'コード エディタを使って変更しないでください。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private データ_DataTable As DataTable
End Class
