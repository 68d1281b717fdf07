<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f主治医意見書
    Inherits System.Windows.Forms.Form

    ' Plain form of c主治医意見書: the user panel, the record list, the command buttons, the doctor's page bar (as its sibling sheets) and one input per field of cデータ_主治医意見書.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.cmb作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.My療養管理_医師向け_計画書PageButton1 = New FirstCareV5.My療養管理_医師向け_計画書PageButton()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.date記入年月日 = New FirstCareV5.MyDate()
        Me.lbldate記入年月日 = New System.Windows.Forms.Label()
        Me.txt申請者住所_郵便番号 = New System.Windows.Forms.TextBox()
        Me.lbltxt申請者住所_郵便番号 = New System.Windows.Forms.Label()
        Me.txt申請者住所_都道府県 = New System.Windows.Forms.TextBox()
        Me.lbltxt申請者住所_都道府県 = New System.Windows.Forms.Label()
        Me.txt申請者住所_市区町村 = New System.Windows.Forms.TextBox()
        Me.lbltxt申請者住所_市区町村 = New System.Windows.Forms.Label()
        Me.txt申請者住所_その他 = New System.Windows.Forms.TextBox()
        Me.lbltxt申請者住所_その他 = New System.Windows.Forms.Label()
        Me.txt申請者住所_その他2 = New System.Windows.Forms.TextBox()
        Me.lbltxt申請者住所_その他2 = New System.Windows.Forms.Label()
        Me.txt申請者TEL = New System.Windows.Forms.TextBox()
        Me.lbltxt申請者TEL = New System.Windows.Forms.Label()
        Me.txt医師氏名 = New System.Windows.Forms.TextBox()
        Me.lbltxt医師氏名 = New System.Windows.Forms.Label()
        Me.txt医療機関名 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関名 = New System.Windows.Forms.Label()
        Me.txt医療機関住所_郵便番号 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関住所_郵便番号 = New System.Windows.Forms.Label()
        Me.txt医療機関住所_都道府県 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関住所_都道府県 = New System.Windows.Forms.Label()
        Me.txt医療機関住所_市区町村 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関住所_市区町村 = New System.Windows.Forms.Label()
        Me.txt医療機関住所_その他 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関住所_その他 = New System.Windows.Forms.Label()
        Me.txt医療機関TEL = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関TEL = New System.Windows.Forms.Label()
        Me.txt医療機関FAX = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関FAX = New System.Windows.Forms.Label()
        Me.date最終診察日 = New FirstCareV5.MyDate()
        Me.lbldate最終診察日 = New System.Windows.Forms.Label()
        Me.txt意見書作成回数 = New System.Windows.Forms.TextBox()
        Me.lbltxt意見書作成回数 = New System.Windows.Forms.Label()
        Me.txt他科受診_有無 = New System.Windows.Forms.TextBox()
        Me.lbltxt他科受診_有無 = New System.Windows.Forms.Label()
        Me.chk他科受診_内科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_精神科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_外科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_整形外科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_脳神経外科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_皮膚科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_泌尿器科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_婦人科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_眼科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_耳鼻咽喉科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_リハビリテーション科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_歯科 = New System.Windows.Forms.CheckBox()
        Me.chk他科受診_その他 = New System.Windows.Forms.CheckBox()
        Me.txt他科受診_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt他科受診_その他_内容 = New System.Windows.Forms.Label()
        Me.txt診断名1 = New System.Windows.Forms.TextBox()
        Me.lbltxt診断名1 = New System.Windows.Forms.Label()
        Me.txt診断名2 = New System.Windows.Forms.TextBox()
        Me.lbltxt診断名2 = New System.Windows.Forms.Label()
        Me.txt診断名3 = New System.Windows.Forms.TextBox()
        Me.lbltxt診断名3 = New System.Windows.Forms.Label()
        Me.txt診断名1_発症年月日 = New System.Windows.Forms.TextBox()
        Me.lbltxt診断名1_発症年月日 = New System.Windows.Forms.Label()
        Me.txt診断名2_発症年月日 = New System.Windows.Forms.TextBox()
        Me.lbltxt診断名2_発症年月日 = New System.Windows.Forms.Label()
        Me.txt診断名3_発症年月日 = New System.Windows.Forms.TextBox()
        Me.lbltxt診断名3_発症年月日 = New System.Windows.Forms.Label()
        Me.txt症状としての安定性 = New System.Windows.Forms.TextBox()
        Me.lbltxt症状としての安定性 = New System.Windows.Forms.Label()
        Me.txt症状としての安定性_具体的状況 = New System.Windows.Forms.TextBox()
        Me.lbltxt症状としての安定性_具体的状況 = New System.Windows.Forms.Label()
        Me.txt治療内容_経過_投薬内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt治療内容_経過_投薬内容 = New System.Windows.Forms.Label()
        Me.chk処置内容_点滴の管理 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_中心静脈栄養 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_透析 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_ストーマの処置 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_酸素療法 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_レスピレーター = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_気管切開 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_疼痛看護 = New System.Windows.Forms.CheckBox()
        Me.chk処置内容_経管栄養 = New System.Windows.Forms.CheckBox()
        Me.chk特別対応_モニター測定 = New System.Windows.Forms.CheckBox()
        Me.chk特別対応_褥瘡の処置 = New System.Windows.Forms.CheckBox()
        Me.chk失禁対応_カテーテル = New System.Windows.Forms.CheckBox()
        Me.txt寝たきり度 = New System.Windows.Forms.TextBox()
        Me.lbltxt寝たきり度 = New System.Windows.Forms.Label()
        Me.txt認知症自立度 = New System.Windows.Forms.TextBox()
        Me.lbltxt認知症自立度 = New System.Windows.Forms.Label()
        Me.txt短期記憶 = New System.Windows.Forms.TextBox()
        Me.lbltxt短期記憶 = New System.Windows.Forms.Label()
        Me.txt認知能力 = New System.Windows.Forms.TextBox()
        Me.lbltxt認知能力 = New System.Windows.Forms.Label()
        Me.txt伝達能力 = New System.Windows.Forms.TextBox()
        Me.lbltxt伝達能力 = New System.Windows.Forms.Label()
        Me.txt問題行動_有無 = New System.Windows.Forms.TextBox()
        Me.lbltxt問題行動_有無 = New System.Windows.Forms.Label()
        Me.chk問題行動_幻視幻聴 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_妄想 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_昼夜逆転 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_暴言 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_暴行 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_介護への抵抗 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_徘徊 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_火の不始末 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_不潔行為 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_異食行動 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_性的問題行動 = New System.Windows.Forms.CheckBox()
        Me.chk問題行動_その他 = New System.Windows.Forms.CheckBox()
        Me.txt問題行動_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt問題行動_その他_内容 = New System.Windows.Forms.Label()
        Me.txt精神神経症状の有無 = New System.Windows.Forms.TextBox()
        Me.lbltxt精神神経症状の有無 = New System.Windows.Forms.Label()
        Me.txt精神神経症状名 = New System.Windows.Forms.TextBox()
        Me.lbltxt精神神経症状名 = New System.Windows.Forms.Label()
        Me.txt精神神経症状_受診の有無 = New System.Windows.Forms.TextBox()
        Me.lbltxt精神神経症状_受診の有無 = New System.Windows.Forms.Label()
        Me.txt精神神経症状_専門医 = New System.Windows.Forms.TextBox()
        Me.lbltxt精神神経症状_専門医 = New System.Windows.Forms.Label()
        Me.txt利き腕 = New System.Windows.Forms.TextBox()
        Me.lbltxt利き腕 = New System.Windows.Forms.Label()
        Me.txt体重 = New System.Windows.Forms.TextBox()
        Me.lbltxt体重 = New System.Windows.Forms.Label()
        Me.txt身長 = New System.Windows.Forms.TextBox()
        Me.lbltxt身長 = New System.Windows.Forms.Label()
        Me.txt体重の変化 = New System.Windows.Forms.TextBox()
        Me.lbltxt体重の変化 = New System.Windows.Forms.Label()
        Me.chk身体状態_四肢欠損 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_四肢欠損_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_四肢欠損_部位 = New System.Windows.Forms.Label()
        Me.chk身体状態_麻痺 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_麻痺_右上肢 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_麻痺_右上肢_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_麻痺_右上肢_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_麻痺_左上肢 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_麻痺_左上肢_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_麻痺_左上肢_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_麻痺_右下肢 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_麻痺_右下肢_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_麻痺_右下肢_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_麻痺_左下肢 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_麻痺_左下肢_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_麻痺_左下肢_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_麻痺_その他 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_麻痺_その他_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_麻痺_その他_部位 = New System.Windows.Forms.Label()
        Me.txt身体状態_麻痺_その他_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_麻痺_その他_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_筋力低下 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_筋力低下_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_筋力低下_部位 = New System.Windows.Forms.Label()
        Me.txt身体状態_筋力低下_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_筋力低下_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_褥瘡 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_褥瘡_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_褥瘡_部位 = New System.Windows.Forms.Label()
        Me.txt身体状態_褥瘡_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_褥瘡_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_皮膚疾患 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_皮膚疾患_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_皮膚疾患_部位 = New System.Windows.Forms.Label()
        Me.txt身体状態_皮膚疾患_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_皮膚疾患_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_関節拘縮 = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_関節拘縮_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_関節拘縮_部位 = New System.Windows.Forms.Label()
        Me.txt身体状態_関節拘縮_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_関節拘縮_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_関節痛み = New System.Windows.Forms.CheckBox()
        Me.txt身体状態_関節痛み_部位 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_関節痛み_部位 = New System.Windows.Forms.Label()
        Me.txt身体状態_関節痛み_程度 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体状態_関節痛み_程度 = New System.Windows.Forms.Label()
        Me.chk身体状態_関節拘縮_肩関節_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_肩関節_右 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_股関節_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_股関節_右 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_肘関節_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_肘関節_右 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_膝関節_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_関節拘縮_膝関節_右 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調付随運動 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調_上肢_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調_上肢_右 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調_下肢_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調_下肢_右 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調_体幹_左 = New System.Windows.Forms.CheckBox()
        Me.chk身体状態_失調_体幹_右 = New System.Windows.Forms.CheckBox()
        Me.txt移動_屋外歩行 = New System.Windows.Forms.TextBox()
        Me.lbltxt移動_屋外歩行 = New System.Windows.Forms.Label()
        Me.txt移動_車いすの使用 = New System.Windows.Forms.TextBox()
        Me.lbltxt移動_車いすの使用 = New System.Windows.Forms.Label()
        Me.chk移動_装具使用_ない = New System.Windows.Forms.CheckBox()
        Me.chk移動_装具使用_屋外 = New System.Windows.Forms.CheckBox()
        Me.chk移動_装具使用_屋内 = New System.Windows.Forms.CheckBox()
        Me.txt栄養_食事行為 = New System.Windows.Forms.TextBox()
        Me.lbltxt栄養_食事行為 = New System.Windows.Forms.Label()
        Me.txt栄養_栄養状態 = New System.Windows.Forms.TextBox()
        Me.lbltxt栄養_栄養状態 = New System.Windows.Forms.Label()
        Me.txt栄養_留意点 = New System.Windows.Forms.TextBox()
        Me.lbltxt栄養_留意点 = New System.Windows.Forms.Label()
        Me.chk対処方針_尿失禁 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_転倒骨折 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_移動能力低下 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_褥瘡 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_心肺機能低下 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_閉じこもり = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_意欲低下 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_徘徊 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_低栄養 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_摂食嚥下機能低下 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_脱水 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_易感染症 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_がん等による疼痛 = New System.Windows.Forms.CheckBox()
        Me.chk対処方針_その他 = New System.Windows.Forms.CheckBox()
        Me.txt対処方針_その他内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt対処方針_その他内容 = New System.Windows.Forms.Label()
        Me.txt対処方針_文章 = New System.Windows.Forms.TextBox()
        Me.lbltxt対処方針_文章 = New System.Windows.Forms.Label()
        Me.txt改善の見通し = New System.Windows.Forms.TextBox()
        Me.lbltxt改善の見通し = New System.Windows.Forms.Label()
        Me.chk医学的管理_訪問診療 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_訪問リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_短期入所療養介護 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_訪問歯科診療 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_訪問歯科衛生指導 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_訪問薬剤管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_栄養食事指導 = New System.Windows.Forms.CheckBox()
        Me.chk医学的管理_その他 = New System.Windows.Forms.CheckBox()
        Me.txt医学的管理_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt医学的管理_その他_内容 = New System.Windows.Forms.Label()
        Me.chk医学的管理_看護職員相談支援 = New System.Windows.Forms.CheckBox()
        Me.txt介護サービス_血圧 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_血圧 = New System.Windows.Forms.Label()
        Me.txt介護サービス_血圧_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_血圧_内容 = New System.Windows.Forms.Label()
        Me.txt介護サービス_嚥下 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_嚥下 = New System.Windows.Forms.Label()
        Me.txt介護サービス_嚥下_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_嚥下_内容 = New System.Windows.Forms.Label()
        Me.txt介護サービス_摂食 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_摂食 = New System.Windows.Forms.Label()
        Me.txt介護サービス_摂食_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_摂食_内容 = New System.Windows.Forms.Label()
        Me.txt介護サービス_移動 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_移動 = New System.Windows.Forms.Label()
        Me.txt介護サービス_移動_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_移動_内容 = New System.Windows.Forms.Label()
        Me.txt介護サービス_運動 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_運動 = New System.Windows.Forms.Label()
        Me.txt介護サービス_運動_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_運動_内容 = New System.Windows.Forms.Label()
        Me.txt介護サービス_その他 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護サービス_その他 = New System.Windows.Forms.Label()
        Me.txt感染症有無 = New System.Windows.Forms.TextBox()
        Me.lbltxt感染症有無 = New System.Windows.Forms.Label()
        Me.txt感染症有無_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt感染症有無_内容 = New System.Windows.Forms.Label()
        Me.txt特記事項 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項 = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 56)
        '
        'lbl作成日
        '
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.AutoSize = True
        Me.lbl作成日.Location = New System.Drawing.Point(578, 44)
        Me.lbl作成日.Text = "作成日"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'My療養管理_医師向け_計画書PageButton1
        '
        Me.My療養管理_医師向け_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My療養管理_医師向け_計画書PageButton1.Name = "My療養管理_医師向け_計画書PageButton1"
        Me.My療養管理_医師向け_計画書PageButton1.Size = New System.Drawing.Size(940, 42)
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 150)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 510)
        '
        'lbldate記入年月日
        '
        Me.lbldate記入年月日.AutoSize = True
        Me.lbldate記入年月日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate記入年月日.Name = "lbldate記入年月日"
        Me.lbldate記入年月日.Text = "記入年月日"
        '
        'date記入年月日
        '
        Me.date記入年月日.Name = "date記入年月日"
        Me.date記入年月日.Location = New System.Drawing.Point(180, 10)
        Me.date記入年月日.Size = New System.Drawing.Size(290, 19)
        Me.date記入年月日.Tag = "記入年月日,datetime"
        '
        'lbltxt申請者住所_郵便番号
        '
        Me.lbltxt申請者住所_郵便番号.AutoSize = True
        Me.lbltxt申請者住所_郵便番号.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt申請者住所_郵便番号.Name = "lbltxt申請者住所_郵便番号"
        Me.lbltxt申請者住所_郵便番号.Text = "申請者住所_郵便番号"
        '
        'txt申請者住所_郵便番号
        '
        Me.txt申請者住所_郵便番号.Name = "txt申請者住所_郵便番号"
        Me.txt申請者住所_郵便番号.Location = New System.Drawing.Point(660, 10)
        Me.txt申請者住所_郵便番号.Size = New System.Drawing.Size(290, 19)
        Me.txt申請者住所_郵便番号.Tag = "申請者住所_郵便番号,varchar"
        '
        'lbltxt申請者住所_都道府県
        '
        Me.lbltxt申請者住所_都道府県.AutoSize = True
        Me.lbltxt申請者住所_都道府県.Location = New System.Drawing.Point(10, 39)
        Me.lbltxt申請者住所_都道府県.Name = "lbltxt申請者住所_都道府県"
        Me.lbltxt申請者住所_都道府県.Text = "申請者住所_都道府県"
        '
        'txt申請者住所_都道府県
        '
        Me.txt申請者住所_都道府県.Name = "txt申請者住所_都道府県"
        Me.txt申請者住所_都道府県.Location = New System.Drawing.Point(180, 36)
        Me.txt申請者住所_都道府県.Size = New System.Drawing.Size(290, 19)
        Me.txt申請者住所_都道府県.Tag = "申請者住所_都道府県,varchar"
        '
        'lbltxt申請者住所_市区町村
        '
        Me.lbltxt申請者住所_市区町村.AutoSize = True
        Me.lbltxt申請者住所_市区町村.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt申請者住所_市区町村.Name = "lbltxt申請者住所_市区町村"
        Me.lbltxt申請者住所_市区町村.Text = "申請者住所_市区町村"
        '
        'txt申請者住所_市区町村
        '
        Me.txt申請者住所_市区町村.Name = "txt申請者住所_市区町村"
        Me.txt申請者住所_市区町村.Location = New System.Drawing.Point(660, 36)
        Me.txt申請者住所_市区町村.Size = New System.Drawing.Size(290, 19)
        Me.txt申請者住所_市区町村.Tag = "申請者住所_市区町村,varchar"
        '
        'lbltxt申請者住所_その他
        '
        Me.lbltxt申請者住所_その他.AutoSize = True
        Me.lbltxt申請者住所_その他.Location = New System.Drawing.Point(10, 65)
        Me.lbltxt申請者住所_その他.Name = "lbltxt申請者住所_その他"
        Me.lbltxt申請者住所_その他.Text = "申請者住所_その他"
        '
        'txt申請者住所_その他
        '
        Me.txt申請者住所_その他.Name = "txt申請者住所_その他"
        Me.txt申請者住所_その他.Location = New System.Drawing.Point(180, 62)
        Me.txt申請者住所_その他.Size = New System.Drawing.Size(290, 19)
        Me.txt申請者住所_その他.Tag = "申請者住所_その他,varchar"
        '
        'lbltxt申請者住所_その他2
        '
        Me.lbltxt申請者住所_その他2.AutoSize = True
        Me.lbltxt申請者住所_その他2.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt申請者住所_その他2.Name = "lbltxt申請者住所_その他2"
        Me.lbltxt申請者住所_その他2.Text = "申請者住所_その他2"
        '
        'txt申請者住所_その他2
        '
        Me.txt申請者住所_その他2.Name = "txt申請者住所_その他2"
        Me.txt申請者住所_その他2.Location = New System.Drawing.Point(660, 62)
        Me.txt申請者住所_その他2.Size = New System.Drawing.Size(290, 19)
        Me.txt申請者住所_その他2.Tag = "申請者住所_その他2,varchar"
        '
        'lbltxt申請者TEL
        '
        Me.lbltxt申請者TEL.AutoSize = True
        Me.lbltxt申請者TEL.Location = New System.Drawing.Point(10, 91)
        Me.lbltxt申請者TEL.Name = "lbltxt申請者TEL"
        Me.lbltxt申請者TEL.Text = "申請者TEL"
        '
        'txt申請者TEL
        '
        Me.txt申請者TEL.Name = "txt申請者TEL"
        Me.txt申請者TEL.Location = New System.Drawing.Point(180, 88)
        Me.txt申請者TEL.Size = New System.Drawing.Size(290, 19)
        Me.txt申請者TEL.Tag = "申請者TEL,varchar"
        '
        'lbltxt医師氏名
        '
        Me.lbltxt医師氏名.AutoSize = True
        Me.lbltxt医師氏名.Location = New System.Drawing.Point(490, 91)
        Me.lbltxt医師氏名.Name = "lbltxt医師氏名"
        Me.lbltxt医師氏名.Text = "医師氏名"
        '
        'txt医師氏名
        '
        Me.txt医師氏名.Name = "txt医師氏名"
        Me.txt医師氏名.Location = New System.Drawing.Point(660, 88)
        Me.txt医師氏名.Size = New System.Drawing.Size(290, 19)
        Me.txt医師氏名.Tag = "医師氏名,varchar"
        '
        'lbltxt医療機関名
        '
        Me.lbltxt医療機関名.AutoSize = True
        Me.lbltxt医療機関名.Location = New System.Drawing.Point(10, 117)
        Me.lbltxt医療機関名.Name = "lbltxt医療機関名"
        Me.lbltxt医療機関名.Text = "医療機関名"
        '
        'txt医療機関名
        '
        Me.txt医療機関名.Name = "txt医療機関名"
        Me.txt医療機関名.Location = New System.Drawing.Point(180, 114)
        Me.txt医療機関名.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関名.Tag = "医療機関名,varchar"
        '
        'lbltxt医療機関住所_郵便番号
        '
        Me.lbltxt医療機関住所_郵便番号.AutoSize = True
        Me.lbltxt医療機関住所_郵便番号.Location = New System.Drawing.Point(490, 117)
        Me.lbltxt医療機関住所_郵便番号.Name = "lbltxt医療機関住所_郵便番号"
        Me.lbltxt医療機関住所_郵便番号.Text = "医療機関住所_郵便番号"
        '
        'txt医療機関住所_郵便番号
        '
        Me.txt医療機関住所_郵便番号.Name = "txt医療機関住所_郵便番号"
        Me.txt医療機関住所_郵便番号.Location = New System.Drawing.Point(660, 114)
        Me.txt医療機関住所_郵便番号.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関住所_郵便番号.Tag = "医療機関住所_郵便番号,varchar"
        '
        'lbltxt医療機関住所_都道府県
        '
        Me.lbltxt医療機関住所_都道府県.AutoSize = True
        Me.lbltxt医療機関住所_都道府県.Location = New System.Drawing.Point(10, 143)
        Me.lbltxt医療機関住所_都道府県.Name = "lbltxt医療機関住所_都道府県"
        Me.lbltxt医療機関住所_都道府県.Text = "医療機関住所_都道府県"
        '
        'txt医療機関住所_都道府県
        '
        Me.txt医療機関住所_都道府県.Name = "txt医療機関住所_都道府県"
        Me.txt医療機関住所_都道府県.Location = New System.Drawing.Point(180, 140)
        Me.txt医療機関住所_都道府県.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関住所_都道府県.Tag = "医療機関住所_都道府県,varchar"
        '
        'lbltxt医療機関住所_市区町村
        '
        Me.lbltxt医療機関住所_市区町村.AutoSize = True
        Me.lbltxt医療機関住所_市区町村.Location = New System.Drawing.Point(490, 143)
        Me.lbltxt医療機関住所_市区町村.Name = "lbltxt医療機関住所_市区町村"
        Me.lbltxt医療機関住所_市区町村.Text = "医療機関住所_市区町村"
        '
        'txt医療機関住所_市区町村
        '
        Me.txt医療機関住所_市区町村.Name = "txt医療機関住所_市区町村"
        Me.txt医療機関住所_市区町村.Location = New System.Drawing.Point(660, 140)
        Me.txt医療機関住所_市区町村.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関住所_市区町村.Tag = "医療機関住所_市区町村,varchar"
        '
        'lbltxt医療機関住所_その他
        '
        Me.lbltxt医療機関住所_その他.AutoSize = True
        Me.lbltxt医療機関住所_その他.Location = New System.Drawing.Point(10, 169)
        Me.lbltxt医療機関住所_その他.Name = "lbltxt医療機関住所_その他"
        Me.lbltxt医療機関住所_その他.Text = "医療機関住所_その他"
        '
        'txt医療機関住所_その他
        '
        Me.txt医療機関住所_その他.Name = "txt医療機関住所_その他"
        Me.txt医療機関住所_その他.Location = New System.Drawing.Point(180, 166)
        Me.txt医療機関住所_その他.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関住所_その他.Tag = "医療機関住所_その他,varchar"
        '
        'lbltxt医療機関TEL
        '
        Me.lbltxt医療機関TEL.AutoSize = True
        Me.lbltxt医療機関TEL.Location = New System.Drawing.Point(490, 169)
        Me.lbltxt医療機関TEL.Name = "lbltxt医療機関TEL"
        Me.lbltxt医療機関TEL.Text = "医療機関TEL"
        '
        'txt医療機関TEL
        '
        Me.txt医療機関TEL.Name = "txt医療機関TEL"
        Me.txt医療機関TEL.Location = New System.Drawing.Point(660, 166)
        Me.txt医療機関TEL.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関TEL.Tag = "医療機関TEL,varchar"
        '
        'lbltxt医療機関FAX
        '
        Me.lbltxt医療機関FAX.AutoSize = True
        Me.lbltxt医療機関FAX.Location = New System.Drawing.Point(10, 195)
        Me.lbltxt医療機関FAX.Name = "lbltxt医療機関FAX"
        Me.lbltxt医療機関FAX.Text = "医療機関FAX"
        '
        'txt医療機関FAX
        '
        Me.txt医療機関FAX.Name = "txt医療機関FAX"
        Me.txt医療機関FAX.Location = New System.Drawing.Point(180, 192)
        Me.txt医療機関FAX.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関FAX.Tag = "医療機関FAX,varchar"
        '
        'lbldate最終診察日
        '
        Me.lbldate最終診察日.AutoSize = True
        Me.lbldate最終診察日.Location = New System.Drawing.Point(490, 195)
        Me.lbldate最終診察日.Name = "lbldate最終診察日"
        Me.lbldate最終診察日.Text = "最終診察日"
        '
        'date最終診察日
        '
        Me.date最終診察日.Name = "date最終診察日"
        Me.date最終診察日.Location = New System.Drawing.Point(660, 192)
        Me.date最終診察日.Size = New System.Drawing.Size(290, 19)
        Me.date最終診察日.Tag = "最終診察日,datetime"
        '
        'lbltxt意見書作成回数
        '
        Me.lbltxt意見書作成回数.AutoSize = True
        Me.lbltxt意見書作成回数.Location = New System.Drawing.Point(10, 221)
        Me.lbltxt意見書作成回数.Name = "lbltxt意見書作成回数"
        Me.lbltxt意見書作成回数.Text = "意見書作成回数"
        '
        'txt意見書作成回数
        '
        Me.txt意見書作成回数.Name = "txt意見書作成回数"
        Me.txt意見書作成回数.Location = New System.Drawing.Point(180, 218)
        Me.txt意見書作成回数.Size = New System.Drawing.Size(290, 19)
        Me.txt意見書作成回数.Tag = "意見書作成回数,varchar"
        '
        'lbltxt他科受診_有無
        '
        Me.lbltxt他科受診_有無.AutoSize = True
        Me.lbltxt他科受診_有無.Location = New System.Drawing.Point(490, 221)
        Me.lbltxt他科受診_有無.Name = "lbltxt他科受診_有無"
        Me.lbltxt他科受診_有無.Text = "他科受診_有無"
        '
        'txt他科受診_有無
        '
        Me.txt他科受診_有無.Name = "txt他科受診_有無"
        Me.txt他科受診_有無.Location = New System.Drawing.Point(660, 218)
        Me.txt他科受診_有無.Size = New System.Drawing.Size(290, 19)
        Me.txt他科受診_有無.Tag = "他科受診_有無,varchar"
        '
        'chk他科受診_内科
        '
        Me.chk他科受診_内科.Name = "chk他科受診_内科"
        Me.chk他科受診_内科.AutoSize = True
        Me.chk他科受診_内科.Location = New System.Drawing.Point(10, 244)
        Me.chk他科受診_内科.Text = "他科受診_内科"
        Me.chk他科受診_内科.Tag = "他科受診_内科,bit"
        '
        'chk他科受診_精神科
        '
        Me.chk他科受診_精神科.Name = "chk他科受診_精神科"
        Me.chk他科受診_精神科.AutoSize = True
        Me.chk他科受診_精神科.Location = New System.Drawing.Point(490, 244)
        Me.chk他科受診_精神科.Text = "他科受診_精神科"
        Me.chk他科受診_精神科.Tag = "他科受診_精神科,bit"
        '
        'chk他科受診_外科
        '
        Me.chk他科受診_外科.Name = "chk他科受診_外科"
        Me.chk他科受診_外科.AutoSize = True
        Me.chk他科受診_外科.Location = New System.Drawing.Point(10, 270)
        Me.chk他科受診_外科.Text = "他科受診_外科"
        Me.chk他科受診_外科.Tag = "他科受診_外科,bit"
        '
        'chk他科受診_整形外科
        '
        Me.chk他科受診_整形外科.Name = "chk他科受診_整形外科"
        Me.chk他科受診_整形外科.AutoSize = True
        Me.chk他科受診_整形外科.Location = New System.Drawing.Point(490, 270)
        Me.chk他科受診_整形外科.Text = "他科受診_整形外科"
        Me.chk他科受診_整形外科.Tag = "他科受診_整形外科,bit"
        '
        'chk他科受診_脳神経外科
        '
        Me.chk他科受診_脳神経外科.Name = "chk他科受診_脳神経外科"
        Me.chk他科受診_脳神経外科.AutoSize = True
        Me.chk他科受診_脳神経外科.Location = New System.Drawing.Point(10, 296)
        Me.chk他科受診_脳神経外科.Text = "他科受診_脳神経外科"
        Me.chk他科受診_脳神経外科.Tag = "他科受診_脳神経外科,bit"
        '
        'chk他科受診_皮膚科
        '
        Me.chk他科受診_皮膚科.Name = "chk他科受診_皮膚科"
        Me.chk他科受診_皮膚科.AutoSize = True
        Me.chk他科受診_皮膚科.Location = New System.Drawing.Point(490, 296)
        Me.chk他科受診_皮膚科.Text = "他科受診_皮膚科"
        Me.chk他科受診_皮膚科.Tag = "他科受診_皮膚科,bit"
        '
        'chk他科受診_泌尿器科
        '
        Me.chk他科受診_泌尿器科.Name = "chk他科受診_泌尿器科"
        Me.chk他科受診_泌尿器科.AutoSize = True
        Me.chk他科受診_泌尿器科.Location = New System.Drawing.Point(10, 322)
        Me.chk他科受診_泌尿器科.Text = "他科受診_泌尿器科"
        Me.chk他科受診_泌尿器科.Tag = "他科受診_泌尿器科,bit"
        '
        'chk他科受診_婦人科
        '
        Me.chk他科受診_婦人科.Name = "chk他科受診_婦人科"
        Me.chk他科受診_婦人科.AutoSize = True
        Me.chk他科受診_婦人科.Location = New System.Drawing.Point(490, 322)
        Me.chk他科受診_婦人科.Text = "他科受診_婦人科"
        Me.chk他科受診_婦人科.Tag = "他科受診_婦人科,bit"
        '
        'chk他科受診_眼科
        '
        Me.chk他科受診_眼科.Name = "chk他科受診_眼科"
        Me.chk他科受診_眼科.AutoSize = True
        Me.chk他科受診_眼科.Location = New System.Drawing.Point(10, 348)
        Me.chk他科受診_眼科.Text = "他科受診_眼科"
        Me.chk他科受診_眼科.Tag = "他科受診_眼科,bit"
        '
        'chk他科受診_耳鼻咽喉科
        '
        Me.chk他科受診_耳鼻咽喉科.Name = "chk他科受診_耳鼻咽喉科"
        Me.chk他科受診_耳鼻咽喉科.AutoSize = True
        Me.chk他科受診_耳鼻咽喉科.Location = New System.Drawing.Point(490, 348)
        Me.chk他科受診_耳鼻咽喉科.Text = "他科受診_耳鼻咽喉科"
        Me.chk他科受診_耳鼻咽喉科.Tag = "他科受診_耳鼻咽喉科,bit"
        '
        'chk他科受診_リハビリテーション科
        '
        Me.chk他科受診_リハビリテーション科.Name = "chk他科受診_リハビリテーション科"
        Me.chk他科受診_リハビリテーション科.AutoSize = True
        Me.chk他科受診_リハビリテーション科.Location = New System.Drawing.Point(10, 374)
        Me.chk他科受診_リハビリテーション科.Text = "他科受診_リハビリテーション科"
        Me.chk他科受診_リハビリテーション科.Tag = "他科受診_リハビリテーション科,bit"
        '
        'chk他科受診_歯科
        '
        Me.chk他科受診_歯科.Name = "chk他科受診_歯科"
        Me.chk他科受診_歯科.AutoSize = True
        Me.chk他科受診_歯科.Location = New System.Drawing.Point(490, 374)
        Me.chk他科受診_歯科.Text = "他科受診_歯科"
        Me.chk他科受診_歯科.Tag = "他科受診_歯科,bit"
        '
        'chk他科受診_その他
        '
        Me.chk他科受診_その他.Name = "chk他科受診_その他"
        Me.chk他科受診_その他.AutoSize = True
        Me.chk他科受診_その他.Location = New System.Drawing.Point(10, 400)
        Me.chk他科受診_その他.Text = "他科受診_その他"
        Me.chk他科受診_その他.Tag = "他科受診_その他,bit"
        '
        'lbltxt他科受診_その他_内容
        '
        Me.lbltxt他科受診_その他_内容.AutoSize = True
        Me.lbltxt他科受診_その他_内容.Location = New System.Drawing.Point(490, 403)
        Me.lbltxt他科受診_その他_内容.Name = "lbltxt他科受診_その他_内容"
        Me.lbltxt他科受診_その他_内容.Text = "他科受診_その他_内容"
        '
        'txt他科受診_その他_内容
        '
        Me.txt他科受診_その他_内容.Name = "txt他科受診_その他_内容"
        Me.txt他科受診_その他_内容.Location = New System.Drawing.Point(660, 400)
        Me.txt他科受診_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt他科受診_その他_内容.Tag = "他科受診_その他_内容,varchar"
        '
        'lbltxt診断名1
        '
        Me.lbltxt診断名1.AutoSize = True
        Me.lbltxt診断名1.Location = New System.Drawing.Point(10, 429)
        Me.lbltxt診断名1.Name = "lbltxt診断名1"
        Me.lbltxt診断名1.Text = "診断名1"
        '
        'txt診断名1
        '
        Me.txt診断名1.Name = "txt診断名1"
        Me.txt診断名1.Location = New System.Drawing.Point(180, 426)
        Me.txt診断名1.Size = New System.Drawing.Size(290, 19)
        Me.txt診断名1.Tag = "診断名1,varchar"
        '
        'lbltxt診断名2
        '
        Me.lbltxt診断名2.AutoSize = True
        Me.lbltxt診断名2.Location = New System.Drawing.Point(490, 429)
        Me.lbltxt診断名2.Name = "lbltxt診断名2"
        Me.lbltxt診断名2.Text = "診断名2"
        '
        'txt診断名2
        '
        Me.txt診断名2.Name = "txt診断名2"
        Me.txt診断名2.Location = New System.Drawing.Point(660, 426)
        Me.txt診断名2.Size = New System.Drawing.Size(290, 19)
        Me.txt診断名2.Tag = "診断名2,varchar"
        '
        'lbltxt診断名3
        '
        Me.lbltxt診断名3.AutoSize = True
        Me.lbltxt診断名3.Location = New System.Drawing.Point(10, 455)
        Me.lbltxt診断名3.Name = "lbltxt診断名3"
        Me.lbltxt診断名3.Text = "診断名3"
        '
        'txt診断名3
        '
        Me.txt診断名3.Name = "txt診断名3"
        Me.txt診断名3.Location = New System.Drawing.Point(180, 452)
        Me.txt診断名3.Size = New System.Drawing.Size(290, 19)
        Me.txt診断名3.Tag = "診断名3,varchar"
        '
        'lbltxt診断名1_発症年月日
        '
        Me.lbltxt診断名1_発症年月日.AutoSize = True
        Me.lbltxt診断名1_発症年月日.Location = New System.Drawing.Point(490, 455)
        Me.lbltxt診断名1_発症年月日.Name = "lbltxt診断名1_発症年月日"
        Me.lbltxt診断名1_発症年月日.Text = "診断名1_発症年月日"
        '
        'txt診断名1_発症年月日
        '
        Me.txt診断名1_発症年月日.Name = "txt診断名1_発症年月日"
        Me.txt診断名1_発症年月日.Location = New System.Drawing.Point(660, 452)
        Me.txt診断名1_発症年月日.Size = New System.Drawing.Size(290, 19)
        Me.txt診断名1_発症年月日.Tag = "診断名1_発症年月日,varchar"
        '
        'lbltxt診断名2_発症年月日
        '
        Me.lbltxt診断名2_発症年月日.AutoSize = True
        Me.lbltxt診断名2_発症年月日.Location = New System.Drawing.Point(10, 481)
        Me.lbltxt診断名2_発症年月日.Name = "lbltxt診断名2_発症年月日"
        Me.lbltxt診断名2_発症年月日.Text = "診断名2_発症年月日"
        '
        'txt診断名2_発症年月日
        '
        Me.txt診断名2_発症年月日.Name = "txt診断名2_発症年月日"
        Me.txt診断名2_発症年月日.Location = New System.Drawing.Point(180, 478)
        Me.txt診断名2_発症年月日.Size = New System.Drawing.Size(290, 19)
        Me.txt診断名2_発症年月日.Tag = "診断名2_発症年月日,varchar"
        '
        'lbltxt診断名3_発症年月日
        '
        Me.lbltxt診断名3_発症年月日.AutoSize = True
        Me.lbltxt診断名3_発症年月日.Location = New System.Drawing.Point(490, 481)
        Me.lbltxt診断名3_発症年月日.Name = "lbltxt診断名3_発症年月日"
        Me.lbltxt診断名3_発症年月日.Text = "診断名3_発症年月日"
        '
        'txt診断名3_発症年月日
        '
        Me.txt診断名3_発症年月日.Name = "txt診断名3_発症年月日"
        Me.txt診断名3_発症年月日.Location = New System.Drawing.Point(660, 478)
        Me.txt診断名3_発症年月日.Size = New System.Drawing.Size(290, 19)
        Me.txt診断名3_発症年月日.Tag = "診断名3_発症年月日,varchar"
        '
        'lbltxt症状としての安定性
        '
        Me.lbltxt症状としての安定性.AutoSize = True
        Me.lbltxt症状としての安定性.Location = New System.Drawing.Point(10, 507)
        Me.lbltxt症状としての安定性.Name = "lbltxt症状としての安定性"
        Me.lbltxt症状としての安定性.Text = "症状としての安定性"
        '
        'txt症状としての安定性
        '
        Me.txt症状としての安定性.Name = "txt症状としての安定性"
        Me.txt症状としての安定性.Location = New System.Drawing.Point(180, 504)
        Me.txt症状としての安定性.Size = New System.Drawing.Size(290, 19)
        Me.txt症状としての安定性.Tag = "症状としての安定性,varchar"
        '
        'lbltxt症状としての安定性_具体的状況
        '
        Me.lbltxt症状としての安定性_具体的状況.AutoSize = True
        Me.lbltxt症状としての安定性_具体的状況.Location = New System.Drawing.Point(490, 507)
        Me.lbltxt症状としての安定性_具体的状況.Name = "lbltxt症状としての安定性_具体的状況"
        Me.lbltxt症状としての安定性_具体的状況.Text = "症状としての安定性_具体的状況"
        '
        'txt症状としての安定性_具体的状況
        '
        Me.txt症状としての安定性_具体的状況.Name = "txt症状としての安定性_具体的状況"
        Me.txt症状としての安定性_具体的状況.Location = New System.Drawing.Point(660, 504)
        Me.txt症状としての安定性_具体的状況.Size = New System.Drawing.Size(290, 19)
        Me.txt症状としての安定性_具体的状況.Tag = "症状としての安定性_具体的状況,varchar"
        '
        'lbltxt治療内容_経過_投薬内容
        '
        Me.lbltxt治療内容_経過_投薬内容.AutoSize = True
        Me.lbltxt治療内容_経過_投薬内容.Location = New System.Drawing.Point(10, 533)
        Me.lbltxt治療内容_経過_投薬内容.Name = "lbltxt治療内容_経過_投薬内容"
        Me.lbltxt治療内容_経過_投薬内容.Text = "治療内容_経過_投薬内容"
        '
        'txt治療内容_経過_投薬内容
        '
        Me.txt治療内容_経過_投薬内容.Name = "txt治療内容_経過_投薬内容"
        Me.txt治療内容_経過_投薬内容.Location = New System.Drawing.Point(180, 530)
        Me.txt治療内容_経過_投薬内容.Size = New System.Drawing.Size(290, 19)
        Me.txt治療内容_経過_投薬内容.Tag = "治療内容_経過_投薬内容,varchar"
        '
        'chk処置内容_点滴の管理
        '
        Me.chk処置内容_点滴の管理.Name = "chk処置内容_点滴の管理"
        Me.chk処置内容_点滴の管理.AutoSize = True
        Me.chk処置内容_点滴の管理.Location = New System.Drawing.Point(490, 530)
        Me.chk処置内容_点滴の管理.Text = "処置内容_点滴の管理"
        Me.chk処置内容_点滴の管理.Tag = "処置内容_点滴の管理,bit"
        '
        'chk処置内容_中心静脈栄養
        '
        Me.chk処置内容_中心静脈栄養.Name = "chk処置内容_中心静脈栄養"
        Me.chk処置内容_中心静脈栄養.AutoSize = True
        Me.chk処置内容_中心静脈栄養.Location = New System.Drawing.Point(10, 556)
        Me.chk処置内容_中心静脈栄養.Text = "処置内容_中心静脈栄養"
        Me.chk処置内容_中心静脈栄養.Tag = "処置内容_中心静脈栄養,bit"
        '
        'chk処置内容_透析
        '
        Me.chk処置内容_透析.Name = "chk処置内容_透析"
        Me.chk処置内容_透析.AutoSize = True
        Me.chk処置内容_透析.Location = New System.Drawing.Point(490, 556)
        Me.chk処置内容_透析.Text = "処置内容_透析"
        Me.chk処置内容_透析.Tag = "処置内容_透析,bit"
        '
        'chk処置内容_ストーマの処置
        '
        Me.chk処置内容_ストーマの処置.Name = "chk処置内容_ストーマの処置"
        Me.chk処置内容_ストーマの処置.AutoSize = True
        Me.chk処置内容_ストーマの処置.Location = New System.Drawing.Point(10, 582)
        Me.chk処置内容_ストーマの処置.Text = "処置内容_ストーマの処置"
        Me.chk処置内容_ストーマの処置.Tag = "処置内容_ストーマの処置,bit"
        '
        'chk処置内容_酸素療法
        '
        Me.chk処置内容_酸素療法.Name = "chk処置内容_酸素療法"
        Me.chk処置内容_酸素療法.AutoSize = True
        Me.chk処置内容_酸素療法.Location = New System.Drawing.Point(490, 582)
        Me.chk処置内容_酸素療法.Text = "処置内容_酸素療法"
        Me.chk処置内容_酸素療法.Tag = "処置内容_酸素療法,bit"
        '
        'chk処置内容_レスピレーター
        '
        Me.chk処置内容_レスピレーター.Name = "chk処置内容_レスピレーター"
        Me.chk処置内容_レスピレーター.AutoSize = True
        Me.chk処置内容_レスピレーター.Location = New System.Drawing.Point(10, 608)
        Me.chk処置内容_レスピレーター.Text = "処置内容_レスピレーター"
        Me.chk処置内容_レスピレーター.Tag = "処置内容_レスピレーター,bit"
        '
        'chk処置内容_気管切開
        '
        Me.chk処置内容_気管切開.Name = "chk処置内容_気管切開"
        Me.chk処置内容_気管切開.AutoSize = True
        Me.chk処置内容_気管切開.Location = New System.Drawing.Point(490, 608)
        Me.chk処置内容_気管切開.Text = "処置内容_気管切開"
        Me.chk処置内容_気管切開.Tag = "処置内容_気管切開,bit"
        '
        'chk処置内容_疼痛看護
        '
        Me.chk処置内容_疼痛看護.Name = "chk処置内容_疼痛看護"
        Me.chk処置内容_疼痛看護.AutoSize = True
        Me.chk処置内容_疼痛看護.Location = New System.Drawing.Point(10, 634)
        Me.chk処置内容_疼痛看護.Text = "処置内容_疼痛看護"
        Me.chk処置内容_疼痛看護.Tag = "処置内容_疼痛看護,bit"
        '
        'chk処置内容_経管栄養
        '
        Me.chk処置内容_経管栄養.Name = "chk処置内容_経管栄養"
        Me.chk処置内容_経管栄養.AutoSize = True
        Me.chk処置内容_経管栄養.Location = New System.Drawing.Point(490, 634)
        Me.chk処置内容_経管栄養.Text = "処置内容_経管栄養"
        Me.chk処置内容_経管栄養.Tag = "処置内容_経管栄養,bit"
        '
        'chk特別対応_モニター測定
        '
        Me.chk特別対応_モニター測定.Name = "chk特別対応_モニター測定"
        Me.chk特別対応_モニター測定.AutoSize = True
        Me.chk特別対応_モニター測定.Location = New System.Drawing.Point(10, 660)
        Me.chk特別対応_モニター測定.Text = "特別対応_モニター測定"
        Me.chk特別対応_モニター測定.Tag = "特別対応_モニター測定,bit"
        '
        'chk特別対応_褥瘡の処置
        '
        Me.chk特別対応_褥瘡の処置.Name = "chk特別対応_褥瘡の処置"
        Me.chk特別対応_褥瘡の処置.AutoSize = True
        Me.chk特別対応_褥瘡の処置.Location = New System.Drawing.Point(490, 660)
        Me.chk特別対応_褥瘡の処置.Text = "特別対応_褥瘡の処置"
        Me.chk特別対応_褥瘡の処置.Tag = "特別対応_褥瘡の処置,bit"
        '
        'chk失禁対応_カテーテル
        '
        Me.chk失禁対応_カテーテル.Name = "chk失禁対応_カテーテル"
        Me.chk失禁対応_カテーテル.AutoSize = True
        Me.chk失禁対応_カテーテル.Location = New System.Drawing.Point(10, 686)
        Me.chk失禁対応_カテーテル.Text = "失禁対応_カテーテル"
        Me.chk失禁対応_カテーテル.Tag = "失禁対応_カテーテル,bit"
        '
        'lbltxt寝たきり度
        '
        Me.lbltxt寝たきり度.AutoSize = True
        Me.lbltxt寝たきり度.Location = New System.Drawing.Point(490, 689)
        Me.lbltxt寝たきり度.Name = "lbltxt寝たきり度"
        Me.lbltxt寝たきり度.Text = "寝たきり度"
        '
        'txt寝たきり度
        '
        Me.txt寝たきり度.Name = "txt寝たきり度"
        Me.txt寝たきり度.Location = New System.Drawing.Point(660, 686)
        Me.txt寝たきり度.Size = New System.Drawing.Size(290, 19)
        Me.txt寝たきり度.Tag = "寝たきり度,varchar"
        '
        'lbltxt認知症自立度
        '
        Me.lbltxt認知症自立度.AutoSize = True
        Me.lbltxt認知症自立度.Location = New System.Drawing.Point(10, 715)
        Me.lbltxt認知症自立度.Name = "lbltxt認知症自立度"
        Me.lbltxt認知症自立度.Text = "認知症自立度"
        '
        'txt認知症自立度
        '
        Me.txt認知症自立度.Name = "txt認知症自立度"
        Me.txt認知症自立度.Location = New System.Drawing.Point(180, 712)
        Me.txt認知症自立度.Size = New System.Drawing.Size(290, 19)
        Me.txt認知症自立度.Tag = "認知症自立度,varchar"
        '
        'lbltxt短期記憶
        '
        Me.lbltxt短期記憶.AutoSize = True
        Me.lbltxt短期記憶.Location = New System.Drawing.Point(490, 715)
        Me.lbltxt短期記憶.Name = "lbltxt短期記憶"
        Me.lbltxt短期記憶.Text = "短期記憶"
        '
        'txt短期記憶
        '
        Me.txt短期記憶.Name = "txt短期記憶"
        Me.txt短期記憶.Location = New System.Drawing.Point(660, 712)
        Me.txt短期記憶.Size = New System.Drawing.Size(290, 19)
        Me.txt短期記憶.Tag = "短期記憶,varchar"
        '
        'lbltxt認知能力
        '
        Me.lbltxt認知能力.AutoSize = True
        Me.lbltxt認知能力.Location = New System.Drawing.Point(10, 741)
        Me.lbltxt認知能力.Name = "lbltxt認知能力"
        Me.lbltxt認知能力.Text = "認知能力"
        '
        'txt認知能力
        '
        Me.txt認知能力.Name = "txt認知能力"
        Me.txt認知能力.Location = New System.Drawing.Point(180, 738)
        Me.txt認知能力.Size = New System.Drawing.Size(290, 19)
        Me.txt認知能力.Tag = "認知能力,varchar"
        '
        'lbltxt伝達能力
        '
        Me.lbltxt伝達能力.AutoSize = True
        Me.lbltxt伝達能力.Location = New System.Drawing.Point(490, 741)
        Me.lbltxt伝達能力.Name = "lbltxt伝達能力"
        Me.lbltxt伝達能力.Text = "伝達能力"
        '
        'txt伝達能力
        '
        Me.txt伝達能力.Name = "txt伝達能力"
        Me.txt伝達能力.Location = New System.Drawing.Point(660, 738)
        Me.txt伝達能力.Size = New System.Drawing.Size(290, 19)
        Me.txt伝達能力.Tag = "伝達能力,varchar"
        '
        'lbltxt問題行動_有無
        '
        Me.lbltxt問題行動_有無.AutoSize = True
        Me.lbltxt問題行動_有無.Location = New System.Drawing.Point(10, 767)
        Me.lbltxt問題行動_有無.Name = "lbltxt問題行動_有無"
        Me.lbltxt問題行動_有無.Text = "問題行動_有無"
        '
        'txt問題行動_有無
        '
        Me.txt問題行動_有無.Name = "txt問題行動_有無"
        Me.txt問題行動_有無.Location = New System.Drawing.Point(180, 764)
        Me.txt問題行動_有無.Size = New System.Drawing.Size(290, 19)
        Me.txt問題行動_有無.Tag = "問題行動_有無,varchar"
        '
        'chk問題行動_幻視幻聴
        '
        Me.chk問題行動_幻視幻聴.Name = "chk問題行動_幻視幻聴"
        Me.chk問題行動_幻視幻聴.AutoSize = True
        Me.chk問題行動_幻視幻聴.Location = New System.Drawing.Point(490, 764)
        Me.chk問題行動_幻視幻聴.Text = "問題行動_幻視幻聴"
        Me.chk問題行動_幻視幻聴.Tag = "問題行動_幻視幻聴,bit"
        '
        'chk問題行動_妄想
        '
        Me.chk問題行動_妄想.Name = "chk問題行動_妄想"
        Me.chk問題行動_妄想.AutoSize = True
        Me.chk問題行動_妄想.Location = New System.Drawing.Point(10, 790)
        Me.chk問題行動_妄想.Text = "問題行動_妄想"
        Me.chk問題行動_妄想.Tag = "問題行動_妄想,bit"
        '
        'chk問題行動_昼夜逆転
        '
        Me.chk問題行動_昼夜逆転.Name = "chk問題行動_昼夜逆転"
        Me.chk問題行動_昼夜逆転.AutoSize = True
        Me.chk問題行動_昼夜逆転.Location = New System.Drawing.Point(490, 790)
        Me.chk問題行動_昼夜逆転.Text = "問題行動_昼夜逆転"
        Me.chk問題行動_昼夜逆転.Tag = "問題行動_昼夜逆転,bit"
        '
        'chk問題行動_暴言
        '
        Me.chk問題行動_暴言.Name = "chk問題行動_暴言"
        Me.chk問題行動_暴言.AutoSize = True
        Me.chk問題行動_暴言.Location = New System.Drawing.Point(10, 816)
        Me.chk問題行動_暴言.Text = "問題行動_暴言"
        Me.chk問題行動_暴言.Tag = "問題行動_暴言,bit"
        '
        'chk問題行動_暴行
        '
        Me.chk問題行動_暴行.Name = "chk問題行動_暴行"
        Me.chk問題行動_暴行.AutoSize = True
        Me.chk問題行動_暴行.Location = New System.Drawing.Point(490, 816)
        Me.chk問題行動_暴行.Text = "問題行動_暴行"
        Me.chk問題行動_暴行.Tag = "問題行動_暴行,bit"
        '
        'chk問題行動_介護への抵抗
        '
        Me.chk問題行動_介護への抵抗.Name = "chk問題行動_介護への抵抗"
        Me.chk問題行動_介護への抵抗.AutoSize = True
        Me.chk問題行動_介護への抵抗.Location = New System.Drawing.Point(10, 842)
        Me.chk問題行動_介護への抵抗.Text = "問題行動_介護への抵抗"
        Me.chk問題行動_介護への抵抗.Tag = "問題行動_介護への抵抗,bit"
        '
        'chk問題行動_徘徊
        '
        Me.chk問題行動_徘徊.Name = "chk問題行動_徘徊"
        Me.chk問題行動_徘徊.AutoSize = True
        Me.chk問題行動_徘徊.Location = New System.Drawing.Point(490, 842)
        Me.chk問題行動_徘徊.Text = "問題行動_徘徊"
        Me.chk問題行動_徘徊.Tag = "問題行動_徘徊,bit"
        '
        'chk問題行動_火の不始末
        '
        Me.chk問題行動_火の不始末.Name = "chk問題行動_火の不始末"
        Me.chk問題行動_火の不始末.AutoSize = True
        Me.chk問題行動_火の不始末.Location = New System.Drawing.Point(10, 868)
        Me.chk問題行動_火の不始末.Text = "問題行動_火の不始末"
        Me.chk問題行動_火の不始末.Tag = "問題行動_火の不始末,bit"
        '
        'chk問題行動_不潔行為
        '
        Me.chk問題行動_不潔行為.Name = "chk問題行動_不潔行為"
        Me.chk問題行動_不潔行為.AutoSize = True
        Me.chk問題行動_不潔行為.Location = New System.Drawing.Point(490, 868)
        Me.chk問題行動_不潔行為.Text = "問題行動_不潔行為"
        Me.chk問題行動_不潔行為.Tag = "問題行動_不潔行為,bit"
        '
        'chk問題行動_異食行動
        '
        Me.chk問題行動_異食行動.Name = "chk問題行動_異食行動"
        Me.chk問題行動_異食行動.AutoSize = True
        Me.chk問題行動_異食行動.Location = New System.Drawing.Point(10, 894)
        Me.chk問題行動_異食行動.Text = "問題行動_異食行動"
        Me.chk問題行動_異食行動.Tag = "問題行動_異食行動,bit"
        '
        'chk問題行動_性的問題行動
        '
        Me.chk問題行動_性的問題行動.Name = "chk問題行動_性的問題行動"
        Me.chk問題行動_性的問題行動.AutoSize = True
        Me.chk問題行動_性的問題行動.Location = New System.Drawing.Point(490, 894)
        Me.chk問題行動_性的問題行動.Text = "問題行動_性的問題行動"
        Me.chk問題行動_性的問題行動.Tag = "問題行動_性的問題行動,bit"
        '
        'chk問題行動_その他
        '
        Me.chk問題行動_その他.Name = "chk問題行動_その他"
        Me.chk問題行動_その他.AutoSize = True
        Me.chk問題行動_その他.Location = New System.Drawing.Point(10, 920)
        Me.chk問題行動_その他.Text = "問題行動_その他"
        Me.chk問題行動_その他.Tag = "問題行動_その他,bit"
        '
        'lbltxt問題行動_その他_内容
        '
        Me.lbltxt問題行動_その他_内容.AutoSize = True
        Me.lbltxt問題行動_その他_内容.Location = New System.Drawing.Point(490, 923)
        Me.lbltxt問題行動_その他_内容.Name = "lbltxt問題行動_その他_内容"
        Me.lbltxt問題行動_その他_内容.Text = "問題行動_その他_内容"
        '
        'txt問題行動_その他_内容
        '
        Me.txt問題行動_その他_内容.Name = "txt問題行動_その他_内容"
        Me.txt問題行動_その他_内容.Location = New System.Drawing.Point(660, 920)
        Me.txt問題行動_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt問題行動_その他_内容.Tag = "問題行動_その他_内容,varchar"
        '
        'lbltxt精神神経症状の有無
        '
        Me.lbltxt精神神経症状の有無.AutoSize = True
        Me.lbltxt精神神経症状の有無.Location = New System.Drawing.Point(10, 949)
        Me.lbltxt精神神経症状の有無.Name = "lbltxt精神神経症状の有無"
        Me.lbltxt精神神経症状の有無.Text = "精神神経症状の有無"
        '
        'txt精神神経症状の有無
        '
        Me.txt精神神経症状の有無.Name = "txt精神神経症状の有無"
        Me.txt精神神経症状の有無.Location = New System.Drawing.Point(180, 946)
        Me.txt精神神経症状の有無.Size = New System.Drawing.Size(290, 19)
        Me.txt精神神経症状の有無.Tag = "精神神経症状の有無,varchar"
        '
        'lbltxt精神神経症状名
        '
        Me.lbltxt精神神経症状名.AutoSize = True
        Me.lbltxt精神神経症状名.Location = New System.Drawing.Point(490, 949)
        Me.lbltxt精神神経症状名.Name = "lbltxt精神神経症状名"
        Me.lbltxt精神神経症状名.Text = "精神神経症状名"
        '
        'txt精神神経症状名
        '
        Me.txt精神神経症状名.Name = "txt精神神経症状名"
        Me.txt精神神経症状名.Location = New System.Drawing.Point(660, 946)
        Me.txt精神神経症状名.Size = New System.Drawing.Size(290, 19)
        Me.txt精神神経症状名.Tag = "精神神経症状名,varchar"
        '
        'lbltxt精神神経症状_受診の有無
        '
        Me.lbltxt精神神経症状_受診の有無.AutoSize = True
        Me.lbltxt精神神経症状_受診の有無.Location = New System.Drawing.Point(10, 975)
        Me.lbltxt精神神経症状_受診の有無.Name = "lbltxt精神神経症状_受診の有無"
        Me.lbltxt精神神経症状_受診の有無.Text = "精神神経症状_受診の有無"
        '
        'txt精神神経症状_受診の有無
        '
        Me.txt精神神経症状_受診の有無.Name = "txt精神神経症状_受診の有無"
        Me.txt精神神経症状_受診の有無.Location = New System.Drawing.Point(180, 972)
        Me.txt精神神経症状_受診の有無.Size = New System.Drawing.Size(290, 19)
        Me.txt精神神経症状_受診の有無.Tag = "精神神経症状_受診の有無,varchar"
        '
        'lbltxt精神神経症状_専門医
        '
        Me.lbltxt精神神経症状_専門医.AutoSize = True
        Me.lbltxt精神神経症状_専門医.Location = New System.Drawing.Point(490, 975)
        Me.lbltxt精神神経症状_専門医.Name = "lbltxt精神神経症状_専門医"
        Me.lbltxt精神神経症状_専門医.Text = "精神神経症状_専門医"
        '
        'txt精神神経症状_専門医
        '
        Me.txt精神神経症状_専門医.Name = "txt精神神経症状_専門医"
        Me.txt精神神経症状_専門医.Location = New System.Drawing.Point(660, 972)
        Me.txt精神神経症状_専門医.Size = New System.Drawing.Size(290, 19)
        Me.txt精神神経症状_専門医.Tag = "精神神経症状_専門医,varchar"
        '
        'lbltxt利き腕
        '
        Me.lbltxt利き腕.AutoSize = True
        Me.lbltxt利き腕.Location = New System.Drawing.Point(10, 1001)
        Me.lbltxt利き腕.Name = "lbltxt利き腕"
        Me.lbltxt利き腕.Text = "利き腕"
        '
        'txt利き腕
        '
        Me.txt利き腕.Name = "txt利き腕"
        Me.txt利き腕.Location = New System.Drawing.Point(180, 998)
        Me.txt利き腕.Size = New System.Drawing.Size(290, 19)
        Me.txt利き腕.Tag = "利き腕,varchar"
        '
        'lbltxt体重
        '
        Me.lbltxt体重.AutoSize = True
        Me.lbltxt体重.Location = New System.Drawing.Point(490, 1001)
        Me.lbltxt体重.Name = "lbltxt体重"
        Me.lbltxt体重.Text = "体重"
        '
        'txt体重
        '
        Me.txt体重.Name = "txt体重"
        Me.txt体重.Location = New System.Drawing.Point(660, 998)
        Me.txt体重.Size = New System.Drawing.Size(290, 19)
        Me.txt体重.Tag = "体重,varchar"
        '
        'lbltxt身長
        '
        Me.lbltxt身長.AutoSize = True
        Me.lbltxt身長.Location = New System.Drawing.Point(10, 1027)
        Me.lbltxt身長.Name = "lbltxt身長"
        Me.lbltxt身長.Text = "身長"
        '
        'txt身長
        '
        Me.txt身長.Name = "txt身長"
        Me.txt身長.Location = New System.Drawing.Point(180, 1024)
        Me.txt身長.Size = New System.Drawing.Size(290, 19)
        Me.txt身長.Tag = "身長,varchar"
        '
        'lbltxt体重の変化
        '
        Me.lbltxt体重の変化.AutoSize = True
        Me.lbltxt体重の変化.Location = New System.Drawing.Point(490, 1027)
        Me.lbltxt体重の変化.Name = "lbltxt体重の変化"
        Me.lbltxt体重の変化.Text = "体重の変化"
        '
        'txt体重の変化
        '
        Me.txt体重の変化.Name = "txt体重の変化"
        Me.txt体重の変化.Location = New System.Drawing.Point(660, 1024)
        Me.txt体重の変化.Size = New System.Drawing.Size(290, 19)
        Me.txt体重の変化.Tag = "体重の変化,varchar"
        '
        'chk身体状態_四肢欠損
        '
        Me.chk身体状態_四肢欠損.Name = "chk身体状態_四肢欠損"
        Me.chk身体状態_四肢欠損.AutoSize = True
        Me.chk身体状態_四肢欠損.Location = New System.Drawing.Point(10, 1050)
        Me.chk身体状態_四肢欠損.Text = "身体状態_四肢欠損"
        Me.chk身体状態_四肢欠損.Tag = "身体状態_四肢欠損,bit"
        '
        'lbltxt身体状態_四肢欠損_部位
        '
        Me.lbltxt身体状態_四肢欠損_部位.AutoSize = True
        Me.lbltxt身体状態_四肢欠損_部位.Location = New System.Drawing.Point(490, 1053)
        Me.lbltxt身体状態_四肢欠損_部位.Name = "lbltxt身体状態_四肢欠損_部位"
        Me.lbltxt身体状態_四肢欠損_部位.Text = "身体状態_四肢欠損_部位"
        '
        'txt身体状態_四肢欠損_部位
        '
        Me.txt身体状態_四肢欠損_部位.Name = "txt身体状態_四肢欠損_部位"
        Me.txt身体状態_四肢欠損_部位.Location = New System.Drawing.Point(660, 1050)
        Me.txt身体状態_四肢欠損_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_四肢欠損_部位.Tag = "身体状態_四肢欠損_部位,varchar"
        '
        'chk身体状態_麻痺
        '
        Me.chk身体状態_麻痺.Name = "chk身体状態_麻痺"
        Me.chk身体状態_麻痺.AutoSize = True
        Me.chk身体状態_麻痺.Location = New System.Drawing.Point(10, 1076)
        Me.chk身体状態_麻痺.Text = "身体状態_麻痺"
        Me.chk身体状態_麻痺.Tag = "身体状態_麻痺,bit"
        '
        'chk身体状態_麻痺_右上肢
        '
        Me.chk身体状態_麻痺_右上肢.Name = "chk身体状態_麻痺_右上肢"
        Me.chk身体状態_麻痺_右上肢.AutoSize = True
        Me.chk身体状態_麻痺_右上肢.Location = New System.Drawing.Point(490, 1076)
        Me.chk身体状態_麻痺_右上肢.Text = "身体状態_麻痺_右上肢"
        Me.chk身体状態_麻痺_右上肢.Tag = "身体状態_麻痺_右上肢,bit"
        '
        'lbltxt身体状態_麻痺_右上肢_程度
        '
        Me.lbltxt身体状態_麻痺_右上肢_程度.AutoSize = True
        Me.lbltxt身体状態_麻痺_右上肢_程度.Location = New System.Drawing.Point(10, 1105)
        Me.lbltxt身体状態_麻痺_右上肢_程度.Name = "lbltxt身体状態_麻痺_右上肢_程度"
        Me.lbltxt身体状態_麻痺_右上肢_程度.Text = "身体状態_麻痺_右上肢_程度"
        '
        'txt身体状態_麻痺_右上肢_程度
        '
        Me.txt身体状態_麻痺_右上肢_程度.Name = "txt身体状態_麻痺_右上肢_程度"
        Me.txt身体状態_麻痺_右上肢_程度.Location = New System.Drawing.Point(180, 1102)
        Me.txt身体状態_麻痺_右上肢_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_麻痺_右上肢_程度.Tag = "身体状態_麻痺_右上肢_程度,varchar"
        '
        'chk身体状態_麻痺_左上肢
        '
        Me.chk身体状態_麻痺_左上肢.Name = "chk身体状態_麻痺_左上肢"
        Me.chk身体状態_麻痺_左上肢.AutoSize = True
        Me.chk身体状態_麻痺_左上肢.Location = New System.Drawing.Point(490, 1102)
        Me.chk身体状態_麻痺_左上肢.Text = "身体状態_麻痺_左上肢"
        Me.chk身体状態_麻痺_左上肢.Tag = "身体状態_麻痺_左上肢,bit"
        '
        'lbltxt身体状態_麻痺_左上肢_程度
        '
        Me.lbltxt身体状態_麻痺_左上肢_程度.AutoSize = True
        Me.lbltxt身体状態_麻痺_左上肢_程度.Location = New System.Drawing.Point(10, 1131)
        Me.lbltxt身体状態_麻痺_左上肢_程度.Name = "lbltxt身体状態_麻痺_左上肢_程度"
        Me.lbltxt身体状態_麻痺_左上肢_程度.Text = "身体状態_麻痺_左上肢_程度"
        '
        'txt身体状態_麻痺_左上肢_程度
        '
        Me.txt身体状態_麻痺_左上肢_程度.Name = "txt身体状態_麻痺_左上肢_程度"
        Me.txt身体状態_麻痺_左上肢_程度.Location = New System.Drawing.Point(180, 1128)
        Me.txt身体状態_麻痺_左上肢_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_麻痺_左上肢_程度.Tag = "身体状態_麻痺_左上肢_程度,varchar"
        '
        'chk身体状態_麻痺_右下肢
        '
        Me.chk身体状態_麻痺_右下肢.Name = "chk身体状態_麻痺_右下肢"
        Me.chk身体状態_麻痺_右下肢.AutoSize = True
        Me.chk身体状態_麻痺_右下肢.Location = New System.Drawing.Point(490, 1128)
        Me.chk身体状態_麻痺_右下肢.Text = "身体状態_麻痺_右下肢"
        Me.chk身体状態_麻痺_右下肢.Tag = "身体状態_麻痺_右下肢,bit"
        '
        'lbltxt身体状態_麻痺_右下肢_程度
        '
        Me.lbltxt身体状態_麻痺_右下肢_程度.AutoSize = True
        Me.lbltxt身体状態_麻痺_右下肢_程度.Location = New System.Drawing.Point(10, 1157)
        Me.lbltxt身体状態_麻痺_右下肢_程度.Name = "lbltxt身体状態_麻痺_右下肢_程度"
        Me.lbltxt身体状態_麻痺_右下肢_程度.Text = "身体状態_麻痺_右下肢_程度"
        '
        'txt身体状態_麻痺_右下肢_程度
        '
        Me.txt身体状態_麻痺_右下肢_程度.Name = "txt身体状態_麻痺_右下肢_程度"
        Me.txt身体状態_麻痺_右下肢_程度.Location = New System.Drawing.Point(180, 1154)
        Me.txt身体状態_麻痺_右下肢_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_麻痺_右下肢_程度.Tag = "身体状態_麻痺_右下肢_程度,varchar"
        '
        'chk身体状態_麻痺_左下肢
        '
        Me.chk身体状態_麻痺_左下肢.Name = "chk身体状態_麻痺_左下肢"
        Me.chk身体状態_麻痺_左下肢.AutoSize = True
        Me.chk身体状態_麻痺_左下肢.Location = New System.Drawing.Point(490, 1154)
        Me.chk身体状態_麻痺_左下肢.Text = "身体状態_麻痺_左下肢"
        Me.chk身体状態_麻痺_左下肢.Tag = "身体状態_麻痺_左下肢,bit"
        '
        'lbltxt身体状態_麻痺_左下肢_程度
        '
        Me.lbltxt身体状態_麻痺_左下肢_程度.AutoSize = True
        Me.lbltxt身体状態_麻痺_左下肢_程度.Location = New System.Drawing.Point(10, 1183)
        Me.lbltxt身体状態_麻痺_左下肢_程度.Name = "lbltxt身体状態_麻痺_左下肢_程度"
        Me.lbltxt身体状態_麻痺_左下肢_程度.Text = "身体状態_麻痺_左下肢_程度"
        '
        'txt身体状態_麻痺_左下肢_程度
        '
        Me.txt身体状態_麻痺_左下肢_程度.Name = "txt身体状態_麻痺_左下肢_程度"
        Me.txt身体状態_麻痺_左下肢_程度.Location = New System.Drawing.Point(180, 1180)
        Me.txt身体状態_麻痺_左下肢_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_麻痺_左下肢_程度.Tag = "身体状態_麻痺_左下肢_程度,varchar"
        '
        'chk身体状態_麻痺_その他
        '
        Me.chk身体状態_麻痺_その他.Name = "chk身体状態_麻痺_その他"
        Me.chk身体状態_麻痺_その他.AutoSize = True
        Me.chk身体状態_麻痺_その他.Location = New System.Drawing.Point(490, 1180)
        Me.chk身体状態_麻痺_その他.Text = "身体状態_麻痺_その他"
        Me.chk身体状態_麻痺_その他.Tag = "身体状態_麻痺_その他,bit"
        '
        'lbltxt身体状態_麻痺_その他_部位
        '
        Me.lbltxt身体状態_麻痺_その他_部位.AutoSize = True
        Me.lbltxt身体状態_麻痺_その他_部位.Location = New System.Drawing.Point(10, 1209)
        Me.lbltxt身体状態_麻痺_その他_部位.Name = "lbltxt身体状態_麻痺_その他_部位"
        Me.lbltxt身体状態_麻痺_その他_部位.Text = "身体状態_麻痺_その他_部位"
        '
        'txt身体状態_麻痺_その他_部位
        '
        Me.txt身体状態_麻痺_その他_部位.Name = "txt身体状態_麻痺_その他_部位"
        Me.txt身体状態_麻痺_その他_部位.Location = New System.Drawing.Point(180, 1206)
        Me.txt身体状態_麻痺_その他_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_麻痺_その他_部位.Tag = "身体状態_麻痺_その他_部位,varchar"
        '
        'lbltxt身体状態_麻痺_その他_程度
        '
        Me.lbltxt身体状態_麻痺_その他_程度.AutoSize = True
        Me.lbltxt身体状態_麻痺_その他_程度.Location = New System.Drawing.Point(490, 1209)
        Me.lbltxt身体状態_麻痺_その他_程度.Name = "lbltxt身体状態_麻痺_その他_程度"
        Me.lbltxt身体状態_麻痺_その他_程度.Text = "身体状態_麻痺_その他_程度"
        '
        'txt身体状態_麻痺_その他_程度
        '
        Me.txt身体状態_麻痺_その他_程度.Name = "txt身体状態_麻痺_その他_程度"
        Me.txt身体状態_麻痺_その他_程度.Location = New System.Drawing.Point(660, 1206)
        Me.txt身体状態_麻痺_その他_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_麻痺_その他_程度.Tag = "身体状態_麻痺_その他_程度,varchar"
        '
        'chk身体状態_筋力低下
        '
        Me.chk身体状態_筋力低下.Name = "chk身体状態_筋力低下"
        Me.chk身体状態_筋力低下.AutoSize = True
        Me.chk身体状態_筋力低下.Location = New System.Drawing.Point(10, 1232)
        Me.chk身体状態_筋力低下.Text = "身体状態_筋力低下"
        Me.chk身体状態_筋力低下.Tag = "身体状態_筋力低下,bit"
        '
        'lbltxt身体状態_筋力低下_部位
        '
        Me.lbltxt身体状態_筋力低下_部位.AutoSize = True
        Me.lbltxt身体状態_筋力低下_部位.Location = New System.Drawing.Point(490, 1235)
        Me.lbltxt身体状態_筋力低下_部位.Name = "lbltxt身体状態_筋力低下_部位"
        Me.lbltxt身体状態_筋力低下_部位.Text = "身体状態_筋力低下_部位"
        '
        'txt身体状態_筋力低下_部位
        '
        Me.txt身体状態_筋力低下_部位.Name = "txt身体状態_筋力低下_部位"
        Me.txt身体状態_筋力低下_部位.Location = New System.Drawing.Point(660, 1232)
        Me.txt身体状態_筋力低下_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_筋力低下_部位.Tag = "身体状態_筋力低下_部位,varchar"
        '
        'lbltxt身体状態_筋力低下_程度
        '
        Me.lbltxt身体状態_筋力低下_程度.AutoSize = True
        Me.lbltxt身体状態_筋力低下_程度.Location = New System.Drawing.Point(10, 1261)
        Me.lbltxt身体状態_筋力低下_程度.Name = "lbltxt身体状態_筋力低下_程度"
        Me.lbltxt身体状態_筋力低下_程度.Text = "身体状態_筋力低下_程度"
        '
        'txt身体状態_筋力低下_程度
        '
        Me.txt身体状態_筋力低下_程度.Name = "txt身体状態_筋力低下_程度"
        Me.txt身体状態_筋力低下_程度.Location = New System.Drawing.Point(180, 1258)
        Me.txt身体状態_筋力低下_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_筋力低下_程度.Tag = "身体状態_筋力低下_程度,varchar"
        '
        'chk身体状態_褥瘡
        '
        Me.chk身体状態_褥瘡.Name = "chk身体状態_褥瘡"
        Me.chk身体状態_褥瘡.AutoSize = True
        Me.chk身体状態_褥瘡.Location = New System.Drawing.Point(490, 1258)
        Me.chk身体状態_褥瘡.Text = "身体状態_褥瘡"
        Me.chk身体状態_褥瘡.Tag = "身体状態_褥瘡,bit"
        '
        'lbltxt身体状態_褥瘡_部位
        '
        Me.lbltxt身体状態_褥瘡_部位.AutoSize = True
        Me.lbltxt身体状態_褥瘡_部位.Location = New System.Drawing.Point(10, 1287)
        Me.lbltxt身体状態_褥瘡_部位.Name = "lbltxt身体状態_褥瘡_部位"
        Me.lbltxt身体状態_褥瘡_部位.Text = "身体状態_褥瘡_部位"
        '
        'txt身体状態_褥瘡_部位
        '
        Me.txt身体状態_褥瘡_部位.Name = "txt身体状態_褥瘡_部位"
        Me.txt身体状態_褥瘡_部位.Location = New System.Drawing.Point(180, 1284)
        Me.txt身体状態_褥瘡_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_褥瘡_部位.Tag = "身体状態_褥瘡_部位,varchar"
        '
        'lbltxt身体状態_褥瘡_程度
        '
        Me.lbltxt身体状態_褥瘡_程度.AutoSize = True
        Me.lbltxt身体状態_褥瘡_程度.Location = New System.Drawing.Point(490, 1287)
        Me.lbltxt身体状態_褥瘡_程度.Name = "lbltxt身体状態_褥瘡_程度"
        Me.lbltxt身体状態_褥瘡_程度.Text = "身体状態_褥瘡_程度"
        '
        'txt身体状態_褥瘡_程度
        '
        Me.txt身体状態_褥瘡_程度.Name = "txt身体状態_褥瘡_程度"
        Me.txt身体状態_褥瘡_程度.Location = New System.Drawing.Point(660, 1284)
        Me.txt身体状態_褥瘡_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_褥瘡_程度.Tag = "身体状態_褥瘡_程度,varchar"
        '
        'chk身体状態_皮膚疾患
        '
        Me.chk身体状態_皮膚疾患.Name = "chk身体状態_皮膚疾患"
        Me.chk身体状態_皮膚疾患.AutoSize = True
        Me.chk身体状態_皮膚疾患.Location = New System.Drawing.Point(10, 1310)
        Me.chk身体状態_皮膚疾患.Text = "身体状態_皮膚疾患"
        Me.chk身体状態_皮膚疾患.Tag = "身体状態_皮膚疾患,bit"
        '
        'lbltxt身体状態_皮膚疾患_部位
        '
        Me.lbltxt身体状態_皮膚疾患_部位.AutoSize = True
        Me.lbltxt身体状態_皮膚疾患_部位.Location = New System.Drawing.Point(490, 1313)
        Me.lbltxt身体状態_皮膚疾患_部位.Name = "lbltxt身体状態_皮膚疾患_部位"
        Me.lbltxt身体状態_皮膚疾患_部位.Text = "身体状態_皮膚疾患_部位"
        '
        'txt身体状態_皮膚疾患_部位
        '
        Me.txt身体状態_皮膚疾患_部位.Name = "txt身体状態_皮膚疾患_部位"
        Me.txt身体状態_皮膚疾患_部位.Location = New System.Drawing.Point(660, 1310)
        Me.txt身体状態_皮膚疾患_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_皮膚疾患_部位.Tag = "身体状態_皮膚疾患_部位,varchar"
        '
        'lbltxt身体状態_皮膚疾患_程度
        '
        Me.lbltxt身体状態_皮膚疾患_程度.AutoSize = True
        Me.lbltxt身体状態_皮膚疾患_程度.Location = New System.Drawing.Point(10, 1339)
        Me.lbltxt身体状態_皮膚疾患_程度.Name = "lbltxt身体状態_皮膚疾患_程度"
        Me.lbltxt身体状態_皮膚疾患_程度.Text = "身体状態_皮膚疾患_程度"
        '
        'txt身体状態_皮膚疾患_程度
        '
        Me.txt身体状態_皮膚疾患_程度.Name = "txt身体状態_皮膚疾患_程度"
        Me.txt身体状態_皮膚疾患_程度.Location = New System.Drawing.Point(180, 1336)
        Me.txt身体状態_皮膚疾患_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_皮膚疾患_程度.Tag = "身体状態_皮膚疾患_程度,varchar"
        '
        'chk身体状態_関節拘縮
        '
        Me.chk身体状態_関節拘縮.Name = "chk身体状態_関節拘縮"
        Me.chk身体状態_関節拘縮.AutoSize = True
        Me.chk身体状態_関節拘縮.Location = New System.Drawing.Point(490, 1336)
        Me.chk身体状態_関節拘縮.Text = "身体状態_関節拘縮"
        Me.chk身体状態_関節拘縮.Tag = "身体状態_関節拘縮,bit"
        '
        'lbltxt身体状態_関節拘縮_部位
        '
        Me.lbltxt身体状態_関節拘縮_部位.AutoSize = True
        Me.lbltxt身体状態_関節拘縮_部位.Location = New System.Drawing.Point(10, 1365)
        Me.lbltxt身体状態_関節拘縮_部位.Name = "lbltxt身体状態_関節拘縮_部位"
        Me.lbltxt身体状態_関節拘縮_部位.Text = "身体状態_関節拘縮_部位"
        '
        'txt身体状態_関節拘縮_部位
        '
        Me.txt身体状態_関節拘縮_部位.Name = "txt身体状態_関節拘縮_部位"
        Me.txt身体状態_関節拘縮_部位.Location = New System.Drawing.Point(180, 1362)
        Me.txt身体状態_関節拘縮_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_関節拘縮_部位.Tag = "身体状態_関節拘縮_部位,varchar"
        '
        'lbltxt身体状態_関節拘縮_程度
        '
        Me.lbltxt身体状態_関節拘縮_程度.AutoSize = True
        Me.lbltxt身体状態_関節拘縮_程度.Location = New System.Drawing.Point(490, 1365)
        Me.lbltxt身体状態_関節拘縮_程度.Name = "lbltxt身体状態_関節拘縮_程度"
        Me.lbltxt身体状態_関節拘縮_程度.Text = "身体状態_関節拘縮_程度"
        '
        'txt身体状態_関節拘縮_程度
        '
        Me.txt身体状態_関節拘縮_程度.Name = "txt身体状態_関節拘縮_程度"
        Me.txt身体状態_関節拘縮_程度.Location = New System.Drawing.Point(660, 1362)
        Me.txt身体状態_関節拘縮_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_関節拘縮_程度.Tag = "身体状態_関節拘縮_程度,varchar"
        '
        'chk身体状態_関節痛み
        '
        Me.chk身体状態_関節痛み.Name = "chk身体状態_関節痛み"
        Me.chk身体状態_関節痛み.AutoSize = True
        Me.chk身体状態_関節痛み.Location = New System.Drawing.Point(10, 1388)
        Me.chk身体状態_関節痛み.Text = "身体状態_関節痛み"
        Me.chk身体状態_関節痛み.Tag = "身体状態_関節痛み,bit"
        '
        'lbltxt身体状態_関節痛み_部位
        '
        Me.lbltxt身体状態_関節痛み_部位.AutoSize = True
        Me.lbltxt身体状態_関節痛み_部位.Location = New System.Drawing.Point(490, 1391)
        Me.lbltxt身体状態_関節痛み_部位.Name = "lbltxt身体状態_関節痛み_部位"
        Me.lbltxt身体状態_関節痛み_部位.Text = "身体状態_関節痛み_部位"
        '
        'txt身体状態_関節痛み_部位
        '
        Me.txt身体状態_関節痛み_部位.Name = "txt身体状態_関節痛み_部位"
        Me.txt身体状態_関節痛み_部位.Location = New System.Drawing.Point(660, 1388)
        Me.txt身体状態_関節痛み_部位.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_関節痛み_部位.Tag = "身体状態_関節痛み_部位,varchar"
        '
        'lbltxt身体状態_関節痛み_程度
        '
        Me.lbltxt身体状態_関節痛み_程度.AutoSize = True
        Me.lbltxt身体状態_関節痛み_程度.Location = New System.Drawing.Point(10, 1417)
        Me.lbltxt身体状態_関節痛み_程度.Name = "lbltxt身体状態_関節痛み_程度"
        Me.lbltxt身体状態_関節痛み_程度.Text = "身体状態_関節痛み_程度"
        '
        'txt身体状態_関節痛み_程度
        '
        Me.txt身体状態_関節痛み_程度.Name = "txt身体状態_関節痛み_程度"
        Me.txt身体状態_関節痛み_程度.Location = New System.Drawing.Point(180, 1414)
        Me.txt身体状態_関節痛み_程度.Size = New System.Drawing.Size(290, 19)
        Me.txt身体状態_関節痛み_程度.Tag = "身体状態_関節痛み_程度,varchar"
        '
        'chk身体状態_関節拘縮_肩関節_左
        '
        Me.chk身体状態_関節拘縮_肩関節_左.Name = "chk身体状態_関節拘縮_肩関節_左"
        Me.chk身体状態_関節拘縮_肩関節_左.AutoSize = True
        Me.chk身体状態_関節拘縮_肩関節_左.Location = New System.Drawing.Point(490, 1414)
        Me.chk身体状態_関節拘縮_肩関節_左.Text = "身体状態_関節拘縮_肩関節_左"
        Me.chk身体状態_関節拘縮_肩関節_左.Tag = "身体状態_関節拘縮_肩関節_左,bit"
        '
        'chk身体状態_関節拘縮_肩関節_右
        '
        Me.chk身体状態_関節拘縮_肩関節_右.Name = "chk身体状態_関節拘縮_肩関節_右"
        Me.chk身体状態_関節拘縮_肩関節_右.AutoSize = True
        Me.chk身体状態_関節拘縮_肩関節_右.Location = New System.Drawing.Point(10, 1440)
        Me.chk身体状態_関節拘縮_肩関節_右.Text = "身体状態_関節拘縮_肩関節_右"
        Me.chk身体状態_関節拘縮_肩関節_右.Tag = "身体状態_関節拘縮_肩関節_右,bit"
        '
        'chk身体状態_関節拘縮_股関節_左
        '
        Me.chk身体状態_関節拘縮_股関節_左.Name = "chk身体状態_関節拘縮_股関節_左"
        Me.chk身体状態_関節拘縮_股関節_左.AutoSize = True
        Me.chk身体状態_関節拘縮_股関節_左.Location = New System.Drawing.Point(490, 1440)
        Me.chk身体状態_関節拘縮_股関節_左.Text = "身体状態_関節拘縮_股関節_左"
        Me.chk身体状態_関節拘縮_股関節_左.Tag = "身体状態_関節拘縮_股関節_左,bit"
        '
        'chk身体状態_関節拘縮_股関節_右
        '
        Me.chk身体状態_関節拘縮_股関節_右.Name = "chk身体状態_関節拘縮_股関節_右"
        Me.chk身体状態_関節拘縮_股関節_右.AutoSize = True
        Me.chk身体状態_関節拘縮_股関節_右.Location = New System.Drawing.Point(10, 1466)
        Me.chk身体状態_関節拘縮_股関節_右.Text = "身体状態_関節拘縮_股関節_右"
        Me.chk身体状態_関節拘縮_股関節_右.Tag = "身体状態_関節拘縮_股関節_右,bit"
        '
        'chk身体状態_関節拘縮_肘関節_左
        '
        Me.chk身体状態_関節拘縮_肘関節_左.Name = "chk身体状態_関節拘縮_肘関節_左"
        Me.chk身体状態_関節拘縮_肘関節_左.AutoSize = True
        Me.chk身体状態_関節拘縮_肘関節_左.Location = New System.Drawing.Point(490, 1466)
        Me.chk身体状態_関節拘縮_肘関節_左.Text = "身体状態_関節拘縮_肘関節_左"
        Me.chk身体状態_関節拘縮_肘関節_左.Tag = "身体状態_関節拘縮_肘関節_左,bit"
        '
        'chk身体状態_関節拘縮_肘関節_右
        '
        Me.chk身体状態_関節拘縮_肘関節_右.Name = "chk身体状態_関節拘縮_肘関節_右"
        Me.chk身体状態_関節拘縮_肘関節_右.AutoSize = True
        Me.chk身体状態_関節拘縮_肘関節_右.Location = New System.Drawing.Point(10, 1492)
        Me.chk身体状態_関節拘縮_肘関節_右.Text = "身体状態_関節拘縮_肘関節_右"
        Me.chk身体状態_関節拘縮_肘関節_右.Tag = "身体状態_関節拘縮_肘関節_右,bit"
        '
        'chk身体状態_関節拘縮_膝関節_左
        '
        Me.chk身体状態_関節拘縮_膝関節_左.Name = "chk身体状態_関節拘縮_膝関節_左"
        Me.chk身体状態_関節拘縮_膝関節_左.AutoSize = True
        Me.chk身体状態_関節拘縮_膝関節_左.Location = New System.Drawing.Point(490, 1492)
        Me.chk身体状態_関節拘縮_膝関節_左.Text = "身体状態_関節拘縮_膝関節_左"
        Me.chk身体状態_関節拘縮_膝関節_左.Tag = "身体状態_関節拘縮_膝関節_左,bit"
        '
        'chk身体状態_関節拘縮_膝関節_右
        '
        Me.chk身体状態_関節拘縮_膝関節_右.Name = "chk身体状態_関節拘縮_膝関節_右"
        Me.chk身体状態_関節拘縮_膝関節_右.AutoSize = True
        Me.chk身体状態_関節拘縮_膝関節_右.Location = New System.Drawing.Point(10, 1518)
        Me.chk身体状態_関節拘縮_膝関節_右.Text = "身体状態_関節拘縮_膝関節_右"
        Me.chk身体状態_関節拘縮_膝関節_右.Tag = "身体状態_関節拘縮_膝関節_右,bit"
        '
        'chk身体状態_失調付随運動
        '
        Me.chk身体状態_失調付随運動.Name = "chk身体状態_失調付随運動"
        Me.chk身体状態_失調付随運動.AutoSize = True
        Me.chk身体状態_失調付随運動.Location = New System.Drawing.Point(490, 1518)
        Me.chk身体状態_失調付随運動.Text = "身体状態_失調付随運動"
        Me.chk身体状態_失調付随運動.Tag = "身体状態_失調付随運動,bit"
        '
        'chk身体状態_失調_上肢_左
        '
        Me.chk身体状態_失調_上肢_左.Name = "chk身体状態_失調_上肢_左"
        Me.chk身体状態_失調_上肢_左.AutoSize = True
        Me.chk身体状態_失調_上肢_左.Location = New System.Drawing.Point(10, 1544)
        Me.chk身体状態_失調_上肢_左.Text = "身体状態_失調_上肢_左"
        Me.chk身体状態_失調_上肢_左.Tag = "身体状態_失調_上肢_左,bit"
        '
        'chk身体状態_失調_上肢_右
        '
        Me.chk身体状態_失調_上肢_右.Name = "chk身体状態_失調_上肢_右"
        Me.chk身体状態_失調_上肢_右.AutoSize = True
        Me.chk身体状態_失調_上肢_右.Location = New System.Drawing.Point(490, 1544)
        Me.chk身体状態_失調_上肢_右.Text = "身体状態_失調_上肢_右"
        Me.chk身体状態_失調_上肢_右.Tag = "身体状態_失調_上肢_右,bit"
        '
        'chk身体状態_失調_下肢_左
        '
        Me.chk身体状態_失調_下肢_左.Name = "chk身体状態_失調_下肢_左"
        Me.chk身体状態_失調_下肢_左.AutoSize = True
        Me.chk身体状態_失調_下肢_左.Location = New System.Drawing.Point(10, 1570)
        Me.chk身体状態_失調_下肢_左.Text = "身体状態_失調_下肢_左"
        Me.chk身体状態_失調_下肢_左.Tag = "身体状態_失調_下肢_左,bit"
        '
        'chk身体状態_失調_下肢_右
        '
        Me.chk身体状態_失調_下肢_右.Name = "chk身体状態_失調_下肢_右"
        Me.chk身体状態_失調_下肢_右.AutoSize = True
        Me.chk身体状態_失調_下肢_右.Location = New System.Drawing.Point(490, 1570)
        Me.chk身体状態_失調_下肢_右.Text = "身体状態_失調_下肢_右"
        Me.chk身体状態_失調_下肢_右.Tag = "身体状態_失調_下肢_右,bit"
        '
        'chk身体状態_失調_体幹_左
        '
        Me.chk身体状態_失調_体幹_左.Name = "chk身体状態_失調_体幹_左"
        Me.chk身体状態_失調_体幹_左.AutoSize = True
        Me.chk身体状態_失調_体幹_左.Location = New System.Drawing.Point(10, 1596)
        Me.chk身体状態_失調_体幹_左.Text = "身体状態_失調_体幹_左"
        Me.chk身体状態_失調_体幹_左.Tag = "身体状態_失調_体幹_左,bit"
        '
        'chk身体状態_失調_体幹_右
        '
        Me.chk身体状態_失調_体幹_右.Name = "chk身体状態_失調_体幹_右"
        Me.chk身体状態_失調_体幹_右.AutoSize = True
        Me.chk身体状態_失調_体幹_右.Location = New System.Drawing.Point(490, 1596)
        Me.chk身体状態_失調_体幹_右.Text = "身体状態_失調_体幹_右"
        Me.chk身体状態_失調_体幹_右.Tag = "身体状態_失調_体幹_右,bit"
        '
        'lbltxt移動_屋外歩行
        '
        Me.lbltxt移動_屋外歩行.AutoSize = True
        Me.lbltxt移動_屋外歩行.Location = New System.Drawing.Point(10, 1625)
        Me.lbltxt移動_屋外歩行.Name = "lbltxt移動_屋外歩行"
        Me.lbltxt移動_屋外歩行.Text = "移動_屋外歩行"
        '
        'txt移動_屋外歩行
        '
        Me.txt移動_屋外歩行.Name = "txt移動_屋外歩行"
        Me.txt移動_屋外歩行.Location = New System.Drawing.Point(180, 1622)
        Me.txt移動_屋外歩行.Size = New System.Drawing.Size(290, 19)
        Me.txt移動_屋外歩行.Tag = "移動_屋外歩行,varchar"
        '
        'lbltxt移動_車いすの使用
        '
        Me.lbltxt移動_車いすの使用.AutoSize = True
        Me.lbltxt移動_車いすの使用.Location = New System.Drawing.Point(490, 1625)
        Me.lbltxt移動_車いすの使用.Name = "lbltxt移動_車いすの使用"
        Me.lbltxt移動_車いすの使用.Text = "移動_車いすの使用"
        '
        'txt移動_車いすの使用
        '
        Me.txt移動_車いすの使用.Name = "txt移動_車いすの使用"
        Me.txt移動_車いすの使用.Location = New System.Drawing.Point(660, 1622)
        Me.txt移動_車いすの使用.Size = New System.Drawing.Size(290, 19)
        Me.txt移動_車いすの使用.Tag = "移動_車いすの使用,varchar"
        '
        'chk移動_装具使用_ない
        '
        Me.chk移動_装具使用_ない.Name = "chk移動_装具使用_ない"
        Me.chk移動_装具使用_ない.AutoSize = True
        Me.chk移動_装具使用_ない.Location = New System.Drawing.Point(10, 1648)
        Me.chk移動_装具使用_ない.Text = "移動_装具使用_ない"
        Me.chk移動_装具使用_ない.Tag = "移動_装具使用_ない,bit"
        '
        'chk移動_装具使用_屋外
        '
        Me.chk移動_装具使用_屋外.Name = "chk移動_装具使用_屋外"
        Me.chk移動_装具使用_屋外.AutoSize = True
        Me.chk移動_装具使用_屋外.Location = New System.Drawing.Point(490, 1648)
        Me.chk移動_装具使用_屋外.Text = "移動_装具使用_屋外"
        Me.chk移動_装具使用_屋外.Tag = "移動_装具使用_屋外,bit"
        '
        'chk移動_装具使用_屋内
        '
        Me.chk移動_装具使用_屋内.Name = "chk移動_装具使用_屋内"
        Me.chk移動_装具使用_屋内.AutoSize = True
        Me.chk移動_装具使用_屋内.Location = New System.Drawing.Point(10, 1674)
        Me.chk移動_装具使用_屋内.Text = "移動_装具使用_屋内"
        Me.chk移動_装具使用_屋内.Tag = "移動_装具使用_屋内,bit"
        '
        'lbltxt栄養_食事行為
        '
        Me.lbltxt栄養_食事行為.AutoSize = True
        Me.lbltxt栄養_食事行為.Location = New System.Drawing.Point(490, 1677)
        Me.lbltxt栄養_食事行為.Name = "lbltxt栄養_食事行為"
        Me.lbltxt栄養_食事行為.Text = "栄養_食事行為"
        '
        'txt栄養_食事行為
        '
        Me.txt栄養_食事行為.Name = "txt栄養_食事行為"
        Me.txt栄養_食事行為.Location = New System.Drawing.Point(660, 1674)
        Me.txt栄養_食事行為.Size = New System.Drawing.Size(290, 19)
        Me.txt栄養_食事行為.Tag = "栄養_食事行為,varchar"
        '
        'lbltxt栄養_栄養状態
        '
        Me.lbltxt栄養_栄養状態.AutoSize = True
        Me.lbltxt栄養_栄養状態.Location = New System.Drawing.Point(10, 1703)
        Me.lbltxt栄養_栄養状態.Name = "lbltxt栄養_栄養状態"
        Me.lbltxt栄養_栄養状態.Text = "栄養_栄養状態"
        '
        'txt栄養_栄養状態
        '
        Me.txt栄養_栄養状態.Name = "txt栄養_栄養状態"
        Me.txt栄養_栄養状態.Location = New System.Drawing.Point(180, 1700)
        Me.txt栄養_栄養状態.Size = New System.Drawing.Size(290, 19)
        Me.txt栄養_栄養状態.Tag = "栄養_栄養状態,varchar"
        '
        'lbltxt栄養_留意点
        '
        Me.lbltxt栄養_留意点.AutoSize = True
        Me.lbltxt栄養_留意点.Location = New System.Drawing.Point(490, 1703)
        Me.lbltxt栄養_留意点.Name = "lbltxt栄養_留意点"
        Me.lbltxt栄養_留意点.Text = "栄養_留意点"
        '
        'txt栄養_留意点
        '
        Me.txt栄養_留意点.Name = "txt栄養_留意点"
        Me.txt栄養_留意点.Location = New System.Drawing.Point(660, 1700)
        Me.txt栄養_留意点.Size = New System.Drawing.Size(290, 19)
        Me.txt栄養_留意点.Tag = "栄養_留意点,varchar"
        '
        'chk対処方針_尿失禁
        '
        Me.chk対処方針_尿失禁.Name = "chk対処方針_尿失禁"
        Me.chk対処方針_尿失禁.AutoSize = True
        Me.chk対処方針_尿失禁.Location = New System.Drawing.Point(10, 1726)
        Me.chk対処方針_尿失禁.Text = "対処方針_尿失禁"
        Me.chk対処方針_尿失禁.Tag = "対処方針_尿失禁,bit"
        '
        'chk対処方針_転倒骨折
        '
        Me.chk対処方針_転倒骨折.Name = "chk対処方針_転倒骨折"
        Me.chk対処方針_転倒骨折.AutoSize = True
        Me.chk対処方針_転倒骨折.Location = New System.Drawing.Point(490, 1726)
        Me.chk対処方針_転倒骨折.Text = "対処方針_転倒骨折"
        Me.chk対処方針_転倒骨折.Tag = "対処方針_転倒骨折,bit"
        '
        'chk対処方針_移動能力低下
        '
        Me.chk対処方針_移動能力低下.Name = "chk対処方針_移動能力低下"
        Me.chk対処方針_移動能力低下.AutoSize = True
        Me.chk対処方針_移動能力低下.Location = New System.Drawing.Point(10, 1752)
        Me.chk対処方針_移動能力低下.Text = "対処方針_移動能力低下"
        Me.chk対処方針_移動能力低下.Tag = "対処方針_移動能力低下,bit"
        '
        'chk対処方針_褥瘡
        '
        Me.chk対処方針_褥瘡.Name = "chk対処方針_褥瘡"
        Me.chk対処方針_褥瘡.AutoSize = True
        Me.chk対処方針_褥瘡.Location = New System.Drawing.Point(490, 1752)
        Me.chk対処方針_褥瘡.Text = "対処方針_褥瘡"
        Me.chk対処方針_褥瘡.Tag = "対処方針_褥瘡,bit"
        '
        'chk対処方針_心肺機能低下
        '
        Me.chk対処方針_心肺機能低下.Name = "chk対処方針_心肺機能低下"
        Me.chk対処方針_心肺機能低下.AutoSize = True
        Me.chk対処方針_心肺機能低下.Location = New System.Drawing.Point(10, 1778)
        Me.chk対処方針_心肺機能低下.Text = "対処方針_心肺機能低下"
        Me.chk対処方針_心肺機能低下.Tag = "対処方針_心肺機能低下,bit"
        '
        'chk対処方針_閉じこもり
        '
        Me.chk対処方針_閉じこもり.Name = "chk対処方針_閉じこもり"
        Me.chk対処方針_閉じこもり.AutoSize = True
        Me.chk対処方針_閉じこもり.Location = New System.Drawing.Point(490, 1778)
        Me.chk対処方針_閉じこもり.Text = "対処方針_閉じこもり"
        Me.chk対処方針_閉じこもり.Tag = "対処方針_閉じこもり,bit"
        '
        'chk対処方針_意欲低下
        '
        Me.chk対処方針_意欲低下.Name = "chk対処方針_意欲低下"
        Me.chk対処方針_意欲低下.AutoSize = True
        Me.chk対処方針_意欲低下.Location = New System.Drawing.Point(10, 1804)
        Me.chk対処方針_意欲低下.Text = "対処方針_意欲低下"
        Me.chk対処方針_意欲低下.Tag = "対処方針_意欲低下,bit"
        '
        'chk対処方針_徘徊
        '
        Me.chk対処方針_徘徊.Name = "chk対処方針_徘徊"
        Me.chk対処方針_徘徊.AutoSize = True
        Me.chk対処方針_徘徊.Location = New System.Drawing.Point(490, 1804)
        Me.chk対処方針_徘徊.Text = "対処方針_徘徊"
        Me.chk対処方針_徘徊.Tag = "対処方針_徘徊,bit"
        '
        'chk対処方針_低栄養
        '
        Me.chk対処方針_低栄養.Name = "chk対処方針_低栄養"
        Me.chk対処方針_低栄養.AutoSize = True
        Me.chk対処方針_低栄養.Location = New System.Drawing.Point(10, 1830)
        Me.chk対処方針_低栄養.Text = "対処方針_低栄養"
        Me.chk対処方針_低栄養.Tag = "対処方針_低栄養,bit"
        '
        'chk対処方針_摂食嚥下機能低下
        '
        Me.chk対処方針_摂食嚥下機能低下.Name = "chk対処方針_摂食嚥下機能低下"
        Me.chk対処方針_摂食嚥下機能低下.AutoSize = True
        Me.chk対処方針_摂食嚥下機能低下.Location = New System.Drawing.Point(490, 1830)
        Me.chk対処方針_摂食嚥下機能低下.Text = "対処方針_摂食嚥下機能低下"
        Me.chk対処方針_摂食嚥下機能低下.Tag = "対処方針_摂食嚥下機能低下,bit"
        '
        'chk対処方針_脱水
        '
        Me.chk対処方針_脱水.Name = "chk対処方針_脱水"
        Me.chk対処方針_脱水.AutoSize = True
        Me.chk対処方針_脱水.Location = New System.Drawing.Point(10, 1856)
        Me.chk対処方針_脱水.Text = "対処方針_脱水"
        Me.chk対処方針_脱水.Tag = "対処方針_脱水,bit"
        '
        'chk対処方針_易感染症
        '
        Me.chk対処方針_易感染症.Name = "chk対処方針_易感染症"
        Me.chk対処方針_易感染症.AutoSize = True
        Me.chk対処方針_易感染症.Location = New System.Drawing.Point(490, 1856)
        Me.chk対処方針_易感染症.Text = "対処方針_易感染症"
        Me.chk対処方針_易感染症.Tag = "対処方針_易感染症,bit"
        '
        'chk対処方針_がん等による疼痛
        '
        Me.chk対処方針_がん等による疼痛.Name = "chk対処方針_がん等による疼痛"
        Me.chk対処方針_がん等による疼痛.AutoSize = True
        Me.chk対処方針_がん等による疼痛.Location = New System.Drawing.Point(10, 1882)
        Me.chk対処方針_がん等による疼痛.Text = "対処方針_がん等による疼痛"
        Me.chk対処方針_がん等による疼痛.Tag = "対処方針_がん等による疼痛,bit"
        '
        'chk対処方針_その他
        '
        Me.chk対処方針_その他.Name = "chk対処方針_その他"
        Me.chk対処方針_その他.AutoSize = True
        Me.chk対処方針_その他.Location = New System.Drawing.Point(490, 1882)
        Me.chk対処方針_その他.Text = "対処方針_その他"
        Me.chk対処方針_その他.Tag = "対処方針_その他,bit"
        '
        'lbltxt対処方針_その他内容
        '
        Me.lbltxt対処方針_その他内容.AutoSize = True
        Me.lbltxt対処方針_その他内容.Location = New System.Drawing.Point(10, 1911)
        Me.lbltxt対処方針_その他内容.Name = "lbltxt対処方針_その他内容"
        Me.lbltxt対処方針_その他内容.Text = "対処方針_その他内容"
        '
        'txt対処方針_その他内容
        '
        Me.txt対処方針_その他内容.Name = "txt対処方針_その他内容"
        Me.txt対処方針_その他内容.Location = New System.Drawing.Point(180, 1908)
        Me.txt対処方針_その他内容.Size = New System.Drawing.Size(290, 19)
        Me.txt対処方針_その他内容.Tag = "対処方針_その他内容,varchar"
        '
        'lbltxt対処方針_文章
        '
        Me.lbltxt対処方針_文章.AutoSize = True
        Me.lbltxt対処方針_文章.Location = New System.Drawing.Point(490, 1911)
        Me.lbltxt対処方針_文章.Name = "lbltxt対処方針_文章"
        Me.lbltxt対処方針_文章.Text = "対処方針_文章"
        '
        'txt対処方針_文章
        '
        Me.txt対処方針_文章.Name = "txt対処方針_文章"
        Me.txt対処方針_文章.Location = New System.Drawing.Point(660, 1908)
        Me.txt対処方針_文章.Size = New System.Drawing.Size(290, 19)
        Me.txt対処方針_文章.Tag = "対処方針_文章,varchar"
        '
        'lbltxt改善の見通し
        '
        Me.lbltxt改善の見通し.AutoSize = True
        Me.lbltxt改善の見通し.Location = New System.Drawing.Point(10, 1937)
        Me.lbltxt改善の見通し.Name = "lbltxt改善の見通し"
        Me.lbltxt改善の見通し.Text = "改善の見通し"
        '
        'txt改善の見通し
        '
        Me.txt改善の見通し.Name = "txt改善の見通し"
        Me.txt改善の見通し.Location = New System.Drawing.Point(180, 1934)
        Me.txt改善の見通し.Size = New System.Drawing.Size(290, 19)
        Me.txt改善の見通し.Tag = "改善の見通し,varchar"
        '
        'chk医学的管理_訪問診療
        '
        Me.chk医学的管理_訪問診療.Name = "chk医学的管理_訪問診療"
        Me.chk医学的管理_訪問診療.AutoSize = True
        Me.chk医学的管理_訪問診療.Location = New System.Drawing.Point(490, 1934)
        Me.chk医学的管理_訪問診療.Text = "医学的管理_訪問診療"
        Me.chk医学的管理_訪問診療.Tag = "医学的管理_訪問診療,bit"
        '
        'chk医学的管理_訪問看護
        '
        Me.chk医学的管理_訪問看護.Name = "chk医学的管理_訪問看護"
        Me.chk医学的管理_訪問看護.AutoSize = True
        Me.chk医学的管理_訪問看護.Location = New System.Drawing.Point(10, 1960)
        Me.chk医学的管理_訪問看護.Text = "医学的管理_訪問看護"
        Me.chk医学的管理_訪問看護.Tag = "医学的管理_訪問看護,bit"
        '
        'chk医学的管理_訪問リハビリ
        '
        Me.chk医学的管理_訪問リハビリ.Name = "chk医学的管理_訪問リハビリ"
        Me.chk医学的管理_訪問リハビリ.AutoSize = True
        Me.chk医学的管理_訪問リハビリ.Location = New System.Drawing.Point(490, 1960)
        Me.chk医学的管理_訪問リハビリ.Text = "医学的管理_訪問リハビリ"
        Me.chk医学的管理_訪問リハビリ.Tag = "医学的管理_訪問リハビリ,bit"
        '
        'chk医学的管理_通所リハ
        '
        Me.chk医学的管理_通所リハ.Name = "chk医学的管理_通所リハ"
        Me.chk医学的管理_通所リハ.AutoSize = True
        Me.chk医学的管理_通所リハ.Location = New System.Drawing.Point(10, 1986)
        Me.chk医学的管理_通所リハ.Text = "医学的管理_通所リハ"
        Me.chk医学的管理_通所リハ.Tag = "医学的管理_通所リハ,bit"
        '
        'chk医学的管理_短期入所療養介護
        '
        Me.chk医学的管理_短期入所療養介護.Name = "chk医学的管理_短期入所療養介護"
        Me.chk医学的管理_短期入所療養介護.AutoSize = True
        Me.chk医学的管理_短期入所療養介護.Location = New System.Drawing.Point(490, 1986)
        Me.chk医学的管理_短期入所療養介護.Text = "医学的管理_短期入所療養介護"
        Me.chk医学的管理_短期入所療養介護.Tag = "医学的管理_短期入所療養介護,bit"
        '
        'chk医学的管理_訪問歯科診療
        '
        Me.chk医学的管理_訪問歯科診療.Name = "chk医学的管理_訪問歯科診療"
        Me.chk医学的管理_訪問歯科診療.AutoSize = True
        Me.chk医学的管理_訪問歯科診療.Location = New System.Drawing.Point(10, 2012)
        Me.chk医学的管理_訪問歯科診療.Text = "医学的管理_訪問歯科診療"
        Me.chk医学的管理_訪問歯科診療.Tag = "医学的管理_訪問歯科診療,bit"
        '
        'chk医学的管理_訪問歯科衛生指導
        '
        Me.chk医学的管理_訪問歯科衛生指導.Name = "chk医学的管理_訪問歯科衛生指導"
        Me.chk医学的管理_訪問歯科衛生指導.AutoSize = True
        Me.chk医学的管理_訪問歯科衛生指導.Location = New System.Drawing.Point(490, 2012)
        Me.chk医学的管理_訪問歯科衛生指導.Text = "医学的管理_訪問歯科衛生指導"
        Me.chk医学的管理_訪問歯科衛生指導.Tag = "医学的管理_訪問歯科衛生指導,bit"
        '
        'chk医学的管理_訪問薬剤管理指導
        '
        Me.chk医学的管理_訪問薬剤管理指導.Name = "chk医学的管理_訪問薬剤管理指導"
        Me.chk医学的管理_訪問薬剤管理指導.AutoSize = True
        Me.chk医学的管理_訪問薬剤管理指導.Location = New System.Drawing.Point(10, 2038)
        Me.chk医学的管理_訪問薬剤管理指導.Text = "医学的管理_訪問薬剤管理指導"
        Me.chk医学的管理_訪問薬剤管理指導.Tag = "医学的管理_訪問薬剤管理指導,bit"
        '
        'chk医学的管理_栄養食事指導
        '
        Me.chk医学的管理_栄養食事指導.Name = "chk医学的管理_栄養食事指導"
        Me.chk医学的管理_栄養食事指導.AutoSize = True
        Me.chk医学的管理_栄養食事指導.Location = New System.Drawing.Point(490, 2038)
        Me.chk医学的管理_栄養食事指導.Text = "医学的管理_栄養食事指導"
        Me.chk医学的管理_栄養食事指導.Tag = "医学的管理_栄養食事指導,bit"
        '
        'chk医学的管理_その他
        '
        Me.chk医学的管理_その他.Name = "chk医学的管理_その他"
        Me.chk医学的管理_その他.AutoSize = True
        Me.chk医学的管理_その他.Location = New System.Drawing.Point(10, 2064)
        Me.chk医学的管理_その他.Text = "医学的管理_その他"
        Me.chk医学的管理_その他.Tag = "医学的管理_その他,bit"
        '
        'lbltxt医学的管理_その他_内容
        '
        Me.lbltxt医学的管理_その他_内容.AutoSize = True
        Me.lbltxt医学的管理_その他_内容.Location = New System.Drawing.Point(490, 2067)
        Me.lbltxt医学的管理_その他_内容.Name = "lbltxt医学的管理_その他_内容"
        Me.lbltxt医学的管理_その他_内容.Text = "医学的管理_その他_内容"
        '
        'txt医学的管理_その他_内容
        '
        Me.txt医学的管理_その他_内容.Name = "txt医学的管理_その他_内容"
        Me.txt医学的管理_その他_内容.Location = New System.Drawing.Point(660, 2064)
        Me.txt医学的管理_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt医学的管理_その他_内容.Tag = "医学的管理_その他_内容,varchar"
        '
        'chk医学的管理_看護職員相談支援
        '
        Me.chk医学的管理_看護職員相談支援.Name = "chk医学的管理_看護職員相談支援"
        Me.chk医学的管理_看護職員相談支援.AutoSize = True
        Me.chk医学的管理_看護職員相談支援.Location = New System.Drawing.Point(10, 2090)
        Me.chk医学的管理_看護職員相談支援.Text = "医学的管理_看護職員相談支援"
        Me.chk医学的管理_看護職員相談支援.Tag = "医学的管理_看護職員相談支援,bit"
        '
        'lbltxt介護サービス_血圧
        '
        Me.lbltxt介護サービス_血圧.AutoSize = True
        Me.lbltxt介護サービス_血圧.Location = New System.Drawing.Point(490, 2093)
        Me.lbltxt介護サービス_血圧.Name = "lbltxt介護サービス_血圧"
        Me.lbltxt介護サービス_血圧.Text = "介護サービス_血圧"
        '
        'txt介護サービス_血圧
        '
        Me.txt介護サービス_血圧.Name = "txt介護サービス_血圧"
        Me.txt介護サービス_血圧.Location = New System.Drawing.Point(660, 2090)
        Me.txt介護サービス_血圧.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_血圧.Tag = "介護サービス_血圧,varchar"
        '
        'lbltxt介護サービス_血圧_内容
        '
        Me.lbltxt介護サービス_血圧_内容.AutoSize = True
        Me.lbltxt介護サービス_血圧_内容.Location = New System.Drawing.Point(10, 2119)
        Me.lbltxt介護サービス_血圧_内容.Name = "lbltxt介護サービス_血圧_内容"
        Me.lbltxt介護サービス_血圧_内容.Text = "介護サービス_血圧_内容"
        '
        'txt介護サービス_血圧_内容
        '
        Me.txt介護サービス_血圧_内容.Name = "txt介護サービス_血圧_内容"
        Me.txt介護サービス_血圧_内容.Location = New System.Drawing.Point(180, 2116)
        Me.txt介護サービス_血圧_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_血圧_内容.Tag = "介護サービス_血圧_内容,varchar"
        '
        'lbltxt介護サービス_嚥下
        '
        Me.lbltxt介護サービス_嚥下.AutoSize = True
        Me.lbltxt介護サービス_嚥下.Location = New System.Drawing.Point(490, 2119)
        Me.lbltxt介護サービス_嚥下.Name = "lbltxt介護サービス_嚥下"
        Me.lbltxt介護サービス_嚥下.Text = "介護サービス_嚥下"
        '
        'txt介護サービス_嚥下
        '
        Me.txt介護サービス_嚥下.Name = "txt介護サービス_嚥下"
        Me.txt介護サービス_嚥下.Location = New System.Drawing.Point(660, 2116)
        Me.txt介護サービス_嚥下.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_嚥下.Tag = "介護サービス_嚥下,varchar"
        '
        'lbltxt介護サービス_嚥下_内容
        '
        Me.lbltxt介護サービス_嚥下_内容.AutoSize = True
        Me.lbltxt介護サービス_嚥下_内容.Location = New System.Drawing.Point(10, 2145)
        Me.lbltxt介護サービス_嚥下_内容.Name = "lbltxt介護サービス_嚥下_内容"
        Me.lbltxt介護サービス_嚥下_内容.Text = "介護サービス_嚥下_内容"
        '
        'txt介護サービス_嚥下_内容
        '
        Me.txt介護サービス_嚥下_内容.Name = "txt介護サービス_嚥下_内容"
        Me.txt介護サービス_嚥下_内容.Location = New System.Drawing.Point(180, 2142)
        Me.txt介護サービス_嚥下_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_嚥下_内容.Tag = "介護サービス_嚥下_内容,varchar"
        '
        'lbltxt介護サービス_摂食
        '
        Me.lbltxt介護サービス_摂食.AutoSize = True
        Me.lbltxt介護サービス_摂食.Location = New System.Drawing.Point(490, 2145)
        Me.lbltxt介護サービス_摂食.Name = "lbltxt介護サービス_摂食"
        Me.lbltxt介護サービス_摂食.Text = "介護サービス_摂食"
        '
        'txt介護サービス_摂食
        '
        Me.txt介護サービス_摂食.Name = "txt介護サービス_摂食"
        Me.txt介護サービス_摂食.Location = New System.Drawing.Point(660, 2142)
        Me.txt介護サービス_摂食.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_摂食.Tag = "介護サービス_摂食,varchar"
        '
        'lbltxt介護サービス_摂食_内容
        '
        Me.lbltxt介護サービス_摂食_内容.AutoSize = True
        Me.lbltxt介護サービス_摂食_内容.Location = New System.Drawing.Point(10, 2171)
        Me.lbltxt介護サービス_摂食_内容.Name = "lbltxt介護サービス_摂食_内容"
        Me.lbltxt介護サービス_摂食_内容.Text = "介護サービス_摂食_内容"
        '
        'txt介護サービス_摂食_内容
        '
        Me.txt介護サービス_摂食_内容.Name = "txt介護サービス_摂食_内容"
        Me.txt介護サービス_摂食_内容.Location = New System.Drawing.Point(180, 2168)
        Me.txt介護サービス_摂食_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_摂食_内容.Tag = "介護サービス_摂食_内容,varchar"
        '
        'lbltxt介護サービス_移動
        '
        Me.lbltxt介護サービス_移動.AutoSize = True
        Me.lbltxt介護サービス_移動.Location = New System.Drawing.Point(490, 2171)
        Me.lbltxt介護サービス_移動.Name = "lbltxt介護サービス_移動"
        Me.lbltxt介護サービス_移動.Text = "介護サービス_移動"
        '
        'txt介護サービス_移動
        '
        Me.txt介護サービス_移動.Name = "txt介護サービス_移動"
        Me.txt介護サービス_移動.Location = New System.Drawing.Point(660, 2168)
        Me.txt介護サービス_移動.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_移動.Tag = "介護サービス_移動,varchar"
        '
        'lbltxt介護サービス_移動_内容
        '
        Me.lbltxt介護サービス_移動_内容.AutoSize = True
        Me.lbltxt介護サービス_移動_内容.Location = New System.Drawing.Point(10, 2197)
        Me.lbltxt介護サービス_移動_内容.Name = "lbltxt介護サービス_移動_内容"
        Me.lbltxt介護サービス_移動_内容.Text = "介護サービス_移動_内容"
        '
        'txt介護サービス_移動_内容
        '
        Me.txt介護サービス_移動_内容.Name = "txt介護サービス_移動_内容"
        Me.txt介護サービス_移動_内容.Location = New System.Drawing.Point(180, 2194)
        Me.txt介護サービス_移動_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_移動_内容.Tag = "介護サービス_移動_内容,varchar"
        '
        'lbltxt介護サービス_運動
        '
        Me.lbltxt介護サービス_運動.AutoSize = True
        Me.lbltxt介護サービス_運動.Location = New System.Drawing.Point(490, 2197)
        Me.lbltxt介護サービス_運動.Name = "lbltxt介護サービス_運動"
        Me.lbltxt介護サービス_運動.Text = "介護サービス_運動"
        '
        'txt介護サービス_運動
        '
        Me.txt介護サービス_運動.Name = "txt介護サービス_運動"
        Me.txt介護サービス_運動.Location = New System.Drawing.Point(660, 2194)
        Me.txt介護サービス_運動.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_運動.Tag = "介護サービス_運動,varchar"
        '
        'lbltxt介護サービス_運動_内容
        '
        Me.lbltxt介護サービス_運動_内容.AutoSize = True
        Me.lbltxt介護サービス_運動_内容.Location = New System.Drawing.Point(10, 2223)
        Me.lbltxt介護サービス_運動_内容.Name = "lbltxt介護サービス_運動_内容"
        Me.lbltxt介護サービス_運動_内容.Text = "介護サービス_運動_内容"
        '
        'txt介護サービス_運動_内容
        '
        Me.txt介護サービス_運動_内容.Name = "txt介護サービス_運動_内容"
        Me.txt介護サービス_運動_内容.Location = New System.Drawing.Point(180, 2220)
        Me.txt介護サービス_運動_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_運動_内容.Tag = "介護サービス_運動_内容,varchar"
        '
        'lbltxt介護サービス_その他
        '
        Me.lbltxt介護サービス_その他.AutoSize = True
        Me.lbltxt介護サービス_その他.Location = New System.Drawing.Point(490, 2223)
        Me.lbltxt介護サービス_その他.Name = "lbltxt介護サービス_その他"
        Me.lbltxt介護サービス_その他.Text = "介護サービス_その他"
        '
        'txt介護サービス_その他
        '
        Me.txt介護サービス_その他.Name = "txt介護サービス_その他"
        Me.txt介護サービス_その他.Location = New System.Drawing.Point(660, 2220)
        Me.txt介護サービス_その他.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_その他.Tag = "介護サービス_その他,varchar"
        '
        'lbltxt感染症有無
        '
        Me.lbltxt感染症有無.AutoSize = True
        Me.lbltxt感染症有無.Location = New System.Drawing.Point(10, 2249)
        Me.lbltxt感染症有無.Name = "lbltxt感染症有無"
        Me.lbltxt感染症有無.Text = "感染症有無"
        '
        'txt感染症有無
        '
        Me.txt感染症有無.Name = "txt感染症有無"
        Me.txt感染症有無.Location = New System.Drawing.Point(180, 2246)
        Me.txt感染症有無.Size = New System.Drawing.Size(290, 19)
        Me.txt感染症有無.Tag = "感染症有無,varchar"
        '
        'lbltxt感染症有無_内容
        '
        Me.lbltxt感染症有無_内容.AutoSize = True
        Me.lbltxt感染症有無_内容.Location = New System.Drawing.Point(490, 2249)
        Me.lbltxt感染症有無_内容.Name = "lbltxt感染症有無_内容"
        Me.lbltxt感染症有無_内容.Text = "感染症有無_内容"
        '
        'txt感染症有無_内容
        '
        Me.txt感染症有無_内容.Name = "txt感染症有無_内容"
        Me.txt感染症有無_内容.Location = New System.Drawing.Point(660, 2246)
        Me.txt感染症有無_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt感染症有無_内容.Tag = "感染症有無_内容,varchar"
        '
        'lbltxt特記事項
        '
        Me.lbltxt特記事項.AutoSize = True
        Me.lbltxt特記事項.Location = New System.Drawing.Point(10, 2275)
        Me.lbltxt特記事項.Name = "lbltxt特記事項"
        Me.lbltxt特記事項.Text = "特記事項"
        '
        'txt特記事項
        '
        Me.txt特記事項.Name = "txt特記事項"
        Me.txt特記事項.Location = New System.Drawing.Point(180, 2272)
        Me.txt特記事項.Size = New System.Drawing.Size(290, 19)
        Me.txt特記事項.Tag = "特記事項,varchar"
        '
        'f主治医意見書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lbl作成日)
        Me.Controls.Add(Me.cmb作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.My療養管理_医師向け_計画書PageButton1)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbldate記入年月日)
        Me.pnl項目.Controls.Add(Me.date記入年月日)
        Me.pnl項目.Controls.Add(Me.lbltxt申請者住所_郵便番号)
        Me.pnl項目.Controls.Add(Me.txt申請者住所_郵便番号)
        Me.pnl項目.Controls.Add(Me.lbltxt申請者住所_都道府県)
        Me.pnl項目.Controls.Add(Me.txt申請者住所_都道府県)
        Me.pnl項目.Controls.Add(Me.lbltxt申請者住所_市区町村)
        Me.pnl項目.Controls.Add(Me.txt申請者住所_市区町村)
        Me.pnl項目.Controls.Add(Me.lbltxt申請者住所_その他)
        Me.pnl項目.Controls.Add(Me.txt申請者住所_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt申請者住所_その他2)
        Me.pnl項目.Controls.Add(Me.txt申請者住所_その他2)
        Me.pnl項目.Controls.Add(Me.lbltxt申請者TEL)
        Me.pnl項目.Controls.Add(Me.txt申請者TEL)
        Me.pnl項目.Controls.Add(Me.lbltxt医師氏名)
        Me.pnl項目.Controls.Add(Me.txt医師氏名)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関名)
        Me.pnl項目.Controls.Add(Me.txt医療機関名)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関住所_郵便番号)
        Me.pnl項目.Controls.Add(Me.txt医療機関住所_郵便番号)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関住所_都道府県)
        Me.pnl項目.Controls.Add(Me.txt医療機関住所_都道府県)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関住所_市区町村)
        Me.pnl項目.Controls.Add(Me.txt医療機関住所_市区町村)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関住所_その他)
        Me.pnl項目.Controls.Add(Me.txt医療機関住所_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関TEL)
        Me.pnl項目.Controls.Add(Me.txt医療機関TEL)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関FAX)
        Me.pnl項目.Controls.Add(Me.txt医療機関FAX)
        Me.pnl項目.Controls.Add(Me.lbldate最終診察日)
        Me.pnl項目.Controls.Add(Me.date最終診察日)
        Me.pnl項目.Controls.Add(Me.lbltxt意見書作成回数)
        Me.pnl項目.Controls.Add(Me.txt意見書作成回数)
        Me.pnl項目.Controls.Add(Me.lbltxt他科受診_有無)
        Me.pnl項目.Controls.Add(Me.txt他科受診_有無)
        Me.pnl項目.Controls.Add(Me.chk他科受診_内科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_精神科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_外科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_整形外科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_脳神経外科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_皮膚科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_泌尿器科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_婦人科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_眼科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_耳鼻咽喉科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_リハビリテーション科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_歯科)
        Me.pnl項目.Controls.Add(Me.chk他科受診_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt他科受診_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt他科受診_その他_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt診断名1)
        Me.pnl項目.Controls.Add(Me.txt診断名1)
        Me.pnl項目.Controls.Add(Me.lbltxt診断名2)
        Me.pnl項目.Controls.Add(Me.txt診断名2)
        Me.pnl項目.Controls.Add(Me.lbltxt診断名3)
        Me.pnl項目.Controls.Add(Me.txt診断名3)
        Me.pnl項目.Controls.Add(Me.lbltxt診断名1_発症年月日)
        Me.pnl項目.Controls.Add(Me.txt診断名1_発症年月日)
        Me.pnl項目.Controls.Add(Me.lbltxt診断名2_発症年月日)
        Me.pnl項目.Controls.Add(Me.txt診断名2_発症年月日)
        Me.pnl項目.Controls.Add(Me.lbltxt診断名3_発症年月日)
        Me.pnl項目.Controls.Add(Me.txt診断名3_発症年月日)
        Me.pnl項目.Controls.Add(Me.lbltxt症状としての安定性)
        Me.pnl項目.Controls.Add(Me.txt症状としての安定性)
        Me.pnl項目.Controls.Add(Me.lbltxt症状としての安定性_具体的状況)
        Me.pnl項目.Controls.Add(Me.txt症状としての安定性_具体的状況)
        Me.pnl項目.Controls.Add(Me.lbltxt治療内容_経過_投薬内容)
        Me.pnl項目.Controls.Add(Me.txt治療内容_経過_投薬内容)
        Me.pnl項目.Controls.Add(Me.chk処置内容_点滴の管理)
        Me.pnl項目.Controls.Add(Me.chk処置内容_中心静脈栄養)
        Me.pnl項目.Controls.Add(Me.chk処置内容_透析)
        Me.pnl項目.Controls.Add(Me.chk処置内容_ストーマの処置)
        Me.pnl項目.Controls.Add(Me.chk処置内容_酸素療法)
        Me.pnl項目.Controls.Add(Me.chk処置内容_レスピレーター)
        Me.pnl項目.Controls.Add(Me.chk処置内容_気管切開)
        Me.pnl項目.Controls.Add(Me.chk処置内容_疼痛看護)
        Me.pnl項目.Controls.Add(Me.chk処置内容_経管栄養)
        Me.pnl項目.Controls.Add(Me.chk特別対応_モニター測定)
        Me.pnl項目.Controls.Add(Me.chk特別対応_褥瘡の処置)
        Me.pnl項目.Controls.Add(Me.chk失禁対応_カテーテル)
        Me.pnl項目.Controls.Add(Me.lbltxt寝たきり度)
        Me.pnl項目.Controls.Add(Me.txt寝たきり度)
        Me.pnl項目.Controls.Add(Me.lbltxt認知症自立度)
        Me.pnl項目.Controls.Add(Me.txt認知症自立度)
        Me.pnl項目.Controls.Add(Me.lbltxt短期記憶)
        Me.pnl項目.Controls.Add(Me.txt短期記憶)
        Me.pnl項目.Controls.Add(Me.lbltxt認知能力)
        Me.pnl項目.Controls.Add(Me.txt認知能力)
        Me.pnl項目.Controls.Add(Me.lbltxt伝達能力)
        Me.pnl項目.Controls.Add(Me.txt伝達能力)
        Me.pnl項目.Controls.Add(Me.lbltxt問題行動_有無)
        Me.pnl項目.Controls.Add(Me.txt問題行動_有無)
        Me.pnl項目.Controls.Add(Me.chk問題行動_幻視幻聴)
        Me.pnl項目.Controls.Add(Me.chk問題行動_妄想)
        Me.pnl項目.Controls.Add(Me.chk問題行動_昼夜逆転)
        Me.pnl項目.Controls.Add(Me.chk問題行動_暴言)
        Me.pnl項目.Controls.Add(Me.chk問題行動_暴行)
        Me.pnl項目.Controls.Add(Me.chk問題行動_介護への抵抗)
        Me.pnl項目.Controls.Add(Me.chk問題行動_徘徊)
        Me.pnl項目.Controls.Add(Me.chk問題行動_火の不始末)
        Me.pnl項目.Controls.Add(Me.chk問題行動_不潔行為)
        Me.pnl項目.Controls.Add(Me.chk問題行動_異食行動)
        Me.pnl項目.Controls.Add(Me.chk問題行動_性的問題行動)
        Me.pnl項目.Controls.Add(Me.chk問題行動_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt問題行動_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt問題行動_その他_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt精神神経症状の有無)
        Me.pnl項目.Controls.Add(Me.txt精神神経症状の有無)
        Me.pnl項目.Controls.Add(Me.lbltxt精神神経症状名)
        Me.pnl項目.Controls.Add(Me.txt精神神経症状名)
        Me.pnl項目.Controls.Add(Me.lbltxt精神神経症状_受診の有無)
        Me.pnl項目.Controls.Add(Me.txt精神神経症状_受診の有無)
        Me.pnl項目.Controls.Add(Me.lbltxt精神神経症状_専門医)
        Me.pnl項目.Controls.Add(Me.txt精神神経症状_専門医)
        Me.pnl項目.Controls.Add(Me.lbltxt利き腕)
        Me.pnl項目.Controls.Add(Me.txt利き腕)
        Me.pnl項目.Controls.Add(Me.lbltxt体重)
        Me.pnl項目.Controls.Add(Me.txt体重)
        Me.pnl項目.Controls.Add(Me.lbltxt身長)
        Me.pnl項目.Controls.Add(Me.txt身長)
        Me.pnl項目.Controls.Add(Me.lbltxt体重の変化)
        Me.pnl項目.Controls.Add(Me.txt体重の変化)
        Me.pnl項目.Controls.Add(Me.chk身体状態_四肢欠損)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_四肢欠損_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_四肢欠損_部位)
        Me.pnl項目.Controls.Add(Me.chk身体状態_麻痺)
        Me.pnl項目.Controls.Add(Me.chk身体状態_麻痺_右上肢)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_麻痺_右上肢_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_麻痺_右上肢_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_麻痺_左上肢)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_麻痺_左上肢_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_麻痺_左上肢_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_麻痺_右下肢)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_麻痺_右下肢_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_麻痺_右下肢_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_麻痺_左下肢)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_麻痺_左下肢_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_麻痺_左下肢_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_麻痺_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_麻痺_その他_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_麻痺_その他_部位)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_麻痺_その他_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_麻痺_その他_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_筋力低下)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_筋力低下_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_筋力低下_部位)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_筋力低下_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_筋力低下_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_褥瘡)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_褥瘡_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_褥瘡_部位)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_褥瘡_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_褥瘡_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_皮膚疾患)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_皮膚疾患_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_皮膚疾患_部位)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_皮膚疾患_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_皮膚疾患_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_関節拘縮_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_関節拘縮_部位)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_関節拘縮_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_関節拘縮_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節痛み)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_関節痛み_部位)
        Me.pnl項目.Controls.Add(Me.txt身体状態_関節痛み_部位)
        Me.pnl項目.Controls.Add(Me.lbltxt身体状態_関節痛み_程度)
        Me.pnl項目.Controls.Add(Me.txt身体状態_関節痛み_程度)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_肩関節_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_肩関節_右)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_股関節_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_股関節_右)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_肘関節_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_肘関節_右)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_膝関節_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_関節拘縮_膝関節_右)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調付随運動)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調_上肢_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調_上肢_右)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調_下肢_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調_下肢_右)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調_体幹_左)
        Me.pnl項目.Controls.Add(Me.chk身体状態_失調_体幹_右)
        Me.pnl項目.Controls.Add(Me.lbltxt移動_屋外歩行)
        Me.pnl項目.Controls.Add(Me.txt移動_屋外歩行)
        Me.pnl項目.Controls.Add(Me.lbltxt移動_車いすの使用)
        Me.pnl項目.Controls.Add(Me.txt移動_車いすの使用)
        Me.pnl項目.Controls.Add(Me.chk移動_装具使用_ない)
        Me.pnl項目.Controls.Add(Me.chk移動_装具使用_屋外)
        Me.pnl項目.Controls.Add(Me.chk移動_装具使用_屋内)
        Me.pnl項目.Controls.Add(Me.lbltxt栄養_食事行為)
        Me.pnl項目.Controls.Add(Me.txt栄養_食事行為)
        Me.pnl項目.Controls.Add(Me.lbltxt栄養_栄養状態)
        Me.pnl項目.Controls.Add(Me.txt栄養_栄養状態)
        Me.pnl項目.Controls.Add(Me.lbltxt栄養_留意点)
        Me.pnl項目.Controls.Add(Me.txt栄養_留意点)
        Me.pnl項目.Controls.Add(Me.chk対処方針_尿失禁)
        Me.pnl項目.Controls.Add(Me.chk対処方針_転倒骨折)
        Me.pnl項目.Controls.Add(Me.chk対処方針_移動能力低下)
        Me.pnl項目.Controls.Add(Me.chk対処方針_褥瘡)
        Me.pnl項目.Controls.Add(Me.chk対処方針_心肺機能低下)
        Me.pnl項目.Controls.Add(Me.chk対処方針_閉じこもり)
        Me.pnl項目.Controls.Add(Me.chk対処方針_意欲低下)
        Me.pnl項目.Controls.Add(Me.chk対処方針_徘徊)
        Me.pnl項目.Controls.Add(Me.chk対処方針_低栄養)
        Me.pnl項目.Controls.Add(Me.chk対処方針_摂食嚥下機能低下)
        Me.pnl項目.Controls.Add(Me.chk対処方針_脱水)
        Me.pnl項目.Controls.Add(Me.chk対処方針_易感染症)
        Me.pnl項目.Controls.Add(Me.chk対処方針_がん等による疼痛)
        Me.pnl項目.Controls.Add(Me.chk対処方針_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt対処方針_その他内容)
        Me.pnl項目.Controls.Add(Me.txt対処方針_その他内容)
        Me.pnl項目.Controls.Add(Me.lbltxt対処方針_文章)
        Me.pnl項目.Controls.Add(Me.txt対処方針_文章)
        Me.pnl項目.Controls.Add(Me.lbltxt改善の見通し)
        Me.pnl項目.Controls.Add(Me.txt改善の見通し)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_訪問診療)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_訪問看護)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_訪問リハビリ)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_通所リハ)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_短期入所療養介護)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_訪問歯科診療)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_訪問歯科衛生指導)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_訪問薬剤管理指導)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_栄養食事指導)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt医学的管理_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt医学的管理_その他_内容)
        Me.pnl項目.Controls.Add(Me.chk医学的管理_看護職員相談支援)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_血圧)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_血圧)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_血圧_内容)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_血圧_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_嚥下)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_嚥下)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_嚥下_内容)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_嚥下_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_摂食)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_摂食)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_摂食_内容)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_摂食_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_移動)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_移動)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_移動_内容)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_移動_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_運動)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_運動)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_運動_内容)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_運動_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt介護サービス_その他)
        Me.pnl項目.Controls.Add(Me.txt介護サービス_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt感染症有無)
        Me.pnl項目.Controls.Add(Me.txt感染症有無)
        Me.pnl項目.Controls.Add(Me.lbltxt感染症有無_内容)
        Me.pnl項目.Controls.Add(Me.txt感染症有無_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項)
        Me.pnl項目.Controls.Add(Me.txt特記事項)
        Me.Name = "f主治医意見書"
        Me.Text = "主治医意見書"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents My療養管理_医師向け_計画書PageButton1 As FirstCareV5.My療養管理_医師向け_計画書PageButton
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents date記入年月日 As FirstCareV5.MyDate
    Friend WithEvents lbldate記入年月日 As System.Windows.Forms.Label
    Friend WithEvents txt申請者住所_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt申請者住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents txt申請者住所_都道府県 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt申請者住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents txt申請者住所_市区町村 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt申請者住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents txt申請者住所_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt申請者住所_その他 As System.Windows.Forms.Label
    Friend WithEvents txt申請者住所_その他2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt申請者住所_その他2 As System.Windows.Forms.Label
    Friend WithEvents txt申請者TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt申請者TEL As System.Windows.Forms.Label
    Friend WithEvents txt医師氏名 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医師氏名 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関名 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関名 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関住所_郵便番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関住所_郵便番号 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関住所_都道府県 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関住所_都道府県 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関住所_市区町村 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関住所_市区町村 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関住所_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関住所_その他 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関TEL As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関TEL As System.Windows.Forms.Label
    Friend WithEvents txt医療機関FAX As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関FAX As System.Windows.Forms.Label
    Friend WithEvents date最終診察日 As FirstCareV5.MyDate
    Friend WithEvents lbldate最終診察日 As System.Windows.Forms.Label
    Friend WithEvents txt意見書作成回数 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt意見書作成回数 As System.Windows.Forms.Label
    Friend WithEvents txt他科受診_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt他科受診_有無 As System.Windows.Forms.Label
    Friend WithEvents chk他科受診_内科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_精神科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_外科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_整形外科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_脳神経外科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_皮膚科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_泌尿器科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_婦人科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_眼科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_耳鼻咽喉科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_リハビリテーション科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_歯科 As System.Windows.Forms.CheckBox
    Friend WithEvents chk他科受診_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt他科受診_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt他科受診_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt診断名1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診断名1 As System.Windows.Forms.Label
    Friend WithEvents txt診断名2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診断名2 As System.Windows.Forms.Label
    Friend WithEvents txt診断名3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診断名3 As System.Windows.Forms.Label
    Friend WithEvents txt診断名1_発症年月日 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診断名1_発症年月日 As System.Windows.Forms.Label
    Friend WithEvents txt診断名2_発症年月日 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診断名2_発症年月日 As System.Windows.Forms.Label
    Friend WithEvents txt診断名3_発症年月日 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診断名3_発症年月日 As System.Windows.Forms.Label
    Friend WithEvents txt症状としての安定性 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt症状としての安定性 As System.Windows.Forms.Label
    Friend WithEvents txt症状としての安定性_具体的状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt症状としての安定性_具体的状況 As System.Windows.Forms.Label
    Friend WithEvents txt治療内容_経過_投薬内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt治療内容_経過_投薬内容 As System.Windows.Forms.Label
    Friend WithEvents chk処置内容_点滴の管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_中心静脈栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_透析 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_ストーマの処置 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_酸素療法 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_レスピレーター As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_気管切開 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_疼痛看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処置内容_経管栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特別対応_モニター測定 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特別対応_褥瘡の処置 As System.Windows.Forms.CheckBox
    Friend WithEvents chk失禁対応_カテーテル As System.Windows.Forms.CheckBox
    Friend WithEvents txt寝たきり度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt寝たきり度 As System.Windows.Forms.Label
    Friend WithEvents txt認知症自立度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt認知症自立度 As System.Windows.Forms.Label
    Friend WithEvents txt短期記憶 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt短期記憶 As System.Windows.Forms.Label
    Friend WithEvents txt認知能力 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt認知能力 As System.Windows.Forms.Label
    Friend WithEvents txt伝達能力 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt伝達能力 As System.Windows.Forms.Label
    Friend WithEvents txt問題行動_有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt問題行動_有無 As System.Windows.Forms.Label
    Friend WithEvents chk問題行動_幻視幻聴 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_妄想 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_昼夜逆転 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_暴言 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_暴行 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_介護への抵抗 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_徘徊 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_火の不始末 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_不潔行為 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_異食行動 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_性的問題行動 As System.Windows.Forms.CheckBox
    Friend WithEvents chk問題行動_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt問題行動_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt問題行動_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt精神神経症状の有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt精神神経症状の有無 As System.Windows.Forms.Label
    Friend WithEvents txt精神神経症状名 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt精神神経症状名 As System.Windows.Forms.Label
    Friend WithEvents txt精神神経症状_受診の有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt精神神経症状_受診の有無 As System.Windows.Forms.Label
    Friend WithEvents txt精神神経症状_専門医 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt精神神経症状_専門医 As System.Windows.Forms.Label
    Friend WithEvents txt利き腕 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt利き腕 As System.Windows.Forms.Label
    Friend WithEvents txt体重 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt体重 As System.Windows.Forms.Label
    Friend WithEvents txt身長 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身長 As System.Windows.Forms.Label
    Friend WithEvents txt体重の変化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt体重の変化 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_四肢欠損 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_四肢欠損_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_四肢欠損_部位 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_麻痺 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_麻痺_右上肢 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_麻痺_右上肢_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_麻痺_右上肢_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_麻痺_左上肢 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_麻痺_左上肢_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_麻痺_左上肢_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_麻痺_右下肢 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_麻痺_右下肢_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_麻痺_右下肢_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_麻痺_左下肢 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_麻痺_左下肢_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_麻痺_左下肢_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_麻痺_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_麻痺_その他_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_麻痺_その他_部位 As System.Windows.Forms.Label
    Friend WithEvents txt身体状態_麻痺_その他_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_麻痺_その他_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_筋力低下 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_筋力低下_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_筋力低下_部位 As System.Windows.Forms.Label
    Friend WithEvents txt身体状態_筋力低下_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_筋力低下_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_褥瘡 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_褥瘡_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_褥瘡_部位 As System.Windows.Forms.Label
    Friend WithEvents txt身体状態_褥瘡_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_褥瘡_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_皮膚疾患 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_皮膚疾患_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_皮膚疾患_部位 As System.Windows.Forms.Label
    Friend WithEvents txt身体状態_皮膚疾患_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_皮膚疾患_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_関節拘縮 As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_関節拘縮_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_関節拘縮_部位 As System.Windows.Forms.Label
    Friend WithEvents txt身体状態_関節拘縮_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_関節拘縮_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_関節痛み As System.Windows.Forms.CheckBox
    Friend WithEvents txt身体状態_関節痛み_部位 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_関節痛み_部位 As System.Windows.Forms.Label
    Friend WithEvents txt身体状態_関節痛み_程度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体状態_関節痛み_程度 As System.Windows.Forms.Label
    Friend WithEvents chk身体状態_関節拘縮_肩関節_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_肩関節_右 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_股関節_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_股関節_右 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_肘関節_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_肘関節_右 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_膝関節_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_関節拘縮_膝関節_右 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調付随運動 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調_上肢_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調_上肢_右 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調_下肢_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調_下肢_右 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調_体幹_左 As System.Windows.Forms.CheckBox
    Friend WithEvents chk身体状態_失調_体幹_右 As System.Windows.Forms.CheckBox
    Friend WithEvents txt移動_屋外歩行 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt移動_屋外歩行 As System.Windows.Forms.Label
    Friend WithEvents txt移動_車いすの使用 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt移動_車いすの使用 As System.Windows.Forms.Label
    Friend WithEvents chk移動_装具使用_ない As System.Windows.Forms.CheckBox
    Friend WithEvents chk移動_装具使用_屋外 As System.Windows.Forms.CheckBox
    Friend WithEvents chk移動_装具使用_屋内 As System.Windows.Forms.CheckBox
    Friend WithEvents txt栄養_食事行為 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt栄養_食事行為 As System.Windows.Forms.Label
    Friend WithEvents txt栄養_栄養状態 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt栄養_栄養状態 As System.Windows.Forms.Label
    Friend WithEvents txt栄養_留意点 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt栄養_留意点 As System.Windows.Forms.Label
    Friend WithEvents chk対処方針_尿失禁 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_転倒骨折 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_移動能力低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_褥瘡 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_心肺機能低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_閉じこもり As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_意欲低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_徘徊 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_低栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_摂食嚥下機能低下 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_脱水 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_易感染症 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_がん等による疼痛 As System.Windows.Forms.CheckBox
    Friend WithEvents chk対処方針_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt対処方針_その他内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt対処方針_その他内容 As System.Windows.Forms.Label
    Friend WithEvents txt対処方針_文章 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt対処方針_文章 As System.Windows.Forms.Label
    Friend WithEvents txt改善の見通し As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt改善の見通し As System.Windows.Forms.Label
    Friend WithEvents chk医学的管理_訪問診療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_訪問リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_短期入所療養介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_訪問歯科診療 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_訪問歯科衛生指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_訪問薬剤管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_栄養食事指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医学的管理_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt医学的管理_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医学的管理_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents chk医学的管理_看護職員相談支援 As System.Windows.Forms.CheckBox
    Friend WithEvents txt介護サービス_血圧 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_血圧 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_血圧_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_血圧_内容 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_嚥下 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_嚥下 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_嚥下_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_嚥下_内容 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_摂食 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_摂食 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_摂食_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_摂食_内容 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_移動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_移動 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_移動_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_移動_内容 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_運動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_運動 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_運動_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_運動_内容 As System.Windows.Forms.Label
    Friend WithEvents txt介護サービス_その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護サービス_その他 As System.Windows.Forms.Label
    Friend WithEvents txt感染症有無 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt感染症有無 As System.Windows.Forms.Label
    Friend WithEvents txt感染症有無_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt感染症有無_内容 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項 As System.Windows.Forms.Label
End Class
