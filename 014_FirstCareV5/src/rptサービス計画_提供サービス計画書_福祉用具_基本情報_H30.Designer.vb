<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    Friend WithEvents Label108 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label109 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl更衣1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl更衣2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label112 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl更衣3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label114 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl更衣4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label116 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label117 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl意思の伝達1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl意思の伝達2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label120 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl意思の伝達3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label122 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl意思の伝達4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Label124 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl生年月日_和暦年号まる2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Lbl生年月日_和暦年号まる3 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
