' Designer half of a section report built on the shared report base, declaring its header, detail
' and footer sections and a DataTable, with disposal passed to the base.
Imports belriTix
Imports FcLib.Str
Imports FCLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング
    Inherits BelriTix.レポート_base

    ''' <summary>
    ''' WithEvents lets section event handlers attach through Handles clauses.
    ''' </summary>
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Private データ_DataTable As DataTable

    'レポートは、コンポーネント デザイナで使用するために必要です。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
