Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class rpt訪問看護療養費明細書R02
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents txt訪問日_同一緊急_4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label177 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line179 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line180 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line181 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line182 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line183 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line184 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line185 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line105 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents circle負担金額_減額_単位_割 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents circle負担金額_減額_単位_円 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Line186 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line187 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line188 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line189 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line190 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
