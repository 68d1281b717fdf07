<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rpt居宅サービス計画書1
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し

    'FormにDispose をオーバーライドしてコンポーネントのクリーンアップを行います。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
#Region "ActiveReport"
    'メモ: 以下のプロシージャは、Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt居宅サービス計画書1))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl生年月日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl作成者 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl被保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt事業所名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt事業所住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl計画書変更日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl計画書作成日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定有効日_開始 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl認定有効日_終了 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt要介護状態区分 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt要介護1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt生活援護_c_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt生活援護_c_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt生活援護_c_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護_r_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護_r_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護_r_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護_r_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護_r_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要介護5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtその他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_見出し2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH_見出し1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.s_介護利用状況 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt_c_初回 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt初回 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt紹介 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt_c_紹介 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt継続 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt_c_継続 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.s_区分認定状況 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt認定済み = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt_r_認定済 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt_r_申請中 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt申請中 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要支援_r_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要支援1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要支援_r_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt要支援2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lineSr_開始位置 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sr_同意欄 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl生年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl被保険者番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt事業所名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt事業所住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl計画書変更日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl計画書作成日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定有効日_開始, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl認定有効日_終了, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護状態区分, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt生活援護_c_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt生活援護_c_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt生活援護_c_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護_r_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護_r_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護_r_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護_r_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護_r_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要介護5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtその他, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_見出し1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_c_初回, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt初回, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt紹介, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_c_紹介, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt継続, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_c_継続, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt認定済み, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_r_認定済, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt_r_申請中, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt申請中, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要支援_r_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要支援1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要支援_r_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt要支援2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Label1, Me.txt利用者, Me.Label3, Me.lbl生年月日, Me.Label4, Me.txt住所, Me.Line2, Me.Label2, Me.lbl作成者, Me.Label6, Me.lbl被保険者番号, Me.Line3, Me.Label8, Me.txt事業所名, Me.txt事業所住所, Me.Line4, Me.Label5, Me.lbl計画書変更日, Me.Label9, Me.lbl計画書作成日, Me.Line5, Me.Label7, Me.lbl認定日, Me.Label12, Me.lbl認定有効日_開始, Me.lbl認定有効日_終了, Me.Label15, Me.txt要介護状態区分, Me.Shape1, Me.txt要介護1, Me.TextBox20, Me.Shape3, Me.txt生活援護_c_1, Me.TextBox22, Me.txt生活援護_c_2, Me.TextBox24, Me.txt生活援護_c_3, Me.TextBox26, Me.txt要介護_r_1, Me.txt要介護_r_2, Me.txt要介護2, Me.txt要介護_r_3, Me.txt要介護3, Me.txt要介護_r_4, Me.txt要介護4, Me.txt要介護_r_5, Me.txt要介護5, Me.txtその他, Me.txtH_見出し2, Me.txtH_タイトル, Me.txtH_作成年月日, Me.txtH_見出し1, Me.s_介護利用状況, Me.txt_c_初回, Me.txt初回, Me.txt紹介, Me.txt_c_紹介, Me.txt継続, Me.txt_c_継続, Me.s_区分認定状況, Me.txt認定済み, Me.txt_r_認定済, Me.txt_r_申請中, Me.txt申請中, Me.txt要支援_r_1, Me.txt要支援1, Me.txt要支援_r_2, Me.txt要支援2, Me.Label10, Me.lineSr_開始位置})
        Me.Detail.Height = 3.248032!
        Me.Detail.Name = "Detail"
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0.7874016!
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.141732!
        Me.Line1.Width = 9.960629!
        Me.Line1.X1 = 0.7874016!
        Me.Line1.X2 = 10.74803!
        Me.Line1.Y1 = 1.141732!
        Me.Line1.Y2 = 1.141732!
        '
        'Label1
        '
        Me.Label1.Height = 0.1574803!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.7874016!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = ""
        Me.Label1.Text = "利用者名"
        Me.Label1.Top = 0.984252!
        Me.Label1.Width = 0.7086614!
        '
        'txt利用者
        '
        Me.txt利用者.Height = 0.3149605!
        Me.txt利用者.HyperLink = Nothing
        Me.txt利用者.Left = 1.496063!
        Me.txt利用者.Name = "txt利用者"
        Me.txt利用者.Style = "font-size: 9.75pt; vertical-align: bottom; ddo-char-set: 128"
        Me.txt利用者.Text = Nothing
        Me.txt利用者.Top = 0.8267717!
        Me.txt利用者.Width = 1.834646!
        '
        'Label3
        '
        Me.Label3.Height = 0.1574803!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.629921!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "生年月日"
        Me.Label3.Top = 0.984252!
        Me.Label3.Width = 0.7086614!
        '
        'lbl生年月日
        '
        Me.lbl生年月日.Height = 0.1574803!
        Me.lbl生年月日.HyperLink = Nothing
        Me.lbl生年月日.Left = 4.338583!
        Me.lbl生年月日.Name = "lbl生年月日"
        Me.lbl生年月日.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl生年月日.Text = ""
        Me.lbl生年月日.Top = 0.984252!
        Me.lbl生年月日.Width = 1.141732!
        '
        'Label4
        '
        Me.Label4.Height = 0.1574803!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.550394!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "住所"
        Me.Label4.Top = 0.984252!
        Me.Label4.Width = 0.3937011!
        '
        'txt住所
        '
        Me.txt住所.Height = 0.3149606!
        Me.txt住所.HyperLink = Nothing
        Me.txt住所.Left = 5.984252!
        Me.txt住所.LineSpacing = 1.0!
        Me.txt住所.Name = "txt住所"
        Me.txt住所.Style = "vertical-align: bottom"
        Me.txt住所.Text = Nothing
        Me.txt住所.Top = 0.8267717!
        Me.txt住所.Width = 4.744488!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0.7874016!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.496063!
        Me.Line2.Width = 9.960629!
        Me.Line2.X1 = 0.7874016!
        Me.Line2.X2 = 10.74803!
        Me.Line2.Y1 = 1.496063!
        Me.Line2.Y2 = 1.496063!
        '
        'Label2
        '
        Me.Label2.Height = 0.1574803!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.7874016!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "居宅サービス計画作成者氏名"
        Me.Label2.Top = 1.338583!
        Me.Label2.Width = 1.889764!
        '
        'lbl作成者
        '
        Me.lbl作成者.Height = 0.1574803!
        Me.lbl作成者.HyperLink = Nothing
        Me.lbl作成者.Left = 2.677166!
        Me.lbl作成者.Name = "lbl作成者"
        Me.lbl作成者.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl作成者.Text = ""
        Me.lbl作成者.Top = 1.338583!
        Me.lbl作成者.Width = 1.968504!
        '
        'Label6
        '
        Me.Label6.Height = 0.1574803!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.07874!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "被保険者番号"
        Me.Label6.Top = 1.338583!
        Me.Label6.Width = 0.9448819!
        '
        'lbl被保険者番号
        '
        Me.lbl被保険者番号.Height = 0.1574803!
        Me.lbl被保険者番号.HyperLink = Nothing
        Me.lbl被保険者番号.Left = 6.023623!
        Me.lbl被保険者番号.Name = "lbl被保険者番号"
        Me.lbl被保険者番号.Style = ""
        Me.lbl被保険者番号.Text = ""
        Me.lbl被保険者番号.Top = 1.338583!
        Me.lbl被保険者番号.Width = 1.377952!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0.7881891!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.850394!
        Me.Line3.Width = 9.960631!
        Me.Line3.X1 = 0.7881891!
        Me.Line3.X2 = 10.74882!
        Me.Line3.Y1 = 1.850394!
        Me.Line3.Y2 = 1.850394!
        '
        'Label8
        '
        Me.Label8.Height = 0.1574803!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.7881891!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "居宅介護支援事業者・事業所及び所在地"
        Me.Label8.Top = 1.692914!
        Me.Label8.Width = 2.677166!
        '
        'txt事業所名
        '
        Me.txt事業所名.Height = 0.3149606!
        Me.txt事業所名.HyperLink = Nothing
        Me.txt事業所名.Left = 3.465354!
        Me.txt事業所名.LineSpacing = 1.0!
        Me.txt事業所名.Name = "txt事業所名"
        Me.txt事業所名.Style = "font-size: 12pt; vertical-align: top; ddo-char-set: 1"
        Me.txt事業所名.Text = Nothing
        Me.txt事業所名.Top = 1.535433!
        Me.txt事業所名.Width = 3.731497!
        '
        'txt事業所住所
        '
        Me.txt事業所住所.Height = 0.3149606!
        Me.txt事業所住所.HyperLink = Nothing
        Me.txt事業所住所.Left = 7.224803!
        Me.txt事業所住所.LineSpacing = 1.0!
        Me.txt事業所住所.Name = "txt事業所住所"
        Me.txt事業所住所.Style = "vertical-align: top"
        Me.txt事業所住所.Text = Nothing
        Me.txt事業所住所.Top = 1.535433!
        Me.txt事業所住所.Width = 3.503937!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0.7874016!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 2.125984!
        Me.Line4.Width = 9.960629!
        Me.Line4.X1 = 0.7874016!
        Me.Line4.X2 = 10.74803!
        Me.Line4.Y1 = 2.125984!
        Me.Line4.Y2 = 2.125984!
        '
        'Label5
        '
        Me.Label5.Height = 0.1574803!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.7874016!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "居宅サービス計画作成（変更）日："
        Me.Label5.Top = 1.968504!
        Me.Label5.Width = 2.362205!
        '
        'lbl計画書変更日
        '
        Me.lbl計画書変更日.Height = 0.1574803!
        Me.lbl計画書変更日.HyperLink = Nothing
        Me.lbl計画書変更日.Left = 3.149606!
        Me.lbl計画書変更日.Name = "lbl計画書変更日"
        Me.lbl計画書変更日.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl計画書変更日.Text = ""
        Me.lbl計画書変更日.Top = 1.968504!
        Me.lbl計画書変更日.Width = 1.299212!
        '
        'Label9
        '
        Me.Label9.Height = 0.1574803!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.84252!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "初回居宅サービス計画作成日："
        Me.Label9.Top = 1.968504!
        Me.Label9.Width = 2.086614!
        '
        'lbl計画書作成日
        '
        Me.lbl計画書作成日.Height = 0.1574803!
        Me.lbl計画書作成日.HyperLink = Nothing
        Me.lbl計画書作成日.Left = 6.929134!
        Me.lbl計画書作成日.Name = "lbl計画書作成日"
        Me.lbl計画書作成日.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl計画書作成日.Text = ""
        Me.lbl計画書作成日.Top = 1.968504!
        Me.lbl計画書作成日.Width = 1.299212!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 0.7874017!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 2.401575!
        Me.Line5.Width = 9.960629!
        Me.Line5.X1 = 0.7874017!
        Me.Line5.X2 = 10.74803!
        Me.Line5.Y1 = 2.401575!
        Me.Line5.Y2 = 2.401575!
        '
        'Label7
        '
        Me.Label7.Height = 0.1574803!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.7874017!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = "認定日："
        Me.Label7.Top = 2.244095!
        Me.Label7.Width = 0.7086614!
        '
        'lbl認定日
        '
        Me.lbl認定日.Height = 0.1574803!
        Me.lbl認定日.HyperLink = Nothing
        Me.lbl認定日.Left = 1.496063!
        Me.lbl認定日.Name = "lbl認定日"
        Me.lbl認定日.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl認定日.Text = ""
        Me.lbl認定日.Top = 2.244095!
        Me.lbl認定日.Width = 1.299212!
        '
        'Label12
        '
        Me.Label12.Height = 0.1574803!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 3.543307!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label12.Text = "認定の有効期間"
        Me.Label12.Top = 2.244095!
        Me.Label12.Width = 1.102362!
        '
        'lbl認定有効日_開始
        '
        Me.lbl認定有効日_開始.Height = 0.1574803!
        Me.lbl認定有効日_開始.HyperLink = Nothing
        Me.lbl認定有効日_開始.Left = 4.84252!
        Me.lbl認定有効日_開始.Name = "lbl認定有効日_開始"
        Me.lbl認定有効日_開始.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl認定有効日_開始.Text = ""
        Me.lbl認定有効日_開始.Top = 2.244095!
        Me.lbl認定有効日_開始.Width = 1.299212!
        '
        'lbl認定有効日_終了
        '
        Me.lbl認定有効日_終了.Height = 0.1574803!
        Me.lbl認定有効日_終了.HyperLink = Nothing
        Me.lbl認定有効日_終了.Left = 6.377953!
        Me.lbl認定有効日_終了.Name = "lbl認定有効日_終了"
        Me.lbl認定有効日_終了.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.lbl認定有効日_終了.Text = ""
        Me.lbl認定有効日_終了.Top = 2.244095!
        Me.lbl認定有効日_終了.Width = 1.299212!
        '
        'Label15
        '
        Me.Label15.Height = 0.1574803!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 6.141733!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label15.Text = "～"
        Me.Label15.Top = 2.244095!
        Me.Label15.Width = 0.2362205!
        '
        'txt要介護状態区分
        '
        Me.txt要介護状態区分.Height = 0.2755905!
        Me.txt要介護状態区分.Left = 0.7874016!
        Me.txt要介護状態区分.Name = "txt要介護状態区分"
        Me.txt要介護状態区分.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.txt要介護状態区分.Text = "要介護状態区分"
        Me.txt要介護状態区分.Top = 2.519685!
        Me.txt要介護状態区分.Width = 1.574803!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.2755905!
        Me.Shape1.Left = 2.362205!
        Me.Shape1.LineWeight = 0.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Top = 2.519685!
        Me.Shape1.Width = 8.377954!
        '
        'txt要介護1
        '
        Me.txt要介護1.Height = 0.2755905!
        Me.txt要介護1.Left = 4.630709!
        Me.txt要介護1.Name = "txt要介護1"
        Me.txt要介護1.Style = "vertical-align: middle"
        Me.txt要介護1.Text = "要介護１"
        Me.txt要介護1.Top = 2.519685!
        Me.txt要介護1.Width = 0.7874016!
        '
        'TextBox20
        '
        Me.TextBox20.CanGrow = False
        Me.TextBox20.Height = 0.3543307!
        Me.TextBox20.Left = 0.7874016!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 1)
        Me.TextBox20.Text = "生活援助中心型" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "の算定理由"
        Me.TextBox20.Top = 2.877953!
        Me.TextBox20.Width = 1.574803!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.3543307!
        Me.Shape3.Left = 2.362205!
        Me.Shape3.LineWeight = 0.0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape3.Top = 2.877952!
        Me.Shape3.Width = 8.377954!
        '
        'txt生活援護_c_1
        '
        Me.txt生活援護_c_1.CanGrow = False
        Me.txt生活援護_c_1.Height = 0.3543309!
        Me.txt生活援護_c_1.Left = 2.480315!
        Me.txt生活援護_c_1.Name = "txt生活援護_c_1"
        Me.txt生活援護_c_1.Style = "text-align: center; vertical-align: middle"
        Me.txt生活援護_c_1.Text = "□"
        Me.txt生活援護_c_1.Top = 2.877953!
        Me.txt生活援護_c_1.Width = 0.1968503!
        '
        'TextBox22
        '
        Me.TextBox22.CanGrow = False
        Me.TextBox22.Height = 0.3543309!
        Me.TextBox22.Left = 2.677166!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Style = "vertical-align: middle"
        Me.TextBox22.Text = "１．一人暮らし"
        Me.TextBox22.Top = 2.877953!
        Me.TextBox22.Width = 1.102362!
        '
        'txt生活援護_c_2
        '
        Me.txt生活援護_c_2.CanGrow = False
        Me.txt生活援護_c_2.Height = 0.3543309!
        Me.txt生活援護_c_2.Left = 3.779528!
        Me.txt生活援護_c_2.Name = "txt生活援護_c_2"
        Me.txt生活援護_c_2.Style = "text-align: center; vertical-align: middle"
        Me.txt生活援護_c_2.Text = "□"
        Me.txt生活援護_c_2.Top = 2.877953!
        Me.txt生活援護_c_2.Width = 0.1968503!
        '
        'TextBox24
        '
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Height = 0.3543307!
        Me.TextBox24.Left = 3.976378!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "vertical-align: middle"
        Me.TextBox24.Text = "２．家族などの障害、疾病"
        Me.TextBox24.Top = 2.877953!
        Me.TextBox24.Width = 1.811024!
        '
        'txt生活援護_c_3
        '
        Me.txt生活援護_c_3.CanGrow = False
        Me.txt生活援護_c_3.Height = 0.3543309!
        Me.txt生活援護_c_3.Left = 5.787402!
        Me.txt生活援護_c_3.Name = "txt生活援護_c_3"
        Me.txt生活援護_c_3.Style = "text-align: center; vertical-align: middle"
        Me.txt生活援護_c_3.Text = "□"
        Me.txt生活援護_c_3.Top = 2.877953!
        Me.txt生活援護_c_3.Width = 0.1968503!
        '
        'TextBox26
        '
        Me.TextBox26.CanGrow = False
        Me.TextBox26.Height = 0.3622047!
        Me.TextBox26.Left = 5.984252!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "vertical-align: middle"
        Me.TextBox26.Text = "３．その他"
        Me.TextBox26.Top = 2.877953!
        Me.TextBox26.Width = 0.8267716!
        '
        'txt要介護_r_1
        '
        Me.txt要介護_r_1.CanGrow = False
        Me.txt要介護_r_1.Height = 0.2755904!
        Me.txt要介護_r_1.Left = 4.433859!
        Me.txt要介護_r_1.Name = "txt要介護_r_1"
        Me.txt要介護_r_1.Style = "text-align: center; vertical-align: middle"
        Me.txt要介護_r_1.Text = "○"
        Me.txt要介護_r_1.Top = 2.519685!
        Me.txt要介護_r_1.Width = 0.1968503!
        '
        'txt要介護_r_2
        '
        Me.txt要介護_r_2.CanGrow = False
        Me.txt要介護_r_2.Height = 0.2755904!
        Me.txt要介護_r_2.Left = 5.418111!
        Me.txt要介護_r_2.Name = "txt要介護_r_2"
        Me.txt要介護_r_2.Style = "text-align: center; vertical-align: middle"
        Me.txt要介護_r_2.Text = "○"
        Me.txt要介護_r_2.Top = 2.519685!
        Me.txt要介護_r_2.Width = 0.1968503!
        '
        'txt要介護2
        '
        Me.txt要介護2.Height = 0.2755905!
        Me.txt要介護2.Left = 5.61496!
        Me.txt要介護2.Name = "txt要介護2"
        Me.txt要介護2.Style = "vertical-align: middle"
        Me.txt要介護2.Text = "要介護２"
        Me.txt要介護2.Top = 2.519685!
        Me.txt要介護2.Width = 0.7874014!
        '
        'txt要介護_r_3
        '
        Me.txt要介護_r_3.CanGrow = False
        Me.txt要介護_r_3.Height = 0.2755904!
        Me.txt要介護_r_3.Left = 6.402363!
        Me.txt要介護_r_3.Name = "txt要介護_r_3"
        Me.txt要介護_r_3.Style = "text-align: center; vertical-align: middle"
        Me.txt要介護_r_3.Text = "○"
        Me.txt要介護_r_3.Top = 2.519685!
        Me.txt要介護_r_3.Width = 0.1968503!
        '
        'txt要介護3
        '
        Me.txt要介護3.Height = 0.2755905!
        Me.txt要介護3.Left = 6.599212!
        Me.txt要介護3.Name = "txt要介護3"
        Me.txt要介護3.Style = "vertical-align: middle"
        Me.txt要介護3.Text = "要介護３"
        Me.txt要介護3.Top = 2.519685!
        Me.txt要介護3.Width = 0.7874014!
        '
        'txt要介護_r_4
        '
        Me.txt要介護_r_4.CanGrow = False
        Me.txt要介護_r_4.Height = 0.2755904!
        Me.txt要介護_r_4.Left = 7.386616!
        Me.txt要介護_r_4.Name = "txt要介護_r_4"
        Me.txt要介護_r_4.Style = "text-align: center; vertical-align: middle"
        Me.txt要介護_r_4.Text = "○"
        Me.txt要介護_r_4.Top = 2.519685!
        Me.txt要介護_r_4.Width = 0.1968503!
        '
        'txt要介護4
        '
        Me.txt要介護4.Height = 0.2755905!
        Me.txt要介護4.Left = 7.583464!
        Me.txt要介護4.Name = "txt要介護4"
        Me.txt要介護4.Style = "vertical-align: middle"
        Me.txt要介護4.Text = "要介護４"
        Me.txt要介護4.Top = 2.519685!
        Me.txt要介護4.Width = 0.7874014!
        '
        'txt要介護_r_5
        '
        Me.txt要介護_r_5.CanGrow = False
        Me.txt要介護_r_5.Height = 0.2755904!
        Me.txt要介護_r_5.Left = 8.370868!
        Me.txt要介護_r_5.Name = "txt要介護_r_5"
        Me.txt要介護_r_5.Style = "text-align: center; vertical-align: middle"
        Me.txt要介護_r_5.Text = "○"
        Me.txt要介護_r_5.Top = 2.519685!
        Me.txt要介護_r_5.Width = 0.1968503!
        '
        'txt要介護5
        '
        Me.txt要介護5.Height = 0.2755905!
        Me.txt要介護5.Left = 8.567718!
        Me.txt要介護5.Name = "txt要介護5"
        Me.txt要介護5.Style = "vertical-align: middle"
        Me.txt要介護5.Text = "要介護５"
        Me.txt要介護5.Top = 2.519685!
        Me.txt要介護5.Width = 0.7874014!
        '
        'txtその他
        '
        Me.txtその他.CanGrow = False
        Me.txtその他.Height = 0.1574803!
        Me.txtその他.Left = 6.811023!
        Me.txtその他.Name = "txtその他"
        Me.txtその他.Style = "vertical-align: top"
        Me.txtその他.Text = Nothing
        Me.txtその他.Top = 2.956694!
        Me.txtその他.Width = 3.897639!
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
        Me.txtH_タイトル.Style = "font-family: ＭＳ ゴシック; font-size: 15.75pt; text-align: center; vertical-align: mi" &
    "ddle; ddo-char-set: 128"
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
        Me.txtH_作成年月日.Left = 8.563386!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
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
        Me.txtH_見出し1.Left = 0.01023622!
        Me.txtH_見出し1.Name = "txtH_見出し1"
        Me.txtH_見出し1.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txtH_見出し1.Text = Nothing
        Me.txtH_見出し1.Top = 0.1496063!
        Me.txtH_見出し1.Width = 0.7874014!
        '
        's_介護利用状況
        '
        Me.s_介護利用状況.Height = 0.1968504!
        Me.s_介護利用状況.Left = 7.0!
        Me.s_介護利用状況.Name = "s_介護利用状況"
        Me.s_介護利用状況.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_介護利用状況.Top = 0.5905512!
        Me.s_介護利用状況.Width = 1.771654!
        '
        'txt_c_初回
        '
        Me.txt_c_初回.Height = 0.1968504!
        Me.txt_c_初回.Left = 7.0!
        Me.txt_c_初回.Name = "txt_c_初回"
        Me.txt_c_初回.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txt_c_初回.Text = "□"
        Me.txt_c_初回.Top = 0.5905512!
        Me.txt_c_初回.Width = 0.1968504!
        '
        'txt初回
        '
        Me.txt初回.Height = 0.1968504!
        Me.txt初回.Left = 7.196847!
        Me.txt初回.Name = "txt初回"
        Me.txt初回.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: midd" &
    "le"
        Me.txt初回.Text = "初回"
        Me.txt初回.Top = 0.5905512!
        Me.txt初回.Width = 0.3937007!
        '
        'txt紹介
        '
        Me.txt紹介.Height = 0.1968504!
        Me.txt紹介.Left = 7.787404!
        Me.txt紹介.Name = "txt紹介"
        Me.txt紹介.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: midd" &
    "le"
        Me.txt紹介.Text = "紹介"
        Me.txt紹介.Top = 0.5905512!
        Me.txt紹介.Width = 0.3937007!
        '
        'txt_c_紹介
        '
        Me.txt_c_紹介.Height = 0.1968504!
        Me.txt_c_紹介.Left = 7.590549!
        Me.txt_c_紹介.Name = "txt_c_紹介"
        Me.txt_c_紹介.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txt_c_紹介.Text = "□"
        Me.txt_c_紹介.Top = 0.5905512!
        Me.txt_c_紹介.Width = 0.1968504!
        '
        'txt継続
        '
        Me.txt継続.Height = 0.1968504!
        Me.txt継続.Left = 8.377951!
        Me.txt継続.Name = "txt継続"
        Me.txt継続.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: midd" &
    "le"
        Me.txt継続.Text = "継続"
        Me.txt継続.Top = 0.5905512!
        Me.txt継続.Width = 0.3937007!
        '
        'txt_c_継続
        '
        Me.txt_c_継続.Height = 0.1968504!
        Me.txt_c_継続.Left = 8.181105!
        Me.txt_c_継続.Name = "txt_c_継続"
        Me.txt_c_継続.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mi" &
    "ddle"
        Me.txt_c_継続.Text = "□"
        Me.txt_c_継続.Top = 0.5905512!
        Me.txt_c_継続.Width = 0.1968504!
        '
        's_区分認定状況
        '
        Me.s_区分認定状況.Height = 0.1968504!
        Me.s_区分認定状況.Left = 9.153936!
        Me.s_区分認定状況.Name = "s_区分認定状況"
        Me.s_区分認定状況.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.s_区分認定状況.Top = 0.5905513!
        Me.s_区分認定状況.Width = 1.574804!
        '
        'txt認定済み
        '
        Me.txt認定済み.Height = 0.1968504!
        Me.txt認定済み.Left = 9.350784!
        Me.txt認定済み.Name = "txt認定済み"
        Me.txt認定済み.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: mid" &
    "dle"
        Me.txt認定済み.Text = "認定済"
        Me.txt認定済み.Top = 0.5905513!
        Me.txt認定済み.Width = 0.5905511!
        '
        'txt_r_認定済
        '
        Me.txt_r_認定済.Height = 0.1968504!
        Me.txt_r_認定済.Left = 9.153931!
        Me.txt_r_認定済.Name = "txt_r_認定済"
        Me.txt_r_認定済.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mid" &
    "dle"
        Me.txt_r_認定済.Text = "○"
        Me.txt_r_認定済.Top = 0.5905513!
        Me.txt_r_認定済.Width = 0.1968504!
        '
        'txt_r_申請中
        '
        Me.txt_r_申請中.Height = 0.1968504!
        Me.txt_r_申請中.Left = 9.941332!
        Me.txt_r_申請中.Name = "txt_r_申請中"
        Me.txt_r_申請中.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-align: mid" &
    "dle"
        Me.txt_r_申請中.Text = "○"
        Me.txt_r_申請中.Top = 0.5905513!
        Me.txt_r_申請中.Width = 0.1968504!
        '
        'txt申請中
        '
        Me.txt申請中.Height = 0.1968504!
        Me.txt申請中.Left = 10.13819!
        Me.txt申請中.Name = "txt申請中"
        Me.txt申請中.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: left; vertical-align: mid" &
    "dle"
        Me.txt申請中.Text = "申請中"
        Me.txt申請中.Top = 0.5905513!
        Me.txt申請中.Width = 0.5905511!
        '
        'txt要支援_r_1
        '
        Me.txt要支援_r_1.CanGrow = False
        Me.txt要支援_r_1.Height = 0.2755904!
        Me.txt要支援_r_1.Left = 2.465355!
        Me.txt要支援_r_1.Name = "txt要支援_r_1"
        Me.txt要支援_r_1.Style = "text-align: center; vertical-align: middle"
        Me.txt要支援_r_1.Text = "○"
        Me.txt要支援_r_1.Top = 2.519685!
        Me.txt要支援_r_1.Width = 0.1968503!
        '
        'txt要支援1
        '
        Me.txt要支援1.Height = 0.2755905!
        Me.txt要支援1.Left = 2.662206!
        Me.txt要支援1.Name = "txt要支援1"
        Me.txt要支援1.Style = "vertical-align: middle"
        Me.txt要支援1.Text = "要支援１"
        Me.txt要支援1.Top = 2.519685!
        Me.txt要支援1.Width = 0.7874014!
        '
        'txt要支援_r_2
        '
        Me.txt要支援_r_2.CanGrow = False
        Me.txt要支援_r_2.Height = 0.2755904!
        Me.txt要支援_r_2.Left = 3.449607!
        Me.txt要支援_r_2.Name = "txt要支援_r_2"
        Me.txt要支援_r_2.Style = "text-align: center; vertical-align: middle"
        Me.txt要支援_r_2.Text = "○"
        Me.txt要支援_r_2.Top = 2.519685!
        Me.txt要支援_r_2.Width = 0.1968503!
        '
        'txt要支援2
        '
        Me.txt要支援2.Height = 0.2755905!
        Me.txt要支援2.Left = 3.646456!
        Me.txt要支援2.Name = "txt要支援2"
        Me.txt要支援2.Style = "vertical-align: middle"
        Me.txt要支援2.Text = "要支援２"
        Me.txt要支援2.Top = 2.519685!
        Me.txt要支援2.Width = 0.7874014!
        '
        'Label10
        '
        Me.Label10.Height = 0.1574803!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 3.330709!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; ddo-char-set: 128"
        Me.Label10.Text = "様"
        Me.Label10.Top = 0.984252!
        Me.Label10.Width = 0.1952755!
        '
        'lineSr_開始位置
        '
        Me.lineSr_開始位置.Height = 0!
        Me.lineSr_開始位置.Left = 0.7874016!
        Me.lineSr_開始位置.LineWeight = 1.0!
        Me.lineSr_開始位置.Name = "lineSr_開始位置"
        Me.lineSr_開始位置.Top = 2.874016!
        Me.lineSr_開始位置.Visible = False
        Me.lineSr_開始位置.Width = 9.960629!
        Me.lineSr_開始位置.X1 = 0.7874016!
        Me.lineSr_開始位置.X2 = 10.74803!
        Me.lineSr_開始位置.Y1 = 2.874016!
        Me.lineSr_開始位置.Y2 = 2.874016!
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.sr_同意欄})
        Me.PageFooter1.Height = 0.2362205!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.CanGrow = False
        Me.Txt現在ページ.Height = 0.2165354!
        Me.Txt現在ページ.Left = 10.12717!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: bottom"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 0.01968504!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.CanGrow = False
        Me.Txtスラッシュ.Height = 0.2165354!
        Me.Txtスラッシュ.Left = 10.33584!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: bottom"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.01968504!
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
        Me.Txt最大ページ.Top = 0.01968504!
        Me.Txt最大ページ.Width = 0.2086614!
        '
        'sr_同意欄
        '
        Me.sr_同意欄.CloseBorder = False
        Me.sr_同意欄.Height = 0.007874014!
        Me.sr_同意欄.Left = 0.7559055!
        Me.sr_同意欄.Name = "sr_同意欄"
        Me.sr_同意欄.Report = Nothing
        Me.sr_同意欄.ReportName = "sr_同意欄"
        Me.sr_同意欄.Top = 0.0!
        Me.sr_同意欄.Width = 9.992126!
        '
        'rpt居宅サービス計画書1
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
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color" &
            ": Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl生年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl作成者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl被保険者番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt事業所名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt事業所住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl計画書変更日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl計画書作成日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定有効日_開始, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl認定有効日_終了, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護状態区分, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt生活援護_c_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt生活援護_c_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt生活援護_c_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護_r_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護_r_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護_r_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護_r_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護_r_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要介護5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtその他, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_見出し1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_c_初回, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt初回, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt紹介, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_c_紹介, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt継続, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_c_継続, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt認定済み, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_r_認定済, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt_r_申請中, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt申請中, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要支援_r_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要支援1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要支援_r_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt要支援2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl生年月日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl被保険者番号 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl計画書変更日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl計画書作成日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定日 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定有効日_開始 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl認定有効日_終了 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt要介護状態区分 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt要介護1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護_r_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護_r_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護_r_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護_r_4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護_r_5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要介護5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_見出し2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_タイトル As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_作成年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtH_見出し1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents s_介護利用状況 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt_c_初回 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt初回 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt紹介 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt_c_紹介 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt継続 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt_c_継続 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents s_区分認定状況 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents txt認定済 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt_r_認定済 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt_r_申請中 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt申請中 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt認定済み As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要支援_r_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要支援1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要支援_r_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt要支援2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生活援護_c_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生活援護_c_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生活援護_c_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtその他 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lbl作成者 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt利用者 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt事業所名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt事業所住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Txt現在ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txtスラッシュ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt最大ページ As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lineSr_開始位置 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents sr_同意欄 As GrapeCity.ActiveReports.SectionReportModel.SubReport

#End Region
End Class
