<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画
    Inherits BelriTix.レポート_base

    'レポートは、コンポーネント デザイナーで必要です。
    'コンポーネント デザイナーを使用して変更できます。  
    'コード エディターを使用して変更しないでください。

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents TextBox79 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt生活全般の解決すべき課題 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox90 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt管理番号タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox92 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox93 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt管理番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt作成日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt作成者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox97 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtご利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt様 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt福祉用具利用目標 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt留意点 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl同意欄 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl法人名称 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl住所 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents LblTel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents LblFax As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox147 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Txt選定理由2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox39 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox44 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox49 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt機種型式9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox54 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt選定理由10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt単位10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt品名10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lbl納入予定日_日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl納入予定日_月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Lbl納入予定日_和暦年 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter

    '入力するソース データを定義
    Private データ_DataTable As DataTable

End Class
