<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt計画書_評価表
    Inherits FirstCareV5.rpt居宅サービス計画書2Base

    'メモ: 以下のプロシージャは Microsoft Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt計画書_評価表))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt短期目標期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt短期目標 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sub援助内容 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.linDetailTop = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl被保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定有効日_開始 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定有効日_終了 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt評価日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeaderGrid = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine4 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine5 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine6 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine8 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine11 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine12 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooterGrid = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeaderEveryDetail = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterEveryDetail = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txt短期目標期間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt短期目標, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl被保険者番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定有効日_開始, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定有効日_終了, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt評価日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txt短期目標期間, Me.txt短期目標, Me.sub援助内容, Me.linDetailTop})
        Me.Detail.Height = 0.1459153!
        Me.Detail.Name = "Detail"
        '
        'txt短期目標期間
        '
        Me.txt短期目標期間.CanShrink = True
        Me.txt短期目標期間.DataField = "Bound_短期目標_期間"
        Me.txt短期目標期間.DistinctField = ""
        Me.txt短期目標期間.Height = 0.1968504!
        Me.txt短期目標期間.Left = 1.350788!
        Me.txt短期目標期間.LineSpacing = 2.0!
        Me.txt短期目標期間.Name = "txt短期目標期間"
        Me.txt短期目標期間.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 0)
        Me.txt短期目標期間.Style = "color: Black; font-family: ＭＳ Ｐゴシック; font-size: 9pt"
        Me.txt短期目標期間.SummaryGroup = ""
        Me.txt短期目標期間.Text = "H25.11.01～" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "H26.01.31"
        Me.txt短期目標期間.Top = 0.0!
        Me.txt短期目標期間.Width = 0.7066926!
        '
        'txt短期目標
        '
        Me.txt短期目標.CanShrink = True
        Me.txt短期目標.DataField = "Bound_短期目標"
        Me.txt短期目標.DistinctField = ""
        Me.txt短期目標.Height = 0.1968504!
        Me.txt短期目標.Left = 2.384186E-07!
        Me.txt短期目標.LineSpacing = 2.0!
        Me.txt短期目標.Name = "txt短期目標"
        Me.txt短期目標.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 0)
        Me.txt短期目標.Style = "color: Black; font-family: ＭＳ ゴシック; font-size: 9pt"
        Me.txt短期目標.SummaryGroup = ""
        Me.txt短期目標.Text = Nothing
        Me.txt短期目標.Top = 0.0!
        Me.txt短期目標.Width = 1.350787!
        '
        'sub援助内容
        '
        Me.sub援助内容.CloseBorder = False
        Me.sub援助内容.Height = 0.1968504!
        Me.sub援助内容.Left = 2.057483!
        Me.sub援助内容.Name = "sub援助内容"
        Me.sub援助内容.Report = Nothing
        Me.sub援助内容.ReportName = "sub援助内容"
        Me.sub援助内容.Top = 0.0!
        Me.sub援助内容.Width = 8.700788!
        '
        'linDetailTop
        '
        Me.linDetailTop.Height = 0.0!
        Me.linDetailTop.Left = 2.384186E-07!
        Me.linDetailTop.LineWeight = 1.0!
        Me.linDetailTop.Name = "linDetailTop"
        Me.linDetailTop.Top = 0.0!
        Me.linDetailTop.Visible = False
        Me.linDetailTop.Width = 10.74803!
        Me.linDetailTop.X1 = 2.384186E-07!
        Me.linDetailTop.X2 = 10.74803!
        Me.linDetailTop.Y1 = 0.0!
        Me.linDetailTop.Y2 = 0.0!
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Label1, Me.Label6, Me.lbl被保険者番号, Me.txtH_作成年月日, Me.txt利用者, Me.Label10, Me.Label3, Me.lbl認定有効日_開始, Me.Label11, Me.lbl認定有効日_終了, Me.Label20, Me.txt評価日})
        Me.PageHeader1.Height = 0.7918473!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.007874017!
        Me.Line1.LineWeight = 2.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.7196851!
        Me.Line1.Width = 4.795276!
        Me.Line1.X1 = 0.007874017!
        Me.Line1.X2 = 4.80315!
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
        'txtH_作成年月日
        '
        Me.txtH_作成年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Height = 0.1968504!
        Me.txtH_作成年月日.Left = 8.572836!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txtH_作成年月日.Text = Nothing
        Me.txtH_作成年月日.Top = 0.0102365!
        Me.txtH_作成年月日.Width = 2.165354!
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
        Me.Label3.Visible = False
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
        Me.lbl認定有効日_開始.Visible = False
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
        Me.Label11.Visible = False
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
        Me.lbl認定有効日_終了.Visible = False
        Me.lbl認定有効日_終了.Width = 1.299212!
        '
        'Label20
        '
        Me.Label20.Height = 0.2834646!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 3.970473!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = "font-size: 15.75pt; text-align: center; ddo-char-set: 128"
        Me.Label20.Text = "評 価 表"
        Me.Label20.Top = 0.0!
        Me.Label20.Width = 2.812205!
        '
        'txt評価日
        '
        Me.txt評価日.DataField = ""
        Me.txt評価日.DistinctField = ""
        Me.txt評価日.Height = 0.1771654!
        Me.txt評価日.Left = 8.696064!
        Me.txt評価日.Name = "txt評価日"
        Me.txt評価日.Style = "color: Black; text-align: right; vertical-align: bottom"
        Me.txt評価日.SummaryGroup = ""
        Me.txt評価日.Text = Nothing
        Me.txt評価日.Top = 0.2834646!
        Me.txt評価日.Width = 2.042126!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.Label7})
        Me.PageFooter1.Height = 0.237697!
        Me.PageFooter1.Name = "PageFooter1"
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
        Me.Txt現在ページ.Top = 0.0!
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
        Me.Txtスラッシュ.Top = 1.192093E-07!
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
        Me.Txt最大ページ.Top = 1.192093E-07!
        Me.Txt最大ページ.Width = 0.2086614!
        '
        'Label7
        '
        Me.Label7.Height = 0.2165354!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.03976378!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 7pt; ddo-char-set: 1"
        Me.Label7.Text = "※1 「当該サービスを行う事業所」について記入する。　※2 短期目標の実現度合いを5段階で記入する（◎：短期目標は予想を上回って達せられた、○：短期目標は達せられた（再度アセスメントして新たに短期目標を設定する）、△：短期目標は達成可能だが期間延長を要する、×1：短期目標の達成は困難であり見直しを要する、×2：短期目標だけでなく長期目標の達成も困難であり見直しを要する）"
        Me.Label7.Top = 0.0!
        Me.Label7.Width = 10.19528!
        '
        'GroupHeaderGrid
        '
        Me.GroupHeaderGrid.CanShrink = True
        Me.GroupHeaderGrid.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox4, Me.Label19, Me.Label18, Me.Label17, Me.Label16, Me.Label15, Me.Label14, Me.Label8, Me.Line3, Me.Line4, Me.Line14, Me.CrossSectionLine1, Me.CrossSectionLine4, Me.CrossSectionLine5, Me.CrossSectionLine6, Me.CrossSectionLine8, Me.CrossSectionLine11, Me.CrossSectionLine2, Me.CrossSectionLine12, Me.TextBox2, Me.TextBox3})
        Me.GroupHeaderGrid.DataField = ""
        Me.GroupHeaderGrid.Height = 0.3480316!
        Me.GroupHeaderGrid.Name = "GroupHeaderGrid"
        Me.GroupHeaderGrid.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'TextBox4
        '
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.1440945!
        Me.TextBox4.Left = 6.520473!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 8pt; text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox4.Text = "（効果が認められたもの/見直しを要するもの）"
        Me.TextBox4.Top = 0.1779528!
        Me.TextBox4.Width = 4.217716!
        '
        'Label19
        '
        Me.Label19.Height = 0.1559056!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 5.101182!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "font-size: 9pt; text-align: center"
        Me.Label19.Text = "サービス事業所※1"
        Me.Label19.Top = 0.1779528!
        Me.Label19.Width = 1.137008!
        '
        'Label18
        '
        Me.Label18.Height = 0.1559056!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 4.046851!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "font-size: 9pt; text-align: center"
        Me.Label18.Text = "サービス種別"
        Me.Label18.Top = 0.1779528!
        Me.Label18.Width = 1.075984!
        '
        'Label17
        '
        Me.Label17.Height = 0.1559056!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 2.057485!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "font-size: 9pt; text-align: center"
        Me.Label17.Text = "サービス内容"
        Me.Label17.Top = 0.1779528!
        Me.Label17.Width = 1.99724!
        '
        'Label16
        '
        Me.Label16.Height = 0.1559056!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 2.057485!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "font-size: 9pt; text-align: center"
        Me.Label16.Text = "援助内容"
        Me.Label16.Top = 0.01338615!
        Me.Label16.Width = 4.325586!
        '
        'Label15
        '
        Me.Label15.Height = 0.1559056!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 0.006304264!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 9pt; text-align: center"
        Me.Label15.Text = "短期目標"
        Me.Label15.Top = 0.1779528!
        Me.Label15.Width = 1.344483!
        '
        'Label14
        '
        Me.Label14.Height = 0.1559056!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 1.350788!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "font-size: 9pt; text-align: center"
        Me.Label14.Text = "（期間）"
        Me.Label14.Top = 0.1779528!
        Me.Label14.Width = 0.7066959!
        '
        'Label8
        '
        Me.Label8.Height = 0.1559055!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.006299257!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9pt; text-align: center"
        Me.Label8.Text = "援助目標"
        Me.Label8.Top = 0.01338615!
        Me.Label8.Width = 2.051185!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0!
        Me.Line3.Width = 10.74803!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 10.74803!
        Me.Line3.Y1 = 0.0!
        Me.Line3.Y2 = 0.0!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.1574803!
        Me.Line4.Width = 6.198819!
        Me.Line4.X1 = 0.0!
        Me.Line4.X2 = 6.198819!
        Me.Line4.Y1 = 0.1574803!
        Me.Line4.Y2 = 0.1574803!
        '
        'Line14
        '
        Me.Line14.AnchorBottom = True
        Me.Line14.Height = 8.940697E-08!
        Me.Line14.Left = 2.384186E-07!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.3251968!
        Me.Line14.Width = 10.74803!
        Me.Line14.X1 = 2.384186E-07!
        Me.Line14.X2 = 10.74803!
        Me.Line14.Y1 = 0.3251968!
        Me.Line14.Y2 = 0.3251969!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0.01338585!
        Me.CrossSectionLine1.Left = 2.384186E-07!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 1.490116E-08!
        Me.CrossSectionLine1.Visible = False
        '
        'CrossSectionLine4
        '
        Me.CrossSectionLine4.Bottom = 0.192126!
        Me.CrossSectionLine4.Left = 1.350788!
        Me.CrossSectionLine4.LineWeight = 1.0!
        Me.CrossSectionLine4.Name = "CrossSectionLine4"
        Me.CrossSectionLine4.Top = 0.1574804!
        Me.CrossSectionLine4.Visible = False
        '
        'CrossSectionLine5
        '
        Me.CrossSectionLine5.Bottom = 0.01338585!
        Me.CrossSectionLine5.Left = 2.057481!
        Me.CrossSectionLine5.LineWeight = 1.0!
        Me.CrossSectionLine5.Name = "CrossSectionLine5"
        Me.CrossSectionLine5.Top = 1.490116E-08!
        Me.CrossSectionLine5.Visible = False
        '
        'CrossSectionLine6
        '
        Me.CrossSectionLine6.Bottom = 0.192126!
        Me.CrossSectionLine6.Left = 4.031103!
        Me.CrossSectionLine6.LineWeight = 1.0!
        Me.CrossSectionLine6.Name = "CrossSectionLine6"
        Me.CrossSectionLine6.Top = 0.1574804!
        Me.CrossSectionLine6.Visible = False
        '
        'CrossSectionLine8
        '
        Me.CrossSectionLine8.Bottom = 0.192126!
        Me.CrossSectionLine8.Left = 5.107087!
        Me.CrossSectionLine8.LineWeight = 1.0!
        Me.CrossSectionLine8.Name = "CrossSectionLine8"
        Me.CrossSectionLine8.Top = 0.1574804!
        Me.CrossSectionLine8.Visible = False
        '
        'CrossSectionLine11
        '
        Me.CrossSectionLine11.Bottom = 0.01338584!
        Me.CrossSectionLine11.Left = 6.198819!
        Me.CrossSectionLine11.LineWeight = 1.0!
        Me.CrossSectionLine11.Name = "CrossSectionLine11"
        Me.CrossSectionLine11.Top = 0.0!
        Me.CrossSectionLine11.Visible = False
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0.01338583!
        Me.CrossSectionLine2.Left = 10.74803!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 0.0!
        Me.CrossSectionLine2.Visible = False
        '
        'CrossSectionLine12
        '
        Me.CrossSectionLine12.Bottom = 0.01338583!
        Me.CrossSectionLine12.Left = 6.516536!
        Me.CrossSectionLine12.LineWeight = 1.0!
        Me.CrossSectionLine12.Name = "CrossSectionLine12"
        Me.CrossSectionLine12.Top = 0.0!
        Me.CrossSectionLine12.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.2511811!
        Me.TextBox2.Left = 6.202756!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.TextBox2.Text = "結果" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※2"
        Me.TextBox2.Top = 0.02834646!
        Me.TextBox2.Width = 0.3216538!
        '
        'TextBox3
        '
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.1440945!
        Me.TextBox3.Left = 6.520473!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox3.Text = "コメント"
        Me.TextBox3.Top = 0.01338582!
        Me.TextBox3.Width = 4.217716!
        '
        'GroupFooterGrid
        '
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
        'rpt計画書_評価表
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3937008!
        Me.PageSettings.Margins.Left = 0.3937008!
        Me.PageSettings.Margins.Right = 0.3937008!
        Me.PageSettings.Margins.Top = 0.3937008!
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; c" &
            "olor: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txt短期目標期間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt短期目標, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl被保険者番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定有効日_開始, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定有効日_終了, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt評価日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txt認定済 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl被保険者番号 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeaderGrid As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterGrid As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine4 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine5 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine6 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine8 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine11 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定有効日_開始 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定有効日_終了 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt短期目標期間 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt短期目標 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sub援助内容 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents linDetailTop As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine12 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt評価日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeaderEveryDetail As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterEveryDetail As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
End Class
