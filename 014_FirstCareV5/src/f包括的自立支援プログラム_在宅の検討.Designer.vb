<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f包括的自立支援プログラム_在宅の検討
    Inherits System.Windows.Forms.Form

    ' Plain form of c包括的自立支援プログラム_在宅の検討: the user panel, the assessment list, the command buttons and one input per field of the record, captioned as its print (cデータ_包括的自立支援プログラム_在宅の検討.vb) heads and words the field's choices.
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
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.date作成年月日 = New FirstCareV5.MyDate()
        Me.lbldate作成年月日 = New System.Windows.Forms.Label()
        Me.txt主介護者 = New System.Windows.Forms.TextBox()
        Me.lbltxt主介護者 = New System.Windows.Forms.Label()
        Me.txt介護意欲 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護意欲 = New System.Windows.Forms.Label()
        Me.txt健康状態 = New System.Windows.Forms.TextBox()
        Me.lbltxt健康状態 = New System.Windows.Forms.Label()
        Me.txt就労 = New System.Windows.Forms.TextBox()
        Me.lbltxt就労 = New System.Windows.Forms.Label()
        Me.txt介護可能時間 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護可能時間 = New System.Windows.Forms.Label()
        Me.txt精神的負担感 = New System.Windows.Forms.TextBox()
        Me.lbltxt精神的負担感 = New System.Windows.Forms.Label()
        Me.txt面会の頻度_回 = New System.Windows.Forms.TextBox()
        Me.lbltxt面会の頻度_回 = New System.Windows.Forms.Label()
        Me.txt面会の頻度_期間 = New System.Windows.Forms.TextBox()
        Me.lbltxt面会の頻度_期間 = New System.Windows.Forms.Label()
        Me.txt副介護者 = New System.Windows.Forms.TextBox()
        Me.lbltxt副介護者 = New System.Windows.Forms.Label()
        Me.txt介護期間_年 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護期間_年 = New System.Windows.Forms.Label()
        Me.txt介護期間_月 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護期間_月 = New System.Windows.Forms.Label()
        Me.txt家族関係 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族関係 = New System.Windows.Forms.Label()
        Me.txt育児 = New System.Windows.Forms.TextBox()
        Me.lbltxt育児 = New System.Windows.Forms.Label()
        Me.txt身体的負担感 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体的負担感 = New System.Windows.Forms.Label()
        Me.txt経済的負担感 = New System.Windows.Forms.TextBox()
        Me.lbltxt経済的負担感 = New System.Windows.Forms.Label()
        Me.txt外出外泊_回 = New System.Windows.Forms.TextBox()
        Me.lbltxt外出外泊_回 = New System.Windows.Forms.Label()
        Me.txt外出外泊_期間 = New System.Windows.Forms.TextBox()
        Me.lbltxt外出外泊_期間 = New System.Windows.Forms.Label()
        Me.txt特記事項1 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項1 = New System.Windows.Forms.Label()
        Me.txt福祉用具の利用 = New System.Windows.Forms.TextBox()
        Me.lbltxt福祉用具の利用 = New System.Windows.Forms.Label()
        Me.txt福祉用具の充足度 = New System.Windows.Forms.TextBox()
        Me.lbltxt福祉用具の充足度 = New System.Windows.Forms.Label()
        Me.txt住宅改修の必要性 = New System.Windows.Forms.TextBox()
        Me.lbltxt住宅改修の必要性 = New System.Windows.Forms.Label()
        Me.txt住宅環境_家 = New System.Windows.Forms.TextBox()
        Me.lbltxt住宅環境_家 = New System.Windows.Forms.Label()
        Me.txt住宅環境_自室 = New System.Windows.Forms.TextBox()
        Me.lbltxt住宅環境_自室 = New System.Windows.Forms.Label()
        Me.txt住宅環境_種類 = New System.Windows.Forms.TextBox()
        Me.lbltxt住宅環境_種類 = New System.Windows.Forms.Label()
        Me.txt住居環境_回数 = New System.Windows.Forms.TextBox()
        Me.lbltxt住居環境_回数 = New System.Windows.Forms.Label()
        Me.txt特記事項2 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項2 = New System.Windows.Forms.Label()
        Me.chk居住地域_訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_訪問入浴介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_訪問リハ = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_居宅療養管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_介護老人福祉施設 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_介護老人保健施設 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_介護療養型医療施設 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_施設_その他 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_訪問入浴介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_訪問リハ = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_居宅療養管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_介護老人福祉施設 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_介護老人保健施設 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_介護療養型医療施設 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_施設_その他 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_福祉用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_短期入所生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_短期入所療養介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_認知症対応型共同生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_特定施設入所者生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_福祉用具購入 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_住宅改修 = New System.Windows.Forms.CheckBox()
        Me.chk居住地域_サービス_その他 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_福祉用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_短期入所生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_短期入所療養介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_認知症対応型共同生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_特定施設入所者生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_福祉用具購入 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_住宅改修 = New System.Windows.Forms.CheckBox()
        Me.chk利用意思_サービス_その他 = New System.Windows.Forms.CheckBox()
        Me.txt特記事項3 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項3 = New System.Windows.Forms.Label()
        Me.txt趣味 = New System.Windows.Forms.TextBox()
        Me.lbltxt趣味 = New System.Windows.Forms.Label()
        Me.txt散歩 = New System.Windows.Forms.TextBox()
        Me.lbltxt散歩 = New System.Windows.Forms.Label()
        Me.txt付き合い = New System.Windows.Forms.TextBox()
        Me.lbltxt付き合い = New System.Windows.Forms.Label()
        Me.txt老人クラブの参加 = New System.Windows.Forms.TextBox()
        Me.lbltxt老人クラブの参加 = New System.Windows.Forms.Label()
        Me.txt買物 = New System.Windows.Forms.TextBox()
        Me.lbltxt買物 = New System.Windows.Forms.Label()
        Me.txtその他の活動 = New System.Windows.Forms.TextBox()
        Me.lbltxtその他の活動 = New System.Windows.Forms.Label()
        Me.txt特記事項4 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項4 = New System.Windows.Forms.Label()
        Me.txt主治医 = New System.Windows.Forms.TextBox()
        Me.lbltxt主治医 = New System.Windows.Forms.Label()
        Me.txt家族間の連絡網 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族間の連絡網 = New System.Windows.Forms.Label()
        Me.txt入院受入先 = New System.Windows.Forms.TextBox()
        Me.lbltxt入院受入先 = New System.Windows.Forms.Label()
        Me.txt特記事項5 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項5 = New System.Windows.Forms.Label()
        Me.txt介護方法の指導 = New System.Windows.Forms.TextBox()
        Me.lbltxt介護方法の指導 = New System.Windows.Forms.Label()
        Me.txt社会資源の利用方法 = New System.Windows.Forms.TextBox()
        Me.lbltxt社会資源の利用方法 = New System.Windows.Forms.Label()
        Me.txt社会資源の利用費用 = New System.Windows.Forms.TextBox()
        Me.lbltxt社会資源の利用費用 = New System.Windows.Forms.Label()
        Me.txt特記事項6 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項6 = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(760, 56)
        '
        'lbl作成日
        '
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.AutoSize = True
        Me.lbl作成日.Location = New System.Drawing.Point(8, 108)
        Me.lbl作成日.Text = "作成日"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(52, 105)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(238, 104)
        Me.btn新規.Size = New System.Drawing.Size(80, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(324, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(410, 104)
        Me.btn削除.Size = New System.Drawing.Size(80, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 134)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 526)
        '
        'lbldate作成年月日
        '
        Me.lbldate作成年月日.AutoSize = True
        Me.lbldate作成年月日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate作成年月日.Name = "lbldate作成年月日"
        Me.lbldate作成年月日.Text = "作成年月日"
        '
        'date作成年月日
        '
        Me.date作成年月日.Name = "date作成年月日"
        Me.date作成年月日.Location = New System.Drawing.Point(180, 10)
        Me.date作成年月日.Size = New System.Drawing.Size(290, 19)
        Me.date作成年月日.Tag = "作成年月日,datetime"
        '
        'lbltxt主介護者
        '
        Me.lbltxt主介護者.AutoSize = True
        Me.lbltxt主介護者.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt主介護者.Name = "lbltxt主介護者"
        Me.lbltxt主介護者.Text = "主介護者（あり・なし）"
        '
        'txt主介護者
        '
        Me.txt主介護者.Name = "txt主介護者"
        Me.txt主介護者.Location = New System.Drawing.Point(745, 10)
        Me.txt主介護者.Size = New System.Drawing.Size(205, 19)
        Me.txt主介護者.Tag = "主介護者,varchar"
        '
        'lbltxt介護意欲
        '
        Me.lbltxt介護意欲.AutoSize = True
        Me.lbltxt介護意欲.Location = New System.Drawing.Point(10, 39)
        Me.lbltxt介護意欲.Name = "lbltxt介護意欲"
        Me.lbltxt介護意欲.Text = "介護意欲（積極的・消極的）"
        '
        'txt介護意欲
        '
        Me.txt介護意欲.Name = "txt介護意欲"
        Me.txt介護意欲.Location = New System.Drawing.Point(265, 36)
        Me.txt介護意欲.Size = New System.Drawing.Size(205, 19)
        Me.txt介護意欲.Tag = "介護意欲,varchar"
        '
        'lbltxt健康状態
        '
        Me.lbltxt健康状態.AutoSize = True
        Me.lbltxt健康状態.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt健康状態.Name = "lbltxt健康状態"
        Me.lbltxt健康状態.Text = "主介護者の健康状態（よい・悪い）"
        '
        'txt健康状態
        '
        Me.txt健康状態.Name = "txt健康状態"
        Me.txt健康状態.Location = New System.Drawing.Point(745, 36)
        Me.txt健康状態.Size = New System.Drawing.Size(205, 19)
        Me.txt健康状態.Tag = "健康状態,varchar"
        '
        'lbltxt就労
        '
        Me.lbltxt就労.AutoSize = True
        Me.lbltxt就労.Location = New System.Drawing.Point(10, 65)
        Me.lbltxt就労.Name = "lbltxt就労"
        Me.lbltxt就労.Text = "主介護者の就労（なし・あり）"
        '
        'txt就労
        '
        Me.txt就労.Name = "txt就労"
        Me.txt就労.Location = New System.Drawing.Point(265, 62)
        Me.txt就労.Size = New System.Drawing.Size(205, 19)
        Me.txt就労.Tag = "就労,varchar"
        '
        'lbltxt介護可能時間
        '
        Me.lbltxt介護可能時間.AutoSize = True
        Me.lbltxt介護可能時間.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt介護可能時間.Name = "lbltxt介護可能時間"
        Me.lbltxt介護可能時間.Text = "介護可能時間（時間／日）"
        '
        'txt介護可能時間
        '
        Me.txt介護可能時間.Name = "txt介護可能時間"
        Me.txt介護可能時間.Location = New System.Drawing.Point(745, 62)
        Me.txt介護可能時間.Size = New System.Drawing.Size(205, 19)
        Me.txt介護可能時間.Tag = "介護可能時間,varchar"
        '
        'lbltxt精神的負担感
        '
        Me.lbltxt精神的負担感.AutoSize = True
        Me.lbltxt精神的負担感.Location = New System.Drawing.Point(10, 91)
        Me.lbltxt精神的負担感.Name = "lbltxt精神的負担感"
        Me.lbltxt精神的負担感.Text = "精神的負担感（なし・あり）"
        '
        'txt精神的負担感
        '
        Me.txt精神的負担感.Name = "txt精神的負担感"
        Me.txt精神的負担感.Location = New System.Drawing.Point(265, 88)
        Me.txt精神的負担感.Size = New System.Drawing.Size(205, 19)
        Me.txt精神的負担感.Tag = "精神的負担感,varchar"
        '
        'lbltxt面会の頻度_回
        '
        Me.lbltxt面会の頻度_回.AutoSize = True
        Me.lbltxt面会の頻度_回.Location = New System.Drawing.Point(490, 91)
        Me.lbltxt面会の頻度_回.Name = "lbltxt面会の頻度_回"
        Me.lbltxt面会の頻度_回.Text = "面会の頻度（回）"
        '
        'txt面会の頻度_回
        '
        Me.txt面会の頻度_回.Name = "txt面会の頻度_回"
        Me.txt面会の頻度_回.Location = New System.Drawing.Point(745, 88)
        Me.txt面会の頻度_回.Size = New System.Drawing.Size(205, 19)
        Me.txt面会の頻度_回.Tag = "面会の頻度_回,varchar"
        '
        'lbltxt面会の頻度_期間
        '
        Me.lbltxt面会の頻度_期間.AutoSize = True
        Me.lbltxt面会の頻度_期間.Location = New System.Drawing.Point(10, 117)
        Me.lbltxt面会の頻度_期間.Name = "lbltxt面会の頻度_期間"
        Me.lbltxt面会の頻度_期間.Text = "面会の頻度（週・月・年）"
        '
        'txt面会の頻度_期間
        '
        Me.txt面会の頻度_期間.Name = "txt面会の頻度_期間"
        Me.txt面会の頻度_期間.Location = New System.Drawing.Point(265, 114)
        Me.txt面会の頻度_期間.Size = New System.Drawing.Size(205, 19)
        Me.txt面会の頻度_期間.Tag = "面会の頻度_期間,varchar"
        '
        'lbltxt副介護者
        '
        Me.lbltxt副介護者.AutoSize = True
        Me.lbltxt副介護者.Location = New System.Drawing.Point(490, 117)
        Me.lbltxt副介護者.Name = "lbltxt副介護者"
        Me.lbltxt副介護者.Text = "副介護者（あり・なし）"
        '
        'txt副介護者
        '
        Me.txt副介護者.Name = "txt副介護者"
        Me.txt副介護者.Location = New System.Drawing.Point(745, 114)
        Me.txt副介護者.Size = New System.Drawing.Size(205, 19)
        Me.txt副介護者.Tag = "副介護者,varchar"
        '
        'lbltxt介護期間_年
        '
        Me.lbltxt介護期間_年.AutoSize = True
        Me.lbltxt介護期間_年.Location = New System.Drawing.Point(10, 143)
        Me.lbltxt介護期間_年.Name = "lbltxt介護期間_年"
        Me.lbltxt介護期間_年.Text = "介護期間（年）"
        '
        'txt介護期間_年
        '
        Me.txt介護期間_年.Name = "txt介護期間_年"
        Me.txt介護期間_年.Location = New System.Drawing.Point(265, 140)
        Me.txt介護期間_年.Size = New System.Drawing.Size(205, 19)
        Me.txt介護期間_年.Tag = "介護期間_年,varchar"
        '
        'lbltxt介護期間_月
        '
        Me.lbltxt介護期間_月.AutoSize = True
        Me.lbltxt介護期間_月.Location = New System.Drawing.Point(490, 143)
        Me.lbltxt介護期間_月.Name = "lbltxt介護期間_月"
        Me.lbltxt介護期間_月.Text = "介護期間（月）"
        '
        'txt介護期間_月
        '
        Me.txt介護期間_月.Name = "txt介護期間_月"
        Me.txt介護期間_月.Location = New System.Drawing.Point(745, 140)
        Me.txt介護期間_月.Size = New System.Drawing.Size(205, 19)
        Me.txt介護期間_月.Tag = "介護期間_月,varchar"
        '
        'lbltxt家族関係
        '
        Me.lbltxt家族関係.AutoSize = True
        Me.lbltxt家族関係.Location = New System.Drawing.Point(10, 169)
        Me.lbltxt家族関係.Name = "lbltxt家族関係"
        Me.lbltxt家族関係.Text = "主介護者との家族関係（よい・悪い）"
        '
        'txt家族関係
        '
        Me.txt家族関係.Name = "txt家族関係"
        Me.txt家族関係.Location = New System.Drawing.Point(265, 166)
        Me.txt家族関係.Size = New System.Drawing.Size(205, 19)
        Me.txt家族関係.Tag = "家族関係,varchar"
        '
        'lbltxt育児
        '
        Me.lbltxt育児.AutoSize = True
        Me.lbltxt育児.Location = New System.Drawing.Point(490, 169)
        Me.lbltxt育児.Name = "lbltxt育児"
        Me.lbltxt育児.Text = "主介護者の育児（なし・あり）"
        '
        'txt育児
        '
        Me.txt育児.Name = "txt育児"
        Me.txt育児.Location = New System.Drawing.Point(745, 166)
        Me.txt育児.Size = New System.Drawing.Size(205, 19)
        Me.txt育児.Tag = "育児,varchar"
        '
        'lbltxt身体的負担感
        '
        Me.lbltxt身体的負担感.AutoSize = True
        Me.lbltxt身体的負担感.Location = New System.Drawing.Point(10, 195)
        Me.lbltxt身体的負担感.Name = "lbltxt身体的負担感"
        Me.lbltxt身体的負担感.Text = "身体的負担感（なし・あり）"
        '
        'txt身体的負担感
        '
        Me.txt身体的負担感.Name = "txt身体的負担感"
        Me.txt身体的負担感.Location = New System.Drawing.Point(265, 192)
        Me.txt身体的負担感.Size = New System.Drawing.Size(205, 19)
        Me.txt身体的負担感.Tag = "身体的負担感,varchar"
        '
        'lbltxt経済的負担感
        '
        Me.lbltxt経済的負担感.AutoSize = True
        Me.lbltxt経済的負担感.Location = New System.Drawing.Point(490, 195)
        Me.lbltxt経済的負担感.Name = "lbltxt経済的負担感"
        Me.lbltxt経済的負担感.Text = "経済的負担感（なし・あり）"
        '
        'txt経済的負担感
        '
        Me.txt経済的負担感.Name = "txt経済的負担感"
        Me.txt経済的負担感.Location = New System.Drawing.Point(745, 192)
        Me.txt経済的負担感.Size = New System.Drawing.Size(205, 19)
        Me.txt経済的負担感.Tag = "経済的負担感,varchar"
        '
        'lbltxt外出外泊_回
        '
        Me.lbltxt外出外泊_回.AutoSize = True
        Me.lbltxt外出外泊_回.Location = New System.Drawing.Point(10, 221)
        Me.lbltxt外出外泊_回.Name = "lbltxt外出外泊_回"
        Me.lbltxt外出外泊_回.Text = "外出＋外泊の頻度（回）"
        '
        'txt外出外泊_回
        '
        Me.txt外出外泊_回.Name = "txt外出外泊_回"
        Me.txt外出外泊_回.Location = New System.Drawing.Point(265, 218)
        Me.txt外出外泊_回.Size = New System.Drawing.Size(205, 19)
        Me.txt外出外泊_回.Tag = "外出外泊_回,varchar"
        '
        'lbltxt外出外泊_期間
        '
        Me.lbltxt外出外泊_期間.AutoSize = True
        Me.lbltxt外出外泊_期間.Location = New System.Drawing.Point(490, 221)
        Me.lbltxt外出外泊_期間.Name = "lbltxt外出外泊_期間"
        Me.lbltxt外出外泊_期間.Text = "外出＋外泊の頻度（週・月・年）"
        '
        'txt外出外泊_期間
        '
        Me.txt外出外泊_期間.Name = "txt外出外泊_期間"
        Me.txt外出外泊_期間.Location = New System.Drawing.Point(745, 218)
        Me.txt外出外泊_期間.Size = New System.Drawing.Size(205, 19)
        Me.txt外出外泊_期間.Tag = "外出外泊_期間,varchar"
        '
        'lbltxt特記事項1
        '
        Me.lbltxt特記事項1.AutoSize = True
        Me.lbltxt特記事項1.Location = New System.Drawing.Point(10, 247)
        Me.lbltxt特記事項1.Name = "lbltxt特記事項1"
        Me.lbltxt特記事項1.Text = "特記事項（介護力）"
        '
        'txt特記事項1
        '
        Me.txt特記事項1.Name = "txt特記事項1"
        Me.txt特記事項1.Location = New System.Drawing.Point(265, 244)
        Me.txt特記事項1.Size = New System.Drawing.Size(205, 60)
        Me.txt特記事項1.Tag = "特記事項1,varchar"
        Me.txt特記事項1.Multiline = True
        Me.txt特記事項1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt福祉用具の利用
        '
        Me.lbltxt福祉用具の利用.AutoSize = True
        Me.lbltxt福祉用具の利用.Location = New System.Drawing.Point(490, 247)
        Me.lbltxt福祉用具の利用.Name = "lbltxt福祉用具の利用"
        Me.lbltxt福祉用具の利用.Text = "福祉用具の利用（あり・なし）"
        '
        'txt福祉用具の利用
        '
        Me.txt福祉用具の利用.Name = "txt福祉用具の利用"
        Me.txt福祉用具の利用.Location = New System.Drawing.Point(745, 244)
        Me.txt福祉用具の利用.Size = New System.Drawing.Size(205, 19)
        Me.txt福祉用具の利用.Tag = "福祉用具の利用,varchar"
        '
        'lbltxt福祉用具の充足度
        '
        Me.lbltxt福祉用具の充足度.AutoSize = True
        Me.lbltxt福祉用具の充足度.Location = New System.Drawing.Point(490, 273)
        Me.lbltxt福祉用具の充足度.Name = "lbltxt福祉用具の充足度"
        Me.lbltxt福祉用具の充足度.Text = "福祉用具の充足度（充足・不足）"
        '
        'txt福祉用具の充足度
        '
        Me.txt福祉用具の充足度.Name = "txt福祉用具の充足度"
        Me.txt福祉用具の充足度.Location = New System.Drawing.Point(745, 270)
        Me.txt福祉用具の充足度.Size = New System.Drawing.Size(205, 19)
        Me.txt福祉用具の充足度.Tag = "福祉用具の充足度,varchar"
        '
        'lbltxt住宅改修の必要性
        '
        Me.lbltxt住宅改修の必要性.AutoSize = True
        Me.lbltxt住宅改修の必要性.Location = New System.Drawing.Point(490, 299)
        Me.lbltxt住宅改修の必要性.Name = "lbltxt住宅改修の必要性"
        Me.lbltxt住宅改修の必要性.Text = "住宅改修の必要性（不要・必要）"
        '
        'txt住宅改修の必要性
        '
        Me.txt住宅改修の必要性.Name = "txt住宅改修の必要性"
        Me.txt住宅改修の必要性.Location = New System.Drawing.Point(745, 296)
        Me.txt住宅改修の必要性.Size = New System.Drawing.Size(205, 19)
        Me.txt住宅改修の必要性.Tag = "住宅改修の必要性,varchar"
        '
        'lbltxt住宅環境_家
        '
        Me.lbltxt住宅環境_家.AutoSize = True
        Me.lbltxt住宅環境_家.Location = New System.Drawing.Point(10, 313)
        Me.lbltxt住宅環境_家.Name = "lbltxt住宅環境_家"
        Me.lbltxt住宅環境_家.Text = "住宅環境（持ち家・借家）"
        '
        'txt住宅環境_家
        '
        Me.txt住宅環境_家.Name = "txt住宅環境_家"
        Me.txt住宅環境_家.Location = New System.Drawing.Point(265, 310)
        Me.txt住宅環境_家.Size = New System.Drawing.Size(205, 19)
        Me.txt住宅環境_家.Tag = "住宅環境_家,varchar"
        '
        'lbltxt住宅環境_自室
        '
        Me.lbltxt住宅環境_自室.AutoSize = True
        Me.lbltxt住宅環境_自室.Location = New System.Drawing.Point(490, 325)
        Me.lbltxt住宅環境_自室.Name = "lbltxt住宅環境_自室"
        Me.lbltxt住宅環境_自室.Text = "住宅環境（自室あり・自室なし）"
        '
        'txt住宅環境_自室
        '
        Me.txt住宅環境_自室.Name = "txt住宅環境_自室"
        Me.txt住宅環境_自室.Location = New System.Drawing.Point(745, 322)
        Me.txt住宅環境_自室.Size = New System.Drawing.Size(205, 19)
        Me.txt住宅環境_自室.Tag = "住宅環境_自室,varchar"
        '
        'lbltxt住宅環境_種類
        '
        Me.lbltxt住宅環境_種類.AutoSize = True
        Me.lbltxt住宅環境_種類.Location = New System.Drawing.Point(10, 339)
        Me.lbltxt住宅環境_種類.Name = "lbltxt住宅環境_種類"
        Me.lbltxt住宅環境_種類.Text = "住宅環境（一戸建て・集合住宅）"
        '
        'txt住宅環境_種類
        '
        Me.txt住宅環境_種類.Name = "txt住宅環境_種類"
        Me.txt住宅環境_種類.Location = New System.Drawing.Point(265, 336)
        Me.txt住宅環境_種類.Size = New System.Drawing.Size(205, 19)
        Me.txt住宅環境_種類.Tag = "住宅環境_種類,varchar"
        '
        'lbltxt住居環境_回数
        '
        Me.lbltxt住居環境_回数.AutoSize = True
        Me.lbltxt住居環境_回数.Location = New System.Drawing.Point(490, 351)
        Me.lbltxt住居環境_回数.Name = "lbltxt住居環境_回数"
        Me.lbltxt住居環境_回数.Text = "住宅環境（１階・２階以上）"
        '
        'txt住居環境_回数
        '
        Me.txt住居環境_回数.Name = "txt住居環境_回数"
        Me.txt住居環境_回数.Location = New System.Drawing.Point(745, 348)
        Me.txt住居環境_回数.Size = New System.Drawing.Size(205, 19)
        Me.txt住居環境_回数.Tag = "住居環境_回数,varchar"
        '
        'lbltxt特記事項2
        '
        Me.lbltxt特記事項2.AutoSize = True
        Me.lbltxt特記事項2.Location = New System.Drawing.Point(10, 365)
        Me.lbltxt特記事項2.Name = "lbltxt特記事項2"
        Me.lbltxt特記事項2.Text = "特記事項（生活環境）"
        '
        'txt特記事項2
        '
        Me.txt特記事項2.Name = "txt特記事項2"
        Me.txt特記事項2.Location = New System.Drawing.Point(265, 362)
        Me.txt特記事項2.Size = New System.Drawing.Size(205, 60)
        Me.txt特記事項2.Tag = "特記事項2,varchar"
        Me.txt特記事項2.Multiline = True
        Me.txt特記事項2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'chk居住地域_訪問介護
        '
        Me.chk居住地域_訪問介護.Name = "chk居住地域_訪問介護"
        Me.chk居住地域_訪問介護.AutoSize = True
        Me.chk居住地域_訪問介護.Location = New System.Drawing.Point(490, 374)
        Me.chk居住地域_訪問介護.Text = "居住地域にある：訪問介護(ﾎｰﾑﾍﾙﾌﾟｻｰﾋﾞｽ)"
        Me.chk居住地域_訪問介護.Tag = "居住地域_訪問介護,bit"
        '
        'chk居住地域_訪問入浴介護
        '
        Me.chk居住地域_訪問入浴介護.Name = "chk居住地域_訪問入浴介護"
        Me.chk居住地域_訪問入浴介護.AutoSize = True
        Me.chk居住地域_訪問入浴介護.Location = New System.Drawing.Point(490, 400)
        Me.chk居住地域_訪問入浴介護.Text = "居住地域にある：訪問入浴介護"
        Me.chk居住地域_訪問入浴介護.Tag = "居住地域_訪問入浴介護,bit"
        '
        'chk居住地域_訪問看護
        '
        Me.chk居住地域_訪問看護.Name = "chk居住地域_訪問看護"
        Me.chk居住地域_訪問看護.AutoSize = True
        Me.chk居住地域_訪問看護.Location = New System.Drawing.Point(490, 426)
        Me.chk居住地域_訪問看護.Text = "居住地域にある：訪問看護"
        Me.chk居住地域_訪問看護.Tag = "居住地域_訪問看護,bit"
        '
        'chk居住地域_訪問リハ
        '
        Me.chk居住地域_訪問リハ.Name = "chk居住地域_訪問リハ"
        Me.chk居住地域_訪問リハ.AutoSize = True
        Me.chk居住地域_訪問リハ.Location = New System.Drawing.Point(10, 428)
        Me.chk居住地域_訪問リハ.Text = "居住地域にある：訪問ﾘﾊﾋﾞﾘﾃｰｼｮﾝ"
        Me.chk居住地域_訪問リハ.Tag = "居住地域_訪問リハ,bit"
        '
        'chk居住地域_居宅療養管理指導
        '
        Me.chk居住地域_居宅療養管理指導.Name = "chk居住地域_居宅療養管理指導"
        Me.chk居住地域_居宅療養管理指導.AutoSize = True
        Me.chk居住地域_居宅療養管理指導.Location = New System.Drawing.Point(490, 452)
        Me.chk居住地域_居宅療養管理指導.Text = "居住地域にある：居宅療養管理指導"
        Me.chk居住地域_居宅療養管理指導.Tag = "居住地域_居宅療養管理指導,bit"
        '
        'chk居住地域_通所介護
        '
        Me.chk居住地域_通所介護.Name = "chk居住地域_通所介護"
        Me.chk居住地域_通所介護.AutoSize = True
        Me.chk居住地域_通所介護.Location = New System.Drawing.Point(10, 454)
        Me.chk居住地域_通所介護.Text = "居住地域にある：通所介護(ﾃﾞｲｻｰﾋﾞｽ)"
        Me.chk居住地域_通所介護.Tag = "居住地域_通所介護,bit"
        '
        'chk居住地域_通所リハ
        '
        Me.chk居住地域_通所リハ.Name = "chk居住地域_通所リハ"
        Me.chk居住地域_通所リハ.AutoSize = True
        Me.chk居住地域_通所リハ.Location = New System.Drawing.Point(490, 478)
        Me.chk居住地域_通所リハ.Text = "居住地域にある：通所ﾘﾊﾋﾞﾘﾃｰｼｮﾝ(ﾃﾞｲｹｱ)"
        Me.chk居住地域_通所リハ.Tag = "居住地域_通所リハ,bit"
        '
        'chk居住地域_介護老人福祉施設
        '
        Me.chk居住地域_介護老人福祉施設.Name = "chk居住地域_介護老人福祉施設"
        Me.chk居住地域_介護老人福祉施設.AutoSize = True
        Me.chk居住地域_介護老人福祉施設.Location = New System.Drawing.Point(10, 480)
        Me.chk居住地域_介護老人福祉施設.Text = "居住地域にある：介護老人福祉施設"
        Me.chk居住地域_介護老人福祉施設.Tag = "居住地域_介護老人福祉施設,bit"
        '
        'chk居住地域_介護老人保健施設
        '
        Me.chk居住地域_介護老人保健施設.Name = "chk居住地域_介護老人保健施設"
        Me.chk居住地域_介護老人保健施設.AutoSize = True
        Me.chk居住地域_介護老人保健施設.Location = New System.Drawing.Point(490, 504)
        Me.chk居住地域_介護老人保健施設.Text = "居住地域にある：介護老人保健施設"
        Me.chk居住地域_介護老人保健施設.Tag = "居住地域_介護老人保健施設,bit"
        '
        'chk居住地域_介護療養型医療施設
        '
        Me.chk居住地域_介護療養型医療施設.Name = "chk居住地域_介護療養型医療施設"
        Me.chk居住地域_介護療養型医療施設.AutoSize = True
        Me.chk居住地域_介護療養型医療施設.Location = New System.Drawing.Point(10, 506)
        Me.chk居住地域_介護療養型医療施設.Text = "居住地域にある：介護療養型医療施設"
        Me.chk居住地域_介護療養型医療施設.Tag = "居住地域_介護療養型医療施設,bit"
        '
        'chk居住地域_施設_その他
        '
        Me.chk居住地域_施設_その他.Name = "chk居住地域_施設_その他"
        Me.chk居住地域_施設_その他.AutoSize = True
        Me.chk居住地域_施設_その他.Location = New System.Drawing.Point(490, 530)
        Me.chk居住地域_施設_その他.Text = "居住地域にある：その他（施設）"
        Me.chk居住地域_施設_その他.Tag = "居住地域_施設_その他,bit"
        '
        'chk利用意思_訪問介護
        '
        Me.chk利用意思_訪問介護.Name = "chk利用意思_訪問介護"
        Me.chk利用意思_訪問介護.AutoSize = True
        Me.chk利用意思_訪問介護.Location = New System.Drawing.Point(10, 532)
        Me.chk利用意思_訪問介護.Text = "利用する意思あり：訪問介護(ﾎｰﾑﾍﾙﾌﾟｻｰﾋﾞｽ)"
        Me.chk利用意思_訪問介護.Tag = "利用意思_訪問介護,bit"
        '
        'chk利用意思_訪問入浴介護
        '
        Me.chk利用意思_訪問入浴介護.Name = "chk利用意思_訪問入浴介護"
        Me.chk利用意思_訪問入浴介護.AutoSize = True
        Me.chk利用意思_訪問入浴介護.Location = New System.Drawing.Point(490, 556)
        Me.chk利用意思_訪問入浴介護.Text = "利用する意思あり：訪問入浴介護"
        Me.chk利用意思_訪問入浴介護.Tag = "利用意思_訪問入浴介護,bit"
        '
        'chk利用意思_訪問看護
        '
        Me.chk利用意思_訪問看護.Name = "chk利用意思_訪問看護"
        Me.chk利用意思_訪問看護.AutoSize = True
        Me.chk利用意思_訪問看護.Location = New System.Drawing.Point(10, 558)
        Me.chk利用意思_訪問看護.Text = "利用する意思あり：訪問看護"
        Me.chk利用意思_訪問看護.Tag = "利用意思_訪問看護,bit"
        '
        'chk利用意思_訪問リハ
        '
        Me.chk利用意思_訪問リハ.Name = "chk利用意思_訪問リハ"
        Me.chk利用意思_訪問リハ.AutoSize = True
        Me.chk利用意思_訪問リハ.Location = New System.Drawing.Point(490, 582)
        Me.chk利用意思_訪問リハ.Text = "利用する意思あり：訪問ﾘﾊﾋﾞﾘﾃｰｼｮﾝ"
        Me.chk利用意思_訪問リハ.Tag = "利用意思_訪問リハ,bit"
        '
        'chk利用意思_居宅療養管理指導
        '
        Me.chk利用意思_居宅療養管理指導.Name = "chk利用意思_居宅療養管理指導"
        Me.chk利用意思_居宅療養管理指導.AutoSize = True
        Me.chk利用意思_居宅療養管理指導.Location = New System.Drawing.Point(10, 584)
        Me.chk利用意思_居宅療養管理指導.Text = "利用する意思あり：居宅療養管理指導"
        Me.chk利用意思_居宅療養管理指導.Tag = "利用意思_居宅療養管理指導,bit"
        '
        'chk利用意思_通所介護
        '
        Me.chk利用意思_通所介護.Name = "chk利用意思_通所介護"
        Me.chk利用意思_通所介護.AutoSize = True
        Me.chk利用意思_通所介護.Location = New System.Drawing.Point(490, 608)
        Me.chk利用意思_通所介護.Text = "利用する意思あり：通所介護(ﾃﾞｲｻｰﾋﾞｽ)"
        Me.chk利用意思_通所介護.Tag = "利用意思_通所介護,bit"
        '
        'chk利用意思_通所リハ
        '
        Me.chk利用意思_通所リハ.Name = "chk利用意思_通所リハ"
        Me.chk利用意思_通所リハ.AutoSize = True
        Me.chk利用意思_通所リハ.Location = New System.Drawing.Point(10, 610)
        Me.chk利用意思_通所リハ.Text = "利用する意思あり：通所ﾘﾊﾋﾞﾘﾃｰｼｮﾝ(ﾃﾞｲｹｱ)"
        Me.chk利用意思_通所リハ.Tag = "利用意思_通所リハ,bit"
        '
        'chk利用意思_介護老人福祉施設
        '
        Me.chk利用意思_介護老人福祉施設.Name = "chk利用意思_介護老人福祉施設"
        Me.chk利用意思_介護老人福祉施設.AutoSize = True
        Me.chk利用意思_介護老人福祉施設.Location = New System.Drawing.Point(490, 634)
        Me.chk利用意思_介護老人福祉施設.Text = "利用する意思あり：介護老人福祉施設"
        Me.chk利用意思_介護老人福祉施設.Tag = "利用意思_介護老人福祉施設,bit"
        '
        'chk利用意思_介護老人保健施設
        '
        Me.chk利用意思_介護老人保健施設.Name = "chk利用意思_介護老人保健施設"
        Me.chk利用意思_介護老人保健施設.AutoSize = True
        Me.chk利用意思_介護老人保健施設.Location = New System.Drawing.Point(10, 636)
        Me.chk利用意思_介護老人保健施設.Text = "利用する意思あり：介護老人保健施設"
        Me.chk利用意思_介護老人保健施設.Tag = "利用意思_介護老人保健施設,bit"
        '
        'chk利用意思_介護療養型医療施設
        '
        Me.chk利用意思_介護療養型医療施設.Name = "chk利用意思_介護療養型医療施設"
        Me.chk利用意思_介護療養型医療施設.AutoSize = True
        Me.chk利用意思_介護療養型医療施設.Location = New System.Drawing.Point(490, 660)
        Me.chk利用意思_介護療養型医療施設.Text = "利用する意思あり：介護療養型医療施設"
        Me.chk利用意思_介護療養型医療施設.Tag = "利用意思_介護療養型医療施設,bit"
        '
        'chk利用意思_施設_その他
        '
        Me.chk利用意思_施設_その他.Name = "chk利用意思_施設_その他"
        Me.chk利用意思_施設_その他.AutoSize = True
        Me.chk利用意思_施設_その他.Location = New System.Drawing.Point(10, 662)
        Me.chk利用意思_施設_その他.Text = "利用する意思あり：その他（施設）"
        Me.chk利用意思_施設_その他.Tag = "利用意思_施設_その他,bit"
        '
        'chk居住地域_福祉用具貸与
        '
        Me.chk居住地域_福祉用具貸与.Name = "chk居住地域_福祉用具貸与"
        Me.chk居住地域_福祉用具貸与.AutoSize = True
        Me.chk居住地域_福祉用具貸与.Location = New System.Drawing.Point(490, 686)
        Me.chk居住地域_福祉用具貸与.Text = "居住地域にある：福祉用具貸与"
        Me.chk居住地域_福祉用具貸与.Tag = "居住地域_福祉用具貸与,bit"
        '
        'chk居住地域_短期入所生活介護
        '
        Me.chk居住地域_短期入所生活介護.Name = "chk居住地域_短期入所生活介護"
        Me.chk居住地域_短期入所生活介護.AutoSize = True
        Me.chk居住地域_短期入所生活介護.Location = New System.Drawing.Point(10, 688)
        Me.chk居住地域_短期入所生活介護.Text = "居住地域にある：短期入所生活介護(特養)"
        Me.chk居住地域_短期入所生活介護.Tag = "居住地域_短期入所生活介護,bit"
        '
        'chk居住地域_短期入所療養介護
        '
        Me.chk居住地域_短期入所療養介護.Name = "chk居住地域_短期入所療養介護"
        Me.chk居住地域_短期入所療養介護.AutoSize = True
        Me.chk居住地域_短期入所療養介護.Location = New System.Drawing.Point(490, 712)
        Me.chk居住地域_短期入所療養介護.Text = "居住地域にある：短期入所療養介護(老健等)"
        Me.chk居住地域_短期入所療養介護.Tag = "居住地域_短期入所療養介護,bit"
        '
        'chk居住地域_認知症対応型共同生活介護
        '
        Me.chk居住地域_認知症対応型共同生活介護.Name = "chk居住地域_認知症対応型共同生活介護"
        Me.chk居住地域_認知症対応型共同生活介護.AutoSize = True
        Me.chk居住地域_認知症対応型共同生活介護.Location = New System.Drawing.Point(10, 714)
        Me.chk居住地域_認知症対応型共同生活介護.Text = "居住地域にある：認知症対応型共同生活介護"
        Me.chk居住地域_認知症対応型共同生活介護.Tag = "居住地域_認知症対応型共同生活介護,bit"
        '
        'chk居住地域_特定施設入所者生活介護
        '
        Me.chk居住地域_特定施設入所者生活介護.Name = "chk居住地域_特定施設入所者生活介護"
        Me.chk居住地域_特定施設入所者生活介護.AutoSize = True
        Me.chk居住地域_特定施設入所者生活介護.Location = New System.Drawing.Point(490, 738)
        Me.chk居住地域_特定施設入所者生活介護.Text = "居住地域にある：特定施設入所者生活介護"
        Me.chk居住地域_特定施設入所者生活介護.Tag = "居住地域_特定施設入所者生活介護,bit"
        '
        'chk居住地域_福祉用具購入
        '
        Me.chk居住地域_福祉用具購入.Name = "chk居住地域_福祉用具購入"
        Me.chk居住地域_福祉用具購入.AutoSize = True
        Me.chk居住地域_福祉用具購入.Location = New System.Drawing.Point(10, 740)
        Me.chk居住地域_福祉用具購入.Text = "居住地域にある：福祉用具購入"
        Me.chk居住地域_福祉用具購入.Tag = "居住地域_福祉用具購入,bit"
        '
        'chk居住地域_住宅改修
        '
        Me.chk居住地域_住宅改修.Name = "chk居住地域_住宅改修"
        Me.chk居住地域_住宅改修.AutoSize = True
        Me.chk居住地域_住宅改修.Location = New System.Drawing.Point(490, 764)
        Me.chk居住地域_住宅改修.Text = "居住地域にある：住宅改修"
        Me.chk居住地域_住宅改修.Tag = "居住地域_住宅改修,bit"
        '
        'chk居住地域_サービス_その他
        '
        Me.chk居住地域_サービス_その他.Name = "chk居住地域_サービス_その他"
        Me.chk居住地域_サービス_その他.AutoSize = True
        Me.chk居住地域_サービス_その他.Location = New System.Drawing.Point(10, 766)
        Me.chk居住地域_サービス_その他.Text = "居住地域にある：その他（サービス）"
        Me.chk居住地域_サービス_その他.Tag = "居住地域_サービス_その他,bit"
        '
        'chk利用意思_福祉用具貸与
        '
        Me.chk利用意思_福祉用具貸与.Name = "chk利用意思_福祉用具貸与"
        Me.chk利用意思_福祉用具貸与.AutoSize = True
        Me.chk利用意思_福祉用具貸与.Location = New System.Drawing.Point(490, 790)
        Me.chk利用意思_福祉用具貸与.Text = "利用する意思あり：福祉用具貸与"
        Me.chk利用意思_福祉用具貸与.Tag = "利用意思_福祉用具貸与,bit"
        '
        'chk利用意思_短期入所生活介護
        '
        Me.chk利用意思_短期入所生活介護.Name = "chk利用意思_短期入所生活介護"
        Me.chk利用意思_短期入所生活介護.AutoSize = True
        Me.chk利用意思_短期入所生活介護.Location = New System.Drawing.Point(10, 792)
        Me.chk利用意思_短期入所生活介護.Text = "利用する意思あり：短期入所生活介護(特養)"
        Me.chk利用意思_短期入所生活介護.Tag = "利用意思_短期入所生活介護,bit"
        '
        'chk利用意思_短期入所療養介護
        '
        Me.chk利用意思_短期入所療養介護.Name = "chk利用意思_短期入所療養介護"
        Me.chk利用意思_短期入所療養介護.AutoSize = True
        Me.chk利用意思_短期入所療養介護.Location = New System.Drawing.Point(490, 816)
        Me.chk利用意思_短期入所療養介護.Text = "利用する意思あり：短期入所療養介護(老健等)"
        Me.chk利用意思_短期入所療養介護.Tag = "利用意思_短期入所療養介護,bit"
        '
        'chk利用意思_認知症対応型共同生活介護
        '
        Me.chk利用意思_認知症対応型共同生活介護.Name = "chk利用意思_認知症対応型共同生活介護"
        Me.chk利用意思_認知症対応型共同生活介護.AutoSize = True
        Me.chk利用意思_認知症対応型共同生活介護.Location = New System.Drawing.Point(10, 818)
        Me.chk利用意思_認知症対応型共同生活介護.Text = "利用する意思あり：認知症対応型共同生活介護"
        Me.chk利用意思_認知症対応型共同生活介護.Tag = "利用意思_認知症対応型共同生活介護,bit"
        '
        'chk利用意思_特定施設入所者生活介護
        '
        Me.chk利用意思_特定施設入所者生活介護.Name = "chk利用意思_特定施設入所者生活介護"
        Me.chk利用意思_特定施設入所者生活介護.AutoSize = True
        Me.chk利用意思_特定施設入所者生活介護.Location = New System.Drawing.Point(490, 842)
        Me.chk利用意思_特定施設入所者生活介護.Text = "利用する意思あり：特定施設入所者生活介護"
        Me.chk利用意思_特定施設入所者生活介護.Tag = "利用意思_特定施設入所者生活介護,bit"
        '
        'chk利用意思_福祉用具購入
        '
        Me.chk利用意思_福祉用具購入.Name = "chk利用意思_福祉用具購入"
        Me.chk利用意思_福祉用具購入.AutoSize = True
        Me.chk利用意思_福祉用具購入.Location = New System.Drawing.Point(10, 844)
        Me.chk利用意思_福祉用具購入.Text = "利用する意思あり：福祉用具購入"
        Me.chk利用意思_福祉用具購入.Tag = "利用意思_福祉用具購入,bit"
        '
        'chk利用意思_住宅改修
        '
        Me.chk利用意思_住宅改修.Name = "chk利用意思_住宅改修"
        Me.chk利用意思_住宅改修.AutoSize = True
        Me.chk利用意思_住宅改修.Location = New System.Drawing.Point(490, 868)
        Me.chk利用意思_住宅改修.Text = "利用する意思あり：住宅改修"
        Me.chk利用意思_住宅改修.Tag = "利用意思_住宅改修,bit"
        '
        'chk利用意思_サービス_その他
        '
        Me.chk利用意思_サービス_その他.Name = "chk利用意思_サービス_その他"
        Me.chk利用意思_サービス_その他.AutoSize = True
        Me.chk利用意思_サービス_その他.Location = New System.Drawing.Point(10, 870)
        Me.chk利用意思_サービス_その他.Text = "利用する意思あり：その他（サービス）"
        Me.chk利用意思_サービス_その他.Tag = "利用意思_サービス_その他,bit"
        '
        'lbltxt特記事項3
        '
        Me.lbltxt特記事項3.AutoSize = True
        Me.lbltxt特記事項3.Location = New System.Drawing.Point(490, 897)
        Me.lbltxt特記事項3.Name = "lbltxt特記事項3"
        Me.lbltxt特記事項3.Text = "特記事項（利用できる社会資源）"
        '
        'txt特記事項3
        '
        Me.txt特記事項3.Name = "txt特記事項3"
        Me.txt特記事項3.Location = New System.Drawing.Point(745, 894)
        Me.txt特記事項3.Size = New System.Drawing.Size(205, 60)
        Me.txt特記事項3.Tag = "特記事項3,varchar"
        Me.txt特記事項3.Multiline = True
        Me.txt特記事項3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt趣味
        '
        Me.lbltxt趣味.AutoSize = True
        Me.lbltxt趣味.Location = New System.Drawing.Point(10, 899)
        Me.lbltxt趣味.Name = "lbltxt趣味"
        Me.lbltxt趣味.Text = "趣味（あり・なし）"
        '
        'txt趣味
        '
        Me.txt趣味.Name = "txt趣味"
        Me.txt趣味.Location = New System.Drawing.Point(265, 896)
        Me.txt趣味.Size = New System.Drawing.Size(205, 19)
        Me.txt趣味.Tag = "趣味,varchar"
        '
        'lbltxt散歩
        '
        Me.lbltxt散歩.AutoSize = True
        Me.lbltxt散歩.Location = New System.Drawing.Point(10, 925)
        Me.lbltxt散歩.Name = "lbltxt散歩"
        Me.lbltxt散歩.Text = "散歩（あり・なし）"
        '
        'txt散歩
        '
        Me.txt散歩.Name = "txt散歩"
        Me.txt散歩.Location = New System.Drawing.Point(265, 922)
        Me.txt散歩.Size = New System.Drawing.Size(205, 19)
        Me.txt散歩.Tag = "散歩,varchar"
        '
        'lbltxt付き合い
        '
        Me.lbltxt付き合い.AutoSize = True
        Me.lbltxt付き合い.Location = New System.Drawing.Point(10, 951)
        Me.lbltxt付き合い.Name = "lbltxt付き合い"
        Me.lbltxt付き合い.Text = "付き合い（近所、友人）（あり・なし）"
        '
        'txt付き合い
        '
        Me.txt付き合い.Name = "txt付き合い"
        Me.txt付き合い.Location = New System.Drawing.Point(265, 948)
        Me.txt付き合い.Size = New System.Drawing.Size(205, 19)
        Me.txt付き合い.Tag = "付き合い,varchar"
        '
        'lbltxt老人クラブの参加
        '
        Me.lbltxt老人クラブの参加.AutoSize = True
        Me.lbltxt老人クラブの参加.Location = New System.Drawing.Point(490, 963)
        Me.lbltxt老人クラブの参加.Name = "lbltxt老人クラブの参加"
        Me.lbltxt老人クラブの参加.Text = "老人クラブの参加（あり・なし）"
        '
        'txt老人クラブの参加
        '
        Me.txt老人クラブの参加.Name = "txt老人クラブの参加"
        Me.txt老人クラブの参加.Location = New System.Drawing.Point(745, 960)
        Me.txt老人クラブの参加.Size = New System.Drawing.Size(205, 19)
        Me.txt老人クラブの参加.Tag = "老人クラブの参加,varchar"
        '
        'lbltxt買物
        '
        Me.lbltxt買物.AutoSize = True
        Me.lbltxt買物.Location = New System.Drawing.Point(10, 977)
        Me.lbltxt買物.Name = "lbltxt買物"
        Me.lbltxt買物.Text = "買物（あり・なし）"
        '
        'txt買物
        '
        Me.txt買物.Name = "txt買物"
        Me.txt買物.Location = New System.Drawing.Point(265, 974)
        Me.txt買物.Size = New System.Drawing.Size(205, 19)
        Me.txt買物.Tag = "買物,varchar"
        '
        'lbltxtその他の活動
        '
        Me.lbltxtその他の活動.AutoSize = True
        Me.lbltxtその他の活動.Location = New System.Drawing.Point(490, 989)
        Me.lbltxtその他の活動.Name = "lbltxtその他の活動"
        Me.lbltxtその他の活動.Text = "その他の活動（あり・なし）"
        '
        'txtその他の活動
        '
        Me.txtその他の活動.Name = "txtその他の活動"
        Me.txtその他の活動.Location = New System.Drawing.Point(745, 986)
        Me.txtその他の活動.Size = New System.Drawing.Size(205, 19)
        Me.txtその他の活動.Tag = "その他の活動,varchar"
        '
        'lbltxt特記事項4
        '
        Me.lbltxt特記事項4.AutoSize = True
        Me.lbltxt特記事項4.Location = New System.Drawing.Point(10, 1003)
        Me.lbltxt特記事項4.Name = "lbltxt特記事項4"
        Me.lbltxt特記事項4.Text = "特記事項（社会活動への参加）"
        '
        'txt特記事項4
        '
        Me.txt特記事項4.Name = "txt特記事項4"
        Me.txt特記事項4.Location = New System.Drawing.Point(265, 1000)
        Me.txt特記事項4.Size = New System.Drawing.Size(205, 60)
        Me.txt特記事項4.Tag = "特記事項4,varchar"
        Me.txt特記事項4.Multiline = True
        Me.txt特記事項4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt主治医
        '
        Me.lbltxt主治医.AutoSize = True
        Me.lbltxt主治医.Location = New System.Drawing.Point(490, 1015)
        Me.lbltxt主治医.Name = "lbltxt主治医"
        Me.lbltxt主治医.Text = "主治医（あり・なし）"
        '
        'txt主治医
        '
        Me.txt主治医.Name = "txt主治医"
        Me.txt主治医.Location = New System.Drawing.Point(745, 1012)
        Me.txt主治医.Size = New System.Drawing.Size(205, 19)
        Me.txt主治医.Tag = "主治医,varchar"
        '
        'lbltxt家族間の連絡網
        '
        Me.lbltxt家族間の連絡網.AutoSize = True
        Me.lbltxt家族間の連絡網.Location = New System.Drawing.Point(490, 1041)
        Me.lbltxt家族間の連絡網.Name = "lbltxt家族間の連絡網"
        Me.lbltxt家族間の連絡網.Text = "家族間の連絡網（あり・なし）"
        '
        'txt家族間の連絡網
        '
        Me.txt家族間の連絡網.Name = "txt家族間の連絡網"
        Me.txt家族間の連絡網.Location = New System.Drawing.Point(745, 1038)
        Me.txt家族間の連絡網.Size = New System.Drawing.Size(205, 19)
        Me.txt家族間の連絡網.Tag = "家族間の連絡網,varchar"
        '
        'lbltxt入院受入先
        '
        Me.lbltxt入院受入先.AutoSize = True
        Me.lbltxt入院受入先.Location = New System.Drawing.Point(490, 1067)
        Me.lbltxt入院受入先.Name = "lbltxt入院受入先"
        Me.lbltxt入院受入先.Text = "入院受け入れ先（あり・なし）"
        '
        'txt入院受入先
        '
        Me.txt入院受入先.Name = "txt入院受入先"
        Me.txt入院受入先.Location = New System.Drawing.Point(745, 1064)
        Me.txt入院受入先.Size = New System.Drawing.Size(205, 19)
        Me.txt入院受入先.Tag = "入院受入先,varchar"
        '
        'lbltxt特記事項5
        '
        Me.lbltxt特記事項5.AutoSize = True
        Me.lbltxt特記事項5.Location = New System.Drawing.Point(10, 1069)
        Me.lbltxt特記事項5.Name = "lbltxt特記事項5"
        Me.lbltxt特記事項5.Text = "特記事項（緊急時の対応）"
        '
        'txt特記事項5
        '
        Me.txt特記事項5.Name = "txt特記事項5"
        Me.txt特記事項5.Location = New System.Drawing.Point(265, 1066)
        Me.txt特記事項5.Size = New System.Drawing.Size(205, 19)
        Me.txt特記事項5.Tag = "特記事項5,varchar"
        '
        'lbltxt介護方法の指導
        '
        Me.lbltxt介護方法の指導.AutoSize = True
        Me.lbltxt介護方法の指導.Location = New System.Drawing.Point(490, 1093)
        Me.lbltxt介護方法の指導.Name = "lbltxt介護方法の指導"
        Me.lbltxt介護方法の指導.Text = "介護方法の指導（受けた・受けていない）"
        '
        'txt介護方法の指導
        '
        Me.txt介護方法の指導.Name = "txt介護方法の指導"
        Me.txt介護方法の指導.Location = New System.Drawing.Point(745, 1090)
        Me.txt介護方法の指導.Size = New System.Drawing.Size(205, 19)
        Me.txt介護方法の指導.Tag = "介護方法の指導,varchar"
        '
        'lbltxt社会資源の利用方法
        '
        Me.lbltxt社会資源の利用方法.AutoSize = True
        Me.lbltxt社会資源の利用方法.Location = New System.Drawing.Point(10, 1095)
        Me.lbltxt社会資源の利用方法.Name = "lbltxt社会資源の利用方法"
        Me.lbltxt社会資源の利用方法.Text = "社会資源の利用方法（知っている・知らない）"
        '
        'txt社会資源の利用方法
        '
        Me.txt社会資源の利用方法.Name = "txt社会資源の利用方法"
        Me.txt社会資源の利用方法.Location = New System.Drawing.Point(265, 1092)
        Me.txt社会資源の利用方法.Size = New System.Drawing.Size(205, 19)
        Me.txt社会資源の利用方法.Tag = "社会資源の利用方法,varchar"
        '
        'lbltxt社会資源の利用費用
        '
        Me.lbltxt社会資源の利用費用.AutoSize = True
        Me.lbltxt社会資源の利用費用.Location = New System.Drawing.Point(490, 1119)
        Me.lbltxt社会資源の利用費用.Name = "lbltxt社会資源の利用費用"
        Me.lbltxt社会資源の利用費用.Text = "社会資源の利用費用（知っている・知らない）"
        '
        'txt社会資源の利用費用
        '
        Me.txt社会資源の利用費用.Name = "txt社会資源の利用費用"
        Me.txt社会資源の利用費用.Location = New System.Drawing.Point(745, 1116)
        Me.txt社会資源の利用費用.Size = New System.Drawing.Size(205, 19)
        Me.txt社会資源の利用費用.Tag = "社会資源の利用費用,varchar"
        '
        'lbltxt特記事項6
        '
        Me.lbltxt特記事項6.AutoSize = True
        Me.lbltxt特記事項6.Location = New System.Drawing.Point(10, 1121)
        Me.lbltxt特記事項6.Name = "lbltxt特記事項6"
        Me.lbltxt特記事項6.Text = "特記事項（家族への指導）"
        '
        'txt特記事項6
        '
        Me.txt特記事項6.Name = "txt特記事項6"
        Me.txt特記事項6.Location = New System.Drawing.Point(265, 1118)
        Me.txt特記事項6.Size = New System.Drawing.Size(205, 19)
        Me.txt特記事項6.Tag = "特記事項6,varchar"
        '
        'f包括的自立支援プログラム_在宅の検討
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
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbldate作成年月日)
        Me.pnl項目.Controls.Add(Me.date作成年月日)
        Me.pnl項目.Controls.Add(Me.lbltxt主介護者)
        Me.pnl項目.Controls.Add(Me.txt主介護者)
        Me.pnl項目.Controls.Add(Me.lbltxt介護意欲)
        Me.pnl項目.Controls.Add(Me.txt介護意欲)
        Me.pnl項目.Controls.Add(Me.lbltxt健康状態)
        Me.pnl項目.Controls.Add(Me.txt健康状態)
        Me.pnl項目.Controls.Add(Me.lbltxt就労)
        Me.pnl項目.Controls.Add(Me.txt就労)
        Me.pnl項目.Controls.Add(Me.lbltxt介護可能時間)
        Me.pnl項目.Controls.Add(Me.txt介護可能時間)
        Me.pnl項目.Controls.Add(Me.lbltxt精神的負担感)
        Me.pnl項目.Controls.Add(Me.txt精神的負担感)
        Me.pnl項目.Controls.Add(Me.lbltxt面会の頻度_回)
        Me.pnl項目.Controls.Add(Me.txt面会の頻度_回)
        Me.pnl項目.Controls.Add(Me.lbltxt面会の頻度_期間)
        Me.pnl項目.Controls.Add(Me.txt面会の頻度_期間)
        Me.pnl項目.Controls.Add(Me.lbltxt副介護者)
        Me.pnl項目.Controls.Add(Me.txt副介護者)
        Me.pnl項目.Controls.Add(Me.lbltxt介護期間_年)
        Me.pnl項目.Controls.Add(Me.txt介護期間_年)
        Me.pnl項目.Controls.Add(Me.lbltxt介護期間_月)
        Me.pnl項目.Controls.Add(Me.txt介護期間_月)
        Me.pnl項目.Controls.Add(Me.lbltxt家族関係)
        Me.pnl項目.Controls.Add(Me.txt家族関係)
        Me.pnl項目.Controls.Add(Me.lbltxt育児)
        Me.pnl項目.Controls.Add(Me.txt育児)
        Me.pnl項目.Controls.Add(Me.lbltxt身体的負担感)
        Me.pnl項目.Controls.Add(Me.txt身体的負担感)
        Me.pnl項目.Controls.Add(Me.lbltxt経済的負担感)
        Me.pnl項目.Controls.Add(Me.txt経済的負担感)
        Me.pnl項目.Controls.Add(Me.lbltxt外出外泊_回)
        Me.pnl項目.Controls.Add(Me.txt外出外泊_回)
        Me.pnl項目.Controls.Add(Me.lbltxt外出外泊_期間)
        Me.pnl項目.Controls.Add(Me.txt外出外泊_期間)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項1)
        Me.pnl項目.Controls.Add(Me.txt特記事項1)
        Me.pnl項目.Controls.Add(Me.lbltxt福祉用具の利用)
        Me.pnl項目.Controls.Add(Me.txt福祉用具の利用)
        Me.pnl項目.Controls.Add(Me.lbltxt福祉用具の充足度)
        Me.pnl項目.Controls.Add(Me.txt福祉用具の充足度)
        Me.pnl項目.Controls.Add(Me.lbltxt住宅改修の必要性)
        Me.pnl項目.Controls.Add(Me.txt住宅改修の必要性)
        Me.pnl項目.Controls.Add(Me.lbltxt住宅環境_家)
        Me.pnl項目.Controls.Add(Me.txt住宅環境_家)
        Me.pnl項目.Controls.Add(Me.lbltxt住宅環境_自室)
        Me.pnl項目.Controls.Add(Me.txt住宅環境_自室)
        Me.pnl項目.Controls.Add(Me.lbltxt住宅環境_種類)
        Me.pnl項目.Controls.Add(Me.txt住宅環境_種類)
        Me.pnl項目.Controls.Add(Me.lbltxt住居環境_回数)
        Me.pnl項目.Controls.Add(Me.txt住居環境_回数)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項2)
        Me.pnl項目.Controls.Add(Me.txt特記事項2)
        Me.pnl項目.Controls.Add(Me.chk居住地域_訪問介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_訪問入浴介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_訪問看護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_訪問リハ)
        Me.pnl項目.Controls.Add(Me.chk居住地域_居宅療養管理指導)
        Me.pnl項目.Controls.Add(Me.chk居住地域_通所介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_通所リハ)
        Me.pnl項目.Controls.Add(Me.chk居住地域_介護老人福祉施設)
        Me.pnl項目.Controls.Add(Me.chk居住地域_介護老人保健施設)
        Me.pnl項目.Controls.Add(Me.chk居住地域_介護療養型医療施設)
        Me.pnl項目.Controls.Add(Me.chk居住地域_施設_その他)
        Me.pnl項目.Controls.Add(Me.chk利用意思_訪問介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_訪問入浴介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_訪問看護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_訪問リハ)
        Me.pnl項目.Controls.Add(Me.chk利用意思_居宅療養管理指導)
        Me.pnl項目.Controls.Add(Me.chk利用意思_通所介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_通所リハ)
        Me.pnl項目.Controls.Add(Me.chk利用意思_介護老人福祉施設)
        Me.pnl項目.Controls.Add(Me.chk利用意思_介護老人保健施設)
        Me.pnl項目.Controls.Add(Me.chk利用意思_介護療養型医療施設)
        Me.pnl項目.Controls.Add(Me.chk利用意思_施設_その他)
        Me.pnl項目.Controls.Add(Me.chk居住地域_福祉用具貸与)
        Me.pnl項目.Controls.Add(Me.chk居住地域_短期入所生活介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_短期入所療養介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_認知症対応型共同生活介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_特定施設入所者生活介護)
        Me.pnl項目.Controls.Add(Me.chk居住地域_福祉用具購入)
        Me.pnl項目.Controls.Add(Me.chk居住地域_住宅改修)
        Me.pnl項目.Controls.Add(Me.chk居住地域_サービス_その他)
        Me.pnl項目.Controls.Add(Me.chk利用意思_福祉用具貸与)
        Me.pnl項目.Controls.Add(Me.chk利用意思_短期入所生活介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_短期入所療養介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_認知症対応型共同生活介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_特定施設入所者生活介護)
        Me.pnl項目.Controls.Add(Me.chk利用意思_福祉用具購入)
        Me.pnl項目.Controls.Add(Me.chk利用意思_住宅改修)
        Me.pnl項目.Controls.Add(Me.chk利用意思_サービス_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項3)
        Me.pnl項目.Controls.Add(Me.txt特記事項3)
        Me.pnl項目.Controls.Add(Me.lbltxt趣味)
        Me.pnl項目.Controls.Add(Me.txt趣味)
        Me.pnl項目.Controls.Add(Me.lbltxt散歩)
        Me.pnl項目.Controls.Add(Me.txt散歩)
        Me.pnl項目.Controls.Add(Me.lbltxt付き合い)
        Me.pnl項目.Controls.Add(Me.txt付き合い)
        Me.pnl項目.Controls.Add(Me.lbltxt老人クラブの参加)
        Me.pnl項目.Controls.Add(Me.txt老人クラブの参加)
        Me.pnl項目.Controls.Add(Me.lbltxt買物)
        Me.pnl項目.Controls.Add(Me.txt買物)
        Me.pnl項目.Controls.Add(Me.lbltxtその他の活動)
        Me.pnl項目.Controls.Add(Me.txtその他の活動)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項4)
        Me.pnl項目.Controls.Add(Me.txt特記事項4)
        Me.pnl項目.Controls.Add(Me.lbltxt主治医)
        Me.pnl項目.Controls.Add(Me.txt主治医)
        Me.pnl項目.Controls.Add(Me.lbltxt家族間の連絡網)
        Me.pnl項目.Controls.Add(Me.txt家族間の連絡網)
        Me.pnl項目.Controls.Add(Me.lbltxt入院受入先)
        Me.pnl項目.Controls.Add(Me.txt入院受入先)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項5)
        Me.pnl項目.Controls.Add(Me.txt特記事項5)
        Me.pnl項目.Controls.Add(Me.lbltxt介護方法の指導)
        Me.pnl項目.Controls.Add(Me.txt介護方法の指導)
        Me.pnl項目.Controls.Add(Me.lbltxt社会資源の利用方法)
        Me.pnl項目.Controls.Add(Me.txt社会資源の利用方法)
        Me.pnl項目.Controls.Add(Me.lbltxt社会資源の利用費用)
        Me.pnl項目.Controls.Add(Me.txt社会資源の利用費用)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項6)
        Me.pnl項目.Controls.Add(Me.txt特記事項6)
        Me.Name = "f包括的自立支援プログラム_在宅の検討"
        Me.Text = "在宅の検討"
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
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents date作成年月日 As FirstCareV5.MyDate
    Friend WithEvents lbldate作成年月日 As System.Windows.Forms.Label
    Friend WithEvents txt主介護者 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主介護者 As System.Windows.Forms.Label
    Friend WithEvents txt介護意欲 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護意欲 As System.Windows.Forms.Label
    Friend WithEvents txt健康状態 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt健康状態 As System.Windows.Forms.Label
    Friend WithEvents txt就労 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt就労 As System.Windows.Forms.Label
    Friend WithEvents txt介護可能時間 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護可能時間 As System.Windows.Forms.Label
    Friend WithEvents txt精神的負担感 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt精神的負担感 As System.Windows.Forms.Label
    Friend WithEvents txt面会の頻度_回 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt面会の頻度_回 As System.Windows.Forms.Label
    Friend WithEvents txt面会の頻度_期間 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt面会の頻度_期間 As System.Windows.Forms.Label
    Friend WithEvents txt副介護者 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt副介護者 As System.Windows.Forms.Label
    Friend WithEvents txt介護期間_年 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護期間_年 As System.Windows.Forms.Label
    Friend WithEvents txt介護期間_月 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護期間_月 As System.Windows.Forms.Label
    Friend WithEvents txt家族関係 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族関係 As System.Windows.Forms.Label
    Friend WithEvents txt育児 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt育児 As System.Windows.Forms.Label
    Friend WithEvents txt身体的負担感 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体的負担感 As System.Windows.Forms.Label
    Friend WithEvents txt経済的負担感 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt経済的負担感 As System.Windows.Forms.Label
    Friend WithEvents txt外出外泊_回 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt外出外泊_回 As System.Windows.Forms.Label
    Friend WithEvents txt外出外泊_期間 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt外出外泊_期間 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項1 As System.Windows.Forms.Label
    Friend WithEvents txt福祉用具の利用 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt福祉用具の利用 As System.Windows.Forms.Label
    Friend WithEvents txt福祉用具の充足度 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt福祉用具の充足度 As System.Windows.Forms.Label
    Friend WithEvents txt住宅改修の必要性 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt住宅改修の必要性 As System.Windows.Forms.Label
    Friend WithEvents txt住宅環境_家 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt住宅環境_家 As System.Windows.Forms.Label
    Friend WithEvents txt住宅環境_自室 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt住宅環境_自室 As System.Windows.Forms.Label
    Friend WithEvents txt住宅環境_種類 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt住宅環境_種類 As System.Windows.Forms.Label
    Friend WithEvents txt住居環境_回数 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt住居環境_回数 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項2 As System.Windows.Forms.Label
    Friend WithEvents chk居住地域_訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_訪問入浴介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_訪問リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_居宅療養管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_介護老人福祉施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_介護老人保健施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_介護療養型医療施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_施設_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_訪問入浴介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_訪問リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_居宅療養管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_介護老人福祉施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_介護老人保健施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_介護療養型医療施設 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_施設_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_福祉用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_短期入所生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_短期入所療養介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_認知症対応型共同生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_特定施設入所者生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_福祉用具購入 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_住宅改修 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住地域_サービス_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_福祉用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_短期入所生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_短期入所療養介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_認知症対応型共同生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_特定施設入所者生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_福祉用具購入 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_住宅改修 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用意思_サービス_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt特記事項3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項3 As System.Windows.Forms.Label
    Friend WithEvents txt趣味 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt趣味 As System.Windows.Forms.Label
    Friend WithEvents txt散歩 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt散歩 As System.Windows.Forms.Label
    Friend WithEvents txt付き合い As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt付き合い As System.Windows.Forms.Label
    Friend WithEvents txt老人クラブの参加 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt老人クラブの参加 As System.Windows.Forms.Label
    Friend WithEvents txt買物 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt買物 As System.Windows.Forms.Label
    Friend WithEvents txtその他の活動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtその他の活動 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項4 As System.Windows.Forms.Label
    Friend WithEvents txt主治医 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主治医 As System.Windows.Forms.Label
    Friend WithEvents txt家族間の連絡網 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族間の連絡網 As System.Windows.Forms.Label
    Friend WithEvents txt入院受入先 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt入院受入先 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項5 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項5 As System.Windows.Forms.Label
    Friend WithEvents txt介護方法の指導 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt介護方法の指導 As System.Windows.Forms.Label
    Friend WithEvents txt社会資源の利用方法 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt社会資源の利用方法 As System.Windows.Forms.Label
    Friend WithEvents txt社会資源の利用費用 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt社会資源の利用費用 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項6 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項6 As System.Windows.Forms.Label
End Class
