Partial Public Class rptケア記録
    Inherits BelriTix.レポート_base
    'メモ：以下のプロシージャは Active Reports デザイナで必要です。
    'デザイナを使用して変更できます。
    '## コードエディタを使用して変更しないでください ##
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptケア記録))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtTキーワード = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sr_担当者会議 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txtT期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTサービス種類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtVサービス種類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtT分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtT報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtVキーワード = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtH記録日時 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        CType(Me.txtTキーワード, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT期間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTサービス種類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVサービス種類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV期間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVキーワード, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH記録日時, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTキーワード, Me.sr_担当者会議, Me.txtT期間, Me.txtTサービス種類, Me.txtVサービス種類, Me.txtT分類, Me.txtT報告者, Me.txtV分類, Me.txtV報告者, Me.txtV期間, Me.txtVキーワード, Me.Shape1, Me.Shape2, Me.Shape4, Me.Shape5, Me.Shape6, Me.Shape7, Me.Shape8, Me.Shape9, Me.Shape10, Me.txtH記録日時, Me.txtH分類, Me.txtH内容, Me.txtH報告者, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape14, Me.Shape3})
        Me.Detail.Height = 1.814173!
        Me.Detail.Name = "Detail"
        '
        'txtTキーワード
        '
        Me.txtTキーワード.Height = 0.2362205!
        Me.txtTキーワード.Left = 0.005905512!
        Me.txtTキーワード.Name = "txtTキーワード"
        Me.txtTキーワード.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtTキーワード.Style = "background-color: Gainsboro; font-size: 9pt; vertical-align: middle; white-space" &
    ": nowrap; ddo-char-set: 1"
        Me.txtTキーワード.Text = "キーワード"
        Me.txtTキーワード.Top = 0.9047245!
        Me.txtTキーワード.Width = 0.8661418!
        '
        'sr_担当者会議
        '
        Me.sr_担当者会議.CloseBorder = False
        Me.sr_担当者会議.Height = 0.2362205!
        Me.sr_担当者会議.Left = 0.001968505!
        Me.sr_担当者会議.Name = "sr_担当者会議"
        Me.sr_担当者会議.Report = Nothing
        Me.sr_担当者会議.ReportName = "sr_担当者会議"
        Me.sr_担当者会議.Top = 1.397638!
        Me.sr_担当者会議.Width = 7.082677!
        '
        'txtT期間
        '
        Me.txtT期間.Height = 0.2362205!
        Me.txtT期間.Left = 0.005905512!
        Me.txtT期間.Name = "txtT期間"
        Me.txtT期間.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtT期間.Style = "background-color: Gainsboro; font-size: 9pt; vertical-align: middle; white-space" &
    ": nowrap; ddo-char-set: 1"
        Me.txtT期間.Text = "期　間"
        Me.txtT期間.Top = 0.1968504!
        Me.txtT期間.Width = 0.8661417!
        '
        'txtTサービス種類
        '
        Me.txtTサービス種類.Height = 0.2362205!
        Me.txtTサービス種類.Left = 0.005905512!
        Me.txtTサービス種類.Name = "txtTサービス種類"
        Me.txtTサービス種類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtTサービス種類.Style = "background-color: Gainsboro; font-size: 9pt; vertical-align: middle; white-space" &
    ": nowrap; ddo-char-set: 1"
        Me.txtTサービス種類.Text = "サービス種類"
        Me.txtTサービス種類.Top = 0.4330709!
        Me.txtTサービス種類.Width = 0.8661418!
        '
        'txtVサービス種類
        '
        Me.txtVサービス種類.Height = 0.2362205!
        Me.txtVサービス種類.Left = 0.8720473!
        Me.txtVサービス種類.Name = "txtVサービス種類"
        Me.txtVサービス種類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtVサービス種類.Style = "font-size: 8pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.txtVサービス種類.Text = Nothing
        Me.txtVサービス種類.Top = 0.4330709!
        Me.txtVサービス種類.Width = 6.20237!
        '
        'txtT分類
        '
        Me.txtT分類.Height = 0.2362205!
        Me.txtT分類.Left = 0.005905512!
        Me.txtT分類.Name = "txtT分類"
        Me.txtT分類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtT分類.Style = "background-color: Gainsboro; font-size: 9pt; vertical-align: middle; white-space" &
    ": nowrap; ddo-char-set: 1"
        Me.txtT分類.Text = "分　類"
        Me.txtT分類.Top = 0.6692914!
        Me.txtT分類.Width = 0.8661417!
        '
        'txtT報告者
        '
        Me.txtT報告者.Height = 0.2362205!
        Me.txtT報告者.Left = 3.563386!
        Me.txtT報告者.Name = "txtT報告者"
        Me.txtT報告者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtT報告者.Style = "background-color: Gainsboro; font-size: 9pt; vertical-align: middle; white-space" &
    ": nowrap; ddo-char-set: 1"
        Me.txtT報告者.Text = "報告者"
        Me.txtT報告者.Top = 0.1968504!
        Me.txtT報告者.Width = 0.8661417!
        '
        'txtV分類
        '
        Me.txtV分類.Height = 0.2362205!
        Me.txtV分類.Left = 0.8720473!
        Me.txtV分類.Name = "txtV分類"
        Me.txtV分類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV分類.Style = "font-size: 8pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.txtV分類.Text = Nothing
        Me.txtV分類.Top = 0.6692914!
        Me.txtV分類.Width = 6.20237!
        '
        'txtV報告者
        '
        Me.txtV報告者.Height = 0.2362205!
        Me.txtV報告者.Left = 4.429528!
        Me.txtV報告者.Name = "txtV報告者"
        Me.txtV報告者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV報告者.Style = "font-size: 8pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.txtV報告者.Text = Nothing
        Me.txtV報告者.Top = 0.1968504!
        Me.txtV報告者.Width = 2.651181!
        '
        'txtV期間
        '
        Me.txtV期間.Height = 0.2362205!
        Me.txtV期間.Left = 0.8720473!
        Me.txtV期間.Name = "txtV期間"
        Me.txtV期間.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV期間.Style = "vertical-align: middle; white-space: nowrap"
        Me.txtV期間.Text = Nothing
        Me.txtV期間.Top = 0.1968504!
        Me.txtV期間.Width = 6.21063!
        '
        'txtVキーワード
        '
        Me.txtVキーワード.Height = 0.2362205!
        Me.txtVキーワード.Left = 0.8720473!
        Me.txtVキーワード.Name = "txtVキーワード"
        Me.txtVキーワード.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtVキーワード.Style = "font-size: 9pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 1"
        Me.txtVキーワード.Text = Nothing
        Me.txtVキーワード.Top = 0.9047245!
        Me.txtVキーワード.Width = 6.208662!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.2362205!
        Me.Shape1.Left = 0.005905509!
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Top = 0.1968504!
        Me.Shape1.Width = 0.8661417!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.2362205!
        Me.Shape2.Left = 0.005905512!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Top = 0.4330709!
        Me.Shape2.Width = 0.8661418!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.2362205!
        Me.Shape4.Left = 0.8720473!
        Me.Shape4.LineWeight = 0.0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Top = 0.1968504!
        Me.Shape4.Width = 6.208662!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.2362205!
        Me.Shape5.Left = 0.8720473!
        Me.Shape5.LineWeight = 0.0!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Top = 0.4330709!
        Me.Shape5.Width = 6.208662!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.2362205!
        Me.Shape6.Left = 0.005905512!
        Me.Shape6.LineWeight = 0.0!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape6.Top = 0.6692914!
        Me.Shape6.Width = 0.8661417!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.2362205!
        Me.Shape7.Left = 0.8720472!
        Me.Shape7.LineWeight = 0.0!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape7.Top = 0.6692914!
        Me.Shape7.Width = 6.208662!
        '
        'Shape8
        '
        Me.Shape8.Height = 0.2362205!
        Me.Shape8.Left = 3.563386!
        Me.Shape8.LineWeight = 0.0!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Top = 0.1968504!
        Me.Shape8.Width = 0.8661416!
        '
        'Shape9
        '
        Me.Shape9.Height = 0.2362205!
        Me.Shape9.Left = 4.429528!
        Me.Shape9.LineWeight = 0.0!
        Me.Shape9.Name = "Shape9"
        Me.Shape9.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape9.Top = 0.1968504!
        Me.Shape9.Width = 2.651181!
        '
        'Shape10
        '
        Me.Shape10.Height = 0.2362205!
        Me.Shape10.Left = 0.8720473!
        Me.Shape10.LineWeight = 0.0!
        Me.Shape10.Name = "Shape10"
        Me.Shape10.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape10.Top = 0.9047245!
        Me.Shape10.Width = 6.208661!
        '
        'txtH記録日時
        '
        Me.txtH記録日時.Height = 0.2362205!
        Me.txtH記録日時.Left = 0.005905512!
        Me.txtH記録日時.Name = "txtH記録日時"
        Me.txtH記録日時.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH記録日時.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align:" &
    " middle; white-space: nowrap; ddo-char-set: 1"
        Me.txtH記録日時.Text = "記録日時"
        Me.txtH記録日時.Top = 1.161417!
        Me.txtH記録日時.Visible = False
        Me.txtH記録日時.Width = 1.574803!
        '
        'txtH分類
        '
        Me.txtH分類.Height = 0.2362205!
        Me.txtH分類.Left = 1.580709!
        Me.txtH分類.Name = "txtH分類"
        Me.txtH分類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH分類.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH分類.Text = "分　類"
        Me.txtH分類.Top = 1.161417!
        Me.txtH分類.Visible = False
        Me.txtH分類.Width = 1.062992!
        '
        'txtH内容
        '
        Me.txtH内容.Height = 0.2362205!
        Me.txtH内容.Left = 2.643701!
        Me.txtH内容.Name = "txtH内容"
        Me.txtH内容.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH内容.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH内容.Text = "内　容"
        Me.txtH内容.Top = 1.161417!
        Me.txtH内容.Visible = False
        Me.txtH内容.Width = 3.464567!
        '
        'txtH報告者
        '
        Me.txtH報告者.Height = 0.2362205!
        Me.txtH報告者.Left = 6.108268!
        Me.txtH報告者.Name = "txtH報告者"
        Me.txtH報告者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtH報告者.Style = "background-color: Gainsboro; text-align: center; vertical-align: middle; white-spa" &
    "ce: nowrap"
        Me.txtH報告者.Text = "報告者"
        Me.txtH報告者.Top = 1.161417!
        Me.txtH報告者.Visible = False
        Me.txtH報告者.Width = 0.972441!
        '
        'Shape11
        '
        Me.Shape11.Height = 0.2362205!
        Me.Shape11.Left = 0.005905512!
        Me.Shape11.LineWeight = 0.0!
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Top = 1.161417!
        Me.Shape11.Visible = False
        Me.Shape11.Width = 1.574803!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.2362205!
        Me.Shape12.Left = 1.580709!
        Me.Shape12.LineWeight = 0.0!
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Top = 1.161417!
        Me.Shape12.Visible = False
        Me.Shape12.Width = 1.062992!
        '
        'Shape13
        '
        Me.Shape13.Height = 0.2362205!
        Me.Shape13.Left = 2.643701!
        Me.Shape13.LineWeight = 0.0!
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Top = 1.161417!
        Me.Shape13.Visible = False
        Me.Shape13.Width = 3.464568!
        '
        'Shape14
        '
        Me.Shape14.Height = 0.2362205!
        Me.Shape14.Left = 6.118505!
        Me.Shape14.LineWeight = 0.0!
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 1.161416!
        Me.Shape14.Visible = False
        Me.Shape14.Width = 0.9704728!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.2362205!
        Me.Shape3.Left = 0.005905513!
        Me.Shape3.LineWeight = 0.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Top = 0.9047245!
        Me.Shape3.Width = 0.8661418!
        '
        'rptケア記録
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.086615!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Bl" &
            "ack; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtTキーワード, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT期間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTサービス種類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVサービス種類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV期間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVキーワード, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH記録日時, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents sr_担当者会議 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents txtT期間 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTサービス種類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTキーワード As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtVサービス種類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtT分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtT報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV期間 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtVキーワード As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txtH記録日時 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
End Class
