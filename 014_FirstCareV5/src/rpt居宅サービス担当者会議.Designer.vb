<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt居宅サービス担当者会議
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt居宅サービス担当者会議))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.sr_担当者会議 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txtT会議出席者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH出席者1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH出席者2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt出席者捺印9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH出席者3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtH_見出し2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_見出し1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl作成者 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl開催場所 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl開催時間 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl開催回数 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl開催日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sr_同意欄 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtT会議出席者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH出席者1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH出席者2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt出席者捺印9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH出席者3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl開催場所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl開催時間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl開催回数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl開催日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.sr_担当者会議, Me.txtT会議出席者, Me.txtH出席者1, Me.txtH出席者2, Me.txt出席者1, Me.txt出席者捺印1, Me.txt出席者3, Me.txt出席者捺印3, Me.txt出席者5, Me.txt出席者捺印5, Me.txt出席者7, Me.txt出席者捺印7, Me.txt出席者2, Me.txt出席者捺印2, Me.txt出席者4, Me.txt出席者捺印4, Me.txt出席者6, Me.txt出席者捺印6, Me.txt出席者8, Me.txt出席者捺印8, Me.txt出席者9, Me.txt出席者捺印9, Me.txtH出席者3})
        Me.Detail.Height = 1.377953!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'sr_担当者会議
        '
        Me.sr_担当者会議.CloseBorder = False
        Me.sr_担当者会議.Height = 0.2362205!
        Me.sr_担当者会議.Left = 0.005905512!
        Me.sr_担当者会議.Name = "sr_担当者会議"
        Me.sr_担当者会議.Report = Nothing
        Me.sr_担当者会議.ReportName = "sr_担当者会議"
        Me.sr_担当者会議.Top = 1.141733!
        Me.sr_担当者会議.Width = 10.73819!
        '
        'txtT会議出席者
        '
        Me.txtT会議出席者.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT会議出席者.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT会議出席者.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT会議出席者.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT会議出席者.CanGrow = False
        Me.txtT会議出席者.Height = 1.141732!
        Me.txtT会議出席者.Left = 0.009842521!
        Me.txtT会議出席者.Name = "txtT会議出席者"
        Me.txtT会議出席者.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtT会議出席者.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtT会議出席者.Text = "会議出席者"
        Me.txtT会議出席者.Top = 3.576279E-07!
        Me.txtT会議出席者.Width = 1.885827!
        '
        'txtH出席者1
        '
        Me.txtH出席者1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者1.CanGrow = False
        Me.txtH出席者1.Height = 0.1968504!
        Me.txtH出席者1.Left = 1.8937!
        Me.txtH出席者1.LineSpacing = 2.0!
        Me.txtH出席者1.Name = "txtH出席者1"
        Me.txtH出席者1.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txtH出席者1.Text = "所属（職種）氏名"
        Me.txtH出席者1.Top = 0.0!
        Me.txtH出席者1.Width = 2.944882!
        '
        'txtH出席者2
        '
        Me.txtH出席者2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者2.CanGrow = False
        Me.txtH出席者2.Height = 0.1968504!
        Me.txtH出席者2.Left = 4.838583!
        Me.txtH出席者2.LineSpacing = 2.0!
        Me.txtH出席者2.Name = "txtH出席者2"
        Me.txtH出席者2.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txtH出席者2.Text = "所属（職種）氏名"
        Me.txtH出席者2.Top = 0.0!
        Me.txtH出席者2.Width = 2.944882!
        '
        'txt出席者1
        '
        Me.txt出席者1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者1.CanGrow = False
        Me.txt出席者1.Height = 0.3149606!
        Me.txt出席者1.Left = 1.8937!
        Me.txt出席者1.LineSpacing = 2.0!
        Me.txt出席者1.Name = "txt出席者1"
        Me.txt出席者1.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者1.Text = Nothing
        Me.txt出席者1.Top = 0.1968501!
        Me.txt出席者1.Width = 2.629922!
        '
        'txt出席者捺印1
        '
        Me.txt出席者捺印1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印1.CanGrow = False
        Me.txt出席者捺印1.Height = 0.3149606!
        Me.txt出席者捺印1.Left = 4.523622!
        Me.txt出席者捺印1.LineSpacing = 2.0!
        Me.txt出席者捺印1.Name = "txt出席者捺印1"
        Me.txt出席者捺印1.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印1.Text = "印"
        Me.txt出席者捺印1.Top = 0.196851!
        Me.txt出席者捺印1.Width = 0.3149606!
        '
        'txt出席者3
        '
        Me.txt出席者3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者3.CanGrow = False
        Me.txt出席者3.Height = 0.3149606!
        Me.txt出席者3.Left = 7.783465!
        Me.txt出席者3.LineSpacing = 2.0!
        Me.txt出席者3.Name = "txt出席者3"
        Me.txt出席者3.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者3.Text = Nothing
        Me.txt出席者3.Top = 0.1968508!
        Me.txt出席者3.Width = 2.629922!
        '
        'txt出席者捺印3
        '
        Me.txt出席者捺印3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印3.CanGrow = False
        Me.txt出席者捺印3.Height = 0.3149606!
        Me.txt出席者捺印3.Left = 10.41339!
        Me.txt出席者捺印3.LineSpacing = 2.0!
        Me.txt出席者捺印3.Name = "txt出席者捺印3"
        Me.txt出席者捺印3.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印3.Text = "印"
        Me.txt出席者捺印3.Top = 0.1968508!
        Me.txt出席者捺印3.Width = 0.3149606!
        '
        'txt出席者5
        '
        Me.txt出席者5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者5.CanGrow = False
        Me.txt出席者5.Height = 0.3149606!
        Me.txt出席者5.Left = 4.838583!
        Me.txt出席者5.LineSpacing = 2.0!
        Me.txt出席者5.Name = "txt出席者5"
        Me.txt出席者5.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者5.Text = Nothing
        Me.txt出席者5.Top = 0.5118114!
        Me.txt出席者5.Width = 2.629922!
        '
        'txt出席者捺印5
        '
        Me.txt出席者捺印5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印5.CanGrow = False
        Me.txt出席者捺印5.Height = 0.3149608!
        Me.txt出席者捺印5.Left = 7.468505!
        Me.txt出席者捺印5.LineSpacing = 2.0!
        Me.txt出席者捺印5.Name = "txt出席者捺印5"
        Me.txt出席者捺印5.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印5.Text = "印"
        Me.txt出席者捺印5.Top = 0.5118114!
        Me.txt出席者捺印5.Width = 0.3149608!
        '
        'txt出席者7
        '
        Me.txt出席者7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者7.CanGrow = False
        Me.txt出席者7.Height = 0.3149606!
        Me.txt出席者7.Left = 1.893701!
        Me.txt出席者7.LineSpacing = 2.0!
        Me.txt出席者7.Name = "txt出席者7"
        Me.txt出席者7.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者7.Text = Nothing
        Me.txt出席者7.Top = 0.826772!
        Me.txt出席者7.Width = 2.629922!
        '
        'txt出席者捺印7
        '
        Me.txt出席者捺印7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印7.CanGrow = False
        Me.txt出席者捺印7.Height = 0.3149608!
        Me.txt出席者捺印7.Left = 4.523623!
        Me.txt出席者捺印7.LineSpacing = 2.0!
        Me.txt出席者捺印7.Name = "txt出席者捺印7"
        Me.txt出席者捺印7.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印7.Text = "印"
        Me.txt出席者捺印7.Top = 0.826772!
        Me.txt出席者捺印7.Width = 0.3149607!
        '
        'txt出席者2
        '
        Me.txt出席者2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者2.CanGrow = False
        Me.txt出席者2.Height = 0.3149613!
        Me.txt出席者2.Left = 4.838583!
        Me.txt出席者2.LineSpacing = 2.0!
        Me.txt出席者2.Name = "txt出席者2"
        Me.txt出席者2.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者2.Text = Nothing
        Me.txt出席者2.Top = 0.1968501!
        Me.txt出席者2.Width = 2.629921!
        '
        'txt出席者捺印2
        '
        Me.txt出席者捺印2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印2.CanGrow = False
        Me.txt出席者捺印2.Height = 0.3149606!
        Me.txt出席者捺印2.Left = 7.468504!
        Me.txt出席者捺印2.LineSpacing = 2.0!
        Me.txt出席者捺印2.Name = "txt出席者捺印2"
        Me.txt出席者捺印2.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印2.Text = "印"
        Me.txt出席者捺印2.Top = 0.196851!
        Me.txt出席者捺印2.Width = 0.3149606!
        '
        'txt出席者4
        '
        Me.txt出席者4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者4.CanGrow = False
        Me.txt出席者4.Height = 0.3149606!
        Me.txt出席者4.Left = 1.8937!
        Me.txt出席者4.LineSpacing = 2.0!
        Me.txt出席者4.Name = "txt出席者4"
        Me.txt出席者4.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者4.Text = Nothing
        Me.txt出席者4.Top = 0.5118114!
        Me.txt出席者4.Width = 2.62992!
        '
        'txt出席者捺印4
        '
        Me.txt出席者捺印4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印4.CanGrow = False
        Me.txt出席者捺印4.Height = 0.3149606!
        Me.txt出席者捺印4.Left = 4.523621!
        Me.txt出席者捺印4.LineSpacing = 2.0!
        Me.txt出席者捺印4.Name = "txt出席者捺印4"
        Me.txt出席者捺印4.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印4.Text = "印"
        Me.txt出席者捺印4.Top = 0.5118114!
        Me.txt出席者捺印4.Width = 0.3149606!
        '
        'txt出席者6
        '
        Me.txt出席者6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者6.CanGrow = False
        Me.txt出席者6.Height = 0.3149606!
        Me.txt出席者6.Left = 7.783466!
        Me.txt出席者6.LineSpacing = 2.0!
        Me.txt出席者6.Name = "txt出席者6"
        Me.txt出席者6.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者6.Text = Nothing
        Me.txt出席者6.Top = 0.5118114!
        Me.txt出席者6.Width = 2.629921!
        '
        'txt出席者捺印6
        '
        Me.txt出席者捺印6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印6.CanGrow = False
        Me.txt出席者捺印6.Height = 0.3149606!
        Me.txt出席者捺印6.Left = 10.41339!
        Me.txt出席者捺印6.LineSpacing = 2.0!
        Me.txt出席者捺印6.Name = "txt出席者捺印6"
        Me.txt出席者捺印6.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印6.Text = "印"
        Me.txt出席者捺印6.Top = 0.5118114!
        Me.txt出席者捺印6.Width = 0.3149606!
        '
        'txt出席者8
        '
        Me.txt出席者8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者8.CanGrow = False
        Me.txt出席者8.Height = 0.3149606!
        Me.txt出席者8.Left = 4.838583!
        Me.txt出席者8.LineSpacing = 2.0!
        Me.txt出席者8.Name = "txt出席者8"
        Me.txt出席者8.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者8.Text = Nothing
        Me.txt出席者8.Top = 0.8267717!
        Me.txt出席者8.Width = 2.629921!
        '
        'txt出席者捺印8
        '
        Me.txt出席者捺印8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印8.CanGrow = False
        Me.txt出席者捺印8.Height = 0.3149608!
        Me.txt出席者捺印8.Left = 7.468505!
        Me.txt出席者捺印8.LineSpacing = 2.0!
        Me.txt出席者捺印8.Name = "txt出席者捺印8"
        Me.txt出席者捺印8.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印8.Text = "印"
        Me.txt出席者捺印8.Top = 0.826772!
        Me.txt出席者捺印8.Width = 0.3149605!
        '
        'txt出席者9
        '
        Me.txt出席者9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者9.CanGrow = False
        Me.txt出席者9.Height = 0.3149606!
        Me.txt出席者9.Left = 7.783465!
        Me.txt出席者9.LineSpacing = 2.0!
        Me.txt出席者9.Name = "txt出席者9"
        Me.txt出席者9.Style = "font-size: 10pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt出席者9.Text = Nothing
        Me.txt出席者9.Top = 0.826772!
        Me.txt出席者9.Width = 2.629921!
        '
        'txt出席者捺印9
        '
        Me.txt出席者捺印9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt出席者捺印9.CanGrow = False
        Me.txt出席者捺印9.Height = 0.3149606!
        Me.txt出席者捺印9.Left = 10.41339!
        Me.txt出席者捺印9.LineSpacing = 2.0!
        Me.txt出席者捺印9.Name = "txt出席者捺印9"
        Me.txt出席者捺印9.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt出席者捺印9.Text = "印"
        Me.txt出席者捺印9.Top = 0.826772!
        Me.txt出席者捺印9.Width = 0.3149607!
        '
        'txtH出席者3
        '
        Me.txtH出席者3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH出席者3.CanGrow = False
        Me.txtH出席者3.Height = 0.1968504!
        Me.txtH出席者3.Left = 7.783465!
        Me.txtH出席者3.LineSpacing = 2.0!
        Me.txtH出席者3.Name = "txtH出席者3"
        Me.txtH出席者3.Style = "font-size: 10pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txtH出席者3.Text = "所属（職種）氏名"
        Me.txtH出席者3.Top = 3.576279E-07!
        Me.txtH出席者3.Width = 2.944882!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Label1, Me.txtH_見出し2, Me.txtH_タイトル, Me.txtH_作成年月日, Me.txtH_見出し1, Me.Label10, Me.Line2, Me.Label2, Me.lbl作成者, Me.Line3, Me.Label3, Me.Line4, Me.Label4, Me.lbl開催場所, Me.Line5, Me.Label6, Me.lbl開催時間, Me.Line6, Me.Label8, Me.lbl開催回数, Me.lbl開催日, Me.txt利用者})
        Me.PageHeader.Height = 1.161417!
        Me.PageHeader.Name = "PageHeader"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.1566929!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.694882!
        Me.Line1.Width = 2.796063!
        Me.Line1.X1 = 0.1566929!
        Me.Line1.X2 = 2.952756!
        Me.Line1.Y1 = 0.694882!
        Me.Line1.Y2 = 0.694882!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1566929!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "利用者名"
        Me.Label1.Top = 0.5374018!
        Me.Label1.Width = 0.7086611!
        '
        'txtH_見出し2
        '
        Me.txtH_見出し2.Height = 0.2559055!
        Me.txtH_見出し2.Left = 0.9826772!
        Me.txtH_見出し2.Name = "txtH_見出し2"
        Me.txtH_見出し2.Style = "font-family: ＭＳ ゴシック; font-size: 14.25pt; vertical-align: bottom"
        Me.txtH_見出し2.Text = Nothing
        Me.txtH_見出し2.Top = 0.09645687!
        Me.txtH_見出し2.Width = 1.377953!
        '
        'txtH_タイトル
        '
        Me.txtH_タイトル.Height = 0.3937007!
        Me.txtH_タイトル.Left = 2.36063!
        Me.txtH_タイトル.Name = "txtH_タイトル"
        Me.txtH_タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align:" &
    " middle; ddo-char-set: 128"
        Me.txtH_タイトル.Text = Nothing
        Me.txtH_タイトル.Top = 0.09645687!
        Me.txtH_タイトル.Width = 6.01811!
        '
        'txtH_作成年月日
        '
        Me.txtH_作成年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Height = 0.1968504!
        Me.txtH_作成年月日.Left = 8.571657!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txtH_作成年月日.Text = Nothing
        Me.txtH_作成年月日.Top = 0.0137797!
        Me.txtH_作成年月日.Width = 2.165354!
        '
        'txtH_見出し1
        '
        Me.txtH_見出し1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Height = 0.1968504!
        Me.txtH_見出し1.Left = 0.007874016!
        Me.txtH_見出し1.Name = "txtH_見出し1"
        Me.txtH_見出し1.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txtH_見出し1.Text = Nothing
        Me.txtH_見出し1.Top = 0.1555118!
        Me.txtH_見出し1.Width = 0.7874014!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.689764!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label10.Text = "様"
        Me.Label10.Top = 0.5374018!
        Me.Label10.Width = 0.1952756!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 3.248031!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.694882!
        Me.Line2.Width = 4.6063!
        Me.Line2.X1 = 3.248031!
        Me.Line2.X2 = 7.854331!
        Me.Line2.Y1 = 0.694882!
        Me.Line2.Y2 = 0.694882!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.248033!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "居宅サービス計画作成者（担当者）氏名"
        Me.Label2.Top = 0.5374018!
        Me.Label2.Width = 2.637795!
        '
        'lbl作成者
        '
        Me.lbl作成者.Height = 0.1574803!
        Me.lbl作成者.HyperLink = Nothing
        Me.lbl作成者.Left = 5.885827!
        Me.lbl作成者.Name = "lbl作成者"
        Me.lbl作成者.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl作成者.Text = ""
        Me.lbl作成者.Top = 0.5374016!
        Me.lbl作成者.Width = 1.968504!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.1566929!
        Me.Line3.LineWeight = 2.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.9736223!
        Me.Line3.Width = 2.796063!
        Me.Line3.X1 = 0.1566929!
        Me.Line3.X2 = 2.952756!
        Me.Line3.Y1 = 0.9736223!
        Me.Line3.Y2 = 0.9736223!
        '
        'Label3
        '
        Me.Label3.Height = 0.1574803!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 0.1566929!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "開催日"
        Me.Label3.Top = 0.8161418!
        Me.Label3.Width = 0.7086611!
        '
        'Line4
        '
        Me.Line4.Height = 2.384186E-07!
        Me.Line4.Left = 3.24803!
        Me.Line4.LineWeight = 2.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.9736221!
        Me.Line4.Width = 3.89764!
        Me.Line4.X1 = 3.24803!
        Me.Line4.X2 = 7.14567!
        Me.Line4.Y1 = 0.9736223!
        Me.Line4.Y2 = 0.9736221!
        '
        'Label4
        '
        Me.Label4.Height = 0.1574803!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.248031!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "開催場所"
        Me.Label4.Top = 0.8161418!
        Me.Label4.Width = 0.7480313!
        '
        'lbl開催場所
        '
        Me.lbl開催場所.Height = 0.1574803!
        Me.lbl開催場所.HyperLink = Nothing
        Me.lbl開催場所.Left = 3.996063!
        Me.lbl開催場所.Name = "lbl開催場所"
        Me.lbl開催場所.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl開催場所.Text = ""
        Me.lbl開催場所.Top = 0.8161418!
        Me.lbl開催場所.Width = 3.149606!
        '
        'Line5
        '
        Me.Line5.Height = 5.960464E-07!
        Me.Line5.Left = 7.311811!
        Me.Line5.LineWeight = 2.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.9736215!
        Me.Line5.Width = 1.8622!
        Me.Line5.X1 = 7.311811!
        Me.Line5.X2 = 9.174011!
        Me.Line5.Y1 = 0.9736221!
        Me.Line5.Y2 = 0.9736215!
        '
        'Label6
        '
        Me.Label6.Height = 0.1574803!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 7.311811!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "開催時間"
        Me.Label6.Top = 0.8161416!
        Me.Label6.Width = 0.7480313!
        '
        'lbl開催時間
        '
        Me.lbl開催時間.Height = 0.1574803!
        Me.lbl開催時間.HyperLink = Nothing
        Me.lbl開催時間.Left = 8.059843!
        Me.lbl開催時間.Name = "lbl開催時間"
        Me.lbl開催時間.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl開催時間.Text = ""
        Me.lbl開催時間.Top = 0.8161418!
        Me.lbl開催時間.Width = 1.114174!
        '
        'Line6
        '
        Me.Line6.Height = 3.576279E-07!
        Me.Line6.Left = 9.355119!
        Me.Line6.LineWeight = 2.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.9736217!
        Me.Line6.Width = 1.373221!
        Me.Line6.X1 = 9.355119!
        Me.Line6.X2 = 10.72834!
        Me.Line6.Y1 = 0.9736221!
        Me.Line6.Y2 = 0.9736217!
        '
        'Label8
        '
        Me.Label8.Height = 0.1574803!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 9.355119!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "開催回数"
        Me.Label8.Top = 0.8161418!
        Me.Label8.Width = 0.6334596!
        '
        'lbl開催回数
        '
        Me.lbl開催回数.Height = 0.1574803!
        Me.lbl開催回数.HyperLink = Nothing
        Me.lbl開催回数.Left = 9.988584!
        Me.lbl開催回数.Name = "lbl開催回数"
        Me.lbl開催回数.Style = "font-size: 9.75pt; text-align: right; ddo-char-set: 128"
        Me.lbl開催回数.Text = "1 回目"
        Me.lbl開催回数.Top = 0.8161418!
        Me.lbl開催回数.Width = 0.7397575!
        '
        'lbl開催日
        '
        Me.lbl開催日.Height = 0.1574803!
        Me.lbl開催日.HyperLink = Nothing
        Me.lbl開催日.Left = 0.8653544!
        Me.lbl開催日.Name = "lbl開催日"
        Me.lbl開催日.Style = ""
        Me.lbl開催日.Text = ""
        Me.lbl開催日.Top = 0.8161418!
        Me.lbl開催日.Width = 2.019685!
        '
        'txt利用者
        '
        Me.txt利用者.Height = 0.3149605!
        Me.txt利用者.Left = 0.8653544!
        Me.txt利用者.Name = "txt利用者"
        Me.txt利用者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt利用者.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.txt利用者.Text = Nothing
        Me.txt利用者.Top = 0.3799213!
        Me.txt利用者.Width = 1.653544!
        '
        'PageFooter
        '
        Me.PageFooter.BackColor = System.Drawing.Color.Empty
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.Txtフッタ左})
        Me.PageFooter.Height = 0.2362205!
        Me.PageFooter.Name = "PageFooter"
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.CanGrow = False
        Me.Txt現在ページ.Height = 0.2165354!
        Me.Txt現在ページ.Left = 10.10236!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: bottom"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 0.01023622!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.Height = 0.2165354!
        Me.Txtスラッシュ.Left = 10.31102!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: bottom"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.01023622!
        Me.Txtスラッシュ.Width = 0.2086611!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.Height = 0.2165354!
        Me.Txt最大ページ.Left = 10.51968!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: bottom"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 0.01023622!
        Me.Txt最大ページ.Width = 0.2086614!
        '
        'Txtフッタ左
        '
        Me.Txtフッタ左.CanGrow = False
        Me.Txtフッタ左.Height = 0.2165354!
        Me.Txtフッタ左.Left = 0.0!
        Me.Txtフッタ左.Name = "Txtフッタ左"
        Me.Txtフッタ左.Style = "vertical-align: bottom; white-space: nowrap"
        Me.Txtフッタ左.Text = "Txtフッタ左"
        Me.Txtフッタ左.Top = 0.01023622!
        Me.Txtフッタ左.Visible = False
        Me.Txtフッタ左.Width = 7.086611!
        '
        'sr_同意欄
        '
        Me.sr_同意欄.CanGrow = False
        Me.sr_同意欄.CanShrink = False
        Me.sr_同意欄.CloseBorder = False
        Me.sr_同意欄.Height = 0.3937007!
        Me.sr_同意欄.Left = 0.753937!
        Me.sr_同意欄.Name = "sr_同意欄"
        Me.sr_同意欄.Report = Nothing
        Me.sr_同意欄.ReportName = "sr_同意欄"
        Me.sr_同意欄.Top = 0.0!
        Me.sr_同意欄.Visible = False
        Me.sr_同意欄.Width = 9.980312!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.sr_同意欄})
        Me.GroupFooter1.Height = 0.3937007!
        Me.GroupFooter1.Name = "GroupFooter1"
        Me.GroupFooter1.PrintAtBottom = True
        '
        'rpt居宅サービス担当者会議
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; c" &
            "olor: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtT会議出席者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH出席者1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH出席者2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt出席者捺印9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH出席者3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl開催場所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl開催時間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl開催回数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl開催日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents sr_担当者会議 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents txtT会議出席者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH出席者1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH出席者2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt出席者捺印9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH出席者3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtH_見出し2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_見出し1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl作成者 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl開催場所 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl開催時間 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl開催回数 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl開催日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sr_同意欄 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
End Class
