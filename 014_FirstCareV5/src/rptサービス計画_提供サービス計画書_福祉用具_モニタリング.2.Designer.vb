Partial Class rptサービス計画_提供サービス計画書_福祉用具_モニタリング
    Inherits BelriTix.レポート_base

    'メモ: 以下のプロシージャは Windows Form デザイナで必要です。
    'Windows Form デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox62 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox63 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox64 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox65 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox66 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox67 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox68 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox69 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフリガナ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt利用者氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox72 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox73 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox74 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt支援事業所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox76 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt担当ケアマネジャー = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt介護度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox79 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt認定期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt利用目標 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox116 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox117 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox118 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox119 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox120 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox121 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox122 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox123 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox124 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox125 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox126 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox127 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox128 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox129 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox130 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox131 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox132 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox133 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox134 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox135 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox136 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox137 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox138 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox139 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox140 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox141 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt今後の方針 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox32 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox34 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox36 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox40 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox41 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox42 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox43 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox48 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox50 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox51 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox53 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox57 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox58 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox59 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox60 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox61 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox84 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox85 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox86 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox87 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox88 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox89 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox95 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox96 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox97 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox98 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox99 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox100 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox103 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox104 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox105 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox106 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox107 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox108 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt品目10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt機種_型式10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox111 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox112 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox113 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox114 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox115 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label81 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl法人名称 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox143 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox144 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lbl作成者 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl住所 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.LblTel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt管理番号タイトル2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox147 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフリガナ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt利用者氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt支援事業所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt担当ケアマネジャー, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt介護度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt認定期間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt利用目標, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox116, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox117, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox118, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox119, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox120, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox121, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox122, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox123, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox124, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox125, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox126, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox127, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox128, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox129, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox130, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox131, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox132, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox133, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox134, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox135, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox136, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox137, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox138, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox139, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox140, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox141, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt今後の方針, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox96, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox97, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox98, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox100, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox103, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox104, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox105, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox106, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox107, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox108, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt品目10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt機種_型式10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox111, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox112, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox113, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox114, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox115, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl法人名称, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox143, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox144, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LblTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号タイトル2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox147, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox90, Me.TextBox5, Me.TextBox9, Me.TextBox10, Me.TextBox11, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox62, Me.TextBox63, Me.TextBox64, Me.TextBox65, Me.TextBox66, Me.TextBox67, Me.TextBox68, Me.TextBox69, Me.Txtフリガナ, Me.Txt利用者氏名, Me.TextBox72, Me.TextBox73, Me.TextBox74, Me.Txt支援事業所, Me.TextBox76, Me.Txt担当ケアマネジャー, Me.Txt介護度, Me.TextBox79, Me.Txt認定期間, Me.TextBox4, Me.Txt利用目標, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox12, Me.TextBox13, Me.Txt品目1, Me.Txt機種_型式1, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.TextBox20, Me.TextBox116, Me.TextBox117, Me.TextBox118, Me.TextBox119, Me.TextBox120, Me.TextBox121, Me.TextBox122, Me.TextBox123, Me.TextBox124, Me.TextBox125, Me.TextBox126, Me.TextBox127, Me.TextBox128, Me.TextBox129, Me.TextBox130, Me.TextBox131, Me.TextBox132, Me.TextBox133, Me.TextBox134, Me.TextBox135, Me.TextBox136, Me.TextBox137, Me.Label13, Me.TextBox138, Me.TextBox139, Me.TextBox140, Me.TextBox141, Me.Txt今後の方針, Me.TextBox21, Me.Txt品目2, Me.Txt機種_型式2, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox29, Me.Txt品目3, Me.Txt機種_型式3, Me.TextBox32, Me.TextBox33, Me.TextBox34, Me.TextBox35, Me.TextBox36, Me.TextBox37, Me.Txt品目4, Me.Txt機種_型式4, Me.TextBox40, Me.TextBox41, Me.TextBox42, Me.TextBox43, Me.TextBox44, Me.TextBox45, Me.Txt品目5, Me.Txt機種_型式5, Me.TextBox48, Me.TextBox49, Me.TextBox50, Me.TextBox51, Me.TextBox52, Me.TextBox53, Me.Txt品目6, Me.Txt機種_型式6, Me.TextBox56, Me.TextBox57, Me.TextBox58, Me.TextBox59, Me.TextBox60, Me.TextBox61, Me.Txt品目7, Me.Txt機種_型式7, Me.TextBox84, Me.TextBox85, Me.TextBox86, Me.TextBox87, Me.TextBox88, Me.TextBox89, Me.Txt品目8, Me.Txt機種_型式8, Me.TextBox95, Me.TextBox96, Me.TextBox97, Me.TextBox98, Me.TextBox99, Me.TextBox100, Me.Txt品目9, Me.Txt機種_型式9, Me.TextBox103, Me.TextBox104, Me.TextBox105, Me.TextBox106, Me.TextBox107, Me.TextBox108, Me.Txt品目10, Me.Txt機種_型式10, Me.TextBox111, Me.TextBox112, Me.TextBox113, Me.TextBox114, Me.TextBox115, Me.Txt管理番号タイトル, Me.Txt管理番号, Me.Label81})
        Me.Detail.Height = 8.889356!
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
        Me.TextBox90.Height = 0.8074803!
        Me.TextBox90.Left = 0!
        Me.TextBox90.Name = "TextBox90"
        Me.TextBox90.Style = "background-color: LightGrey; font-size: 14pt; text-align: center; vertical-align:" &
    " middle; ddo-char-set: 1"
        Me.TextBox90.Text = "ふくせんモニタリングシート" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（訪問確認書）"
        Me.TextBox90.Top = 0.1271654!
        Me.TextBox90.Width = 3.232284!
        '
        'TextBox5
        '
        Me.TextBox5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox5.Height = 0.3275591!
        Me.TextBox5.Left = 0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 2.143701!
        Me.TextBox5.Width = 0.2086614!
        '
        'TextBox9
        '
        Me.TextBox9.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox9.Height = 0.1633858!
        Me.TextBox9.Left = 0.2086614!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.TextBox9.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: top"
        Me.TextBox9.Text = "品目"
        Me.TextBox9.Top = 2.143701!
        Me.TextBox9.Width = 2.325591!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.1633858!
        Me.TextBox10.Left = 0.2086614!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 0, 0, 0)
        Me.TextBox10.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: top"
        Me.TextBox10.Text = "機種（型式）"
        Me.TextBox10.Top = 2.307087!
        Me.TextBox10.Width = 2.325591!
        '
        'TextBox11
        '
        Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox11.Height = 0.3267716!
        Me.TextBox11.Left = 2.534252!
        Me.TextBox11.LineSpacing = 2.0!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "background-color: LightGrey; font-weight: normal; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox11.Text = "利用開始日"
        Me.TextBox11.Top = 2.143701!
        Me.TextBox11.Width = 0.6980315!
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.1614173!
        Me.TextBox1.Left = 3.458662!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "text-align: center; vertical-align: top"
        Me.TextBox1.Text = "実施日"
        Me.TextBox1.Top = 0.1275591!
        Me.TextBox1.Width = 0.8437008!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.1614173!
        Me.TextBox2.Left = 3.458663!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "text-align: center; vertical-align: top"
        Me.TextBox2.Text = "前回実施日"
        Me.TextBox2.Top = 0.2889764!
        Me.TextBox2.Width = 0.8437008!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.1614173!
        Me.TextBox3.Left = 3.458662!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "text-align: center; vertical-align: top"
        Me.TextBox3.Text = "お話伺った人"
        Me.TextBox3.Top = 0.4503937!
        Me.TextBox3.Width = 0.8437008!
        '
        'TextBox62
        '
        Me.TextBox62.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox62.CanGrow = False
        Me.TextBox62.Height = 0.1614173!
        Me.TextBox62.Left = 3.458662!
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Style = "text-align: center; vertical-align: top"
        Me.TextBox62.Text = "作成者"
        Me.TextBox62.Top = 0.611811!
        Me.TextBox62.Width = 0.8437008!
        '
        'TextBox63
        '
        Me.TextBox63.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox63.CanGrow = False
        Me.TextBox63.Height = 0.1614173!
        Me.TextBox63.Left = 3.458662!
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Style = "text-align: center; vertical-align: top"
        Me.TextBox63.Text = "次回予定日"
        Me.TextBox63.Top = 0.7732284!
        Me.TextBox63.Width = 0.8437008!
        '
        'TextBox64
        '
        Me.TextBox64.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox64.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox64.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox64.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox64.CanGrow = False
        Me.TextBox64.Height = 0.1614173!
        Me.TextBox64.Left = 4.302362!
        Me.TextBox64.Name = "TextBox64"
        Me.TextBox64.Style = "text-align: left; vertical-align: top"
        Me.TextBox64.Text = "　　　　月　　日　AM・PM　□ 訪問　□ 電話"
        Me.TextBox64.Top = 0.1275591!
        Me.TextBox64.Width = 2.771654!
        '
        'TextBox65
        '
        Me.TextBox65.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox65.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox65.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox65.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox65.CanGrow = False
        Me.TextBox65.Height = 0.1614173!
        Me.TextBox65.Left = 4.302362!
        Me.TextBox65.Name = "TextBox65"
        Me.TextBox65.Style = "text-align: left; vertical-align: top"
        Me.TextBox65.Text = "　　　　　　　　年　　　　　月　　　　　日"
        Me.TextBox65.Top = 0.2889764!
        Me.TextBox65.Width = 2.771654!
        '
        'TextBox66
        '
        Me.TextBox66.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox66.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox66.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox66.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox66.CanGrow = False
        Me.TextBox66.Height = 0.1614173!
        Me.TextBox66.Left = 4.302361!
        Me.TextBox66.Name = "TextBox66"
        Me.TextBox66.Style = "text-align: left; vertical-align: top"
        Me.TextBox66.Text = "□ ご本人　□ ご家族　□ 他(　　　　　　　)"
        Me.TextBox66.Top = 0.4503937!
        Me.TextBox66.Width = 2.771654!
        '
        'TextBox67
        '
        Me.TextBox67.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox67.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox67.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox67.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox67.CanGrow = False
        Me.TextBox67.Height = 0.1614173!
        Me.TextBox67.Left = 4.302361!
        Me.TextBox67.Name = "TextBox67"
        Me.TextBox67.Style = "font-size: 8pt; text-align: left; vertical-align: top"
        Me.TextBox67.Text = Nothing
        Me.TextBox67.Top = 0.611811!
        Me.TextBox67.Width = 2.771654!
        '
        'TextBox68
        '
        Me.TextBox68.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox68.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox68.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox68.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox68.CanGrow = False
        Me.TextBox68.Height = 0.1614173!
        Me.TextBox68.Left = 4.302361!
        Me.TextBox68.Name = "TextBox68"
        Me.TextBox68.Style = "text-align: left; vertical-align: top"
        Me.TextBox68.Text = "　　　　　　　　年　　　　　月　　頃"
        Me.TextBox68.Top = 0.7732284!
        Me.TextBox68.Width = 2.771654!
        '
        'TextBox69
        '
        Me.TextBox69.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox69.CanGrow = False
        Me.TextBox69.Height = 0.1614173!
        Me.TextBox69.Left = 0!
        Me.TextBox69.Name = "TextBox69"
        Me.TextBox69.Style = "text-align: center; vertical-align: top"
        Me.TextBox69.Text = "フリガナ"
        Me.TextBox69.Top = 0.9637799!
        Me.TextBox69.Width = 1.0!
        '
        'Txtフリガナ
        '
        Me.Txtフリガナ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.CanGrow = False
        Me.Txtフリガナ.Height = 0.1614173!
        Me.Txtフリガナ.Left = 1.0!
        Me.Txtフリガナ.Name = "Txtフリガナ"
        Me.Txtフリガナ.Style = "font-size: 4.6pt; text-align: left; vertical-align: middle"
        Me.Txtフリガナ.Text = "12345678901234567890123451234567890123456789012345"
        Me.Txtフリガナ.Top = 0.9637799!
        Me.Txtフリガナ.Width = 1.711417!
        '
        'Txt利用者氏名
        '
        Me.Txt利用者氏名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用者氏名.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用者氏名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用者氏名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt利用者氏名.CanGrow = False
        Me.Txt利用者氏名.Height = 0.3094489!
        Me.Txt利用者氏名.Left = 1.0!
        Me.Txt利用者氏名.Name = "Txt利用者氏名"
        Me.Txt利用者氏名.Style = "font-size: 4.3pt; text-align: left; vertical-align: middle"
        Me.Txt利用者氏名.Text = "壹貳參肆伍陸漆捌玖〇壹貳 壹貳參肆伍陸漆捌玖〇壹貳"
        Me.Txt利用者氏名.Top = 1.125197!
        Me.Txt利用者氏名.Width = 1.711417!
        '
        'TextBox72
        '
        Me.TextBox72.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox72.CanGrow = False
        Me.TextBox72.Height = 0.3094488!
        Me.TextBox72.Left = 0!
        Me.TextBox72.Name = "TextBox72"
        Me.TextBox72.Style = "text-align: center; vertical-align: middle"
        Me.TextBox72.Text = "利用者氏名"
        Me.TextBox72.Top = 1.125197!
        Me.TextBox72.Width = 1.0!
        '
        'TextBox73
        '
        Me.TextBox73.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox73.CanGrow = False
        Me.TextBox73.Height = 0.2354331!
        Me.TextBox73.Left = 2.711417!
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox73.Style = "text-align: center; vertical-align: middle"
        Me.TextBox73.Text = "支援事業所"
        Me.TextBox73.Top = 0.9637796!
        Me.TextBox73.Width = 0.6846462!
        '
        'TextBox74
        '
        Me.TextBox74.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox74.CanGrow = False
        Me.TextBox74.Height = 0.2354331!
        Me.TextBox74.Left = 2.711417!
        Me.TextBox74.Name = "TextBox74"
        Me.TextBox74.Style = "text-align: center; vertical-align: middle"
        Me.TextBox74.Text = "介護度"
        Me.TextBox74.Top = 1.199213!
        Me.TextBox74.Width = 0.684646!
        '
        'Txt支援事業所
        '
        Me.Txt支援事業所.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt支援事業所.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
