Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class レポート_base
	Inherits GrapeCity.ActiveReports.SectionReport

	'SectionReport overrides dispose to clean up the component list.
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the ActiveReports Designer
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
     Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(レポート_base))
     Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
     Me.Txtヘッダ左上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txtヘッダ右上 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txtヘッダ中央 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txtヘッダ左下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txtヘッダ右下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Lineヘッダ = New GrapeCity.ActiveReports.SectionReportModel.Line()
     Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
     Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
     Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txtフッタ右 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Lineフッタ = New GrapeCity.ActiveReports.SectionReportModel.Line()
     Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
     CType(Me.Txtヘッダ左上, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtヘッダ右上, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtヘッダ左下, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtヘッダ右下, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtフッタ右, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
     CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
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
     Me.Txtヘッダ右上.Left = 5.0!
     Me.Txtヘッダ右上.Name = "Txtヘッダ右上"
     Me.Txtヘッダ右上.Style = "text-align: left"
     Me.Txtヘッダ右上.Text = "Txtヘッダ右上"
     Me.Txtヘッダ右上.Top = 0.256!
     Me.Txtヘッダ右上.Visible = False
     Me.Txtヘッダ右上.Width = 2.096614!
     '
     'Txtヘッダ中央
     '
     Me.Txtヘッダ中央.Height = 0.3251969!
     Me.Txtヘッダ中央.Left = 0.1051181!
     Me.Txtヘッダ中央.Name = "Txtヘッダ中央"
     Me.Txtヘッダ中央.Style = "font-size: 14pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
     Me.Txtヘッダ中央.Text = "Txtヘッダ中央"
     Me.Txtヘッダ中央.Top = 0.3889764!
     Me.Txtヘッダ中央.Visible = False
     Me.Txtヘッダ中央.Width = 6.877953!
     '
     'Txtヘッダ左下
     '
     Me.Txtヘッダ左下.Height = 0.2!
     Me.Txtヘッダ左下.Left = 0.0!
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
     Me.Txtヘッダ右下.Left = 5.0!
     Me.Txtヘッダ右下.Name = "Txtヘッダ右下"
     Me.Txtヘッダ右下.Style = "text-align: left; vertical-align: bottom"
     Me.Txtヘッダ右下.Text = "Txtヘッダ右下"
     Me.Txtヘッダ右下.Top = 0.4559056!
     Me.Txtヘッダ右下.Visible = False
     Me.Txtヘッダ右下.Width = 2.086615!
     '
     'Lineヘッダ
     '
     Me.Lineヘッダ.Height = 0!
     Me.Lineヘッダ.Left = 0!
     Me.Lineヘッダ.LineColor = System.Drawing.Color.LightGray
     Me.Lineヘッダ.LineWeight = 9.0!
     Me.Lineヘッダ.Name = "Lineヘッダ"
     Me.Lineヘッダ.Top = 0.737!
     Me.Lineヘッダ.Width = 7.086614!
     Me.Lineヘッダ.X1 = 0!
     Me.Lineヘッダ.X2 = 7.086614!
     Me.Lineヘッダ.Y1 = 0.737!
     Me.Lineヘッダ.Y2 = 0.737!
     '
     'Detail
     '
     Me.Detail.ColumnSpacing = 0!
     Me.Detail.Height = 2.0!
     Me.Detail.Name = "Detail"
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
     Me.Txtフッタ左.Visible = False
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
     Me.Txtフッタ右.Visible = False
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
     'レポート_base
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
     Me.Sections.Add(Me.Detail)
     Me.Sections.Add(Me.PageFooter)
     Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
     Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
     Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
     Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
     CType(Me.Txtヘッダ左上, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtヘッダ右上, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtヘッダ左下, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtヘッダ右下, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtフッタ右, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
     CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

   End Sub
   Private WithEvents Txtヘッダ左上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtヘッダ右上 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtヘッダ中央 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtフッタ右 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtヘッダ左下 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtヘッダ右下 As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Lineヘッダ As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents Lineフッタ As GrapeCity.ActiveReports.SectionReportModel.Line
   Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
   Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
 End Class
