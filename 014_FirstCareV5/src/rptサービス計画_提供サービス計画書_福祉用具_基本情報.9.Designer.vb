Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報
    Inherits BelriTix.レポート_base

    Private WithEvents TextBox75 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt認知度の日常生活自立度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox77 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt特記事項 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox73 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox79 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox80 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox81 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox82 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt意向_ご本人 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt意向_ご家族 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox85 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Txt住環境_備考 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl住環境_戸建 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label71 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label72 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl住環境_集合住宅 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label74 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label75 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label76 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl住環境_階数 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox87 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox88 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt総合的な援助方針 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox90 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label78 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label80 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label81 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_和暦年号まる As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblADL日付_年月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl住環境_エレベーター_あり As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl住環境_エレベーター_なし As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_年 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl生年月日_日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Txt管理番号タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox92 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox93 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt管理番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt作成日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt作成者 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
