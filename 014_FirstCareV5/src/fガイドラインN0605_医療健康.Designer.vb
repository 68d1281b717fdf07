<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドラインN0605_医療健康
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドラインN0605_医療健康: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドラインN0605_医療健康.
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
        Me.lblアセスメント作成日 = New System.Windows.Forms.Label()
        Me.cmbアセスメント作成日 = New System.Windows.Forms.ComboBox()
        Me.lbl認定調査実施日 = New System.Windows.Forms.Label()
        Me.cmb認定調査実施日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Myガイドラインボタン1 = New FirstCareV5.Myガイドラインボタン()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.txtK1_測定観察_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_測定観察_家族 = New System.Windows.Forms.Label()
        Me.txtK1_測定観察_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_測定観察_サービス = New System.Windows.Forms.Label()
        Me.txtK1_測定観察_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_測定観察_希望 = New System.Windows.Forms.Label()
        Me.txtK1_測定観察_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_測定観察_要援助 = New System.Windows.Forms.Label()
        Me.txtK2_薬剤の管理_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_薬剤の管理_家族 = New System.Windows.Forms.Label()
        Me.txtK2_薬剤の管理_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_薬剤の管理_サービス = New System.Windows.Forms.Label()
        Me.txtK2_薬剤の管理_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_薬剤の管理_希望 = New System.Windows.Forms.Label()
        Me.txtK2_薬剤の管理_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_薬剤の管理_要援助 = New System.Windows.Forms.Label()
        Me.txtK3_薬剤の使用_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_薬剤の使用_家族 = New System.Windows.Forms.Label()
        Me.txtK3_薬剤の使用_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_薬剤の使用_サービス = New System.Windows.Forms.Label()
        Me.txtK3_薬剤の使用_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_薬剤の使用_希望 = New System.Windows.Forms.Label()
        Me.txtK3_薬剤の使用_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_薬剤の使用_要援助 = New System.Windows.Forms.Label()
        Me.txtK4_受診検査介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_受診検査介助_家族 = New System.Windows.Forms.Label()
        Me.txtK4_受診検査介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_受診検査介助_サービス = New System.Windows.Forms.Label()
        Me.txtK4_受診検査介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_受診検査介助_希望 = New System.Windows.Forms.Label()
        Me.txtK4_受診検査介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_受診検査介助_要援助 = New System.Windows.Forms.Label()
        Me.txtK5_リハビリ_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_リハビリ_家族 = New System.Windows.Forms.Label()
        Me.txtK5_リハビリ_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_リハビリ_サービス = New System.Windows.Forms.Label()
        Me.txtK5_リハビリ_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_リハビリ_希望 = New System.Windows.Forms.Label()
        Me.txtK5_リハビリ_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_リハビリ_要援助 = New System.Windows.Forms.Label()
        Me.txtK6_医療処置の管理_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_医療処置の管理_家族 = New System.Windows.Forms.Label()
        Me.txtK6_医療処置の管理_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_医療処置の管理_サービス = New System.Windows.Forms.Label()
        Me.txtK6_医療処置の管理_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_医療処置の管理_希望 = New System.Windows.Forms.Label()
        Me.txtK6_医療処置の管理_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_医療処置の管理_要援助 = New System.Windows.Forms.Label()
        Me.chkG01_バイタルサインのチェック_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG02_定期的な症状観察_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG03_内服薬_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG04_坐薬_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG05_眼耳鼻外用薬使用_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG06_温冷あん法_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG07_注射_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG08_吸引_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG09_吸入_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG10_自己注射_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG11_経管栄養法_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG12_中心静脈栄養法_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG13_酸素療法_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG14_人工呼吸療法_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG15_気管カニューレ管理_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG16_自己導尿_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG17_自己腹膜かん流_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG18_膀胱留置カテーテル管理_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG19_人工肛門膀胱_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG20_疼痛管理_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG21_褥瘡管理_現状 = New System.Windows.Forms.CheckBox()
        Me.chkG01_バイタルサインのチェック_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG02_定期的な症状観察_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG03_内服薬_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG04_坐薬_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG05_眼耳鼻外用薬使用_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG06_温冷あん法_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG07_注射_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG08_吸引_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG09_吸入_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG10_自己注射_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG11_経管栄養法_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG12_中心静脈栄養法_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG13_酸素療法_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG14_人工呼吸療法_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG15_気管カニューレ管理_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG16_自己導尿_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG17_自己腹膜かん流_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG18_膀胱留置カテーテル管理_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG19_人工肛門膀胱_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG20_疼痛管理_計画 = New System.Windows.Forms.CheckBox()
        Me.chkG21_褥瘡管理_計画 = New System.Windows.Forms.CheckBox()
        Me.txt特記_医療健康 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_医療健康 = New System.Windows.Forms.Label()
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
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'lblアセスメント作成日
        '
        Me.lblアセスメント作成日.Name = "lblアセスメント作成日"
        Me.lblアセスメント作成日.AutoSize = True
        Me.lblアセスメント作成日.Location = New System.Drawing.Point(520, 43)
        Me.lblアセスメント作成日.Text = "作成日"
        '
        'cmbアセスメント作成日
        '
        Me.cmbアセスメント作成日.Name = "cmbアセスメント作成日"
        Me.cmbアセスメント作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアセスメント作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmbアセスメント作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmbアセスメント作成日.Tag = ""
        '
        'lbl認定調査実施日
        '
        Me.lbl認定調査実施日.Name = "lbl認定調査実施日"
        Me.lbl認定調査実施日.AutoSize = True
        Me.lbl認定調査実施日.Location = New System.Drawing.Point(520, 68)
        Me.lbl認定調査実施日.Text = "認定調査"
        '
        'cmb認定調査実施日
        '
        Me.cmb認定調査実施日.Name = "cmb認定調査実施日"
        Me.cmb認定調査実施日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb認定調査実施日.Location = New System.Drawing.Point(625, 65)
        Me.cmb認定調査実施日.Size = New System.Drawing.Size(180, 20)
        Me.cmb認定調査実施日.Tag = ""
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
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'Myガイドラインボタン1
        '
        Me.Myガイドラインボタン1.Name = "Myガイドラインボタン1"
        Me.Myガイドラインボタン1.Location = New System.Drawing.Point(10, 108)
        Me.Myガイドラインボタン1.Size = New System.Drawing.Size(940, 25)
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 138)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 522)
        '
        'lbltxtK1_測定観察_家族
        '
        Me.lbltxtK1_測定観察_家族.AutoSize = True
        Me.lbltxtK1_測定観察_家族.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtK1_測定観察_家族.Name = "lbltxtK1_測定観察_家族"
        Me.lbltxtK1_測定観察_家族.Text = "K1_測定観察_家族"
        '
        'txtK1_測定観察_家族
        '
        Me.txtK1_測定観察_家族.Name = "txtK1_測定観察_家族"
        Me.txtK1_測定観察_家族.Location = New System.Drawing.Point(180, 10)
        Me.txtK1_測定観察_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_測定観察_家族.Tag = "K1_測定観察_家族,varchar"
        '
        'lbltxtK1_測定観察_サービス
        '
        Me.lbltxtK1_測定観察_サービス.AutoSize = True
        Me.lbltxtK1_測定観察_サービス.Location = New System.Drawing.Point(490, 13)
        Me.lbltxtK1_測定観察_サービス.Name = "lbltxtK1_測定観察_サービス"
        Me.lbltxtK1_測定観察_サービス.Text = "K1_測定観察_サービス"
        '
        'txtK1_測定観察_サービス
        '
        Me.txtK1_測定観察_サービス.Name = "txtK1_測定観察_サービス"
        Me.txtK1_測定観察_サービス.Location = New System.Drawing.Point(660, 10)
        Me.txtK1_測定観察_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_測定観察_サービス.Tag = "K1_測定観察_サービス,varchar"
        '
        'lbltxtK1_測定観察_希望
        '
        Me.lbltxtK1_測定観察_希望.AutoSize = True
        Me.lbltxtK1_測定観察_希望.Location = New System.Drawing.Point(10, 39)
        Me.lbltxtK1_測定観察_希望.Name = "lbltxtK1_測定観察_希望"
        Me.lbltxtK1_測定観察_希望.Text = "K1_測定観察_希望"
        '
        'txtK1_測定観察_希望
        '
        Me.txtK1_測定観察_希望.Name = "txtK1_測定観察_希望"
        Me.txtK1_測定観察_希望.Location = New System.Drawing.Point(180, 36)
        Me.txtK1_測定観察_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_測定観察_希望.Tag = "K1_測定観察_希望,varchar"
        '
        'lbltxtK1_測定観察_要援助
        '
        Me.lbltxtK1_測定観察_要援助.AutoSize = True
        Me.lbltxtK1_測定観察_要援助.Location = New System.Drawing.Point(490, 39)
        Me.lbltxtK1_測定観察_要援助.Name = "lbltxtK1_測定観察_要援助"
        Me.lbltxtK1_測定観察_要援助.Text = "K1_測定観察_要援助"
        '
        'txtK1_測定観察_要援助
        '
        Me.txtK1_測定観察_要援助.Name = "txtK1_測定観察_要援助"
        Me.txtK1_測定観察_要援助.Location = New System.Drawing.Point(660, 36)
        Me.txtK1_測定観察_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_測定観察_要援助.Tag = "K1_測定観察_要援助,varchar"
        '
        'lbltxtK2_薬剤の管理_家族
        '
        Me.lbltxtK2_薬剤の管理_家族.AutoSize = True
        Me.lbltxtK2_薬剤の管理_家族.Location = New System.Drawing.Point(10, 65)
        Me.lbltxtK2_薬剤の管理_家族.Name = "lbltxtK2_薬剤の管理_家族"
        Me.lbltxtK2_薬剤の管理_家族.Text = "K2_薬剤の管理_家族"
        '
        'txtK2_薬剤の管理_家族
        '
        Me.txtK2_薬剤の管理_家族.Name = "txtK2_薬剤の管理_家族"
        Me.txtK2_薬剤の管理_家族.Location = New System.Drawing.Point(180, 62)
        Me.txtK2_薬剤の管理_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_薬剤の管理_家族.Tag = "K2_薬剤の管理_家族,varchar"
        '
        'lbltxtK2_薬剤の管理_サービス
        '
        Me.lbltxtK2_薬剤の管理_サービス.AutoSize = True
        Me.lbltxtK2_薬剤の管理_サービス.Location = New System.Drawing.Point(490, 65)
        Me.lbltxtK2_薬剤の管理_サービス.Name = "lbltxtK2_薬剤の管理_サービス"
        Me.lbltxtK2_薬剤の管理_サービス.Text = "K2_薬剤の管理_サービス"
        '
        'txtK2_薬剤の管理_サービス
        '
        Me.txtK2_薬剤の管理_サービス.Name = "txtK2_薬剤の管理_サービス"
        Me.txtK2_薬剤の管理_サービス.Location = New System.Drawing.Point(660, 62)
        Me.txtK2_薬剤の管理_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_薬剤の管理_サービス.Tag = "K2_薬剤の管理_サービス,varchar"
        '
        'lbltxtK2_薬剤の管理_希望
        '
        Me.lbltxtK2_薬剤の管理_希望.AutoSize = True
        Me.lbltxtK2_薬剤の管理_希望.Location = New System.Drawing.Point(10, 91)
        Me.lbltxtK2_薬剤の管理_希望.Name = "lbltxtK2_薬剤の管理_希望"
        Me.lbltxtK2_薬剤の管理_希望.Text = "K2_薬剤の管理_希望"
        '
        'txtK2_薬剤の管理_希望
        '
        Me.txtK2_薬剤の管理_希望.Name = "txtK2_薬剤の管理_希望"
        Me.txtK2_薬剤の管理_希望.Location = New System.Drawing.Point(180, 88)
        Me.txtK2_薬剤の管理_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_薬剤の管理_希望.Tag = "K2_薬剤の管理_希望,varchar"
        '
        'lbltxtK2_薬剤の管理_要援助
        '
        Me.lbltxtK2_薬剤の管理_要援助.AutoSize = True
        Me.lbltxtK2_薬剤の管理_要援助.Location = New System.Drawing.Point(490, 91)
        Me.lbltxtK2_薬剤の管理_要援助.Name = "lbltxtK2_薬剤の管理_要援助"
        Me.lbltxtK2_薬剤の管理_要援助.Text = "K2_薬剤の管理_要援助"
        '
        'txtK2_薬剤の管理_要援助
        '
        Me.txtK2_薬剤の管理_要援助.Name = "txtK2_薬剤の管理_要援助"
        Me.txtK2_薬剤の管理_要援助.Location = New System.Drawing.Point(660, 88)
        Me.txtK2_薬剤の管理_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_薬剤の管理_要援助.Tag = "K2_薬剤の管理_要援助,varchar"
        '
        'lbltxtK3_薬剤の使用_家族
        '
        Me.lbltxtK3_薬剤の使用_家族.AutoSize = True
        Me.lbltxtK3_薬剤の使用_家族.Location = New System.Drawing.Point(10, 117)
        Me.lbltxtK3_薬剤の使用_家族.Name = "lbltxtK3_薬剤の使用_家族"
        Me.lbltxtK3_薬剤の使用_家族.Text = "K3_薬剤の使用_家族"
        '
        'txtK3_薬剤の使用_家族
        '
        Me.txtK3_薬剤の使用_家族.Name = "txtK3_薬剤の使用_家族"
        Me.txtK3_薬剤の使用_家族.Location = New System.Drawing.Point(180, 114)
        Me.txtK3_薬剤の使用_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_薬剤の使用_家族.Tag = "K3_薬剤の使用_家族,varchar"
        '
        'lbltxtK3_薬剤の使用_サービス
        '
        Me.lbltxtK3_薬剤の使用_サービス.AutoSize = True
        Me.lbltxtK3_薬剤の使用_サービス.Location = New System.Drawing.Point(490, 117)
        Me.lbltxtK3_薬剤の使用_サービス.Name = "lbltxtK3_薬剤の使用_サービス"
        Me.lbltxtK3_薬剤の使用_サービス.Text = "K3_薬剤の使用_サービス"
        '
        'txtK3_薬剤の使用_サービス
        '
        Me.txtK3_薬剤の使用_サービス.Name = "txtK3_薬剤の使用_サービス"
        Me.txtK3_薬剤の使用_サービス.Location = New System.Drawing.Point(660, 114)
        Me.txtK3_薬剤の使用_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_薬剤の使用_サービス.Tag = "K3_薬剤の使用_サービス,varchar"
        '
        'lbltxtK3_薬剤の使用_希望
        '
        Me.lbltxtK3_薬剤の使用_希望.AutoSize = True
        Me.lbltxtK3_薬剤の使用_希望.Location = New System.Drawing.Point(10, 143)
        Me.lbltxtK3_薬剤の使用_希望.Name = "lbltxtK3_薬剤の使用_希望"
        Me.lbltxtK3_薬剤の使用_希望.Text = "K3_薬剤の使用_希望"
        '
        'txtK3_薬剤の使用_希望
        '
        Me.txtK3_薬剤の使用_希望.Name = "txtK3_薬剤の使用_希望"
        Me.txtK3_薬剤の使用_希望.Location = New System.Drawing.Point(180, 140)
        Me.txtK3_薬剤の使用_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_薬剤の使用_希望.Tag = "K3_薬剤の使用_希望,varchar"
        '
        'lbltxtK3_薬剤の使用_要援助
        '
        Me.lbltxtK3_薬剤の使用_要援助.AutoSize = True
        Me.lbltxtK3_薬剤の使用_要援助.Location = New System.Drawing.Point(490, 143)
        Me.lbltxtK3_薬剤の使用_要援助.Name = "lbltxtK3_薬剤の使用_要援助"
        Me.lbltxtK3_薬剤の使用_要援助.Text = "K3_薬剤の使用_要援助"
        '
        'txtK3_薬剤の使用_要援助
        '
        Me.txtK3_薬剤の使用_要援助.Name = "txtK3_薬剤の使用_要援助"
        Me.txtK3_薬剤の使用_要援助.Location = New System.Drawing.Point(660, 140)
        Me.txtK3_薬剤の使用_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_薬剤の使用_要援助.Tag = "K3_薬剤の使用_要援助,varchar"
        '
        'lbltxtK4_受診検査介助_家族
        '
        Me.lbltxtK4_受診検査介助_家族.AutoSize = True
        Me.lbltxtK4_受診検査介助_家族.Location = New System.Drawing.Point(10, 169)
        Me.lbltxtK4_受診検査介助_家族.Name = "lbltxtK4_受診検査介助_家族"
        Me.lbltxtK4_受診検査介助_家族.Text = "K4_受診検査介助_家族"
        '
        'txtK4_受診検査介助_家族
        '
        Me.txtK4_受診検査介助_家族.Name = "txtK4_受診検査介助_家族"
        Me.txtK4_受診検査介助_家族.Location = New System.Drawing.Point(180, 166)
        Me.txtK4_受診検査介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_受診検査介助_家族.Tag = "K4_受診検査介助_家族,varchar"
        '
        'lbltxtK4_受診検査介助_サービス
        '
        Me.lbltxtK4_受診検査介助_サービス.AutoSize = True
        Me.lbltxtK4_受診検査介助_サービス.Location = New System.Drawing.Point(490, 169)
        Me.lbltxtK4_受診検査介助_サービス.Name = "lbltxtK4_受診検査介助_サービス"
        Me.lbltxtK4_受診検査介助_サービス.Text = "K4_受診検査介助_サービス"
        '
        'txtK4_受診検査介助_サービス
        '
        Me.txtK4_受診検査介助_サービス.Name = "txtK4_受診検査介助_サービス"
        Me.txtK4_受診検査介助_サービス.Location = New System.Drawing.Point(660, 166)
        Me.txtK4_受診検査介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_受診検査介助_サービス.Tag = "K4_受診検査介助_サービス,varchar"
        '
        'lbltxtK4_受診検査介助_希望
        '
        Me.lbltxtK4_受診検査介助_希望.AutoSize = True
        Me.lbltxtK4_受診検査介助_希望.Location = New System.Drawing.Point(10, 195)
        Me.lbltxtK4_受診検査介助_希望.Name = "lbltxtK4_受診検査介助_希望"
        Me.lbltxtK4_受診検査介助_希望.Text = "K4_受診検査介助_希望"
        '
        'txtK4_受診検査介助_希望
        '
        Me.txtK4_受診検査介助_希望.Name = "txtK4_受診検査介助_希望"
        Me.txtK4_受診検査介助_希望.Location = New System.Drawing.Point(180, 192)
        Me.txtK4_受診検査介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_受診検査介助_希望.Tag = "K4_受診検査介助_希望,varchar"
        '
        'lbltxtK4_受診検査介助_要援助
        '
        Me.lbltxtK4_受診検査介助_要援助.AutoSize = True
        Me.lbltxtK4_受診検査介助_要援助.Location = New System.Drawing.Point(490, 195)
        Me.lbltxtK4_受診検査介助_要援助.Name = "lbltxtK4_受診検査介助_要援助"
        Me.lbltxtK4_受診検査介助_要援助.Text = "K4_受診検査介助_要援助"
        '
        'txtK4_受診検査介助_要援助
        '
        Me.txtK4_受診検査介助_要援助.Name = "txtK4_受診検査介助_要援助"
        Me.txtK4_受診検査介助_要援助.Location = New System.Drawing.Point(660, 192)
        Me.txtK4_受診検査介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_受診検査介助_要援助.Tag = "K4_受診検査介助_要援助,varchar"
        '
        'lbltxtK5_リハビリ_家族
        '
        Me.lbltxtK5_リハビリ_家族.AutoSize = True
        Me.lbltxtK5_リハビリ_家族.Location = New System.Drawing.Point(10, 221)
        Me.lbltxtK5_リハビリ_家族.Name = "lbltxtK5_リハビリ_家族"
        Me.lbltxtK5_リハビリ_家族.Text = "K5_リハビリ_家族"
        '
        'txtK5_リハビリ_家族
        '
        Me.txtK5_リハビリ_家族.Name = "txtK5_リハビリ_家族"
        Me.txtK5_リハビリ_家族.Location = New System.Drawing.Point(180, 218)
        Me.txtK5_リハビリ_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_リハビリ_家族.Tag = "K5_リハビリ_家族,varchar"
        '
        'lbltxtK5_リハビリ_サービス
        '
        Me.lbltxtK5_リハビリ_サービス.AutoSize = True
        Me.lbltxtK5_リハビリ_サービス.Location = New System.Drawing.Point(490, 221)
        Me.lbltxtK5_リハビリ_サービス.Name = "lbltxtK5_リハビリ_サービス"
        Me.lbltxtK5_リハビリ_サービス.Text = "K5_リハビリ_サービス"
        '
        'txtK5_リハビリ_サービス
        '
        Me.txtK5_リハビリ_サービス.Name = "txtK5_リハビリ_サービス"
        Me.txtK5_リハビリ_サービス.Location = New System.Drawing.Point(660, 218)
        Me.txtK5_リハビリ_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_リハビリ_サービス.Tag = "K5_リハビリ_サービス,varchar"
        '
        'lbltxtK5_リハビリ_希望
        '
        Me.lbltxtK5_リハビリ_希望.AutoSize = True
        Me.lbltxtK5_リハビリ_希望.Location = New System.Drawing.Point(10, 247)
        Me.lbltxtK5_リハビリ_希望.Name = "lbltxtK5_リハビリ_希望"
        Me.lbltxtK5_リハビリ_希望.Text = "K5_リハビリ_希望"
        '
        'txtK5_リハビリ_希望
        '
        Me.txtK5_リハビリ_希望.Name = "txtK5_リハビリ_希望"
        Me.txtK5_リハビリ_希望.Location = New System.Drawing.Point(180, 244)
        Me.txtK5_リハビリ_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_リハビリ_希望.Tag = "K5_リハビリ_希望,varchar"
        '
        'lbltxtK5_リハビリ_要援助
        '
        Me.lbltxtK5_リハビリ_要援助.AutoSize = True
        Me.lbltxtK5_リハビリ_要援助.Location = New System.Drawing.Point(490, 247)
        Me.lbltxtK5_リハビリ_要援助.Name = "lbltxtK5_リハビリ_要援助"
        Me.lbltxtK5_リハビリ_要援助.Text = "K5_リハビリ_要援助"
        '
        'txtK5_リハビリ_要援助
        '
        Me.txtK5_リハビリ_要援助.Name = "txtK5_リハビリ_要援助"
        Me.txtK5_リハビリ_要援助.Location = New System.Drawing.Point(660, 244)
        Me.txtK5_リハビリ_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_リハビリ_要援助.Tag = "K5_リハビリ_要援助,varchar"
        '
        'lbltxtK6_医療処置の管理_家族
        '
        Me.lbltxtK6_医療処置の管理_家族.AutoSize = True
        Me.lbltxtK6_医療処置の管理_家族.Location = New System.Drawing.Point(10, 273)
        Me.lbltxtK6_医療処置の管理_家族.Name = "lbltxtK6_医療処置の管理_家族"
        Me.lbltxtK6_医療処置の管理_家族.Text = "K6_医療処置の管理_家族"
        '
        'txtK6_医療処置の管理_家族
        '
        Me.txtK6_医療処置の管理_家族.Name = "txtK6_医療処置の管理_家族"
        Me.txtK6_医療処置の管理_家族.Location = New System.Drawing.Point(180, 270)
        Me.txtK6_医療処置の管理_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_医療処置の管理_家族.Tag = "K6_医療処置の管理_家族,varchar"
        '
        'lbltxtK6_医療処置の管理_サービス
        '
        Me.lbltxtK6_医療処置の管理_サービス.AutoSize = True
        Me.lbltxtK6_医療処置の管理_サービス.Location = New System.Drawing.Point(490, 273)
        Me.lbltxtK6_医療処置の管理_サービス.Name = "lbltxtK6_医療処置の管理_サービス"
        Me.lbltxtK6_医療処置の管理_サービス.Text = "K6_医療処置の管理_サービス"
        '
        'txtK6_医療処置の管理_サービス
        '
        Me.txtK6_医療処置の管理_サービス.Name = "txtK6_医療処置の管理_サービス"
        Me.txtK6_医療処置の管理_サービス.Location = New System.Drawing.Point(660, 270)
        Me.txtK6_医療処置の管理_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_医療処置の管理_サービス.Tag = "K6_医療処置の管理_サービス,varchar"
        '
        'lbltxtK6_医療処置の管理_希望
        '
        Me.lbltxtK6_医療処置の管理_希望.AutoSize = True
        Me.lbltxtK6_医療処置の管理_希望.Location = New System.Drawing.Point(10, 299)
        Me.lbltxtK6_医療処置の管理_希望.Name = "lbltxtK6_医療処置の管理_希望"
        Me.lbltxtK6_医療処置の管理_希望.Text = "K6_医療処置の管理_希望"
        '
        'txtK6_医療処置の管理_希望
        '
        Me.txtK6_医療処置の管理_希望.Name = "txtK6_医療処置の管理_希望"
        Me.txtK6_医療処置の管理_希望.Location = New System.Drawing.Point(180, 296)
        Me.txtK6_医療処置の管理_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_医療処置の管理_希望.Tag = "K6_医療処置の管理_希望,varchar"
        '
        'lbltxtK6_医療処置の管理_要援助
        '
        Me.lbltxtK6_医療処置の管理_要援助.AutoSize = True
        Me.lbltxtK6_医療処置の管理_要援助.Location = New System.Drawing.Point(490, 299)
        Me.lbltxtK6_医療処置の管理_要援助.Name = "lbltxtK6_医療処置の管理_要援助"
        Me.lbltxtK6_医療処置の管理_要援助.Text = "K6_医療処置の管理_要援助"
        '
        'txtK6_医療処置の管理_要援助
        '
        Me.txtK6_医療処置の管理_要援助.Name = "txtK6_医療処置の管理_要援助"
        Me.txtK6_医療処置の管理_要援助.Location = New System.Drawing.Point(660, 296)
        Me.txtK6_医療処置の管理_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_医療処置の管理_要援助.Tag = "K6_医療処置の管理_要援助,varchar"
        '
        'chkG01_バイタルサインのチェック_現状
        '
        Me.chkG01_バイタルサインのチェック_現状.Name = "chkG01_バイタルサインのチェック_現状"
        Me.chkG01_バイタルサインのチェック_現状.AutoSize = True
        Me.chkG01_バイタルサインのチェック_現状.Location = New System.Drawing.Point(10, 322)
        Me.chkG01_バイタルサインのチェック_現状.Text = "G01_バイタルサインのチェック_現状"
        Me.chkG01_バイタルサインのチェック_現状.Tag = "G01_バイタルサインのチェック_現状,bit"
        '
        'chkG02_定期的な症状観察_現状
        '
        Me.chkG02_定期的な症状観察_現状.Name = "chkG02_定期的な症状観察_現状"
        Me.chkG02_定期的な症状観察_現状.AutoSize = True
        Me.chkG02_定期的な症状観察_現状.Location = New System.Drawing.Point(490, 322)
        Me.chkG02_定期的な症状観察_現状.Text = "G02_定期的な症状観察_現状"
        Me.chkG02_定期的な症状観察_現状.Tag = "G02_定期的な症状観察_現状,bit"
        '
        'chkG03_内服薬_現状
        '
        Me.chkG03_内服薬_現状.Name = "chkG03_内服薬_現状"
        Me.chkG03_内服薬_現状.AutoSize = True
        Me.chkG03_内服薬_現状.Location = New System.Drawing.Point(10, 348)
        Me.chkG03_内服薬_現状.Text = "G03_内服薬_現状"
        Me.chkG03_内服薬_現状.Tag = "G03_内服薬_現状,bit"
        '
        'chkG04_坐薬_現状
        '
        Me.chkG04_坐薬_現状.Name = "chkG04_坐薬_現状"
        Me.chkG04_坐薬_現状.AutoSize = True
        Me.chkG04_坐薬_現状.Location = New System.Drawing.Point(490, 348)
        Me.chkG04_坐薬_現状.Text = "G04_坐薬_現状"
        Me.chkG04_坐薬_現状.Tag = "G04_坐薬_現状,bit"
        '
        'chkG05_眼耳鼻外用薬使用_現状
        '
        Me.chkG05_眼耳鼻外用薬使用_現状.Name = "chkG05_眼耳鼻外用薬使用_現状"
        Me.chkG05_眼耳鼻外用薬使用_現状.AutoSize = True
        Me.chkG05_眼耳鼻外用薬使用_現状.Location = New System.Drawing.Point(10, 374)
        Me.chkG05_眼耳鼻外用薬使用_現状.Text = "G05_眼耳鼻外用薬使用_現状"
        Me.chkG05_眼耳鼻外用薬使用_現状.Tag = "G05_眼耳鼻外用薬使用_現状,bit"
        '
        'chkG06_温冷あん法_現状
        '
        Me.chkG06_温冷あん法_現状.Name = "chkG06_温冷あん法_現状"
        Me.chkG06_温冷あん法_現状.AutoSize = True
        Me.chkG06_温冷あん法_現状.Location = New System.Drawing.Point(490, 374)
        Me.chkG06_温冷あん法_現状.Text = "G06_温冷あん法_現状"
        Me.chkG06_温冷あん法_現状.Tag = "G06_温冷あん法_現状,bit"
        '
        'chkG07_注射_現状
        '
        Me.chkG07_注射_現状.Name = "chkG07_注射_現状"
        Me.chkG07_注射_現状.AutoSize = True
        Me.chkG07_注射_現状.Location = New System.Drawing.Point(10, 400)
        Me.chkG07_注射_現状.Text = "G07_注射_現状"
        Me.chkG07_注射_現状.Tag = "G07_注射_現状,bit"
        '
        'chkG08_吸引_現状
        '
        Me.chkG08_吸引_現状.Name = "chkG08_吸引_現状"
        Me.chkG08_吸引_現状.AutoSize = True
        Me.chkG08_吸引_現状.Location = New System.Drawing.Point(490, 400)
        Me.chkG08_吸引_現状.Text = "G08_吸引_現状"
        Me.chkG08_吸引_現状.Tag = "G08_吸引_現状,bit"
        '
        'chkG09_吸入_現状
        '
        Me.chkG09_吸入_現状.Name = "chkG09_吸入_現状"
        Me.chkG09_吸入_現状.AutoSize = True
        Me.chkG09_吸入_現状.Location = New System.Drawing.Point(10, 426)
        Me.chkG09_吸入_現状.Text = "G09_吸入_現状"
        Me.chkG09_吸入_現状.Tag = "G09_吸入_現状,bit"
        '
        'chkG10_自己注射_現状
        '
        Me.chkG10_自己注射_現状.Name = "chkG10_自己注射_現状"
        Me.chkG10_自己注射_現状.AutoSize = True
        Me.chkG10_自己注射_現状.Location = New System.Drawing.Point(490, 426)
        Me.chkG10_自己注射_現状.Text = "G10_自己注射_現状"
        Me.chkG10_自己注射_現状.Tag = "G10_自己注射_現状,bit"
        '
        'chkG11_経管栄養法_現状
        '
        Me.chkG11_経管栄養法_現状.Name = "chkG11_経管栄養法_現状"
        Me.chkG11_経管栄養法_現状.AutoSize = True
        Me.chkG11_経管栄養法_現状.Location = New System.Drawing.Point(10, 452)
        Me.chkG11_経管栄養法_現状.Text = "G11_経管栄養法_現状"
        Me.chkG11_経管栄養法_現状.Tag = "G11_経管栄養法_現状,bit"
        '
        'chkG12_中心静脈栄養法_現状
        '
        Me.chkG12_中心静脈栄養法_現状.Name = "chkG12_中心静脈栄養法_現状"
        Me.chkG12_中心静脈栄養法_現状.AutoSize = True
        Me.chkG12_中心静脈栄養法_現状.Location = New System.Drawing.Point(490, 452)
        Me.chkG12_中心静脈栄養法_現状.Text = "G12_中心静脈栄養法_現状"
        Me.chkG12_中心静脈栄養法_現状.Tag = "G12_中心静脈栄養法_現状,bit"
        '
        'chkG13_酸素療法_現状
        '
        Me.chkG13_酸素療法_現状.Name = "chkG13_酸素療法_現状"
        Me.chkG13_酸素療法_現状.AutoSize = True
        Me.chkG13_酸素療法_現状.Location = New System.Drawing.Point(10, 478)
        Me.chkG13_酸素療法_現状.Text = "G13_酸素療法_現状"
        Me.chkG13_酸素療法_現状.Tag = "G13_酸素療法_現状,bit"
        '
        'chkG14_人工呼吸療法_現状
        '
        Me.chkG14_人工呼吸療法_現状.Name = "chkG14_人工呼吸療法_現状"
        Me.chkG14_人工呼吸療法_現状.AutoSize = True
        Me.chkG14_人工呼吸療法_現状.Location = New System.Drawing.Point(490, 478)
        Me.chkG14_人工呼吸療法_現状.Text = "G14_人工呼吸療法_現状"
        Me.chkG14_人工呼吸療法_現状.Tag = "G14_人工呼吸療法_現状,bit"
        '
        'chkG15_気管カニューレ管理_現状
        '
        Me.chkG15_気管カニューレ管理_現状.Name = "chkG15_気管カニューレ管理_現状"
        Me.chkG15_気管カニューレ管理_現状.AutoSize = True
        Me.chkG15_気管カニューレ管理_現状.Location = New System.Drawing.Point(10, 504)
        Me.chkG15_気管カニューレ管理_現状.Text = "G15_気管カニューレ管理_現状"
        Me.chkG15_気管カニューレ管理_現状.Tag = "G15_気管カニューレ管理_現状,bit"
        '
        'chkG16_自己導尿_現状
        '
        Me.chkG16_自己導尿_現状.Name = "chkG16_自己導尿_現状"
        Me.chkG16_自己導尿_現状.AutoSize = True
        Me.chkG16_自己導尿_現状.Location = New System.Drawing.Point(490, 504)
        Me.chkG16_自己導尿_現状.Text = "G16_自己導尿_現状"
        Me.chkG16_自己導尿_現状.Tag = "G16_自己導尿_現状,bit"
        '
        'chkG17_自己腹膜かん流_現状
        '
        Me.chkG17_自己腹膜かん流_現状.Name = "chkG17_自己腹膜かん流_現状"
        Me.chkG17_自己腹膜かん流_現状.AutoSize = True
        Me.chkG17_自己腹膜かん流_現状.Location = New System.Drawing.Point(10, 530)
        Me.chkG17_自己腹膜かん流_現状.Text = "G17_自己腹膜かん流_現状"
        Me.chkG17_自己腹膜かん流_現状.Tag = "G17_自己腹膜かん流_現状,bit"
        '
        'chkG18_膀胱留置カテーテル管理_現状
        '
        Me.chkG18_膀胱留置カテーテル管理_現状.Name = "chkG18_膀胱留置カテーテル管理_現状"
        Me.chkG18_膀胱留置カテーテル管理_現状.AutoSize = True
        Me.chkG18_膀胱留置カテーテル管理_現状.Location = New System.Drawing.Point(490, 530)
        Me.chkG18_膀胱留置カテーテル管理_現状.Text = "G18_膀胱留置カテーテル管理_現状"
        Me.chkG18_膀胱留置カテーテル管理_現状.Tag = "G18_膀胱留置カテーテル管理_現状,bit"
        '
        'chkG19_人工肛門膀胱_現状
        '
        Me.chkG19_人工肛門膀胱_現状.Name = "chkG19_人工肛門膀胱_現状"
        Me.chkG19_人工肛門膀胱_現状.AutoSize = True
        Me.chkG19_人工肛門膀胱_現状.Location = New System.Drawing.Point(10, 556)
        Me.chkG19_人工肛門膀胱_現状.Text = "G19_人工肛門膀胱_現状"
        Me.chkG19_人工肛門膀胱_現状.Tag = "G19_人工肛門膀胱_現状,bit"
        '
        'chkG20_疼痛管理_現状
        '
        Me.chkG20_疼痛管理_現状.Name = "chkG20_疼痛管理_現状"
        Me.chkG20_疼痛管理_現状.AutoSize = True
        Me.chkG20_疼痛管理_現状.Location = New System.Drawing.Point(490, 556)
        Me.chkG20_疼痛管理_現状.Text = "G20_疼痛管理_現状"
        Me.chkG20_疼痛管理_現状.Tag = "G20_疼痛管理_現状,bit"
        '
        'chkG21_褥瘡管理_現状
        '
        Me.chkG21_褥瘡管理_現状.Name = "chkG21_褥瘡管理_現状"
        Me.chkG21_褥瘡管理_現状.AutoSize = True
        Me.chkG21_褥瘡管理_現状.Location = New System.Drawing.Point(10, 582)
        Me.chkG21_褥瘡管理_現状.Text = "G21_褥瘡管理_現状"
        Me.chkG21_褥瘡管理_現状.Tag = "G21_褥瘡管理_現状,bit"
        '
        'chkG01_バイタルサインのチェック_計画
        '
        Me.chkG01_バイタルサインのチェック_計画.Name = "chkG01_バイタルサインのチェック_計画"
        Me.chkG01_バイタルサインのチェック_計画.AutoSize = True
        Me.chkG01_バイタルサインのチェック_計画.Location = New System.Drawing.Point(490, 582)
        Me.chkG01_バイタルサインのチェック_計画.Text = "G01_バイタルサインのチェック_計画"
        Me.chkG01_バイタルサインのチェック_計画.Tag = "G01_バイタルサインのチェック_計画,bit"
        '
        'chkG02_定期的な症状観察_計画
        '
        Me.chkG02_定期的な症状観察_計画.Name = "chkG02_定期的な症状観察_計画"
        Me.chkG02_定期的な症状観察_計画.AutoSize = True
        Me.chkG02_定期的な症状観察_計画.Location = New System.Drawing.Point(10, 608)
        Me.chkG02_定期的な症状観察_計画.Text = "G02_定期的な症状観察_計画"
        Me.chkG02_定期的な症状観察_計画.Tag = "G02_定期的な症状観察_計画,bit"
        '
        'chkG03_内服薬_計画
        '
        Me.chkG03_内服薬_計画.Name = "chkG03_内服薬_計画"
        Me.chkG03_内服薬_計画.AutoSize = True
        Me.chkG03_内服薬_計画.Location = New System.Drawing.Point(490, 608)
        Me.chkG03_内服薬_計画.Text = "G03_内服薬_計画"
        Me.chkG03_内服薬_計画.Tag = "G03_内服薬_計画,bit"
        '
        'chkG04_坐薬_計画
        '
        Me.chkG04_坐薬_計画.Name = "chkG04_坐薬_計画"
        Me.chkG04_坐薬_計画.AutoSize = True
        Me.chkG04_坐薬_計画.Location = New System.Drawing.Point(10, 634)
        Me.chkG04_坐薬_計画.Text = "G04_坐薬_計画"
        Me.chkG04_坐薬_計画.Tag = "G04_坐薬_計画,bit"
        '
        'chkG05_眼耳鼻外用薬使用_計画
        '
        Me.chkG05_眼耳鼻外用薬使用_計画.Name = "chkG05_眼耳鼻外用薬使用_計画"
        Me.chkG05_眼耳鼻外用薬使用_計画.AutoSize = True
        Me.chkG05_眼耳鼻外用薬使用_計画.Location = New System.Drawing.Point(490, 634)
        Me.chkG05_眼耳鼻外用薬使用_計画.Text = "G05_眼耳鼻外用薬使用_計画"
        Me.chkG05_眼耳鼻外用薬使用_計画.Tag = "G05_眼耳鼻外用薬使用_計画,bit"
        '
        'chkG06_温冷あん法_計画
        '
        Me.chkG06_温冷あん法_計画.Name = "chkG06_温冷あん法_計画"
        Me.chkG06_温冷あん法_計画.AutoSize = True
        Me.chkG06_温冷あん法_計画.Location = New System.Drawing.Point(10, 660)
        Me.chkG06_温冷あん法_計画.Text = "G06_温冷あん法_計画"
        Me.chkG06_温冷あん法_計画.Tag = "G06_温冷あん法_計画,bit"
        '
        'chkG07_注射_計画
        '
        Me.chkG07_注射_計画.Name = "chkG07_注射_計画"
        Me.chkG07_注射_計画.AutoSize = True
        Me.chkG07_注射_計画.Location = New System.Drawing.Point(490, 660)
        Me.chkG07_注射_計画.Text = "G07_注射_計画"
        Me.chkG07_注射_計画.Tag = "G07_注射_計画,bit"
        '
        'chkG08_吸引_計画
        '
        Me.chkG08_吸引_計画.Name = "chkG08_吸引_計画"
        Me.chkG08_吸引_計画.AutoSize = True
        Me.chkG08_吸引_計画.Location = New System.Drawing.Point(10, 686)
        Me.chkG08_吸引_計画.Text = "G08_吸引_計画"
        Me.chkG08_吸引_計画.Tag = "G08_吸引_計画,bit"
        '
        'chkG09_吸入_計画
        '
        Me.chkG09_吸入_計画.Name = "chkG09_吸入_計画"
        Me.chkG09_吸入_計画.AutoSize = True
        Me.chkG09_吸入_計画.Location = New System.Drawing.Point(490, 686)
        Me.chkG09_吸入_計画.Text = "G09_吸入_計画"
        Me.chkG09_吸入_計画.Tag = "G09_吸入_計画,bit"
        '
        'chkG10_自己注射_計画
        '
        Me.chkG10_自己注射_計画.Name = "chkG10_自己注射_計画"
        Me.chkG10_自己注射_計画.AutoSize = True
        Me.chkG10_自己注射_計画.Location = New System.Drawing.Point(10, 712)
        Me.chkG10_自己注射_計画.Text = "G10_自己注射_計画"
        Me.chkG10_自己注射_計画.Tag = "G10_自己注射_計画,bit"
        '
        'chkG11_経管栄養法_計画
        '
        Me.chkG11_経管栄養法_計画.Name = "chkG11_経管栄養法_計画"
        Me.chkG11_経管栄養法_計画.AutoSize = True
        Me.chkG11_経管栄養法_計画.Location = New System.Drawing.Point(490, 712)
        Me.chkG11_経管栄養法_計画.Text = "G11_経管栄養法_計画"
        Me.chkG11_経管栄養法_計画.Tag = "G11_経管栄養法_計画,bit"
        '
        'chkG12_中心静脈栄養法_計画
        '
        Me.chkG12_中心静脈栄養法_計画.Name = "chkG12_中心静脈栄養法_計画"
        Me.chkG12_中心静脈栄養法_計画.AutoSize = True
        Me.chkG12_中心静脈栄養法_計画.Location = New System.Drawing.Point(10, 738)
        Me.chkG12_中心静脈栄養法_計画.Text = "G12_中心静脈栄養法_計画"
        Me.chkG12_中心静脈栄養法_計画.Tag = "G12_中心静脈栄養法_計画,bit"
        '
        'chkG13_酸素療法_計画
        '
        Me.chkG13_酸素療法_計画.Name = "chkG13_酸素療法_計画"
        Me.chkG13_酸素療法_計画.AutoSize = True
        Me.chkG13_酸素療法_計画.Location = New System.Drawing.Point(490, 738)
        Me.chkG13_酸素療法_計画.Text = "G13_酸素療法_計画"
        Me.chkG13_酸素療法_計画.Tag = "G13_酸素療法_計画,bit"
        '
        'chkG14_人工呼吸療法_計画
        '
        Me.chkG14_人工呼吸療法_計画.Name = "chkG14_人工呼吸療法_計画"
        Me.chkG14_人工呼吸療法_計画.AutoSize = True
        Me.chkG14_人工呼吸療法_計画.Location = New System.Drawing.Point(10, 764)
        Me.chkG14_人工呼吸療法_計画.Text = "G14_人工呼吸療法_計画"
        Me.chkG14_人工呼吸療法_計画.Tag = "G14_人工呼吸療法_計画,bit"
        '
        'chkG15_気管カニューレ管理_計画
        '
        Me.chkG15_気管カニューレ管理_計画.Name = "chkG15_気管カニューレ管理_計画"
        Me.chkG15_気管カニューレ管理_計画.AutoSize = True
        Me.chkG15_気管カニューレ管理_計画.Location = New System.Drawing.Point(490, 764)
        Me.chkG15_気管カニューレ管理_計画.Text = "G15_気管カニューレ管理_計画"
        Me.chkG15_気管カニューレ管理_計画.Tag = "G15_気管カニューレ管理_計画,bit"
        '
        'chkG16_自己導尿_計画
        '
        Me.chkG16_自己導尿_計画.Name = "chkG16_自己導尿_計画"
        Me.chkG16_自己導尿_計画.AutoSize = True
        Me.chkG16_自己導尿_計画.Location = New System.Drawing.Point(10, 790)
        Me.chkG16_自己導尿_計画.Text = "G16_自己導尿_計画"
        Me.chkG16_自己導尿_計画.Tag = "G16_自己導尿_計画,bit"
        '
        'chkG17_自己腹膜かん流_計画
        '
        Me.chkG17_自己腹膜かん流_計画.Name = "chkG17_自己腹膜かん流_計画"
        Me.chkG17_自己腹膜かん流_計画.AutoSize = True
        Me.chkG17_自己腹膜かん流_計画.Location = New System.Drawing.Point(490, 790)
        Me.chkG17_自己腹膜かん流_計画.Text = "G17_自己腹膜かん流_計画"
        Me.chkG17_自己腹膜かん流_計画.Tag = "G17_自己腹膜かん流_計画,bit"
        '
        'chkG18_膀胱留置カテーテル管理_計画
        '
        Me.chkG18_膀胱留置カテーテル管理_計画.Name = "chkG18_膀胱留置カテーテル管理_計画"
        Me.chkG18_膀胱留置カテーテル管理_計画.AutoSize = True
        Me.chkG18_膀胱留置カテーテル管理_計画.Location = New System.Drawing.Point(10, 816)
        Me.chkG18_膀胱留置カテーテル管理_計画.Text = "G18_膀胱留置カテーテル管理_計画"
        Me.chkG18_膀胱留置カテーテル管理_計画.Tag = "G18_膀胱留置カテーテル管理_計画,bit"
        '
        'chkG19_人工肛門膀胱_計画
        '
        Me.chkG19_人工肛門膀胱_計画.Name = "chkG19_人工肛門膀胱_計画"
        Me.chkG19_人工肛門膀胱_計画.AutoSize = True
        Me.chkG19_人工肛門膀胱_計画.Location = New System.Drawing.Point(490, 816)
        Me.chkG19_人工肛門膀胱_計画.Text = "G19_人工肛門膀胱_計画"
        Me.chkG19_人工肛門膀胱_計画.Tag = "G19_人工肛門膀胱_計画,bit"
        '
        'chkG20_疼痛管理_計画
        '
        Me.chkG20_疼痛管理_計画.Name = "chkG20_疼痛管理_計画"
        Me.chkG20_疼痛管理_計画.AutoSize = True
        Me.chkG20_疼痛管理_計画.Location = New System.Drawing.Point(10, 842)
        Me.chkG20_疼痛管理_計画.Text = "G20_疼痛管理_計画"
        Me.chkG20_疼痛管理_計画.Tag = "G20_疼痛管理_計画,bit"
        '
        'chkG21_褥瘡管理_計画
        '
        Me.chkG21_褥瘡管理_計画.Name = "chkG21_褥瘡管理_計画"
        Me.chkG21_褥瘡管理_計画.AutoSize = True
        Me.chkG21_褥瘡管理_計画.Location = New System.Drawing.Point(490, 842)
        Me.chkG21_褥瘡管理_計画.Text = "G21_褥瘡管理_計画"
        Me.chkG21_褥瘡管理_計画.Tag = "G21_褥瘡管理_計画,bit"
        '
        'lbltxt特記_医療健康
        '
        Me.lbltxt特記_医療健康.AutoSize = True
        Me.lbltxt特記_医療健康.Location = New System.Drawing.Point(10, 871)
        Me.lbltxt特記_医療健康.Name = "lbltxt特記_医療健康"
        Me.lbltxt特記_医療健康.Text = "特記_医療健康"
        '
        'txt特記_医療健康
        '
        Me.txt特記_医療健康.Name = "txt特記_医療健康"
        Me.txt特記_医療健康.Location = New System.Drawing.Point(180, 868)
        Me.txt特記_医療健康.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_医療健康.Tag = "特記_医療健康,varchar"
        '
        'lbltxt移動_屋外歩行
        '
        Me.lbltxt移動_屋外歩行.AutoSize = True
        Me.lbltxt移動_屋外歩行.Location = New System.Drawing.Point(490, 871)
        Me.lbltxt移動_屋外歩行.Name = "lbltxt移動_屋外歩行"
        Me.lbltxt移動_屋外歩行.Text = "移動_屋外歩行"
        '
        'txt移動_屋外歩行
        '
        Me.txt移動_屋外歩行.Name = "txt移動_屋外歩行"
        Me.txt移動_屋外歩行.Location = New System.Drawing.Point(660, 868)
        Me.txt移動_屋外歩行.Size = New System.Drawing.Size(290, 19)
        Me.txt移動_屋外歩行.Tag = "移動_屋外歩行,varchar"
        '
        'lbltxt移動_車いすの使用
        '
        Me.lbltxt移動_車いすの使用.AutoSize = True
        Me.lbltxt移動_車いすの使用.Location = New System.Drawing.Point(10, 897)
        Me.lbltxt移動_車いすの使用.Name = "lbltxt移動_車いすの使用"
        Me.lbltxt移動_車いすの使用.Text = "移動_車いすの使用"
        '
        'txt移動_車いすの使用
        '
        Me.txt移動_車いすの使用.Name = "txt移動_車いすの使用"
        Me.txt移動_車いすの使用.Location = New System.Drawing.Point(180, 894)
        Me.txt移動_車いすの使用.Size = New System.Drawing.Size(290, 19)
        Me.txt移動_車いすの使用.Tag = "移動_車いすの使用,varchar"
        '
        'chk移動_装具使用_ない
        '
        Me.chk移動_装具使用_ない.Name = "chk移動_装具使用_ない"
        Me.chk移動_装具使用_ない.AutoSize = True
        Me.chk移動_装具使用_ない.Location = New System.Drawing.Point(490, 894)
        Me.chk移動_装具使用_ない.Text = "移動_装具使用_ない"
        Me.chk移動_装具使用_ない.Tag = "移動_装具使用_ない,bit"
        '
        'chk移動_装具使用_屋外
        '
        Me.chk移動_装具使用_屋外.Name = "chk移動_装具使用_屋外"
        Me.chk移動_装具使用_屋外.AutoSize = True
        Me.chk移動_装具使用_屋外.Location = New System.Drawing.Point(10, 920)
        Me.chk移動_装具使用_屋外.Text = "移動_装具使用_屋外"
        Me.chk移動_装具使用_屋外.Tag = "移動_装具使用_屋外,bit"
        '
        'chk移動_装具使用_屋内
        '
        Me.chk移動_装具使用_屋内.Name = "chk移動_装具使用_屋内"
        Me.chk移動_装具使用_屋内.AutoSize = True
        Me.chk移動_装具使用_屋内.Location = New System.Drawing.Point(490, 920)
        Me.chk移動_装具使用_屋内.Text = "移動_装具使用_屋内"
        Me.chk移動_装具使用_屋内.Tag = "移動_装具使用_屋内,bit"
        '
        'lbltxt栄養_食事行為
        '
        Me.lbltxt栄養_食事行為.AutoSize = True
        Me.lbltxt栄養_食事行為.Location = New System.Drawing.Point(10, 949)
        Me.lbltxt栄養_食事行為.Name = "lbltxt栄養_食事行為"
        Me.lbltxt栄養_食事行為.Text = "栄養_食事行為"
        '
        'txt栄養_食事行為
        '
        Me.txt栄養_食事行為.Name = "txt栄養_食事行為"
        Me.txt栄養_食事行為.Location = New System.Drawing.Point(180, 946)
        Me.txt栄養_食事行為.Size = New System.Drawing.Size(290, 19)
        Me.txt栄養_食事行為.Tag = "栄養_食事行為,varchar"
        '
        'lbltxt栄養_栄養状態
        '
        Me.lbltxt栄養_栄養状態.AutoSize = True
        Me.lbltxt栄養_栄養状態.Location = New System.Drawing.Point(490, 949)
        Me.lbltxt栄養_栄養状態.Name = "lbltxt栄養_栄養状態"
        Me.lbltxt栄養_栄養状態.Text = "栄養_栄養状態"
        '
        'txt栄養_栄養状態
        '
        Me.txt栄養_栄養状態.Name = "txt栄養_栄養状態"
        Me.txt栄養_栄養状態.Location = New System.Drawing.Point(660, 946)
        Me.txt栄養_栄養状態.Size = New System.Drawing.Size(290, 19)
        Me.txt栄養_栄養状態.Tag = "栄養_栄養状態,varchar"
        '
        'lbltxt栄養_留意点
        '
        Me.lbltxt栄養_留意点.AutoSize = True
        Me.lbltxt栄養_留意点.Location = New System.Drawing.Point(10, 975)
        Me.lbltxt栄養_留意点.Name = "lbltxt栄養_留意点"
        Me.lbltxt栄養_留意点.Text = "栄養_留意点"
        '
        'txt栄養_留意点
        '
        Me.txt栄養_留意点.Name = "txt栄養_留意点"
        Me.txt栄養_留意点.Location = New System.Drawing.Point(180, 972)
        Me.txt栄養_留意点.Size = New System.Drawing.Size(290, 19)
        Me.txt栄養_留意点.Tag = "栄養_留意点,varchar"
        '
        'chk対処方針_尿失禁
        '
        Me.chk対処方針_尿失禁.Name = "chk対処方針_尿失禁"
        Me.chk対処方針_尿失禁.AutoSize = True
        Me.chk対処方針_尿失禁.Location = New System.Drawing.Point(490, 972)
        Me.chk対処方針_尿失禁.Text = "対処方針_尿失禁"
        Me.chk対処方針_尿失禁.Tag = "対処方針_尿失禁,bit"
        '
        'chk対処方針_転倒骨折
        '
        Me.chk対処方針_転倒骨折.Name = "chk対処方針_転倒骨折"
        Me.chk対処方針_転倒骨折.AutoSize = True
        Me.chk対処方針_転倒骨折.Location = New System.Drawing.Point(10, 998)
        Me.chk対処方針_転倒骨折.Text = "対処方針_転倒骨折"
        Me.chk対処方針_転倒骨折.Tag = "対処方針_転倒骨折,bit"
        '
        'chk対処方針_移動能力低下
        '
        Me.chk対処方針_移動能力低下.Name = "chk対処方針_移動能力低下"
        Me.chk対処方針_移動能力低下.AutoSize = True
        Me.chk対処方針_移動能力低下.Location = New System.Drawing.Point(490, 998)
        Me.chk対処方針_移動能力低下.Text = "対処方針_移動能力低下"
        Me.chk対処方針_移動能力低下.Tag = "対処方針_移動能力低下,bit"
        '
        'chk対処方針_褥瘡
        '
        Me.chk対処方針_褥瘡.Name = "chk対処方針_褥瘡"
        Me.chk対処方針_褥瘡.AutoSize = True
        Me.chk対処方針_褥瘡.Location = New System.Drawing.Point(10, 1024)
        Me.chk対処方針_褥瘡.Text = "対処方針_褥瘡"
        Me.chk対処方針_褥瘡.Tag = "対処方針_褥瘡,bit"
        '
        'chk対処方針_心肺機能低下
        '
        Me.chk対処方針_心肺機能低下.Name = "chk対処方針_心肺機能低下"
        Me.chk対処方針_心肺機能低下.AutoSize = True
        Me.chk対処方針_心肺機能低下.Location = New System.Drawing.Point(490, 1024)
        Me.chk対処方針_心肺機能低下.Text = "対処方針_心肺機能低下"
        Me.chk対処方針_心肺機能低下.Tag = "対処方針_心肺機能低下,bit"
        '
        'chk対処方針_閉じこもり
        '
        Me.chk対処方針_閉じこもり.Name = "chk対処方針_閉じこもり"
        Me.chk対処方針_閉じこもり.AutoSize = True
        Me.chk対処方針_閉じこもり.Location = New System.Drawing.Point(10, 1050)
        Me.chk対処方針_閉じこもり.Text = "対処方針_閉じこもり"
        Me.chk対処方針_閉じこもり.Tag = "対処方針_閉じこもり,bit"
        '
        'chk対処方針_意欲低下
        '
        Me.chk対処方針_意欲低下.Name = "chk対処方針_意欲低下"
        Me.chk対処方針_意欲低下.AutoSize = True
        Me.chk対処方針_意欲低下.Location = New System.Drawing.Point(490, 1050)
        Me.chk対処方針_意欲低下.Text = "対処方針_意欲低下"
        Me.chk対処方針_意欲低下.Tag = "対処方針_意欲低下,bit"
        '
        'chk対処方針_徘徊
        '
        Me.chk対処方針_徘徊.Name = "chk対処方針_徘徊"
        Me.chk対処方針_徘徊.AutoSize = True
        Me.chk対処方針_徘徊.Location = New System.Drawing.Point(10, 1076)
        Me.chk対処方針_徘徊.Text = "対処方針_徘徊"
        Me.chk対処方針_徘徊.Tag = "対処方針_徘徊,bit"
        '
        'chk対処方針_低栄養
        '
        Me.chk対処方針_低栄養.Name = "chk対処方針_低栄養"
        Me.chk対処方針_低栄養.AutoSize = True
        Me.chk対処方針_低栄養.Location = New System.Drawing.Point(490, 1076)
        Me.chk対処方針_低栄養.Text = "対処方針_低栄養"
        Me.chk対処方針_低栄養.Tag = "対処方針_低栄養,bit"
        '
        'chk対処方針_摂食嚥下機能低下
        '
        Me.chk対処方針_摂食嚥下機能低下.Name = "chk対処方針_摂食嚥下機能低下"
        Me.chk対処方針_摂食嚥下機能低下.AutoSize = True
        Me.chk対処方針_摂食嚥下機能低下.Location = New System.Drawing.Point(10, 1102)
        Me.chk対処方針_摂食嚥下機能低下.Text = "対処方針_摂食嚥下機能低下"
        Me.chk対処方針_摂食嚥下機能低下.Tag = "対処方針_摂食嚥下機能低下,bit"
        '
        'chk対処方針_脱水
        '
        Me.chk対処方針_脱水.Name = "chk対処方針_脱水"
        Me.chk対処方針_脱水.AutoSize = True
        Me.chk対処方針_脱水.Location = New System.Drawing.Point(490, 1102)
        Me.chk対処方針_脱水.Text = "対処方針_脱水"
        Me.chk対処方針_脱水.Tag = "対処方針_脱水,bit"
        '
        'chk対処方針_易感染症
        '
        Me.chk対処方針_易感染症.Name = "chk対処方針_易感染症"
        Me.chk対処方針_易感染症.AutoSize = True
        Me.chk対処方針_易感染症.Location = New System.Drawing.Point(10, 1128)
        Me.chk対処方針_易感染症.Text = "対処方針_易感染症"
        Me.chk対処方針_易感染症.Tag = "対処方針_易感染症,bit"
        '
        'chk対処方針_がん等による疼痛
        '
        Me.chk対処方針_がん等による疼痛.Name = "chk対処方針_がん等による疼痛"
        Me.chk対処方針_がん等による疼痛.AutoSize = True
        Me.chk対処方針_がん等による疼痛.Location = New System.Drawing.Point(490, 1128)
        Me.chk対処方針_がん等による疼痛.Text = "対処方針_がん等による疼痛"
        Me.chk対処方針_がん等による疼痛.Tag = "対処方針_がん等による疼痛,bit"
        '
        'chk対処方針_その他
        '
        Me.chk対処方針_その他.Name = "chk対処方針_その他"
        Me.chk対処方針_その他.AutoSize = True
        Me.chk対処方針_その他.Location = New System.Drawing.Point(10, 1154)
        Me.chk対処方針_その他.Text = "対処方針_その他"
        Me.chk対処方針_その他.Tag = "対処方針_その他,bit"
        '
        'lbltxt対処方針_その他内容
        '
        Me.lbltxt対処方針_その他内容.AutoSize = True
        Me.lbltxt対処方針_その他内容.Location = New System.Drawing.Point(490, 1157)
        Me.lbltxt対処方針_その他内容.Name = "lbltxt対処方針_その他内容"
        Me.lbltxt対処方針_その他内容.Text = "対処方針_その他内容"
        '
        'txt対処方針_その他内容
        '
        Me.txt対処方針_その他内容.Name = "txt対処方針_その他内容"
        Me.txt対処方針_その他内容.Location = New System.Drawing.Point(660, 1154)
        Me.txt対処方針_その他内容.Size = New System.Drawing.Size(290, 19)
        Me.txt対処方針_その他内容.Tag = "対処方針_その他内容,varchar"
        '
        'lbltxt対処方針_文章
        '
        Me.lbltxt対処方針_文章.AutoSize = True
        Me.lbltxt対処方針_文章.Location = New System.Drawing.Point(10, 1183)
        Me.lbltxt対処方針_文章.Name = "lbltxt対処方針_文章"
        Me.lbltxt対処方針_文章.Text = "対処方針_文章"
        '
        'txt対処方針_文章
        '
        Me.txt対処方針_文章.Name = "txt対処方針_文章"
        Me.txt対処方針_文章.Location = New System.Drawing.Point(180, 1180)
        Me.txt対処方針_文章.Size = New System.Drawing.Size(290, 19)
        Me.txt対処方針_文章.Tag = "対処方針_文章,varchar"
        '
        'lbltxt改善の見通し
        '
        Me.lbltxt改善の見通し.AutoSize = True
        Me.lbltxt改善の見通し.Location = New System.Drawing.Point(490, 1183)
        Me.lbltxt改善の見通し.Name = "lbltxt改善の見通し"
        Me.lbltxt改善の見通し.Text = "改善の見通し"
        '
        'txt改善の見通し
        '
        Me.txt改善の見通し.Name = "txt改善の見通し"
        Me.txt改善の見通し.Location = New System.Drawing.Point(660, 1180)
        Me.txt改善の見通し.Size = New System.Drawing.Size(290, 19)
        Me.txt改善の見通し.Tag = "改善の見通し,varchar"
        '
        'chk医学的管理_訪問診療
        '
        Me.chk医学的管理_訪問診療.Name = "chk医学的管理_訪問診療"
        Me.chk医学的管理_訪問診療.AutoSize = True
        Me.chk医学的管理_訪問診療.Location = New System.Drawing.Point(10, 1206)
        Me.chk医学的管理_訪問診療.Text = "医学的管理_訪問診療"
        Me.chk医学的管理_訪問診療.Tag = "医学的管理_訪問診療,bit"
        '
        'chk医学的管理_訪問看護
        '
        Me.chk医学的管理_訪問看護.Name = "chk医学的管理_訪問看護"
        Me.chk医学的管理_訪問看護.AutoSize = True
        Me.chk医学的管理_訪問看護.Location = New System.Drawing.Point(490, 1206)
        Me.chk医学的管理_訪問看護.Text = "医学的管理_訪問看護"
        Me.chk医学的管理_訪問看護.Tag = "医学的管理_訪問看護,bit"
        '
        'chk医学的管理_訪問リハビリ
        '
        Me.chk医学的管理_訪問リハビリ.Name = "chk医学的管理_訪問リハビリ"
        Me.chk医学的管理_訪問リハビリ.AutoSize = True
        Me.chk医学的管理_訪問リハビリ.Location = New System.Drawing.Point(10, 1232)
        Me.chk医学的管理_訪問リハビリ.Text = "医学的管理_訪問リハビリ"
        Me.chk医学的管理_訪問リハビリ.Tag = "医学的管理_訪問リハビリ,bit"
        '
        'chk医学的管理_通所リハ
        '
        Me.chk医学的管理_通所リハ.Name = "chk医学的管理_通所リハ"
        Me.chk医学的管理_通所リハ.AutoSize = True
        Me.chk医学的管理_通所リハ.Location = New System.Drawing.Point(490, 1232)
        Me.chk医学的管理_通所リハ.Text = "医学的管理_通所リハ"
        Me.chk医学的管理_通所リハ.Tag = "医学的管理_通所リハ,bit"
        '
        'chk医学的管理_短期入所療養介護
        '
        Me.chk医学的管理_短期入所療養介護.Name = "chk医学的管理_短期入所療養介護"
        Me.chk医学的管理_短期入所療養介護.AutoSize = True
        Me.chk医学的管理_短期入所療養介護.Location = New System.Drawing.Point(10, 1258)
        Me.chk医学的管理_短期入所療養介護.Text = "医学的管理_短期入所療養介護"
        Me.chk医学的管理_短期入所療養介護.Tag = "医学的管理_短期入所療養介護,bit"
        '
        'chk医学的管理_訪問歯科診療
        '
        Me.chk医学的管理_訪問歯科診療.Name = "chk医学的管理_訪問歯科診療"
        Me.chk医学的管理_訪問歯科診療.AutoSize = True
        Me.chk医学的管理_訪問歯科診療.Location = New System.Drawing.Point(490, 1258)
        Me.chk医学的管理_訪問歯科診療.Text = "医学的管理_訪問歯科診療"
        Me.chk医学的管理_訪問歯科診療.Tag = "医学的管理_訪問歯科診療,bit"
        '
        'chk医学的管理_訪問歯科衛生指導
        '
        Me.chk医学的管理_訪問歯科衛生指導.Name = "chk医学的管理_訪問歯科衛生指導"
        Me.chk医学的管理_訪問歯科衛生指導.AutoSize = True
        Me.chk医学的管理_訪問歯科衛生指導.Location = New System.Drawing.Point(10, 1284)
        Me.chk医学的管理_訪問歯科衛生指導.Text = "医学的管理_訪問歯科衛生指導"
        Me.chk医学的管理_訪問歯科衛生指導.Tag = "医学的管理_訪問歯科衛生指導,bit"
        '
        'chk医学的管理_訪問薬剤管理指導
        '
        Me.chk医学的管理_訪問薬剤管理指導.Name = "chk医学的管理_訪問薬剤管理指導"
        Me.chk医学的管理_訪問薬剤管理指導.AutoSize = True
        Me.chk医学的管理_訪問薬剤管理指導.Location = New System.Drawing.Point(490, 1284)
        Me.chk医学的管理_訪問薬剤管理指導.Text = "医学的管理_訪問薬剤管理指導"
        Me.chk医学的管理_訪問薬剤管理指導.Tag = "医学的管理_訪問薬剤管理指導,bit"
        '
        'chk医学的管理_栄養食事指導
        '
        Me.chk医学的管理_栄養食事指導.Name = "chk医学的管理_栄養食事指導"
        Me.chk医学的管理_栄養食事指導.AutoSize = True
        Me.chk医学的管理_栄養食事指導.Location = New System.Drawing.Point(10, 1310)
        Me.chk医学的管理_栄養食事指導.Text = "医学的管理_栄養食事指導"
        Me.chk医学的管理_栄養食事指導.Tag = "医学的管理_栄養食事指導,bit"
        '
        'chk医学的管理_その他
        '
        Me.chk医学的管理_その他.Name = "chk医学的管理_その他"
        Me.chk医学的管理_その他.AutoSize = True
        Me.chk医学的管理_その他.Location = New System.Drawing.Point(490, 1310)
        Me.chk医学的管理_その他.Text = "医学的管理_その他"
        Me.chk医学的管理_その他.Tag = "医学的管理_その他,bit"
        '
        'lbltxt医学的管理_その他_内容
        '
        Me.lbltxt医学的管理_その他_内容.AutoSize = True
        Me.lbltxt医学的管理_その他_内容.Location = New System.Drawing.Point(10, 1339)
        Me.lbltxt医学的管理_その他_内容.Name = "lbltxt医学的管理_その他_内容"
        Me.lbltxt医学的管理_その他_内容.Text = "医学的管理_その他_内容"
        '
        'txt医学的管理_その他_内容
        '
        Me.txt医学的管理_その他_内容.Name = "txt医学的管理_その他_内容"
        Me.txt医学的管理_その他_内容.Location = New System.Drawing.Point(180, 1336)
        Me.txt医学的管理_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt医学的管理_その他_内容.Tag = "医学的管理_その他_内容,varchar"
        '
        'chk医学的管理_看護職員相談支援
        '
        Me.chk医学的管理_看護職員相談支援.Name = "chk医学的管理_看護職員相談支援"
        Me.chk医学的管理_看護職員相談支援.AutoSize = True
        Me.chk医学的管理_看護職員相談支援.Location = New System.Drawing.Point(490, 1336)
        Me.chk医学的管理_看護職員相談支援.Text = "医学的管理_看護職員相談支援"
        Me.chk医学的管理_看護職員相談支援.Tag = "医学的管理_看護職員相談支援,bit"
        '
        'lbltxt介護サービス_血圧
        '
        Me.lbltxt介護サービス_血圧.AutoSize = True
        Me.lbltxt介護サービス_血圧.Location = New System.Drawing.Point(10, 1365)
        Me.lbltxt介護サービス_血圧.Name = "lbltxt介護サービス_血圧"
        Me.lbltxt介護サービス_血圧.Text = "介護サービス_血圧"
        '
        'txt介護サービス_血圧
        '
        Me.txt介護サービス_血圧.Name = "txt介護サービス_血圧"
        Me.txt介護サービス_血圧.Location = New System.Drawing.Point(180, 1362)
        Me.txt介護サービス_血圧.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_血圧.Tag = "介護サービス_血圧,varchar"
        '
        'lbltxt介護サービス_血圧_内容
        '
        Me.lbltxt介護サービス_血圧_内容.AutoSize = True
        Me.lbltxt介護サービス_血圧_内容.Location = New System.Drawing.Point(490, 1365)
        Me.lbltxt介護サービス_血圧_内容.Name = "lbltxt介護サービス_血圧_内容"
        Me.lbltxt介護サービス_血圧_内容.Text = "介護サービス_血圧_内容"
        '
        'txt介護サービス_血圧_内容
        '
        Me.txt介護サービス_血圧_内容.Name = "txt介護サービス_血圧_内容"
        Me.txt介護サービス_血圧_内容.Location = New System.Drawing.Point(660, 1362)
        Me.txt介護サービス_血圧_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_血圧_内容.Tag = "介護サービス_血圧_内容,varchar"
        '
        'lbltxt介護サービス_嚥下
        '
        Me.lbltxt介護サービス_嚥下.AutoSize = True
        Me.lbltxt介護サービス_嚥下.Location = New System.Drawing.Point(10, 1391)
        Me.lbltxt介護サービス_嚥下.Name = "lbltxt介護サービス_嚥下"
        Me.lbltxt介護サービス_嚥下.Text = "介護サービス_嚥下"
        '
        'txt介護サービス_嚥下
        '
        Me.txt介護サービス_嚥下.Name = "txt介護サービス_嚥下"
        Me.txt介護サービス_嚥下.Location = New System.Drawing.Point(180, 1388)
        Me.txt介護サービス_嚥下.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_嚥下.Tag = "介護サービス_嚥下,varchar"
        '
        'lbltxt介護サービス_嚥下_内容
        '
        Me.lbltxt介護サービス_嚥下_内容.AutoSize = True
        Me.lbltxt介護サービス_嚥下_内容.Location = New System.Drawing.Point(490, 1391)
        Me.lbltxt介護サービス_嚥下_内容.Name = "lbltxt介護サービス_嚥下_内容"
        Me.lbltxt介護サービス_嚥下_内容.Text = "介護サービス_嚥下_内容"
        '
        'txt介護サービス_嚥下_内容
        '
        Me.txt介護サービス_嚥下_内容.Name = "txt介護サービス_嚥下_内容"
        Me.txt介護サービス_嚥下_内容.Location = New System.Drawing.Point(660, 1388)
        Me.txt介護サービス_嚥下_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_嚥下_内容.Tag = "介護サービス_嚥下_内容,varchar"
        '
        'lbltxt介護サービス_摂食
        '
        Me.lbltxt介護サービス_摂食.AutoSize = True
        Me.lbltxt介護サービス_摂食.Location = New System.Drawing.Point(10, 1417)
        Me.lbltxt介護サービス_摂食.Name = "lbltxt介護サービス_摂食"
        Me.lbltxt介護サービス_摂食.Text = "介護サービス_摂食"
        '
        'txt介護サービス_摂食
        '
        Me.txt介護サービス_摂食.Name = "txt介護サービス_摂食"
        Me.txt介護サービス_摂食.Location = New System.Drawing.Point(180, 1414)
        Me.txt介護サービス_摂食.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_摂食.Tag = "介護サービス_摂食,varchar"
        '
        'lbltxt介護サービス_摂食_内容
        '
        Me.lbltxt介護サービス_摂食_内容.AutoSize = True
        Me.lbltxt介護サービス_摂食_内容.Location = New System.Drawing.Point(490, 1417)
        Me.lbltxt介護サービス_摂食_内容.Name = "lbltxt介護サービス_摂食_内容"
        Me.lbltxt介護サービス_摂食_内容.Text = "介護サービス_摂食_内容"
        '
        'txt介護サービス_摂食_内容
        '
        Me.txt介護サービス_摂食_内容.Name = "txt介護サービス_摂食_内容"
        Me.txt介護サービス_摂食_内容.Location = New System.Drawing.Point(660, 1414)
        Me.txt介護サービス_摂食_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_摂食_内容.Tag = "介護サービス_摂食_内容,varchar"
        '
        'lbltxt介護サービス_移動
        '
        Me.lbltxt介護サービス_移動.AutoSize = True
        Me.lbltxt介護サービス_移動.Location = New System.Drawing.Point(10, 1443)
        Me.lbltxt介護サービス_移動.Name = "lbltxt介護サービス_移動"
        Me.lbltxt介護サービス_移動.Text = "介護サービス_移動"
        '
        'txt介護サービス_移動
        '
        Me.txt介護サービス_移動.Name = "txt介護サービス_移動"
        Me.txt介護サービス_移動.Location = New System.Drawing.Point(180, 1440)
        Me.txt介護サービス_移動.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_移動.Tag = "介護サービス_移動,varchar"
        '
        'lbltxt介護サービス_移動_内容
        '
        Me.lbltxt介護サービス_移動_内容.AutoSize = True
        Me.lbltxt介護サービス_移動_内容.Location = New System.Drawing.Point(490, 1443)
        Me.lbltxt介護サービス_移動_内容.Name = "lbltxt介護サービス_移動_内容"
        Me.lbltxt介護サービス_移動_内容.Text = "介護サービス_移動_内容"
        '
        'txt介護サービス_移動_内容
        '
        Me.txt介護サービス_移動_内容.Name = "txt介護サービス_移動_内容"
        Me.txt介護サービス_移動_内容.Location = New System.Drawing.Point(660, 1440)
        Me.txt介護サービス_移動_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_移動_内容.Tag = "介護サービス_移動_内容,varchar"
        '
        'lbltxt介護サービス_運動
        '
        Me.lbltxt介護サービス_運動.AutoSize = True
        Me.lbltxt介護サービス_運動.Location = New System.Drawing.Point(10, 1469)
        Me.lbltxt介護サービス_運動.Name = "lbltxt介護サービス_運動"
        Me.lbltxt介護サービス_運動.Text = "介護サービス_運動"
        '
        'txt介護サービス_運動
        '
        Me.txt介護サービス_運動.Name = "txt介護サービス_運動"
        Me.txt介護サービス_運動.Location = New System.Drawing.Point(180, 1466)
        Me.txt介護サービス_運動.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_運動.Tag = "介護サービス_運動,varchar"
        '
        'lbltxt介護サービス_運動_内容
        '
        Me.lbltxt介護サービス_運動_内容.AutoSize = True
        Me.lbltxt介護サービス_運動_内容.Location = New System.Drawing.Point(490, 1469)
        Me.lbltxt介護サービス_運動_内容.Name = "lbltxt介護サービス_運動_内容"
        Me.lbltxt介護サービス_運動_内容.Text = "介護サービス_運動_内容"
        '
        'txt介護サービス_運動_内容
        '
        Me.txt介護サービス_運動_内容.Name = "txt介護サービス_運動_内容"
        Me.txt介護サービス_運動_内容.Location = New System.Drawing.Point(660, 1466)
        Me.txt介護サービス_運動_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_運動_内容.Tag = "介護サービス_運動_内容,varchar"
        '
        'lbltxt介護サービス_その他
        '
        Me.lbltxt介護サービス_その他.AutoSize = True
        Me.lbltxt介護サービス_その他.Location = New System.Drawing.Point(10, 1495)
        Me.lbltxt介護サービス_その他.Name = "lbltxt介護サービス_その他"
        Me.lbltxt介護サービス_その他.Text = "介護サービス_その他"
        '
        'txt介護サービス_その他
        '
        Me.txt介護サービス_その他.Name = "txt介護サービス_その他"
        Me.txt介護サービス_その他.Location = New System.Drawing.Point(180, 1492)
        Me.txt介護サービス_その他.Size = New System.Drawing.Size(290, 19)
        Me.txt介護サービス_その他.Tag = "介護サービス_その他,varchar"
        '
        'lbltxt感染症有無
        '
        Me.lbltxt感染症有無.AutoSize = True
        Me.lbltxt感染症有無.Location = New System.Drawing.Point(490, 1495)
        Me.lbltxt感染症有無.Name = "lbltxt感染症有無"
        Me.lbltxt感染症有無.Text = "感染症有無"
        '
        'txt感染症有無
        '
        Me.txt感染症有無.Name = "txt感染症有無"
        Me.txt感染症有無.Location = New System.Drawing.Point(660, 1492)
        Me.txt感染症有無.Size = New System.Drawing.Size(290, 19)
        Me.txt感染症有無.Tag = "感染症有無,varchar"
        '
        'lbltxt感染症有無_内容
        '
        Me.lbltxt感染症有無_内容.AutoSize = True
        Me.lbltxt感染症有無_内容.Location = New System.Drawing.Point(10, 1521)
        Me.lbltxt感染症有無_内容.Name = "lbltxt感染症有無_内容"
        Me.lbltxt感染症有無_内容.Text = "感染症有無_内容"
        '
        'txt感染症有無_内容
        '
        Me.txt感染症有無_内容.Name = "txt感染症有無_内容"
        Me.txt感染症有無_内容.Location = New System.Drawing.Point(180, 1518)
        Me.txt感染症有無_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt感染症有無_内容.Tag = "感染症有無_内容,varchar"
        '
        'fガイドラインN0605_医療健康
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lblアセスメント作成日)
        Me.Controls.Add(Me.cmbアセスメント作成日)
        Me.Controls.Add(Me.lbl認定調査実施日)
        Me.Controls.Add(Me.cmb認定調査実施日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Myガイドラインボタン1)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_測定観察_家族)
        Me.pnl項目.Controls.Add(Me.txtK1_測定観察_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_測定観察_サービス)
        Me.pnl項目.Controls.Add(Me.txtK1_測定観察_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_測定観察_希望)
        Me.pnl項目.Controls.Add(Me.txtK1_測定観察_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_測定観察_要援助)
        Me.pnl項目.Controls.Add(Me.txtK1_測定観察_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_薬剤の管理_家族)
        Me.pnl項目.Controls.Add(Me.txtK2_薬剤の管理_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_薬剤の管理_サービス)
        Me.pnl項目.Controls.Add(Me.txtK2_薬剤の管理_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_薬剤の管理_希望)
        Me.pnl項目.Controls.Add(Me.txtK2_薬剤の管理_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_薬剤の管理_要援助)
        Me.pnl項目.Controls.Add(Me.txtK2_薬剤の管理_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_薬剤の使用_家族)
        Me.pnl項目.Controls.Add(Me.txtK3_薬剤の使用_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_薬剤の使用_サービス)
        Me.pnl項目.Controls.Add(Me.txtK3_薬剤の使用_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_薬剤の使用_希望)
        Me.pnl項目.Controls.Add(Me.txtK3_薬剤の使用_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_薬剤の使用_要援助)
        Me.pnl項目.Controls.Add(Me.txtK3_薬剤の使用_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_受診検査介助_家族)
        Me.pnl項目.Controls.Add(Me.txtK4_受診検査介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_受診検査介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtK4_受診検査介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_受診検査介助_希望)
        Me.pnl項目.Controls.Add(Me.txtK4_受診検査介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_受診検査介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtK4_受診検査介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_リハビリ_家族)
        Me.pnl項目.Controls.Add(Me.txtK5_リハビリ_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_リハビリ_サービス)
        Me.pnl項目.Controls.Add(Me.txtK5_リハビリ_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_リハビリ_希望)
        Me.pnl項目.Controls.Add(Me.txtK5_リハビリ_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_リハビリ_要援助)
        Me.pnl項目.Controls.Add(Me.txtK5_リハビリ_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_医療処置の管理_家族)
        Me.pnl項目.Controls.Add(Me.txtK6_医療処置の管理_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_医療処置の管理_サービス)
        Me.pnl項目.Controls.Add(Me.txtK6_医療処置の管理_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_医療処置の管理_希望)
        Me.pnl項目.Controls.Add(Me.txtK6_医療処置の管理_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_医療処置の管理_要援助)
        Me.pnl項目.Controls.Add(Me.txtK6_医療処置の管理_要援助)
        Me.pnl項目.Controls.Add(Me.chkG01_バイタルサインのチェック_現状)
        Me.pnl項目.Controls.Add(Me.chkG02_定期的な症状観察_現状)
        Me.pnl項目.Controls.Add(Me.chkG03_内服薬_現状)
        Me.pnl項目.Controls.Add(Me.chkG04_坐薬_現状)
        Me.pnl項目.Controls.Add(Me.chkG05_眼耳鼻外用薬使用_現状)
        Me.pnl項目.Controls.Add(Me.chkG06_温冷あん法_現状)
        Me.pnl項目.Controls.Add(Me.chkG07_注射_現状)
        Me.pnl項目.Controls.Add(Me.chkG08_吸引_現状)
        Me.pnl項目.Controls.Add(Me.chkG09_吸入_現状)
        Me.pnl項目.Controls.Add(Me.chkG10_自己注射_現状)
        Me.pnl項目.Controls.Add(Me.chkG11_経管栄養法_現状)
        Me.pnl項目.Controls.Add(Me.chkG12_中心静脈栄養法_現状)
        Me.pnl項目.Controls.Add(Me.chkG13_酸素療法_現状)
        Me.pnl項目.Controls.Add(Me.chkG14_人工呼吸療法_現状)
        Me.pnl項目.Controls.Add(Me.chkG15_気管カニューレ管理_現状)
        Me.pnl項目.Controls.Add(Me.chkG16_自己導尿_現状)
        Me.pnl項目.Controls.Add(Me.chkG17_自己腹膜かん流_現状)
        Me.pnl項目.Controls.Add(Me.chkG18_膀胱留置カテーテル管理_現状)
        Me.pnl項目.Controls.Add(Me.chkG19_人工肛門膀胱_現状)
        Me.pnl項目.Controls.Add(Me.chkG20_疼痛管理_現状)
        Me.pnl項目.Controls.Add(Me.chkG21_褥瘡管理_現状)
        Me.pnl項目.Controls.Add(Me.chkG01_バイタルサインのチェック_計画)
        Me.pnl項目.Controls.Add(Me.chkG02_定期的な症状観察_計画)
        Me.pnl項目.Controls.Add(Me.chkG03_内服薬_計画)
        Me.pnl項目.Controls.Add(Me.chkG04_坐薬_計画)
        Me.pnl項目.Controls.Add(Me.chkG05_眼耳鼻外用薬使用_計画)
        Me.pnl項目.Controls.Add(Me.chkG06_温冷あん法_計画)
        Me.pnl項目.Controls.Add(Me.chkG07_注射_計画)
        Me.pnl項目.Controls.Add(Me.chkG08_吸引_計画)
        Me.pnl項目.Controls.Add(Me.chkG09_吸入_計画)
        Me.pnl項目.Controls.Add(Me.chkG10_自己注射_計画)
        Me.pnl項目.Controls.Add(Me.chkG11_経管栄養法_計画)
        Me.pnl項目.Controls.Add(Me.chkG12_中心静脈栄養法_計画)
        Me.pnl項目.Controls.Add(Me.chkG13_酸素療法_計画)
        Me.pnl項目.Controls.Add(Me.chkG14_人工呼吸療法_計画)
        Me.pnl項目.Controls.Add(Me.chkG15_気管カニューレ管理_計画)
        Me.pnl項目.Controls.Add(Me.chkG16_自己導尿_計画)
        Me.pnl項目.Controls.Add(Me.chkG17_自己腹膜かん流_計画)
        Me.pnl項目.Controls.Add(Me.chkG18_膀胱留置カテーテル管理_計画)
        Me.pnl項目.Controls.Add(Me.chkG19_人工肛門膀胱_計画)
        Me.pnl項目.Controls.Add(Me.chkG20_疼痛管理_計画)
        Me.pnl項目.Controls.Add(Me.chkG21_褥瘡管理_計画)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_医療健康)
        Me.pnl項目.Controls.Add(Me.txt特記_医療健康)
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
        Me.Name = "fガイドラインN0605_医療健康"
        Me.Text = "医療健康"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lblアセスメント作成日 As System.Windows.Forms.Label
    Friend WithEvents cmbアセスメント作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl認定調査実施日 As System.Windows.Forms.Label
    Friend WithEvents cmb認定調査実施日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Myガイドラインボタン1 As FirstCareV5.Myガイドラインボタン
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents txtK1_測定観察_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_測定観察_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK1_測定観察_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_測定観察_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK1_測定観察_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_測定観察_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK1_測定観察_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_測定観察_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK2_薬剤の管理_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_薬剤の管理_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK2_薬剤の管理_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_薬剤の管理_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK2_薬剤の管理_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_薬剤の管理_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK2_薬剤の管理_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_薬剤の管理_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK3_薬剤の使用_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_薬剤の使用_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK3_薬剤の使用_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_薬剤の使用_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK3_薬剤の使用_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_薬剤の使用_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK3_薬剤の使用_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_薬剤の使用_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK4_受診検査介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_受診検査介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK4_受診検査介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_受診検査介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK4_受診検査介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_受診検査介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK4_受診検査介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_受診検査介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK5_リハビリ_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_リハビリ_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK5_リハビリ_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_リハビリ_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK5_リハビリ_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_リハビリ_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK5_リハビリ_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_リハビリ_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK6_医療処置の管理_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_医療処置の管理_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK6_医療処置の管理_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_医療処置の管理_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK6_医療処置の管理_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_医療処置の管理_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK6_医療処置の管理_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_医療処置の管理_要援助 As System.Windows.Forms.Label
    Friend WithEvents chkG01_バイタルサインのチェック_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG02_定期的な症状観察_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG03_内服薬_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG04_坐薬_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG05_眼耳鼻外用薬使用_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG06_温冷あん法_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG07_注射_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG08_吸引_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG09_吸入_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG10_自己注射_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG11_経管栄養法_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG12_中心静脈栄養法_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG13_酸素療法_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG14_人工呼吸療法_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG15_気管カニューレ管理_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG16_自己導尿_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG17_自己腹膜かん流_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG18_膀胱留置カテーテル管理_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG19_人工肛門膀胱_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG20_疼痛管理_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG21_褥瘡管理_現状 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG01_バイタルサインのチェック_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG02_定期的な症状観察_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG03_内服薬_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG04_坐薬_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG05_眼耳鼻外用薬使用_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG06_温冷あん法_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG07_注射_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG08_吸引_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG09_吸入_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG10_自己注射_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG11_経管栄養法_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG12_中心静脈栄養法_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG13_酸素療法_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG14_人工呼吸療法_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG15_気管カニューレ管理_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG16_自己導尿_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG17_自己腹膜かん流_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG18_膀胱留置カテーテル管理_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG19_人工肛門膀胱_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG20_疼痛管理_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents chkG21_褥瘡管理_計画 As System.Windows.Forms.CheckBox
    Friend WithEvents txt特記_医療健康 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_医療健康 As System.Windows.Forms.Label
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
End Class
