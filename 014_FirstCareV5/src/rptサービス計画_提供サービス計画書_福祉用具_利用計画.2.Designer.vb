Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画
    Inherits BelriTix.レポート_base

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptサービス計画_提供サービス計画書_福祉用具_利用計画))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox79 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生活全般の解決すべき課題 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox92 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox93 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt作成日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt作成者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox97 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtご利用者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt様 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具利用目標 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox59 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox60 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt留意点 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl納入予定日_日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl納入予定日_月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl納入予定日_和暦年 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl同意欄 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl法人名称 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl住所 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.LblTel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.LblFax = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox147 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生活全般の解決すべき課題, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt作成日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtご利用者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt様, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具利用目標, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt留意点, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl納入予定日_日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl納入予定日_月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl納入予定日_和暦年, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl同意欄, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl法人名称, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox147, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox79, Me.Txt生活全般の解決すべき課題, Me.TextBox90, Me.Txt管理番号タイトル, Me.TextBox92, Me.TextBox93, Me.Txt管理番号, Me.Txt作成日, Me.Txt作成者, Me.TextBox97, Me.Txtご利用者, Me.txt様, Me.Txt福祉用具利用目標, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.Txt選定理由1, Me.TextBox9, Me.TextBox10, Me.TextBox6, Me.Txt機種型式1, Me.TextBox11, Me.Txt単位1, Me.Txt品名1, Me.TextBox14, Me.Txt選定理由2, Me.Txt機種型式2, Me.Txt単位2, Me.Txt品名2, Me.TextBox19, Me.Txt選定理由3, Me.Txt機種型式3, Me.Txt単位3, Me.Txt品名3, Me.TextBox24, Me.Txt選定理由4, Me.Txt機種型式4, Me.Txt単位4, Me.Txt品名4, Me.TextBox29, Me.Txt選定理由5, Me.Txt機種型式5, Me.Txt単位5, Me.Txt品名5, Me.TextBox34, Me.Txt選定理由6, Me.Txt機種型式6, Me.Txt単位6, Me.Txt品名6, Me.TextBox39, Me.Txt選定理由7, Me.Txt機種型式7, Me.Txt単位7, Me.Txt品名7, Me.TextBox44, Me.Txt選定理由8, Me.Txt機種型式8, Me.Txt単位8, Me.Txt品名8, Me.TextBox49, Me.Txt選定理由9, Me.Txt機種型式9, Me.Txt単位9, Me.Txt品名9, Me.TextBox54, Me.Txt選定理由10, Me.Txt機種型式10, Me.Txt単位10, Me.Txt品名10, Me.TextBox59, Me.TextBox60, Me.Txt留意点, Me.Label14, Me.Lbl納入予定日_日, Me.Lbl納入予定日_月, Me.Lbl納入予定日_和暦年})
        Me.Detail.Height = 9.15896!
        Me.Detail.Name = "Detail"
        Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        '
        'TextBox79
        '
        Me.TextBox79.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.CanGrow = False
        Me.TextBox79.Height = 0.2!
        Me.TextBox79.Left = 0.0!
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox79.Text = "生活全般の解決すべき課題（ニーズ）"
        Me.TextBox79.Top = 0.603937!
        Me.TextBox79.Width = 3.041733!
        '
        'Txt生活全般の解決すべき課題
        '
        Me.Txt生活全般の解決すべき課題.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題.CanGrow = False
        Me.Txt生活全般の解決すべき課題.Height = 1.553937!
        Me.Txt生活全般の解決すべき課題.Left = 0.0!
        Me.Txt生活全般の解決すべき課題.LineSpacing = 2.0!
        Me.Txt生活全般の解決すべき課題.Name = "Txt生活全般の解決すべき課題"
        Me.Txt生活全般の解決すべき課題.Style = "text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題.Text = resources.GetString("Txt生活全般の解決すべき課題.Text")
        Me.Txt生活全般の解決すべき課題.Top = 0.8039371!
        Me.Txt生活全般の解決すべき課題.Width = 3.041733!
        '
        'TextBox90
        '
        Me.TextBox90.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.CanGrow = False
        Me.TextBox90.Height = 0.2771654!
        Me.TextBox90.Left = 0.0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 14pt; text-align: center; vertical-align" & _
    ": middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせん福祉用具個別援助計画書（利用計画）"
        Me.TextBox90.Top = 0.2582677!
        Me.TextBox90.Width = 4.228741!
        '
        'Txt管理番号タイトル
        '
        Me.Txt管理番号タイトル.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.CanGrow = False
        Me.Txt管理番号タイトル.Height = 0.1271654!
        Me.Txt管理番号タイトル.Left = 5.114961!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "font-size: 8pt; text-align: center; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0.0!
        Me.Txt管理番号タイトル.Width = 0.6275592!
        '
        'TextBox92
        '
        Me.TextBox92.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.CanGrow = False
        Me.TextBox92.Height = 0.1582677!
        Me.TextBox92.Left = 5.114961!
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Style = "text-align: center"
        Me.TextBox92.Text = "作成日"
        Me.TextBox92.Top = 0.168504!
        Me.TextBox92.Width = 0.6275592!
        '
        'TextBox93
        '
        Me.TextBox93.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox93.CanGrow = False
        Me.TextBox93.Height = 0.1582677!
        Me.TextBox93.Left = 5.114961!
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Style = "text-align: center"
        Me.TextBox93.Text = "作成者"
        Me.TextBox93.Top = 0.3771654!
        Me.TextBox93.Width = 0.6275592!
        '
        'Txt管理番号
        '
        Me.Txt管理番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.CanGrow = False
        Me.Txt管理番号.Height = 0.1271654!
        Me.Txt管理番号.Left = 5.74252!
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt管理番号.Style = "font-size: 8pt; text-align: left; ddo-char-set: 1"
        Me.Txt管理番号.Text = Nothing
        Me.Txt管理番号.Top = 0.0!
        Me.Txt管理番号.Width = 1.329134!
        '
        'Txt作成日
        '
        Me.Txt作成日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt作成日.CanGrow = False
        Me.Txt作成日.Height = 0.1582677!
        Me.Txt作成日.Left = 5.74252!
        Me.Txt作成日.Name = "Txt作成日"
        Me.Txt作成日.Style = "text-align: left"
        Me.Txt作成日.Text = Nothing
        Me.Txt作成日.Top = 0.1685039!
        Me.Txt作成日.Width = 1.329134!
        '
        'Txt作成者
        '
        Me.Txt作成者.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt作成者.CanGrow = False
        Me.Txt作成者.Height = 0.1582677!
        Me.Txt作成者.Left = 5.74252!
        Me.Txt作成者.Name = "Txt作成者"
        Me.Txt作成者.Style = "font-size: 3.8pt; text-align: left; vertical-align: middle"
        Me.Txt作成者.Text = "壹貳參肆伍陸漆捌玖〇壹貳 壹貳參肆伍陸漆捌玖〇壹貳"
        Me.Txt作成者.Top = 0.3771653!
        Me.Txt作成者.Width = 1.329134!
        '
        'TextBox97
        '
        Me.TextBox97.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.CanGrow = False
        Me.TextBox97.Height = 0.1582677!
        Me.TextBox97.Left = 0.0!
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Style = "text-align: center; vertical-align: middle"
        Me.TextBox97.Text = "ご利用者"
        Me.TextBox97.Top = 0.05866142!
        Me.TextBox97.Width = 0.6275591!
        '
        'Txtご利用者
        '
        Me.Txtご利用者.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtご利用者.CanGrow = False
        Me.Txtご利用者.Height = 0.1582677!
        Me.Txtご利用者.Left = 0.6275582!
        Me.Txtご利用者.Name = "Txtご利用者"
        Me.Txtご利用者.Style = "text-align: left; vertical-align: middle"
        Me.Txtご利用者.Text = "壹貳參肆伍 陸漆捌玖〇"
        Me.Txtご利用者.Top = 0.05866142!
        Me.Txtご利用者.Width = 1.724411!
        '
        'txt様
        '
        Me.txt様.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt様.CanGrow = False
        Me.txt様.Height = 0.1582677!
        Me.txt様.Left = 2.355512!
        Me.txt様.Name = "txt様"
        Me.txt様.Style = "text-align: center; vertical-align: middle"
        Me.txt様.Text = "様"
        Me.txt様.Top = 0.05866142!
        Me.txt様.Width = 0.2826771!
        '
        'Txt福祉用具利用目標
        '
        Me.Txt福祉用具利用目標.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標.CanGrow = False
        Me.Txt福祉用具利用目標.Height = 1.553937!
        Me.Txt福祉用具利用目標.Left = 3.041733!
        Me.Txt福祉用具利用目標.LineSpacing = 2.0!
        Me.Txt福祉用具利用目標.Name = "Txt福祉用具利用目標"
        Me.Txt福祉用具利用目標.Style = "text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標.Text = resources.GetString("Txt福祉用具利用目標.Text")
        Me.Txt福祉用具利用目標.Top = 0.8039371!
        Me.Txt福祉用具利用目標.Width = 4.04252!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 3.041733!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox3.Text = "福祉用具利用目標"
        Me.TextBox3.Top = 0.603937!
        Me.TextBox3.Width = 4.04252!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.2311022!
        Me.TextBox4.Left = 0.0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox4.Text = "選定福祉用具（レンタル・販売）"
        Me.TextBox4.Top = 2.401575!
        Me.TextBox4.Width = 2.534252!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Height = 0.4622049!
        Me.TextBox5.Left = 0.0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 2.632677!
        Me.TextBox5.Width = 0.2086614!
        '
        'Txt選定理由1
        '
        Me.Txt選定理由1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由1.CanGrow = False
        Me.Txt選定理由1.DataField = "選定理由1"
        Me.Txt選定理由1.Height = 0.4622047!
        Me.Txt選定理由1.Left = 2.534252!
        Me.Txt選定理由1.LineSpacing = 2.0!
        Me.Txt選定理由1.Name = "Txt選定理由1"
        Me.Txt選定理由1.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由1.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & _
    "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & _
    "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由1.Top = 3.094882!
        Me.Txt選定理由1.Width = 4.55!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.CanGrow = False
        Me.TextBox9.Height = 0.2311022!
        Me.TextBox9.Left = 0.2086614!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox9.Text = "品目"
        Me.TextBox9.Top = 2.632677!
        Me.TextBox9.Width = 1.572441!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.2311022!
        Me.TextBox10.Left = 0.2086616!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox10.Text = "機種（型式）"
        Me.TextBox10.Top = 2.86378!
        Me.TextBox10.Width = 2.325591!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.2311022!
        Me.TextBox6.Left = 1.782677!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox6.Text = "単位数"
        Me.TextBox6.Top = 2.632677!
        Me.TextBox6.Width = 0.7515749!
        '
        'Txt機種型式1
        '
        Me.Txt機種型式1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式1.CanGrow = False
        Me.Txt機種型式1.DataField = "機種_型式1"
        Me.Txt機種型式1.Height = 0.2314961!
        Me.Txt機種型式1.Left = 0.2086614!
        Me.Txt機種型式1.LineSpacing = 2.0!
        Me.Txt機種型式1.Name = "Txt機種型式1"
        Me.Txt機種型式1.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式1.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式1.Top = 3.32559!
        Me.Txt機種型式1.Width = 2.325591!
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.CanGrow = False
        Me.TextBox11.Height = 0.4622049!
        Me.TextBox11.Left = 2.534252!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" & _
    "ign: middle"
        Me.TextBox11.Text = "選定理由"
        Me.TextBox11.Top = 2.632677!
        Me.TextBox11.Width = 4.55!
        '
        'Txt単位1
        '
        Me.Txt単位1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位1.CanGrow = False
        Me.Txt単位1.DataField = "単位数1"
        Me.Txt単位1.Height = 0.2311022!
        Me.Txt単位1.Left = 1.782677!
        Me.Txt単位1.Name = "Txt単位1"
        Me.Txt単位1.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位1.Text = "1234567890"
        Me.Txt単位1.Top = 3.094882!
        Me.Txt単位1.Width = 0.7515749!
        '
        'Txt品名1
        '
        Me.Txt品名1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名1.CanGrow = False
        Me.Txt品名1.DataField = "品目1"
        Me.Txt品名1.Height = 0.2311022!
        Me.Txt品名1.Left = 0.2086615!
        Me.Txt品名1.Name = "Txt品名1"
        Me.Txt品名1.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名1.Text = "１２３４５６７８９０１２"
        Me.Txt品名1.Top = 3.094882!
        Me.Txt品名1.Width = 1.572441!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.CanGrow = False
        Me.TextBox14.Height = 0.4622048!
        Me.TextBox14.Left = 0.0!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox14.Text = "①"
        Me.TextBox14.Top = 3.094882!
        Me.TextBox14.Width = 0.2086614!
        '
        'Txt選定理由2
        '
        Me.Txt選定理由2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由2.CanGrow = False
        Me.Txt選定理由2.DataField = "選定理由2"
        Me.Txt選定理由2.Height = 0.4622048!
        Me.Txt選定理由2.Left = 2.534252!
        Me.Txt選定理由2.LineSpacing = 2.0!
        Me.Txt選定理由2.Name = "Txt選定理由2"
        Me.Txt選定理由2.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由2.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由2.Top = 3.557087!
        Me.Txt選定理由2.Width = 4.55!
        '
        'Txt機種型式2
        '
        Me.Txt機種型式2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式2.CanGrow = False
        Me.Txt機種型式2.DataField = "機種_型式2"
        Me.Txt機種型式2.Height = 0.2311023!
        Me.Txt機種型式2.Left = 0.2086617!
        Me.Txt機種型式2.LineSpacing = 2.0!
        Me.Txt機種型式2.Name = "Txt機種型式2"
        Me.Txt機種型式2.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式2.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式2.Top = 3.788188!
        Me.Txt機種型式2.Width = 2.325591!
        '
        'Txt単位2
        '
        Me.Txt単位2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位2.CanGrow = False
        Me.Txt単位2.DataField = "単位数2"
        Me.Txt単位2.Height = 0.2311022!
        Me.Txt単位2.Left = 1.782677!
        Me.Txt単位2.Name = "Txt単位2"
        Me.Txt単位2.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位2.Text = "1234567890"
        Me.Txt単位2.Top = 3.557087!
        Me.Txt単位2.Width = 0.7515749!
        '
        'Txt品名2
        '
        Me.Txt品名2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名2.CanGrow = False
        Me.Txt品名2.DataField = "品目2"
        Me.Txt品名2.Height = 0.2311022!
        Me.Txt品名2.Left = 0.2086615!
        Me.Txt品名2.Name = "Txt品名2"
        Me.Txt品名2.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名2.Text = "１２３４５６７８９０１２"
        Me.Txt品名2.Top = 3.557088!
        Me.Txt品名2.Width = 1.572441!
        '
        'TextBox19
        '
        Me.TextBox19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.CanGrow = False
        Me.TextBox19.Height = 0.4622049!
        Me.TextBox19.Left = 0.0!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox19.Text = "②"
        Me.TextBox19.Top = 3.557088!
        Me.TextBox19.Width = 0.2086615!
        '
        'Txt選定理由3
        '
        Me.Txt選定理由3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由3.CanGrow = False
        Me.Txt選定理由3.DataField = "選定理由3"
        Me.Txt選定理由3.Height = 0.4622048!
        Me.Txt選定理由3.Left = 2.534252!
        Me.Txt選定理由3.LineSpacing = 2.0!
        Me.Txt選定理由3.Name = "Txt選定理由3"
        Me.Txt選定理由3.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由3.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由3.Top = 4.019292!
        Me.Txt選定理由3.Width = 4.55!
        '
        'Txt機種型式3
        '
        Me.Txt機種型式3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式3.CanGrow = False
        Me.Txt機種型式3.DataField = "機種_型式3"
        Me.Txt機種型式3.Height = 0.2311023!
        Me.Txt機種型式3.Left = 0.2086615!
        Me.Txt機種型式3.LineSpacing = 2.0!
        Me.Txt機種型式3.Name = "Txt機種型式3"
        Me.Txt機種型式3.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式3.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式3.Top = 4.250394!
        Me.Txt機種型式3.Width = 2.325591!
        '
        'Txt単位3
        '
        Me.Txt単位3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位3.CanGrow = False
        Me.Txt単位3.DataField = "単位数3"
        Me.Txt単位3.Height = 0.2311022!
        Me.Txt単位3.Left = 1.782677!
        Me.Txt単位3.Name = "Txt単位3"
        Me.Txt単位3.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位3.Text = "1234567890"
        Me.Txt単位3.Top = 4.019292!
        Me.Txt単位3.Width = 0.7515749!
        '
        'Txt品名3
        '
        Me.Txt品名3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名3.CanGrow = False
        Me.Txt品名3.DataField = "品目3"
        Me.Txt品名3.Height = 0.2311022!
        Me.Txt品名3.Left = 0.2086615!
        Me.Txt品名3.Name = "Txt品名3"
        Me.Txt品名3.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名3.Text = "１２３４５６７８９０１２"
        Me.Txt品名3.Top = 4.019292!
        Me.Txt品名3.Width = 1.572441!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Height = 0.4622049!
        Me.TextBox24.Left = 0.0!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox24.Text = "③"
        Me.TextBox24.Top = 4.019292!
        Me.TextBox24.Width = 0.2086615!
        '
        'Txt選定理由4
        '
        Me.Txt選定理由4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由4.CanGrow = False
        Me.Txt選定理由4.DataField = "選定理由4"
        Me.Txt選定理由4.Height = 0.4622048!
        Me.Txt選定理由4.Left = 2.534252!
        Me.Txt選定理由4.LineSpacing = 2.0!
        Me.Txt選定理由4.Name = "Txt選定理由4"
        Me.Txt選定理由4.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由4.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由4.Top = 4.481497!
        Me.Txt選定理由4.Width = 4.55!
        '
        'Txt機種型式4
        '
        Me.Txt機種型式4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式4.CanGrow = False
        Me.Txt機種型式4.DataField = "機種_型式4"
        Me.Txt機種型式4.Height = 0.2311023!
        Me.Txt機種型式4.Left = 0.2086615!
        Me.Txt機種型式4.LineSpacing = 2.0!
        Me.Txt機種型式4.Name = "Txt機種型式4"
        Me.Txt機種型式4.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式4.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式4.Top = 4.712599!
        Me.Txt機種型式4.Width = 2.325591!
        '
        'Txt単位4
        '
        Me.Txt単位4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位4.CanGrow = False
        Me.Txt単位4.DataField = "単位数4"
        Me.Txt単位4.Height = 0.2311022!
        Me.Txt単位4.Left = 1.782677!
        Me.Txt単位4.Name = "Txt単位4"
        Me.Txt単位4.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位4.Text = "1234567890"
        Me.Txt単位4.Top = 4.481497!
        Me.Txt単位4.Width = 0.7515749!
        '
        'Txt品名4
        '
        Me.Txt品名4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名4.CanGrow = False
        Me.Txt品名4.DataField = "品目4"
        Me.Txt品名4.Height = 0.2311022!
        Me.Txt品名4.Left = 0.2086615!
        Me.Txt品名4.Name = "Txt品名4"
        Me.Txt品名4.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名4.Text = "１２３４５６７８９０１２"
        Me.Txt品名4.Top = 4.481497!
        Me.Txt品名4.Width = 1.572441!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.CanGrow = False
        Me.TextBox29.Height = 0.4622049!
        Me.TextBox29.Left = 0.0!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox29.Text = "④"
        Me.TextBox29.Top = 4.481497!
        Me.TextBox29.Width = 0.2086615!
        '
        'Txt選定理由5
        '
        Me.Txt選定理由5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由5.CanGrow = False
        Me.Txt選定理由5.DataField = "選定理由5"
        Me.Txt選定理由5.Height = 0.4622048!
        Me.Txt選定理由5.Left = 2.534252!
        Me.Txt選定理由5.LineSpacing = 2.0!
        Me.Txt選定理由5.Name = "Txt選定理由5"
        Me.Txt選定理由5.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由5.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由5.Top = 4.943701!
        Me.Txt選定理由5.Width = 4.55!
        '
        'Txt機種型式5
        '
        Me.Txt機種型式5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.CanGrow = False
        Me.Txt機種型式5.DataField = "機種_型式5"
        Me.Txt機種型式5.Height = 0.2311023!
        Me.Txt機種型式5.Left = 0.2086615!
        Me.Txt機種型式5.LineSpacing = 2.0!
        Me.Txt機種型式5.Name = "Txt機種型式5"
        Me.Txt機種型式5.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式5.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式5.Top = 5.174804!
        Me.Txt機種型式5.Width = 2.325591!
        '
        'Txt単位5
        '
        Me.Txt単位5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位5.CanGrow = False
        Me.Txt単位5.DataField = "単位数5"
        Me.Txt単位5.Height = 0.2311022!
        Me.Txt単位5.Left = 1.782677!
        Me.Txt単位5.Name = "Txt単位5"
        Me.Txt単位5.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位5.Text = "1234567890"
        Me.Txt単位5.Top = 4.943702!
        Me.Txt単位5.Width = 0.7515749!
        '
        'Txt品名5
        '
        Me.Txt品名5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名5.CanGrow = False
        Me.Txt品名5.DataField = "品目5"
        Me.Txt品名5.Height = 0.2311022!
        Me.Txt品名5.Left = 0.2086615!
        Me.Txt品名5.Name = "Txt品名5"
        Me.Txt品名5.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名5.Text = "１２３４５６７８９０１２"
        Me.Txt品名5.Top = 4.943702!
        Me.Txt品名5.Width = 1.572441!
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.CanGrow = False
        Me.TextBox34.Height = 0.4622049!
        Me.TextBox34.Left = 0.0!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox34.Text = "⑤"
        Me.TextBox34.Top = 4.943702!
        Me.TextBox34.Width = 0.2086615!
        '
        'Txt選定理由6
        '
        Me.Txt選定理由6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由6.CanGrow = False
        Me.Txt選定理由6.DataField = "選定理由6"
        Me.Txt選定理由6.Height = 0.4622048!
        Me.Txt選定理由6.Left = 2.534252!
        Me.Txt選定理由6.LineSpacing = 2.0!
        Me.Txt選定理由6.Name = "Txt選定理由6"
        Me.Txt選定理由6.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由6.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由6.Top = 5.405907!
        Me.Txt選定理由6.Width = 4.55!
        '
        'Txt機種型式6
        '
        Me.Txt機種型式6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式6.CanGrow = False
        Me.Txt機種型式6.DataField = "機種_型式6"
        Me.Txt機種型式6.Height = 0.2311023!
        Me.Txt機種型式6.Left = 0.2086615!
        Me.Txt機種型式6.LineSpacing = 2.0!
        Me.Txt機種型式6.Name = "Txt機種型式6"
        Me.Txt機種型式6.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式6.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式6.Top = 5.637009!
        Me.Txt機種型式6.Width = 2.325591!
        '
        'Txt単位6
        '
        Me.Txt単位6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位6.CanGrow = False
        Me.Txt単位6.DataField = "単位数6"
        Me.Txt単位6.Height = 0.2311022!
        Me.Txt単位6.Left = 1.782677!
        Me.Txt単位6.Name = "Txt単位6"
        Me.Txt単位6.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位6.Text = "1234567890"
        Me.Txt単位6.Top = 5.405907!
        Me.Txt単位6.Width = 0.7515749!
        '
        'Txt品名6
        '
        Me.Txt品名6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名6.CanGrow = False
        Me.Txt品名6.DataField = "品目6"
        Me.Txt品名6.Height = 0.2311022!
        Me.Txt品名6.Left = 0.2086615!
        Me.Txt品名6.Name = "Txt品名6"
        Me.Txt品名6.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名6.Text = "１２３４５６７８９０１２"
        Me.Txt品名6.Top = 5.405907!
        Me.Txt品名6.Width = 1.572441!
        '
        'TextBox39
        '
        Me.TextBox39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.CanGrow = False
        Me.TextBox39.Height = 0.4622049!
        Me.TextBox39.Left = 0.0!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox39.Text = "⑥"
        Me.TextBox39.Top = 5.405907!
        Me.TextBox39.Width = 0.2086615!
        '
        'Txt選定理由7
        '
        Me.Txt選定理由7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由7.CanGrow = False
        Me.Txt選定理由7.DataField = "選定理由7"
        Me.Txt選定理由7.Height = 0.4622048!
        Me.Txt選定理由7.Left = 2.534252!
        Me.Txt選定理由7.LineSpacing = 2.0!
        Me.Txt選定理由7.Name = "Txt選定理由7"
        Me.Txt選定理由7.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由7.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由7.Top = 5.868111!
        Me.Txt選定理由7.Width = 4.55!
        '
        'Txt機種型式7
        '
        Me.Txt機種型式7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.CanGrow = False
        Me.Txt機種型式7.DataField = "機種_型式7"
        Me.Txt機種型式7.Height = 0.2311023!
        Me.Txt機種型式7.Left = 0.2086614!
        Me.Txt機種型式7.LineSpacing = 2.0!
        Me.Txt機種型式7.Name = "Txt機種型式7"
        Me.Txt機種型式7.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式7.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式7.Top = 6.099213!
        Me.Txt機種型式7.Width = 2.325591!
        '
        'Txt単位7
        '
        Me.Txt単位7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位7.CanGrow = False
        Me.Txt単位7.DataField = "単位数7"
        Me.Txt単位7.Height = 0.2311022!
        Me.Txt単位7.Left = 1.782677!
        Me.Txt単位7.Name = "Txt単位7"
        Me.Txt単位7.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位7.Text = "1234567890"
        Me.Txt単位7.Top = 5.868111!
        Me.Txt単位7.Width = 0.7515749!
        '
        'Txt品名7
        '
        Me.Txt品名7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名7.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名7.CanGrow = False
        Me.Txt品名7.DataField = "品目7"
        Me.Txt品名7.Height = 0.2311022!
        Me.Txt品名7.Left = 0.2086615!
        Me.Txt品名7.Name = "Txt品名7"
        Me.Txt品名7.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名7.Text = "１２３４５６７８９０１２"
        Me.Txt品名7.Top = 5.868111!
        Me.Txt品名7.Width = 1.572441!
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.CanGrow = False
        Me.TextBox44.Height = 0.4622049!
        Me.TextBox44.Left = 0.0!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox44.Text = "⑦"
        Me.TextBox44.Top = 5.868111!
        Me.TextBox44.Width = 0.2086615!
        '
        'Txt選定理由8
        '
        Me.Txt選定理由8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由8.CanGrow = False
        Me.Txt選定理由8.DataField = "選定理由8"
        Me.Txt選定理由8.Height = 0.4622048!
        Me.Txt選定理由8.Left = 2.534252!
        Me.Txt選定理由8.LineSpacing = 2.0!
        Me.Txt選定理由8.Name = "Txt選定理由8"
        Me.Txt選定理由8.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由8.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由8.Top = 6.330316!
        Me.Txt選定理由8.Width = 4.55!
        '
        'Txt機種型式8
        '
        Me.Txt機種型式8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式8.CanGrow = False
        Me.Txt機種型式8.DataField = "機種_型式8"
        Me.Txt機種型式8.Height = 0.2311023!
        Me.Txt機種型式8.Left = 0.2086615!
        Me.Txt機種型式8.LineSpacing = 2.0!
        Me.Txt機種型式8.Name = "Txt機種型式8"
        Me.Txt機種型式8.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式8.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式8.Top = 6.561418!
        Me.Txt機種型式8.Width = 2.325591!
        '
        'Txt単位8
        '
        Me.Txt単位8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位8.CanGrow = False
        Me.Txt単位8.DataField = "単位数8"
        Me.Txt単位8.Height = 0.2311022!
        Me.Txt単位8.Left = 1.782677!
        Me.Txt単位8.Name = "Txt単位8"
        Me.Txt単位8.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位8.Text = "1234567890"
        Me.Txt単位8.Top = 6.330316!
        Me.Txt単位8.Width = 0.7515749!
        '
        'Txt品名8
        '
        Me.Txt品名8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名8.CanGrow = False
        Me.Txt品名8.DataField = "品目8"
        Me.Txt品名8.Height = 0.2311022!
        Me.Txt品名8.Left = 0.2086615!
        Me.Txt品名8.Name = "Txt品名8"
        Me.Txt品名8.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名8.Text = "１２３４５６７８９０１２"
        Me.Txt品名8.Top = 6.330316!
        Me.Txt品名8.Width = 1.572441!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.CanGrow = False
        Me.TextBox49.Height = 0.4622049!
        Me.TextBox49.Left = 0.0!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox49.Text = "⑧"
        Me.TextBox49.Top = 6.330316!
        Me.TextBox49.Width = 0.2086615!
        '
        'Txt選定理由9
        '
        Me.Txt選定理由9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由9.CanGrow = False
        Me.Txt選定理由9.DataField = "選定理由9"
        Me.Txt選定理由9.Height = 0.4622048!
        Me.Txt選定理由9.Left = 2.534252!
        Me.Txt選定理由9.LineSpacing = 2.0!
        Me.Txt選定理由9.Name = "Txt選定理由9"
        Me.Txt選定理由9.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由9.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由9.Top = 6.79252!
        Me.Txt選定理由9.Width = 4.552362!
        '
        'Txt機種型式9
        '
        Me.Txt機種型式9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式9.CanGrow = False
        Me.Txt機種型式9.DataField = "機種_型式9"
        Me.Txt機種型式9.Height = 0.2311023!
        Me.Txt機種型式9.Left = 0.2086615!
        Me.Txt機種型式9.LineSpacing = 2.0!
        Me.Txt機種型式9.Name = "Txt機種型式9"
        Me.Txt機種型式9.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式9.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式9.Top = 7.023623!
        Me.Txt機種型式9.Width = 2.325591!
        '
        'Txt単位9
        '
        Me.Txt単位9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位9.CanGrow = False
        Me.Txt単位9.DataField = "単位数9"
        Me.Txt単位9.Height = 0.2311022!
        Me.Txt単位9.Left = 1.782677!
        Me.Txt単位9.Name = "Txt単位9"
        Me.Txt単位9.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位9.Text = "1234567890"
        Me.Txt単位9.Top = 6.792521!
        Me.Txt単位9.Width = 0.7515749!
        '
        'Txt品名9
        '
        Me.Txt品名9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名9.CanGrow = False
        Me.Txt品名9.DataField = "品目9"
        Me.Txt品名9.Height = 0.2311022!
        Me.Txt品名9.Left = 0.2086615!
        Me.Txt品名9.Name = "Txt品名9"
        Me.Txt品名9.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名9.Text = "１２３４５６７８９０１２"
        Me.Txt品名9.Top = 6.792521!
        Me.Txt品名9.Width = 1.572441!
        '
        'TextBox54
        '
        Me.TextBox54.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox54.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox54.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox54.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox54.CanGrow = False
        Me.TextBox54.Height = 0.4622049!
        Me.TextBox54.Left = 0.0!
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox54.Text = "⑨"
        Me.TextBox54.Top = 6.792521!
        Me.TextBox54.Width = 0.2086615!
        '
        'Txt選定理由10
        '
        Me.Txt選定理由10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由10.CanGrow = False
        Me.Txt選定理由10.DataField = "選定理由10"
        Me.Txt選定理由10.Height = 0.4622048!
        Me.Txt選定理由10.Left = 2.534252!
        Me.Txt選定理由10.LineSpacing = 2.0!
        Me.Txt選定理由10.Name = "Txt選定理由10"
        Me.Txt選定理由10.Style = "text-align: left; vertical-align: top"
        Me.Txt選定理由10.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由10.Top = 7.254725!
        Me.Txt選定理由10.Width = 4.55!
        '
        'Txt機種型式10
        '
        Me.Txt機種型式10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式10.CanGrow = False
        Me.Txt機種型式10.DataField = "機種_型式10"
        Me.Txt機種型式10.Height = 0.2311023!
        Me.Txt機種型式10.Left = 0.2086615!
        Me.Txt機種型式10.LineSpacing = 2.0!
        Me.Txt機種型式10.Name = "Txt機種型式10"
        Me.Txt機種型式10.Style = "text-align: left; vertical-align: middle"
        Me.Txt機種型式10.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式10.Top = 7.485827!
        Me.Txt機種型式10.Width = 2.325591!
        '
        'Txt単位10
        '
        Me.Txt単位10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位10.CanGrow = False
        Me.Txt単位10.DataField = "単位数10"
        Me.Txt単位10.Height = 0.2311022!
        Me.Txt単位10.Left = 1.782677!
        Me.Txt単位10.Name = "Txt単位10"
        Me.Txt単位10.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位10.Text = "1234567890"
        Me.Txt単位10.Top = 7.254725!
        Me.Txt単位10.Width = 0.7515749!
        '
        'Txt品名10
        '
        Me.Txt品名10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名10.CanGrow = False
        Me.Txt品名10.DataField = "品目10"
        Me.Txt品名10.Height = 0.2311022!
        Me.Txt品名10.Left = 0.2086615!
        Me.Txt品名10.Name = "Txt品名10"
        Me.Txt品名10.Style = "font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名10.Text = "１２３４５６７８９０１２"
        Me.Txt品名10.Top = 7.254725!
        Me.Txt品名10.Width = 1.572441!
        '
        'TextBox59
        '
        Me.TextBox59.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.CanGrow = False
        Me.TextBox59.Height = 0.4622049!
        Me.TextBox59.Left = 0.0!
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox59.Text = "⑩"
        Me.TextBox59.Top = 7.254725!
        Me.TextBox59.Width = 0.2086615!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.CanGrow = False
        Me.TextBox60.Height = 1.37874!
        Me.TextBox60.Left = 0.0!
        Me.TextBox60.LineSpacing = 2.0!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" & _
    "gn: middle; ddo-font-vertical: true"
        Me.TextBox60.Text = "留意事項"
        Me.TextBox60.Top = 7.741734!
        Me.TextBox60.Width = 0.2086615!
        '
        'Txt留意点
        '
        Me.Txt留意点.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.CanGrow = False
        Me.Txt留意点.Height = 1.378739!
        Me.Txt留意点.Left = 0.2086614!
        Me.Txt留意点.LineSpacing = 2.0!
        Me.Txt留意点.Name = "Txt留意点"
        Me.Txt留意点.Style = "font-size: 9.1pt; text-align: left; vertical-align: top"
        Me.Txt留意点.Text = resources.GetString("Txt留意点.Text")
        Me.Txt留意点.Top = 7.741734!
        Me.Txt留意点.Width = 6.877953!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 2.812205!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "vertical-align: middle"
        Me.Label14.Text = "納入予定日：　　　　年　　　　月　　　　日"
        Me.Label14.Top = 2.401575!
        Me.Label14.Width = 2.684646!
        '
        'Lbl納入予定日_日
        '
        Me.Lbl納入予定日_日.Height = 0.1999998!
        Me.Lbl納入予定日_日.HyperLink = Nothing
        Me.Lbl納入予定日_日.Left = 5.094882!
        Me.Lbl納入予定日_日.Name = "Lbl納入予定日_日"
        Me.Lbl納入予定日_日.Style = "text-align: right; vertical-align: middle"
        Me.Lbl納入予定日_日.Text = "00"
        Me.Lbl納入予定日_日.Top = 2.401575!
        Me.Lbl納入予定日_日.Width = 0.1874013!
        '
        'Lbl納入予定日_月
        '
        Me.Lbl納入予定日_月.Height = 0.1999998!
        Me.Lbl納入予定日_月.HyperLink = Nothing
        Me.Lbl納入予定日_月.Left = 4.499607!
        Me.Lbl納入予定日_月.Name = "Lbl納入予定日_月"
        Me.Lbl納入予定日_月.Style = "text-align: right; vertical-align: middle"
        Me.Lbl納入予定日_月.Text = "00"
        Me.Lbl納入予定日_月.Top = 2.401575!
        Me.Lbl納入予定日_月.Width = 0.1874012!
        '
        'Lbl納入予定日_和暦年
        '
        Me.Lbl納入予定日_和暦年.Height = 0.1999998!
        Me.Lbl納入予定日_和暦年.HyperLink = Nothing
        Me.Lbl納入予定日_和暦年.Left = 3.605118!
        Me.Lbl納入予定日_和暦年.Name = "Lbl納入予定日_和暦年"
        Me.Lbl納入予定日_和暦年.Style = "text-align: right; vertical-align: middle"
        Me.Lbl納入予定日_和暦年.Text = "平成00"
        Me.Lbl納入予定日_和暦年.Top = 2.401575!
        Me.Lbl納入予定日_和暦年.Width = 0.4566925!
        '
        'lbl同意欄
        '
        Me.lbl同意欄.Height = 0.2208664!
        Me.lbl同意欄.HyperLink = Nothing
        Me.lbl同意欄.Left = 0.0!
        Me.lbl同意欄.Name = "lbl同意欄"
        Me.lbl同意欄.Style = "font-size: 12pt; ddo-char-set: 1"
        Me.lbl同意欄.Text = "以上、福祉用具個別援助計画書に基づき、サービス提供を行います。"
        Me.lbl同意欄.Top = 0.0!
        Me.lbl同意欄.Width = 7.074016!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "vertical-align: middle"
        Me.Label2.Text = "ご本人・ご家族への説明・同意"
        Me.Label2.Top = 0.2507887!
        Me.Label2.Width = 1.833465!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.833465!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "vertical-align: middle"
        Me.Label3.Text = "　　　　　年　　　月　　　日"
        Me.Label3.Top = 0.2507887!
        Me.Label3.Width = 1.886221!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.499607!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "vertical-align: middle"
        Me.Label4.Text = "同意署名"
        Me.Label4.Top = 0.2507887!
        Me.Label4.Width = 2.574409!
        '
        'Label5
        '
        Me.Label5.Height = 0.2!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right; vertical-align: middle"
        Me.Label5.Text = "法人名称："
        Me.Label5.Top = 0.4948864!
        Me.Label5.Width = 0.6901575!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right; vertical-align: top"
        Me.Label6.Text = "住　所："
        Me.Label6.Top = 0.7358268!
        Me.Label6.Width = 0.6901575!
        '
        'Label7
        '
        Me.Label7.Height = 0.2!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.0!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right; vertical-align: middle"
        Me.Label7.Text = "TEL："
        Me.Label7.Top = 1.058661!
        Me.Label7.Width = 0.6901575!
        '
        'Lbl法人名称
        '
        Me.Lbl法人名称.Height = 0.2!
        Me.Lbl法人名称.HyperLink = Nothing
        Me.Lbl法人名称.Left = 0.6901575!
        Me.Lbl法人名称.Name = "Lbl法人名称"
        Me.Lbl法人名称.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
        Me.Lbl法人名称.Text = ""
        Me.Lbl法人名称.Top = 0.4948883!
        Me.Lbl法人名称.Width = 2.455512!
        '
        'Lbl住所
        '
        Me.Lbl住所.Height = 0.2952756!
        Me.Lbl住所.HyperLink = Nothing
        Me.Lbl住所.Left = 0.6901575!
        Me.Lbl住所.LineSpacing = 2.0!
        Me.Lbl住所.Name = "Lbl住所"
        Me.Lbl住所.Style = "text-align: left; vertical-align: top"
        Me.Lbl住所.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Lbl住所.Top = 0.7358288!
        Me.Lbl住所.Width = 6.373622!
        '
        'LblTel
        '
        Me.LblTel.Height = 0.2!
        Me.LblTel.HyperLink = Nothing
        Me.LblTel.Left = 0.6901575!
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Style = "text-align: left; vertical-align: middle"
        Me.LblTel.Text = ""
        Me.LblTel.Top = 1.058661!
        Me.LblTel.Width = 1.320473!
        '
        'LblFax
        '
        Me.LblFax.Height = 0.2!
        Me.LblFax.HyperLink = Nothing
        Me.LblFax.Left = 2.419685!
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Style = "text-align: left; vertical-align: middle"
        Me.LblFax.Text = ""
        Me.LblFax.Top = 1.058661!
        Me.LblFax.Width = 1.320473!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 2.01063!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: right; vertical-align: middle"
        Me.Label12.Text = "FAX："
        Me.Label12.Top = 1.058661!
        Me.Label12.Width = 0.4090552!
        '
        'TextBox147
        '
        Me.TextBox147.Height = 0.1271656!
        Me.TextBox147.Left = 4.706693!
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.TextBox147.Text = "一般社団法人　全国福祉用具専門相談員協会(23.0版)"
        Me.TextBox147.Top = 1.183465!
        Me.TextBox147.Width = 2.379921!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 3.145669!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "text-align: right; vertical-align: middle"
        Me.Label13.Text = "（　　　　　　）営業所　担当者（　　　　　　　　　　　　　　）"
        Me.Label13.Top = 0.4948826!
        Me.Label13.Width = 3.928347!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lbl同意欄, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Lbl法人名称, Me.Lbl住所, Me.LblTel, Me.LblFax, Me.Label12, Me.TextBox147, Me.Label13})
        Me.GroupFooter1.Height = 1.322916!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptサービス計画_提供サービス計画書_福祉用具_利用計画
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.5905512!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.5905512!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-f" & _
            "amily: ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt生活全般の解決すべき課題, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt作成日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt作成者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox97, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtご利用者, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt様, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具利用目標, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt留意点, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl納入予定日_日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl納入予定日_月, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl納入予定日_和暦年, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl同意欄, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl法人名称, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl住所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblTel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LblFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox147, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
