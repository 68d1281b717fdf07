Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rpt居宅サービス計画書2_Old
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    'メモ:以下のプロシージャは ActiveReports デザイナで必要です。
    '変更するには、ActiveReports デザイナを使用してください。
    'コード エディタを使用して変更しないでください。
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt居宅サービス計画書2_Old))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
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
        Me.txt課題H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt長期目標H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt短期目標H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtサービス内容H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtサービス種別H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtサービス事業所H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt頻度H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt期間H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt援助目標H = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt援助内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.txt課題H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt長期目標H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt短期目標H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtサービス内容H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtサービス種別H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtサービス事業所H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt頻度H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt期間H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt援助目標H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt援助内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt交付_交付日Ｔ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Height = 0.0!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Label1, Me.Line2, Me.Label2, Me.lbl作成者, Me.Label6, Me.lbl被保険者番号, Me.Label5, Me.lbl計画書変更日, Me.Label9, Me.lbl計画書作成日, Me.txtH_見出し2, Me.txtH_タイトル, Me.txtH_作成年月日, Me.txtH_見出し１, Me.txt利用者, Me.Label10, Me.Label3, Me.lbl認定有効日_開始, Me.Label11, Me.lbl認定有効日_終了, Me.txt課題H, Me.txt長期目標H, Me.txt短期目標H, Me.txtサービス内容H, Me.txtサービス種別H, Me.txtサービス事業所H, Me.txt頻度H, Me.txt期間H, Me.txt援助目標H, Me.txt援助内容, Me.Shape1, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape6, Me.Shape7, Me.Shape8, Me.Shape9, Me.Shape10, Me.TextBox1})
        Me.PageHeader1.Height = 1.456693!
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
        Me.txtH_タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align:" &
    " middle; ddo-char-set: 128"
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
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mid" &
    "dle"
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
        Me.txtH_見出し１.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mid" &
    "dle"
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
        'txt課題H
        '
        Me.txt課題H.CanGrow = False
        Me.txt課題H.Height = 0.3149606!
        Me.txt課題H.Left = 3.72529E-09!
        Me.txt課題H.Name = "txt課題H"
        Me.txt課題H.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.txt課題H.Text = Nothing
        Me.txt課題H.Top = 1.141732!
        Me.txt課題H.Width = 1.811024!
        '
        'txt長期目標H
        '
        Me.txt長期目標H.CanGrow = False
        Me.txt長期目標H.Height = 0.1574803!
        Me.txt長期目標H.Left = 1.811024!
        Me.txt長期目標H.Name = "txt長期目標H"
        Me.txt長期目標H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt長期目標H.Text = "長期目標・期間"
        Me.txt長期目標H.Top = 1.299213!
        Me.txt長期目標H.Width = 1.751969!
        '
        'txt短期目標H
        '
        Me.txt短期目標H.CanGrow = False
        Me.txt短期目標H.Height = 0.1574803!
        Me.txt短期目標H.Left = 3.562992!
        Me.txt短期目標H.Name = "txt短期目標H"
        Me.txt短期目標H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt短期目標H.Text = "短期目標・期間"
        Me.txt短期目標H.Top = 1.299213!
        Me.txt短期目標H.Width = 1.751969!
        '
        'txtサービス内容H
        '
        Me.txtサービス内容H.CanGrow = False
        Me.txtサービス内容H.Height = 0.1574803!
        Me.txtサービス内容H.Left = 5.314961!
        Me.txtサービス内容H.Name = "txtサービス内容H"
        Me.txtサービス内容H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txtサービス内容H.Text = "サービス内容"
        Me.txtサービス内容H.Top = 1.299213!
        Me.txtサービス内容H.Width = 2.049213!
        '
        'txtサービス種別H
        '
        Me.txtサービス種別H.CanGrow = False
        Me.txtサービス種別H.Height = 0.1574803!
        Me.txtサービス種別H.Left = 7.364174!
        Me.txtサービス種別H.Name = "txtサービス種別H"
        Me.txtサービス種別H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txtサービス種別H.Text = "サービス種別※1"
        Me.txtサービス種別H.Top = 1.299213!
        Me.txtサービス種別H.Width = 1.103937!
        '
        'txtサービス事業所H
        '
        Me.txtサービス事業所H.CanGrow = False
        Me.txtサービス事業所H.Height = 0.1574803!
        Me.txtサービス事業所H.Left = 8.468111!
        Me.txtサービス事業所H.Name = "txtサービス事業所H"
        Me.txtサービス事業所H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txtサービス事業所H.Text = "サービス事業所"
        Me.txtサービス事業所H.Top = 1.299213!
        Me.txtサービス事業所H.Width = 1.159842!
        '
        'txt頻度H
        '
        Me.txt頻度H.CanGrow = False
        Me.txt頻度H.Height = 0.1574802!
        Me.txt頻度H.Left = 9.627953!
        Me.txt頻度H.Name = "txt頻度H"
        Me.txt頻度H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt頻度H.Text = "頻度"
        Me.txt頻度H.Top = 1.299213!
        Me.txt頻度H.Width = 0.5511808!
        '
        'txt期間H
        '
        Me.txt期間H.CanGrow = False
        Me.txt期間H.Height = 0.1574803!
        Me.txt期間H.Left = 10.17914!
        Me.txt期間H.Name = "txt期間H"
        Me.txt期間H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt期間H.Text = "期間"
        Me.txt期間H.Top = 1.299213!
        Me.txt期間H.Width = 0.5511808!
        '
        'txt援助目標H
        '
        Me.txt援助目標H.CanGrow = False
        Me.txt援助目標H.Height = 0.1574803!
        Me.txt援助目標H.Left = 1.811024!
        Me.txt援助目標H.Name = "txt援助目標H"
        Me.txt援助目標H.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt援助目標H.Text = "援助目標"
        Me.txt援助目標H.Top = 1.141732!
        Me.txt援助目標H.Width = 3.503937!
        '
        'txt援助内容
        '
        Me.txt援助内容.CanGrow = False
        Me.txt援助内容.Height = 0.1574803!
        Me.txt援助内容.Left = 5.314961!
        Me.txt援助内容.Name = "txt援助内容"
        Me.txt援助内容.Style = "font-size: 9pt; text-align: center; vertical-align: top; ddo-char-set: 128"
        Me.txt援助内容.Text = "援助内容"
        Me.txt援助内容.Top = 1.141732!
        Me.txt援助内容.Width = 5.415354!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.3149607!
        Me.Shape1.Left = 0.0!
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Top = 1.141732!
        Me.Shape1.Width = 1.811024!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.1574803!
        Me.Shape2.Left = 1.811024!
        Me.Shape2.LineWeight = 0.0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Top = 1.299213!
        Me.Shape2.Width = 1.751969!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.1574803!
        Me.Shape3.Left = 3.562992!
        Me.Shape3.LineWeight = 0.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Top = 1.299213!
        Me.Shape3.Width = 1.751969!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.1574803!
        Me.Shape4.Left = 5.314961!
        Me.Shape4.LineWeight = 0.0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Top = 1.299213!
        Me.Shape4.Width = 2.049213!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.1574803!
        Me.Shape5.Left = 7.364174!
        Me.Shape5.LineWeight = 0.0!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Top = 1.299213!
        Me.Shape5.Width = 1.103937!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.1574803!
        Me.Shape6.Left = 8.468111!
        Me.Shape6.LineWeight = 0.0!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape6.Top = 1.299213!
        Me.Shape6.Width = 1.159842!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.1574803!
        Me.Shape7.Left = 9.627954!
        Me.Shape7.LineWeight = 0.0!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape7.Top = 1.299213!
        Me.Shape7.Width = 0.5511808!
        '
        'Shape8
        '
        Me.Shape8.Height = 0.1574803!
        Me.Shape8.Left = 10.17913!
        Me.Shape8.LineWeight = 0.0!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Top = 1.299213!
        Me.Shape8.Width = 0.5511808!
        '
        'Shape9
        '
        Me.Shape9.Height = 0.1574803!
        Me.Shape9.Left = 1.811024!
        Me.Shape9.LineWeight = 0.0!
        Me.Shape9.Name = "Shape9"
        Me.Shape9.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape9.Top = 1.141732!
        Me.Shape9.Width = 3.503937!
        '
        'Shape10
        '
        Me.Shape10.Height = 0.1574803!
        Me.Shape10.Left = 5.314961!
        Me.Shape10.LineWeight = 0.0!
        Me.Shape10.Name = "Shape10"
        Me.Shape10.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape10.Top = 1.141732!
        Me.Shape10.Width = 5.415356!
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.3149606!
        Me.TextBox1.Left = 0.2952756!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 9pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox1.Text = "生活全般の解決すべき" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "課題（ニーズ）"
        Me.TextBox1.Top = 1.141732!
        Me.TextBox1.Width = 1.377953!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label7, Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.Txtフッタ左, Me.sr_同意欄, Me.txt交付_交付日Ｔ1, Me.txt交付_交付日Ｔ2, Me.txt交付_交付日Ｔ3, Me.txt交付_交付日Ｔ4, Me.s_交付_交付日Ｔ1, Me.s_交付_交付日Ｔ2, Me.s_交付_交付日Ｔ3, Me.s_交付_交付日Ｔ4})
        Me.PageFooter1.Height = 0.925197!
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
        Me.s_交付_交付日Ｔ1.LineWeight = 0.0!
        Me.s_交付_交付日Ｔ1.Name = "s_交付_交付日Ｔ1"
        Me.s_交付_交付日Ｔ1.RoundingRadius = 9.999999!
        Me.s_交付_交付日Ｔ1.Top = 0.02047244!
        Me.s_交付_交付日Ｔ1.Width = 1.023622!
        '
        's_交付_交付日Ｔ2
        '
        Me.s_交付_交付日Ｔ2.Height = 0.2362205!
        Me.s_交付_交付日Ｔ2.Left = 5.519685!
        Me.s_交付_交付日Ｔ2.LineWeight = 0.0!
        Me.s_交付_交付日Ｔ2.Name = "s_交付_交付日Ｔ2"
        Me.s_交付_交付日Ｔ2.RoundingRadius = 9.999999!
        Me.s_交付_交付日Ｔ2.Top = 0.02047244!
        Me.s_交付_交付日Ｔ2.Width = 1.771654!
        '
        's_交付_交付日Ｔ3
        '
        Me.s_交付_交付日Ｔ3.Height = 0.2362205!
        Me.s_交付_交付日Ｔ3.Left = 7.291339!
        Me.s_交付_交付日Ｔ3.LineWeight = 0.0!
        Me.s_交付_交付日Ｔ3.Name = "s_交付_交付日Ｔ3"
        Me.s_交付_交付日Ｔ3.RoundingRadius = 9.999999!
        Me.s_交付_交付日Ｔ3.Top = 0.02125984!
        Me.s_交付_交付日Ｔ3.Width = 1.259843!
        '
        's_交付_交付日Ｔ4
        '
        Me.s_交付_交付日Ｔ4.Height = 0.2362205!
        Me.s_交付_交付日Ｔ4.Left = 8.551182!
        Me.s_交付_交付日Ｔ4.LineWeight = 0.0!
        Me.s_交付_交付日Ｔ4.Name = "s_交付_交付日Ｔ4"
        Me.s_交付_交付日Ｔ4.RoundingRadius = 9.999999!
        Me.s_交付_交付日Ｔ4.Top = 0.02047244!
        Me.s_交付_交付日Ｔ4.Width = 2.106299!
        '
        'rpt居宅サービス計画書2_Old
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.3937008!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color:" &
            " Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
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
        CType(Me.txt課題H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt長期目標H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt短期目標H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtサービス内容H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtサービス種別H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtサービス事業所H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt頻度H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt期間H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt援助目標H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt援助内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt交付_交付日Ｔ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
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
    Private WithEvents txt課題H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt長期目標H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt短期目標H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtサービス内容H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtサービス種別H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtサービス事業所H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt頻度H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt期間H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt援助目標H As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt援助内容 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents s_交付_交付日Ｔ1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents s_交付_交付日Ｔ4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
