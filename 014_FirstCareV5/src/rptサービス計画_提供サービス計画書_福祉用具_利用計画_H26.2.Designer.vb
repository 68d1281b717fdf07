Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画_H26
    Inherits BelriTix.レポート_base

    'メモ: 以下のプロシージャは Microsoft ActiveReports デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptサービス計画_提供サービス計画書_福祉用具_利用計画_H26))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lbl生年月日_年 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt担当ケアマネジャー = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt支援事業所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt認定期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt介護度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt年齢 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt性別 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフリガナ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具利用目標4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生活全般の解決すべき課題4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具利用目標3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生活全般の解決すべき課題3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具利用目標2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生活全般の解決すべき課題2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具利用目標1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生活全般の解決すべき課題1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox79 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt留意点 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox60 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt選定理由1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種型式1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt単位1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品名1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lbl生年月日_和暦年号まる1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl様 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lbl福祉用具専門相談員 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_年, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt担当ケアマネジャー, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt支援事業所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt認定期間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt介護度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt年齢, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt性別, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフリガナ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具利用目標4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生活全般の解決すべき課題4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具利用目標3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生活全般の解決すべき課題3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具利用目標2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生活全般の解決すべき課題2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具利用目標1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生活全般の解決すべき課題1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt留意点, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt選定理由1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種型式1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt単位1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品名1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl様, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lbl福祉用具専門相談員, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox90, Me.Txt管理番号タイトル, Me.Txt管理番号, Me.Lbl生年月日_年, Me.Lbl生年月日_月, Me.Lbl生年月日_日, Me.Txt担当ケアマネジャー, Me.TextBox20, Me.Txt支援事業所, Me.TextBox22, Me.Txt認定期間, Me.Txt介護度, Me.Txt年齢, Me.Txt生年月日, Me.Txt性別, Me.Txt氏名, Me.TextBox2, Me.TextBox16, Me.TextBox15, Me.TextBox13, Me.TextBox12, Me.TextBox8, Me.Txtフリガナ, Me.TextBox1, Me.Txt福祉用具利用目標4, Me.Txt生活全般の解決すべき課題4, Me.TextBox30, Me.Txt福祉用具利用目標3, Me.Txt生活全般の解決すべき課題3, Me.TextBox26, Me.Txt福祉用具利用目標2, Me.Txt生活全般の解決すべき課題2, Me.TextBox21, Me.Txt福祉用具利用目標1, Me.Txt生活全般の解決すべき課題1, Me.TextBox7, Me.TextBox3, Me.TextBox79, Me.Txt留意点, Me.TextBox60, Me.Txt選定理由8, Me.Txt機種型式8, Me.Txt単位8, Me.Txt品名8, Me.TextBox49, Me.Txt選定理由7, Me.Txt機種型式7, Me.Txt単位7, Me.Txt品名7, Me.TextBox44, Me.Txt選定理由6, Me.Txt機種型式6, Me.Txt単位6, Me.Txt品名6, Me.TextBox39, Me.Txt選定理由5, Me.Txt機種型式5, Me.Txt単位5, Me.Txt品名5, Me.TextBox34, Me.Txt選定理由4, Me.Txt機種型式4, Me.Txt単位4, Me.Txt品名4, Me.TextBox29, Me.Txt選定理由3, Me.Txt機種型式3, Me.Txt単位3, Me.Txt品名3, Me.TextBox24, Me.Txt選定理由2, Me.Txt機種型式2, Me.Txt単位2, Me.Txt品名2, Me.TextBox19, Me.Txt選定理由1, Me.Txt機種型式1, Me.Txt単位1, Me.Txt品名1, Me.TextBox14, Me.TextBox11, Me.TextBox10, Me.TextBox6, Me.TextBox9, Me.TextBox5, Me.TextBox4, Me.Lbl生年月日_和暦年号まる1, Me.lbl様, Me.Lbl生年月日_和暦年号まる2, Me.Lbl生年月日_和暦年号まる3})
        Me.Detail.Height = 10.10688!
        Me.Detail.Name = "Detail"
        Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        '
        'TextBox90
        '
        Me.TextBox90.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox90.CanGrow = False
        Me.TextBox90.Height = 0.472441!
        Me.TextBox90.Left = 0.0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 16.5pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせん 福祉用具サービス計画書(利用計画)"
        Me.TextBox90.Top = 0.2582677!
        Me.TextBox90.Width = 4.744095!
        '
        'Txt管理番号タイトル
        '
        Me.Txt管理番号タイトル.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.CanGrow = False
        Me.Txt管理番号タイトル.Height = 0.2362205!
        Me.Txt管理番号タイトル.Left = 5.037796!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "font-size: 8.7pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0.3748032!
        Me.Txt管理番号タイトル.Width = 0.5511811!
        '
        'Txt管理番号
        '
        Me.Txt管理番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.CanGrow = False
        Me.Txt管理番号.Height = 0.2362205!
        Me.Txt管理番号.Left = 5.588976!
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt管理番号.Style = "font-size: 8.7pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.Txt管理番号.Text = Nothing
        Me.Txt管理番号.Top = 0.3748032!
        Me.Txt管理番号.Width = 1.673228!
        '
        'Lbl生年月日_年
        '
        Me.Lbl生年月日_年.Height = 0.2!
        Me.Lbl生年月日_年.HyperLink = Nothing
        Me.Lbl生年月日_年.Left = 3.522047!
        Me.Lbl生年月日_年.Name = "Lbl生年月日_年"
        Me.Lbl生年月日_年.Style = "font-size: 7pt; text-align: right; vertical-align: middle"
        Me.Lbl生年月日_年.Text = "00"
        Me.Lbl生年月日_年.Top = 1.084646!
        Me.Lbl生年月日_年.Width = 0.134646!
        '
        'Lbl生年月日_月
        '
        Me.Lbl生年月日_月.Height = 0.2!
        Me.Lbl生年月日_月.HyperLink = Nothing
        Me.Lbl生年月日_月.Left = 3.750394!
        Me.Lbl生年月日_月.Name = "Lbl生年月日_月"
        Me.Lbl生年月日_月.Style = "font-size: 7pt; text-align: right; vertical-align: middle"
        Me.Lbl生年月日_月.Text = "00"
        Me.Lbl生年月日_月.Top = 1.084646!
        Me.Lbl生年月日_月.Width = 0.134646!
        '
        'Lbl生年月日_日
        '
        Me.Lbl生年月日_日.Height = 0.2!
        Me.Lbl生年月日_日.HyperLink = Nothing
        Me.Lbl生年月日_日.Left = 3.949213!
        Me.Lbl生年月日_日.Name = "Lbl生年月日_日"
        Me.Lbl生年月日_日.Style = "font-size: 7pt; text-align: right; vertical-align: middle"
        Me.Lbl生年月日_日.Text = "00"
        Me.Lbl生年月日_日.Top = 1.084646!
        Me.Lbl生年月日_日.Width = 0.134646!
        '
        'Txt担当ケアマネジャー
        '
        Me.Txt担当ケアマネジャー.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.CanGrow = False
        Me.Txt担当ケアマネジャー.Height = 0.3354324!
        Me.Txt担当ケアマネジャー.Left = 5.875197!
        Me.Txt担当ケアマネジャー.Name = "Txt担当ケアマネジャー"
        Me.Txt担当ケアマネジャー.Style = "font-size: 4.3pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.Txt担当ケアマネジャー.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.Txt担当ケアマネジャー.Top = 1.337795!
        Me.Txt担当ケアマネジャー.Width = 1.506694!
        '
        'TextBox20
        '
        Me.TextBox20.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox20.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox20.CanGrow = False
        Me.TextBox20.Height = 0.3354324!
        Me.TextBox20.Left = 5.177166!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Style = "background-color: LightGrey; font-size: 5.25pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 1"
        Me.TextBox20.Text = "担当ケアマネジャー"
        Me.TextBox20.Top = 1.337795!
        Me.TextBox20.Width = 0.6980315!
        '
        'Txt支援事業所
        '
        Me.Txt支援事業所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.CanGrow = False
        Me.Txt支援事業所.Height = 0.3354324!
        Me.Txt支援事業所.Left = 0.65!
        Me.Txt支援事業所.LineSpacing = 2.0!
        Me.Txt支援事業所.Name = "Txt支援事業所"
        Me.Txt支援事業所.Style = "text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.Txt支援事業所.Text = Nothing
        Me.Txt支援事業所.Top = 1.337795!
        Me.Txt支援事業所.Width = 4.527165!
        '
        'TextBox22
        '
        Me.TextBox22.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox22.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox22.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox22.CanGrow = False
        Me.TextBox22.Height = 0.3354323!
        Me.TextBox22.Left = 0.0!
        Me.TextBox22.LineSpacing = 2.0!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Style = "background-color: LightGrey; font-size: 6.6pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 128"
        Me.TextBox22.Text = "居宅介護    支援事業所"
        Me.TextBox22.Top = 1.337795!
        Me.TextBox22.Width = 0.6417323!
        '
        'Txt認定期間
        '
        Me.Txt認定期間.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.CanGrow = False
        Me.Txt認定期間.Height = 0.3043307!
        Me.Txt認定期間.Left = 5.177166!
        Me.Txt認定期間.Name = "Txt認定期間"
        Me.Txt認定期間.Style = "font-size: 8pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.Txt認定期間.Text = Nothing
        Me.Txt認定期間.Top = 1.033465!
        Me.Txt認定期間.Width = 2.204724!
        '
        'Txt介護度
        '
        Me.Txt介護度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.CanGrow = False
        Me.Txt介護度.Height = 0.3043307!
        Me.Txt介護度.Left = 4.625985!
        Me.Txt介護度.Name = "Txt介護度"
        Me.Txt介護度.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt介護度.Text = Nothing
        Me.Txt介護度.Top = 1.033465!
        Me.Txt介護度.Width = 0.5511811!
        '
        'Txt年齢
        '
        Me.Txt年齢.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.CanGrow = False
        Me.Txt年齢.Height = 0.3043307!
        Me.Txt年齢.Left = 4.173229!
        Me.Txt年齢.Name = "Txt年齢"
        Me.Txt年齢.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt年齢.Text = Nothing
        Me.Txt年齢.Top = 1.033465!
        Me.Txt年齢.Width = 0.4527559!
        '
        'Txt生年月日
        '
        Me.Txt生年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.CanGrow = False
        Me.Txt生年月日.Height = 0.3043307!
        Me.Txt生年月日.Left = 3.073229!
        Me.Txt生年月日.Name = "Txt生年月日"
        Me.Txt生年月日.Style = "font-size: 7pt; text-align: right; vertical-align: middle; ddo-char-set: 128"
        Me.Txt生年月日.Text = "M・T・S    年  月  日"
        Me.Txt生年月日.Top = 1.033465!
        Me.Txt生年月日.Width = 1.102362!
        '
        'Txt性別
        '
        Me.Txt性別.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.CanGrow = False
        Me.Txt性別.Height = 0.3043307!
        Me.Txt性別.Left = 2.640158!
        Me.Txt性別.Name = "Txt性別"
        Me.Txt性別.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt性別.Text = Nothing
        Me.Txt性別.Top = 1.033465!
        Me.Txt性別.Width = 0.4330708!
        '
        'Txt氏名
        '
        Me.Txt氏名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.CanGrow = False
        Me.Txt氏名.Height = 0.3043306!
        Me.Txt氏名.Left = 0.6500001!
        Me.Txt氏名.LineSpacing = 2.0!
        Me.Txt氏名.Name = "Txt氏名"
        Me.Txt氏名.Style = "font-size: 5.5pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.Txt氏名.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.Txt氏名.Top = 1.033465!
        Me.Txt氏名.Width = 1.990158!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.3043306!
        Me.TextBox2.Left = 0.0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox2.Text = "利用者名"
        Me.TextBox2.Top = 1.033465!
        Me.TextBox2.Width = 0.6417323!
        '
        'TextBox16
        '
        Me.TextBox16.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.CanGrow = False
        Me.TextBox16.Height = 0.2!
        Me.TextBox16.Left = 5.177166!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox16.Text = "認定期間"
        Me.TextBox16.Top = 0.8334646!
        Me.TextBox16.Width = 2.204725!
        '
        'TextBox15
        '
        Me.TextBox15.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.CanGrow = False
        Me.TextBox15.Height = 0.2!
        Me.TextBox15.Left = 4.625985!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox15.Text = "要介護度"
        Me.TextBox15.Top = 0.8334646!
        Me.TextBox15.Width = 0.5511811!
        '
        'TextBox13
        '
        Me.TextBox13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.CanGrow = False
        Me.TextBox13.Height = 0.2!
        Me.TextBox13.Left = 4.173229!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox13.Text = "年齢"
        Me.TextBox13.Top = 0.8334646!
        Me.TextBox13.Width = 0.4527559!
        '
        'TextBox12
        '
        Me.TextBox12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.CanGrow = False
        Me.TextBox12.Height = 0.2!
        Me.TextBox12.Left = 3.073229!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox12.Text = "生年月日"
        Me.TextBox12.Top = 0.8334646!
        Me.TextBox12.Width = 1.102362!
        '
        'TextBox8
        '
        Me.TextBox8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.CanGrow = False
        Me.TextBox8.Height = 0.2!
        Me.TextBox8.Left = 2.640158!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox8.Text = "性別"
        Me.TextBox8.Top = 0.8334646!
        Me.TextBox8.Width = 0.4330709!
        '
        'Txtフリガナ
        '
        Me.Txtフリガナ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.CanGrow = False
        Me.Txtフリガナ.Height = 0.2!
        Me.Txtフリガナ.Left = 0.6500001!
        Me.Txtフリガナ.Name = "Txtフリガナ"
        Me.Txtフリガナ.Style = "font-size: 5.5pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.Txtフリガナ.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txtフリガナ.Top = 0.8334646!
        Me.Txtフリガナ.Width = 1.990158!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char-" &
    "set: 128"
        Me.TextBox1.Text = "フリガナ"
        Me.TextBox1.Top = 0.8334646!
        Me.TextBox1.Width = 0.6417323!
        '
        'Txt福祉用具利用目標4
        '
        Me.Txt福祉用具利用目標4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標4.CanGrow = False
        Me.Txt福祉用具利用目標4.DataField = "福祉用具利用目標4"
        Me.Txt福祉用具利用目標4.Height = 0.4330709!
        Me.Txt福祉用具利用目標4.Left = 3.21063!
        Me.Txt福祉用具利用目標4.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標4.Name = "Txt福祉用具利用目標4"
        Me.Txt福祉用具利用目標4.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標4.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標4.Text = resources.GetString("Txt福祉用具利用目標4.Text")
        Me.Txt福祉用具利用目標4.Top = 3.454725!
        Me.Txt福祉用具利用目標4.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題4
        '
        Me.Txt生活全般の解決すべき課題4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題4.CanGrow = False
        Me.Txt生活全般の解決すべき課題4.DataField = "生活全般の解決すべき課題4"
        Me.Txt生活全般の解決すべき課題4.Height = 0.4330709!
        Me.Txt生活全般の解決すべき課題4.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題4.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題4.Name = "Txt生活全般の解決すべき課題4"
        Me.Txt生活全般の解決すべき課題4.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題4.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題4.Text = resources.GetString("Txt生活全般の解決すべき課題4.Text")
        Me.Txt生活全般の解決すべき課題4.Top = 3.454725!
        Me.Txt生活全般の解決すべき課題4.Width = 2.991733!
        '
        'TextBox30
        '
        Me.TextBox30.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.CanGrow = False
        Me.TextBox30.Height = 0.4330709!
        Me.TextBox30.Left = 0.0!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Style = "font-weight: normal; text-align: center; text-justify: auto; vertical-align: middl" &
    "e"
        Me.TextBox30.Text = "4"
        Me.TextBox30.Top = 3.454725!
        Me.TextBox30.Width = 0.2165354!
        '
        'Txt福祉用具利用目標3
        '
        Me.Txt福祉用具利用目標3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標3.CanGrow = False
        Me.Txt福祉用具利用目標3.DataField = "福祉用具利用目標3"
        Me.Txt福祉用具利用目標3.Height = 0.4330709!
        Me.Txt福祉用具利用目標3.Left = 3.21063!
        Me.Txt福祉用具利用目標3.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標3.Name = "Txt福祉用具利用目標3"
        Me.Txt福祉用具利用目標3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標3.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標3.Text = resources.GetString("Txt福祉用具利用目標3.Text")
        Me.Txt福祉用具利用目標3.Top = 3.021654!
        Me.Txt福祉用具利用目標3.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題3
        '
        Me.Txt生活全般の解決すべき課題3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題3.CanGrow = False
        Me.Txt生活全般の解決すべき課題3.DataField = "生活全般の解決すべき課題3"
        Me.Txt生活全般の解決すべき課題3.Height = 0.4330709!
        Me.Txt生活全般の解決すべき課題3.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題3.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題3.Name = "Txt生活全般の解決すべき課題3"
        Me.Txt生活全般の解決すべき課題3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題3.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題3.Text = resources.GetString("Txt生活全般の解決すべき課題3.Text")
        Me.Txt生活全般の解決すべき課題3.Top = 3.021654!
        Me.Txt生活全般の解決すべき課題3.Width = 2.991733!
        '
        'TextBox26
        '
        Me.TextBox26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.CanGrow = False
        Me.TextBox26.Height = 0.4330709!
        Me.TextBox26.Left = 0.0!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox26.Text = "3"
        Me.TextBox26.Top = 3.021654!
        Me.TextBox26.Width = 0.2165354!
        '
        'Txt福祉用具利用目標2
        '
        Me.Txt福祉用具利用目標2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標2.CanGrow = False
        Me.Txt福祉用具利用目標2.DataField = "福祉用具利用目標2"
        Me.Txt福祉用具利用目標2.Height = 0.4330709!
        Me.Txt福祉用具利用目標2.Left = 3.21063!
        Me.Txt福祉用具利用目標2.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標2.Name = "Txt福祉用具利用目標2"
        Me.Txt福祉用具利用目標2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標2.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標2.Text = resources.GetString("Txt福祉用具利用目標2.Text")
        Me.Txt福祉用具利用目標2.Top = 2.588583!
        Me.Txt福祉用具利用目標2.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題2
        '
        Me.Txt生活全般の解決すべき課題2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題2.CanGrow = False
        Me.Txt生活全般の解決すべき課題2.DataField = "生活全般の解決すべき課題2"
        Me.Txt生活全般の解決すべき課題2.Height = 0.4330709!
        Me.Txt生活全般の解決すべき課題2.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題2.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題2.Name = "Txt生活全般の解決すべき課題2"
        Me.Txt生活全般の解決すべき課題2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題2.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題2.Text = resources.GetString("Txt生活全般の解決すべき課題2.Text")
        Me.Txt生活全般の解決すべき課題2.Top = 2.588583!
        Me.Txt生活全般の解決すべき課題2.Width = 2.991733!
        '
        'TextBox21
        '
        Me.TextBox21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.CanGrow = False
        Me.TextBox21.Height = 0.4330709!
        Me.TextBox21.Left = 0.0!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox21.Text = "2"
        Me.TextBox21.Top = 2.588583!
        Me.TextBox21.Width = 0.2165354!
        '
        'Txt福祉用具利用目標1
        '
        Me.Txt福祉用具利用目標1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標1.CanGrow = False
        Me.Txt福祉用具利用目標1.DataField = "福祉用具利用目標1"
        Me.Txt福祉用具利用目標1.Height = 0.4330709!
        Me.Txt福祉用具利用目標1.Left = 3.21063!
        Me.Txt福祉用具利用目標1.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標1.Name = "Txt福祉用具利用目標1"
        Me.Txt福祉用具利用目標1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標1.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參" &
    "肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt福祉用具利用目標1.Top = 2.155512!
        Me.Txt福祉用具利用目標1.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題1
        '
        Me.Txt生活全般の解決すべき課題1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題1.CanGrow = False
        Me.Txt生活全般の解決すべき課題1.DataField = "生活全般の解決すべき課題1"
        Me.Txt生活全般の解決すべき課題1.Height = 0.4330709!
        Me.Txt生活全般の解決すべき課題1.Left = 0.2188977!
        Me.Txt生活全般の解決すべき課題1.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題1.Name = "Txt生活全般の解決すべき課題1"
        Me.Txt生活全般の解決すべき課題1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題1.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt生活全般の解決すべき課題1.Top = 2.155512!
        Me.Txt生活全般の解決すべき課題1.Width = 2.991733!
        '
        'TextBox7
        '
        Me.TextBox7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.CanGrow = False
        Me.TextBox7.Height = 0.4330709!
        Me.TextBox7.Left = 0.0!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox7.Text = "1"
        Me.TextBox7.Top = 2.155512!
        Me.TextBox7.Width = 0.2165354!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.3740157!
        Me.TextBox3.Left = 3.21063!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox3.Text = "福祉用具利用目標"
        Me.TextBox3.Top = 1.781496!
        Me.TextBox3.Width = 4.17126!
        '
        'TextBox79
        '
        Me.TextBox79.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.CanGrow = False
        Me.TextBox79.Height = 0.3740157!
        Me.TextBox79.Left = 0.0!
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox79.Text = "生活全般の解決すべき課題・ニーズ                   (福祉用具が必要な理由)"
        Me.TextBox79.Top = 1.781496!
        Me.TextBox79.Width = 3.21063!
        '
        'Txt留意点
        '
        Me.Txt留意点.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.CanGrow = False
        Me.Txt留意点.Height = 1.968504!
        Me.Txt留意点.Left = 0.2212599!
        Me.Txt留意点.LineSpacing = 2.0!
        Me.Txt留意点.Name = "Txt留意点"
        Me.Txt留意点.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.Txt留意点.Style = "font-size: 9.5pt; text-align: left; vertical-align: top"
        Me.Txt留意点.Text = resources.GetString("Txt留意点.Text")
        Me.Txt留意点.Top = 8.123229!
        Me.Txt留意点.Width = 7.162992!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.CanGrow = False
        Me.TextBox60.Height = 1.968504!
        Me.TextBox60.Left = 0.002362205!
        Me.TextBox60.LineSpacing = 2.0!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle; ddo-font-vertical: true"
        Me.TextBox60.Text = "留意事項"
        Me.TextBox60.Top = 8.123229!
        Me.TextBox60.Width = 0.2165354!
        '
        'Txt選定理由8
        '
        Me.Txt選定理由8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由8.CanGrow = False
        Me.Txt選定理由8.DataField = "選定理由8"
        Me.Txt選定理由8.Height = 0.4330709!
        Me.Txt選定理由8.Left = 2.422835!
        Me.Txt選定理由8.Name = "Txt選定理由8"
        Me.Txt選定理由8.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由8.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由8.Top = 7.689765!
        Me.Txt選定理由8.Width = 4.959055!
        '
        'Txt機種型式8
        '
        Me.Txt機種型式8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式8.CanGrow = False
        Me.Txt機種型式8.DataField = "機種_型式8"
        Me.Txt機種型式8.Height = 0.2125984!
        Me.Txt機種型式8.Left = 0.2188977!
        Me.Txt機種型式8.LineSpacing = 2.0!
        Me.Txt機種型式8.Name = "Txt機種型式8"
        Me.Txt機種型式8.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式8.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式8.Top = 7.910622!
        Me.Txt機種型式8.Width = 2.211024!
        '
        'Txt単位8
        '
        Me.Txt単位8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位8.CanGrow = False
        Me.Txt単位8.DataField = "単位数8"
        Me.Txt単位8.Height = 0.2165354!
        Me.Txt単位8.Left = 1.751969!
        Me.Txt単位8.Name = "Txt単位8"
        Me.Txt単位8.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位8.Text = "1234567890"
        Me.Txt単位8.Top = 7.69685!
        Me.Txt単位8.Width = 0.6779528!
        '
        'Txt品名8
        '
        Me.Txt品名8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名8.CanGrow = False
        Me.Txt品名8.DataField = "品目8"
        Me.Txt品名8.Height = 0.2165354!
        Me.Txt品名8.Left = 0.2185039!
        Me.Txt品名8.Name = "Txt品名8"
        Me.Txt品名8.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名8.Text = "１２３４５６７８９０１２"
        Me.Txt品名8.Top = 7.69685!
        Me.Txt品名8.Width = 1.535433!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.CanGrow = False
        Me.TextBox49.Height = 0.4330709!
        Me.TextBox49.Left = 0.0!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox49.Text = "⑧"
        Me.TextBox49.Top = 7.689765!
        Me.TextBox49.Width = 0.2165354!
        '
        'Txt選定理由7
        '
        Me.Txt選定理由7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由7.CanGrow = False
        Me.Txt選定理由7.DataField = "選定理由7"
        Me.Txt選定理由7.Height = 0.4330709!
        Me.Txt選定理由7.Left = 2.422835!
        Me.Txt選定理由7.Name = "Txt選定理由7"
        Me.Txt選定理由7.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由7.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由7.Top = 7.260631!
        Me.Txt選定理由7.Width = 4.959055!
        '
        'Txt機種型式7
        '
        Me.Txt機種型式7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.CanGrow = False
        Me.Txt機種型式7.DataField = "機種_型式7"
        Me.Txt機種型式7.Height = 0.2125984!
        Me.Txt機種型式7.Left = 0.2188977!
        Me.Txt機種型式7.LineSpacing = 2.0!
        Me.Txt機種型式7.Name = "Txt機種型式7"
        Me.Txt機種型式7.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式7.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式7.Top = 7.481103!
        Me.Txt機種型式7.Width = 2.211024!
        '
        'Txt単位7
        '
        Me.Txt単位7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位7.CanGrow = False
        Me.Txt単位7.DataField = "単位数7"
        Me.Txt単位7.Height = 0.2165354!
        Me.Txt単位7.Left = 1.751969!
        Me.Txt単位7.Name = "Txt単位7"
        Me.Txt単位7.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位7.Text = "1234567890"
        Me.Txt単位7.Top = 7.260631!
        Me.Txt単位7.Width = 0.6779528!
        '
        'Txt品名7
        '
        Me.Txt品名7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名7.CanGrow = False
        Me.Txt品名7.DataField = "品目7"
        Me.Txt品名7.Height = 0.2165354!
        Me.Txt品名7.Left = 0.2188977!
        Me.Txt品名7.Name = "Txt品名7"
        Me.Txt品名7.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名7.Text = "１２３４５６７８９０１２"
        Me.Txt品名7.Top = 7.260631!
        Me.Txt品名7.Width = 1.535433!
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.CanGrow = False
        Me.TextBox44.Height = 0.4330709!
        Me.TextBox44.Left = 0.0!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox44.Text = "⑦"
        Me.TextBox44.Top = 7.260631!
        Me.TextBox44.Width = 0.2165354!
        '
        'Txt選定理由6
        '
        Me.Txt選定理由6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由6.CanGrow = False
        Me.Txt選定理由6.DataField = "選定理由6"
        Me.Txt選定理由6.Height = 0.4330709!
        Me.Txt選定理由6.Left = 2.422835!
        Me.Txt選定理由6.Name = "Txt選定理由6"
        Me.Txt選定理由6.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由6.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由6.Top = 6.827559!
        Me.Txt選定理由6.Width = 4.959055!
        '
        'Txt機種型式6
        '
        Me.Txt機種型式6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式6.CanGrow = False
        Me.Txt機種型式6.DataField = "機種_型式6"
        Me.Txt機種型式6.Height = 0.2125984!
        Me.Txt機種型式6.Left = 0.2188977!
        Me.Txt機種型式6.LineSpacing = 2.0!
        Me.Txt機種型式6.Name = "Txt機種型式6"
        Me.Txt機種型式6.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式6.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式6.Top = 7.048032!
        Me.Txt機種型式6.Width = 2.211024!
        '
        'Txt単位6
        '
        Me.Txt単位6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位6.CanGrow = False
        Me.Txt単位6.DataField = "単位数6"
        Me.Txt単位6.Height = 0.2165354!
        Me.Txt単位6.Left = 1.751969!
        Me.Txt単位6.Name = "Txt単位6"
        Me.Txt単位6.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位6.Text = "1234567890"
        Me.Txt単位6.Top = 6.827559!
        Me.Txt単位6.Width = 0.6779528!
        '
        'Txt品名6
        '
        Me.Txt品名6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名6.CanGrow = False
        Me.Txt品名6.DataField = "品目6"
        Me.Txt品名6.Height = 0.2165354!
        Me.Txt品名6.Left = 0.2188977!
        Me.Txt品名6.Name = "Txt品名6"
        Me.Txt品名6.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名6.Text = "１２３４５６７８９０１２"
        Me.Txt品名6.Top = 6.827559!
        Me.Txt品名6.Width = 1.535433!
        '
        'TextBox39
        '
        Me.TextBox39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.CanGrow = False
        Me.TextBox39.Height = 0.4330709!
        Me.TextBox39.Left = 0.0!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox39.Text = "⑥"
        Me.TextBox39.Top = 6.827559!
        Me.TextBox39.Width = 0.2165354!
        '
        'Txt選定理由5
        '
        Me.Txt選定理由5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由5.CanGrow = False
        Me.Txt選定理由5.DataField = "選定理由5"
        Me.Txt選定理由5.Height = 0.4330709!
        Me.Txt選定理由5.Left = 2.422835!
        Me.Txt選定理由5.Name = "Txt選定理由5"
        Me.Txt選定理由5.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由5.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由5.Top = 6.398426!
        Me.Txt選定理由5.Width = 4.959055!
        '
        'Txt機種型式5
        '
        Me.Txt機種型式5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.CanGrow = False
        Me.Txt機種型式5.DataField = "機種_型式5"
        Me.Txt機種型式5.Height = 0.2165354!
        Me.Txt機種型式5.Left = 0.2188977!
        Me.Txt機種型式5.LineSpacing = 2.0!
        Me.Txt機種型式5.Name = "Txt機種型式5"
        Me.Txt機種型式5.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式5.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式5.Top = 6.614962!
        Me.Txt機種型式5.Width = 2.211024!
        '
        'Txt単位5
        '
        Me.Txt単位5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位5.CanGrow = False
        Me.Txt単位5.DataField = "単位数5"
        Me.Txt単位5.Height = 0.2165354!
        Me.Txt単位5.Left = 1.751969!
        Me.Txt単位5.Name = "Txt単位5"
        Me.Txt単位5.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位5.Text = "1234567890"
        Me.Txt単位5.Top = 6.398426!
        Me.Txt単位5.Width = 0.6779528!
        '
        'Txt品名5
        '
        Me.Txt品名5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名5.CanGrow = False
        Me.Txt品名5.DataField = "品目5"
        Me.Txt品名5.Height = 0.2165354!
        Me.Txt品名5.Left = 0.2188977!
        Me.Txt品名5.Name = "Txt品名5"
        Me.Txt品名5.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名5.Text = "１２３４５６７８９０１２"
        Me.Txt品名5.Top = 6.398426!
        Me.Txt品名5.Width = 1.535433!
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.CanGrow = False
        Me.TextBox34.Height = 0.4330709!
        Me.TextBox34.Left = 0.0!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox34.Text = "⑤"
        Me.TextBox34.Top = 6.398426!
        Me.TextBox34.Width = 0.2165354!
        '
        'Txt選定理由4
        '
        Me.Txt選定理由4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由4.CanGrow = False
        Me.Txt選定理由4.DataField = "選定理由4"
        Me.Txt選定理由4.Height = 0.4330709!
        Me.Txt選定理由4.Left = 2.422835!
        Me.Txt選定理由4.Name = "Txt選定理由4"
        Me.Txt選定理由4.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由4.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由4.Top = 5.965355!
        Me.Txt選定理由4.Width = 4.959055!
        '
        'Txt機種型式4
        '
        Me.Txt機種型式4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式4.CanGrow = False
        Me.Txt機種型式4.DataField = "機種_型式4"
        Me.Txt機種型式4.Height = 0.2125984!
        Me.Txt機種型式4.Left = 0.2188977!
        Me.Txt機種型式4.LineSpacing = 2.0!
        Me.Txt機種型式4.Name = "Txt機種型式4"
        Me.Txt機種型式4.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式4.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式4.Top = 6.186221!
        Me.Txt機種型式4.Width = 2.211024!
        '
        'Txt単位4
        '
        Me.Txt単位4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位4.CanGrow = False
        Me.Txt単位4.DataField = "単位数4"
        Me.Txt単位4.Height = 0.2165354!
        Me.Txt単位4.Left = 1.751969!
        Me.Txt単位4.Name = "Txt単位4"
        Me.Txt単位4.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位4.Text = "1234567890"
        Me.Txt単位4.Top = 5.965356!
        Me.Txt単位4.Width = 0.6779528!
        '
        'Txt品名4
        '
        Me.Txt品名4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名4.CanGrow = False
        Me.Txt品名4.DataField = "品目4"
        Me.Txt品名4.Height = 0.2165354!
        Me.Txt品名4.Left = 0.2188977!
        Me.Txt品名4.Name = "Txt品名4"
        Me.Txt品名4.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名4.Text = "１２３４５６７８９０１２"
        Me.Txt品名4.Top = 5.965356!
        Me.Txt品名4.Width = 1.535433!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.CanGrow = False
        Me.TextBox29.Height = 0.4330709!
        Me.TextBox29.Left = 0.0!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox29.Text = "④"
        Me.TextBox29.Top = 5.965356!
        Me.TextBox29.Width = 0.2165354!
        '
        'Txt選定理由3
        '
        Me.Txt選定理由3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由3.CanGrow = False
        Me.Txt選定理由3.DataField = "選定理由3"
        Me.Txt選定理由3.Height = 0.4330709!
        Me.Txt選定理由3.Left = 2.422835!
        Me.Txt選定理由3.Name = "Txt選定理由3"
        Me.Txt選定理由3.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由3.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由3.Top = 5.533859!
        Me.Txt選定理由3.Width = 4.959055!
        '
        'Txt機種型式3
        '
        Me.Txt機種型式3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式3.CanGrow = False
        Me.Txt機種型式3.DataField = "機種_型式3"
        Me.Txt機種型式3.Height = 0.2125984!
        Me.Txt機種型式3.Left = 0.2188977!
        Me.Txt機種型式3.LineSpacing = 2.0!
        Me.Txt機種型式3.Name = "Txt機種型式3"
        Me.Txt機種型式3.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式3.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式3.Top = 5.754725!
        Me.Txt機種型式3.Width = 2.211024!
        '
        'Txt単位3
        '
        Me.Txt単位3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位3.CanGrow = False
        Me.Txt単位3.DataField = "単位数3"
        Me.Txt単位3.Height = 0.2165354!
        Me.Txt単位3.Left = 1.751969!
        Me.Txt単位3.Name = "Txt単位3"
        Me.Txt単位3.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位3.Text = "1234567890"
        Me.Txt単位3.Top = 5.533859!
        Me.Txt単位3.Width = 0.6779528!
        '
        'Txt品名3
        '
        Me.Txt品名3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名3.CanGrow = False
        Me.Txt品名3.DataField = "品目3"
        Me.Txt品名3.Height = 0.2165354!
        Me.Txt品名3.Left = 0.2188977!
        Me.Txt品名3.Name = "Txt品名3"
        Me.Txt品名3.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名3.Text = "１２３４５６７８９０１２"
        Me.Txt品名3.Top = 5.533859!
        Me.Txt品名3.Width = 1.535433!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.CanGrow = False
        Me.TextBox24.Height = 0.4330709!
        Me.TextBox24.Left = 0.0!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox24.Text = "③"
        Me.TextBox24.Top = 5.533859!
        Me.TextBox24.Width = 0.2165354!
        '
        'Txt選定理由2
        '
        Me.Txt選定理由2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由2.CanGrow = False
        Me.Txt選定理由2.DataField = "選定理由2"
        Me.Txt選定理由2.Height = 0.4330709!
        Me.Txt選定理由2.Left = 2.422835!
        Me.Txt選定理由2.Name = "Txt選定理由2"
        Me.Txt選定理由2.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由2.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        Me.Txt選定理由2.Top = 5.102363!
        Me.Txt選定理由2.Width = 4.959055!
        '
        'Txt機種型式2
        '
        Me.Txt機種型式2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式2.CanGrow = False
        Me.Txt機種型式2.DataField = "機種_型式2"
        Me.Txt機種型式2.Height = 0.2125984!
        Me.Txt機種型式2.Left = 0.2188977!
        Me.Txt機種型式2.LineSpacing = 2.0!
        Me.Txt機種型式2.Name = "Txt機種型式2"
        Me.Txt機種型式2.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式2.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式2.Top = 5.323229!
        Me.Txt機種型式2.Width = 2.211024!
        '
        'Txt単位2
        '
        Me.Txt単位2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位2.CanGrow = False
        Me.Txt単位2.DataField = "単位数2"
        Me.Txt単位2.Height = 0.2165354!
        Me.Txt単位2.Left = 1.751969!
        Me.Txt単位2.Name = "Txt単位2"
        Me.Txt単位2.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位2.Text = "1234567890"
        Me.Txt単位2.Top = 5.102364!
        Me.Txt単位2.Width = 0.6779528!
        '
        'Txt品名2
        '
        Me.Txt品名2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名2.CanGrow = False
        Me.Txt品名2.DataField = "品目2"
        Me.Txt品名2.Height = 0.2165354!
        Me.Txt品名2.Left = 0.2188977!
        Me.Txt品名2.Name = "Txt品名2"
        Me.Txt品名2.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名2.Text = "１２３４５６７８９０１２"
        Me.Txt品名2.Top = 5.102363!
        Me.Txt品名2.Width = 1.535433!
        '
        'TextBox19
        '
        Me.TextBox19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.CanGrow = False
        Me.TextBox19.Height = 0.4330709!
        Me.TextBox19.Left = 0.0!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox19.Text = "②"
        Me.TextBox19.Top = 5.102365!
        Me.TextBox19.Width = 0.2165354!
        '
        'Txt選定理由1
        '
        Me.Txt選定理由1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt選定理由1.CanGrow = False
        Me.Txt選定理由1.DataField = "選定理由1"
        Me.Txt選定理由1.Height = 0.4330709!
        Me.Txt選定理由1.Left = 2.422835!
        Me.Txt選定理由1.Name = "Txt選定理由1"
        Me.Txt選定理由1.Style = "font-size: 9.8pt; text-align: left; vertical-align: top"
        Me.Txt選定理由1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參" &
    "肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt選定理由1.Top = 4.66063!
        Me.Txt選定理由1.Width = 4.959055!
        '
        'Txt機種型式1
        '
        Me.Txt機種型式1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式1.CanGrow = False
        Me.Txt機種型式1.DataField = "機種_型式1"
        Me.Txt機種型式1.Height = 0.2125984!
        Me.Txt機種型式1.Left = 0.2188977!
        Me.Txt機種型式1.LineSpacing = 2.0!
        Me.Txt機種型式1.Name = "Txt機種型式1"
        Me.Txt機種型式1.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle"
        Me.Txt機種型式1.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式1.Top = 4.881103!
        Me.Txt機種型式1.Width = 2.211024!
        '
        'Txt単位1
        '
        Me.Txt単位1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt単位1.CanGrow = False
        Me.Txt単位1.DataField = "単位数1"
        Me.Txt単位1.Height = 0.2165354!
        Me.Txt単位1.Left = 1.751969!
        Me.Txt単位1.Name = "Txt単位1"
        Me.Txt単位1.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.Txt単位1.Text = "1234567890"
        Me.Txt単位1.Top = 4.66063!
        Me.Txt単位1.Width = 0.6779528!
        '
        'Txt品名1
        '
        Me.Txt品名1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt品名1.CanGrow = False
        Me.Txt品名1.DataField = "品目1"
        Me.Txt品名1.Height = 0.2165354!
        Me.Txt品名1.Left = 0.2188977!
        Me.Txt品名1.Name = "Txt品名1"
        Me.Txt品名1.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle"
        Me.Txt品名1.Text = "１２３４５６７８９０１２"
        Me.Txt品名1.Top = 4.66063!
        Me.Txt品名1.Width = 1.535433!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.CanGrow = False
        Me.TextBox14.Height = 0.4330709!
        Me.TextBox14.Left = 0.0!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox14.Text = "①"
        Me.TextBox14.Top = 4.66063!
        Me.TextBox14.Width = 0.2165354!
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.CanGrow = False
        Me.TextBox11.Height = 0.4330709!
        Me.TextBox11.Left = 2.431496!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox11.Text = "選定理由"
        Me.TextBox11.Top = 4.229135!
        Me.TextBox11.Width = 4.950394!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.2125984!
        Me.TextBox10.Left = 0.2188977!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox10.Text = "機種（型式）"
        Me.TextBox10.Top = 4.449606!
        Me.TextBox10.Width = 2.211024!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.2165354!
        Me.TextBox6.Left = 1.751969!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox6.Text = "単位数"
        Me.TextBox6.Top = 4.229134!
        Me.TextBox6.Width = 0.6779528!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.CanGrow = False
        Me.TextBox9.Height = 0.2165354!
        Me.TextBox9.Left = 0.2188977!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox9.Text = "品目"
        Me.TextBox9.Top = 4.229134!
        Me.TextBox9.Width = 1.535433!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Height = 0.4330709!
        Me.TextBox5.Left = 0.0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 4.229134!
        Me.TextBox5.Width = 0.2165354!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.2322835!
        Me.TextBox4.Left = 0.0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox4.Text = "選定福祉用具（レンタル・販売）"
        Me.TextBox4.Top = 3.998032!
        Me.TextBox4.Width = 2.429134!
        '
        'Lbl生年月日_和暦年号まる1
        '
        Me.Lbl生年月日_和暦年号まる1.Height = 0.3043308!
        Me.Lbl生年月日_和暦年号まる1.HyperLink = Nothing
        Me.Lbl生年月日_和暦年号まる1.Left = 3.062992!
        Me.Lbl生年月日_和暦年号まる1.Name = "Lbl生年月日_和暦年号まる1"
        Me.Lbl生年月日_和暦年号まる1.Style = "font-size: 12pt; vertical-align: middle; ddo-char-set: 1"
        Me.Lbl生年月日_和暦年号まる1.Text = "○"
        Me.Lbl生年月日_和暦年号まる1.Top = 1.033465!
        Me.Lbl生年月日_和暦年号まる1.Width = 0.1885827!
        '
        'lbl様
        '
        Me.lbl様.Height = 0.3043308!
        Me.lbl様.HyperLink = Nothing
        Me.lbl様.Left = 2.482677!
        Me.lbl様.Name = "lbl様"
        Me.lbl様.Style = "font-size: 9pt; vertical-align: middle"
        Me.lbl様.Text = "様"
        Me.lbl様.Top = 1.033465!
        Me.lbl様.Width = 0.1574803!
        '
        'Lbl生年月日_和暦年号まる2
        '
        Me.Lbl生年月日_和暦年号まる2.Height = 0.3043308!
        Me.Lbl生年月日_和暦年号まる2.HyperLink = Nothing
        Me.Lbl生年月日_和暦年号まる2.Left = 3.21063!
        Me.Lbl生年月日_和暦年号まる2.Name = "Lbl生年月日_和暦年号まる2"
        Me.Lbl生年月日_和暦年号まる2.Style = "font-size: 12pt; vertical-align: middle; ddo-char-set: 1"
        Me.Lbl生年月日_和暦年号まる2.Text = "○"
        Me.Lbl生年月日_和暦年号まる2.Top = 1.033465!
        Me.Lbl生年月日_和暦年号まる2.Width = 0.1885827!
        '
        'Lbl生年月日_和暦年号まる3
        '
        Me.Lbl生年月日_和暦年号まる3.Height = 0.3043308!
        Me.Lbl生年月日_和暦年号まる3.HyperLink = Nothing
        Me.Lbl生年月日_和暦年号まる3.Left = 3.363386!
        Me.Lbl生年月日_和暦年号まる3.Name = "Lbl生年月日_和暦年号まる3"
        Me.Lbl生年月日_和暦年号まる3.Style = "font-size: 12pt; vertical-align: middle; ddo-char-set: 1"
        Me.Lbl生年月日_和暦年号まる3.Text = "○"
        Me.Lbl生年月日_和暦年号まる3.Top = 1.033465!
        Me.Lbl生年月日_和暦年号まる3.Width = 0.1885827!
        '
        'lbl同意欄
        '
        Me.lbl同意欄.Height = 0.2208664!
        Me.lbl同意欄.HyperLink = Nothing
        Me.lbl同意欄.Left = 0.0!
        Me.lbl同意欄.Name = "lbl同意欄"
        Me.lbl同意欄.Style = "font-size: 9.5pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lbl同意欄.Text = "以上、福祉用具サービス計画の内容について説明を受け、内容に同意し、計画書の交付を受けました。"
        Me.lbl同意欄.Top = 0.0!
        Me.lbl同意欄.Width = 7.38189!
        '
        'Label2
        '
        Me.Label2.Height = 0.2!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 1.70315!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "vertical-align: middle"
        Me.Label2.Text = "日付"
        Me.Label2.Top = 0.230315!
        Me.Label2.Width = 0.3248032!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.027953!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "vertical-align: middle"
        Me.Label3.Text = "　　　　　年　　　月　　　日"
        Me.Label3.Top = 0.2303163!
        Me.Label3.Width = 1.811024!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.2!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 4.811024!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right; vertical-align: middle"
        Me.Label4.Text = "印"
        Me.Label4.Top = 0.2303163!
        Me.Label4.Width = 2.570866!
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.2165354!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: center; vertical-align: middle"
        Me.Label5.Text = "事業所名"
        Me.Label5.Top = 0.4948864!
        Me.Label5.Width = 0.5511811!
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.2165354!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center; vertical-align: middle"
        Me.Label6.Text = "住所"
        Me.Label6.Top = 0.7216536!
        Me.Label6.Width = 0.3346457!
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.2165354!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.622047!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: center; vertical-align: middle"
        Me.Label7.Text = "TEL"
        Me.Label7.Top = 0.7216536!
        Me.Label7.Width = 0.3346457!
        '
        'Lbl法人名称
        '
        Me.Lbl法人名称.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl法人名称.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl法人名称.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl法人名称.Height = 0.2165354!
        Me.Lbl法人名称.HyperLink = Nothing
        Me.Lbl法人名称.Left = 0.5511811!
        Me.Lbl法人名称.Name = "Lbl法人名称"
        Me.Lbl法人名称.Style = "font-size: 6pt; text-align: left; vertical-align: middle"
        Me.Lbl法人名称.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參" &
    "肆伍陸漆捌玖〇"
        Me.Lbl法人名称.Top = 0.4948819!
        Me.Lbl法人名称.Width = 3.405512!
        '
        'Lbl住所
        '
        Me.Lbl住所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.Height = 0.2165354!
        Me.Lbl住所.HyperLink = Nothing
        Me.Lbl住所.Left = 0.3346457!
        Me.Lbl住所.Name = "Lbl住所"
        Me.Lbl住所.Style = "font-size: 5.8pt; text-align: left; vertical-align: middle"
        Me.Lbl住所.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Lbl住所.Top = 0.7216536!
        Me.Lbl住所.Width = 3.287402!
        '
        'LblTel
        '
        Me.LblTel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.Height = 0.2165354!
        Me.LblTel.HyperLink = Nothing
        Me.LblTel.Left = 3.959449!
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Style = "text-align: left; vertical-align: middle"
        Me.LblTel.Text = ""
        Me.LblTel.Top = 0.7216536!
        Me.LblTel.Width = 1.535433!
        '
        'LblFax
        '
        Me.LblFax.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblFax.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblFax.Height = 0.2165354!
        Me.LblFax.HyperLink = Nothing
        Me.LblFax.Left = 5.819292!
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Style = "text-align: left; vertical-align: middle"
        Me.LblFax.Text = ""
        Me.LblFax.Top = 0.7216536!
        Me.LblFax.Width = 1.564961!
        '
        'Label12
        '
        Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Height = 0.2165354!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.484646!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: center; vertical-align: middle"
        Me.Label12.Text = "FAX"
        Me.Label12.Top = 0.7216536!
        Me.Label12.Width = 0.3346457!
        '
        'TextBox147
        '
        Me.TextBox147.Height = 0.1271656!
        Me.TextBox147.Left = 4.687008!
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.TextBox147.Text = "一般社団法人　全国福祉用具専門相談員協会(26.0版)"
        Me.TextBox147.Top = 0.9547245!
        Me.TextBox147.Width = 2.379921!
        '
        'lbl福祉用具専門相談員
        '
        Me.lbl福祉用具専門相談員.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbl福祉用具専門相談員.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbl福祉用具専門相談員.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbl福祉用具専門相談員.Height = 0.2165354!
        Me.lbl福祉用具専門相談員.HyperLink = Nothing
        Me.lbl福祉用具専門相談員.Left = 4.96063!
        Me.lbl福祉用具専門相談員.Name = "lbl福祉用具専門相談員"
        Me.lbl福祉用具専門相談員.Style = "font-size: 7pt; text-align: left; vertical-align: middle"
        Me.lbl福祉用具専門相談員.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.lbl福祉用具専門相談員.Top = 0.4948819!
        Me.lbl福祉用具専門相談員.Width = 2.423622!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lbl同意欄, Me.Label2, Me.Label3, Me.Label4, Me.TextBox147, Me.Label8, Me.LblFax, Me.Label12, Me.LblTel, Me.Label7, Me.Lbl住所, Me.Label6, Me.lbl福祉用具専門相談員, Me.Label9, Me.Lbl法人名称, Me.Label5})
        Me.GroupFooter1.Height = 1.062499!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 4.484645!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "vertical-align: middle"
        Me.Label8.Text = "署名"
        Me.Label8.Top = 0.230315!
        Me.Label8.Width = 0.3248032!
        '
        'Label9
        '
        Me.Label9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label9.Height = 0.2165354!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 3.956693!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 7.7pt; text-align: center; vertical-align: middle"
        Me.Label9.Text = "福祉用具専門相談員"
        Me.Label9.Top = 0.4948819!
        Me.Label9.Width = 1.0063!
        '
        'rptサービス計画_提供サービス計画書_福祉用具_利用計画_H26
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
        Me.PrintWidth = 7.399499!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-fam" &
            "ily: ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_年, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_月, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt担当ケアマネジャー, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt支援事業所, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt認定期間, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt介護度, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt年齢, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt生年月日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt性別, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtフリガナ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具利用目標4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt生活全般の解決すべき課題4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具利用目標3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt生活全般の解決すべき課題3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具利用目標2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt生活全般の解決すべき課題2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具利用目標1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt生活全般の解決すべき課題1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt留意点, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt選定理由1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt機種型式1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt単位1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt品名1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl様, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる3, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lbl福祉用具専門相談員, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
