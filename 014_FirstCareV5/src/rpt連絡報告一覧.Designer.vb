<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt連絡報告一覧
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'メモ: 以下のプロシージャは Active Reports デザイナで必要です。
    'InitializeReport メニューを使用して、変更できます。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt連絡報告一覧))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtV時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Txtヘッダ中央 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtヘッダ右上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtT対象年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtV対象年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtT作成者_氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtV作成者_氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH報告者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TxtH分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtV時刻, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtヘッダ右上, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT対象年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV対象年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT作成者_氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtV作成者_氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH時刻, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH報告者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtH分類, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtV時刻, Me.txtV報告者, Me.txtV分類, Me.txtV内容, Me.Shape5, Me.Shape6, Me.Shape7, Me.Shape8})
        Me.Detail.Height = 0.1968504!
        Me.Detail.Name = "Detail"
        '
        'txtV時刻
        '
        Me.txtV時刻.DataField = "時刻"
        Me.txtV時刻.Height = 0.1968504!
        Me.txtV時刻.Left = 0.005905628!
        Me.txtV時刻.LineSpacing = 2.2!
        Me.txtV時刻.Name = "txtV時刻"
        Me.txtV時刻.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV時刻.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtV時刻.Text = "時刻"
        Me.txtV時刻.Top = 0.0!
        Me.txtV時刻.Width = 0.5905511!
        '
        'txtV報告者
        '
        Me.txtV報告者.DataField = "報告者"
        Me.txtV報告者.Height = 0.1968504!
        Me.txtV報告者.Left = 0.5964568!
        Me.txtV報告者.LineSpacing = 2.2!
        Me.txtV報告者.Name = "txtV報告者"
        Me.txtV報告者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV報告者.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtV報告者.Text = "報告者"
        Me.txtV報告者.Top = 0.0!
        Me.txtV報告者.Width = 1.181102!
        '
        'txtV分類
        '
        Me.txtV分類.DataField = "分類"
        Me.txtV分類.Height = 0.1968504!
        Me.txtV分類.Left = 1.777559!
        Me.txtV分類.LineSpacing = 2.2!
        Me.txtV分類.Name = "txtV分類"
        Me.txtV分類.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV分類.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtV分類.Text = "分類"
        Me.txtV分類.Top = 0.0!
        Me.txtV分類.Width = 1.496063!
        '
        'txtV内容
        '
        Me.txtV内容.DataField = "内容"
        Me.txtV内容.Height = 0.1968504!
        Me.txtV内容.Left = 3.273622!
        Me.txtV内容.LineSpacing = 2.2!
        Me.txtV内容.Name = "txtV内容"
        Me.txtV内容.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 0, 0)
        Me.txtV内容.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtV内容.Text = "内容"
        Me.txtV内容.Top = 0.0!
        Me.txtV内容.Width = 3.799214!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.1968504!
        Me.Shape5.Left = 0.005905512!
        Me.Shape5.LineWeight = 0.0!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape5.Top = 0.0!
        Me.Shape5.Width = 0.5905511!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.1968504!
        Me.Shape6.Left = 0.5964567!
        Me.Shape6.LineWeight = 0.0!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape6.Top = 0.0!
        Me.Shape6.Width = 1.181102!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.1968504!
        Me.Shape7.Left = 1.777559!
        Me.Shape7.LineWeight = 0.0!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape7.Top = 0.0!
        Me.Shape7.Width = 1.496063!
        '
        'Shape8
        '
        Me.Shape8.Height = 0.1968504!
        Me.Shape8.Left = 3.273622!
        Me.Shape8.LineWeight = 0.0!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape8.Top = 0.0!
        Me.Shape8.Width = 3.799212!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txtヘッダ中央, Me.Txtヘッダ右上, Me.txtT対象年月日, Me.Line1, Me.txtV対象年月日, Me.Line2, Me.txtT作成者_氏名, Me.txtV作成者_氏名, Me.txtH時刻, Me.txtH報告者, Me.TxtH分類, Me.txtH内容, Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4})
        Me.PageHeader1.Height = 1.181102!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Txtヘッダ中央
        '
        Me.Txtヘッダ中央.Height = 0.3251969!
        Me.Txtヘッダ中央.Left = 0.1051181!
        Me.Txtヘッダ中央.Name = "Txtヘッダ中央"
        Me.Txtヘッダ中央.Style = "font-size: 15pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Txtヘッダ中央.Text = "Txtヘッダ中央"
        Me.Txtヘッダ中央.Top = 0.1771654!
        Me.Txtヘッダ中央.Width = 6.877953!
        '
        'Txtヘッダ右上
        '
        Me.Txtヘッダ右上.Height = 0.2!
        Me.Txtヘッダ右上.Left = 5.0!
        Me.Txtヘッダ右上.Name = "Txtヘッダ右上"
        Me.Txtヘッダ右上.Style = "text-align: left"
        Me.Txtヘッダ右上.Text = "Txtヘッダ右上"
        Me.Txtヘッダ右上.Top = 0.1771654!
        Me.Txtヘッダ右上.Width = 2.072835!
        '
        'txtT対象年月日
        '
        Me.txtT対象年月日.Height = 0.1968504!
        Me.txtT対象年月日.Left = 0.1968504!
        Me.txtT対象年月日.Name = "txtT対象年月日"
        Me.txtT対象年月日.Style = "text-align: left"
        Me.txtT対象年月日.Text = "対象年月日"
        Me.txtT対象年月日.Top = 0.5905512!
        Me.txtT対象年月日.Width = 0.8661417!
        '
        'Line1
        '
        Me.Line1.Height = 5.960464E-08!
        Me.Line1.Left = 0.1771654!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.7874016!
        Me.Line1.Width = 2.42126!
        Me.Line1.X1 = 0.1771654!
        Me.Line1.X2 = 2.598425!
        Me.Line1.Y1 = 0.7874017!
        Me.Line1.Y2 = 0.7874016!
        '
        'txtV対象年月日
        '
        Me.txtV対象年月日.Height = 0.1968504!
        Me.txtV対象年月日.Left = 1.181102!
        Me.txtV対象年月日.Name = "txtV対象年月日"
        Me.txtV対象年月日.Style = "font-size: 11pt; text-align: left; ddo-char-set: 1"
        Me.txtV対象年月日.Text = "平成yy年MM月dd日"
        Me.txtV対象年月日.Top = 0.5905513!
        Me.txtV対象年月日.Width = 1.259843!
        '
        'Line2
        '
        Me.Line2.Height = 5.960464E-08!
        Me.Line2.Left = 3.070866!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.7874016!
        Me.Line2.Width = 4.025591!
        Me.Line2.X1 = 3.070866!
        Me.Line2.X2 = 7.096457!
        Me.Line2.Y1 = 0.7874016!
        Me.Line2.Y2 = 0.7874017!
        '
        'txtT作成者_氏名
        '
        Me.txtT作成者_氏名.Height = 0.1968504!
        Me.txtT作成者_氏名.Left = 3.090551!
        Me.txtT作成者_氏名.Name = "txtT作成者_氏名"
        Me.txtT作成者_氏名.Style = "text-align: left"
        Me.txtT作成者_氏名.Text = "作成者　氏名"
        Me.txtT作成者_氏名.Top = 0.5905512!
        Me.txtT作成者_氏名.Width = 0.8661417!
        '
        'txtV作成者_氏名
        '
        Me.txtV作成者_氏名.Height = 0.1968504!
        Me.txtV作成者_氏名.Left = 4.645669!
        Me.txtV作成者_氏名.Name = "txtV作成者_氏名"
        Me.txtV作成者_氏名.Style = "font-size: 11pt; text-align: left; ddo-char-set: 1"
        Me.txtV作成者_氏名.Top = 0.5905512!
        Me.txtV作成者_氏名.Width = 2.427166!
        '
        'txtH時刻
        '
        Me.txtH時刻.Height = 0.1968504!
        Me.txtH時刻.Left = 0.005905512!
        Me.txtH時刻.Name = "txtH時刻"
        Me.txtH時刻.Style = "text-align: center; vertical-align: middle"
        Me.txtH時刻.Text = "時刻"
        Me.txtH時刻.Top = 0.984252!
        Me.txtH時刻.Width = 0.5905511!
        '
        'txtH報告者
        '
        Me.txtH報告者.Height = 0.1968504!
        Me.txtH報告者.Left = 0.5964567!
        Me.txtH報告者.Name = "txtH報告者"
        Me.txtH報告者.Style = "text-align: center; vertical-align: middle"
        Me.txtH報告者.Text = "報告者"
        Me.txtH報告者.Top = 0.984252!
        Me.txtH報告者.Width = 1.181102!
        '
        'TxtH分類
        '
        Me.TxtH分類.Height = 0.1968504!
        Me.TxtH分類.Left = 1.777559!
        Me.TxtH分類.Name = "TxtH分類"
        Me.TxtH分類.Style = "text-align: center; vertical-align: middle"
        Me.TxtH分類.Text = "分類／サービス種類"
        Me.TxtH分類.Top = 0.984252!
        Me.TxtH分類.Width = 1.496063!
        '
        'txtH内容
        '
        Me.txtH内容.Height = 0.1968504!
        Me.txtH内容.Left = 3.273622!
        Me.txtH内容.Name = "txtH内容"
        Me.txtH内容.Style = "text-align: center; vertical-align: middle"
        Me.txtH内容.Text = "内容"
        Me.txtH内容.Top = 0.984252!
        Me.txtH内容.Width = 3.799213!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.1968504!
        Me.Shape1.Left = 0.005905512!
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape1.Top = 0.984252!
        Me.Shape1.Width = 0.5905511!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.1968504!
        Me.Shape2.Left = 0.5964567!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape2.Top = 0.984252!
        Me.Shape2.Width = 1.181102!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.1968504!
        Me.Shape3.Left = 1.777559!
        Me.Shape3.LineWeight = 0.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape3.Top = 0.984252!
        Me.Shape3.Width = 1.496063!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.1968504!
        Me.Shape4.Left = 3.273622!
        Me.Shape4.LineWeight = 0.0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape4.Top = 0.984252!
        Me.Shape4.Width = 3.799212!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txtフッタ左, Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ})
        Me.PageFooter1.Height = 0.3543308!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Txtフッタ左
        '
        Me.Txtフッタ左.Height = 0.2!
        Me.Txtフッタ左.Left = 0.0!
        Me.Txtフッタ左.Name = "Txtフッタ左"
        Me.Txtフッタ左.Text = "Txtフッタ左"
        Me.Txtフッタ左.Top = 0.0!
        Me.Txtフッタ左.Width = 6.877953!
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.Height = 0.1897638!
        Me.Txt現在ページ.Left = 3.093701!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: middle"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 0.1645669!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.Height = 0.1897638!
        Me.Txtスラッシュ.Left = 3.302362!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: middle"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.1645669!
        Me.Txtスラッシュ.Width = 0.2086615!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.Height = 0.1897638!
        Me.Txt最大ページ.Left = 3.511025!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: middle"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 0.1645669!
        Me.Txt最大ページ.Width = 0.2086615!
        '
        'rpt連絡報告一覧
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.5905512!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.5905512!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.086614!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10" &
            "pt; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtV時刻, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtヘッダ右上, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT対象年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV対象年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT作成者_氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtV作成者_氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH時刻, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH報告者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TxtH分類, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtV時刻 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Txtヘッダ中央 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtヘッダ右上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtT対象年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtV対象年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtT作成者_氏名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtV作成者_氏名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH時刻 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH報告者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TxtH分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
