Partial Class rptサービス計画_提供サービス計画書_福祉用具_基本情報
    Inherits BelriTix.レポート_base

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox79 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TxtTel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TxtFax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.Lbl寝返り3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl起き上がり3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl立ち上がり3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl歩行1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl歩行2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl歩行3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Txtその他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt疾病 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txt麻痺 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Lbl移乗2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移乗4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl座位4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl移動4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl排泄4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl入浴4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox61 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox62 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Txtご本人の気持ち_内容 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Lblご本人の気持ち_確認状態1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lblご本人の気持ち_確認状態2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label67 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lblご本人の気持ち_確認状態3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label69 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.TextBox56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label78 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label80 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label81 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Lbl生年月日_和暦年号まる = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        CType(Me.TextBox79, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtフリガナ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt性別, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt生年月日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt年齢, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt介護度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt認定期間, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt住所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtTel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TxtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt支援事業所, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt担当ケアマネジャー, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt相談者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtご本人との関係, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt相談日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtご相談内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtケアマネジャーとの相談記録, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtケアマネジャーとの相談日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt体重, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt身長, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl寝返り1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl寝返り2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl寝返り3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl起き上がり1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl起き上がり2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl起き上がり3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl立ち上がり1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl立ち上がり2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl立ち上がり3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl歩行1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl歩行2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl歩行3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移乗1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtその他, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt疾病, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt麻痺, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移乗2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移乗3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移乗4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl座位1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl座位2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl座位3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl座位4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移動1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移動2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移動3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl排泄1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl排泄2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl排泄3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl入浴1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl入浴2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl入浴3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl移動4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl排泄4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl入浴4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txtご本人の気持ち_内容, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lblご本人の気持ち_確認状態1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lblご本人の気持ち_確認状態2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lblご本人の気持ち_確認状態3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt他のサービス利用状況8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt家族構成_主介護者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt利用している福祉用具, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt障害日常生活自立度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt認知度の日常生活自立度, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox77, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt特記事項, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt意向_ご本人, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt意向_ご家族, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox85, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt住環境_備考, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住環境_戸建, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住環境_集合住宅, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label76, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住環境_階数, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox87, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt総合的な援助方針, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label78, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label81, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_和暦年号まる, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblADL日付_年月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住環境_エレベーター_あり, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl住環境_エレベーター_なし, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_年, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_月, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl生年月日_日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号タイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt管理番号, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt作成日, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Txt作成者, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox79, Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.Txtフリガナ, Me.Txt氏名, Me.TextBox6, Me.Txt性別, Me.TextBox8, Me.Txt生年月日, Me.TextBox10, Me.Txt年齢, Me.TextBox12, Me.Txt介護度, Me.TextBox14, Me.Txt認定期間, Me.Txt住所, Me.TextBox17, Me.TextBox18, Me.TxtTel, Me.TxtFax, Me.TextBox22, Me.Txt支援事業所, Me.TextBox24, Me.Txt担当ケアマネジャー, Me.TextBox26, Me.TextBox19, Me.Txt相談者, Me.TextBox28, Me.Txtご本人との関係, Me.TextBox31, Me.Txt相談日, Me.Txtご相談内容, Me.TextBox33, Me.Txtケアマネジャーとの相談記録, Me.TextBox35, Me.Txtケアマネジャーとの相談日, Me.TextBox37, Me.TextBox38, Me.TextBox40, Me.Txt体重, Me.TextBox45, Me.TextBox46, Me.TextBox47, Me.TextBox48, Me.TextBox49, Me.TextBox50, Me.TextBox51, Me.TextBox52, Me.TextBox53, Me.TextBox54, Me.TextBox55, Me.Shape1, Me.Txt身長, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape6, Me.Shape7, Me.Shape8, Me.Shape9, Me.Lbl寝返り1, Me.Label1, Me.Lbl寝返り2, Me.Label3, Me.Label4, Me.Lbl寝返り3, Me.Lbl起き上がり1, Me.Label7, Me.Lbl起き上がり2, Me.Label9, Me.Lbl起き上がり3, Me.Label11, Me.Lbl立ち上がり1, Me.Label13, Me.Lbl立ち上がり2, Me.Label15, Me.Lbl立ち上がり3, Me.Label17, Me.Lbl歩行1, Me.Label19, Me.Lbl歩行2, Me.Label21, Me.Lbl歩行3, Me.Label23, Me.Lbl移乗1, Me.Label25, Me.Txtその他, Me.Txt疾病, Me.Txt麻痺, Me.Lbl移乗2, Me.Label27, Me.Lbl移乗3, Me.Label29, Me.Lbl移乗4, Me.Label31, Me.Lbl座位1, Me.Label33, Me.Lbl座位2, Me.Label35, Me.Lbl座位3, Me.Label37, Me.Lbl座位4, Me.Label39, Me.Lbl移動1, Me.Label41, Me.Lbl移動2, Me.Lbl移動3, Me.Label44, Me.Label45, Me.Label47, Me.Lbl排泄1, Me.Label49, Me.Lbl排泄2, Me.Lbl排泄3, Me.Label52, Me.Label53, Me.Label55, Me.Lbl入浴1, Me.Label57, Me.Lbl入浴2, Me.Lbl入浴3, Me.Label60, Me.Label61, Me.Label63, Me.Lbl移動4, Me.Lbl排泄4, Me.Lbl入浴4, Me.TextBox61, Me.TextBox62, Me.Txtご本人の気持ち_内容, Me.Shape10, Me.Shape11, Me.Shape12, Me.Lblご本人の気持ち_確認状態1, Me.Label65, Me.Lblご本人の気持ち_確認状態2, Me.Label67, Me.Lblご本人の気持ち_確認状態3, Me.Label69, Me.Txt他のサービス利用状況1, Me.Txt他のサービス利用状況2, Me.Txt他のサービス利用状況3, Me.Txt他のサービス利用状況4, Me.Txt他のサービス利用状況5, Me.Txt他のサービス利用状況6, Me.Txt他のサービス利用状況7, Me.Txt他のサービス利用状況8, Me.TextBox68, Me.Txt家族構成_主介護者, Me.TextBox70, Me.Txt利用している福祉用具, Me.TextBox72, Me.Txt障害日常生活自立度, Me.TextBox75, Me.Txt認知度の日常生活自立度, Me.TextBox77, Me.Txt特記事項, Me.TextBox73, Me.TextBox80, Me.TextBox81, Me.TextBox82, Me.Txt意向_ご本人, Me.Txt意向_ご家族, Me.TextBox85, Me.Shape13, Me.Txt住環境_備考, Me.Lbl住環境_戸建, Me.Label71, Me.Label72, Me.Lbl住環境_集合住宅, Me.Label74, Me.Label75, Me.Label76, Me.Lbl住環境_階数, Me.TextBox87, Me.TextBox88, Me.Txt総合的な援助方針, Me.TextBox90, Me.TextBox56, Me.Label78, Me.Label80, Me.Label81, Me.Lbl生年月日_和暦年号まる, Me.lblADL日付_年月, Me.Label2, Me.Lbl住環境_エレベーター_あり, Me.Label6, Me.Lbl住環境_エレベーター_なし, Me.Label10, Me.Lbl生年月日_年, Me.Lbl生年月日_月, Me.Lbl生年月日_日, Me.Label5, Me.Label8, Me.Txt管理番号タイトル, Me.TextBox92, Me.TextBox93, Me.Txt管理番号, Me.Txt作成日, Me.Txt作成者})
        Me.Detail.Height = 10.50394!
        Me.Detail.Name = "Detail"
        '
        'TextBox79
        '
        Me.TextBox79.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox79.Height = 0.2!
        Me.TextBox79.Left = 0!
        Me.TextBox79.Name = "TextBox79"
        Me.TextBox79.Style = "background-color: LightGrey; font-weight: bold; text-align: center; vertical-al" &
    "ign: middle"
        Me.TextBox79.Text = "居宅サービス計画"
        Me.TextBox79.Top = 7.759843!
        Me.TextBox79.Width = 4.937402!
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
        Me.TextBox1.Top = 0.6437009!
        Me.TextBox1.Width = 0.7295276!
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox2.CanGrow = False
        Me.TextBox2.Height = 0.3043306!
        Me.TextBox2.Left = 0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox2.Text = "ご本人氏名"
        Me.TextBox2.Top = 0.8437009!
        Me.TextBox2.Width = 0.7295276!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.CanGrow = False
        Me.TextBox3.Height = 0.4724406!
        Me.TextBox3.Left = 0!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox3.Text = "住所"
        Me.TextBox3.Top = 1.148032!
        Me.TextBox3.Width = 0.7295276!
        '
        'Txtフリガナ
        '
        Me.Txtフリガナ.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txtフリガナ.CanGrow = False
        Me.Txtフリガナ.Height = 0.2!
        Me.Txtフリガナ.Left = 0.7295276!
        Me.Txtフリガナ.Name = "Txtフリガナ"
        Me.Txtフリガナ.Style = "font-size: 4.2pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.Txtフリガナ.Text = "1234567890123456789012345 6789012345678901234567890"
        Me.Txtフリガナ.Top = 0.6437009!
        Me.Txtフリガナ.Width = 1.553543!
        '
        'Txt氏名
        '
        Me.Txt氏名.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt氏名.CanGrow = False
        Me.Txt氏名.Height = 0.3043306!
        Me.Txt氏名.Left = 0.7295276!
        Me.Txt氏名.LineSpacing = 2.0!
        Me.Txt氏名.Name = "Txt氏名"
        Me.Txt氏名.Style = "font-size: 4pt; text-align: left; vertical-align: middle; ddo-char-set: 128"
        Me.Txt氏名.Text = "１２３４５６７８９０１２３４５６７８９０１２３４"
        Me.Txt氏名.Top = 0.8437009!
        Me.Txt氏名.Width = 1.553543!
        '
        'TextBox6
        '
        Me.TextBox6.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox6.CanGrow = False
        Me.TextBox6.Height = 0.2!
        Me.TextBox6.Left = 2.283071!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox6.Text = "性別"
        Me.TextBox6.Top = 0.6437008!
        Me.TextBox6.Width = 0.3527555!
        '
        'Txt性別
        '
        Me.Txt性別.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt性別.CanGrow = False
        Me.Txt性別.Height = 0.3043307!
        Me.Txt性別.Left = 2.283071!
        Me.Txt性別.Name = "Txt性別"
        Me.Txt性別.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt性別.Text = Nothing
        Me.Txt性別.Top = 0.8437008!
        Me.Txt性別.Width = 0.3527555!
        '
        'TextBox8
        '
        Me.TextBox8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox8.CanGrow = False
        Me.TextBox8.Height = 0.2!
        Me.TextBox8.Left = 2.635827!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox8.Text = "生年月日"
        Me.TextBox8.Top = 0.6437008!
        Me.TextBox8.Width = 1.408661!
        '
        'Txt生年月日
        '
        Me.Txt生年月日.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt生年月日.CanGrow = False
        Me.Txt生年月日.Height = 0.3043307!
        Me.Txt生年月日.Left = 2.635827!
        Me.Txt生年月日.Name = "Txt生年月日"
        Me.Txt生年月日.Style = "text-align: right; vertical-align: middle; ddo-char-set: 128"
        Me.Txt生年月日.Text = "M・T・S    年  月  日"
        Me.Txt生年月日.Top = 0.8437008!
        Me.Txt生年月日.Width = 1.408661!
        '
        'TextBox10
        '
        Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox10.CanGrow = False
        Me.TextBox10.Height = 0.2!
        Me.TextBox10.Left = 4.044488!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox10.Text = "年齢"
        Me.TextBox10.Top = 0.6437008!
        Me.TextBox10.Width = 0.3543307!
        '
        'Txt年齢
        '
        Me.Txt年齢.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt年齢.CanGrow = False
        Me.Txt年齢.Height = 0.3043307!
        Me.Txt年齢.Left = 4.044488!
        Me.Txt年齢.Name = "Txt年齢"
        Me.Txt年齢.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt年齢.Text = Nothing
        Me.Txt年齢.Top = 0.8437009!
        Me.Txt年齢.Width = 0.3543307!
        '
        'TextBox12
        '
        Me.TextBox12.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox12.CanGrow = False
        Me.TextBox12.Height = 0.2!
        Me.TextBox12.Left = 4.398819!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox12.Text = "介護度"
        Me.TextBox12.Top = 0.6437009!
        Me.TextBox12.Width = 0.5417318!
        '
        'Txt介護度
        '
        Me.Txt介護度.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt介護度.CanGrow = False
        Me.Txt介護度.Height = 0.3043307!
        Me.Txt介護度.Left = 4.398819!
        Me.Txt介護度.Name = "Txt介護度"
        Me.Txt介護度.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt介護度.Text = Nothing
        Me.Txt介護度.Top = 0.8437008!
        Me.Txt介護度.Width = 0.5417318!
        '
        'TextBox14
        '
        Me.TextBox14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox14.CanGrow = False
        Me.TextBox14.Height = 0.2!
        Me.TextBox14.Left = 4.939371!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Style = "background-color: LightGrey; text-align: center; vertical-align: middle; ddo-cha" &
    "r-set: 128"
        Me.TextBox14.Text = "認定期間"
        Me.TextBox14.Top = 0.6437008!
        Me.TextBox14.Width = 1.079527!
        '
        'Txt認定期間
        '
        Me.Txt認定期間.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Txt認定期間.CanGrow = False
        Me.Txt認定期間.Height = 0.3043307!
        Me.Txt認定期間.Left = 4.939371!
        Me.Txt認定期間.Name = "Txt認定期間"
        Me.Txt認定期間.Style = "text-align: center; vertical-align: middle; ddo-char-set: 128"
        Me.Txt認定期間.Text = Nothing
        Me.Txt認定期間.Top = 0.8437008!
        Me.Txt認定期間.Width = 1.079527!
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub
End Class
