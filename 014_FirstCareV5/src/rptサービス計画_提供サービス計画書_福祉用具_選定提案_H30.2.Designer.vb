Partial Class rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    'メモ: 以下のプロシージャは ActiveReports デザイナで必要です。
    'ActiveReports デザイナを使用して変更できます。
    'コード エディタを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30))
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
        Me.Txt福祉用具が必要な理由3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具が必要な理由2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt福祉用具が必要な理由1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox79 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lbl生年月日_和暦年号まる1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl様 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txtページ数 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox107 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox108 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox109 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox110 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox111 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox112 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox113 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox115 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox114 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox106 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox105 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox104 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox103 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox102 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox101 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox100 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox99 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox98 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox97 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox96 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox95 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox94 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox93 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox92 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox91 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox89 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox88 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox87 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox86 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox85 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox84 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox83 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox82 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox81 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox80 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox78 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox77 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox76 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox75 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox74 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox36 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox32 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox73 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox72 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox71 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox70 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox51 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox116 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt説明日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox118 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt説明担当者名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox69 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox68 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox67 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox66 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox65 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox64 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox63 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox62 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox61 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox60 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox59 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox58 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox57 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox50 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox48 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox55 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox47 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox53 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox43 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox42 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox39 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox40 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox46 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox41 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox120 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.TextBox147 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.Txt福祉用具が必要な理由3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具が必要な理由2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt福祉用具が必要な理由1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl様, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtページ数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox108, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox109, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox110, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox105, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox102, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox98, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox96, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox83, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt説明日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt説明担当者名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox120, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox147, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox90, Me.Txt管理番号タイトル, Me.Txt管理番号, Me.Lbl生年月日_年, Me.Lbl生年月日_月, Me.Lbl生年月日_日, Me.Txt担当ケアマネジャー, Me.TextBox20, Me.Txt支援事業所, Me.TextBox22, Me.Txt認定期間, Me.Txt介護度, Me.Txt年齢, Me.Txt生年月日, Me.Txt性別, Me.Txt氏名, Me.TextBox2, Me.TextBox16, Me.TextBox15, Me.TextBox13, Me.TextBox12, Me.TextBox8, Me.Txtフリガナ, Me.TextBox1, Me.Txt福祉用具が必要な理由3, Me.TextBox26, Me.Txt福祉用具が必要な理由2, Me.TextBox21, Me.Txt福祉用具が必要な理由1, Me.TextBox7, Me.TextBox3, Me.TextBox79, Me.Lbl生年月日_和暦年号まる1, Me.lbl様, Me.Lbl生年月日_和暦年号まる2, Me.Lbl生年月日_和暦年号まる3, Me.Txtページ数, Me.TextBox25, Me.TextBox28, Me.TextBox107, Me.TextBox108, Me.TextBox109, Me.TextBox110, Me.TextBox111, Me.TextBox112, Me.TextBox113, Me.TextBox115, Me.TextBox114, Me.TextBox106, Me.TextBox105, Me.TextBox104, Me.TextBox103, Me.TextBox102, Me.TextBox101, Me.TextBox100, Me.TextBox99, Me.TextBox98, Me.TextBox29, Me.TextBox23, Me.TextBox97, Me.TextBox96, Me.TextBox95, Me.TextBox94, Me.TextBox93, Me.TextBox92, Me.TextBox35, Me.TextBox34, Me.TextBox33, Me.TextBox30, Me.TextBox11, Me.TextBox91, Me.TextBox89, Me.TextBox88, Me.TextBox87, Me.TextBox86, Me.TextBox85, Me.TextBox84, Me.TextBox83, Me.TextBox82, Me.TextBox81, Me.TextBox80, Me.TextBox78, Me.TextBox77, Me.TextBox76, Me.TextBox75, Me.TextBox74, Me.TextBox36, Me.TextBox37, Me.TextBox31, Me.TextBox32, Me.TextBox18, Me.TextBox6, Me.TextBox73, Me.TextBox72, Me.TextBox71, Me.TextBox70, Me.TextBox51, Me.TextBox116, Me.Txt説明日, Me.TextBox118, Me.Txt説明担当者名, Me.TextBox69, Me.TextBox68, Me.TextBox67, Me.TextBox66, Me.TextBox65, Me.TextBox64, Me.TextBox63, Me.TextBox62, Me.TextBox61, Me.TextBox60, Me.TextBox59, Me.TextBox58, Me.TextBox57, Me.TextBox52, Me.TextBox50, Me.TextBox49, Me.TextBox48, Me.TextBox56, Me.TextBox55, Me.TextBox47, Me.TextBox54, Me.TextBox53, Me.TextBox44, Me.TextBox43, Me.TextBox42, Me.TextBox38, Me.TextBox39, Me.TextBox19, Me.TextBox40, Me.TextBox24, Me.TextBox14, Me.TextBox17, Me.TextBox10, Me.TextBox9, Me.TextBox46, Me.TextBox45, Me.TextBox41, Me.TextBox27, Me.TextBox5, Me.TextBox4, Me.TextBox120, Me.ReportInfo1})
        Me.Detail.Height = 10.982!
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
        Me.TextBox90.Height = 0.5905512!
        Me.TextBox90.Left = 0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 16.5pt; text-align: center; vertical-alig" &
    "n: middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせん 福祉用具サービス計画書(選定提案)"
        Me.TextBox90.Top = 0.1574803!
        Me.TextBox90.Width = 4.744095!
        '
        'Txt管理番号タイトル
        '
        Me.Txt管理番号タイトル.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号タイトル.CanGrow = False
        Me.Txt管理番号タイトル.Height = 0.2!
        Me.Txt管理番号タイトル.Left = 4.96063!
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.Txt管理番号タイトル.Style = "background-color: LightGrey; font-size: 8.7pt; text-align: center; vertical-alig" &
    "n: middle; ddo-char-set: 1"
        Me.Txt管理番号タイトル.Text = "管理番号"
        Me.Txt管理番号タイトル.Top = 0.1574803!
        Me.Txt管理番号タイトル.Width = 0.7086614!
        '
        'Txt管理番号
        '
        Me.Txt管理番号.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt管理番号.CanGrow = False
        Me.Txt管理番号.Height = 0.2!
        Me.Txt管理番号.Left = 5.669291!
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt管理番号.ShrinkToFit = True
        Me.Txt管理番号.Style = "font-size: 8.7pt; text-align: left; vertical-align: middle; ddo-char-set: 1; ddo-s" &
    "hrink-to-fit: true"
        Me.Txt管理番号.Text = Nothing
        Me.Txt管理番号.Top = 0.1574803!
        Me.Txt管理番号.Width = 1.712598!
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
        Me.Txt担当ケアマネジャー.ShrinkToFit = True
        Me.Txt担当ケアマネジャー.Style = "font-size: 4.3pt; text-align: left; vertical-align: middle; ddo-char-set: 128; d" &
    "do-shrink-to-fit: true"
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
        Me.TextBox20.Style = "background-color: LightGrey; font-size: 5.25pt; text-align: center; vertical-alig" &
    "n: middle; ddo-char-set: 1"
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
        Me.Txt支援事業所.ShrinkToFit = True
        Me.Txt支援事業所.Style = "text-align: left; vertical-align: middle; ddo-char-set: 128; ddo-shrink-to-fit: t" &
    "rue"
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
        Me.TextBox22.Left = 0!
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
        Me.Txt氏名.ShrinkToFit = True
        Me.Txt氏名.Style = "font-size: 5.5pt; text-align: left; vertical-align: middle; ddo-char-set: 128; ddo" &
    "-shrink-to-fit: true"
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
        Me.TextBox2.Left = 0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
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
        Me.TextBox16.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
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
        Me.TextBox15.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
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
        Me.TextBox13.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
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
        Me.TextBox12.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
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
        Me.TextBox8.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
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
        Me.Txtフリガナ.ShrinkToFit = True
        Me.Txtフリガナ.Style = "font-size: 5.5pt; text-align: left; vertical-align: middle; ddo-char-set: 128; ddo" &
    "-shrink-to-fit: true"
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
        Me.TextBox1.Left = 0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-char" &
    "-set: 128"
        Me.TextBox1.Text = "フリガナ"
        Me.TextBox1.Top = 0.8334646!
        Me.TextBox1.Width = 0.6417323!
        '
        'Txt福祉用具が必要な理由3
        '
        Me.Txt福祉用具が必要な理由3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具が必要な理由3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具が必要な理由3.CanGrow = False
        Me.Txt福祉用具が必要な理由3.DataField = "福祉用具が必要な理由3"
        Me.Txt福祉用具が必要な理由3.Height = 0.4330709!
        Me.Txt福祉用具が必要な理由3.Left = 0.5314961!
        Me.Txt福祉用具が必要な理由3.LineSpacing = 1.0!
        Me.Txt福祉用具が必要な理由3.Name = "Txt福祉用具が必要な理由3"
        Me.Txt福祉用具が必要な理由3.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具が必要な理由3.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具が必要な理由3.Text = resources.GetString("Txt福祉用具が必要な理由3.Text")
        Me.Txt福祉用具が必要な理由3.Top = 3.021654!
        Me.Txt福祉用具が必要な理由3.Width = 6.850394!
        '
        'TextBox26
        '
        Me.TextBox26.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox26.CanGrow = False
        Me.TextBox26.DataField = "※3"
        Me.TextBox26.Height = 0.4330709!
        Me.TextBox26.Left = 0!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox26.Text = Nothing
        Me.TextBox26.Top = 3.021654!
        Me.TextBox26.Width = 0.5314961!
        '
        'Txt福祉用具が必要な理由2
        '
        Me.Txt福祉用具が必要な理由2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具が必要な理由2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具が必要な理由2.CanGrow = False
        Me.Txt福祉用具が必要な理由2.DataField = "福祉用具が必要な理由2"
        Me.Txt福祉用具が必要な理由2.Height = 0.4330709!
        Me.Txt福祉用具が必要な理由2.Left = 0.5314961!
        Me.Txt福祉用具が必要な理由2.LineSpacing = 1.0!
        Me.Txt福祉用具が必要な理由2.Name = "Txt福祉用具が必要な理由2"
        Me.Txt福祉用具が必要な理由2.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具が必要な理由2.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具が必要な理由2.Text = resources.GetString("Txt福祉用具が必要な理由2.Text")
        Me.Txt福祉用具が必要な理由2.Top = 2.588583!
        Me.Txt福祉用具が必要な理由2.Width = 6.850394!
        '
        'TextBox21
        '
        Me.TextBox21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox21.CanGrow = False
        Me.TextBox21.DataField = "※2"
        Me.TextBox21.Height = 0.4330709!
        Me.TextBox21.Left = 0!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox21.Text = Nothing
        Me.TextBox21.Top = 2.588583!
        Me.TextBox21.Width = 0.5314961!
        '
        'Txt福祉用具が必要な理由1
        '
        Me.Txt福祉用具が必要な理由1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具が必要な理由1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt福祉用具が必要な理由1.CanGrow = False
        Me.Txt福祉用具が必要な理由1.DataField = "福祉用具が必要な理由1"
        Me.Txt福祉用具が必要な理由1.Height = 0.4330709!
        Me.Txt福祉用具が必要な理由1.Left = 0.5314961!
        Me.Txt福祉用具が必要な理由1.LineSpacing = 1.0!
        Me.Txt福祉用具が必要な理由1.Name = "Txt福祉用具が必要な理由1"
        Me.Txt福祉用具が必要な理由1.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 1, 0, 0)
        Me.Txt福祉用具が必要な理由1.Style = "font-size: 8.7pt; text-align: left; vertical-align: top"
        Me.Txt福祉用具が必要な理由1.Text = "壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇壹貳參肆伍陸漆捌玖〇"
        Me.Txt福祉用具が必要な理由1.Top = 2.155512!
        Me.Txt福祉用具が必要な理由1.Width = 6.850394!
        '
        'TextBox7
        '
        Me.TextBox7.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox7.CanGrow = False
        Me.TextBox7.DataField = "※1"
        Me.TextBox7.Height = 0.4330709!
        Me.TextBox7.Left = 0!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "font-weight: normal; text-align: center; vertical-align: middle"
        Me.TextBox7.Text = Nothing
        Me.TextBox7.Top = 2.155512!
        Me.TextBox7.Width = 0.5314961!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.3740157!
        Me.TextBox3.Left = 0.5314961!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox3.Text = "福祉用具が必要な理由(※)"
        Me.TextBox3.Top = 1.781496!
        Me.TextBox3.Width = 6.850394!
        '
        'TextBox79
        '
        Me.TextBox79.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.CanGrow = False
        Me.TextBox79.Height = 0.3740157!
        Me.TextBox79.Left = 0!
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-ali" &
    "gn: middle"
        Me.TextBox79.Text = "※"
        Me.TextBox79.Top = 1.781496!
        Me.TextBox79.Width = 0.5314961!
        '
        'Lbl生年月日_和暦年号まる1
        '
        Me.Lbl生年月日_和暦年号まる1.Height = 0.3043308!
        Me.Lbl生年月日_和暦年号まる1.HyperLink = Nothing
        Me.Lbl生年月日_和暦年号まる1.Left = 3.062992!
        Me.Lbl生年月日_和暦年号まる1.Name = "Lbl生年月日_和暦年号まる1"
        Me.Lbl生年月日_和暦年号まる1.Style = "font-size: 12pt; vertical-align: middle; ddo-char-set: 1"
        Me.Lbl生年月日_和暦年号まる1.Text = "○"
        Me.Lbl生年月日_和暦年号まる1.Top = 1.031496!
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
        'Txtページ数
        '
        Me.Txtページ数.Height = 0.1395!
        Me.Txtページ数.Left = 5.826772!
        Me.Txtページ数.Name = "Txtページ数"
        Me.Txtページ数.Style = "font-size: 9.5pt; ddo-char-set: 1"
        Me.Txtページ数.Text = "（　　　　　　　　　枚）"
        Me.Txtページ数.Top = 3.543307!
        Me.Txtページ数.Width = 1.757!
        '
        'TextBox25
        '
        Me.TextBox25.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox25.CanGrow = False
        Me.TextBox25.Height = 0.6496063!
        Me.TextBox25.Left = 7.125985!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Style = "background-color: LightGrey; font-size: 9pt; font-weight: normal; text-align: cen" &
    "ter; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox25.Text = "採否"
        Me.TextBox25.Top = 3.77441!
        Me.TextBox25.Width = 0.2480315!
        '
        'TextBox28
        '
        Me.TextBox28.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox28.CanGrow = False
        Me.TextBox28.DataField = "採否1"
        Me.TextBox28.Height = 0.6496063!
        Me.TextBox28.Left = 7.125985!
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox28.Text = Nothing
        Me.TextBox28.Top = 4.424016!
        Me.TextBox28.Width = 0.2480315!
        '
        'TextBox107
        '
        Me.TextBox107.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox107.CanGrow = False
        Me.TextBox107.DataField = "採否2"
        Me.TextBox107.Height = 0.6496063!
        Me.TextBox107.Left = 7.125985!
        Me.TextBox107.Name = "TextBox107"
        Me.TextBox107.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox107.Text = Nothing
        Me.TextBox107.Top = 5.073622!
        Me.TextBox107.Width = 0.2480315!
        '
        'TextBox108
        '
        Me.TextBox108.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox108.CanGrow = False
        Me.TextBox108.DataField = "採否3"
        Me.TextBox108.Height = 0.6496063!
        Me.TextBox108.Left = 7.125985!
        Me.TextBox108.Name = "TextBox108"
        Me.TextBox108.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox108.Text = Nothing
        Me.TextBox108.Top = 5.723228!
        Me.TextBox108.Width = 0.2480315!
        '
        'TextBox109
        '
        Me.TextBox109.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox109.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox109.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox109.CanGrow = False
        Me.TextBox109.DataField = "採否4"
        Me.TextBox109.Height = 0.6496063!
        Me.TextBox109.Left = 7.125985!
        Me.TextBox109.Name = "TextBox109"
        Me.TextBox109.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox109.Text = Nothing
        Me.TextBox109.Top = 6.372835!
        Me.TextBox109.Width = 0.2480315!
        '
        'TextBox110
        '
        Me.TextBox110.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox110.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox110.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox110.CanGrow = False
        Me.TextBox110.DataField = "採否5"
        Me.TextBox110.Height = 0.6496063!
        Me.TextBox110.Left = 7.125985!
        Me.TextBox110.Name = "TextBox110"
        Me.TextBox110.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox110.Text = Nothing
        Me.TextBox110.Top = 7.022441!
        Me.TextBox110.Width = 0.2480315!
        '
        'TextBox111
        '
        Me.TextBox111.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox111.CanGrow = False
        Me.TextBox111.DataField = "採否6"
        Me.TextBox111.Height = 0.6496063!
        Me.TextBox111.Left = 7.125985!
        Me.TextBox111.Name = "TextBox111"
        Me.TextBox111.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox111.Text = Nothing
        Me.TextBox111.Top = 7.672047!
        Me.TextBox111.Width = 0.2480315!
        '
        'TextBox112
        '
        Me.TextBox112.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox112.CanGrow = False
        Me.TextBox112.DataField = "採否7"
        Me.TextBox112.Height = 0.6496063!
        Me.TextBox112.Left = 7.125985!
        Me.TextBox112.Name = "TextBox112"
        Me.TextBox112.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox112.Text = Nothing
        Me.TextBox112.Top = 8.321653!
        Me.TextBox112.Width = 0.2480315!
        '
        'TextBox113
        '
        Me.TextBox113.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox113.CanGrow = False
        Me.TextBox113.DataField = "採否8"
        Me.TextBox113.Height = 0.6496063!
        Me.TextBox113.Left = 7.125985!
        Me.TextBox113.Name = "TextBox113"
        Me.TextBox113.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox113.Text = Nothing
        Me.TextBox113.Top = 8.97126!
        Me.TextBox113.Width = 0.2480315!
        '
        'TextBox115
        '
        Me.TextBox115.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox115.CanGrow = False
        Me.TextBox115.DataField = "採否10"
        Me.TextBox115.Height = 0.6496063!
        Me.TextBox115.Left = 7.125985!
        Me.TextBox115.Name = "TextBox115"
        Me.TextBox115.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox115.Text = Nothing
        Me.TextBox115.Top = 10.27047!
        Me.TextBox115.Width = 0.2480315!
        '
        'TextBox114
        '
        Me.TextBox114.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox114.CanGrow = False
        Me.TextBox114.DataField = "採否9"
        Me.TextBox114.Height = 0.6496063!
        Me.TextBox114.Left = 7.125985!
        Me.TextBox114.Name = "TextBox114"
        Me.TextBox114.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox114.Text = Nothing
        Me.TextBox114.Top = 9.620867!
        Me.TextBox114.Width = 0.2480315!
        '
        'TextBox106
        '
        Me.TextBox106.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox106.CanGrow = False
        Me.TextBox106.DataField = "説明方法10"
        Me.TextBox106.Height = 0.6496063!
        Me.TextBox106.Left = 6.535433!
        Me.TextBox106.Name = "TextBox106"
        Me.TextBox106.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox106.Text = Nothing
        Me.TextBox106.Top = 10.27047!
        Me.TextBox106.Width = 0.5905512!
        '
        'TextBox105
        '
        Me.TextBox105.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox105.CanGrow = False
        Me.TextBox105.DataField = "説明方法9"
        Me.TextBox105.Height = 0.6496063!
        Me.TextBox105.Left = 6.535433!
        Me.TextBox105.Name = "TextBox105"
        Me.TextBox105.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox105.Text = Nothing
        Me.TextBox105.Top = 9.620867!
        Me.TextBox105.Width = 0.5905512!
        '
        'TextBox104
        '
        Me.TextBox104.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox104.CanGrow = False
        Me.TextBox104.DataField = "説明方法8"
        Me.TextBox104.Height = 0.6496063!
        Me.TextBox104.Left = 6.535433!
        Me.TextBox104.Name = "TextBox104"
        Me.TextBox104.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox104.Text = Nothing
        Me.TextBox104.Top = 8.97126!
        Me.TextBox104.Width = 0.5905512!
        '
        'TextBox103
        '
        Me.TextBox103.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox103.CanGrow = False
        Me.TextBox103.DataField = "説明方法7"
        Me.TextBox103.Height = 0.6496063!
        Me.TextBox103.Left = 6.535433!
        Me.TextBox103.Name = "TextBox103"
        Me.TextBox103.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox103.Text = Nothing
        Me.TextBox103.Top = 8.321653!
        Me.TextBox103.Width = 0.5905512!
        '
        'TextBox102
        '
        Me.TextBox102.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox102.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox102.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox102.CanGrow = False
        Me.TextBox102.DataField = "説明方法6"
        Me.TextBox102.Height = 0.6496063!
        Me.TextBox102.Left = 6.535433!
        Me.TextBox102.Name = "TextBox102"
        Me.TextBox102.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox102.Text = Nothing
        Me.TextBox102.Top = 7.672047!
        Me.TextBox102.Width = 0.5905512!
        '
        'TextBox101
        '
        Me.TextBox101.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox101.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox101.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox101.CanGrow = False
        Me.TextBox101.DataField = "説明方法5"
        Me.TextBox101.Height = 0.6496063!
        Me.TextBox101.Left = 6.535433!
        Me.TextBox101.Name = "TextBox101"
        Me.TextBox101.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox101.Text = Nothing
        Me.TextBox101.Top = 7.022441!
        Me.TextBox101.Width = 0.5905512!
        '
        'TextBox100
        '
        Me.TextBox100.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox100.CanGrow = False
        Me.TextBox100.DataField = "説明方法4"
        Me.TextBox100.Height = 0.6496063!
        Me.TextBox100.Left = 6.535433!
        Me.TextBox100.Name = "TextBox100"
        Me.TextBox100.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox100.Text = Nothing
        Me.TextBox100.Top = 6.372835!
        Me.TextBox100.Width = 0.5905512!
        '
        'TextBox99
        '
        Me.TextBox99.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox99.CanGrow = False
        Me.TextBox99.DataField = "説明方法3"
        Me.TextBox99.Height = 0.6496063!
        Me.TextBox99.Left = 6.535433!
        Me.TextBox99.Name = "TextBox99"
        Me.TextBox99.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox99.Text = Nothing
        Me.TextBox99.Top = 5.723228!
        Me.TextBox99.Width = 0.5905512!
        '
        'TextBox98
        '
        Me.TextBox98.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox98.CanGrow = False
        Me.TextBox98.DataField = "説明方法2"
        Me.TextBox98.Height = 0.6496063!
        Me.TextBox98.Left = 6.535433!
        Me.TextBox98.Name = "TextBox98"
        Me.TextBox98.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox98.Text = Nothing
        Me.TextBox98.Top = 5.073622!
        Me.TextBox98.Width = 0.5905512!
        '
        'TextBox29
        '
        Me.TextBox29.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox29.CanGrow = False
        Me.TextBox29.DataField = "説明方法1"
        Me.TextBox29.Height = 0.6496063!
        Me.TextBox29.Left = 6.535433!
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Style = "font-size: 6.5pt; font-weight: normal; text-align: left; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.TextBox29.Text = Nothing
        Me.TextBox29.Top = 4.424016!
        Me.TextBox29.Width = 0.5905512!
        '
        'TextBox23
        '
        Me.TextBox23.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox23.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox23.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox23.CanGrow = False
        Me.TextBox23.Height = 0.6496063!
        Me.TextBox23.Left = 6.535433!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Style = "background-color: LightGrey; font-size: 6.5pt; font-weight: normal; text-align: " &
    "center; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox23.Text = "【説明方法】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "カタログ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Webページ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TAISページ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "実物 等"
        Me.TextBox23.Top = 3.77441!
        Me.TextBox23.Width = 0.5905512!
        '
        'TextBox97
        '
        Me.TextBox97.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox97.CanGrow = False
        Me.TextBox97.DataField = "提案する理由10"
        Me.TextBox97.Height = 0.6496063!
        Me.TextBox97.Left = 3.346457!
        Me.TextBox97.Name = "TextBox97"
        Me.TextBox97.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox97.Text = Nothing
        Me.TextBox97.Top = 10.27047!
        Me.TextBox97.Width = 3.188977!
        '
        'TextBox96
        '
        Me.TextBox96.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox96.CanGrow = False
        Me.TextBox96.DataField = "提案する理由9"
        Me.TextBox96.Height = 0.6496063!
        Me.TextBox96.Left = 3.346457!
        Me.TextBox96.Name = "TextBox96"
        Me.TextBox96.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox96.Text = Nothing
        Me.TextBox96.Top = 9.620867!
        Me.TextBox96.Width = 3.188977!
        '
        'TextBox95
        '
        Me.TextBox95.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox95.CanGrow = False
        Me.TextBox95.DataField = "提案する理由8"
        Me.TextBox95.Height = 0.6496063!
        Me.TextBox95.Left = 3.346457!
        Me.TextBox95.Name = "TextBox95"
        Me.TextBox95.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox95.Text = Nothing
        Me.TextBox95.Top = 8.97126!
        Me.TextBox95.Width = 3.188977!
        '
        'TextBox94
        '
        Me.TextBox94.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox94.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox94.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox94.CanGrow = False
        Me.TextBox94.DataField = "提案する理由7"
        Me.TextBox94.Height = 0.6496063!
        Me.TextBox94.Left = 3.346457!
        Me.TextBox94.Name = "TextBox94"
        Me.TextBox94.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox94.Text = Nothing
        Me.TextBox94.Top = 8.321653!
        Me.TextBox94.Width = 3.188977!
        '
        'TextBox93
        '
        Me.TextBox93.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox93.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox93.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox93.CanGrow = False
        Me.TextBox93.DataField = "提案する理由6"
        Me.TextBox93.Height = 0.6496063!
        Me.TextBox93.Left = 3.346457!
        Me.TextBox93.Name = "TextBox93"
        Me.TextBox93.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox93.Text = Nothing
        Me.TextBox93.Top = 7.672047!
        Me.TextBox93.Width = 3.188977!
        '
        'TextBox92
        '
        Me.TextBox92.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox92.CanGrow = False
        Me.TextBox92.DataField = "提案する理由5"
        Me.TextBox92.Height = 0.6496063!
        Me.TextBox92.Left = 3.346457!
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox92.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox92.Text = Nothing
        Me.TextBox92.Top = 7.022441!
        Me.TextBox92.Width = 3.188977!
        '
        'TextBox35
        '
        Me.TextBox35.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox35.CanGrow = False
        Me.TextBox35.DataField = "提案する理由4"
        Me.TextBox35.Height = 0.6496063!
        Me.TextBox35.Left = 3.346457!
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox35.Text = Nothing
        Me.TextBox35.Top = 6.372835!
        Me.TextBox35.Width = 3.188977!
        '
        'TextBox34
        '
        Me.TextBox34.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox34.CanGrow = False
        Me.TextBox34.DataField = "提案する理由3"
        Me.TextBox34.Height = 0.6496063!
        Me.TextBox34.Left = 3.346457!
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox34.Text = Nothing
        Me.TextBox34.Top = 5.723228!
        Me.TextBox34.Width = 3.188977!
        '
        'TextBox33
        '
        Me.TextBox33.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox33.CanGrow = False
        Me.TextBox33.DataField = "提案する理由2"
        Me.TextBox33.Height = 0.6496063!
        Me.TextBox33.Left = 3.346457!
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox33.Text = Nothing
        Me.TextBox33.Top = 5.073622!
        Me.TextBox33.Width = 3.188977!
        '
        'TextBox30
        '
        Me.TextBox30.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox30.CanGrow = False
        Me.TextBox30.DataField = "提案する理由1"
        Me.TextBox30.Height = 0.6496063!
        Me.TextBox30.Left = 3.346457!
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Style = "font-weight: normal; text-align: left; vertical-align: top"
        Me.TextBox30.Text = Nothing
        Me.TextBox30.Top = 4.424016!
        Me.TextBox30.Width = 3.188977!
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.CanGrow = False
        Me.TextBox11.Height = 0.6496063!
        Me.TextBox11.Left = 3.346457!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox11.Text = "提案する理由"
        Me.TextBox11.Top = 3.77441!
        Me.TextBox11.Width = 3.188977!
        '
        'TextBox91
        '
        Me.TextBox91.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox91.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox91.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox91.CanGrow = False
        Me.TextBox91.DataField = "全国平均貸与価格_円10"
        Me.TextBox91.Height = 0.3248031!
        Me.TextBox91.Left = 2.480315!
        Me.TextBox91.Name = "TextBox91"
        Me.TextBox91.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox91.Text = Nothing
        Me.TextBox91.Top = 10.59528!
        Me.TextBox91.Width = 0.8661417!
        '
        'TextBox89
        '
        Me.TextBox89.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox89.CanGrow = False
        Me.TextBox89.DataField = "貸与価格_円10"
        Me.TextBox89.Height = 0.3248031!
        Me.TextBox89.Left = 2.480315!
        Me.TextBox89.Name = "TextBox89"
        Me.TextBox89.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox89.Text = Nothing
        Me.TextBox89.Top = 10.27047!
        Me.TextBox89.Width = 0.8661417!
        '
        'TextBox88
        '
        Me.TextBox88.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox88.CanGrow = False
        Me.TextBox88.DataField = "全国平均貸与価格_円9"
        Me.TextBox88.Height = 0.3248031!
        Me.TextBox88.Left = 2.480315!
        Me.TextBox88.Name = "TextBox88"
        Me.TextBox88.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox88.Text = Nothing
        Me.TextBox88.Top = 9.945669!
        Me.TextBox88.Width = 0.8661417!
        '
        'TextBox87
        '
        Me.TextBox87.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox87.CanGrow = False
        Me.TextBox87.DataField = "貸与価格_円9"
        Me.TextBox87.Height = 0.3248031!
        Me.TextBox87.Left = 2.480315!
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox87.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox87.Text = Nothing
        Me.TextBox87.Top = 9.620867!
        Me.TextBox87.Width = 0.8661417!
        '
        'TextBox86
        '
        Me.TextBox86.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox86.CanGrow = False
        Me.TextBox86.DataField = "全国平均貸与価格_円8"
        Me.TextBox86.Height = 0.3248031!
        Me.TextBox86.Left = 2.480315!
        Me.TextBox86.Name = "TextBox86"
        Me.TextBox86.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox86.Text = Nothing
        Me.TextBox86.Top = 9.296062!
        Me.TextBox86.Width = 0.8661417!
        '
        'TextBox85
        '
        Me.TextBox85.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox85.CanGrow = False
        Me.TextBox85.DataField = "貸与価格_円8"
        Me.TextBox85.Height = 0.3248031!
        Me.TextBox85.Left = 2.480315!
        Me.TextBox85.Name = "TextBox85"
        Me.TextBox85.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox85.Text = Nothing
        Me.TextBox85.Top = 8.97126!
        Me.TextBox85.Width = 0.8661417!
        '
        'TextBox84
        '
        Me.TextBox84.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox84.CanGrow = False
        Me.TextBox84.DataField = "全国平均貸与価格_円7"
        Me.TextBox84.Height = 0.3248031!
        Me.TextBox84.Left = 2.480315!
        Me.TextBox84.Name = "TextBox84"
        Me.TextBox84.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox84.Text = Nothing
        Me.TextBox84.Top = 8.646457!
        Me.TextBox84.Width = 0.8661417!
        '
        'TextBox83
        '
        Me.TextBox83.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox83.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox83.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox83.CanGrow = False
        Me.TextBox83.DataField = "貸与価格_円7"
        Me.TextBox83.Height = 0.3248031!
        Me.TextBox83.Left = 2.480315!
        Me.TextBox83.Name = "TextBox83"
        Me.TextBox83.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox83.Text = Nothing
        Me.TextBox83.Top = 8.321653!
        Me.TextBox83.Width = 0.8661417!
        '
        'TextBox82
        '
        Me.TextBox82.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox82.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox82.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox82.CanGrow = False
        Me.TextBox82.DataField = "全国平均貸与価格_円6"
        Me.TextBox82.Height = 0.3248031!
        Me.TextBox82.Left = 2.480315!
        Me.TextBox82.Name = "TextBox82"
        Me.TextBox82.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox82.Text = Nothing
        Me.TextBox82.Top = 7.99685!
        Me.TextBox82.Width = 0.8661417!
        '
        'TextBox81
        '
        Me.TextBox81.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox81.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox81.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox81.CanGrow = False
        Me.TextBox81.DataField = "貸与価格_円6"
        Me.TextBox81.Height = 0.3248031!
        Me.TextBox81.Left = 2.480315!
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox81.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox81.Text = Nothing
        Me.TextBox81.Top = 7.672047!
        Me.TextBox81.Width = 0.8661417!
        '
        'TextBox80
        '
        Me.TextBox80.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox80.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox80.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox80.CanGrow = False
        Me.TextBox80.DataField = "全国平均貸与価格_円5"
        Me.TextBox80.Height = 0.3248031!
        Me.TextBox80.Left = 2.480315!
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox80.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox80.Text = Nothing
        Me.TextBox80.Top = 7.347244!
        Me.TextBox80.Width = 0.8661417!
        '
        'TextBox78
        '
        Me.TextBox78.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox78.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox78.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox78.CanGrow = False
        Me.TextBox78.DataField = "貸与価格_円5"
        Me.TextBox78.Height = 0.3248031!
        Me.TextBox78.Left = 2.480315!
        Me.TextBox78.Name = "TextBox78"
        Me.TextBox78.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox78.Text = Nothing
        Me.TextBox78.Top = 7.022441!
        Me.TextBox78.Width = 0.8661417!
        '
        'TextBox77
        '
        Me.TextBox77.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox77.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox77.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox77.CanGrow = False
        Me.TextBox77.DataField = "全国平均貸与価格_円4"
        Me.TextBox77.Height = 0.3248031!
        Me.TextBox77.Left = 2.480315!
        Me.TextBox77.Name = "TextBox77"
        Me.TextBox77.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox77.Text = Nothing
        Me.TextBox77.Top = 6.697638!
        Me.TextBox77.Width = 0.8661417!
        '
        'TextBox76
        '
        Me.TextBox76.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox76.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox76.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox76.CanGrow = False
        Me.TextBox76.DataField = "貸与価格_円4"
        Me.TextBox76.Height = 0.3248031!
        Me.TextBox76.Left = 2.480315!
        Me.TextBox76.Name = "TextBox76"
        Me.TextBox76.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox76.Text = Nothing
        Me.TextBox76.Top = 6.372835!
        Me.TextBox76.Width = 0.8661417!
        '
        'TextBox75
        '
        Me.TextBox75.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox75.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox75.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox75.CanGrow = False
        Me.TextBox75.DataField = "全国平均貸与価格_円3"
        Me.TextBox75.Height = 0.3248031!
        Me.TextBox75.Left = 2.480315!
        Me.TextBox75.Name = "TextBox75"
        Me.TextBox75.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox75.Text = Nothing
        Me.TextBox75.Top = 6.048032!
        Me.TextBox75.Width = 0.8661417!
        '
        'TextBox74
        '
        Me.TextBox74.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.CanGrow = False
        Me.TextBox74.DataField = "貸与価格_円3"
        Me.TextBox74.Height = 0.3248031!
        Me.TextBox74.Left = 2.480315!
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox74.Text = Nothing
        Me.TextBox74.Top = 5.723228!
        Me.TextBox74.Width = 0.8661417!
        '
        'TextBox36
        '
        Me.TextBox36.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox36.CanGrow = False
        Me.TextBox36.DataField = "全国平均貸与価格_円2"
        Me.TextBox36.Height = 0.3248031!
        Me.TextBox36.Left = 2.480315!
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox36.Text = Nothing
        Me.TextBox36.Top = 5.398425!
        Me.TextBox36.Width = 0.8661417!
        '
        'TextBox37
        '
        Me.TextBox37.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox37.CanGrow = False
        Me.TextBox37.DataField = "貸与価格_円2"
        Me.TextBox37.Height = 0.3248031!
        Me.TextBox37.Left = 2.480315!
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox37.Text = Nothing
        Me.TextBox37.Top = 5.073622!
        Me.TextBox37.Width = 0.8661417!
        '
        'TextBox31
        '
        Me.TextBox31.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox31.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox31.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox31.CanGrow = False
        Me.TextBox31.DataField = "全国平均貸与価格_円1"
        Me.TextBox31.Height = 0.3248031!
        Me.TextBox31.Left = 2.480315!
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox31.Text = Nothing
        Me.TextBox31.Top = 4.748819!
        Me.TextBox31.Width = 0.8661417!
        '
        'TextBox32
        '
        Me.TextBox32.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox32.CanGrow = False
        Me.TextBox32.DataField = "貸与価格_円1"
        Me.TextBox32.Height = 0.3248031!
        Me.TextBox32.Left = 2.480315!
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Style = "font-weight: normal; text-align: right; vertical-align: middle"
        Me.TextBox32.Text = Nothing
        Me.TextBox32.Top = 4.424016!
        Me.TextBox32.Width = 0.8661417!
        '
        'TextBox18
        '
        Me.TextBox18.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox18.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox18.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox18.CanGrow = False
        Me.TextBox18.Height = 0.3248031!
        Me.TextBox18.Left = 2.480315!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox18.Text = "全国平均" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "貸与価格(円)"
        Me.TextBox18.Top = 4.099213!
        Me.TextBox18.Width = 0.8661417!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.3248031!
        Me.TextBox6.Left = 2.480315!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox6.Text = "貸与価格(円)"
        Me.TextBox6.Top = 3.77441!
        Me.TextBox6.Width = 0.8661417!
        '
        'TextBox73
        '
        Me.TextBox73.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.CanGrow = False
        Me.TextBox73.DataField = "機種_型式_TAISコード10"
        Me.TextBox73.Height = 0.2165354!
        Me.TextBox73.Left = 0.472441!
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.ShrinkToFit = True
        Me.TextBox73.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox73.Text = Nothing
        Me.TextBox73.Top = 10.70354!
        Me.TextBox73.Width = 1.99685!
        '
        'TextBox72
        '
        Me.TextBox72.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.CanGrow = False
        Me.TextBox72.DataField = "提案品目_商品名10"
        Me.TextBox72.Height = 0.2165354!
        Me.TextBox72.Left = 0.472441!
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.ShrinkToFit = True
        Me.TextBox72.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox72.Text = Nothing
        Me.TextBox72.Top = 10.48701!
        Me.TextBox72.Width = 1.99685!
        '
        'TextBox71
        '
        Me.TextBox71.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox71.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox71.CanGrow = False
        Me.TextBox71.DataField = "種目10"
        Me.TextBox71.Height = 0.2165354!
        Me.TextBox71.Left = 0.472441!
        Me.TextBox71.Name = "TextBox71"
        Me.TextBox71.ShrinkToFit = True
        Me.TextBox71.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox71.Text = Nothing
        Me.TextBox71.Top = 10.27047!
        Me.TextBox71.Width = 1.99685!
        '
        'TextBox70
        '
        Me.TextBox70.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox70.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox70.CanGrow = False
        Me.TextBox70.DataField = "機種_型式_TAISコード9"
        Me.TextBox70.Height = 0.2165354!
        Me.TextBox70.Left = 0.472441!
        Me.TextBox70.Name = "TextBox70"
        Me.TextBox70.ShrinkToFit = True
        Me.TextBox70.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox70.Text = Nothing
        Me.TextBox70.Top = 10.05394!
        Me.TextBox70.Width = 1.99685!
        '
        'TextBox51
        '
        Me.TextBox51.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox51.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox51.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox51.CanGrow = False
        Me.TextBox51.DataField = "※との対応10"
        Me.TextBox51.Height = 0.6496063!
        Me.TextBox51.Left = 0!
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.ShrinkToFit = True
        Me.TextBox51.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox51.Text = Nothing
        Me.TextBox51.Top = 10.27047!
        Me.TextBox51.Width = 0.472441!
        '
        'TextBox116
        '
        Me.TextBox116.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox116.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox116.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox116.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox116.CanGrow = False
        Me.TextBox116.Height = 0.2!
        Me.TextBox116.Left = 4.96063!
        Me.TextBox116.Name = "TextBox116"
        Me.TextBox116.Style = "background-color: LightGrey; font-size: 8.7pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 1"
        Me.TextBox116.Text = "説明日"
        Me.TextBox116.Top = 0.3574804!
        Me.TextBox116.Width = 0.7086611!
        '
        'Txt説明日
        '
        Me.Txt説明日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明日.CanGrow = False
        Me.Txt説明日.Height = 0.2!
        Me.Txt説明日.Left = 5.669291!
        Me.Txt説明日.Name = "Txt説明日"
        Me.Txt説明日.ShrinkToFit = True
        Me.Txt説明日.Style = "font-size: 8.7pt; text-align: left; vertical-align: middle; ddo-char-set: 1; ddo-s" &
    "hrink-to-fit: true"
        Me.Txt説明日.Text = Nothing
        Me.Txt説明日.Top = 0.3574804!
        Me.Txt説明日.Width = 1.712599!
        '
        'TextBox118
        '
        Me.TextBox118.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox118.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox118.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox118.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox118.CanGrow = False
        Me.TextBox118.Height = 0.2!
        Me.TextBox118.Left = 4.96063!
        Me.TextBox118.Name = "TextBox118"
        Me.TextBox118.Style = "background-color: LightGrey; font-size: 8.7pt; text-align: center; vertical-align" &
    ": middle; ddo-char-set: 1"
        Me.TextBox118.Text = "説明担当者"
        Me.TextBox118.Top = 0.5574803!
        Me.TextBox118.Width = 0.7086611!
        '
        'Txt説明担当者名
        '
        Me.Txt説明担当者名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明担当者名.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明担当者名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明担当者名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt説明担当者名.CanGrow = False
        Me.Txt説明担当者名.Height = 0.2!
        Me.Txt説明担当者名.Left = 5.669291!
        Me.Txt説明担当者名.Name = "Txt説明担当者名"
        Me.Txt説明担当者名.ShrinkToFit = True
        Me.Txt説明担当者名.Style = "font-size: 8.7pt; text-align: left; vertical-align: middle; ddo-char-set: 1; ddo-" &
    "shrink-to-fit: true"
        Me.Txt説明担当者名.Text = Nothing
        Me.Txt説明担当者名.Top = 0.5574803!
        Me.Txt説明担当者名.Width = 1.712599!
        '
        'TextBox69
        '
        Me.TextBox69.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.CanGrow = False
        Me.TextBox69.DataField = "提案品目_商品名9"
        Me.TextBox69.Height = 0.2165354!
        Me.TextBox69.Left = 0.472441!
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.ShrinkToFit = True
        Me.TextBox69.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox69.Text = Nothing
        Me.TextBox69.Top = 9.837401!
        Me.TextBox69.Width = 1.99685!
        '
        'TextBox68
        '
        Me.TextBox68.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox68.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox68.CanGrow = False
        Me.TextBox68.DataField = "種目9"
        Me.TextBox68.Height = 0.2165354!
        Me.TextBox68.Left = 0.472441!
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.ShrinkToFit = True
        Me.TextBox68.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox68.Text = Nothing
        Me.TextBox68.Top = 9.620867!
        Me.TextBox68.Width = 1.99685!
        '
        'TextBox67
        '
        Me.TextBox67.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox67.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox67.CanGrow = False
        Me.TextBox67.DataField = "機種_型式_TAISコード8"
        Me.TextBox67.Height = 0.2165354!
        Me.TextBox67.Left = 0.472441!
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.ShrinkToFit = True
        Me.TextBox67.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox67.Text = Nothing
        Me.TextBox67.Top = 9.40433!
        Me.TextBox67.Width = 1.99685!
        '
        'TextBox66
        '
        Me.TextBox66.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox66.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox66.CanGrow = False
        Me.TextBox66.DataField = "提案品目_商品名8"
        Me.TextBox66.Height = 0.2165354!
        Me.TextBox66.Left = 0.472441!
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.ShrinkToFit = True
        Me.TextBox66.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox66.Text = Nothing
        Me.TextBox66.Top = 9.187796!
        Me.TextBox66.Width = 1.99685!
        '
        'TextBox65
        '
        Me.TextBox65.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox65.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox65.CanGrow = False
        Me.TextBox65.DataField = "種目8"
        Me.TextBox65.Height = 0.2165354!
        Me.TextBox65.Left = 0.472441!
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.ShrinkToFit = True
        Me.TextBox65.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox65.Text = Nothing
        Me.TextBox65.Top = 8.97126!
        Me.TextBox65.Width = 1.99685!
        '
        'TextBox64
        '
        Me.TextBox64.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox64.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox64.CanGrow = False
        Me.TextBox64.DataField = "機種_型式_TAISコード7"
        Me.TextBox64.Height = 0.2165354!
        Me.TextBox64.Left = 0.472441!
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.ShrinkToFit = True
        Me.TextBox64.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox64.Text = Nothing
        Me.TextBox64.Top = 8.754725!
        Me.TextBox64.Width = 1.99685!
        '
        'TextBox63
        '
        Me.TextBox63.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.CanGrow = False
        Me.TextBox63.DataField = "提案品目_商品名7"
        Me.TextBox63.Height = 0.2165354!
        Me.TextBox63.Left = 0.472441!
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.ShrinkToFit = True
        Me.TextBox63.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox63.Text = Nothing
        Me.TextBox63.Top = 8.538189!
        Me.TextBox63.Width = 1.99685!
        '
        'TextBox62
        '
        Me.TextBox62.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.CanGrow = False
        Me.TextBox62.DataField = "種目7"
        Me.TextBox62.Height = 0.2165354!
        Me.TextBox62.Left = 0.472441!
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.ShrinkToFit = True
        Me.TextBox62.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox62.Text = Nothing
        Me.TextBox62.Top = 8.321653!
        Me.TextBox62.Width = 1.99685!
        '
        'TextBox61
        '
        Me.TextBox61.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox61.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox61.CanGrow = False
        Me.TextBox61.DataField = "機種_型式_TAISコード6"
        Me.TextBox61.Height = 0.2165354!
        Me.TextBox61.Left = 0.472441!
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.ShrinkToFit = True
        Me.TextBox61.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox61.Text = Nothing
        Me.TextBox61.Top = 8.105118!
        Me.TextBox61.Width = 1.99685!
        '
        'TextBox60
        '
        Me.TextBox60.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox60.CanGrow = False
        Me.TextBox60.DataField = "提案品目_商品名6"
        Me.TextBox60.Height = 0.2165354!
        Me.TextBox60.Left = 0.472441!
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.ShrinkToFit = True
        Me.TextBox60.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox60.Text = Nothing
        Me.TextBox60.Top = 7.888583!
        Me.TextBox60.Width = 1.99685!
        '
        'TextBox59
        '
        Me.TextBox59.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox59.CanGrow = False
        Me.TextBox59.DataField = "種目6"
        Me.TextBox59.Height = 0.2165354!
        Me.TextBox59.Left = 0.472441!
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.ShrinkToFit = True
        Me.TextBox59.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox59.Text = Nothing
        Me.TextBox59.Top = 7.672047!
        Me.TextBox59.Width = 1.99685!
        '
        'TextBox58
        '
        Me.TextBox58.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox58.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox58.CanGrow = False
        Me.TextBox58.DataField = "機種_型式_TAISコード5"
        Me.TextBox58.Height = 0.2165354!
        Me.TextBox58.Left = 0.472441!
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.ShrinkToFit = True
        Me.TextBox58.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox58.Text = Nothing
        Me.TextBox58.Top = 7.455512!
        Me.TextBox58.Width = 1.99685!
        '
        'TextBox57
        '
        Me.TextBox57.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox57.CanGrow = False
        Me.TextBox57.DataField = "提案品目_商品名5"
        Me.TextBox57.Height = 0.2165354!
        Me.TextBox57.Left = 0.472441!
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.ShrinkToFit = True
        Me.TextBox57.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox57.Text = Nothing
        Me.TextBox57.Top = 7.238976!
        Me.TextBox57.Width = 1.99685!
        '
        'TextBox52
        '
        Me.TextBox52.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox52.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox52.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox52.CanGrow = False
        Me.TextBox52.DataField = "※との対応9"
        Me.TextBox52.Height = 0.6496063!
        Me.TextBox52.Left = 0!
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.ShrinkToFit = True
        Me.TextBox52.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox52.Text = Nothing
        Me.TextBox52.Top = 9.620867!
        Me.TextBox52.Width = 0.472441!
        '
        'TextBox50
        '
        Me.TextBox50.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox50.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox50.CanGrow = False
        Me.TextBox50.DataField = "※との対応8"
        Me.TextBox50.Height = 0.6496063!
        Me.TextBox50.Left = 0!
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.ShrinkToFit = True
        Me.TextBox50.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox50.Text = Nothing
        Me.TextBox50.Top = 8.97126!
        Me.TextBox50.Width = 0.472441!
        '
        'TextBox49
        '
        Me.TextBox49.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox49.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox49.CanGrow = False
        Me.TextBox49.DataField = "※との対応7"
        Me.TextBox49.Height = 0.6496063!
        Me.TextBox49.Left = 0!
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.ShrinkToFit = True
        Me.TextBox49.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox49.Text = Nothing
        Me.TextBox49.Top = 8.321653!
        Me.TextBox49.Width = 0.472441!
        '
        'TextBox48
        '
        Me.TextBox48.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox48.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox48.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox48.CanGrow = False
        Me.TextBox48.DataField = "※との対応6"
        Me.TextBox48.Height = 0.6496063!
        Me.TextBox48.Left = 0!
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.ShrinkToFit = True
        Me.TextBox48.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox48.Text = Nothing
        Me.TextBox48.Top = 7.672047!
        Me.TextBox48.Width = 0.472441!
        '
        'TextBox56
        '
        Me.TextBox56.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox56.CanGrow = False
        Me.TextBox56.DataField = "種目5"
        Me.TextBox56.Height = 0.2165354!
        Me.TextBox56.Left = 0.472441!
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.ShrinkToFit = True
        Me.TextBox56.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox56.Text = Nothing
        Me.TextBox56.Top = 7.022441!
        Me.TextBox56.Width = 1.99685!
        '
        'TextBox55
        '
        Me.TextBox55.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox55.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox55.CanGrow = False
        Me.TextBox55.DataField = "機種_型式_TAISコード4"
        Me.TextBox55.Height = 0.2165354!
        Me.TextBox55.Left = 0.472441!
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.ShrinkToFit = True
        Me.TextBox55.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox55.Text = Nothing
        Me.TextBox55.Top = 6.805906!
        Me.TextBox55.Width = 1.99685!
        '
        'TextBox47
        '
        Me.TextBox47.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox47.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox47.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox47.CanGrow = False
        Me.TextBox47.DataField = "※との対応5"
        Me.TextBox47.Height = 0.6496063!
        Me.TextBox47.Left = 0!
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.ShrinkToFit = True
        Me.TextBox47.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox47.Text = Nothing
        Me.TextBox47.Top = 7.022441!
        Me.TextBox47.Width = 0.472441!
        '
        'TextBox54
        '
        Me.TextBox54.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox54.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox54.CanGrow = False
        Me.TextBox54.DataField = "提案品目_商品名4"
        Me.TextBox54.Height = 0.2165354!
        Me.TextBox54.Left = 0.472441!
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.ShrinkToFit = True
        Me.TextBox54.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox54.Text = Nothing
        Me.TextBox54.Top = 6.58937!
        Me.TextBox54.Width = 1.99685!
        '
        'TextBox53
        '
        Me.TextBox53.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox53.CanGrow = False
        Me.TextBox53.DataField = "種目4"
        Me.TextBox53.Height = 0.2165354!
        Me.TextBox53.Left = 0.472441!
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.ShrinkToFit = True
        Me.TextBox53.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox53.Text = Nothing
        Me.TextBox53.Top = 6.372835!
        Me.TextBox53.Width = 1.99685!
        '
        'TextBox44
        '
        Me.TextBox44.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox44.CanGrow = False
        Me.TextBox44.DataField = "機種_型式_TAISコード3"
        Me.TextBox44.Height = 0.2165354!
        Me.TextBox44.Left = 0.472441!
        Me.TextBox44.Name = "TextBox44"
        Me.TextBox44.ShrinkToFit = True
        Me.TextBox44.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox44.Text = Nothing
        Me.TextBox44.Top = 6.156299!
        Me.TextBox44.Width = 1.99685!
        '
        'TextBox43
        '
        Me.TextBox43.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox43.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox43.CanGrow = False
        Me.TextBox43.DataField = "提案品目_商品名3"
        Me.TextBox43.Height = 0.2165354!
        Me.TextBox43.Left = 0.472441!
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.ShrinkToFit = True
        Me.TextBox43.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox43.Text = Nothing
        Me.TextBox43.Top = 5.939764!
        Me.TextBox43.Width = 1.99685!
        '
        'TextBox42
        '
        Me.TextBox42.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox42.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox42.CanGrow = False
        Me.TextBox42.DataField = "種目3"
        Me.TextBox42.Height = 0.2165354!
        Me.TextBox42.Left = 0.472441!
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.ShrinkToFit = True
        Me.TextBox42.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox42.Text = Nothing
        Me.TextBox42.Top = 5.723228!
        Me.TextBox42.Width = 1.99685!
        '
        'TextBox38
        '
        Me.TextBox38.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox38.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox38.CanGrow = False
        Me.TextBox38.DataField = "機種_型式_TAISコード2"
        Me.TextBox38.Height = 0.2165354!
        Me.TextBox38.Left = 0.472441!
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.ShrinkToFit = True
        Me.TextBox38.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox38.Text = Nothing
        Me.TextBox38.Top = 5.506693!
        Me.TextBox38.Width = 1.99685!
        '
        'TextBox39
        '
        Me.TextBox39.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox39.CanGrow = False
        Me.TextBox39.DataField = "提案品目_商品名2"
        Me.TextBox39.Height = 0.2165354!
        Me.TextBox39.Left = 0.472441!
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.ShrinkToFit = True
        Me.TextBox39.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox39.Text = Nothing
        Me.TextBox39.Top = 5.290158!
        Me.TextBox39.Width = 1.99685!
        '
        'TextBox19
        '
        Me.TextBox19.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox19.CanGrow = False
        Me.TextBox19.DataField = "種目2"
        Me.TextBox19.Height = 0.2165354!
        Me.TextBox19.Left = 0.472441!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ShrinkToFit = True
        Me.TextBox19.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox19.Text = Nothing
        Me.TextBox19.Top = 5.073622!
        Me.TextBox19.Width = 1.99685!
        '
        'TextBox40
        '
        Me.TextBox40.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox40.CanGrow = False
        Me.TextBox40.DataField = "機種_型式_TAISコード1"
        Me.TextBox40.Height = 0.2165354!
        Me.TextBox40.Left = 0.472441!
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.ShrinkToFit = True
        Me.TextBox40.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox40.Text = Nothing
        Me.TextBox40.Top = 4.857087!
        Me.TextBox40.Width = 1.99685!
        '
        'TextBox24
        '
        Me.TextBox24.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox24.CanGrow = False
        Me.TextBox24.DataField = "提案品目_商品名1"
        Me.TextBox24.Height = 0.2165354!
        Me.TextBox24.Left = 0.472441!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ShrinkToFit = True
        Me.TextBox24.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox24.Text = Nothing
        Me.TextBox24.Top = 4.640551!
        Me.TextBox24.Width = 1.99685!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.CanGrow = False
        Me.TextBox14.DataField = "種目1"
        Me.TextBox14.Height = 0.2165354!
        Me.TextBox14.Left = 0.472441!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ShrinkToFit = True
        Me.TextBox14.Style = "font-weight: normal; text-align: left; vertical-align: middle; ddo-shrink-to-fit:" &
    " true"
        Me.TextBox14.Text = Nothing
        Me.TextBox14.Top = 4.424016!
        Me.TextBox14.Width = 1.99685!
        '
        'TextBox17
        '
        Me.TextBox17.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox17.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox17.CanGrow = False
        Me.TextBox17.Height = 0.2165354!
        Me.TextBox17.Left = 0.472441!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox17.Text = "機種(型式)／TAISコード"
        Me.TextBox17.Top = 4.20748!
        Me.TextBox17.Width = 1.99685!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.2165354!
        Me.TextBox10.Left = 0.472441!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox10.Text = "提案品目(商品名)"
        Me.TextBox10.Top = 3.990945!
        Me.TextBox10.Width = 1.99685!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.CanGrow = False
        Me.TextBox9.Height = 0.2165354!
        Me.TextBox9.Left = 0.472441!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox9.Text = "種目"
        Me.TextBox9.Top = 3.774409!
        Me.TextBox9.Width = 1.99685!
        '
        'TextBox46
        '
        Me.TextBox46.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox46.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox46.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox46.CanGrow = False
        Me.TextBox46.DataField = "※との対応4"
        Me.TextBox46.Height = 0.6496063!
        Me.TextBox46.Left = 0!
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.ShrinkToFit = True
        Me.TextBox46.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox46.Text = Nothing
        Me.TextBox46.Top = 6.372835!
        Me.TextBox46.Width = 0.472441!
        '
        'TextBox45
        '
        Me.TextBox45.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox45.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox45.CanGrow = False
        Me.TextBox45.DataField = "※との対応3"
        Me.TextBox45.Height = 0.6496063!
        Me.TextBox45.Left = 0!
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.ShrinkToFit = True
        Me.TextBox45.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox45.Text = Nothing
        Me.TextBox45.Top = 5.723228!
        Me.TextBox45.Width = 0.472441!
        '
        'TextBox41
        '
        Me.TextBox41.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox41.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox41.CanGrow = False
        Me.TextBox41.DataField = "※との対応2"
        Me.TextBox41.Height = 0.6496063!
        Me.TextBox41.Left = 0!
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.ShrinkToFit = True
        Me.TextBox41.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox41.Text = Nothing
        Me.TextBox41.Top = 5.073622!
        Me.TextBox41.Width = 0.472441!
        '
        'TextBox27
        '
        Me.TextBox27.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox27.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox27.CanGrow = False
        Me.TextBox27.DataField = "※との対応1"
        Me.TextBox27.Height = 0.6496063!
        Me.TextBox27.Left = 0!
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.ShrinkToFit = True
        Me.TextBox27.Style = "font-weight: normal; text-align: center; vertical-align: middle; ddo-shrink-to-fi" &
    "t: true"
        Me.TextBox27.Text = Nothing
        Me.TextBox27.Top = 4.424016!
        Me.TextBox27.Width = 0.472441!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.CanGrow = False
        Me.TextBox5.Height = 0.6496063!
        Me.TextBox5.Left = 0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: LightGrey; font-size: 10pt; font-weight: normal; text-align: ce" &
    "nter; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox5.Text = "(※)との対応"
        Me.TextBox5.Top = 3.774409!
        Me.TextBox5.Width = 0.472441!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.ThickSolid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.CanGrow = False
        Me.TextBox4.Height = 0.2322835!
        Me.TextBox4.Left = 0!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox4.Text = "貸与を提案する福祉用具"
        Me.TextBox4.Top = 3.543307!
        Me.TextBox4.Width = 2.468504!
        '
        'TextBox120
        '
        Me.TextBox120.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox120.CanGrow = False
        Me.TextBox120.Height = 0.3043307!
        Me.TextBox120.Left = 3.102362!
        Me.TextBox120.Name = "TextBox120"
        Me.TextBox120.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.TextBox120.Text = Nothing
        Me.TextBox120.Top = 1.033465!
        Me.TextBox120.Width = 0.4330707!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "{PageNumber} / {PageCount}"
        Me.ReportInfo1.Height = 0.1875!
        Me.ReportInfo1.Left = 6.377953!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9.5pt; ddo-char-set: 1"
        Me.ReportInfo1.Top = 3.531496!
        Me.ReportInfo1.Width = 2.125985!
        '
        'TextBox147
        '
        Me.TextBox147.Height = 0.1271656!
        Me.TextBox147.Left = 4.645669!
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox147.Style = "font-size: 7pt; text-align: left; ddo-char-set: 1"
        Me.TextBox147.Text = "一般社団法人　全国福祉用具専門相談員協会(30版　選定提案)"
        Me.TextBox147.Top = 0!
        Me.TextBox147.Width = 2.779921!
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox147})
        Me.PageFooter1.Height = 0.15625!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30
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
        Me.PrintWidth = 7.425591!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-family:" &
            " ""ＭＳ ゴシック""; ddo-char-set: 128; font-size: 9pt", "Normal"))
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
        CType(Me.Txt福祉用具が必要な理由3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具が必要な理由2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt福祉用具が必要な理由1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl様, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl生年月日_和暦年号まる3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txtページ数, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox107, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox108, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox109, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox110, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox111, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox112, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox113, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox115, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox114, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox106, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox105, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox104, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox103, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox102, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox100, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox99, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox98, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox97, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox96, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox87, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox85, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox83, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox81, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox78, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox77, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox76, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox75, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox74, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox73, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox71, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox70, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox116, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt説明日, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox118, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Txt説明担当者名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox69, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox67, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox120, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox147, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
