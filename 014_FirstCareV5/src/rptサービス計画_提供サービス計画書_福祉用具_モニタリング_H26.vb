Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Graphing
Imports GrapeCity.ActiveReports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング_H26

    Inherits BelriTix.レポート_base

    ''' <summary>
    ''' 印刷用データソース＋
    ''' </summary>
    Private データ_DataTable As DataTable

End Class
