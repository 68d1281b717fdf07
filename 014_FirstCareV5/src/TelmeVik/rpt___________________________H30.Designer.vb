Imports FirstCareV5
Namespace Global.TelmeVik
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Label108 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label109 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label112 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label114 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl更衣4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label116 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label117 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label120 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label122 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl意思の伝達4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label124 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる3 As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
