Partial Public Class rpt訪問看護療養費明細書R02
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents txt訪問日_長時間_27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_31 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private WithEvents txt訪問日_複数名_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_複数名_31 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private WithEvents txt訪問日_同一建物_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一建物_31 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private WithEvents txt訪問日_同一緊急_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_同一緊急_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
