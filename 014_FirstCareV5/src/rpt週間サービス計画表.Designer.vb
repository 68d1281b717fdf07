<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt週間サービス計画表
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt週間サービス計画表))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_見出し2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_見出し1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt時間帯_深夜1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt時間帯_早朝 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt時間帯_午前 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt時間帯_午後 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt時間帯_夜間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt時間帯_深夜2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_月 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_火 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_水 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_木 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_金 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_土 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週_日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt日常生活 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.l0500 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0600 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0700 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0800 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0900 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1000 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1100 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1200 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1300 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ll1400 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1500 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1600 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1700 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1800 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l1900 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l2000 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l2100 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l2200 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l2300 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0000 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0100 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0200 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.l0300 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.t0400 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.l0400 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.t0600 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t0800 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t1000 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t1200 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t1400 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t1600 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t1800 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t2000 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t2200 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t0000 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.t0200 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週単位タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt週単位以外のサービス = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl性別 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l0400_END = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sr_同意欄 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt時間帯_深夜1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt時間帯_早朝, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt時間帯_午前, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt時間帯_午後, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt時間帯_夜間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt時間帯_深夜2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_火, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_水, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_木, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_金, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_土, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週_日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt日常生活, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0400, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0600, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0800, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1400, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1600, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t1800, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t2000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t2200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0000, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.t0200, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週単位タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt週単位以外のサービス, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl性別, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Label1, Me.txt利用者, Me.txtH_見出し2, Me.txtH_タイトル, Me.txtH_作成年月日, Me.txtH_見出し1, Me.Label10, Me.TextBox1, Me.txt時間帯_深夜1, Me.txt時間帯_早朝, Me.txt時間帯_午前, Me.txt時間帯_午後, Me.txt時間帯_夜間, Me.txt時間帯_深夜2, Me.txt週_月, Me.txt週_火, Me.txt週_水, Me.txt週_木, Me.txt週_金, Me.txt週_土, Me.txt週_日, Me.txt日常生活, Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape6, Me.Shape7, Me.Shape8, Me.l0500, Me.l0600, Me.l0700, Me.l0800, Me.l0900, Me.l1000, Me.l1100, Me.l1200, Me.l1300, Me.ll1400, Me.l1500, Me.l1600, Me.l1700, Me.l1800, Me.l1900, Me.l2000, Me.l2100, Me.l2200, Me.l2300, Me.l0000, Me.l0100, Me.l0200, Me.l0300, Me.Shape9, Me.t0400, Me.l0400, Me.t0600, Me.t0800, Me.t1000, Me.t1200, Me.t1400, Me.t1600, Me.t1800, Me.t2000, Me.t2200, Me.t0000, Me.t0200, Me.txt週単位タイトル, Me.txt週単位以外のサービス, Me.Txtフッタ左, Me.Label2, Me.lbl性別, Me.l0400_END, Me.Shape10, Me.Shape11, Me.sr_同意欄})
        Me.Detail.Height = 7.086615!
        Me.Detail.Name = "Detail"
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.2755906!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.6417323!
        Me.Line1.Width = 10.45276!
        Me.Line1.X1 = 0.2755906!
        Me.Line1.X2 = 10.72835!
        Me.Line1.Y1 = 0.6417323!
        Me.Line1.Y2 = 0.6417323!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.2755906!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "利用者名"
        Me.Label1.Top = 0.484252!
        Me.Label1.Width = 0.7086614!
        '
        'txt利用者
        '
        Me.txt利用者.Height = 0.1574803!
        Me.txt利用者.HyperLink = Nothing
        Me.txt利用者.Left = 0.984252!
        Me.txt利用者.Name = "txt利用者"
        Me.txt利用者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt利用者.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.txt利用者.Text = Nothing
        Me.txt利用者.Top = 0.484252!
        Me.txt利用者.Width = 2.382677!
        '
        'txtH_見出し2
        '
        Me.txtH_見出し2.Height = 0.2559055!
        Me.txtH_見出し2.Left = 0.984252!
        Me.txtH_見出し2.Name = "txtH_見出し2"
        Me.txtH_見出し2.Style = "font-family: ＭＳ ゴシック; font-size: 14.25pt; vertical-align: bottom"
        Me.txtH_見出し2.Text = Nothing
        Me.txtH_見出し2.Top = 0.09055118!
        Me.txtH_見出し2.Width = 1.377953!
        '
        'txtH_タイトル
        '
        Me.txtH_タイトル.Height = 0.3937007!
        Me.txtH_タイトル.Left = 2.362205!
        Me.txtH_タイトル.Name = "txtH_タイトル"
        Me.txtH_タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.txtH_タイトル.Text = Nothing
        Me.txtH_タイトル.Top = 0.09055118!
        Me.txtH_タイトル.Width = 6.01811!
        '
        'txtH_作成年月日
        '
        Me.txtH_作成年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Height = 0.1968504!
        Me.txtH_作成年月日.Left = 8.562992!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle"
        Me.txtH_作成年月日.Text = Nothing
        Me.txtH_作成年月日.Top = 0.0007874016!
        Me.txtH_作成年月日.Width = 2.165354!
        '
        'txtH_見出し1
        '
        Me.txtH_見出し1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し1.Height = 0.1968504!
        Me.txtH_見出し1.Left = 0.0007874016!
        Me.txtH_見出し1.Name = "txtH_見出し1"
        Me.txtH_見出し1.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle"
        Me.txtH_見出し1.Text = Nothing
        Me.txtH_見出し1.Top = 0.1496063!
        Me.txtH_見出し1.Width = 0.7874014!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.808662!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label10.Text = "様"
        Me.Label10.Top = 0.484252!
        Me.Label10.Width = 0.1952756!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.1574803!
        Me.TextBox1.Left = 0.2755906!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle"
        Me.TextBox1.Text = Nothing
        Me.TextBox1.Top = 0.7283464!
        Me.TextBox1.Width = 0.2755905!
        '
        'txt時間帯_深夜1
        '
        Me.txt時間帯_深夜1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜1.CanGrow = False
        Me.txt時間帯_深夜1.Height = 0.4330709!
        Me.txt時間帯_深夜1.Left = 0.2755907!
        Me.txt時間帯_深夜1.Name = "txt時間帯_深夜1"
        Me.txt時間帯_深夜1.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-font-vertical: true"
        Me.txt時間帯_深夜1.Text = "深夜"
        Me.txt時間帯_深夜1.Top = 0.8858268!
        Me.txt時間帯_深夜1.Width = 0.2755905!
        '
        'txt時間帯_早朝
        '
        Me.txt時間帯_早朝.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_早朝.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_早朝.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_早朝.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_早朝.CanGrow = False
        Me.txt時間帯_早朝.Height = 0.4330709!
        Me.txt時間帯_早朝.Left = 0.2755907!
        Me.txt時間帯_早朝.Name = "txt時間帯_早朝"
        Me.txt時間帯_早朝.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-font-vertical: true"
        Me.txt時間帯_早朝.Text = "早朝"
        Me.txt時間帯_早朝.Top = 1.318898!
        Me.txt時間帯_早朝.Width = 0.2755905!
        '
        'txt時間帯_午前
        '
        Me.txt時間帯_午前.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午前.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午前.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午前.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午前.CanGrow = False
        Me.txt時間帯_午前.Height = 0.8661417!
        Me.txt時間帯_午前.Left = 0.2755907!
        Me.txt時間帯_午前.Name = "txt時間帯_午前"
        Me.txt時間帯_午前.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-font-vertical: true"
        Me.txt時間帯_午前.Text = "午前"
        Me.txt時間帯_午前.Top = 1.751969!
        Me.txt時間帯_午前.Width = 0.2755905!
        '
        'txt時間帯_午後
        '
        Me.txt時間帯_午後.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午後.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午後.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午後.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_午後.CanGrow = False
        Me.txt時間帯_午後.Height = 1.299213!
        Me.txt時間帯_午後.Left = 0.2755907!
        Me.txt時間帯_午後.Name = "txt時間帯_午後"
        Me.txt時間帯_午後.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-font-vertical: true"
        Me.txt時間帯_午後.Text = "午後"
        Me.txt時間帯_午後.Top = 2.618111!
        Me.txt時間帯_午後.Width = 0.2755905!
        '
        'txt時間帯_夜間
        '
        Me.txt時間帯_夜間.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_夜間.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_夜間.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_夜間.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_夜間.CanGrow = False
        Me.txt時間帯_夜間.Height = 0.8661417!
        Me.txt時間帯_夜間.Left = 0.2755907!
        Me.txt時間帯_夜間.Name = "txt時間帯_夜間"
        Me.txt時間帯_夜間.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-font-vertical: true"
        Me.txt時間帯_夜間.Text = "夜間"
        Me.txt時間帯_夜間.Top = 3.917323!
        Me.txt時間帯_夜間.Width = 0.2755905!
        '
        'txt時間帯_深夜2
        '
        Me.txt時間帯_深夜2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt時間帯_深夜2.CanGrow = False
        Me.txt時間帯_深夜2.Height = 1.299213!
        Me.txt時間帯_深夜2.Left = 0.2755907!
        Me.txt時間帯_深夜2.Name = "txt時間帯_深夜2"
        Me.txt時間帯_深夜2.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middle; ddo-font-vertical: true"
        Me.txt時間帯_深夜2.Text = "深夜"
        Me.txt時間帯_深夜2.Top = 4.783465!
        Me.txt時間帯_深夜2.Width = 0.2755905!
        '
        'txt週_月
        '
        Me.txt週_月.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_月.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_月.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_月.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_月.CanGrow = False
        Me.txt週_月.Height = 0.1574803!
        Me.txt週_月.Left = 0.984252!
        Me.txt週_月.Name = "txt週_月"
        Me.txt週_月.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_月.Text = "月"
        Me.txt週_月.Top = 0.7283465!
        Me.txt週_月.Width = 1.102362!
        '
        'txt週_火
        '
        Me.txt週_火.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_火.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_火.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_火.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_火.CanGrow = False
        Me.txt週_火.Height = 0.1574803!
        Me.txt週_火.Left = 2.086614!
        Me.txt週_火.Name = "txt週_火"
        Me.txt週_火.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_火.Text = "火"
        Me.txt週_火.Top = 0.7283465!
        Me.txt週_火.Width = 1.102362!
        '
        'txt週_水
        '
        Me.txt週_水.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_水.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_水.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_水.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_水.CanGrow = False
        Me.txt週_水.Height = 0.1574803!
        Me.txt週_水.Left = 3.188977!
        Me.txt週_水.Name = "txt週_水"
        Me.txt週_水.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_水.Text = "水"
        Me.txt週_水.Top = 0.7283465!
        Me.txt週_水.Width = 1.102362!
        '
        'txt週_木
        '
        Me.txt週_木.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_木.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_木.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_木.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_木.CanGrow = False
        Me.txt週_木.Height = 0.1574803!
        Me.txt週_木.Left = 4.291339!
        Me.txt週_木.Name = "txt週_木"
        Me.txt週_木.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_木.Text = "木"
        Me.txt週_木.Top = 0.7283465!
        Me.txt週_木.Width = 1.102362!
        '
        'txt週_金
        '
        Me.txt週_金.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_金.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_金.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_金.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_金.CanGrow = False
        Me.txt週_金.Height = 0.1574803!
        Me.txt週_金.Left = 5.393701!
        Me.txt週_金.Name = "txt週_金"
        Me.txt週_金.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_金.Text = "金"
        Me.txt週_金.Top = 0.7283465!
        Me.txt週_金.Width = 1.102362!
        '
        'txt週_土
        '
        Me.txt週_土.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_土.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_土.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_土.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_土.CanGrow = False
        Me.txt週_土.Height = 0.1574803!
        Me.txt週_土.Left = 6.496063!
        Me.txt週_土.Name = "txt週_土"
        Me.txt週_土.Style = "color: Blue; font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_土.Text = "土"
        Me.txt週_土.Top = 0.7283465!
        Me.txt週_土.Width = 1.102363!
        '
        'txt週_日
        '
        Me.txt週_日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt週_日.CanGrow = False
        Me.txt週_日.Height = 0.1574803!
        Me.txt週_日.Left = 7.598426!
        Me.txt週_日.Name = "txt週_日"
        Me.txt週_日.Style = "color: Red; font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt週_日.Text = "日"
        Me.txt週_日.Top = 0.7283465!
        Me.txt週_日.Width = 1.102362!
        '
        'txt日常生活
        '
        Me.txt日常生活.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt日常生活.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt日常生活.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt日常生活.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt日常生活.CanGrow = False
        Me.txt日常生活.Height = 0.1574803!
        Me.txt日常生活.Left = 8.700788!
        Me.txt日常生活.Name = "txt日常生活"
        Me.txt日常生活.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top"
        Me.txt日常生活.Text = "主な日常生活上の活動"
        Me.txt日常生活.Top = 0.7283465!
        Me.txt日常生活.Width = 2.027559!
        '
        'Shape1
        '
        Me.Shape1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape1.Height = 5.196851!
        Me.Shape1.Left = 0.984252!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Top = 0.8858268!
        Me.Shape1.Width = 1.102362!
        '
        'Shape2
        '
        Me.Shape2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape2.Height = 5.196851!
        Me.Shape2.Left = 2.086614!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Top = 0.8858268!
        Me.Shape2.Width = 1.102363!
        '
        'Shape3
        '
        Me.Shape3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape3.Height = 5.196851!
        Me.Shape3.Left = 3.188977!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Top = 0.8858268!
        Me.Shape3.Width = 1.102363!
        '
        'Shape4
        '
        Me.Shape4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape4.Height = 5.196851!
        Me.Shape4.Left = 4.291339!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Top = 0.8858268!
        Me.Shape4.Width = 1.102363!
        '
        'Shape5
        '
        Me.Shape5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape5.Height = 5.196851!
        Me.Shape5.Left = 5.393701!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Top = 0.8858268!
        Me.Shape5.Width = 1.102363!
        '
        'Shape6
        '
        Me.Shape6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape6.Height = 5.196851!
        Me.Shape6.Left = 6.496063!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape6.Top = 0.8858268!
        Me.Shape6.Width = 1.102363!
        '
        'Shape7
        '
        Me.Shape7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape7.Height = 5.196851!
        Me.Shape7.Left = 7.598426!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape7.Top = 0.8858268!
        Me.Shape7.Width = 1.102363!
        '
        'Shape8
        '
        Me.Shape8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape8.Height = 5.196851!
        Me.Shape8.Left = 8.700788!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Top = 0.8858268!
        Me.Shape8.Width = 2.027559!
        '
        'l0500
        '
        Me.l0500.Height = 0!
        Me.l0500.Left = 0.984252!
        Me.l0500.LineWeight = 0!
        Me.l0500.Name = "l0500"
        Me.l0500.Top = 1.102362!
        Me.l0500.Width = 9.744098!
        Me.l0500.X1 = 0.984252!
        Me.l0500.X2 = 10.72835!
        Me.l0500.Y1 = 1.102362!
        Me.l0500.Y2 = 1.102362!
        '
        'l0600
        '
        Me.l0600.Height = 0!
        Me.l0600.Left = 0.984252!
        Me.l0600.LineWeight = 1.0!
        Me.l0600.Name = "l0600"
        Me.l0600.Top = 1.318898!
        Me.l0600.Width = 9.744098!
        Me.l0600.X1 = 0.984252!
        Me.l0600.X2 = 10.72835!
        Me.l0600.Y1 = 1.318898!
        Me.l0600.Y2 = 1.318898!
        '
        'l0700
        '
        Me.l0700.Height = 0!
        Me.l0700.Left = 0.984252!
        Me.l0700.LineWeight = 0!
        Me.l0700.Name = "l0700"
        Me.l0700.Top = 1.535433!
        Me.l0700.Width = 9.744098!
        Me.l0700.X1 = 0.984252!
        Me.l0700.X2 = 10.72835!
        Me.l0700.Y1 = 1.535433!
        Me.l0700.Y2 = 1.535433!
        '
        'l0800
        '
        Me.l0800.Height = 0!
        Me.l0800.Left = 0.984252!
        Me.l0800.LineWeight = 1.0!
        Me.l0800.Name = "l0800"
        Me.l0800.Top = 1.751969!
        Me.l0800.Width = 9.744098!
        Me.l0800.X1 = 0.984252!
        Me.l0800.X2 = 10.72835!
        Me.l0800.Y1 = 1.751969!
        Me.l0800.Y2 = 1.751969!
        '
        'l0900
        '
        Me.l0900.Height = 0!
        Me.l0900.Left = 0.984252!
        Me.l0900.LineWeight = 0!
        Me.l0900.Name = "l0900"
        Me.l0900.Top = 1.968504!
        Me.l0900.Width = 9.744098!
        Me.l0900.X1 = 0.984252!
        Me.l0900.X2 = 10.72835!
        Me.l0900.Y1 = 1.968504!
        Me.l0900.Y2 = 1.968504!
        '
        'l1000
        '
        Me.l1000.Height = 0!
        Me.l1000.Left = 0.984252!
        Me.l1000.LineWeight = 0!
        Me.l1000.Name = "l1000"
        Me.l1000.Top = 2.185039!
        Me.l1000.Width = 9.744098!
        Me.l1000.X1 = 0.984252!
        Me.l1000.X2 = 10.72835!
        Me.l1000.Y1 = 2.185039!
        Me.l1000.Y2 = 2.185039!
        '
        'l1100
        '
        Me.l1100.Height = 0!
        Me.l1100.Left = 0.984252!
        Me.l1100.LineWeight = 0!
        Me.l1100.Name = "l1100"
        Me.l1100.Top = 2.401575!
        Me.l1100.Width = 9.744098!
        Me.l1100.X1 = 0.984252!
        Me.l1100.X2 = 10.72835!
        Me.l1100.Y1 = 2.401575!
        Me.l1100.Y2 = 2.401575!
        '
        'l1200
        '
        Me.l1200.Height = 0!
        Me.l1200.Left = 0.984252!
        Me.l1200.LineWeight = 0!
        Me.l1200.Name = "l1200"
        Me.l1200.Top = 2.618111!
        Me.l1200.Width = 9.744098!
        Me.l1200.X1 = 0.984252!
        Me.l1200.X2 = 10.72835!
        Me.l1200.Y1 = 2.618111!
        Me.l1200.Y2 = 2.618111!
        '
        'l1300
        '
        Me.l1300.Height = 0!
        Me.l1300.Left = 0.984252!
        Me.l1300.LineWeight = 0!
        Me.l1300.Name = "l1300"
        Me.l1300.Top = 2.834646!
        Me.l1300.Width = 9.744098!
        Me.l1300.X1 = 0.984252!
        Me.l1300.X2 = 10.72835!
        Me.l1300.Y1 = 2.834646!
        Me.l1300.Y2 = 2.834646!
        '
        'll1400
        '
        Me.ll1400.Height = 0!
        Me.ll1400.Left = 0.984252!
        Me.ll1400.LineWeight = 0!
        Me.ll1400.Name = "ll1400"
        Me.ll1400.Top = 3.051181!
        Me.ll1400.Width = 9.744098!
        Me.ll1400.X1 = 0.984252!
        Me.ll1400.X2 = 10.72835!
        Me.ll1400.Y1 = 3.051181!
        Me.ll1400.Y2 = 3.051181!
        '
        'l1500
        '
        Me.l1500.Height = 0!
        Me.l1500.Left = 0.984252!
        Me.l1500.LineWeight = 0!
        Me.l1500.Name = "l1500"
        Me.l1500.Top = 3.267717!
        Me.l1500.Width = 9.744098!
        Me.l1500.X1 = 0.984252!
        Me.l1500.X2 = 10.72835!
        Me.l1500.Y1 = 3.267717!
        Me.l1500.Y2 = 3.267717!
        '
        'l1600
        '
        Me.l1600.Height = 0!
        Me.l1600.Left = 0.984252!
        Me.l1600.LineWeight = 0!
        Me.l1600.Name = "l1600"
        Me.l1600.Top = 3.484252!
        Me.l1600.Width = 9.744098!
        Me.l1600.X1 = 0.984252!
        Me.l1600.X2 = 10.72835!
        Me.l1600.Y1 = 3.484252!
        Me.l1600.Y2 = 3.484252!
        '
        'l1700
        '
        Me.l1700.Height = 0!
        Me.l1700.Left = 0.984252!
        Me.l1700.LineWeight = 0!
        Me.l1700.Name = "l1700"
        Me.l1700.Top = 3.700788!
        Me.l1700.Width = 9.744098!
        Me.l1700.X1 = 0.984252!
        Me.l1700.X2 = 10.72835!
        Me.l1700.Y1 = 3.700788!
        Me.l1700.Y2 = 3.700788!
        '
        'l1800
        '
        Me.l1800.Height = 0!
        Me.l1800.Left = 0.984252!
        Me.l1800.LineWeight = 1.0!
        Me.l1800.Name = "l1800"
        Me.l1800.Top = 3.917323!
        Me.l1800.Width = 9.744098!
        Me.l1800.X1 = 0.984252!
        Me.l1800.X2 = 10.72835!
        Me.l1800.Y1 = 3.917323!
        Me.l1800.Y2 = 3.917323!
        '
        'l1900
        '
        Me.l1900.Height = 0!
        Me.l1900.Left = 0.984252!
        Me.l1900.LineWeight = 0!
        Me.l1900.Name = "l1900"
        Me.l1900.Top = 4.350394!
        Me.l1900.Width = 9.744098!
        Me.l1900.X1 = 0.984252!
        Me.l1900.X2 = 10.72835!
        Me.l1900.Y1 = 4.350394!
        Me.l1900.Y2 = 4.350394!
        '
        'l2000
        '
        Me.l2000.Height = 0!
        Me.l2000.Left = 0.984252!
        Me.l2000.LineWeight = 0!
        Me.l2000.Name = "l2000"
        Me.l2000.Top = 4.133859!
        Me.l2000.Width = 9.744098!
        Me.l2000.X1 = 0.984252!
        Me.l2000.X2 = 10.72835!
        Me.l2000.Y1 = 4.133859!
        Me.l2000.Y2 = 4.133859!
        '
        'l2100
        '
        Me.l2100.Height = 0!
        Me.l2100.Left = 0.984252!
        Me.l2100.LineWeight = 0!
        Me.l2100.Name = "l2100"
        Me.l2100.Top = 4.566929!
        Me.l2100.Width = 9.744098!
        Me.l2100.X1 = 0.984252!
        Me.l2100.X2 = 10.72835!
        Me.l2100.Y1 = 4.566929!
        Me.l2100.Y2 = 4.566929!
        '
        'l2200
        '
        Me.l2200.Height = 0!
        Me.l2200.Left = 0.984252!
        Me.l2200.LineWeight = 1.0!
        Me.l2200.Name = "l2200"
        Me.l2200.Top = 4.783465!
        Me.l2200.Width = 9.744098!
        Me.l2200.X1 = 0.984252!
        Me.l2200.X2 = 10.72835!
        Me.l2200.Y1 = 4.783465!
        Me.l2200.Y2 = 4.783465!
        '
        'l2300
        '
        Me.l2300.Height = 0!
        Me.l2300.Left = 0.984252!
        Me.l2300.LineWeight = 0!
        Me.l2300.Name = "l2300"
        Me.l2300.Top = 5.0!
        Me.l2300.Width = 9.744098!
        Me.l2300.X1 = 0.984252!
        Me.l2300.X2 = 10.72835!
        Me.l2300.Y1 = 5.0!
        Me.l2300.Y2 = 5.0!
        '
        'l0000
        '
        Me.l0000.Height = 0!
        Me.l0000.Left = 0.984252!
        Me.l0000.LineWeight = 0!
        Me.l0000.Name = "l0000"
        Me.l0000.Top = 5.216535!
        Me.l0000.Width = 9.744098!
        Me.l0000.X1 = 0.984252!
        Me.l0000.X2 = 10.72835!
        Me.l0000.Y1 = 5.216535!
        Me.l0000.Y2 = 5.216535!
        '
        'l0100
        '
        Me.l0100.Height = 0!
        Me.l0100.Left = 0.984252!
        Me.l0100.LineWeight = 0!
        Me.l0100.Name = "l0100"
        Me.l0100.Top = 5.433071!
        Me.l0100.Width = 9.744098!
        Me.l0100.X1 = 0.984252!
        Me.l0100.X2 = 10.72835!
        Me.l0100.Y1 = 5.433071!
        Me.l0100.Y2 = 5.433071!
        '
        'l0200
        '
        Me.l0200.Height = 0!
        Me.l0200.Left = 0.984252!
        Me.l0200.LineWeight = 0!
        Me.l0200.Name = "l0200"
        Me.l0200.Top = 5.649607!
        Me.l0200.Width = 9.744098!
        Me.l0200.X1 = 0.984252!
        Me.l0200.X2 = 10.72835!
        Me.l0200.Y1 = 5.649607!
        Me.l0200.Y2 = 5.649607!
        '
        'l0300
        '
        Me.l0300.Height = 0!
        Me.l0300.Left = 0.984252!
        Me.l0300.LineWeight = 0!
        Me.l0300.Name = "l0300"
        Me.l0300.Top = 5.866142!
        Me.l0300.Width = 9.744098!
        Me.l0300.X1 = 0.984252!
        Me.l0300.X2 = 10.72835!
        Me.l0300.Y1 = 5.866142!
        Me.l0300.Y2 = 5.866142!
        '
        'Shape9
        '
        Me.Shape9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Shape9.Height = 5.354331!
        Me.Shape9.Left = 0.5511811!
        Me.Shape9.Name = "Shape9"
        Me.Shape9.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape9.Top = 0.7283465!
        Me.Shape9.Width = 0.4330709!
        '
        't0400
        '
        Me.t0400.CanGrow = False
        Me.t0400.Height = 0.2362204!
        Me.t0400.Left = 0.5118111!
        Me.t0400.Name = "t0400"
        Me.t0400.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t0400.Text = "4:00 "
        Me.t0400.Top = 0.7677165!
        Me.t0400.Width = 0.433071!
        '
        'l0400
        '
        Me.l0400.Height = 0!
        Me.l0400.Left = 0.984252!
        Me.l0400.LineWeight = 0!
        Me.l0400.Name = "l0400"
        Me.l0400.Top = 0.8858268!
        Me.l0400.Width = 9.744098!
        Me.l0400.X1 = 0.984252!
        Me.l0400.X2 = 10.72835!
        Me.l0400.Y1 = 0.8858268!
        Me.l0400.Y2 = 0.8858268!
        '
        't0600
        '
        Me.t0600.CanGrow = False
        Me.t0600.Height = 0.2362203!
        Me.t0600.Left = 0.5118111!
        Me.t0600.Name = "t0600"
        Me.t0600.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t0600.Text = "6:00"
        Me.t0600.Top = 1.200787!
        Me.t0600.Width = 0.433071!
        '
        't0800
        '
        Me.t0800.CanGrow = False
        Me.t0800.Height = 0.2362203!
        Me.t0800.Left = 0.5118111!
        Me.t0800.Name = "t0800"
        Me.t0800.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t0800.Text = "8:00"
        Me.t0800.Top = 1.633858!
        Me.t0800.Width = 0.433071!
        '
        't1000
        '
        Me.t1000.CanGrow = False
        Me.t1000.Height = 0.2362203!
        Me.t1000.Left = 0.5118111!
        Me.t1000.Name = "t1000"
        Me.t1000.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t1000.Text = "10:00"
        Me.t1000.Top = 2.066929!
        Me.t1000.Width = 0.433071!
        '
        't1200
        '
        Me.t1200.CanGrow = False
        Me.t1200.Height = 0.2362203!
        Me.t1200.Left = 0.5118111!
        Me.t1200.Name = "t1200"
        Me.t1200.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t1200.Text = "12:00"
        Me.t1200.Top = 2.5!
        Me.t1200.Width = 0.433071!
        '
        't1400
        '
        Me.t1400.CanGrow = False
        Me.t1400.Height = 0.2362203!
        Me.t1400.Left = 0.5118111!
        Me.t1400.Name = "t1400"
        Me.t1400.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t1400.Text = "14:00"
        Me.t1400.Top = 2.933071!
        Me.t1400.Width = 0.433071!
        '
        't1600
        '
        Me.t1600.CanGrow = False
        Me.t1600.Height = 0.2362203!
        Me.t1600.Left = 0.5118111!
        Me.t1600.Name = "t1600"
        Me.t1600.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t1600.Text = "16:00"
        Me.t1600.Top = 3.366142!
        Me.t1600.Width = 0.433071!
        '
        't1800
        '
        Me.t1800.CanGrow = False
        Me.t1800.Height = 0.2362203!
        Me.t1800.Left = 0.5118111!
        Me.t1800.Name = "t1800"
        Me.t1800.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t1800.Text = "18:00"
        Me.t1800.Top = 3.799213!
        Me.t1800.Width = 0.433071!
        '
        't2000
        '
        Me.t2000.CanGrow = False
        Me.t2000.Height = 0.2362203!
        Me.t2000.Left = 0.5118111!
        Me.t2000.Name = "t2000"
        Me.t2000.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t2000.Text = "20:00"
        Me.t2000.Top = 4.232284!
        Me.t2000.Width = 0.433071!
        '
        't2200
        '
        Me.t2200.CanGrow = False
        Me.t2200.Height = 0.2362203!
        Me.t2200.Left = 0.5118111!
        Me.t2200.Name = "t2200"
        Me.t2200.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t2200.Text = "22:00"
        Me.t2200.Top = 4.665355!
        Me.t2200.Width = 0.433071!
        '
        't0000
        '
        Me.t0000.CanGrow = False
        Me.t0000.Height = 0.2362203!
        Me.t0000.Left = 0.5118111!
        Me.t0000.Name = "t0000"
        Me.t0000.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t0000.Text = "00:00"
        Me.t0000.Top = 5.098425!
        Me.t0000.Width = 0.433071!
        '
        't0200
        '
        Me.t0200.CanGrow = False
        Me.t0200.Height = 0.2362203!
        Me.t0200.Left = 0.5118111!
        Me.t0200.Name = "t0200"
        Me.t0200.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-font-vertical: none"
        Me.t0200.Text = "02:00"
        Me.t0200.Top = 5.531496!
        Me.t0200.Width = 0.433071!
        '
        'txt週単位タイトル
        '
        Me.txt週単位タイトル.CanGrow = False
        Me.txt週単位タイトル.Height = 0.2952756!
        Me.txt週単位タイトル.Left = 0.2755906!
        Me.txt週単位タイトル.Name = "txt週単位タイトル"
        Me.txt週単位タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: top; ddo-font-vertical: none"
        Me.txt週単位タイトル.Text = "週単位以外の" & vbCrLf & "サービス"
        Me.txt週単位タイトル.Top = 6.131496!
        Me.txt週単位タイトル.Width = 1.496063!
        '
        'txt週単位以外のサービス
        '
        Me.txt週単位以外のサービス.CanGrow = False
        Me.txt週単位以外のサービス.Height = 0.2952756!
        Me.txt週単位以外のサービス.Left = 1.771655!
        Me.txt週単位以外のサービス.Name = "txt週単位以外のサービス"
        Me.txt週単位以外のサービス.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-font-vertical: none"
        Me.txt週単位以外のサービス.Text = Nothing
        Me.txt週単位以外のサービス.Top = 6.131497!
        Me.txt週単位以外のサービス.Width = 8.956693!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 3.366929!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "性別："
        Me.Label2.Top = 0.484252!
        Me.Label2.Width = 0.4555118!
        '
        'lbl性別
        '
        Me.lbl性別.Height = 0.1574803!
        Me.lbl性別.HyperLink = Nothing
        Me.lbl性別.Left = 3.822441!
        Me.lbl性別.Name = "lbl性別"
        Me.lbl性別.Style = ""
        Me.lbl性別.Text = ""
        Me.lbl性別.Top = 0.484252!
        Me.lbl性別.Width = 0.4688977!
        '
        'l0400_END
        '
        Me.l0400_END.Height = 0!
        Me.l0400_END.Left = 0.9842522!
        Me.l0400_END.LineWeight = 0!
        Me.l0400_END.Name = "l0400_END"
        Me.l0400_END.Top = 6.082678!
        Me.l0400_END.Width = 9.744098!
        Me.l0400_END.X1 = 0.9842522!
        Me.l0400_END.X2 = 10.72835!
        Me.l0400_END.Y1 = 6.082678!
        Me.l0400_END.Y2 = 6.082678!
        '
        'Shape10
        '
        Me.Shape10.Height = 0.2952757!
        Me.Shape10.Left = 0.2755913!
        Me.Shape10.LineWeight = 0!
        Me.Shape10.Name = "Shape10"
        Me.Shape10.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape10.Top = 6.131497!
        Me.Shape10.Width = 1.496063!
        '
        'Shape11
        '
        Me.Shape11.Height = 0.2952757!
        Me.Shape11.Left = 1.771655!
        Me.Shape11.LineWeight = 0!
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Top = 6.131497!
        Me.Shape11.Width = 8.956694!
        '
        'Txtフッタ左
        '
        Me.Txtフッタ左.CanGrow = False
        Me.Txtフッタ左.Height = 0.2165354!
        Me.Txtフッタ左.Left = 0!
        Me.Txtフッタ左.Name = "Txtフッタ左"
        Me.Txtフッタ左.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 1"
        Me.Txtフッタ左.Text = "Txtフッタ左"
        Me.Txtフッタ左.Top = 6.850394!
        Me.Txtフッタ左.Width = 7.086614!
        '
        'sr_同意欄
        '
        Me.sr_同意欄.CanGrow = False
        Me.sr_同意欄.CanShrink = False
        Me.sr_同意欄.CloseBorder = False
        Me.sr_同意欄.Height = 0.3937007!
        Me.sr_同意欄.Left = 0.7539371!
        Me.sr_同意欄.Name = "sr_同意欄"
        Me.sr_同意欄.Report = Nothing
        Me.sr_同意欄.ReportName = "sr_同意欄"
        Me.sr_同意欄.Top = 6.462993!
        Me.sr_同意欄.Visible = False
        Me.sr_同意欄.Width = 9.980312!
        '
        'rpt週間サービス計画表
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
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt時間帯_深夜1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt時間帯_早朝, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt時間帯_午前, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt時間帯_午後, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt時間帯_夜間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt時間帯_深夜2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_月, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_火, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_水, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_木, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_金, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_土, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週_日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt日常生活, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0400, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0600, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0800, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1400, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1600, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t1800, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t2000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t2200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0000, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.t0200, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週単位タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt週単位以外のサービス, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl性別, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents txt認定済 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt時間帯_深夜1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt時間帯_早朝 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt時間帯_午前 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt時間帯_午後 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt時間帯_夜間 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt時間帯_深夜2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_月 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_火 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_水 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_木 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_金 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_土 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週_日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt日常生活 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents l0500 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0600 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0700 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0800 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0900 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1000 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1100 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1200 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1300 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents ll1400 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1500 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1600 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1700 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1800 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l1900 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l2000 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l2100 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l2200 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l2300 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0000 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0100 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0200 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents l0300 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Shape9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents t0400 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l0400 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents t0600 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t0800 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t1000 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t1200 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t1400 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t1600 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t1800 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t2000 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t2200 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t0000 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents t0200 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週単位タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt週単位以外のサービス As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l0400_END As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_見出し2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_見出し1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl性別 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sr_同意欄 As GrapeCity.ActiveReports.SectionReportModel.SubReport
End Class
