Imports FirstCareV5
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30
    Inherits GrapeCity.ActiveReports.SectionReport


    Public Sub New()
        InitializeComponent()
    End Sub

    ' InitializeComponent of rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30, written from the field declarations in its designer parts: every declared section and control is created and named and the controls are placed in the detail section, where m福祉用具_基本情報_配置 lays them out.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Label108 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label109 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl更衣1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl更衣2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label112 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl更衣3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label114 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl更衣4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label116 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label117 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl意思の伝達1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl意思の伝達2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label120 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl意思の伝達3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label122 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl意思の伝達4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label124 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtフリガナ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt性別 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt生年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt年齢 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt介護度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt認定期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TxtTel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt支援事業所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt担当ケアマネジャー = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt相談者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtご本人との関係 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt相談日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtご相談内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox33 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtケアマネジャーとの相談記録 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtケアマネジャーとの相談日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox37 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox38 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox40 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt体重 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox46 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox47 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox48 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox49 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox50 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox51 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox53 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox55 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Txt身長 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Lbl寝返り1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl寝返り2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl寝返り4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt視覚聴覚 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox61 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox62 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtご本人の気持ち_内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Lblご本人の気持ち_確認状態1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lblご本人の気持ち_確認状態2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label67 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt他のサービス利用状況1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt他のサービス利用状況8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox68 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt家族構成_主介護者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox70 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt利用している福祉用具 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox72 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt障害日常生活自立度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox75 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt認知度の日常生活自立度 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox77 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt特記事項 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox73 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox79 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox80 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox81 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox82 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt意向_ご本人 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt意向_ご家族 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox85 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Txt住環境_備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lbl住環境_戸建 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label71 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label72 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl住環境_集合住宅 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label74 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label75 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label76 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl住環境_階数 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox87 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox88 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt総合的な援助方針 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label78 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label80 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl様 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblADL日付_年月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl住環境_エレベーター_あり = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl住環境_エレベーター_なし = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_年 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_日 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txt管理番号タイトル = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox92 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox93 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt管理番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt作成日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt作成者 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox147 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt疾病 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt麻痺筋力低下 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt身体状況ADL_特記事項 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl寝返り3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label66 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label68 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label70 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label73 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label82 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label84 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape16 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Lbl屋内歩行1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋内歩行2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋内歩行3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋内歩行4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋外歩行1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋外歩行2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋外歩行3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl屋外歩行4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label94 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label96 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label98 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label100 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label101 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl食事1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl食事2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label104 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl食事3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label106 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl食事4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label108.Name = "Label108"
        Me.Label109.Name = "Label109"
        Me.Lbl更衣1.Name = "Lbl更衣1"
        Me.Lbl更衣2.Name = "Lbl更衣2"
        Me.Label112.Name = "Label112"
        Me.Lbl更衣3.Name = "Lbl更衣3"
        Me.Label114.Name = "Label114"
        Me.Lbl更衣4.Name = "Lbl更衣4"
        Me.Label116.Name = "Label116"
        Me.Label117.Name = "Label117"
        Me.Lbl意思の伝達1.Name = "Lbl意思の伝達1"
        Me.Lbl意思の伝達2.Name = "Lbl意思の伝達2"
        Me.Label120.Name = "Label120"
        Me.Lbl意思の伝達3.Name = "Lbl意思の伝達3"
        Me.Label122.Name = "Label122"
        Me.Lbl意思の伝達4.Name = "Lbl意思の伝達4"
        Me.Label124.Name = "Label124"
        Me.Lbl生年月日_和暦年号まる2.Name = "Lbl生年月日_和暦年号まる2"
        Me.Lbl生年月日_和暦年号まる3.Name = "Lbl生年月日_和暦年号まる3"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox3.Name = "TextBox3"
        Me.Txtフリガナ.Name = "Txtフリガナ"
        Me.Txt氏名.Name = "Txt氏名"
        Me.TextBox6.Name = "TextBox6"
        Me.Txt性別.Name = "Txt性別"
        Me.TextBox8.Name = "TextBox8"
        Me.Txt生年月日.Name = "Txt生年月日"
        Me.TextBox10.Name = "TextBox10"
        Me.Txt年齢.Name = "Txt年齢"
        Me.TextBox12.Name = "TextBox12"
        Me.Txt介護度.Name = "Txt介護度"
        Me.TextBox14.Name = "TextBox14"
        Me.Txt認定期間.Name = "Txt認定期間"
        Me.Txt住所.Name = "Txt住所"
        Me.TextBox17.Name = "TextBox17"
        Me.TxtTel.Name = "TxtTel"
        Me.TextBox22.Name = "TextBox22"
        Me.Txt支援事業所.Name = "Txt支援事業所"
        Me.TextBox24.Name = "TextBox24"
        Me.Txt担当ケアマネジャー.Name = "Txt担当ケアマネジャー"
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox19.Name = "TextBox19"
        Me.Txt相談者.Name = "Txt相談者"
        Me.TextBox28.Name = "TextBox28"
        Me.Txtご本人との関係.Name = "Txtご本人との関係"
        Me.TextBox31.Name = "TextBox31"
        Me.Txt相談日.Name = "Txt相談日"
        Me.Txtご相談内容.Name = "Txtご相談内容"
        Me.TextBox33.Name = "TextBox33"
        Me.Txtケアマネジャーとの相談記録.Name = "Txtケアマネジャーとの相談記録"
        Me.TextBox35.Name = "TextBox35"
        Me.Txtケアマネジャーとの相談日.Name = "Txtケアマネジャーとの相談日"
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox40.Name = "TextBox40"
        Me.Txt体重.Name = "Txt体重"
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox56.Name = "TextBox56"
        Me.Shape1.Name = "Shape1"
        Me.Txt身長.Name = "Txt身長"
        Me.Shape2.Name = "Shape2"
        Me.Shape3.Name = "Shape3"
        Me.Shape4.Name = "Shape4"
        Me.Shape5.Name = "Shape5"
        Me.Shape6.Name = "Shape6"
        Me.Shape7.Name = "Shape7"
        Me.Shape8.Name = "Shape8"
        Me.Shape9.Name = "Shape9"
        Me.Lbl寝返り1.Name = "Lbl寝返り1"
        Me.Label1.Name = "Label1"
        Me.Lbl寝返り2.Name = "Lbl寝返り2"
        Me.Label3.Name = "Label3"
        Me.Label4.Name = "Label4"
        Me.Lbl寝返り4.Name = "Lbl寝返り4"
        Me.Txt視覚聴覚.Name = "Txt視覚聴覚"
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox62.Name = "TextBox62"
        Me.Txtご本人の気持ち_内容.Name = "Txtご本人の気持ち_内容"
        Me.Shape10.Name = "Shape10"
        Me.Shape11.Name = "Shape11"
        Me.Lblご本人の気持ち_確認状態1.Name = "Lblご本人の気持ち_確認状態1"
        Me.Label65.Name = "Label65"
        Me.Lblご本人の気持ち_確認状態2.Name = "Lblご本人の気持ち_確認状態2"
        Me.Label67.Name = "Label67"
        Me.Txt他のサービス利用状況1.Name = "Txt他のサービス利用状況1"
        Me.Txt他のサービス利用状況2.Name = "Txt他のサービス利用状況2"
        Me.Txt他のサービス利用状況3.Name = "Txt他のサービス利用状況3"
        Me.Txt他のサービス利用状況4.Name = "Txt他のサービス利用状況4"
        Me.Txt他のサービス利用状況5.Name = "Txt他のサービス利用状況5"
        Me.Txt他のサービス利用状況6.Name = "Txt他のサービス利用状況6"
        Me.Txt他のサービス利用状況7.Name = "Txt他のサービス利用状況7"
        Me.Txt他のサービス利用状況8.Name = "Txt他のサービス利用状況8"
        Me.TextBox68.Name = "TextBox68"
        Me.Txt家族構成_主介護者.Name = "Txt家族構成_主介護者"
        Me.TextBox70.Name = "TextBox70"
        Me.Txt利用している福祉用具.Name = "Txt利用している福祉用具"
        Me.TextBox72.Name = "TextBox72"
        Me.Txt障害日常生活自立度.Name = "Txt障害日常生活自立度"
        Me.TextBox75.Name = "TextBox75"
        Me.Txt認知度の日常生活自立度.Name = "Txt認知度の日常生活自立度"
        Me.TextBox77.Name = "TextBox77"
        Me.Txt特記事項.Name = "Txt特記事項"
        Me.TextBox73.Name = "TextBox73"
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox80.Name = "TextBox80"
        Me.TextBox81.Name = "TextBox81"
        Me.TextBox82.Name = "TextBox82"
        Me.Txt意向_ご本人.Name = "Txt意向_ご本人"
        Me.Txt意向_ご家族.Name = "Txt意向_ご家族"
        Me.TextBox85.Name = "TextBox85"
        Me.Shape13.Name = "Shape13"
        Me.Txt住環境_備考.Name = "Txt住環境_備考"
        Me.Lbl住環境_戸建.Name = "Lbl住環境_戸建"
        Me.Label71.Name = "Label71"
        Me.Label72.Name = "Label72"
        Me.Lbl住環境_集合住宅.Name = "Lbl住環境_集合住宅"
        Me.Label74.Name = "Label74"
        Me.Label75.Name = "Label75"
        Me.Label76.Name = "Label76"
        Me.Lbl住環境_階数.Name = "Lbl住環境_階数"
        Me.TextBox87.Name = "TextBox87"
        Me.TextBox88.Name = "TextBox88"
        Me.Txt総合的な援助方針.Name = "Txt総合的な援助方針"
        Me.TextBox90.Name = "TextBox90"
        Me.Label78.Name = "Label78"
        Me.Label80.Name = "Label80"
        Me.lbl様.Name = "lbl様"
        Me.Lbl生年月日_和暦年号まる1.Name = "Lbl生年月日_和暦年号まる1"
        Me.lblADL日付_年月.Name = "lblADL日付_年月"
        Me.Label2.Name = "Label2"
        Me.Lbl住環境_エレベーター_あり.Name = "Lbl住環境_エレベーター_あり"
        Me.Label6.Name = "Label6"
        Me.Lbl住環境_エレベーター_なし.Name = "Lbl住環境_エレベーター_なし"
        Me.Label10.Name = "Label10"
        Me.Lbl生年月日_年.Name = "Lbl生年月日_年"
        Me.Lbl生年月日_月.Name = "Lbl生年月日_月"
        Me.Lbl生年月日_日.Name = "Lbl生年月日_日"
        Me.Label5.Name = "Label5"
        Me.Label8.Name = "Label8"
        Me.Txt管理番号タイトル.Name = "Txt管理番号タイトル"
        Me.TextBox92.Name = "TextBox92"
        Me.TextBox93.Name = "TextBox93"
        Me.Txt管理番号.Name = "Txt管理番号"
        Me.Txt作成日.Name = "Txt作成日"
        Me.Txt作成者.Name = "Txt作成者"
        Me.TextBox147.Name = "TextBox147"
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox5.Name = "TextBox5"
        Me.Shape14.Name = "Shape14"
        Me.Shape15.Name = "Shape15"
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox9.Name = "TextBox9"
        Me.txt疾病.Name = "txt疾病"
        Me.TextBox13.Name = "TextBox13"
        Me.txt麻痺筋力低下.Name = "txt麻痺筋力低下"
        Me.TextBox16.Name = "TextBox16"
        Me.txt身体状況ADL_特記事項.Name = "txt身体状況ADL_特記事項"
        Me.Label43.Name = "Label43"
        Me.Lbl寝返り3.Name = "Lbl寝返り3"
        Me.Lbl起き上がり1.Name = "Lbl起き上がり1"
        Me.Label9.Name = "Label9"
        Me.Label11.Name = "Label11"
        Me.Lbl起き上がり2.Name = "Lbl起き上がり2"
        Me.Lbl起き上がり3.Name = "Lbl起き上がり3"
        Me.Label51.Name = "Label51"
        Me.Lbl起き上がり4.Name = "Lbl起き上がり4"
        Me.Label56.Name = "Label56"
        Me.Lbl立ち上がり1.Name = "Lbl立ち上がり1"
        Me.Label15.Name = "Label15"
        Me.Label17.Name = "Label17"
        Me.Lbl立ち上がり2.Name = "Lbl立ち上がり2"
        Me.Lbl立ち上がり3.Name = "Lbl立ち上がり3"
        Me.Label62.Name = "Label62"
        Me.Lbl立ち上がり4.Name = "Lbl立ち上がり4"
        Me.Label66.Name = "Label66"
        Me.Lbl移乗1.Name = "Lbl移乗1"
        Me.Label21.Name = "Label21"
        Me.Lbl移乗2.Name = "Lbl移乗2"
        Me.Label68.Name = "Label68"
        Me.Lbl移乗3.Name = "Lbl移乗3"
        Me.Label70.Name = "Label70"
        Me.Label73.Name = "Label73"
        Me.Lbl移乗4.Name = "Lbl移乗4"
        Me.Lbl座位1.Name = "Lbl座位1"
        Me.Label27.Name = "Label27"
        Me.Label29.Name = "Label29"
        Me.Lbl座位2.Name = "Lbl座位2"
        Me.Lbl座位3.Name = "Lbl座位3"
        Me.Label82.Name = "Label82"
        Me.Lbl座位4.Name = "Lbl座位4"
        Me.Label84.Name = "Label84"
        Me.Shape12.Name = "Shape12"
        Me.Shape16.Name = "Shape16"
        Me.Lbl屋内歩行1.Name = "Lbl屋内歩行1"
        Me.Label14.Name = "Label14"
        Me.Lbl屋内歩行2.Name = "Lbl屋内歩行2"
        Me.Label18.Name = "Label18"
        Me.Lbl屋内歩行3.Name = "Lbl屋内歩行3"
        Me.Label22.Name = "Label22"
        Me.Lbl屋内歩行4.Name = "Lbl屋内歩行4"
        Me.Label26.Name = "Label26"
        Me.Lbl屋外歩行1.Name = "Lbl屋外歩行1"
        Me.Label30.Name = "Label30"
        Me.Label32.Name = "Label32"
        Me.Lbl屋外歩行2.Name = "Lbl屋外歩行2"
        Me.Lbl屋外歩行3.Name = "Lbl屋外歩行3"
        Me.Label35.Name = "Label35"
        Me.Lbl屋外歩行4.Name = "Lbl屋外歩行4"
        Me.Label37.Name = "Label37"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Lbl移動4.Name = "Lbl移動4"
        Me.Lbl移動2.Name = "Lbl移動2"
        Me.Label42.Name = "Label42"
        Me.Lbl移動1.Name = "Lbl移動1"
        Me.Lbl移動3.Name = "Lbl移動3"
        Me.Label47.Name = "Label47"
        Me.Label49.Name = "Label49"
        Me.Label52.Name = "Label52"
        Me.Lbl排泄4.Name = "Lbl排泄4"
        Me.Lbl排泄2.Name = "Lbl排泄2"
        Me.Label57.Name = "Label57"
        Me.Lbl排泄1.Name = "Lbl排泄1"
        Me.Lbl排泄3.Name = "Lbl排泄3"
        Me.Label63.Name = "Label63"
        Me.Lbl入浴1.Name = "Lbl入浴1"
        Me.Label94.Name = "Label94"
        Me.Lbl入浴2.Name = "Lbl入浴2"
        Me.Label96.Name = "Label96"
        Me.Lbl入浴3.Name = "Lbl入浴3"
        Me.Label98.Name = "Label98"
        Me.Lbl入浴4.Name = "Lbl入浴4"
        Me.Label100.Name = "Label100"
        Me.Label101.Name = "Label101"
        Me.Lbl食事1.Name = "Lbl食事1"
        Me.Lbl食事2.Name = "Lbl食事2"
        Me.Label104.Name = "Label104"
        Me.Lbl食事3.Name = "Lbl食事3"
        Me.Label106.Name = "Label106"
        Me.Lbl食事4.Name = "Lbl食事4"
        Me.PageHeader.Name = "PageHeader"
        Me.Detail.Name = "Detail"
        Me.PageFooter.Name = "PageFooter"
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {
            Me.Label108,
            Me.Label109,
            Me.Lbl更衣1,
            Me.Lbl更衣2,
            Me.Label112,
            Me.Lbl更衣3,
            Me.Label114,
            Me.Lbl更衣4,
            Me.Label116,
            Me.Label117,
            Me.Lbl意思の伝達1,
            Me.Lbl意思の伝達2,
            Me.Label120,
            Me.Lbl意思の伝達3,
            Me.Label122,
            Me.Lbl意思の伝達4,
            Me.Label124,
            Me.Lbl生年月日_和暦年号まる2,
            Me.Lbl生年月日_和暦年号まる3,
            Me.TextBox1,
            Me.TextBox2,
            Me.TextBox3,
            Me.Txtフリガナ,
            Me.Txt氏名,
            Me.TextBox6,
            Me.Txt性別,
            Me.TextBox8,
            Me.Txt生年月日,
            Me.TextBox10,
            Me.Txt年齢,
            Me.TextBox12,
            Me.Txt介護度,
            Me.TextBox14,
            Me.Txt認定期間,
            Me.Txt住所,
            Me.TextBox17,
            Me.TxtTel,
            Me.TextBox22,
            Me.Txt支援事業所,
            Me.TextBox24,
            Me.Txt担当ケアマネジャー,
            Me.TextBox26,
            Me.TextBox19,
            Me.Txt相談者,
            Me.TextBox28,
            Me.Txtご本人との関係,
            Me.TextBox31,
            Me.Txt相談日,
            Me.Txtご相談内容,
            Me.TextBox33,
            Me.Txtケアマネジャーとの相談記録,
            Me.TextBox35,
            Me.Txtケアマネジャーとの相談日,
            Me.TextBox37,
            Me.TextBox38,
            Me.TextBox40,
            Me.Txt体重,
            Me.TextBox45,
            Me.TextBox46,
            Me.TextBox47,
            Me.TextBox48,
            Me.TextBox49,
            Me.TextBox50,
            Me.TextBox51,
            Me.TextBox52,
            Me.TextBox53,
            Me.TextBox54,
            Me.TextBox55,
            Me.TextBox56,
            Me.Shape1,
            Me.Txt身長,
            Me.Shape2,
            Me.Shape3,
            Me.Shape4,
            Me.Shape5,
            Me.Shape6,
            Me.Shape7,
            Me.Shape8,
            Me.Shape9,
            Me.Lbl寝返り1,
            Me.Label1,
            Me.Lbl寝返り2,
            Me.Label3,
            Me.Label4,
            Me.Lbl寝返り4,
            Me.Txt視覚聴覚,
            Me.TextBox61,
            Me.TextBox62,
            Me.Txtご本人の気持ち_内容,
            Me.Shape10,
            Me.Shape11,
            Me.Lblご本人の気持ち_確認状態1,
            Me.Label65,
            Me.Lblご本人の気持ち_確認状態2,
            Me.Label67,
            Me.Txt他のサービス利用状況1,
            Me.Txt他のサービス利用状況2,
            Me.Txt他のサービス利用状況3,
            Me.Txt他のサービス利用状況4,
            Me.Txt他のサービス利用状況5,
            Me.Txt他のサービス利用状況6,
            Me.Txt他のサービス利用状況7,
            Me.Txt他のサービス利用状況8,
            Me.TextBox68,
            Me.Txt家族構成_主介護者,
            Me.TextBox70,
            Me.Txt利用している福祉用具,
            Me.TextBox72,
            Me.Txt障害日常生活自立度,
            Me.TextBox75,
            Me.Txt認知度の日常生活自立度,
            Me.TextBox77,
            Me.Txt特記事項,
            Me.TextBox73,
            Me.TextBox79,
            Me.TextBox80,
            Me.TextBox81,
            Me.TextBox82,
            Me.Txt意向_ご本人,
            Me.Txt意向_ご家族,
            Me.TextBox85,
            Me.Shape13,
            Me.Txt住環境_備考,
            Me.Lbl住環境_戸建,
            Me.Label71,
            Me.Label72,
            Me.Lbl住環境_集合住宅,
            Me.Label74,
            Me.Label75,
            Me.Label76,
            Me.Lbl住環境_階数,
            Me.TextBox87,
            Me.TextBox88,
            Me.Txt総合的な援助方針,
            Me.TextBox90,
            Me.Label78,
            Me.Label80,
            Me.lbl様,
            Me.Lbl生年月日_和暦年号まる1,
            Me.lblADL日付_年月,
            Me.Label2,
            Me.Lbl住環境_エレベーター_あり,
            Me.Label6,
            Me.Lbl住環境_エレベーター_なし,
            Me.Label10,
            Me.Lbl生年月日_年,
            Me.Lbl生年月日_月,
            Me.Lbl生年月日_日,
            Me.Label5,
            Me.Label8,
            Me.Txt管理番号タイトル,
            Me.TextBox92,
            Me.TextBox93,
            Me.Txt管理番号,
            Me.Txt作成日,
            Me.Txt作成者,
            Me.TextBox147,
            Me.TextBox4,
            Me.TextBox5,
            Me.Shape14,
            Me.Shape15,
            Me.TextBox7,
            Me.TextBox9,
            Me.txt疾病,
            Me.TextBox13,
            Me.txt麻痺筋力低下,
            Me.TextBox16,
            Me.txt身体状況ADL_特記事項,
            Me.Label43,
            Me.Lbl寝返り3,
            Me.Lbl起き上がり1,
            Me.Label9,
            Me.Label11,
            Me.Lbl起き上がり2,
            Me.Lbl起き上がり3,
            Me.Label51,
            Me.Lbl起き上がり4,
            Me.Label56,
            Me.Lbl立ち上がり1,
            Me.Label15,
            Me.Label17,
            Me.Lbl立ち上がり2,
            Me.Lbl立ち上がり3,
            Me.Label62,
            Me.Lbl立ち上がり4,
            Me.Label66,
            Me.Lbl移乗1,
            Me.Label21,
            Me.Lbl移乗2,
            Me.Label68,
            Me.Lbl移乗3,
            Me.Label70,
            Me.Label73,
            Me.Lbl移乗4,
            Me.Lbl座位1,
            Me.Label27,
            Me.Label29,
            Me.Lbl座位2,
            Me.Lbl座位3,
            Me.Label82,
            Me.Lbl座位4,
            Me.Label84,
            Me.Shape12,
            Me.Shape16,
            Me.Lbl屋内歩行1,
            Me.Label14,
            Me.Lbl屋内歩行2,
            Me.Label18,
            Me.Lbl屋内歩行3,
            Me.Label22,
            Me.Lbl屋内歩行4,
            Me.Label26,
            Me.Lbl屋外歩行1,
            Me.Label30,
            Me.Label32,
            Me.Lbl屋外歩行2,
            Me.Lbl屋外歩行3,
            Me.Label35,
            Me.Lbl屋外歩行4,
            Me.Label37,
            Me.Label38,
            Me.Label39,
            Me.Lbl移動4,
            Me.Lbl移動2,
            Me.Label42,
            Me.Lbl移動1,
            Me.Lbl移動3,
            Me.Label47,
            Me.Label49,
            Me.Label52,
            Me.Lbl排泄4,
            Me.Lbl排泄2,
            Me.Label57,
            Me.Lbl排泄1,
            Me.Lbl排泄3,
            Me.Label63,
            Me.Lbl入浴1,
            Me.Label94,
            Me.Lbl入浴2,
            Me.Label96,
            Me.Lbl入浴3,
            Me.Label98,
            Me.Lbl入浴4,
            Me.Label100,
            Me.Label101,
            Me.Lbl食事1,
            Me.Lbl食事2,
            Me.Label104,
            Me.Lbl食事3,
            Me.Label106,
            Me.Lbl食事4
        })
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        m福祉用具_基本情報_配置.配置(Me, Me.Detail)
    End Sub
End Class
