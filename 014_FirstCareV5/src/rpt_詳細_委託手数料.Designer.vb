Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt_詳細_委託手数料
    Inherits GrapeCity.ActiveReports.SectionReport

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
		End If
		MyBase.Dispose(disposing)
	End Sub

	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt_詳細_委託手数料))
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.txt保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt被保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt利用者名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt委託手数料 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt初回加算 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt小規模多機能連携加算 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt保険者名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.grh事業所 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
		Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txt事業所番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txt事業所名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
		Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
		Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lbl小規模多機能連携加算ヘッダ = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.grf事業所 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
		Me.txt合計金額 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		CType(Me.txt保険者番号, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt被保険者番号, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt利用者名, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt委託手数料, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt初回加算, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt小規模多機能連携加算, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt保険者名, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt事業所番号, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl小規模多機能連携加算ヘッダ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txt合計金額, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'PageHeader
		'
		Me.PageHeader.Height = 0!
		Me.PageHeader.Name = "PageHeader"
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt保険者番号, Me.txt被保険者番号, Me.txt利用者名, Me.txt委託手数料, Me.txt初回加算, Me.txt小規模多機能連携加算, Me.TextBox1, Me.TextBox2, Me.txt保険者名, Me.TextBox3})
		Me.Detail.Height = 0.2377953!
		Me.Detail.Name = "Detail"
		'
		'txt保険者番号
		'
		Me.txt保険者番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者番号.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者番号.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者番号.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者番号.CanGrow = False
		Me.txt保険者番号.DataField = "保険者番号"
		Me.txt保険者番号.Height = 0.2362205!
		Me.txt保険者番号.Left = 0.5350394!
		Me.txt保険者番号.Name = "txt保険者番号"
		Me.txt保険者番号.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
		Me.txt保険者番号.Style = "font-size: 9pt; text-align: right; vertical-align: middle"
		Me.txt保険者番号.Text = "1234567890"
		Me.txt保険者番号.Top = 2.619345E-10!
		Me.txt保険者番号.Width = 0.6944882!
		'
		'txt被保険者番号
		'
		Me.txt被保険者番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt被保険者番号.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt被保険者番号.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt被保険者番号.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt被保険者番号.CanGrow = False
		Me.txt被保険者番号.DataField = "被保険者番号"
		Me.txt被保険者番号.Height = 0.2362205!
		Me.txt被保険者番号.Left = 2.907087!
		Me.txt被保険者番号.Name = "txt被保険者番号"
		Me.txt被保険者番号.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
		Me.txt被保険者番号.Style = "font-size: 9pt; text-align: right; vertical-align: middle"
		Me.txt被保険者番号.Text = "1234567890"
		Me.txt被保険者番号.Top = 0.001181102!
		Me.txt被保険者番号.Width = 0.8027561!
		'
		'txt利用者名
		'
		Me.txt利用者名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt利用者名.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt利用者名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt利用者名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt利用者名.CanGrow = False
		Me.txt利用者名.DataField = "被保険者_氏名"
		Me.txt利用者名.Height = 0.2362205!
		Me.txt利用者名.Left = 3.709842!
		Me.txt利用者名.Name = "txt利用者名"
		Me.txt利用者名.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
		Me.txt利用者名.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
		Me.txt利用者名.Text = "壹貳參肆伍陸漆捌玖〇壹貳 壹貳參肆伍陸漆捌玖〇壹貳"
		Me.txt利用者名.Top = 0.001181102!
		Me.txt利用者名.Width = 3.114174!
		'
		'txt委託手数料
		'
		Me.txt委託手数料.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt委託手数料.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt委託手数料.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt委託手数料.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt委託手数料.CanGrow = False
		Me.txt委託手数料.DataField = "委託手数料"
		Me.txt委託手数料.Height = 0.2362205!
		Me.txt委託手数料.Left = 8.365749!
		Me.txt委託手数料.Name = "txt委託手数料"
		Me.txt委託手数料.OutputFormat = resources.GetString("txt委託手数料.OutputFormat")
		Me.txt委託手数料.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
		Me.txt委託手数料.Style = "font-size: 9pt; text-align: right; vertical-align: middle"
		Me.txt委託手数料.Text = "123456789012"
		Me.txt委託手数料.Top = 0.001574804!
		Me.txt委託手数料.Width = 0.8129917!
		'
		'txt初回加算
		'
		Me.txt初回加算.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt初回加算.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt初回加算.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt初回加算.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt初回加算.CanGrow = False
		Me.txt初回加算.DataField = "初回加算"
		Me.txt初回加算.Height = 0.2362205!
		Me.txt初回加算.Left = 9.178741!
		Me.txt初回加算.Name = "txt初回加算"
		Me.txt初回加算.Style = "font-size: 9pt; text-align: center; vertical-align: middle"
		Me.txt初回加算.Text = Nothing
		Me.txt初回加算.Top = 0.001574804!
		Me.txt初回加算.Width = 0.5732279!
		'
		'txt小規模多機能連携加算
		'
		Me.txt小規模多機能連携加算.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt小規模多機能連携加算.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt小規模多機能連携加算.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt小規模多機能連携加算.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt小規模多機能連携加算.CanGrow = False
		Me.txt小規模多機能連携加算.DataField = "小規模多機能連携加算"
		Me.txt小規模多機能連携加算.Height = 0.2362205!
		Me.txt小規模多機能連携加算.Left = 9.751969!
		Me.txt小規模多機能連携加算.Name = "txt小規模多機能連携加算"
		Me.txt小規模多機能連携加算.Style = "font-size: 9pt; text-align: center; vertical-align: middle"
		Me.txt小規模多機能連携加算.Text = Nothing
		Me.txt小規模多機能連携加算.Top = 0.001574804!
		Me.txt小規模多機能連携加算.Width = 0.6598425!
		'
		'TextBox1
		'
		Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.CanGrow = False
		Me.TextBox1.DataField = "要介護状態区分"
		Me.TextBox1.Height = 0.2362205!
		Me.TextBox1.Left = 6.824016!
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Style = "font-size: 9pt; text-align: center; vertical-align: middle"
		Me.TextBox1.Text = Nothing
		Me.TextBox1.Top = 0.001574804!
		Me.TextBox1.Width = 0.7086608!
		'
		'TextBox2
		'
		Me.TextBox2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox2.CanGrow = False
		Me.TextBox2.DataField = "対象年月Print"
		Me.TextBox2.Height = 0.2362205!
		Me.TextBox2.Left = 7.532676!
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Style = "font-size: 9pt; text-align: center; vertical-align: middle"
		Me.TextBox2.Text = "平成27年12月"
		Me.TextBox2.Top = 0.001574804!
		Me.TextBox2.Width = 0.8330718!
		'
		'txt保険者名
		'
		Me.txt保険者名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者名.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt保険者名.CanGrow = False
		Me.txt保険者名.DataField = "保険者名"
		Me.txt保険者名.Height = 0.2362205!
		Me.txt保険者名.Left = 1.229528!
		Me.txt保険者名.Name = "txt保険者名"
		Me.txt保険者名.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
		Me.txt保険者名.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
		Me.txt保険者名.Text = "壹貳參肆伍陸漆捌玖〇"
		Me.txt保険者名.Top = 2.328306E-10!
		Me.txt保険者名.Width = 1.677559!
		'
		'TextBox3
		'
		Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.CanGrow = False
		Me.TextBox3.Height = 0.2362205!
		Me.TextBox3.Left = 0.0976378!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
		Me.TextBox3.Style = "font-size: 9pt; text-align: right; vertical-align: middle"
		Me.TextBox3.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
		Me.TextBox3.SummaryGroup = "grh事業所"
		Me.TextBox3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.TextBox3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.TextBox3.Text = "123456"
		Me.TextBox3.Top = 0.001574803!
		Me.TextBox3.Width = 0.4374017!
		'
		'PageFooter
		'
		Me.PageFooter.Height = 0!
		Me.PageFooter.Name = "PageFooter"
		'
		'grh事業所
		'
		Me.grh事業所.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.txt事業所番号, Me.Label2, Me.txt事業所名})
		Me.grh事業所.DataField = "包括事業所番号"
		Me.grh事業所.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
		Me.grh事業所.Height = 0.4330709!
		Me.grh事業所.Name = "grh事業所"
		Me.grh事業所.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
		'
		'Label1
		'
		Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label1.Height = 0.2362205!
		Me.Label1.HyperLink = Nothing
		Me.Label1.Left = 0.0976378!
		Me.Label1.Name = "Label1"
		Me.Label1.Style = "background-color: Gainsboro; font-size: 9pt; text-align: left; vertical-align: mi" &
    "ddle"
		Me.Label1.Text = "事業所番号"
		Me.Label1.Top = 0.1248032!
		Me.Label1.Width = 0.6944883!
		'
		'txt事業所番号
		'
		Me.txt事業所番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所番号.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所番号.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所番号.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所番号.CanGrow = False
		Me.txt事業所番号.DataField = "包括事業所番号"
		Me.txt事業所番号.Height = 0.2362205!
		Me.txt事業所番号.Left = 0.7921261!
		Me.txt事業所番号.Name = "txt事業所番号"
		Me.txt事業所番号.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
		Me.txt事業所番号.Style = "font-size: 9pt; text-align: right; vertical-align: middle"
		Me.txt事業所番号.Text = "1234567890"
		Me.txt事業所番号.Top = 0.1248032!
		Me.txt事業所番号.Width = 0.8858268!
		'
		'Label2
		'
		Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label2.Height = 0.2362205!
		Me.Label2.HyperLink = Nothing
		Me.Label2.Left = 1.677954!
		Me.Label2.Name = "Label2"
		Me.Label2.Style = "background-color: Gainsboro; font-size: 9pt; vertical-align: middle"
		Me.Label2.Text = "事業所名"
		Me.Label2.Top = 0.1248032!
		Me.Label2.Width = 0.7917317!
		'
		'txt事業所名
		'
		Me.txt事業所名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所名.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt事業所名.CanGrow = False
		Me.txt事業所名.DataField = "包括事業所名称"
		Me.txt事業所名.Height = 0.2362205!
		Me.txt事業所名.Left = 2.469685!
		Me.txt事業所名.Name = "txt事業所名"
		Me.txt事業所名.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
		Me.txt事業所名.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
		Me.txt事業所名.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
		Me.txt事業所名.Top = 0.1248032!
		Me.txt事業所名.Width = 6.709055!
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Height = 0!
		Me.GroupFooter1.Name = "GroupFooter1"
		'
		'GroupHeader2
		'
		Me.GroupHeader2.CanGrow = False
		Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.lbl小規模多機能連携加算ヘッダ, Me.Label10, Me.Label8, Me.Label11, Me.Label12})
		Me.GroupHeader2.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
		Me.GroupHeader2.Height = 0.2377953!
		Me.GroupHeader2.Name = "GroupHeader2"
		Me.GroupHeader2.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
		'
		'Label3
		'
		Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label3.Height = 0.2362205!
		Me.Label3.HyperLink = Nothing
		Me.Label3.Left = 0.5350394!
		Me.Label3.Name = "Label3"
		Me.Label3.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label3.Text = "保険者番号"
		Me.Label3.Top = 0.001574803!
		Me.Label3.Width = 0.6944882!
		'
		'Label4
		'
		Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label4.Height = 0.2362205!
		Me.Label4.HyperLink = Nothing
		Me.Label4.Left = 2.907087!
		Me.Label4.Name = "Label4"
		Me.Label4.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label4.Text = "被保険者番号"
		Me.Label4.Top = 0.001574803!
		Me.Label4.Width = 0.8027561!
		'
		'Label5
		'
		Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label5.Height = 0.2362205!
		Me.Label5.HyperLink = Nothing
		Me.Label5.Left = 3.709842!
		Me.Label5.Name = "Label5"
		Me.Label5.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label5.Text = "利用者名"
		Me.Label5.Top = 0.001574803!
		Me.Label5.Width = 3.114174!
		'
		'Label6
		'
		Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label6.Height = 0.2362205!
		Me.Label6.HyperLink = Nothing
		Me.Label6.Left = 8.365749!
		Me.Label6.Name = "Label6"
		Me.Label6.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label6.Text = "委託手数料"
		Me.Label6.Top = 0.001574803!
		Me.Label6.Width = 0.8129914!
		'
		'Label7
		'
		Me.Label7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label7.Height = 0.2362205!
		Me.Label7.HyperLink = Nothing
		Me.Label7.Left = 9.178741!
		Me.Label7.Name = "Label7"
		Me.Label7.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label7.Text = "初回加算"
		Me.Label7.Top = 0.001574803!
		Me.Label7.Width = 0.5732279!
		'
		'lbl小規模多機能連携加算ヘッダ
		'
		Me.lbl小規模多機能連携加算ヘッダ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.lbl小規模多機能連携加算ヘッダ.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.lbl小規模多機能連携加算ヘッダ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.lbl小規模多機能連携加算ヘッダ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.lbl小規模多機能連携加算ヘッダ.Height = 0.2362205!
		Me.lbl小規模多機能連携加算ヘッダ.HyperLink = Nothing
		Me.lbl小規模多機能連携加算ヘッダ.Left = 9.751969!
		Me.lbl小規模多機能連携加算ヘッダ.Name = "lbl小規模多機能連携加算ヘッダ"
		Me.lbl小規模多機能連携加算ヘッダ.Style = "background-color: Gainsboro; font-size: 7pt; text-align: center; vertical-align: " &
    "middle"
		Me.lbl小規模多機能連携加算ヘッダ.Text = "小規模多機能連携加算"
		Me.lbl小規模多機能連携加算ヘッダ.Top = 0.001574803!
		Me.lbl小規模多機能連携加算ヘッダ.Width = 0.6598425!
		'
		'Label10
		'
		Me.Label10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label10.Height = 0.2362205!
		Me.Label10.HyperLink = Nothing
		Me.Label10.Left = 6.824016!
		Me.Label10.Name = "Label10"
		Me.Label10.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label10.Text = "要介護度"
		Me.Label10.Top = 0.001574803!
		Me.Label10.Width = 0.7086611!
		'
		'Label8
		'
		Me.Label8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label8.Height = 0.2362205!
		Me.Label8.HyperLink = Nothing
		Me.Label8.Left = 7.532676!
		Me.Label8.Name = "Label8"
		Me.Label8.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label8.Text = "対象年月"
		Me.Label8.Top = 0.001574803!
		Me.Label8.Width = 0.8330718!
		'
		'Label11
		'
		Me.Label11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label11.Height = 0.2362205!
		Me.Label11.HyperLink = Nothing
		Me.Label11.Left = 1.229528!
		Me.Label11.Name = "Label11"
		Me.Label11.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label11.Text = "保険者名"
		Me.Label11.Top = 0.001574803!
		Me.Label11.Width = 1.677559!
		'
		'Label12
		'
		Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label12.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label12.Height = 0.2362205!
		Me.Label12.HyperLink = Nothing
		Me.Label12.Left = 0.09763777!
		Me.Label12.Name = "Label12"
		Me.Label12.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label12.Text = "行番号"
		Me.Label12.Top = 0.001574803!
		Me.Label12.Width = 0.4374017!
		'
		'grf事業所
		'
		Me.grf事業所.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt合計金額, Me.Label9})
		Me.grf事業所.Height = 0.3091864!
		Me.grf事業所.KeepTogether = True
		Me.grf事業所.Name = "grf事業所"
		'
		'txt合計金額
		'
		Me.txt合計金額.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt合計金額.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt合計金額.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt合計金額.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txt合計金額.DataField = "委託手数料"
		Me.txt合計金額.Height = 0.2362205!
		Me.txt合計金額.Left = 8.365748!
		Me.txt合計金額.Name = "txt合計金額"
		Me.txt合計金額.OutputFormat = resources.GetString("txt合計金額.OutputFormat")
		Me.txt合計金額.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 1, 0)
		Me.txt合計金額.Style = "font-size: 9pt; text-align: right; vertical-align: middle"
		Me.txt合計金額.SummaryGroup = "grh事業所"
		Me.txt合計金額.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txt合計金額.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txt合計金額.Text = "123456789012"
		Me.txt合計金額.Top = 2.328306E-10!
		Me.txt合計金額.Width = 0.8129917!
		'
		'Label9
		'
		Me.Label9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.Label9.Height = 0.2362205!
		Me.Label9.HyperLink = Nothing
		Me.Label9.Left = 7.532676!
		Me.Label9.Name = "Label9"
		Me.Label9.Style = "background-color: Gainsboro; font-size: 9pt; text-align: center; vertical-align: " &
    "middle"
		Me.Label9.Text = "合計"
		Me.Label9.Top = 2.328306E-10!
		Me.Label9.Width = 0.833071!
		'
		'rpt_詳細_委託手数料
		'
		Me.MasterReport = False
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 10.74803!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.grh事業所)
		Me.Sections.Add(Me.GroupHeader2)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.grf事業所)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; colo" &
            "r: Black; font-family: MS UI Gothic; ddo-char-set: 128", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
		CType(Me.txt保険者番号, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt被保険者番号, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt利用者名, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt委託手数料, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt初回加算, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt小規模多機能連携加算, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt保険者名, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt事業所番号, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt事業所名, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lbl小規模多機能連携加算ヘッダ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txt合計金額, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
    Private WithEvents grh事業所 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents grf事業所 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt事業所番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt保険者番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt被保険者番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt利用者名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt委託手数料 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt初回加算 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt小規模多機能連携加算 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt事業所名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl小規模多機能連携加算ヘッダ As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt合計金額 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt保険者名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
