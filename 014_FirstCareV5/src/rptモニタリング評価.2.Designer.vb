Partial Public Class rptモニタリング評価
    Inherits BelriTix.AbstractRptFc標準フォーマット_縦_HF無し

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptモニタリング評価))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Txtヘッダ中央 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtH_作成年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt被保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt様 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実施日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.sr_サービスの実施状況 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.sr_目標別評価 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txtサービスの満足度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtT考察 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt考察 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblサービスの満足度_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblサービスの満足度_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblサービスの満足度_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt新しいニーズ変化状況2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt考察2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl再アセスメントの必要性_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl再アセスメントの必要性_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl連絡調整の必要性_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl連絡調整の必要性_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtT考察2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtプラン変更の必要性 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblプラン変更の必要性_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblプラン変更の必要性_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH変化項目 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtH変化状況内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt本人 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt家族 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt身体状況の変化 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt身体状況の変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt本人変化内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神状況の変化 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神状況の変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt介護環境の変化 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt介護環境の変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt家族変化内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt介護負担の変化 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt介護負担の変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt生活環境の変化 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt生活環境の変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt生活環境の変化内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt新しいニーズ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt新しいニーズ変化状況 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt新しいニーズ変化内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl身体状況の変化_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl身体状況の変化_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl精神状況の変化_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl精神状況の変化_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護環境の変化_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護環境の変化_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護負担の変化_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護負担の変化_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl生活環境の変化_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl生活環境の変化_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl新しいニーズ_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl新しいニーズ_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl身体状況の変化_2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl身体状況の変化_2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl精神状況の変化_2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl精神状況の変化_2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護環境の変化_2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護環境の変化_2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護負担の変化_2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl介護負担の変化_2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl生活環境の変化_2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl生活環境の変化_2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Txt現在ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtスラッシュ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt最大ページ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフッタ左 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt被保険者番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt様, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt実施日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtサービスの満足度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT考察, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt考察, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblサービスの満足度_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblサービスの満足度_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblサービスの満足度_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt新しいニーズ変化状況2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt考察2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl再アセスメントの必要性_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl再アセスメントの必要性_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl連絡調整の必要性_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl連絡調整の必要性_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT考察2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtプラン変更の必要性, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblプラン変更の必要性_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblプラン変更の必要性_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH変化項目, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtH変化状況内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt本人, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt家族, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt身体状況の変化, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt身体状況の変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt本人変化内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt精神状況の変化, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt精神状況の変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt介護環境の変化, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt介護環境の変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt家族変化内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt介護負担の変化, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt介護負担の変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt生活環境の変化, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt生活環境の変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt生活環境の変化内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt新しいニーズ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt新しいニーズ変化状況, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt新しいニーズ変化内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl身体状況の変化_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl身体状況の変化_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl精神状況の変化_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl精神状況の変化_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護環境の変化_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護環境の変化_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護負担の変化_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護負担の変化_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl生活環境の変化_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl生活環境の変化_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl新しいニーズ_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl新しいニーズ_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl身体状況の変化_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl身体状況の変化_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl精神状況の変化_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl精神状況の変化_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護環境の変化_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護環境の変化_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護負担の変化_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl介護負担の変化_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl生活環境の変化_2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl生活環境の変化_2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txtヘッダ中央, Me.Line1, Me.txtH_作成年月日, Me.txt被保険者番号, Me.txt利用者, Me.TextBox1, Me.TextBox2, Me.txt様, Me.txt実施日})
        Me.PageHeader.Height = 0.7916667!
        Me.PageHeader.Name = "PageHeader"
        '
        'Txtヘッダ中央
        '
        Me.Txtヘッダ中央.Height = 0.2362205!
        Me.Txtヘッダ中央.Left = 0.1051181!
        Me.Txtヘッダ中央.Name = "Txtヘッダ中央"
        Me.Txtヘッダ中央.Style = "font-size: 15pt; font-weight: bold; text-align: center; text-decoration: none; ver" &
    "tical-align: top; ddo-char-set: 1"
        Me.Txtヘッダ中央.Text = "モニタリング＆評価"
        Me.Txtヘッダ中央.Top = 0.2755905!
        Me.Txtヘッダ中央.Width = 6.877953!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 2.46063!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.5118111!
        Me.Line1.Width = 2.26378!
        Me.Line1.X1 = 2.46063!
        Me.Line1.X2 = 4.72441!
        Me.Line1.Y1 = 0.5118111!
        Me.Line1.Y2 = 0.5118111!
        '
        'txtH_作成年月日
        '
        Me.txtH_作成年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH_作成年月日.Height = 0.1968504!
        Me.txtH_作成年月日.Left = 4.88189!
        Me.txtH_作成年月日.Name = "txtH_作成年月日"
        Me.txtH_作成年月日.Style = "font-family: ＭＳ ゴシック; font-size: 9.75pt; text-align: center; vertical-ali" &
    "gn: middle"
        Me.txtH_作成年月日.Text = Nothing
        Me.txtH_作成年月日.Top = 0.07874016!
        Me.txtH_作成年月日.Width = 2.165354!
        '
        'txt被保険者番号
        '
        Me.txt被保険者番号.Height = 0.1968504!
        Me.txt被保険者番号.Left = 0.9271654!
        Me.txt被保険者番号.Name = "txt被保険者番号"
        Me.txt被保険者番号.Style = "font-size: 8.2pt; vertical-align: bottom; ddo-char-set: 1"
        Me.txt被保険者番号.Text = Nothing
        Me.txt被保険者番号.Top = 0.3543307!
        Me.txt被保険者番号.Width = 2.087008!
        '
        'txt利用者
        '
        Me.txt利用者.Height = 0.1968504!
        Me.txt利用者.Left = 0.9271654!
        Me.txt利用者.Name = "txt利用者"
        Me.txt利用者.Style = "vertical-align: bottom"
        Me.txt利用者.Text = Nothing
        Me.txt利用者.Top = 0.5511811!
        Me.txt利用者.Width = 3.797244!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.1968504!
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8.2pt; vertical-align: bottom; ddo-char-set: 1"
        Me.TextBox1.Text = " 利用者名　　："
        Me.TextBox1.Top = 0.5511811!
        Me.TextBox1.Width = 0.9055118!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.1968504!
        Me.TextBox2.Left = 0.0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 8.2pt; text-align: left; vertical-align: bottom; ddo-char-set: 1"
        Me.TextBox2.Text = " 被保険者番号："
        Me.TextBox2.Top = 0.3543307!
        Me.TextBox2.Width = 0.9055118!
        '
        'txt様
        '
        Me.txt様.Height = 0.1968504!
        Me.txt様.Left = 2.181103!
        Me.txt様.Name = "txt様"
        Me.txt様.Style = "vertical-align: bottom"
        Me.txt様.Text = "様"
        Me.txt様.Top = 0.5511811!
        Me.txt様.Width = 0.2362205!
        '
        'txt実施日
        '
        Me.txt実施日.Height = 0.1771654!
        Me.txt実施日.Left = 4.985434!
        Me.txt実施日.Name = "txt実施日"
        Me.txt実施日.Style = "text-align: right; vertical-align: bottom"
        Me.txt実施日.Top = 0.5614173!
        Me.txt実施日.Width = 2.042126!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.sr_サービスの実施状況, Me.sr_目標別評価, Me.txtサービスの満足度, Me.txtT考察, Me.TextBox6, Me.txt考察, Me.TextBox3, Me.lblサービスの満足度_1, Me.lblサービスの満足度_2, Me.lblサービスの満足度_3, Me.TextBox4, Me.txt新しいニーズ変化状況2, Me.TextBox5, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.txt考察2, Me.lbl再アセスメントの必要性_1, Me.lbl再アセスメントの必要性_2, Me.lbl連絡調整の必要性_1, Me.lbl連絡調整の必要性_2, Me.txtT考察2, Me.txtプラン変更の必要性, Me.lblプラン変更の必要性_1, Me.lblプラン変更の必要性_2, Me.TextBox10, Me.txtH変化項目, Me.txtH変化状況内容, Me.txt本人, Me.txt家族, Me.txt身体状況の変化, Me.txt身体状況の変化状況, Me.txt本人変化内容, Me.txt精神状況の変化, Me.txt精神状況の変化状況, Me.txt介護環境の変化, Me.txt介護環境の変化状況, Me.txt家族変化内容, Me.txt介護負担の変化, Me.txt介護負担の変化状況, Me.txt生活環境の変化, Me.txt生活環境の変化状況, Me.txt生活環境の変化内容, Me.txt新しいニーズ, Me.txt新しいニーズ変化状況, Me.txt新しいニーズ変化内容, Me.lbl身体状況の変化_1, Me.lbl身体状況の変化_2, Me.lbl精神状況の変化_1, Me.lbl精神状況の変化_2, Me.lbl介護環境の変化_1, Me.lbl介護環境の変化_2, Me.lbl介護負担の変化_1, Me.lbl介護負担の変化_2, Me.lbl生活環境の変化_1, Me.lbl生活環境の変化_2, Me.lbl新しいニーズ_1, Me.lbl新しいニーズ_2, Me.lbl身体状況の変化_2_1, Me.lbl身体状況の変化_2_2, Me.lbl精神状況の変化_2_1, Me.lbl精神状況の変化_2_2, Me.lbl介護環境の変化_2_1, Me.lbl介護環境の変化_2_2, Me.lbl介護負担の変化_2_1, Me.lbl介護負担の変化_2_2, Me.lbl生活環境の変化_2_1, Me.lbl生活環境の変化_2_2, Me.TextBox11, Me.TextBox12, Me.TextBox13})
        Me.Detail.Height = 3.986221!
        Me.Detail.Name = "Detail"
        '
        'sr_サービスの実施状況
        '
        Me.sr_サービスの実施状況.CloseBorder = False
        Me.sr_サービスの実施状況.Height = 0.472441!
        Me.sr_サービスの実施状況.Left = 0.0!
        Me.sr_サービスの実施状況.Name = "sr_サービスの実施状況"
        Me.sr_サービスの実施状況.Report = Nothing
        Me.sr_サービスの実施状況.ReportName = "sr_サービスの実施状況"
        Me.sr_サービスの実施状況.Top = 0.0!
        Me.sr_サービスの実施状況.Width = 7.086614!
        '
        'sr_目標別評価
        '
        Me.sr_目標別評価.CloseBorder = False
        Me.sr_目標別評価.Height = 0.472441!
        Me.sr_目標別評価.Left = 0.0!
        Me.sr_目標別評価.Name = "sr_目標別評価"
        Me.sr_目標別評価.Report = Nothing
        Me.sr_目標別評価.ReportName = "sr_目標別評価"
        Me.sr_目標別評価.Top = 2.677166!
        Me.sr_目標別評価.Width = 7.086611!
        '
        'txtサービスの満足度
        '
        Me.txtサービスの満足度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービスの満足度.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービスの満足度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtサービスの満足度.Height = 0.472441!
        Me.txtサービスの満足度.Left = 0.01968504!
        Me.txtサービスの満足度.Name = "txtサービスの満足度"
        Me.txtサービスの満足度.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: left; vertical-align: top" &
    "; ddo-char-set: 1"
        Me.txtサービスの満足度.Text = "　サービスの満足度" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　（種類・回数・内容）"
        Me.txtサービスの満足度.Top = 0.6692914!
        Me.txtサービスの満足度.Width = 1.968504!
        '
        'txtT考察
        '
        Me.txtT考察.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察.Height = 0.472441!
        Me.txtT考察.Left = 1.988189!
        Me.txtT考察.LineSpacing = 3.0!
        Me.txtT考察.Name = "txtT考察"
        Me.txtT考察.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: mi" &
    "ddle; ddo-char-set: 1; ddo-font-vertical: none"
        Me.txtT考察.Text = "考" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "察"
        Me.txtT考察.Top = 0.6692914!
        Me.txtT考察.Width = 0.3149606!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.1574803!
        Me.TextBox6.Left = 1.988189!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-size: 8pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.TextBox6.Text = "　1.ほぼ満足　　　　2.一部変更・改善希望　　　　3.どちらでもない・無関心" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox6.Top = 0.5118111!
        Me.TextBox6.Width = 5.03937!
        '
        'txt考察
        '
        Me.txt考察.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察.Height = 0.472441!
        Me.txt考察.Left = 2.30315!
        Me.txt考察.Name = "txt考察"
        Me.txt考察.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt考察.Text = Nothing
        Me.txt考察.Top = 0.6692914!
        Me.txt考察.Width = 4.72441!
        '
        'TextBox3
        '
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.1574803!
        Me.TextBox3.Left = 0.01968504!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: left; vertical-align: midd" &
    "le; ddo-char-set: 1"
        Me.TextBox3.Text = Nothing
        Me.TextBox3.Top = 0.511811!
        Me.TextBox3.Width = 1.968504!
        '
        'lblサービスの満足度_1
        '
        Me.lblサービスの満足度_1.Height = 0.1574803!
        Me.lblサービスの満足度_1.HyperLink = Nothing
        Me.lblサービスの満足度_1.Left = 2.070866!
        Me.lblサービスの満足度_1.Name = "lblサービスの満足度_1"
        Me.lblサービスの満足度_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblサービスの満足度_1.Text = "○"
        Me.lblサービスの満足度_1.Top = 0.5118111!
        Me.lblサービスの満足度_1.Width = 0.1574803!
        '
        'lblサービスの満足度_2
        '
        Me.lblサービスの満足度_2.Height = 0.1574803!
        Me.lblサービスの満足度_2.HyperLink = Nothing
        Me.lblサービスの満足度_2.Left = 3.060236!
        Me.lblサービスの満足度_2.Name = "lblサービスの満足度_2"
        Me.lblサービスの満足度_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblサービスの満足度_2.Text = "○"
        Me.lblサービスの満足度_2.Top = 0.5118111!
        Me.lblサービスの満足度_2.Width = 0.1574803!
        '
        'lblサービスの満足度_3
        '
        Me.lblサービスの満足度_3.Height = 0.1574803!
        Me.lblサービスの満足度_3.HyperLink = Nothing
        Me.lblサービスの満足度_3.Left = 4.612206!
        Me.lblサービスの満足度_3.Name = "lblサービスの満足度_3"
        Me.lblサービスの満足度_3.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblサービスの満足度_3.Text = "○"
        Me.lblサービスの満足度_3.Top = 0.5118111!
        Me.lblサービスの満足度_3.Width = 0.1574803!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.1574803!
        Me.TextBox4.Left = 0.01968504!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox4.Text = "サービス実施状況と満足度"
        Me.TextBox4.Top = 3.188977!
        Me.TextBox4.Width = 7.007875!
        '
        'txt新しいニーズ変化状況2
        '
        Me.txt新しいニーズ変化状況2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況2.CanGrow = False
        Me.txt新しいニーズ変化状況2.Height = 0.1574803!
        Me.txt新しいニーズ変化状況2.Left = 1.240158!
        Me.txt新しいニーズ変化状況2.Name = "txt新しいニーズ変化状況2"
        Me.txt新しいニーズ変化状況2.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.txt新しいニーズ変化状況2.Text = "1.なし　2.有り"
        Me.txt新しいニーズ変化状況2.Top = 3.346457!
        Me.txt新しいニーズ変化状況2.Width = 1.062992!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Height = 0.1574803!
        Me.TextBox5.Left = 2.30315!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox5.Text = "再アセスメントの必要性"
        Me.TextBox5.Top = 3.346457!
        Me.TextBox5.Width = 1.535433!
        '
        'TextBox7
        '
        Me.TextBox7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.CanGrow = False
        Me.TextBox7.Height = 0.1574803!
        Me.TextBox7.Left = 3.838583!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox7.Text = "1.なし　2.有り"
        Me.TextBox7.Top = 3.346457!
        Me.TextBox7.Width = 1.023622!
        '
        'TextBox8
        '
        Me.TextBox8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.CanGrow = False
        Me.TextBox8.Height = 0.1574803!
        Me.TextBox8.Left = 4.862205!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox8.Text = "連絡調整の必要性"
        Me.TextBox8.Top = 3.346457!
        Me.TextBox8.Width = 1.141732!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.CanGrow = False
        Me.TextBox9.Height = 0.1574803!
        Me.TextBox9.Left = 6.003937!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "font-size: 7.5pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox9.Text = "1.なし　2.有り"
        Me.TextBox9.Top = 3.346457!
        Me.TextBox9.Width = 1.023622!
        '
        'txt考察2
        '
        Me.txt考察2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt考察2.Height = 0.472441!
        Me.txt考察2.Left = 0.3346457!
        Me.txt考察2.Name = "txt考察2"
        Me.txt考察2.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt考察2.Text = Nothing
        Me.txt考察2.Top = 3.503937!
        Me.txt考察2.Width = 6.692914!
        '
        'lbl再アセスメントの必要性_1
        '
        Me.lbl再アセスメントの必要性_1.Height = 0.1574803!
        Me.lbl再アセスメントの必要性_1.HyperLink = Nothing
        Me.lbl再アセスメントの必要性_1.Left = 3.807873!
        Me.lbl再アセスメントの必要性_1.Name = "lbl再アセスメントの必要性_1"
        Me.lbl再アセスメントの必要性_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl再アセスメントの必要性_1.Text = "○"
        Me.lbl再アセスメントの必要性_1.Top = 3.346457!
        Me.lbl再アセスメントの必要性_1.Width = 0.1574803!
        '
        'lbl再アセスメントの必要性_2
        '
        Me.lbl再アセスメントの必要性_2.Height = 0.1574803!
        Me.lbl再アセスメントの必要性_2.HyperLink = Nothing
        Me.lbl再アセスメントの必要性_2.Left = 4.234252!
        Me.lbl再アセスメントの必要性_2.Name = "lbl再アセスメントの必要性_2"
        Me.lbl再アセスメントの必要性_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl再アセスメントの必要性_2.Text = "○"
        Me.lbl再アセスメントの必要性_2.Top = 3.346457!
        Me.lbl再アセスメントの必要性_2.Width = 0.1574803!
        '
        'lbl連絡調整の必要性_1
        '
        Me.lbl連絡調整の必要性_1.Height = 0.1574803!
        Me.lbl連絡調整の必要性_1.HyperLink = Nothing
        Me.lbl連絡調整の必要性_1.Left = 5.962994!
        Me.lbl連絡調整の必要性_1.Name = "lbl連絡調整の必要性_1"
        Me.lbl連絡調整の必要性_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl連絡調整の必要性_1.Text = "○"
        Me.lbl連絡調整の必要性_1.Top = 3.346457!
        Me.lbl連絡調整の必要性_1.Width = 0.1574803!
        '
        'lbl連絡調整の必要性_2
        '
        Me.lbl連絡調整の必要性_2.Height = 0.1574803!
        Me.lbl連絡調整の必要性_2.HyperLink = Nothing
        Me.lbl連絡調整の必要性_2.Left = 6.379529!
        Me.lbl連絡調整の必要性_2.Name = "lbl連絡調整の必要性_2"
        Me.lbl連絡調整の必要性_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl連絡調整の必要性_2.Text = "○"
        Me.lbl連絡調整の必要性_2.Top = 3.346457!
        Me.lbl連絡調整の必要性_2.Width = 0.1574803!
        '
        'txtT考察2
        '
        Me.txtT考察2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtT考察2.CanGrow = False
        Me.txtT考察2.Height = 0.472441!
        Me.txtT考察2.Left = 0.01968504!
        Me.txtT考察2.LineSpacing = 3.0!
        Me.txtT考察2.Name = "txtT考察2"
        Me.txtT考察2.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; vertical-align: mi" &
    "ddle; ddo-char-set: 1; ddo-font-vertical: none"
        Me.txtT考察2.Text = "考" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "察"
        Me.txtT考察2.Top = 3.503937!
        Me.txtT考察2.Width = 0.3149606!
        '
        'txtプラン変更の必要性
        '
        Me.txtプラン変更の必要性.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtプラン変更の必要性.CanGrow = False
        Me.txtプラン変更の必要性.Height = 0.1574803!
        Me.txtプラン変更の必要性.Left = 0.01968504!
        Me.txtプラン変更の必要性.Name = "txtプラン変更の必要性"
        Me.txtプラン変更の必要性.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtプラン変更の必要性.Text = "プラン変更の必要性"
        Me.txtプラン変更の必要性.Top = 3.346457!
        Me.txtプラン変更の必要性.Width = 1.220472!
        '
        'lblプラン変更の必要性_1
        '
        Me.lblプラン変更の必要性_1.Height = 0.1574803!
        Me.lblプラン変更の必要性_1.HyperLink = Nothing
        Me.lblプラン変更の必要性_1.Left = 1.209449!
        Me.lblプラン変更の必要性_1.Name = "lblプラン変更の必要性_1"
        Me.lblプラン変更の必要性_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblプラン変更の必要性_1.Text = "○"
        Me.lblプラン変更の必要性_1.Top = 3.346457!
        Me.lblプラン変更の必要性_1.Width = 0.1574803!
        '
        'lblプラン変更の必要性_2
        '
        Me.lblプラン変更の必要性_2.Height = 0.1574803!
        Me.lblプラン変更の必要性_2.HyperLink = Nothing
        Me.lblプラン変更の必要性_2.Left = 1.636614!
        Me.lblプラン変更の必要性_2.Name = "lblプラン変更の必要性_2"
        Me.lblプラン変更の必要性_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lblプラン変更の必要性_2.Text = "○"
        Me.lblプラン変更の必要性_2.Top = 3.346457!
        Me.lblプラン変更の必要性_2.Width = 0.1574803!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.1574803!
        Me.TextBox10.Left = 0.01968504!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.TextBox10.Text = "本人・家族・環境の変化"
        Me.TextBox10.Top = 1.181102!
        Me.TextBox10.Width = 7.007875!
        '
        'txtH変化項目
        '
        Me.txtH変化項目.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化項目.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化項目.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化項目.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化項目.CanGrow = False
        Me.txtH変化項目.Height = 0.1574803!
        Me.txtH変化項目.Left = 0.01968527!
        Me.txtH変化項目.Name = "txtH変化項目"
        Me.txtH変化項目.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH変化項目.Text = "変化項目"
        Me.txtH変化項目.Top = 1.338583!
        Me.txtH変化項目.Width = 1.417323!
        '
        'txtH変化状況内容
        '
        Me.txtH変化状況内容.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化状況内容.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化状況内容.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化状況内容.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtH変化状況内容.CanGrow = False
        Me.txtH変化状況内容.Height = 0.1574803!
        Me.txtH変化状況内容.Left = 1.437008!
        Me.txtH変化状況内容.Name = "txtH変化状況内容"
        Me.txtH変化状況内容.Style = "background-color: #D4D4D4; font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.txtH変化状況内容.Text = "変化状況・内容"
        Me.txtH変化状況内容.Top = 1.338583!
        Me.txtH変化状況内容.Width = 5.590552!
        '
        'txt本人
        '
        Me.txt本人.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人.CanGrow = False
        Me.txt本人.Height = 0.3149607!
        Me.txt本人.Left = 0.01968504!
        Me.txt本人.Name = "txt本人"
        Me.txt本人.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt本人.Text = "本人"
        Me.txt本人.Top = 1.496063!
        Me.txt本人.Width = 0.472441!
        '
        'txt家族
        '
        Me.txt家族.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族.CanGrow = False
        Me.txt家族.Height = 0.3149606!
        Me.txt家族.Left = 0.01968504!
        Me.txt家族.Name = "txt家族"
        Me.txt家族.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.txt家族.Text = "家族"
        Me.txt家族.Top = 1.811024!
        Me.txt家族.Width = 0.472441!
        '
        'txt身体状況の変化
        '
        Me.txt身体状況の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化.CanGrow = False
        Me.txt身体状況の変化.Height = 0.1574803!
        Me.txt身体状況の変化.Left = 0.492126!
        Me.txt身体状況の変化.Name = "txt身体状況の変化"
        Me.txt身体状況の変化.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt身体状況の変化.Text = "身体状況の変化"
        Me.txt身体状況の変化.Top = 1.496063!
        Me.txt身体状況の変化.Width = 0.944882!
        '
        'txt身体状況の変化状況
        '
        Me.txt身体状況の変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt身体状況の変化状況.CanGrow = False
        Me.txt身体状況の変化状況.Height = 0.1574803!
        Me.txt身体状況の変化状況.Left = 1.437008!
        Me.txt身体状況の変化状況.Name = "txt身体状況の変化状況"
        Me.txt身体状況の変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt身体状況の変化状況.Text = "　1.なし　2.有り(良・悪)"
        Me.txt身体状況の変化状況.Top = 1.496063!
        Me.txt身体状況の変化状況.Width = 1.535433!
        '
        'txt本人変化内容
        '
        Me.txt本人変化内容.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人変化内容.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人変化内容.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人変化内容.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt本人変化内容.Height = 0.3149606!
        Me.txt本人変化内容.Left = 2.972441!
        Me.txt本人変化内容.Name = "txt本人変化内容"
        Me.txt本人変化内容.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt本人変化内容.Text = Nothing
        Me.txt本人変化内容.Top = 1.496063!
        Me.txt本人変化内容.Width = 4.05512!
        '
        'txt精神状況の変化
        '
        Me.txt精神状況の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化.CanGrow = False
        Me.txt精神状況の変化.Height = 0.1574803!
        Me.txt精神状況の変化.Left = 0.492126!
        Me.txt精神状況の変化.Name = "txt精神状況の変化"
        Me.txt精神状況の変化.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt精神状況の変化.Text = "精神状況の変化"
        Me.txt精神状況の変化.Top = 1.653543!
        Me.txt精神状況の変化.Width = 0.944882!
        '
        'txt精神状況の変化状況
        '
        Me.txt精神状況の変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt精神状況の変化状況.CanGrow = False
        Me.txt精神状況の変化状況.Height = 0.1574803!
        Me.txt精神状況の変化状況.Left = 1.437008!
        Me.txt精神状況の変化状況.Name = "txt精神状況の変化状況"
        Me.txt精神状況の変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt精神状況の変化状況.Text = "　1.なし　2.有り(良・悪)"
        Me.txt精神状況の変化状況.Top = 1.653543!
        Me.txt精神状況の変化状況.Width = 1.535433!
        '
        'txt介護環境の変化
        '
        Me.txt介護環境の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化.CanGrow = False
        Me.txt介護環境の変化.Height = 0.1574803!
        Me.txt介護環境の変化.Left = 0.492126!
        Me.txt介護環境の変化.Name = "txt介護環境の変化"
        Me.txt介護環境の変化.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt介護環境の変化.Text = "介護環境の変化"
        Me.txt介護環境の変化.Top = 1.811024!
        Me.txt介護環境の変化.Width = 0.944882!
        '
        'txt介護環境の変化状況
        '
        Me.txt介護環境の変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護環境の変化状況.CanGrow = False
        Me.txt介護環境の変化状況.Height = 0.1574803!
        Me.txt介護環境の変化状況.Left = 1.437008!
        Me.txt介護環境の変化状況.Name = "txt介護環境の変化状況"
        Me.txt介護環境の変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt介護環境の変化状況.Text = "　1.なし　2.有り(良・悪)"
        Me.txt介護環境の変化状況.Top = 1.811024!
        Me.txt介護環境の変化状況.Width = 1.535433!
        '
        'txt家族変化内容
        '
        Me.txt家族変化内容.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族変化内容.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族変化内容.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族変化内容.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt家族変化内容.Height = 0.3149606!
        Me.txt家族変化内容.Left = 2.972441!
        Me.txt家族変化内容.Name = "txt家族変化内容"
        Me.txt家族変化内容.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt家族変化内容.Text = Nothing
        Me.txt家族変化内容.Top = 1.811024!
        Me.txt家族変化内容.Width = 4.05512!
        '
        'txt介護負担の変化
        '
        Me.txt介護負担の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化.CanGrow = False
        Me.txt介護負担の変化.Height = 0.1574803!
        Me.txt介護負担の変化.Left = 0.492126!
        Me.txt介護負担の変化.Name = "txt介護負担の変化"
        Me.txt介護負担の変化.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt介護負担の変化.Text = "介護負担の変化"
        Me.txt介護負担の変化.Top = 1.968504!
        Me.txt介護負担の変化.Width = 0.944882!
        '
        'txt介護負担の変化状況
        '
        Me.txt介護負担の変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt介護負担の変化状況.CanGrow = False
        Me.txt介護負担の変化状況.Height = 0.1574803!
        Me.txt介護負担の変化状況.Left = 1.437008!
        Me.txt介護負担の変化状況.Name = "txt介護負担の変化状況"
        Me.txt介護負担の変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt介護負担の変化状況.Text = "　1.なし　2.有り(良・悪)"
        Me.txt介護負担の変化状況.Top = 1.968504!
        Me.txt介護負担の変化状況.Width = 1.535433!
        '
        'txt生活環境の変化
        '
        Me.txt生活環境の変化.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化.CanGrow = False
        Me.txt生活環境の変化.Height = 0.1574803!
        Me.txt生活環境の変化.Left = 0.01968504!
        Me.txt生活環境の変化.Name = "txt生活環境の変化"
        Me.txt生活環境の変化.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt生活環境の変化.Text = "　生活環境の変化"
        Me.txt生活環境の変化.Top = 2.125984!
        Me.txt生活環境の変化.Width = 1.417323!
        '
        'txt生活環境の変化状況
        '
        Me.txt生活環境の変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化状況.CanGrow = False
        Me.txt生活環境の変化状況.Height = 0.1574803!
        Me.txt生活環境の変化状況.Left = 1.437008!
        Me.txt生活環境の変化状況.Name = "txt生活環境の変化状況"
        Me.txt生活環境の変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt生活環境の変化状況.Text = "　1.なし　2.有り(良・悪)"
        Me.txt生活環境の変化状況.Top = 2.125984!
        Me.txt生活環境の変化状況.Width = 1.535433!
        '
        'txt生活環境の変化内容
        '
        Me.txt生活環境の変化内容.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化内容.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化内容.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化内容.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt生活環境の変化内容.Height = 0.1574803!
        Me.txt生活環境の変化内容.Left = 2.972441!
        Me.txt生活環境の変化内容.Name = "txt生活環境の変化内容"
        Me.txt生活環境の変化内容.Style = "font-size: 8.2pt; text-align: left; ddo-char-set: 1"
        Me.txt生活環境の変化内容.Text = Nothing
        Me.txt生活環境の変化内容.Top = 2.125984!
        Me.txt生活環境の変化内容.Width = 4.05512!
        '
        'txt新しいニーズ
        '
        Me.txt新しいニーズ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ.CanGrow = False
        Me.txt新しいニーズ.Height = 0.3149606!
        Me.txt新しいニーズ.Left = 0.01968504!
        Me.txt新しいニーズ.Name = "txt新しいニーズ"
        Me.txt新しいニーズ.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 5, 0, 0)
        Me.txt新しいニーズ.Style = "font-size: 9pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt新しいニーズ.Text = "　新しいニーズ"
        Me.txt新しいニーズ.Top = 2.322835!
        Me.txt新しいニーズ.Width = 1.417323!
        '
        'txt新しいニーズ変化状況
        '
        Me.txt新しいニーズ変化状況.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化状況.CanGrow = False
        Me.txt新しいニーズ変化状況.Height = 0.3149606!
        Me.txt新しいニーズ変化状況.Left = 1.437008!
        Me.txt新しいニーズ変化状況.Name = "txt新しいニーズ変化状況"
        Me.txt新しいニーズ変化状況.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 5, 0, 0)
        Me.txt新しいニーズ変化状況.Style = "font-size: 7.5pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt新しいニーズ変化状況.Text = "　1.なし　2.有り"
        Me.txt新しいニーズ変化状況.Top = 2.322835!
        Me.txt新しいニーズ変化状況.Width = 1.181102!
        '
        'txt新しいニーズ変化内容
        '
        Me.txt新しいニーズ変化内容.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化内容.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化内容.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化内容.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt新しいニーズ変化内容.Height = 0.3149606!
        Me.txt新しいニーズ変化内容.Left = 2.61811!
        Me.txt新しいニーズ変化内容.Name = "txt新しいニーズ変化内容"
        Me.txt新しいニーズ変化内容.Style = "font-size: 8.2pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txt新しいニーズ変化内容.Text = Nothing
        Me.txt新しいニーズ変化内容.Top = 2.322835!
        Me.txt新しいニーズ変化内容.Width = 4.40945!
        '
        'lbl身体状況の変化_1
        '
        Me.lbl身体状況の変化_1.Height = 0.1574803!
        Me.lbl身体状況の変化_1.HyperLink = Nothing
        Me.lbl身体状況の変化_1.Left = 1.520079!
        Me.lbl身体状況の変化_1.Name = "lbl身体状況の変化_1"
        Me.lbl身体状況の変化_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl身体状況の変化_1.Text = "○"
        Me.lbl身体状況の変化_1.Top = 1.496063!
        Me.lbl身体状況の変化_1.Width = 0.1574803!
        '
        'lbl身体状況の変化_2
        '
        Me.lbl身体状況の変化_2.Height = 0.1574803!
        Me.lbl身体状況の変化_2.HyperLink = Nothing
        Me.lbl身体状況の変化_2.Left = 1.925591!
        Me.lbl身体状況の変化_2.Name = "lbl身体状況の変化_2"
        Me.lbl身体状況の変化_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl身体状況の変化_2.Text = "○"
        Me.lbl身体状況の変化_2.Top = 1.496063!
        Me.lbl身体状況の変化_2.Width = 0.1574803!
        '
        'lbl精神状況の変化_1
        '
        Me.lbl精神状況の変化_1.Height = 0.1574803!
        Me.lbl精神状況の変化_1.HyperLink = Nothing
        Me.lbl精神状況の変化_1.Left = 1.520079!
        Me.lbl精神状況の変化_1.Name = "lbl精神状況の変化_1"
        Me.lbl精神状況の変化_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl精神状況の変化_1.Text = "○"
        Me.lbl精神状況の変化_1.Top = 1.653543!
        Me.lbl精神状況の変化_1.Width = 0.1574803!
        '
        'lbl精神状況の変化_2
        '
        Me.lbl精神状況の変化_2.Height = 0.1574803!
        Me.lbl精神状況の変化_2.HyperLink = Nothing
        Me.lbl精神状況の変化_2.Left = 1.925591!
        Me.lbl精神状況の変化_2.Name = "lbl精神状況の変化_2"
        Me.lbl精神状況の変化_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl精神状況の変化_2.Text = "○"
        Me.lbl精神状況の変化_2.Top = 1.653543!
        Me.lbl精神状況の変化_2.Width = 0.1574803!
        '
        'lbl介護環境の変化_1
        '
        Me.lbl介護環境の変化_1.Height = 0.1574803!
        Me.lbl介護環境の変化_1.HyperLink = Nothing
        Me.lbl介護環境の変化_1.Left = 1.520079!
        Me.lbl介護環境の変化_1.Name = "lbl介護環境の変化_1"
        Me.lbl介護環境の変化_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護環境の変化_1.Text = "○"
        Me.lbl介護環境の変化_1.Top = 1.811024!
        Me.lbl介護環境の変化_1.Width = 0.1574803!
        '
        'lbl介護環境の変化_2
        '
        Me.lbl介護環境の変化_2.Height = 0.1574803!
        Me.lbl介護環境の変化_2.HyperLink = Nothing
        Me.lbl介護環境の変化_2.Left = 1.925591!
        Me.lbl介護環境の変化_2.Name = "lbl介護環境の変化_2"
        Me.lbl介護環境の変化_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護環境の変化_2.Text = "○"
        Me.lbl介護環境の変化_2.Top = 1.811024!
        Me.lbl介護環境の変化_2.Width = 0.1574803!
        '
        'lbl介護負担の変化_1
        '
        Me.lbl介護負担の変化_1.Height = 0.1574803!
        Me.lbl介護負担の変化_1.HyperLink = Nothing
        Me.lbl介護負担の変化_1.Left = 1.520079!
        Me.lbl介護負担の変化_1.Name = "lbl介護負担の変化_1"
        Me.lbl介護負担の変化_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護負担の変化_1.Text = "○"
        Me.lbl介護負担の変化_1.Top = 1.968504!
        Me.lbl介護負担の変化_1.Width = 0.1574803!
        '
        'lbl介護負担の変化_2
        '
        Me.lbl介護負担の変化_2.Height = 0.1574803!
        Me.lbl介護負担の変化_2.HyperLink = Nothing
        Me.lbl介護負担の変化_2.Left = 1.925591!
        Me.lbl介護負担の変化_2.Name = "lbl介護負担の変化_2"
        Me.lbl介護負担の変化_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護負担の変化_2.Text = "○"
        Me.lbl介護負担の変化_2.Top = 1.968504!
        Me.lbl介護負担の変化_2.Width = 0.1574803!
        '
        'lbl生活環境の変化_1
        '
        Me.lbl生活環境の変化_1.Height = 0.1574803!
        Me.lbl生活環境の変化_1.HyperLink = Nothing
        Me.lbl生活環境の変化_1.Left = 1.520079!
        Me.lbl生活環境の変化_1.Name = "lbl生活環境の変化_1"
        Me.lbl生活環境の変化_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl生活環境の変化_1.Text = "○"
        Me.lbl生活環境の変化_1.Top = 2.125984!
        Me.lbl生活環境の変化_1.Width = 0.1574803!
        '
        'lbl生活環境の変化_2
        '
        Me.lbl生活環境の変化_2.Height = 0.1574803!
        Me.lbl生活環境の変化_2.HyperLink = Nothing
        Me.lbl生活環境の変化_2.Left = 1.925591!
        Me.lbl生活環境の変化_2.Name = "lbl生活環境の変化_2"
        Me.lbl生活環境の変化_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl生活環境の変化_2.Text = "○"
        Me.lbl生活環境の変化_2.Top = 2.125984!
        Me.lbl生活環境の変化_2.Width = 0.1574803!
        '
        'lbl新しいニーズ_1
        '
        Me.lbl新しいニーズ_1.Height = 0.3149608!
        Me.lbl新しいニーズ_1.HyperLink = Nothing
        Me.lbl新しいニーズ_1.Left = 1.520079!
        Me.lbl新しいニーズ_1.Name = "lbl新しいニーズ_1"
        Me.lbl新しいニーズ_1.Style = "font-size: 10.5pt; vertical-align: middle; ddo-char-set: 1"
        Me.lbl新しいニーズ_1.Text = "○"
        Me.lbl新しいニーズ_1.Top = 2.322835!
        Me.lbl新しいニーズ_1.Width = 0.1574804!
        '
        'lbl新しいニーズ_2
        '
        Me.lbl新しいニーズ_2.Height = 0.3149608!
        Me.lbl新しいニーズ_2.HyperLink = Nothing
        Me.lbl新しいニーズ_2.Left = 1.925591!
        Me.lbl新しいニーズ_2.Name = "lbl新しいニーズ_2"
        Me.lbl新しいニーズ_2.Style = "font-size: 10.5pt; vertical-align: middle; ddo-char-set: 1"
        Me.lbl新しいニーズ_2.Text = "○"
        Me.lbl新しいニーズ_2.Top = 2.322835!
        Me.lbl新しいニーズ_2.Width = 0.1574802!
        '
        'lbl身体状況の変化_2_1
        '
        Me.lbl身体状況の変化_2_1.Height = 0.1574803!
        Me.lbl身体状況の変化_2_1.HyperLink = Nothing
        Me.lbl身体状況の変化_2_1.Left = 2.311418!
        Me.lbl身体状況の変化_2_1.Name = "lbl身体状況の変化_2_1"
        Me.lbl身体状況の変化_2_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl身体状況の変化_2_1.Text = "○"
        Me.lbl身体状況の変化_2_1.Top = 1.496063!
        Me.lbl身体状況の変化_2_1.Width = 0.1574803!
        '
        'lbl身体状況の変化_2_2
        '
        Me.lbl身体状況の変化_2_2.Height = 0.1574803!
        Me.lbl身体状況の変化_2_2.HyperLink = Nothing
        Me.lbl身体状況の変化_2_2.Left = 2.530709!
        Me.lbl身体状況の変化_2_2.Name = "lbl身体状況の変化_2_2"
        Me.lbl身体状況の変化_2_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl身体状況の変化_2_2.Text = "○"
        Me.lbl身体状況の変化_2_2.Top = 1.496063!
        Me.lbl身体状況の変化_2_2.Width = 0.1574803!
        '
        'lbl精神状況の変化_2_1
        '
        Me.lbl精神状況の変化_2_1.Height = 0.1574803!
        Me.lbl精神状況の変化_2_1.HyperLink = Nothing
        Me.lbl精神状況の変化_2_1.Left = 2.311418!
        Me.lbl精神状況の変化_2_1.Name = "lbl精神状況の変化_2_1"
        Me.lbl精神状況の変化_2_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl精神状況の変化_2_1.Text = "○"
        Me.lbl精神状況の変化_2_1.Top = 1.653543!
        Me.lbl精神状況の変化_2_1.Width = 0.1574803!
        '
        'lbl精神状況の変化_2_2
        '
        Me.lbl精神状況の変化_2_2.Height = 0.1574803!
        Me.lbl精神状況の変化_2_2.HyperLink = Nothing
        Me.lbl精神状況の変化_2_2.Left = 2.530709!
        Me.lbl精神状況の変化_2_2.Name = "lbl精神状況の変化_2_2"
        Me.lbl精神状況の変化_2_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl精神状況の変化_2_2.Text = "○"
        Me.lbl精神状況の変化_2_2.Top = 1.653543!
        Me.lbl精神状況の変化_2_2.Width = 0.1574803!
        '
        'lbl介護環境の変化_2_1
        '
        Me.lbl介護環境の変化_2_1.Height = 0.1574803!
        Me.lbl介護環境の変化_2_1.HyperLink = Nothing
        Me.lbl介護環境の変化_2_1.Left = 2.311418!
        Me.lbl介護環境の変化_2_1.Name = "lbl介護環境の変化_2_1"
        Me.lbl介護環境の変化_2_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護環境の変化_2_1.Text = "○"
        Me.lbl介護環境の変化_2_1.Top = 1.811024!
        Me.lbl介護環境の変化_2_1.Width = 0.1574803!
        '
        'lbl介護環境の変化_2_2
        '
        Me.lbl介護環境の変化_2_2.Height = 0.1574803!
        Me.lbl介護環境の変化_2_2.HyperLink = Nothing
        Me.lbl介護環境の変化_2_2.Left = 2.530709!
        Me.lbl介護環境の変化_2_2.Name = "lbl介護環境の変化_2_2"
        Me.lbl介護環境の変化_2_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護環境の変化_2_2.Text = "○"
        Me.lbl介護環境の変化_2_2.Top = 1.811024!
        Me.lbl介護環境の変化_2_2.Width = 0.1574803!
        '
        'lbl介護負担の変化_2_1
        '
        Me.lbl介護負担の変化_2_1.Height = 0.1574803!
        Me.lbl介護負担の変化_2_1.HyperLink = Nothing
        Me.lbl介護負担の変化_2_1.Left = 2.311418!
        Me.lbl介護負担の変化_2_1.Name = "lbl介護負担の変化_2_1"
        Me.lbl介護負担の変化_2_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護負担の変化_2_1.Text = "○"
        Me.lbl介護負担の変化_2_1.Top = 1.968504!
        Me.lbl介護負担の変化_2_1.Width = 0.1574803!
        '
        'lbl介護負担の変化_2_2
        '
        Me.lbl介護負担の変化_2_2.Height = 0.1574803!
        Me.lbl介護負担の変化_2_2.HyperLink = Nothing
        Me.lbl介護負担の変化_2_2.Left = 2.530709!
        Me.lbl介護負担の変化_2_2.Name = "lbl介護負担の変化_2_2"
        Me.lbl介護負担の変化_2_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl介護負担の変化_2_2.Text = "○"
        Me.lbl介護負担の変化_2_2.Top = 1.968504!
        Me.lbl介護負担の変化_2_2.Width = 0.1574803!
        '
        'lbl生活環境の変化_2_1
        '
        Me.lbl生活環境の変化_2_1.Height = 0.1574803!
        Me.lbl生活環境の変化_2_1.HyperLink = Nothing
        Me.lbl生活環境の変化_2_1.Left = 2.311417!
        Me.lbl生活環境の変化_2_1.Name = "lbl生活環境の変化_2_1"
        Me.lbl生活環境の変化_2_1.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl生活環境の変化_2_1.Text = "○"
        Me.lbl生活環境の変化_2_1.Top = 2.125984!
        Me.lbl生活環境の変化_2_1.Width = 0.1574803!
        '
        'lbl生活環境の変化_2_2
        '
        Me.lbl生活環境の変化_2_2.Height = 0.1574803!
        Me.lbl生活環境の変化_2_2.HyperLink = Nothing
        Me.lbl生活環境の変化_2_2.Left = 2.530709!
        Me.lbl生活環境の変化_2_2.Name = "lbl生活環境の変化_2_2"
        Me.lbl生活環境の変化_2_2.Style = "font-size: 10.5pt; ddo-char-set: 1"
        Me.lbl生活環境の変化_2_2.Text = "○"
        Me.lbl生活環境の変化_2_2.Top = 2.125984!
        Me.lbl生活環境の変化_2_2.Width = 0.1574803!
        '
        'TextBox11
        '
        Me.TextBox11.Height = 0.03937008!
        Me.TextBox11.Left = 0.01968504!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "font-size: 8.2pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.TextBox11.Text = Nothing
        Me.TextBox11.Top = 2.283465!
        Me.TextBox11.Width = 1.417323!
        '
        'TextBox12
        '
        Me.TextBox12.Height = 0.03937007!
        Me.TextBox12.Left = 1.437008!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "font-size: 8.2pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.TextBox12.Text = Nothing
        Me.TextBox12.Top = 2.283465!
        Me.TextBox12.Width = 1.181102!
        '
        'TextBox13
        '
        Me.TextBox13.Height = 0.03937007!
        Me.TextBox13.Left = 2.61811!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Style = "font-size: 8.2pt; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.TextBox13.Text = Nothing
        Me.TextBox13.Top = 2.283465!
        Me.TextBox13.Width = 4.40945!
        '
        'PageFooter
        '
        Me.PageFooter.CanGrow = False
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txt現在ページ, Me.Txtスラッシュ, Me.Txt最大ページ, Me.Txtフッタ左})
        Me.PageFooter.Height = 0.3149606!
        Me.PageFooter.Name = "PageFooter"
        '
        'Txt現在ページ
        '
        Me.Txt現在ページ.CanGrow = False
        Me.Txt現在ページ.Height = 0.2165354!
        Me.Txt現在ページ.Left = 6.46063!
        Me.Txt現在ページ.Name = "Txt現在ページ"
        Me.Txt現在ページ.Style = "text-align: right; vertical-align: bottom"
        Me.Txt現在ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt現在ページ.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.Txt現在ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt現在ページ.Text = Nothing
        Me.Txt現在ページ.Top = 0.05118111!
        Me.Txt現在ページ.Width = 0.2086614!
        '
        'Txtスラッシュ
        '
        Me.Txtスラッシュ.Height = 0.2165354!
        Me.Txtスラッシュ.Left = 6.669292!
        Me.Txtスラッシュ.Name = "Txtスラッシュ"
        Me.Txtスラッシュ.Style = "text-align: center; vertical-align: bottom"
        Me.Txtスラッシュ.Text = "/"
        Me.Txtスラッシュ.Top = 0.05118111!
        Me.Txtスラッシュ.Width = 0.2086614!
        '
        'Txt最大ページ
        '
        Me.Txt最大ページ.Height = 0.2165354!
        Me.Txt最大ページ.Left = 6.877954!
        Me.Txt最大ページ.Name = "Txt最大ページ"
        Me.Txt最大ページ.Style = "vertical-align: bottom"
        Me.Txt最大ページ.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Count
        Me.Txt最大ページ.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.Txt最大ページ.Text = Nothing
        Me.Txt最大ページ.Top = 0.05118111!
        Me.Txt最大ページ.Width = 0.2086614!
        '
        'Txtフッタ左
        '
        Me.Txtフッタ左.CanGrow = False
        Me.Txtフッタ左.Height = 0.2165354!
        Me.Txtフッタ左.Left = 0.0!
        Me.Txtフッタ左.LineSpacing = 1.0!
        Me.Txtフッタ左.Name = "Txtフッタ左"
        Me.Txtフッタ左.Style = "font-size: 9pt; text-decoration: underline; vertical-align: middle; ddo-char-set:" &
    " 1"
        Me.Txtフッタ左.Text = Nothing
        Me.Txtフッタ左.Top = 0.07480319!
        Me.Txtフッタ左.Width = 6.983071!
        '
        'rptモニタリング評価
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1968504!
        Me.PageSettings.Margins.Left = 0.1968504!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.1968504!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.086616!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; font-s" &
            "ize: 10pt; color: Black; font-family: ""ＭＳ ゴシック""; ddo-char-set: 128", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Txtヘッダ中央, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH_作成年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt被保険者番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt様, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt実施日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtサービスの満足度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT考察, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt考察, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblサービスの満足度_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblサービスの満足度_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblサービスの満足度_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt新しいニーズ変化状況2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt考察2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl再アセスメントの必要性_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl再アセスメントの必要性_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl連絡調整の必要性_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl連絡調整の必要性_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT考察2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtプラン変更の必要性, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblプラン変更の必要性_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblプラン変更の必要性_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH変化項目, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtH変化状況内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt本人, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt家族, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt身体状況の変化, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt身体状況の変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt本人変化内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt精神状況の変化, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt精神状況の変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt介護環境の変化, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt介護環境の変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt家族変化内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt介護負担の変化, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt介護負担の変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt生活環境の変化, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt生活環境の変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt生活環境の変化内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt新しいニーズ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt新しいニーズ変化状況, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt新しいニーズ変化内容, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl身体状況の変化_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl身体状況の変化_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl精神状況の変化_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl精神状況の変化_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護環境の変化_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護環境の変化_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護負担の変化_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護負担の変化_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl生活環境の変化_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl生活環境の変化_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl新しいニーズ_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl新しいニーズ_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl身体状況の変化_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl身体状況の変化_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl精神状況の変化_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl精神状況の変化_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護環境の変化_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護環境の変化_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護負担の変化_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl介護負担の変化_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl生活環境の変化_2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl生活環境の変化_2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt現在ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtスラッシュ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt最大ページ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフッタ左, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
