<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptアセスメント
    Inherits GrapeCity.ActiveReports.SectionReport

    'レポートのリソースを解放します。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャはレポート デザイナーで必要です。
    'レポート デザイナーを使用して変更できます。
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptアセスメント))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Txtヘッダ左上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtヘッダ右上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtヘッダ中央 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtヘッダ左下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtヘッダ右下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lineヘッダ = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt内容1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt内容2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt項目1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt項目2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt項目R = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt項目L = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフッタ右 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lineフッタ = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txt分類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.linBottom = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.linTop = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Txtヘッダ左上, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtヘッダ右上, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtヘッダ左下, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtヘッダ右下, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt内容1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt内容2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt項目1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt項目2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt項目R, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt項目L, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ右, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt分類, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txtヘッダ左上, Me.Txtヘッダ右上, Me.Txtヘッダ中央, Me.Txtヘッダ左下, Me.Txtヘッダ右下, Me.Lineヘッダ})
        Me.PageHeader.Height = 0.7874016!
        Me.PageHeader.Name = "PageHeader"
        '
        'Txtヘッダ左上
        '
        Me.Txtヘッダ左上.Height = 0.2!
        Me.Txtヘッダ左上.Left = 0!
        Me.Txtヘッダ左上.Name = "Txtヘッダ左上"
        Me.Txtヘッダ左上.Text = "Txtヘッダ左上"
        Me.Txtヘッダ左上.Top = 0.2559055!
        Me.Txtヘッダ左上.Visible = False
        Me.Txtヘッダ左上.Width = 2.087!
        '
        'Txtヘッダ右上
        '
        Me.Txtヘッダ右上.Height = 0.2!
        Me.Txtヘッダ右上.Left = 5.312599!
        Me.Txtヘッダ右上.Name = "Txtヘッダ右上"
        Me.Txtヘッダ右上.Style = "text-align: left"
        Me.Txtヘッダ右上.Text = "Txtヘッダ右上"
        Me.Txtヘッダ右上.Top = 0.2933071!
        Me.Txtヘッダ右上.Width = 1.774016!
        '
        'Txtヘッダ中央
        '
        Me.Txtヘッダ中央.Height = 0.3251969!
        Me.Txtヘッダ中央.Left = 0.1051181!
        Me.Txtヘッダ中央.Name = "Txtヘッダ中央"
        Me.Txtヘッダ中央.Style = "font-size: 14pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Txtヘッダ中央.Text = "Txtヘッダ中央"
        Me.Txtヘッダ中央.Top = 0.3889764!
        Me.Txtヘッダ中央.Width = 6.877953!
        '
        'Txtヘッダ左下
        '
        Me.Txtヘッダ左下.Height = 0.2!
        Me.Txtヘッダ左下.Left = 0!
        Me.Txtヘッダ左下.Name = "Txtヘッダ左下"
        Me.Txtヘッダ左下.Style = "vertical-align: bottom"
        Me.Txtヘッダ左下.Text = "Txtヘッダ左下"
        Me.Txtヘッダ左下.Top = 0.456!
        Me.Txtヘッダ左下.Visible = False
        Me.Txtヘッダ左下.Width = 2.087!
        '
        'Txtヘッダ右下
        '
        Me.Txtヘッダ右下.Height = 0.2!
        Me.Txtヘッダ右下.Left = 5.312599!
        Me.Txtヘッダ右下.Name = "Txtヘッダ右下"
        Me.Txtヘッダ右下.Style = "text-align: left; vertical-align: bottom"
        Me.Txtヘッダ右下.Text = "Txtヘッダ右下"
        Me.Txtヘッダ右下.Top = 0.4559056!
        Me.Txtヘッダ右下.Width = 1.774017!
        '
        'Lineヘッダ
        '
        Me.Lineヘッダ.Height = 0!
        Me.Lineヘッダ.Left = 0!
        Me.Lineヘッダ.LineColor = System.Drawing.Color.LightGray
        Me.Lineヘッダ.LineWeight = 9.0!
        Me.Lineヘッダ.Name = "Lineヘッダ"
        Me.Lineヘッダ.Top = 0.737!
        Me.Lineヘッダ.Visible = False
        Me.Lineヘッダ.Width = 7.086614!
        Me.Lineヘッダ.X1 = 0!
        Me.Lineヘッダ.X2 = 7.086614!
        Me.Lineヘッダ.Y1 = 0.737!
        Me.Lineヘッダ.Y2 = 0.737!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt内容1, Me.txt内容2, Me.txt項目1, Me.txt項目2, Me.txt項目R, Me.txt項目L, Me.linTop})
        Me.Detail.Height = 0.1976378!
        Me.Detail.Name = "Detail"
        '
        'txt内容1
        '
        Me.txt内容1.Height = 0.1976378!
        Me.txt内容1.Left = 0.9374017!
        Me.txt内容1.Name = "txt内容1"
        Me.txt内容1.Style = "font-family: ＭＳ ゴシック; font-size: 9pt"
        Me.txt内容1.Text = "左内容"
        Me.txt内容1.Top = 0!
        Me.txt内容1.Width = 2.350394!
        '
        'txt内容2
        '
        Me.txt内容2.Height = 0.1976378!
        Me.txt内容2.Left = 4.38189!
        Me.txt内容2.Name = "txt内容2"
        Me.txt内容2.Style = "font-family: ＭＳ ゴシック; font-size: 9pt"
        Me.txt内容2.Text = "右内容"
        Me.txt内容2.Top = 0!
        Me.txt内容2.Width = 2.579528!
        '
        'txt項目1
        '
        Me.txt項目1.Height = 0.1976378!
        Me.txt項目1.Left = 0!
        Me.txt項目1.Name = "txt項目1"
        Me.txt項目1.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.txt項目1.Text = Nothing
        Me.txt項目1.Top = 0!
        Me.txt項目1.Width = 0.8748032!
        '
        'txt項目2
        '
        Me.txt項目2.Height = 0.1976378!
        Me.txt項目2.Left = 3.559055!
        Me.txt項目2.Name = "txt項目2"
        Me.txt項目2.Style = "font-family: ＭＳ ゴシック; font-size: 9pt"
        Me.txt項目2.Text = Nothing
        Me.txt項目2.Top = 0!
        Me.txt項目2.Width = 0.885433!
        '
        'txt項目R
        '
        Me.txt項目R.Height = 0.1976378!
        Me.txt項目R.Left = 3.444489!
        Me.txt項目R.Name = "txt項目R"
        Me.txt項目R.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.txt項目R.Text = "右項目ID"
        Me.txt項目R.Top = 0!
        Me.txt項目R.Visible = False
        Me.txt項目R.Width = 0.9374017!
        '
        'txt項目L
        '
        Me.txt項目L.Height = 0.1976378!
        Me.txt項目L.Left = 0!
        Me.txt項目L.Name = "txt項目L"
        Me.txt項目L.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.txt項目L.Text = "左項目ID"
        Me.txt項目L.Top = 0!
        Me.txt項目L.Visible = False
        Me.txt項目L.Width = 0.9374017!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txtフッタ左, Me.Txtフッタ右, Me.Lineフッタ, Me.Txt現在ページ, Me.Txt最大ページ, Me.Txtスラッシュ})
        Me.PageFooter.Height = 0.3937008!
        Me.PageFooter.Name = "PageFooter"
        '
        'Txtフッタ左
        '
        Me.Txtフッタ左.Height = 0.2!
        Me.Txtフッタ左.Left = 0!
        Me.Txtフッタ左.Name = "Txtフッタ左"
        Me.Txtフッタ左.Text = "Txtフッタ左"
        Me.Txtフッタ左.Top = 0.07244095!
        Me.Txtフッタ左.Width = 6.877953!
        '
        'Txtフッタ右
        '
        Me.Txtフッタ右.Height = 0.2!
        Me.Txtフッタ右.Left = 0.2086614!
        Me.Txtフッタ右.Name = "Txtフッタ右"
        Me.Txtフッタ右.Style = "text-align: right"
        Me.Txtフッタ右.Text = "Txtフッタ右"
        Me.Txtフッタ右.Top = 0.07244095!
        Me.Txtフッタ右.Width = 6.877953!
        '
        'Lineフッタ
        '
        Me.Lineフッタ.Height = 0!
        Me.Lineフッタ.Left = 0!
        Me.Lineフッタ.LineColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        Me.Lineフッタ.LineWeight = 5.0!
        Me.Lineフッタ.Name = "Lineフッタ"
        Me.Lineフッタ.Top = 0.04094489!
        Me.Lineフッタ.Width = 7.086611!
        Me.Lineフッタ.X1 = 0!
        Me.Lineフッタ.X2 = 7.086611!
        Me.Lineフッタ.Y1 = 0.04094489!
        Me.Lineフッタ.Y2 = 0.04094489!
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
        Me.Txt現在ページ.Top = 0.1937008!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.Height = 0.1897638!
        Me.Txt最大ページ.Left = 3.511024!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: middle"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 0.1937008!
        Me.Txt最大ページ.Width = 0.2086615!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.Height = 0.1897638!
        Me.Txtスラッシュ.Left = 3.302362!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: middle"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.1937008!
        Me.Txtスラッシュ.Width = 0.2086615!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.BackColor = System.Drawing.Color.LightGray
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt分類})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupHeader1.Height = 0.2708333!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txt分類
        '
        Me.txt分類.Height = 0.25!
        Me.txt分類.Left = 0!
        Me.txt分類.Name = "txt分類"
        Me.txt分類.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt"
        Me.txt分類.Text = "TextBox1"
        Me.txt分類.Top = 0!
        Me.txt分類.Width = 7.096457!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeader2.Height = 0!
        Me.GroupHeader2.KeepTogether = True
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.linBottom})
        Me.GroupFooter2.Height = 0.003937008!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'linBottom
        '
        Me.linBottom.Height = 0!
        Me.linBottom.Left = 0!
        Me.linBottom.LineWeight = 1.0!
        Me.linBottom.Name = "linBottom"
        Me.linBottom.Top = 0.003937008!
        Me.linBottom.Width = 9.84252!
        Me.linBottom.X1 = 0!
        Me.linBottom.X2 = 9.84252!
        Me.linBottom.Y1 = 0.003937008!
        Me.linBottom.Y2 = 0.003937008!
        '
        'linTop
        '
        Me.linTop.Height = 0!
        Me.linTop.Left = 0!
        Me.linTop.LineWeight = 1.0!
        Me.linTop.Name = "linTop"
        Me.linTop.Top = 0!
        Me.linTop.Visible = False
        Me.linTop.Width = 9.842521!
        Me.linTop.X1 = 0!
        Me.linTop.X2 = 9.842521!
        Me.linTop.Y1 = 0!
        Me.linTop.Y2 = 0!
        '
        'rptアセスメント
        '
        Me.MasterReport = True
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.5905512!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.5905512!
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.087!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; col" &
                    "or: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Txtヘッダ左上, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtヘッダ右上, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtヘッダ左下, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtヘッダ右下, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt内容1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt内容2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt項目1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt項目2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt項目R, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt項目L, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ右, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt分類, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents SubReportサブレポート As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents txt分類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtフッタ右 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lineフッタ As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtヘッダ左上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtヘッダ右上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtヘッダ中央 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtヘッダ左下 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtヘッダ右下 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Lineヘッダ As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents linBottom As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txt項目1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt内容1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt内容2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt項目2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt項目R As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt項目L As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents linTop As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
