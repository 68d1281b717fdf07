<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt居宅サービス計画書2
    Inherits rpt居宅サービス計画書2Base

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt居宅サービス計画書2))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt課題 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sub長期目標 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.linDetailTop = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl作成者 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl被保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl計画書変更日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl計画書作成日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtH_見出し2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_見出し１ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定有効日_開始 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定有効日_終了 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sr_同意欄 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txt交付_交付日Ｔ1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt交付_交付日Ｔ2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt交付_交付日Ｔ3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt交付_交付日Ｔ4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.s_交付_交付日Ｔ1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_交付_交付日Ｔ2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_交付_交付日Ｔ3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.s_交付_交付日Ｔ4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.GroupHeaderGrid = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt頻度H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt期間H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.linGridTop = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.linHeaderBottom = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine7 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine8 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine9 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine10 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.linGridRight = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.linGridLeft = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.GroupFooterGrid = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeaderEveryDetail = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterEveryDetail = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txt課題, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl被保険者番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl計画書変更日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl計画書作成日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し１, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定有効日_開始, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定有効日_終了, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt頻度H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt期間H, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt課題, Me.sub長期目標, Me.linDetailTop})
        Me.Detail.Height = 0.2185039!
        Me.Detail.Name = "Detail"
        '
        'txt課題
        '
        Me.txt課題.CanShrink = True
        Me.txt課題.DataField = "Bound_課題"
        Me.txt課題.DistinctField = ""
        Me.txt課題.Height = 0.2185039!
        Me.txt課題.Left = 0.0!
        Me.txt課題.LineSpacing = 2.0!
        Me.txt課題.Name = "txt課題"
        Me.txt課題.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 0)
        Me.txt課題.Style = "color: Black; font-family: ＭＳ ゴシック; font-size: 9pt"
        Me.txt課題.SummaryGroup = ""
        Me.txt課題.Text = "1122334455667788990011223344556677889900"
        Me.txt課題.Top = 0.0!
        Me.txt課題.Width = 1.198032!
        '
        'sub長期目標
        '
        Me.sub長期目標.CloseBorder = False
        Me.sub長期目標.Height = 0.2185039!
        Me.sub長期目標.Left = 1.179921!
        Me.sub長期目標.Name = "sub長期目標"
        Me.sub長期目標.Report = Nothing
        Me.sub長期目標.ReportName = "sub長期目標"
        Me.sub長期目標.Top = 0.0!
        Me.sub長期目標.Width = 9.551182!
        '
        'linDetailTop
        '
        Me.linDetailTop.Height = 0.0!
        Me.linDetailTop.Left = 0.0!
        Me.linDetailTop.LineWeight = 1.0!
        Me.linDetailTop.Name = "linDetailTop"
        Me.linDetailTop.Top = 0.0!
        Me.linDetailTop.Visible = False
        Me.linDetailTop.Width = 10.73622!
        Me.linDetailTop.X1 = 0.0!
        Me.linDetailTop.X2 = 10.73622!
        Me.linDetailTop.Y1 = 0.0!
        Me.linDetailTop.Y2 = 0.0!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Label1, Me.Line2, Me.Label2, Me.lbl作成者, Me.Label6, Me.lbl被保険者番号, Me.Label5, Me.lbl計画書変更日, Me.Label9, Me.lbl計画書作成日, Me.txtH_見出し2, Me.txtH_タイトル, Me.txtH_作成年月日, Me.txtH_見出し１, Me.txt利用者, Me.Label10, Me.Label3, Me.lbl認定有効日_開始, Me.Label11, Me.lbl認定有効日_終了})
        Me.PageHeader1.Height = 1.146014!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.007874017!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.7196851!
        Me.Line1.Width = 10.74015!
        Me.Line1.X1 = 0.007874017!
        Me.Line1.X2 = 10.74802!
        Me.Line1.Y1 = 0.7196851!
        Me.Line1.Y2 = 0.7196851!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.01024099!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "利用者名"
        Me.Label1.Top = 0.5511811!
        Me.Label1.Width = 0.7086611!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.007874017!
        Me.Line2.LineWeight = 2.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.9850394!
        Me.Line2.Width = 10.74015!
        Me.Line2.X1 = 0.007874017!
        Me.Line2.X2 = 10.74802!
        Me.Line2.Y1 = 0.9850394!
        Me.Line2.Y2 = 0.9850394!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.01024099!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "居宅サービス計画作成者:"
        Me.Label2.Top = 0.8267716!
        Me.Label2.Width = 1.732283!
        '
        'lbl作成者
        '
        Me.lbl作成者.Height = 0.1574803!
        Me.lbl作成者.HyperLink = Nothing
        Me.lbl作成者.Left = 1.742523!
        Me.lbl作成者.Name = "lbl作成者"
        Me.lbl作成者.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl作成者.Text = ""
        Me.lbl作成者.Top = 0.8267716!
        Me.lbl作成者.Width = 1.968504!
        '
        'Label6
        '
        Me.Label6.Height = 0.1574803!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 2.804728!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "被保険者番号"
        Me.Label6.Top = 0.5511811!
        Me.Label6.Width = 0.944882!
        '
        'lbl被保険者番号
        '
        Me.lbl被保険者番号.Height = 0.1574803!
        Me.lbl被保険者番号.HyperLink = Nothing
        Me.lbl被保険者番号.Left = 3.74961!
        Me.lbl被保険者番号.Name = "lbl被保険者番号"
        Me.lbl被保険者番号.Style = ""
        Me.lbl被保険者番号.Text = ""
        Me.lbl被保険者番号.Top = 0.5511811!
        Me.lbl被保険者番号.Width = 1.006301!
        '
        'Label5
        '
        Me.Label5.Height = 0.1574803!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 4.10394!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "居宅サービス計画作成日："
        Me.Label5.Top = 0.8267716!
        Me.Label5.Width = 1.732283!
        '
        'lbl計画書変更日
        '
        Me.lbl計画書変更日.Height = 0.1574803!
        Me.lbl計画書変更日.HyperLink = Nothing
        Me.lbl計画書変更日.Left = 5.836224!
        Me.lbl計画書変更日.Name = "lbl計画書変更日"
        Me.lbl計画書変更日.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl計画書変更日.Text = ""
        Me.lbl計画書変更日.Top = 0.8267716!
        Me.lbl計画書変更日.Width = 1.299212!
        '
        'Label9
        '
        Me.Label9.Height = 0.1574803!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 7.135438!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "初回居宅サービス計画作成日："
        Me.Label9.Top = 0.8267716!
        Me.Label9.Width = 2.047244!
        '
        'lbl計画書作成日
        '
        Me.lbl計画書作成日.Height = 0.1574803!
        Me.lbl計画書作成日.HyperLink = Nothing
        Me.lbl計画書作成日.Left = 9.182681!
        Me.lbl計画書作成日.Name = "lbl計画書作成日"
        Me.lbl計画書作成日.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl計画書作成日.Text = ""
        Me.lbl計画書作成日.Top = 0.8267716!
        Me.lbl計画書作成日.Width = 1.299212!
        '
        'txtH_見出し2
        '
        Me.txtH_見出し2.Height = 0.2559055!
        Me.txtH_見出し2.Left = 0.9936992!
        Me.txtH_見出し2.Name = "txtH_見出し2"
        Me.txtH_見出し2.Style = "font-family: ＭＳ ゴシック; font-size: 14.25pt; vertical-align: bottom"
        Me.txtH_見出し2.Text = Nothing
        Me.txtH_見出し2.Top = 0.1000003!
        Me.txtH_見出し2.Width = 1.377953!
        '
        'txtH_タイトル
        '
        Me.txtH_タイトル.Height = 0.3937007!
        Me.txtH_タイトル.Left = 2.371652!
        Me.txtH_タイトル.Name = "txtH_タイトル"
        Me.txtH_タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 128"
        Me.txtH_タイトル.Text = Nothing
        Me.txtH_タイトル.Top = 0.1000003!
        Me.txtH_タイトル.Width = 6.01811!
        '
        'txtH_作成年月日
        '
        Me.txtH_作成年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Height = 0.1968504!
        Me.txtH_作成年月日.Left = 8.572836!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middl" &
    "e"
        Me.txtH_作成年月日.Text = Nothing
        Me.txtH_作成年月日.Top = 0.0102365!
        Me.txtH_作成年月日.Width = 2.165354!
        '
        'txtH_見出し１
        '
        Me.txtH_見出し１.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し１.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し１.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し１.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_見出し１.Height = 0.1968504!
        Me.txtH_見出し１.Left = 0.01023446!
        Me.txtH_見出し１.Name = "txtH_見出し１"
        Me.txtH_見出し１.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: middl" &
    "e"
        Me.txtH_見出し１.Text = "第２表"
        Me.txtH_見出し１.Top = 0.1590554!
        Me.txtH_見出し１.Width = 0.7874014!
        '
        'txt利用者
        '
        Me.txt利用者.Height = 0.3149605!
        Me.txt利用者.Left = 0.7181137!
        Me.txt利用者.Name = "txt利用者"
        Me.txt利用者.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt利用者.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.txt利用者.Text = Nothing
        Me.txt利用者.Top = 0.3937008!
        Me.txt利用者.Width = 1.653544!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 2.433074!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label10.Text = "様"
        Me.Label10.Top = 0.5511811!
        Me.Label10.Width = 0.1952755!
        '
        'Label3
        '
        Me.Label3.Height = 0.1574803!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.718114!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label3.Text = "認定の有効期間"
        Me.Label3.Top = 0.5511811!
        Me.Label3.Width = 1.102362!
        '
        'lbl認定有効日_開始
        '
        Me.lbl認定有効日_開始.Height = 0.1574803!
        Me.lbl認定有効日_開始.HyperLink = Nothing
        Me.lbl認定有効日_開始.Left = 7.017327!
        Me.lbl認定有効日_開始.Name = "lbl認定有効日_開始"
        Me.lbl認定有効日_開始.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl認定有効日_開始.Text = ""
        Me.lbl認定有効日_開始.Top = 0.5511811!
        Me.lbl認定有効日_開始.Width = 1.299212!
        '
        'Label11
        '
        Me.Label11.Height = 0.1574803!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 8.316542!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label11.Text = "～"
        Me.Label11.Top = 0.5511811!
        Me.Label11.Width = 0.2362205!
        '
        'lbl認定有効日_終了
        '
        Me.lbl認定有効日_終了.Height = 0.1574803!
        Me.lbl認定有効日_終了.HyperLink = Nothing
        Me.lbl認定有効日_終了.Left = 8.552756!
        Me.lbl認定有効日_終了.Name = "lbl認定有効日_終了"
        Me.lbl認定有効日_終了.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl認定有効日_終了.Text = ""
        Me.lbl認定有効日_終了.Top = 0.5511811!
        Me.lbl認定有効日_終了.Width = 1.299212!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label7, Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.Txtフッタ左, Me.sr_同意欄, Me.txt交付_交付日Ｔ1, Me.txt交付_交付日Ｔ2, Me.txt交付_交付日Ｔ3, Me.txt交付_交付日Ｔ4, Me.s_交付_交付日Ｔ1, Me.s_交付_交付日Ｔ2, Me.s_交付_交付日Ｔ3, Me.s_交付_交付日Ｔ4})
        Me.PageFooter1.Height = 0.9147803!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Label7
        '
        Me.Label7.Height = 0.1377953!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.03976345!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.Label7.Text = "※1 「保険給付対象か否かの区分」について、保険給付対象内サービスについては○印を付す。"
        Me.Label7.Top = 0.119685!
        Me.Label7.Width = 4.330709!
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.CanGrow = False
        Me.Txt現在ページ.Height = 0.2165354!
        Me.Txt現在ページ.Left = 10.12992!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: bottom"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 0.7086615!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.CanGrow = False
        Me.Txtスラッシュ.Height = 0.2165354!
        Me.Txtスラッシュ.Left = 10.33583!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: bottom"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.7086616!
        Me.Txtスラッシュ.Width = 0.2086614!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.CanGrow = False
        Me.Txt最大ページ.Height = 0.2165354!
        Me.Txt最大ページ.Left = 10.53937!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: bottom"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 0.7086616!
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
        Me.Txtフッタ左.Top = 0.7027559!
        Me.Txtフッタ左.Visible = False
        Me.Txtフッタ左.Width = 7.086614!
        '
        'sr_同意欄
        '
        Me.sr_同意欄.CanGrow = False
        Me.sr_同意欄.CanShrink = False
        Me.sr_同意欄.CloseBorder = False
        Me.sr_同意欄.Height = 0.3937008!
        Me.sr_同意欄.Left = 0.7519685!
        Me.sr_同意欄.Name = "sr_同意欄"
        Me.sr_同意欄.Report = Nothing
        Me.sr_同意欄.ReportName = "sr_同意欄"
        Me.sr_同意欄.Top = 0.3011811!
        Me.sr_同意欄.Visible = False
        Me.sr_同意欄.Width = 9.980315!
        '
        'txt交付_交付日Ｔ1
        '
        Me.txt交付_交付日Ｔ1.CanGrow = False
        Me.txt交付_交付日Ｔ1.Height = 0.2362205!
        Me.txt交付_交付日Ｔ1.Left = 4.496063!
        Me.txt交付_交付日Ｔ1.Name = "txt交付_交付日Ｔ1"
        Me.txt交付_交付日Ｔ1.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.txt交付_交付日Ｔ1.Text = "交付日"
        Me.txt交付_交付日Ｔ1.Top = 0.02047244!
        Me.txt交付_交付日Ｔ1.Width = 1.023622!
        '
        'txt交付_交付日Ｔ2
        '
        Me.txt交付_交付日Ｔ2.CanGrow = False
        Me.txt交付_交付日Ｔ2.Height = 0.2362205!
        Me.txt交付_交付日Ｔ2.Left = 5.519684!
        Me.txt交付_交付日Ｔ2.Name = "txt交付_交付日Ｔ2"
        Me.txt交付_交付日Ｔ2.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt交付_交付日Ｔ2.Style = "text-align: right; vertical-align: middle"
        Me.txt交付_交付日Ｔ2.Text = "　　　　　年　　月　　日"
        Me.txt交付_交付日Ｔ2.Top = 0.02047244!
        Me.txt交付_交付日Ｔ2.Width = 1.771653!
        '
        'txt交付_交付日Ｔ3
        '
        Me.txt交付_交付日Ｔ3.CanGrow = False
        Me.txt交付_交付日Ｔ3.Height = 0.2362205!
        Me.txt交付_交付日Ｔ3.Left = 7.291339!
        Me.txt交付_交付日Ｔ3.Name = "txt交付_交付日Ｔ3"
        Me.txt交付_交付日Ｔ3.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt交付_交付日Ｔ3.Style = "text-align: center; vertical-align: middle"
        Me.txt交付_交付日Ｔ3.Text = "交付者署名・捺印"
        Me.txt交付_交付日Ｔ3.Top = 0.02047244!
        Me.txt交付_交付日Ｔ3.Width = 1.259842!
        '
        'txt交付_交付日Ｔ4
        '
        Me.txt交付_交付日Ｔ4.CanGrow = False
        Me.txt交付_交付日Ｔ4.Height = 0.2362205!
        Me.txt交付_交付日Ｔ4.Left = 8.55118!
        Me.txt交付_交付日Ｔ4.Name = "txt交付_交付日Ｔ4"
        Me.txt交付_交付日Ｔ4.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt交付_交付日Ｔ4.Style = "text-align: right; vertical-align: middle"
        Me.txt交付_交付日Ｔ4.Text = "印"
        Me.txt交付_交付日Ｔ4.Top = 0.02047244!
        Me.txt交付_交付日Ｔ4.Width = 2.106299!
        '
        's_交付_交付日Ｔ1
        '
        Me.s_交付_交付日Ｔ1.Height = 0.2362205!
        Me.s_交付_交付日Ｔ1.Left = 4.496063!
        Me.s_交付_交付日Ｔ1.LineWeight = 0!
        Me.s_交付_交付日Ｔ1.Name = "s_交付_交付日Ｔ1"
        Me.s_交付_交付日Ｔ1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_交付_交付日Ｔ1.Top = 0.02047244!
        Me.s_交付_交付日Ｔ1.Width = 1.023622!
        '
        's_交付_交付日Ｔ2
        '
        Me.s_交付_交付日Ｔ2.Height = 0.2362205!
        Me.s_交付_交付日Ｔ2.Left = 5.519685!
        Me.s_交付_交付日Ｔ2.LineWeight = 0!
        Me.s_交付_交付日Ｔ2.Name = "s_交付_交付日Ｔ2"
        Me.s_交付_交付日Ｔ2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_交付_交付日Ｔ2.Top = 0.02047244!
        Me.s_交付_交付日Ｔ2.Width = 1.771654!
        '
        's_交付_交付日Ｔ3
        '
        Me.s_交付_交付日Ｔ3.Height = 0.2362205!
        Me.s_交付_交付日Ｔ3.Left = 7.291339!
        Me.s_交付_交付日Ｔ3.LineWeight = 0!
        Me.s_交付_交付日Ｔ3.Name = "s_交付_交付日Ｔ3"
        Me.s_交付_交付日Ｔ3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_交付_交付日Ｔ3.Top = 0.02125984!
        Me.s_交付_交付日Ｔ3.Width = 1.259843!
        '
        's_交付_交付日Ｔ4
        '
        Me.s_交付_交付日Ｔ4.Height = 0.2362205!
        Me.s_交付_交付日Ｔ4.Left = 8.551182!
        Me.s_交付_交付日Ｔ4.LineWeight = 0!
        Me.s_交付_交付日Ｔ4.Name = "s_交付_交付日Ｔ4"
        Me.s_交付_交付日Ｔ4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_交付_交付日Ｔ4.Top = 0.02047244!
        Me.s_交付_交付日Ｔ4.Width = 2.106299!
        '
        'GroupHeaderGrid
        '
        Me.GroupHeaderGrid.CanShrink = True
        Me.GroupHeaderGrid.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label19, Me.TextBox1, Me.Label18, Me.Label17, Me.Label16, Me.Label15, Me.Label14, Me.Label13, Me.Label12, Me.Label4, Me.Label8, Me.txt頻度H, Me.txt期間H, Me.linGridTop, Me.Line4, Me.linHeaderBottom, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine3, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6, Me.CrossSectionLine7, Me.CrossSectionLine8, Me.CrossSectionLine9, Me.CrossSectionLine10, Me.linGridRight, Me.linGridLeft})
        Me.GroupHeaderGrid.DataField = ""
        Me.GroupHeaderGrid.Height = 0.3480316!
        Me.GroupHeaderGrid.Name = "GroupHeaderGrid"
        Me.GroupHeaderGrid.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'Label19
        '
        Me.Label19.Height = 0.1559056!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 8.516142!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 9pt; text-align: center"
        Me.Label19.Text = "サービス事業所"
        Me.Label19.Top = 0.1779528!
        Me.Label19.Width = 1.059055!
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.1574803!
        Me.TextBox1.Left = 7.179528!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.TextBox1.Text = "※1"
        Me.TextBox1.Top = 0.1779528!
        Me.TextBox1.Width = 0.2480311!
        '
        'Label18
        '
        Me.Label18.Height = 0.1559056!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 7.435433!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 9pt; text-align: center"
        Me.Label18.Text = "サービス種別"
        Me.Label18.Top = 0.1779528!
        Me.Label18.Width = 1.080709!
        '
        'Label17
        '
        Me.Label17.Height = 0.1559056!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 5.190158!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 9pt; text-align: center"
        Me.Label17.Text = "サービス内容"
        Me.Label17.Top = 0.1779528!
        Me.Label17.Width = 1.997243!
        '
        'Label16
        '
        Me.Label16.Height = 0.1559056!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 5.138189!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 9pt; text-align: center"
        Me.Label16.Text = "援助内容"
        Me.Label16.Top = 0.01338613!
        Me.Label16.Width = 5.602367!
        '
        'Label15
        '
        Me.Label15.Height = 0.1559056!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 3.121654!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 9pt; text-align: center"
        Me.Label15.Text = "短期目標"
        Me.Label15.Top = 0.1779528!
        Me.Label15.Width = 1.374409!
        '
        'Label14
        '
        Me.Label14.Height = 0.1559056!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 4.492126!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9pt; text-align: center"
        Me.Label14.Text = "（期間）"
        Me.Label14.Top = 0.1779528!
        Me.Label14.Width = 0.6901574!
        '
        'Label13
        '
        Me.Label13.Height = 0.1559056!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 2.427953!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-size: 9pt; text-align: center"
        Me.Label13.Text = "（期間）"
        Me.Label13.Top = 0.1779528!
        Me.Label13.Width = 0.6937008!
        '
        'Label12
        '
        Me.Label12.Height = 0.1559056!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 1.198037!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9pt; text-align: center"
        Me.Label12.Text = "長期目標"
        Me.Label12.Top = 0.1779528!
        Me.Label12.Width = 1.229916!
        '
        'Label4
        '
        Me.Label4.Height = 0.2811024!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.02047244!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 8.25pt; text-align: justify; ddo-char-set: 128"
        Me.Label4.Text = "生活全般の解決すべき" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "課題（ニーズ）"
        Me.Label4.Top = 0.04409449!
        Me.Label4.Width = 1.177559!
        '
        'Label8
        '
        Me.Label8.Height = 0.1559055!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 1.213784!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9pt; text-align: center"
        Me.Label8.Text = "援助目標"
        Me.Label8.Top = 0.01338613!
        Me.Label8.Width = 3.976374!
        '
        'txt頻度H
        '
        Me.txt頻度H.CanGrow = False
        Me.txt頻度H.Height = 0.1574802!
        Me.txt頻度H.Left = 9.575197!
        Me.txt頻度H.Name = "txt頻度H"
        Me.txt頻度H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt頻度H.Text = "頻度"
        Me.txt頻度H.Top = 0.1779528!
        Me.txt頻度H.Width = 0.4488189!
        '
        'txt期間H
        '
        Me.txt期間H.CanGrow = False
        Me.txt期間H.Height = 0.1574803!
        Me.txt期間H.Left = 10.04646!
        Me.txt期間H.Name = "txt期間H"
        Me.txt期間H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt期間H.Text = "期間"
        Me.txt期間H.Top = 0.1779528!
        Me.txt期間H.Width = 0.6941061!
        '
        'linGridTop
        '
        Me.linGridTop.Height = 0.0!
        Me.linGridTop.Left = 0.0!
        Me.linGridTop.LineWeight = 1.0!
        Me.linGridTop.Name = "linGridTop"
        Me.linGridTop.Top = 0.0!
        Me.linGridTop.Width = 10.73622!
        Me.linGridTop.X1 = 0.0!
        Me.linGridTop.X2 = 10.73622!
        Me.linGridTop.Y1 = 0.0!
        Me.linGridTop.Y2 = 0.0!
        '
        'Line4
        '
        Me.Line4.Height = 1.400709E-06!
        Me.Line4.Left = 1.181102!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.1574798!
        Me.Line4.Width = 9.555119!
        Me.Line4.X1 = 1.181102!
        Me.Line4.X2 = 10.73622!
        Me.Line4.Y1 = 0.1574812!
        Me.Line4.Y2 = 0.1574798!
        '
        'linHeaderBottom
        '
        Me.linHeaderBottom.AnchorBottom = True
        Me.linHeaderBottom.Height = 0.0!
        Me.linHeaderBottom.Left = 0.0!
        Me.linHeaderBottom.LineWeight = 1.0!
        Me.linHeaderBottom.Name = "linHeaderBottom"
        Me.linHeaderBottom.Top = 0.3251969!
        Me.linHeaderBottom.Width = 10.73622!
        Me.linHeaderBottom.X1 = 0.0!
        Me.linHeaderBottom.X2 = 10.73622!
        Me.linHeaderBottom.Y1 = 0.3251969!
        Me.linHeaderBottom.Y2 = 0.3251969!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0.01338583!
        Me.CrossSectionLine1.Left = 1.181102!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0.0!
        Me.CrossSectionLine1.Visible = False
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0.01338582!
        Me.CrossSectionLine2.Left = 2.400394!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0.1574804!
        Me.CrossSectionLine2.Visible = False
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 0.01338585!
        Me.CrossSectionLine3.Left = 3.121654!
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 0.1574804!
        Me.CrossSectionLine3.Visible = False
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 0.01338575!
        Me.CrossSectionLine4.Left = 4.46063!
        Me.CrossSectionLine4.LineWeight = 1.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0.1574804!
        Me.CrossSectionLine4.Visible = False
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.Bottom = 0.01338583!
        Me.CrossSectionLine5.Left = 5.198032!
        Me.CrossSectionLine5.LineWeight = 1.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Top = 0.0!
        Me.CrossSectionLine5.Visible = False
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0.01338579!
        Me.CrossSectionLine6.Left = 7.179528!
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0.1574804!
        Me.CrossSectionLine6.Visible = False
        '
        'CrossSectionLine7
        '
        Me.CrossSectionLine7.Bottom = 0.01338579!
        Me.CrossSectionLine7.Left = 7.423624!
        Me.CrossSectionLine7.LineWeight = 1.0!
        Me.CrossSectionLine7.Name = "CrossSectionLine7"
        Me.CrossSectionLine7.Top = 0.1574804!
        Me.CrossSectionLine7.Visible = False
        '
        'CrossSectionLine8
        '
        Me.CrossSectionLine8.Bottom = 0.01338575!
        Me.CrossSectionLine8.Left = 8.508268!
        Me.CrossSectionLine8.LineWeight = 1.0!
        Me.CrossSectionLine8.Name = "CrossSectionLine8"
        Me.CrossSectionLine8.Top = 0.1574804!
        Me.CrossSectionLine8.Visible = False
        '
        'CrossSectionLine9
        '
        Me.CrossSectionLine9.Bottom = 0.01338575!
        Me.CrossSectionLine9.Left = 9.579135!
        Me.CrossSectionLine9.LineWeight = 1.0!
        Me.CrossSectionLine9.Name = "CrossSectionLine9"
        Me.CrossSectionLine9.Top = 0.1574804!
        Me.CrossSectionLine9.Visible = False
        '
        'CrossSectionLine10
        '
        Me.CrossSectionLine10.Bottom = 0.01338575!
        Me.CrossSectionLine10.Left = 10.03071!
        Me.CrossSectionLine10.LineWeight = 1.0!
        Me.CrossSectionLine10.Name = "CrossSectionLine10"
        Me.CrossSectionLine10.Top = 0.1574804!
        Me.CrossSectionLine10.Visible = False
        '
        'linGridRight
        '
        Me.linGridRight.Bottom = 0.01338583!
        Me.linGridRight.Left = 10.73622!
        Me.linGridRight.LineWeight = 1.0!
        Me.linGridRight.Name = "linGridRight"
        Me.linGridRight.Top = 0.0!
        Me.linGridRight.Visible = False
        '
        'linGridLeft
        '
        Me.linGridLeft.Bottom = 0.01338583!
        Me.linGridLeft.Left = 0.0!
        Me.linGridLeft.LineWeight = 1.0!
        Me.linGridLeft.Name = "linGridLeft"
        Me.linGridLeft.Top = 0.0!
        Me.linGridLeft.Visible = False
        '
        'GroupFooterGrid
        '
        Me.GroupFooterGrid.CanShrink = True
        Me.GroupFooterGrid.Height = 0.0!
        Me.GroupFooterGrid.Name = "GroupFooterGrid"
        '
        'GroupHeaderEveryDetail
        '
        Me.GroupHeaderEveryDetail.DataField = "Bound_InstanceId"
        Me.GroupHeaderEveryDetail.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
        Me.GroupHeaderEveryDetail.Height = 0.0!
        Me.GroupHeaderEveryDetail.Name = "GroupHeaderEveryDetail"
        Me.GroupHeaderEveryDetail.UnderlayNext = True
        '
        'GroupFooterEveryDetail
        '
        Me.GroupFooterEveryDetail.Height = 0.0!
        Me.GroupFooterEveryDetail.Name = "GroupFooterEveryDetail"
        '
        'rpt居宅サービス計画書2
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3937008!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 10.75276!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeaderGrid)
        Me.Sections.Add(Me.GroupHeaderEveryDetail)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooterEveryDetail)
        Me.Sections.Add(Me.GroupFooterGrid)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt課題, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl被保険者番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl計画書変更日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl計画書作成日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し１, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定有効日_開始, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定有効日_終了, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt頻度H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt期間H, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents txt認定済 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl作成者 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl被保険者番号 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl計画書変更日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl計画書作成日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtH_見出し2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_見出し１ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定有効日_開始 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定有効日_終了 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtフッタ左 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sr_同意欄 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents txt交付_交付日Ｔ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt交付_交付日Ｔ2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt交付_交付日Ｔ3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt交付_交付日Ｔ4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents s_交付_交付日Ｔ1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt課題 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sub長期目標 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents GroupHeaderGrid As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterGrid As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt頻度H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt期間H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents linGridTop As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents linHeaderBottom As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine3 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine4 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine5 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine6 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine7 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine8 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine9 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine10 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents linGridRight As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents linGridLeft As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents linDetailTop As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents GroupHeaderEveryDetail As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterEveryDetail As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
End Class
