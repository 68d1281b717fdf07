Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_利用計画_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    'メモ: 以下のプロシージャは Active Reports デザイナで必要です。
    'Active Reports デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptサービス計画_提供サービス計画書_福祉用具_利用計画_H30))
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
        Me.Txt課題目標1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.Txtページ数 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.lbl同意欄1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.Txt続柄 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lbl同意欄2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl同意欄3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt日付 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt続柄代筆 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt署名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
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
        CType(Me.Txt課題目標1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Txtページ数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl同意欄1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Txt続柄, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl同意欄2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl同意欄3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt日付, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt続柄代筆, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt署名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox90, Me.Txt管理番号タイトル, Me.Txt管理番号, Me.Lbl生年月日_年, Me.Lbl生年月日_月, Me.Lbl生年月日_日, Me.Txt担当ケアマネジャー, Me.TextBox20, Me.Txt支援事業所, Me.TextBox22, Me.Txt認定期間, Me.Txt介護度, Me.Txt年齢, Me.Txt生年月日, Me.Txt性別, Me.Txt氏名, Me.TextBox2, Me.TextBox16, Me.TextBox15, Me.TextBox13, Me.TextBox12, Me.TextBox8, Me.Txtフリガナ, Me.TextBox1, Me.Txt福祉用具利用目標4, Me.Txt生活全般の解決すべき課題4, Me.TextBox30, Me.Txt福祉用具利用目標3, Me.Txt生活全般の解決すべき課題3, Me.TextBox26, Me.Txt福祉用具利用目標2, Me.Txt生活全般の解決すべき課題2, Me.TextBox21, Me.Txt福祉用具利用目標1, Me.Txt生活全般の解決すべき課題1, Me.Txt課題目標1, Me.TextBox3, Me.TextBox79, Me.Txt留意点, Me.TextBox60, Me.Txt選定理由8, Me.Txt機種型式8, Me.Txt単位8, Me.Txt品名8, Me.TextBox49, Me.Txt選定理由7, Me.Txt機種型式7, Me.Txt単位7, Me.Txt品名7, Me.TextBox44, Me.Txt選定理由6, Me.Txt機種型式6, Me.Txt単位6, Me.Txt品名6, Me.TextBox39, Me.Txt選定理由5, Me.Txt機種型式5, Me.Txt単位5, Me.Txt品名5, Me.TextBox34, Me.Txt選定理由4, Me.Txt機種型式4, Me.Txt単位4, Me.Txt品名4, Me.TextBox29, Me.Txt選定理由3, Me.Txt機種型式3, Me.Txt単位3, Me.Txt品名3, Me.TextBox24, Me.Txt選定理由2, Me.Txt機種型式2, Me.Txt単位2, Me.Txt品名2, Me.TextBox19, Me.Txt選定理由1, Me.Txt機種型式1, Me.Txt単位1, Me.Txt品名1, Me.TextBox14, Me.TextBox11, Me.TextBox10, Me.TextBox6, Me.TextBox9, Me.TextBox5, Me.TextBox4, Me.Lbl生年月日_和暦年号まる1, Me.lbl様, Me.Lbl生年月日_和暦年号まる2, Me.Lbl生年月日_和暦年号まる3, Me.Txtページ数, Me.ReportInfo1})
        Me.Detail.Height = 9.409081!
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
        Me.TextBox90.Height = 0.4330709!
        Me.TextBox90.Left = 0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 16.5pt; text-align: center; vertical-alig" &
    "n: middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせん 福祉用具サービス計画書(利用計画)"
        Me.TextBox90.Top = 0.04133858!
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
        Me.Txt管理番号タイトル.Left = 5.037795!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "background-color: LightGrey; font-size: 8.7pt; text-align: center; vertical-alig" &
    "n: middle; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0.157874!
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
        Me.Txt管理番号.Top = 0.157874!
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
        Me.Lbl生年月日_年.Top = 0.7677166!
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
        Me.Lbl生年月日_月.Top = 0.7677166!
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
        Me.Lbl生年月日_日.Top = 0.7677166!
        Me.Lbl生年月日_日.Width = 0.134646!
        '
        'Txt担当ケアマネジャー
        '
        Me.Txt担当ケアマネジャー.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt担当ケアマネジャー.CanGrow = False
        Me.Txt担当ケアマネジャー.Height = 0.2755905!
        Me.Txt担当ケアマネジャー.Left = 5.875197!
        Me.Txt担当ケアマネジャー.Name = "Txt担当ケアマネジャー"
        Me.Txt担当ケアマネジャー.ShrinkToFit = True
        Me.Txt担当ケアマネジャー.Style = "font-size: 4.3pt; text-align: left; vertical-align: middle; ddo-char-set: 128; dd" &
    "o-shrink-to-fit: true"
        Me.Txt担当ケアマネジャー.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.Txt担当ケアマネジャー.Top = 1.003937!
        Me.Txt担当ケアマネジャー.Width = 1.506693!
        '
        'TextBox20
        '
        Me.TextBox20.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox20.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox20.CanGrow = False
        Me.TextBox20.Height = 0.2755905!
        Me.TextBox20.Left = 5.177166!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Style = "background-color: LightGrey; font-size: 5.25pt; text-align: center; vertical-alig" &
    "n: middle; ddo-char-set: 1"
        Me.TextBox20.Text = "担当ケアマネジャー"
        Me.TextBox20.Top = 1.003937!
        Me.TextBox20.Width = 0.6980315!
        '
        'Txt支援事業所
        '
        Me.Txt支援事業所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.CanGrow = False
        Me.Txt支援事業所.Height = 0.2755905!
        Me.Txt支援事業所.Left = 0.65!
        Me.Txt支援事業所.LineSpacing = 2.0!
        Me.Txt支援事業所.Name = "Txt支援事業所"
        Me.Txt支援事業所.ShrinkToFit = True
        Me.Txt支援事業所.Style = "text-align: left; vertical-align: middle; ddo-char-set: 128; ddo-shrink-to-fit: t" &
    "rue"
        Me.Txt支援事業所.Text = Nothing
        Me.Txt支援事業所.Top = 1.003937!
        Me.Txt支援事業所.Width = 4.527165!
        '
        'TextBox22
        '
        Me.TextBox22.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox22.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox22.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox22.CanGrow = False
        Me.TextBox22.Height = 0.2755905!
        Me.TextBox22.Left = 0!
        Me.TextBox22.LineSpacing = 2.0!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Style = "background-color: LightGrey; font-size: 6.6pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 128"
        Me.TextBox22.Text = "居宅介護    支援事業所"
        Me.TextBox22.Top = 1.003937!
        Me.TextBox22.Width = 0.6417323!
        '
        'Txt認定期間
        '
        Me.Txt認定期間.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.CanGrow = False
        Me.Txt認定期間.Height = 0.2755905!
        Me.Txt認定期間.Left = 5.177166!
        Me.Txt認定期間.Name = "Txt認定期間"
        Me.Txt認定期間.Style = "font-size: 8pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.Txt認定期間.Text = Nothing
        Me.Txt認定期間.Top = 0.7283465!
        Me.Txt認定期間.Width = 2.204724!
        '
        'Txt介護度
        '
        Me.Txt介護度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.CanGrow = False
        Me.Txt介護度.Height = 0.2755905!
        Me.Txt介護度.Left = 4.625984!
        Me.Txt介護度.Name = "Txt介護度"
        Me.Txt介護度.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt介護度.Text = Nothing
        Me.Txt介護度.Top = 0.7283465!
        Me.Txt介護度.Width = 0.5511811!
        '
        'Txt年齢
        '
        Me.Txt年齢.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.CanGrow = False
        Me.Txt年齢.Height = 0.2755905!
        Me.Txt年齢.Left = 4.173229!
        Me.Txt年齢.Name = "Txt年齢"
        Me.Txt年齢.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt年齢.Text = Nothing
        Me.Txt年齢.Top = 0.7283465!
        Me.Txt年齢.Width = 0.4527559!
        '
        'Txt生年月日
        '
        Me.Txt生年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.CanGrow = False
        Me.Txt生年月日.Height = 0.2755905!
        Me.Txt生年月日.Left = 3.073229!
        Me.Txt生年月日.Name = "Txt生年月日"
        Me.Txt生年月日.Style = "font-size: 7pt; text-align: right; vertical-align: middle; ddo-char-set: 128"
        Me.Txt生年月日.Text = "M・T・S    年  月  日"
        Me.Txt生年月日.Top = 0.7283465!
        Me.Txt生年月日.Width = 1.102362!
        '
        'Txt性別
        '
        Me.Txt性別.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.CanGrow = False
        Me.Txt性別.Height = 0.2755905!
        Me.Txt性別.Left = 2.640157!
        Me.Txt性別.Name = "Txt性別"
        Me.Txt性別.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt性別.Text = Nothing
        Me.Txt性別.Top = 0.7283465!
        Me.Txt性別.Width = 0.4330709!
        '
        'Txt氏名
        '
        Me.Txt氏名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.CanGrow = False
        Me.Txt氏名.Height = 0.2755905!
        Me.Txt氏名.Left = 0.65!
        Me.Txt氏名.LineSpacing = 2.0!
        Me.Txt氏名.Name = "Txt氏名"
        Me.Txt氏名.ShrinkToFit = True
        Me.Txt氏名.Style = "font-size: 5.5pt; text-align: left; vertical-align: middle; ddo-char-set: 128; ddo" &
    "-shrink-to-fit: true"
        Me.Txt氏名.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.Txt氏名.Top = 0.7283465!
        Me.Txt氏名.Width = 1.990157!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.2755905!
        Me.TextBox2.Left = 0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox2.Text = "利用者名"
        Me.TextBox2.Top = 0.7283465!
        Me.TextBox2.Width = 0.6417323!
        '
        'TextBox16
        '
        Me.TextBox16.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox16.CanGrow = False
        Me.TextBox16.Height = 0.1771654!
        Me.TextBox16.Left = 5.177166!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox16.Text = "認定期間"
        Me.TextBox16.Top = 0.5511811!
        Me.TextBox16.Width = 2.204724!
        '
        'TextBox15
        '
        Me.TextBox15.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox15.CanGrow = False
        Me.TextBox15.Height = 0.1771654!
        Me.TextBox15.Left = 4.625984!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox15.Text = "要介護度"
        Me.TextBox15.Top = 0.5511811!
        Me.TextBox15.Width = 0.5511811!
        '
        'TextBox13
        '
        Me.TextBox13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox13.CanGrow = False
        Me.TextBox13.Height = 0.1771654!
        Me.TextBox13.Left = 4.173229!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox13.Text = "年齢"
        Me.TextBox13.Top = 0.5511811!
        Me.TextBox13.Width = 0.4527559!
        '
        'TextBox12
        '
        Me.TextBox12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.CanGrow = False
        Me.TextBox12.Height = 0.1771654!
        Me.TextBox12.Left = 3.073229!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox12.Text = "生年月日"
        Me.TextBox12.Top = 0.5511811!
        Me.TextBox12.Width = 1.102362!
        '
        'TextBox8
        '
        Me.TextBox8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.CanGrow = False
        Me.TextBox8.Height = 0.1771654!
        Me.TextBox8.Left = 2.640157!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox8.Text = "性別"
        Me.TextBox8.Top = 0.5511811!
        Me.TextBox8.Width = 0.4330709!
        '
        'Txtフリガナ
        '
        Me.Txtフリガナ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.CanGrow = False
        Me.Txtフリガナ.Height = 0.1771654!
        Me.Txtフリガナ.Left = 0.65!
        Me.Txtフリガナ.Name = "Txtフリガナ"
        Me.Txtフリガナ.ShrinkToFit = True
        Me.Txtフリガナ.Style = "font-size: 5.5pt; text-align: left; vertical-align: middle; ddo-char-set: 128; ddo" &
    "-shrink-to-fit: true"
        Me.Txtフリガナ.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txtフリガナ.Top = 0.5511811!
        Me.Txtフリガナ.Width = 1.990157!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.1771654!
        Me.TextBox1.Left = 0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox1.Text = "フリガナ"
        Me.TextBox1.Top = 0.5511811!
        Me.TextBox1.Width = 0.6417323!
        '
        'Txt福祉用具利用目標4
        '
        Me.Txt福祉用具利用目標4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標4.CanGrow = False
        Me.Txt福祉用具利用目標4.DataField = "福祉用具利用目標4"
        Me.Txt福祉用具利用目標4.Height = 0.4251969!
        Me.Txt福祉用具利用目標4.Left = 3.21063!
        Me.Txt福祉用具利用目標4.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標4.Name = "Txt福祉用具利用目標4"
        Me.Txt福祉用具利用目標4.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標4.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標4.Text = resources.GetString("Txt福祉用具利用目標4.Text")
        Me.Txt福祉用具利用目標4.Top = 2.909449!
        Me.Txt福祉用具利用目標4.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題4
        '
        Me.Txt生活全般の解決すべき課題4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題4.CanGrow = False
        Me.Txt生活全般の解決すべき課題4.DataField = "生活全般の解決すべき課題4"
        Me.Txt生活全般の解決すべき課題4.Height = 0.4251969!
        Me.Txt生活全般の解決すべき課題4.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題4.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題4.Name = "Txt生活全般の解決すべき課題4"
        Me.Txt生活全般の解決すべき課題4.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題4.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題4.Text = resources.GetString("Txt生活全般の解決すべき課題4.Text")
        Me.Txt生活全般の解決すべき課題4.Top = 2.909449!
        Me.Txt生活全般の解決すべき課題4.Width = 2.991732!
        '
        'TextBox30
        '
        Me.TextBox30.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.CanGrow = False
        Me.TextBox30.DataField = "目標_行4"
        Me.TextBox30.Height = 0.4251969!
        Me.TextBox30.Left = 0!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Style = "font-weight: normal; text-align: center; text-justify: auto; vertical-align: midd" &
    "le"
        Me.TextBox30.Text = "4"
        Me.TextBox30.Top = 2.909449!
        Me.TextBox30.Width = 0.2165354!
        '
        'Txt福祉用具利用目標3
        '
        Me.Txt福祉用具利用目標3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標3.CanGrow = False
        Me.Txt福祉用具利用目標3.DataField = "福祉用具利用目標3"
        Me.Txt福祉用具利用目標3.Height = 0.4251969!
        Me.Txt福祉用具利用目標3.Left = 3.21063!
        Me.Txt福祉用具利用目標3.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標3.Name = "Txt福祉用具利用目標3"
        Me.Txt福祉用具利用目標3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標3.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標3.Text = resources.GetString("Txt福祉用具利用目標3.Text")
        Me.Txt福祉用具利用目標3.Top = 2.484252!
        Me.Txt福祉用具利用目標3.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題3
        '
        Me.Txt生活全般の解決すべき課題3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題3.CanGrow = False
        Me.Txt生活全般の解決すべき課題3.DataField = "生活全般の解決すべき課題3"
        Me.Txt生活全般の解決すべき課題3.Height = 0.4251969!
        Me.Txt生活全般の解決すべき課題3.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題3.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題3.Name = "Txt生活全般の解決すべき課題3"
        Me.Txt生活全般の解決すべき課題3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題3.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題3.Text = resources.GetString("Txt生活全般の解決すべき課題3.Text")
        Me.Txt生活全般の解決すべき課題3.Top = 2.484252!
        Me.Txt生活全般の解決すべき課題3.Width = 2.991732!
        '
        'TextBox26
        '
        Me.TextBox26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.CanGrow = False
        Me.TextBox26.DataField = "目標_行3"
        Me.TextBox26.Height = 0.4251969!
        Me.TextBox26.Left = 0!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox26.Text = "3"
        Me.TextBox26.Top = 2.484252!
        Me.TextBox26.Width = 0.2165354!
        '
        'Txt福祉用具利用目標2
        '
        Me.Txt福祉用具利用目標2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標2.CanGrow = False
        Me.Txt福祉用具利用目標2.DataField = "福祉用具利用目標2"
        Me.Txt福祉用具利用目標2.Height = 0.4251969!
        Me.Txt福祉用具利用目標2.Left = 3.21063!
        Me.Txt福祉用具利用目標2.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標2.Name = "Txt福祉用具利用目標2"
        Me.Txt福祉用具利用目標2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標2.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標2.Text = resources.GetString("Txt福祉用具利用目標2.Text")
        Me.Txt福祉用具利用目標2.Top = 2.059055!
        Me.Txt福祉用具利用目標2.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題2
        '
        Me.Txt生活全般の解決すべき課題2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題2.CanGrow = False
        Me.Txt生活全般の解決すべき課題2.DataField = "生活全般の解決すべき課題2"
        Me.Txt生活全般の解決すべき課題2.Height = 0.4251969!
        Me.Txt生活全般の解決すべき課題2.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題2.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題2.Name = "Txt生活全般の解決すべき課題2"
        Me.Txt生活全般の解決すべき課題2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題2.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題2.Text = resources.GetString("Txt生活全般の解決すべき課題2.Text")
        Me.Txt生活全般の解決すべき課題2.Top = 2.059055!
        Me.Txt生活全般の解決すべき課題2.Width = 2.991732!
        '
        'TextBox21
        '
        Me.TextBox21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.CanGrow = False
        Me.TextBox21.DataField = "目標_行2"
        Me.TextBox21.Height = 0.4251969!
        Me.TextBox21.Left = 0!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox21.Text = "2"
        Me.TextBox21.Top = 2.059055!
        Me.TextBox21.Width = 0.2165354!
        '
        'Txt福祉用具利用目標1
        '
        Me.Txt福祉用具利用目標1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具利用目標1.CanGrow = False
        Me.Txt福祉用具利用目標1.DataField = "福祉用具利用目標1"
        Me.Txt福祉用具利用目標1.Height = 0.4251969!
        Me.Txt福祉用具利用目標1.Left = 3.21063!
        Me.Txt福祉用具利用目標1.LineSpacing = 1.0!
        Me.Txt福祉用具利用目標1.Name = "Txt福祉用具利用目標1"
        Me.Txt福祉用具利用目標1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具利用目標1.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具利用目標1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆" &
    "捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt福祉用具利用目標1.Top = 1.633859!
        Me.Txt福祉用具利用目標1.Width = 4.17126!
        '
        'Txt生活全般の解決すべき課題1
        '
        Me.Txt生活全般の解決すべき課題1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生活全般の解決すべき課題1.CanGrow = False
        Me.Txt生活全般の解決すべき課題1.DataField = "生活全般の解決すべき課題1"
        Me.Txt生活全般の解決すべき課題1.Height = 0.4251969!
        Me.Txt生活全般の解決すべき課題1.Left = 0.2188976!
        Me.Txt生活全般の解決すべき課題1.LineSpacing = 1.0!
        Me.Txt生活全般の解決すべき課題1.Name = "Txt生活全般の解決すべき課題1"
        Me.Txt生活全般の解決すべき課題1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt生活全般の解決すべき課題1.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt生活全般の解決すべき課題1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt生活全般の解決すべき課題1.Top = 1.633859!
        Me.Txt生活全般の解決すべき課題1.Width = 2.991732!
        '
        'Txt課題目標1
        '
        Me.Txt課題目標1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt課題目標1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt課題目標1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt課題目標1.CanGrow = False
        Me.Txt課題目標1.DataField = "目標_行1"
        Me.Txt課題目標1.Height = 0.4251969!
        Me.Txt課題目標1.Left = 0!
        Me.Txt課題目標1.Name = "Txt課題目標1"
        Me.Txt課題目標1.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.Txt課題目標1.Text = "1"
        Me.Txt課題目標1.Top = 1.633859!
        Me.Txt課題目標1.Width = 0.2165354!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.2952756!
        Me.TextBox3.Left = 3.21063!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox3.Text = "福祉用具利用目標"
        Me.TextBox3.Top = 1.338583!
        Me.TextBox3.Width = 4.17126!
        '
        'TextBox79
        '
        Me.TextBox79.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.CanGrow = False
        Me.TextBox79.Height = 0.2952756!
        Me.TextBox79.Left = 0!
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox79.Text = "生活全般の解決すべき課題・ニーズ                   (福祉用具が必要な理由)"
        Me.TextBox79.Top = 1.338583!
        Me.TextBox79.Width = 3.21063!
        '
        'Txt留意点
        '
        Me.Txt留意点.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt留意点.CanGrow = False
        Me.Txt留意点.Height = 1.948819!
        Me.Txt留意点.Left = 0.2188976!
        Me.Txt留意点.LineSpacing = 2.0!
        Me.Txt留意点.Name = "Txt留意点"
        Me.Txt留意点.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 0, 0)
        Me.Txt留意点.Style = "font-size: 9.5pt; text-align: left; vertical-align: top"
        Me.Txt留意点.Text = resources.GetString("Txt留意点.Text")
        Me.Txt留意点.Top = 7.474017!
        Me.Txt留意点.Width = 7.162992!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.CanGrow = False
        Me.TextBox60.Height = 1.948819!
        Me.TextBox60.Left = 0!
        Me.TextBox60.LineSpacing = 2.0!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle; ddo-font-vertical: true"
        Me.TextBox60.Text = "留意事項"
        Me.TextBox60.Top = 7.474017!
        Me.TextBox60.Width = 0.2169291!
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
        Me.Txt選定理由8.Top = 7.040947!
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
        Me.Txt機種型式8.ShrinkToFit = True
        Me.Txt機種型式8.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式8.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式8.Top = 7.261805!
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
        Me.Txt単位8.ShrinkToFit = True
        Me.Txt単位8.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位8.Text = "1234567890"
        Me.Txt単位8.Top = 7.048033!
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
        Me.Txt品名8.ShrinkToFit = True
        Me.Txt品名8.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名8.Text = "１２３４５６７８９０１２"
        Me.Txt品名8.Top = 7.048033!
        Me.Txt品名8.Width = 1.535433!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.CanGrow = False
        Me.TextBox49.DataField = "福祉用具_行8"
        Me.TextBox49.Height = 0.4330709!
        Me.TextBox49.Left = 0!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox49.Text = "⑧"
        Me.TextBox49.Top = 7.040947!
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
        Me.Txt選定理由7.Top = 6.611813!
        Me.Txt選定理由7.Width = 4.959055!
        '
        'Txt機種型式7
        '
        Me.Txt機種型式7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式7.CanGrow = False
        Me.Txt機種型式7.DataField = "機種_型式7"
        Me.Txt機種型式7.Height = 0.2125984!
        Me.Txt機種型式7.Left = 0.2188976!
        Me.Txt機種型式7.LineSpacing = 2.0!
        Me.Txt機種型式7.Name = "Txt機種型式7"
        Me.Txt機種型式7.ShrinkToFit = True
        Me.Txt機種型式7.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式7.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式7.Top = 6.831497!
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
        Me.Txt単位7.ShrinkToFit = True
        Me.Txt単位7.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位7.Text = "1234567890"
        Me.Txt単位7.Top = 6.611813!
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
        Me.Txt品名7.ShrinkToFit = True
        Me.Txt品名7.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名7.Text = "１２３４５６７８９０１２"
        Me.Txt品名7.Top = 6.611813!
        Me.Txt品名7.Width = 1.535433!
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.CanGrow = False
        Me.TextBox44.DataField = "福祉用具_行7"
        Me.TextBox44.Height = 0.4330709!
        Me.TextBox44.Left = 0!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox44.Text = "⑦"
        Me.TextBox44.Top = 6.611813!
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
        Me.Txt選定理由6.Top = 6.178741!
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
        Me.Txt機種型式6.ShrinkToFit = True
        Me.Txt機種型式6.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式6.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式6.Top = 6.399215!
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
        Me.Txt単位6.ShrinkToFit = True
        Me.Txt単位6.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位6.Text = "1234567890"
        Me.Txt単位6.Top = 6.178741!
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
        Me.Txt品名6.ShrinkToFit = True
        Me.Txt品名6.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名6.Text = "１２３４５６７８９０１２"
        Me.Txt品名6.Top = 6.178741!
        Me.Txt品名6.Width = 1.535433!
        '
        'TextBox39
        '
        Me.TextBox39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.CanGrow = False
        Me.TextBox39.DataField = "福祉用具_行6"
        Me.TextBox39.Height = 0.4330709!
        Me.TextBox39.Left = 0!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox39.Text = "⑥"
        Me.TextBox39.Top = 6.178741!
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
        Me.Txt選定理由5.Top = 5.749608!
        Me.Txt選定理由5.Width = 4.959055!
        '
        'Txt機種型式5
        '
        Me.Txt機種型式5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt機種型式5.CanGrow = False
        Me.Txt機種型式5.DataField = "機種_型式5"
        Me.Txt機種型式5.Height = 0.2125984!
        Me.Txt機種型式5.Left = 0.2188977!
        Me.Txt機種型式5.LineSpacing = 2.0!
        Me.Txt機種型式5.Name = "Txt機種型式5"
        Me.Txt機種型式5.ShrinkToFit = True
        Me.Txt機種型式5.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式5.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式5.Top = 5.966145!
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
        Me.Txt単位5.ShrinkToFit = True
        Me.Txt単位5.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位5.Text = "1234567890"
        Me.Txt単位5.Top = 5.749608!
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
        Me.Txt品名5.ShrinkToFit = True
        Me.Txt品名5.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名5.Text = "１２３４５６７８９０１２"
        Me.Txt品名5.Top = 5.749608!
        Me.Txt品名5.Width = 1.535433!
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.CanGrow = False
        Me.TextBox34.DataField = "福祉用具_行5"
        Me.TextBox34.Height = 0.4330709!
        Me.TextBox34.Left = 0!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox34.Text = "⑤"
        Me.TextBox34.Top = 5.749608!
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
        Me.Txt選定理由4.Top = 5.316537!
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
        Me.Txt機種型式4.ShrinkToFit = True
        Me.Txt機種型式4.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式4.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式4.Top = 5.537403!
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
        Me.Txt単位4.ShrinkToFit = True
        Me.Txt単位4.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位4.Text = "1234567890"
        Me.Txt単位4.Top = 5.316538!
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
        Me.Txt品名4.ShrinkToFit = True
        Me.Txt品名4.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名4.Text = "１２３４５６７８９０１２"
        Me.Txt品名4.Top = 5.316538!
        Me.Txt品名4.Width = 1.535433!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.CanGrow = False
        Me.TextBox29.DataField = "福祉用具_行4"
        Me.TextBox29.Height = 0.4330709!
        Me.TextBox29.Left = 0!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox29.Text = "④"
        Me.TextBox29.Top = 5.316538!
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
        Me.Txt選定理由3.Top = 4.885041!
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
        Me.Txt機種型式3.ShrinkToFit = True
        Me.Txt機種型式3.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式3.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式3.Top = 5.105907!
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
        Me.Txt単位3.ShrinkToFit = True
        Me.Txt単位3.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位3.Text = "1234567890"
        Me.Txt単位3.Top = 4.885041!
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
        Me.Txt品名3.ShrinkToFit = True
        Me.Txt品名3.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名3.Text = "１２３４５６７８９０１２"
        Me.Txt品名3.Top = 4.885041!
        Me.Txt品名3.Width = 1.535433!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.CanGrow = False
        Me.TextBox24.DataField = "福祉用具_行3"
        Me.TextBox24.Height = 0.4330709!
        Me.TextBox24.Left = 0!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox24.Text = "③"
        Me.TextBox24.Top = 4.885041!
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
        Me.Txt選定理由2.Top = 4.453546!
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
        Me.Txt機種型式2.ShrinkToFit = True
        Me.Txt機種型式2.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式2.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式2.Top = 4.674412!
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
        Me.Txt単位2.ShrinkToFit = True
        Me.Txt単位2.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位2.Text = "1234567890"
        Me.Txt単位2.Top = 4.453546!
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
        Me.Txt品名2.ShrinkToFit = True
        Me.Txt品名2.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名2.Text = "１２３４５６７８９０１２"
        Me.Txt品名2.Top = 4.453546!
        Me.Txt品名2.Width = 1.535433!
        '
        'TextBox19
        '
        Me.TextBox19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.CanGrow = False
        Me.TextBox19.DataField = "福祉用具_行2"
        Me.TextBox19.Height = 0.4330709!
        Me.TextBox19.Left = 0!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox19.Text = "②"
        Me.TextBox19.Top = 4.453547!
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
        Me.Txt選定理由1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆" &
    "捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt選定理由1.Top = 4.011813!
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
        Me.Txt機種型式1.ShrinkToFit = True
        Me.Txt機種型式1.Style = "font-size: 8.6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: tr" &
    "ue"
        Me.Txt機種型式1.Text = "１２３４５６７８９０１２３４５６７８"
        Me.Txt機種型式1.Top = 4.232285!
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
        Me.Txt単位1.ShrinkToFit = True
        Me.Txt単位1.Style = "font-size: 8.6pt; font-weight: normal; text-align: right; vertical-align: middle;" &
    " ddo-shrink-to-fit: true"
        Me.Txt単位1.Text = "1234567890"
        Me.Txt単位1.Top = 4.011813!
        Me.Txt単位1.Width = 0.6779529!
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
        Me.Txt品名1.ShrinkToFit = True
        Me.Txt品名1.Style = "font-size: 8.6pt; font-weight: normal; text-align: left; vertical-align: middle; d" &
    "do-shrink-to-fit: true"
        Me.Txt品名1.Text = "１２３４５６７８９０１２"
        Me.Txt品名1.Top = 4.011813!
        Me.Txt品名1.Width = 1.535433!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.CanGrow = False
        Me.TextBox14.DataField = "福祉用具_行1"
        Me.TextBox14.Height = 0.4330709!
        Me.TextBox14.Left = 0!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox14.Text = "①"
        Me.TextBox14.Top = 4.011813!
        Me.TextBox14.Width = 0.2165354!
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.CanGrow = False
        Me.TextBox11.Height = 0.4173228!
        Me.TextBox11.Left = 2.431496!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox11.Text = "選定理由"
        Me.TextBox11.Top = 3.594489!
        Me.TextBox11.Width = 4.950394!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.2086614!
        Me.TextBox10.Left = 0.2188976!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox10.Text = "機種（型式）"
        Me.TextBox10.Top = 3.80315!
        Me.TextBox10.Width = 2.211024!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.2086614!
        Me.TextBox6.Left = 1.751969!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox6.Text = "単位数"
        Me.TextBox6.Top = 3.594489!
        Me.TextBox6.Width = 0.6779528!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.CanGrow = False
        Me.TextBox9.Height = 0.2086614!
        Me.TextBox9.Left = 0.2188976!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox9.Text = "品目"
        Me.TextBox9.Top = 3.594489!
        Me.TextBox9.Width = 1.535433!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Height = 0.4173228!
        Me.TextBox5.Left = 0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 3.594489!
        Me.TextBox5.Width = 0.2165354!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.2086614!
        Me.TextBox4.Left = 0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox4.Text = "選定福祉用具（レンタル・販売）"
        Me.TextBox4.Top = 3.385827!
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
        Me.Lbl生年月日_和暦年号まる1.Top = 0.7165354!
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
        Me.lbl様.Top = 0.7283465!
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
        Me.Lbl生年月日_和暦年号まる2.Top = 0.7165354!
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
        Me.Lbl生年月日_和暦年号まる3.Top = 0.7165354!
        Me.Lbl生年月日_和暦年号まる3.Width = 0.1885827!
        '
        'Txtページ数
        '
        Me.Txtページ数.Height = 0.1395!
        Me.Txtページ数.Left = 5.826772!
        Me.Txtページ数.Name = "Txtページ数"
        Me.Txtページ数.Style = "font-size: 9.5pt; ddo-char-set: 1"
        Me.Txtページ数.Text = "（　　　　　　　　　枚）"
        Me.Txtページ数.Top = 3.422835!
        Me.Txtページ数.Width = 1.757!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "{PageNumber} / {PageCount}"
        Me.ReportInfo1.Height = 0.1875!
        Me.ReportInfo1.Left = 6.377953!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9.5pt; ddo-char-set: 1"
        Me.ReportInfo1.Top = 3.422835!
        Me.ReportInfo1.Width = 2.125985!
        '
        'lbl同意欄1
        '
        Me.lbl同意欄1.ClassName = "Heading1"
        Me.lbl同意欄1.Height = 0.2755905!
        Me.lbl同意欄1.HyperLink = Nothing
        Me.lbl同意欄1.Left = 0.2204724!
        Me.lbl同意欄1.LineSpacing = 1.0!
        Me.lbl同意欄1.Name = "lbl同意欄1"
        Me.lbl同意欄1.Style = "font-size: 9pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lbl同意欄1.Text = " 私は、貸与の候補となる福祉用具の全国平均貸与価格等の説明" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " を受けました。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbl同意欄1.Top = 0.03937008!
        Me.lbl同意欄1.Width = 3.6!
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label3.Height = 0.3110236!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 5.295!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 10.5pt; vertical-align: middle; ddo-char-set: 1"
        Me.Label3.Text = "　　　　　年　　　月　　　日"
        Me.Label3.Top = 0!
        Me.Label3.Width = 2.088189!
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.3110236!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.294882!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "color: Gray; font-size: 10.5pt; text-align: right; vertical-align: middle; ddo-ch" &
    "ar-set: 1"
        Me.Label4.Text = "印"
        Me.Label4.Top = 0.3110236!
        Me.Label4.Width = 2.088189!
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label5.Height = 0.2165354!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: center; vertical-align: middle"
        Me.Label5.Text = "事業所名"
        Me.Label5.Top = 0.9330708!
        Me.Label5.Width = 0.5511811!
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label6.Height = 0.2165354!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center; vertical-align: middle"
        Me.Label6.Text = "住  所"
        Me.Label6.Top = 1.149606!
        Me.Label6.Width = 0.5511811!
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label7.Height = 0.2165354!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 3.621654!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: center; vertical-align: middle"
        Me.Label7.Text = "TEL"
        Me.Label7.Top = 1.149606!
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
        Me.Lbl法人名称.ShrinkToFit = True
        Me.Lbl法人名称.Style = "font-size: 6pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Lbl法人名称.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Lbl法人名称.Top = 0.9330708!
        Me.Lbl法人名称.Width = 3.405512!
        '
        'Lbl住所
        '
        Me.Lbl住所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Lbl住所.Height = 0.2165354!
        Me.Lbl住所.HyperLink = Nothing
        Me.Lbl住所.Left = 0.5511811!
        Me.Lbl住所.Name = "Lbl住所"
        Me.Lbl住所.ShrinkToFit = True
        Me.Lbl住所.Style = "font-size: 5.8pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.Lbl住所.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Lbl住所.Top = 1.149606!
        Me.Lbl住所.Width = 3.070402!
        '
        'LblTel
        '
        Me.LblTel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblTel.Height = 0.2165354!
        Me.LblTel.HyperLink = Nothing
        Me.LblTel.Left = 3.956299!
        Me.LblTel.Name = "LblTel"
        Me.LblTel.Style = "text-align: left; vertical-align: middle"
        Me.LblTel.Text = ""
        Me.LblTel.Top = 1.149606!
        Me.LblTel.Width = 1.535433!
        '
        'LblFax
        '
        Me.LblFax.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblFax.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.LblFax.Height = 0.2165354!
        Me.LblFax.HyperLink = Nothing
        Me.LblFax.Left = 5.826378!
        Me.LblFax.Name = "LblFax"
        Me.LblFax.Style = "text-align: left; vertical-align: middle"
        Me.LblFax.Text = ""
        Me.LblFax.Top = 1.149606!
        Me.LblFax.Width = 1.55748!
        '
        'Label12
        '
        Me.Label12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label12.Height = 0.2165354!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 5.491733!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "text-align: center; vertical-align: middle"
        Me.Label12.Text = "FAX"
        Me.Label12.Top = 1.149606!
        Me.Label12.Width = 0.3346457!
        '
        'TextBox147
        '
        Me.TextBox147.Height = 0.1271656!
        Me.TextBox147.Left = 4.645669!
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.TextBox147.Text = "一般社団法人　全国福祉用具専門相談員協会(30版　利用計画)"
        Me.TextBox147.Top = 0!
        Me.TextBox147.Width = 2.779921!
        '
        'lbl福祉用具専門相談員
        '
        Me.lbl福祉用具専門相談員.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbl福祉用具専門相談員.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbl福祉用具専門相談員.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lbl福祉用具専門相談員.Height = 0.2165354!
        Me.lbl福祉用具専門相談員.HyperLink = Nothing
        Me.lbl福祉用具専門相談員.Left = 4.962992!
        Me.lbl福祉用具専門相談員.Name = "lbl福祉用具専門相談員"
        Me.lbl福祉用具専門相談員.ShrinkToFit = True
        Me.lbl福祉用具専門相談員.Style = "font-size: 7pt; text-align: left; vertical-align: middle; ddo-shrink-to-fit: true"
        Me.lbl福祉用具専門相談員.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆"
        Me.lbl福祉用具専門相談員.Top = 0.9330708!
        Me.lbl福祉用具専門相談員.Width = 2.420866!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Txt続柄, Me.lbl同意欄1, Me.Label3, Me.LblFax, Me.Label12, Me.LblTel, Me.Label7, Me.Lbl住所, Me.Label6, Me.lbl同意欄2, Me.lbl同意欄3, Me.lbl1, Me.lbl2, Me.lbl3, Me.Label1, Me.Txt日付, Me.Label4, Me.Txt続柄代筆, Me.lbl福祉用具専門相談員, Me.Label9, Me.Lbl法人名称, Me.Label5, Me.Txt署名, Me.Label2})
        Me.GroupFooter1.Height = 1.359167!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Txt続柄
        '
        Me.Txt続柄.Height = 0.2291667!
        Me.Txt続柄.Left = 5.294882!
        Me.Txt続柄.Name = "Txt続柄"
        Me.Txt続柄.Style = "font-size: 11.5pt; ddo-char-set: 1"
        Me.Txt続柄.Text = "（　　）"
        Me.Txt続柄.Top = 0.7086615!
        Me.Txt続柄.Width = 0.8510003!
        '
        'lbl同意欄2
        '
        Me.lbl同意欄2.ClassName = "Heading1"
        Me.lbl同意欄2.Height = 0.2755905!
        Me.lbl同意欄2.HyperLink = Nothing
        Me.lbl同意欄2.Left = 0.2220473!
        Me.lbl同意欄2.LineSpacing = 1.0!
        Me.lbl同意欄2.Name = "lbl同意欄2"
        Me.lbl同意欄2.Style = "font-size: 9pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lbl同意欄2.Text = " 私は、貸与の候補となる機能や価格の異なる複数の福祉用具の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 提示を受けました。"
        Me.lbl同意欄2.Top = 0.3346457!
        Me.lbl同意欄2.Width = 3.6!
        '
        'lbl同意欄3
        '
        Me.lbl同意欄3.ClassName = "Heading1"
        Me.lbl同意欄3.Height = 0.2755905!
        Me.lbl同意欄3.HyperLink = Nothing
        Me.lbl同意欄3.Left = 0.2169291!
        Me.lbl同意欄3.LineSpacing = 1.0!
        Me.lbl同意欄3.Name = "lbl同意欄3"
        Me.lbl同意欄3.Style = "font-size: 9pt; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lbl同意欄3.Text = " 私は、福祉用具サービス計画の内容について説明を受け、内容" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " に同意し、計画書の交付を受けました。"
        Me.lbl同意欄3.Top = 0.6496063!
        Me.lbl同意欄3.Width = 3.6!
        '
        'lbl1
        '
        Me.lbl1.Height = 0.2083333!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 0.026!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "font-size: 10.5pt; font-weight: bold; ddo-char-set: 1"
        Me.lbl1.Text = "□"
        Me.lbl1.Top = 0.085!
        Me.lbl1.Width = 0.196!
        '
        'lbl2
        '
        Me.lbl2.Height = 0.2083333!
        Me.lbl2.HyperLink = Nothing
        Me.lbl2.Left = 0.02598425!
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Style = "font-size: 10.5pt; font-weight: bold; ddo-char-set: 1"
        Me.lbl2.Text = "□"
        Me.lbl2.Top = 0.3937008!
        Me.lbl2.Width = 0.196!
        '
        'lbl3
        '
        Me.lbl3.Height = 0.2083333!
        Me.lbl3.HyperLink = Nothing
        Me.lbl3.Left = 0.02598425!
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Style = "font-size: 10.5pt; font-weight: bold; ddo-char-set: 1"
        Me.lbl3.Text = "□"
        Me.lbl3.Top = 0.7086615!
        Me.lbl3.Width = 0.196!
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label1.Height = 0.3110236!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 5.294882!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "color: Gray; font-size: 10.5pt; text-align: right; vertical-align: middle; ddo-ch" &
    "ar-set: 1"
        Me.Label1.Text = "印"
        Me.Label1.Top = 0.6220472!
        Me.Label1.Width = 2.088189!
        '
        'Txt日付
        '
        Me.Txt日付.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt日付.Height = 0.3110236!
        Me.Txt日付.Left = 4.19!
        Me.Txt日付.Name = "Txt日付"
        Me.Txt日付.Style = "font-size: 9.5pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Txt日付.Text = "日付"
        Me.Txt日付.Top = 0!
        Me.Txt日付.Width = 1.090158!
        '
        'Txt続柄代筆
        '
        Me.Txt続柄代筆.Height = 0.3110236!
        Me.Txt続柄代筆.Left = 4.190157!
        Me.Txt続柄代筆.Name = "Txt続柄代筆"
        Me.Txt続柄代筆.Style = "font-size: 9.5pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Txt続柄代筆.Text = "(続柄)代筆者名"
        Me.Txt続柄代筆.Top = 0.6220472!
        Me.Txt続柄代筆.Width = 1.090158!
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
        Me.Label9.Top = 0.9330708!
        Me.Label9.Width = 1.0063!
        '
        'Txt署名
        '
        Me.Txt署名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt署名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt署名.Height = 0.3110236!
        Me.Txt署名.Left = 4.190157!
        Me.Txt署名.Name = "Txt署名"
        Me.Txt署名.Style = "font-size: 9.5pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Txt署名.Text = "署名"
        Me.Txt署名.Top = 0.3110236!
        Me.Txt署名.Width = 1.090158!
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label2.Height = 0.9330708!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: center; vertical-align: middle"
        Me.Label2.Text = ""
        Me.Label2.Top = 0!
        Me.Label2.Width = 4.190157!
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox147})
        Me.PageFooter1.Height = 0.1271656!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptサービス計画_提供サービス計画書_福祉用具_利用計画_H30
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5905512!
        Me.PageSettings.Margins.Left = 0.5905512!
        Me.PageSettings.Margins.Right = 0.5905512!
        Me.PageSettings.Margins.Top = 0.5905512!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.451132!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; f" &
            "ont-family: ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 9pt", "Normal"))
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
        CType(Me.Txt課題目標1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Txtページ数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl同意欄1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.Txt続柄, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl同意欄2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl同意欄3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt日付, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt続柄代筆, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt署名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
