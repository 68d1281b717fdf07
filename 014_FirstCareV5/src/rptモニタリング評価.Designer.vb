<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rptモニタリング評価
    Inherits BelriTix.AbstractRptFc標準フォーマット_縦_HF無し

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents sr_サービスの実施状況 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents sr_目標別評価 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents Txtヘッダ中央 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt被保険者番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt様 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt実施日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtサービスの満足度 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtT考察 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt考察 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblサービスの満足度_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblサービスの満足度_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblサービスの満足度_3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt新しいニーズ変化状況2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt考察2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl再アセスメントの必要性_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl再アセスメントの必要性_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl連絡調整の必要性_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl連絡調整の必要性_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtT考察2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtプラン変更の必要性 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblプラン変更の必要性_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblプラン変更の必要性_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH変化項目 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH変化状況内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt本人 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt家族 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt身体状況の変化 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt身体状況の変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt本人変化内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt精神状況の変化 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt精神状況の変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt介護環境の変化 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt介護環境の変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt家族変化内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt介護負担の変化 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt介護負担の変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生活環境の変化 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生活環境の変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生活環境の変化内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt新しいニーズ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt新しいニーズ変化状況 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt新しいニーズ変化内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl身体状況の変化_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl身体状況の変化_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl精神状況の変化_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl精神状況の変化_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護環境の変化_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護環境の変化_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護負担の変化_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護負担の変化_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl生活環境の変化_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl生活環境の変化_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl新しいニーズ_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl新しいニーズ_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl身体状況の変化_2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl身体状況の変化_2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl精神状況の変化_2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl精神状況の変化_2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護環境の変化_2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護環境の変化_2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護負担の変化_2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl介護負担の変化_2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl生活環境の変化_2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl生活環境の変化_2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
