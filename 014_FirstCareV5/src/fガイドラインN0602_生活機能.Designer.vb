<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドラインN0602_生活機能
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドラインN0602_生活機能: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドラインN0602_生活機能.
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
        Me.txtS1_移乗介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtS1_移乗介助_家族 = New System.Windows.Forms.Label()
        Me.txtS1_移乗介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtS1_移乗介助_サービス = New System.Windows.Forms.Label()
        Me.txtS1_移乗介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtS1_移乗介助_希望 = New System.Windows.Forms.Label()
        Me.txtS1_移乗介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtS1_移乗介助_要援助 = New System.Windows.Forms.Label()
        Me.txtS2_移動介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtS2_移動介助_家族 = New System.Windows.Forms.Label()
        Me.txtS2_移動介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtS2_移動介助_サービス = New System.Windows.Forms.Label()
        Me.txtS2_移動介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtS2_移動介助_希望 = New System.Windows.Forms.Label()
        Me.txtS2_移動介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtS2_移動介助_要援助 = New System.Windows.Forms.Label()
        Me.txtS3_摂食介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtS3_摂食介助_家族 = New System.Windows.Forms.Label()
        Me.txtS3_摂食介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtS3_摂食介助_サービス = New System.Windows.Forms.Label()
        Me.txtS3_摂食介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtS3_摂食介助_希望 = New System.Windows.Forms.Label()
        Me.txtS3_摂食介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtS3_摂食介助_要援助 = New System.Windows.Forms.Label()
        Me.chk主食_現状_普通食 = New System.Windows.Forms.CheckBox()
        Me.chk主食_現状_粥食 = New System.Windows.Forms.CheckBox()
        Me.chk主食_現状_経口栄養 = New System.Windows.Forms.CheckBox()
        Me.chk主食_現状_経管栄養 = New System.Windows.Forms.CheckBox()
        Me.chk主食_現状_その他 = New System.Windows.Forms.CheckBox()
        Me.txt主食_現状_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt主食_現状_その他_内容 = New System.Windows.Forms.Label()
        Me.chk副食_現状_普通食 = New System.Windows.Forms.CheckBox()
        Me.chk副食_現状_刻み食 = New System.Windows.Forms.CheckBox()
        Me.chk副食_現状_ミキサー食 = New System.Windows.Forms.CheckBox()
        Me.chk副食_現状_その他 = New System.Windows.Forms.CheckBox()
        Me.txt副食_現状_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt副食_現状_その他_内容 = New System.Windows.Forms.Label()
        Me.txt摂食介助_現状 = New System.Windows.Forms.TextBox()
        Me.lbltxt摂食介助_現状 = New System.Windows.Forms.Label()
        Me.chk主食_計画_普通食 = New System.Windows.Forms.CheckBox()
        Me.chk主食_計画_粥食 = New System.Windows.Forms.CheckBox()
        Me.chk主食_計画_経口栄養 = New System.Windows.Forms.CheckBox()
        Me.chk主食_計画_経管栄養 = New System.Windows.Forms.CheckBox()
        Me.chk主食_計画_その他 = New System.Windows.Forms.CheckBox()
        Me.txt主食_計画_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt主食_計画_その他_内容 = New System.Windows.Forms.Label()
        Me.chk副食_計画_普通食 = New System.Windows.Forms.CheckBox()
        Me.chk副食_計画_刻み食 = New System.Windows.Forms.CheckBox()
        Me.chk副食_計画_ミキサー食 = New System.Windows.Forms.CheckBox()
        Me.chk副食_計画_その他 = New System.Windows.Forms.CheckBox()
        Me.txt副食_計画_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt副食_計画_その他_内容 = New System.Windows.Forms.Label()
        Me.txt摂食介助_計画 = New System.Windows.Forms.TextBox()
        Me.lbltxt摂食介助_計画 = New System.Windows.Forms.Label()
        Me.txt特記_食事 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_食事 = New System.Windows.Forms.Label()
        Me.txt食事場所 = New System.Windows.Forms.TextBox()
        Me.lbltxt食事場所 = New System.Windows.Forms.Label()
        Me.txt食事場所_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt食事場所_その他_内容 = New System.Windows.Forms.Label()
        Me.txt食堂までの段差 = New System.Windows.Forms.TextBox()
        Me.lbltxt食堂までの段差 = New System.Windows.Forms.Label()
        Me.txt咀嚼の状況 = New System.Windows.Forms.TextBox()
        Me.lbltxt咀嚼の状況 = New System.Windows.Forms.Label()
        Me.txt咀嚼の状況_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt咀嚼の状況_内容 = New System.Windows.Forms.Label()
        Me.txt食事の内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt食事の内容 = New System.Windows.Forms.Label()
        Me.txt食事の内容_キロカロリー = New System.Windows.Forms.TextBox()
        Me.lbltxt食事の内容_キロカロリー = New System.Windows.Forms.Label()
        Me.txt食事の内容_グラム = New System.Windows.Forms.TextBox()
        Me.lbltxt食事の内容_グラム = New System.Windows.Forms.Label()
        Me.txt食事の内容_その他_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt食事の内容_その他_内容 = New System.Windows.Forms.Label()
        Me.txtH1_準備後始末_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_準備後始末_家族 = New System.Windows.Forms.Label()
        Me.txtH1_準備後始末_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_準備後始末_サービス = New System.Windows.Forms.Label()
        Me.txtH1_準備後始末_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_準備後始末_希望 = New System.Windows.Forms.Label()
        Me.txtH1_準備後始末_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_準備後始末_要援助 = New System.Windows.Forms.Label()
        Me.txtH2_移乗移動_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_移乗移動_家族 = New System.Windows.Forms.Label()
        Me.txtH2_移乗移動_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_移乗移動_サービス = New System.Windows.Forms.Label()
        Me.txtH2_移乗移動_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_移乗移動_希望 = New System.Windows.Forms.Label()
        Me.txtH2_移乗移動_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_移乗移動_要援助 = New System.Windows.Forms.Label()
        Me.txtH3_排尿介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_排尿介助_家族 = New System.Windows.Forms.Label()
        Me.txtH3_排尿介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_排尿介助_サービス = New System.Windows.Forms.Label()
        Me.txtH3_排尿介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_排尿介助_希望 = New System.Windows.Forms.Label()
        Me.txtH3_排尿介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_排尿介助_要援助 = New System.Windows.Forms.Label()
        Me.txtH4_排便介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_排便介助_家族 = New System.Windows.Forms.Label()
        Me.txtH4_排便介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_排便介助_サービス = New System.Windows.Forms.Label()
        Me.txtH4_排便介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_排便介助_希望 = New System.Windows.Forms.Label()
        Me.txtH4_排便介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_排便介助_要援助 = New System.Windows.Forms.Label()
        Me.txtH5_口腔清潔介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH5_口腔清潔介助_家族 = New System.Windows.Forms.Label()
        Me.txtH5_口腔清潔介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH5_口腔清潔介助_サービス = New System.Windows.Forms.Label()
        Me.txtH5_口腔清潔介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH5_口腔清潔介助_希望 = New System.Windows.Forms.Label()
        Me.txtH5_口腔清潔介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH5_口腔清潔介助_要援助 = New System.Windows.Forms.Label()
        Me.txtH6_洗面介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH6_洗面介助_家族 = New System.Windows.Forms.Label()
        Me.txtH6_洗面介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH6_洗面介助_サービス = New System.Windows.Forms.Label()
        Me.txtH6_洗面介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH6_洗面介助_希望 = New System.Windows.Forms.Label()
        Me.txtH6_洗面介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH6_洗面介助_要援助 = New System.Windows.Forms.Label()
        Me.txtH7_整容介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH7_整容介助_家族 = New System.Windows.Forms.Label()
        Me.txtH7_整容介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH7_整容介助_サービス = New System.Windows.Forms.Label()
        Me.txtH7_整容介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH7_整容介助_希望 = New System.Windows.Forms.Label()
        Me.txtH7_整容介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH7_整容介助_要援助 = New System.Windows.Forms.Label()
        Me.txtH8_更衣介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH8_更衣介助_家族 = New System.Windows.Forms.Label()
        Me.txtH8_更衣介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH8_更衣介助_サービス = New System.Windows.Forms.Label()
        Me.txtH8_更衣介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH8_更衣介助_希望 = New System.Windows.Forms.Label()
        Me.txtH8_更衣介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH8_更衣介助_要援助 = New System.Windows.Forms.Label()
        Me.txt排尿介助_現状 = New System.Windows.Forms.TextBox()
        Me.lbltxt排尿介助_現状 = New System.Windows.Forms.Label()
        Me.chk排尿介助_現状_トイレ = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_現状_ポータブルトイレ = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_現状_尿収器 = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_現状_導尿 = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_現状_おむつ = New System.Windows.Forms.CheckBox()
        Me.txt排便介助_現状 = New System.Windows.Forms.TextBox()
        Me.lbltxt排便介助_現状 = New System.Windows.Forms.Label()
        Me.chk排便介助_現状_トイレ = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_現状_ポータブルトイレ = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_現状_差し込み便器 = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_現状_おむつ = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_現状_摘便 = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_現状_浣腸 = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_現状_人工肛門 = New System.Windows.Forms.CheckBox()
        Me.txt排尿介助_計画 = New System.Windows.Forms.TextBox()
        Me.lbltxt排尿介助_計画 = New System.Windows.Forms.Label()
        Me.chk排尿介助_計画_トイレ = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_計画_ポータブルトイレ = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_計画_尿収器 = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_計画_導尿 = New System.Windows.Forms.CheckBox()
        Me.chk排尿介助_計画_おむつ = New System.Windows.Forms.CheckBox()
        Me.txt排便介助_計画 = New System.Windows.Forms.TextBox()
        Me.lbltxt排便介助_計画 = New System.Windows.Forms.Label()
        Me.chk排便介助_計画_トイレ = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_計画_ポータブルトイレ = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_計画_差し込み便器 = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_計画_おむつ = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_計画_摘便 = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_計画_浣腸 = New System.Windows.Forms.CheckBox()
        Me.chk排便介助_計画_人工肛門 = New System.Windows.Forms.CheckBox()
        Me.txt特記_排泄 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_排泄 = New System.Windows.Forms.Label()
        Me.txt尿意 = New System.Windows.Forms.TextBox()
        Me.lbltxt尿意 = New System.Windows.Forms.Label()
        Me.txt便意 = New System.Windows.Forms.TextBox()
        Me.lbltxt便意 = New System.Windows.Forms.Label()
        Me.txtG1_移送外出_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtG1_移送外出_家族 = New System.Windows.Forms.Label()
        Me.txtG1_移送外出_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtG1_移送外出_サービス = New System.Windows.Forms.Label()
        Me.txtG1_移送外出_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtG1_移送外出_希望 = New System.Windows.Forms.Label()
        Me.txtG1_移送外出_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtG1_移送外出_要援助 = New System.Windows.Forms.Label()
        Me.txt特記_移送外出 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_移送外出 = New System.Windows.Forms.Label()
        Me.txtN2_13_飲水 = New System.Windows.Forms.TextBox()
        Me.lbltxtN2_13_飲水 = New System.Windows.Forms.Label()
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
        'lbltxtS1_移乗介助_家族
        '
        Me.lbltxtS1_移乗介助_家族.AutoSize = True
        Me.lbltxtS1_移乗介助_家族.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtS1_移乗介助_家族.Name = "lbltxtS1_移乗介助_家族"
        Me.lbltxtS1_移乗介助_家族.Text = "S1_移乗介助_家族"
        '
        'txtS1_移乗介助_家族
        '
        Me.txtS1_移乗介助_家族.Name = "txtS1_移乗介助_家族"
        Me.txtS1_移乗介助_家族.Location = New System.Drawing.Point(180, 10)
        Me.txtS1_移乗介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtS1_移乗介助_家族.Tag = "S1_移乗介助_家族,varchar"
        '
        'lbltxtS1_移乗介助_サービス
        '
        Me.lbltxtS1_移乗介助_サービス.AutoSize = True
        Me.lbltxtS1_移乗介助_サービス.Location = New System.Drawing.Point(490, 13)
        Me.lbltxtS1_移乗介助_サービス.Name = "lbltxtS1_移乗介助_サービス"
        Me.lbltxtS1_移乗介助_サービス.Text = "S1_移乗介助_サービス"
        '
        'txtS1_移乗介助_サービス
        '
        Me.txtS1_移乗介助_サービス.Name = "txtS1_移乗介助_サービス"
        Me.txtS1_移乗介助_サービス.Location = New System.Drawing.Point(660, 10)
        Me.txtS1_移乗介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtS1_移乗介助_サービス.Tag = "S1_移乗介助_サービス,varchar"
        '
        'lbltxtS1_移乗介助_希望
        '
        Me.lbltxtS1_移乗介助_希望.AutoSize = True
        Me.lbltxtS1_移乗介助_希望.Location = New System.Drawing.Point(10, 39)
        Me.lbltxtS1_移乗介助_希望.Name = "lbltxtS1_移乗介助_希望"
        Me.lbltxtS1_移乗介助_希望.Text = "S1_移乗介助_希望"
        '
        'txtS1_移乗介助_希望
        '
        Me.txtS1_移乗介助_希望.Name = "txtS1_移乗介助_希望"
        Me.txtS1_移乗介助_希望.Location = New System.Drawing.Point(180, 36)
        Me.txtS1_移乗介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtS1_移乗介助_希望.Tag = "S1_移乗介助_希望,varchar"
        '
        'lbltxtS1_移乗介助_要援助
        '
        Me.lbltxtS1_移乗介助_要援助.AutoSize = True
        Me.lbltxtS1_移乗介助_要援助.Location = New System.Drawing.Point(490, 39)
        Me.lbltxtS1_移乗介助_要援助.Name = "lbltxtS1_移乗介助_要援助"
        Me.lbltxtS1_移乗介助_要援助.Text = "S1_移乗介助_要援助"
        '
        'txtS1_移乗介助_要援助
        '
        Me.txtS1_移乗介助_要援助.Name = "txtS1_移乗介助_要援助"
        Me.txtS1_移乗介助_要援助.Location = New System.Drawing.Point(660, 36)
        Me.txtS1_移乗介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtS1_移乗介助_要援助.Tag = "S1_移乗介助_要援助,varchar"
        '
        'lbltxtS2_移動介助_家族
        '
        Me.lbltxtS2_移動介助_家族.AutoSize = True
        Me.lbltxtS2_移動介助_家族.Location = New System.Drawing.Point(10, 65)
        Me.lbltxtS2_移動介助_家族.Name = "lbltxtS2_移動介助_家族"
        Me.lbltxtS2_移動介助_家族.Text = "S2_移動介助_家族"
        '
        'txtS2_移動介助_家族
        '
        Me.txtS2_移動介助_家族.Name = "txtS2_移動介助_家族"
        Me.txtS2_移動介助_家族.Location = New System.Drawing.Point(180, 62)
        Me.txtS2_移動介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtS2_移動介助_家族.Tag = "S2_移動介助_家族,varchar"
        '
        'lbltxtS2_移動介助_サービス
        '
        Me.lbltxtS2_移動介助_サービス.AutoSize = True
        Me.lbltxtS2_移動介助_サービス.Location = New System.Drawing.Point(490, 65)
        Me.lbltxtS2_移動介助_サービス.Name = "lbltxtS2_移動介助_サービス"
        Me.lbltxtS2_移動介助_サービス.Text = "S2_移動介助_サービス"
        '
        'txtS2_移動介助_サービス
        '
        Me.txtS2_移動介助_サービス.Name = "txtS2_移動介助_サービス"
        Me.txtS2_移動介助_サービス.Location = New System.Drawing.Point(660, 62)
        Me.txtS2_移動介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtS2_移動介助_サービス.Tag = "S2_移動介助_サービス,varchar"
        '
        'lbltxtS2_移動介助_希望
        '
        Me.lbltxtS2_移動介助_希望.AutoSize = True
        Me.lbltxtS2_移動介助_希望.Location = New System.Drawing.Point(10, 91)
        Me.lbltxtS2_移動介助_希望.Name = "lbltxtS2_移動介助_希望"
        Me.lbltxtS2_移動介助_希望.Text = "S2_移動介助_希望"
        '
        'txtS2_移動介助_希望
        '
        Me.txtS2_移動介助_希望.Name = "txtS2_移動介助_希望"
        Me.txtS2_移動介助_希望.Location = New System.Drawing.Point(180, 88)
        Me.txtS2_移動介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtS2_移動介助_希望.Tag = "S2_移動介助_希望,varchar"
        '
        'lbltxtS2_移動介助_要援助
        '
        Me.lbltxtS2_移動介助_要援助.AutoSize = True
        Me.lbltxtS2_移動介助_要援助.Location = New System.Drawing.Point(490, 91)
        Me.lbltxtS2_移動介助_要援助.Name = "lbltxtS2_移動介助_要援助"
        Me.lbltxtS2_移動介助_要援助.Text = "S2_移動介助_要援助"
        '
        'txtS2_移動介助_要援助
        '
        Me.txtS2_移動介助_要援助.Name = "txtS2_移動介助_要援助"
        Me.txtS2_移動介助_要援助.Location = New System.Drawing.Point(660, 88)
        Me.txtS2_移動介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtS2_移動介助_要援助.Tag = "S2_移動介助_要援助,varchar"
        '
        'lbltxtS3_摂食介助_家族
        '
        Me.lbltxtS3_摂食介助_家族.AutoSize = True
        Me.lbltxtS3_摂食介助_家族.Location = New System.Drawing.Point(10, 117)
        Me.lbltxtS3_摂食介助_家族.Name = "lbltxtS3_摂食介助_家族"
        Me.lbltxtS3_摂食介助_家族.Text = "S3_摂食介助_家族"
        '
        'txtS3_摂食介助_家族
        '
        Me.txtS3_摂食介助_家族.Name = "txtS3_摂食介助_家族"
        Me.txtS3_摂食介助_家族.Location = New System.Drawing.Point(180, 114)
        Me.txtS3_摂食介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtS3_摂食介助_家族.Tag = "S3_摂食介助_家族,varchar"
        '
        'lbltxtS3_摂食介助_サービス
        '
        Me.lbltxtS3_摂食介助_サービス.AutoSize = True
        Me.lbltxtS3_摂食介助_サービス.Location = New System.Drawing.Point(490, 117)
        Me.lbltxtS3_摂食介助_サービス.Name = "lbltxtS3_摂食介助_サービス"
        Me.lbltxtS3_摂食介助_サービス.Text = "S3_摂食介助_サービス"
        '
        'txtS3_摂食介助_サービス
        '
        Me.txtS3_摂食介助_サービス.Name = "txtS3_摂食介助_サービス"
        Me.txtS3_摂食介助_サービス.Location = New System.Drawing.Point(660, 114)
        Me.txtS3_摂食介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtS3_摂食介助_サービス.Tag = "S3_摂食介助_サービス,varchar"
        '
        'lbltxtS3_摂食介助_希望
        '
        Me.lbltxtS3_摂食介助_希望.AutoSize = True
        Me.lbltxtS3_摂食介助_希望.Location = New System.Drawing.Point(10, 143)
        Me.lbltxtS3_摂食介助_希望.Name = "lbltxtS3_摂食介助_希望"
        Me.lbltxtS3_摂食介助_希望.Text = "S3_摂食介助_希望"
        '
        'txtS3_摂食介助_希望
        '
        Me.txtS3_摂食介助_希望.Name = "txtS3_摂食介助_希望"
        Me.txtS3_摂食介助_希望.Location = New System.Drawing.Point(180, 140)
        Me.txtS3_摂食介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtS3_摂食介助_希望.Tag = "S3_摂食介助_希望,varchar"
        '
        'lbltxtS3_摂食介助_要援助
        '
        Me.lbltxtS3_摂食介助_要援助.AutoSize = True
        Me.lbltxtS3_摂食介助_要援助.Location = New System.Drawing.Point(490, 143)
        Me.lbltxtS3_摂食介助_要援助.Name = "lbltxtS3_摂食介助_要援助"
        Me.lbltxtS3_摂食介助_要援助.Text = "S3_摂食介助_要援助"
        '
        'txtS3_摂食介助_要援助
        '
        Me.txtS3_摂食介助_要援助.Name = "txtS3_摂食介助_要援助"
        Me.txtS3_摂食介助_要援助.Location = New System.Drawing.Point(660, 140)
        Me.txtS3_摂食介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtS3_摂食介助_要援助.Tag = "S3_摂食介助_要援助,varchar"
        '
        'chk主食_現状_普通食
        '
        Me.chk主食_現状_普通食.Name = "chk主食_現状_普通食"
        Me.chk主食_現状_普通食.AutoSize = True
        Me.chk主食_現状_普通食.Location = New System.Drawing.Point(10, 166)
        Me.chk主食_現状_普通食.Text = "主食_現状_普通食"
        Me.chk主食_現状_普通食.Tag = "主食_現状_普通食,bit"
        '
        'chk主食_現状_粥食
        '
        Me.chk主食_現状_粥食.Name = "chk主食_現状_粥食"
        Me.chk主食_現状_粥食.AutoSize = True
        Me.chk主食_現状_粥食.Location = New System.Drawing.Point(490, 166)
        Me.chk主食_現状_粥食.Text = "主食_現状_粥食"
        Me.chk主食_現状_粥食.Tag = "主食_現状_粥食,bit"
        '
        'chk主食_現状_経口栄養
        '
        Me.chk主食_現状_経口栄養.Name = "chk主食_現状_経口栄養"
        Me.chk主食_現状_経口栄養.AutoSize = True
        Me.chk主食_現状_経口栄養.Location = New System.Drawing.Point(10, 192)
        Me.chk主食_現状_経口栄養.Text = "主食_現状_経口栄養"
        Me.chk主食_現状_経口栄養.Tag = "主食_現状_経口栄養,bit"
        '
        'chk主食_現状_経管栄養
        '
        Me.chk主食_現状_経管栄養.Name = "chk主食_現状_経管栄養"
        Me.chk主食_現状_経管栄養.AutoSize = True
        Me.chk主食_現状_経管栄養.Location = New System.Drawing.Point(490, 192)
        Me.chk主食_現状_経管栄養.Text = "主食_現状_経管栄養"
        Me.chk主食_現状_経管栄養.Tag = "主食_現状_経管栄養,bit"
        '
        'chk主食_現状_その他
        '
        Me.chk主食_現状_その他.Name = "chk主食_現状_その他"
        Me.chk主食_現状_その他.AutoSize = True
        Me.chk主食_現状_その他.Location = New System.Drawing.Point(10, 218)
        Me.chk主食_現状_その他.Text = "主食_現状_その他"
        Me.chk主食_現状_その他.Tag = "主食_現状_その他,bit"
        '
        'lbltxt主食_現状_その他_内容
        '
        Me.lbltxt主食_現状_その他_内容.AutoSize = True
        Me.lbltxt主食_現状_その他_内容.Location = New System.Drawing.Point(490, 221)
        Me.lbltxt主食_現状_その他_内容.Name = "lbltxt主食_現状_その他_内容"
        Me.lbltxt主食_現状_その他_内容.Text = "主食_現状_その他_内容"
        '
        'txt主食_現状_その他_内容
        '
        Me.txt主食_現状_その他_内容.Name = "txt主食_現状_その他_内容"
        Me.txt主食_現状_その他_内容.Location = New System.Drawing.Point(660, 218)
        Me.txt主食_現状_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt主食_現状_その他_内容.Tag = "主食_現状_その他_内容,varchar"
        '
        'chk副食_現状_普通食
        '
        Me.chk副食_現状_普通食.Name = "chk副食_現状_普通食"
        Me.chk副食_現状_普通食.AutoSize = True
        Me.chk副食_現状_普通食.Location = New System.Drawing.Point(10, 244)
        Me.chk副食_現状_普通食.Text = "副食_現状_普通食"
        Me.chk副食_現状_普通食.Tag = "副食_現状_普通食,bit"
        '
        'chk副食_現状_刻み食
        '
        Me.chk副食_現状_刻み食.Name = "chk副食_現状_刻み食"
        Me.chk副食_現状_刻み食.AutoSize = True
        Me.chk副食_現状_刻み食.Location = New System.Drawing.Point(490, 244)
        Me.chk副食_現状_刻み食.Text = "副食_現状_刻み食"
        Me.chk副食_現状_刻み食.Tag = "副食_現状_刻み食,bit"
        '
        'chk副食_現状_ミキサー食
        '
        Me.chk副食_現状_ミキサー食.Name = "chk副食_現状_ミキサー食"
        Me.chk副食_現状_ミキサー食.AutoSize = True
        Me.chk副食_現状_ミキサー食.Location = New System.Drawing.Point(10, 270)
        Me.chk副食_現状_ミキサー食.Text = "副食_現状_ミキサー食"
        Me.chk副食_現状_ミキサー食.Tag = "副食_現状_ミキサー食,bit"
        '
        'chk副食_現状_その他
        '
        Me.chk副食_現状_その他.Name = "chk副食_現状_その他"
        Me.chk副食_現状_その他.AutoSize = True
        Me.chk副食_現状_その他.Location = New System.Drawing.Point(490, 270)
        Me.chk副食_現状_その他.Text = "副食_現状_その他"
        Me.chk副食_現状_その他.Tag = "副食_現状_その他,bit"
        '
        'lbltxt副食_現状_その他_内容
        '
        Me.lbltxt副食_現状_その他_内容.AutoSize = True
        Me.lbltxt副食_現状_その他_内容.Location = New System.Drawing.Point(10, 299)
        Me.lbltxt副食_現状_その他_内容.Name = "lbltxt副食_現状_その他_内容"
        Me.lbltxt副食_現状_その他_内容.Text = "副食_現状_その他_内容"
        '
        'txt副食_現状_その他_内容
        '
        Me.txt副食_現状_その他_内容.Name = "txt副食_現状_その他_内容"
        Me.txt副食_現状_その他_内容.Location = New System.Drawing.Point(180, 296)
        Me.txt副食_現状_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt副食_現状_その他_内容.Tag = "副食_現状_その他_内容,varchar"
        '
        'lbltxt摂食介助_現状
        '
        Me.lbltxt摂食介助_現状.AutoSize = True
        Me.lbltxt摂食介助_現状.Location = New System.Drawing.Point(490, 299)
        Me.lbltxt摂食介助_現状.Name = "lbltxt摂食介助_現状"
        Me.lbltxt摂食介助_現状.Text = "摂食介助_現状"
        '
        'txt摂食介助_現状
        '
        Me.txt摂食介助_現状.Name = "txt摂食介助_現状"
        Me.txt摂食介助_現状.Location = New System.Drawing.Point(660, 296)
        Me.txt摂食介助_現状.Size = New System.Drawing.Size(290, 19)
        Me.txt摂食介助_現状.Tag = "摂食介助_現状,varchar"
        '
        'chk主食_計画_普通食
        '
        Me.chk主食_計画_普通食.Name = "chk主食_計画_普通食"
        Me.chk主食_計画_普通食.AutoSize = True
        Me.chk主食_計画_普通食.Location = New System.Drawing.Point(10, 322)
        Me.chk主食_計画_普通食.Text = "主食_計画_普通食"
        Me.chk主食_計画_普通食.Tag = "主食_計画_普通食,bit"
        '
        'chk主食_計画_粥食
        '
        Me.chk主食_計画_粥食.Name = "chk主食_計画_粥食"
        Me.chk主食_計画_粥食.AutoSize = True
        Me.chk主食_計画_粥食.Location = New System.Drawing.Point(490, 322)
        Me.chk主食_計画_粥食.Text = "主食_計画_粥食"
        Me.chk主食_計画_粥食.Tag = "主食_計画_粥食,bit"
        '
        'chk主食_計画_経口栄養
        '
        Me.chk主食_計画_経口栄養.Name = "chk主食_計画_経口栄養"
        Me.chk主食_計画_経口栄養.AutoSize = True
        Me.chk主食_計画_経口栄養.Location = New System.Drawing.Point(10, 348)
        Me.chk主食_計画_経口栄養.Text = "主食_計画_経口栄養"
        Me.chk主食_計画_経口栄養.Tag = "主食_計画_経口栄養,bit"
        '
        'chk主食_計画_経管栄養
        '
        Me.chk主食_計画_経管栄養.Name = "chk主食_計画_経管栄養"
        Me.chk主食_計画_経管栄養.AutoSize = True
        Me.chk主食_計画_経管栄養.Location = New System.Drawing.Point(490, 348)
        Me.chk主食_計画_経管栄養.Text = "主食_計画_経管栄養"
        Me.chk主食_計画_経管栄養.Tag = "主食_計画_経管栄養,bit"
        '
        'chk主食_計画_その他
        '
        Me.chk主食_計画_その他.Name = "chk主食_計画_その他"
        Me.chk主食_計画_その他.AutoSize = True
        Me.chk主食_計画_その他.Location = New System.Drawing.Point(10, 374)
        Me.chk主食_計画_その他.Text = "主食_計画_その他"
        Me.chk主食_計画_その他.Tag = "主食_計画_その他,bit"
        '
        'lbltxt主食_計画_その他_内容
        '
        Me.lbltxt主食_計画_その他_内容.AutoSize = True
        Me.lbltxt主食_計画_その他_内容.Location = New System.Drawing.Point(490, 377)
        Me.lbltxt主食_計画_その他_内容.Name = "lbltxt主食_計画_その他_内容"
        Me.lbltxt主食_計画_その他_内容.Text = "主食_計画_その他_内容"
        '
        'txt主食_計画_その他_内容
        '
        Me.txt主食_計画_その他_内容.Name = "txt主食_計画_その他_内容"
        Me.txt主食_計画_その他_内容.Location = New System.Drawing.Point(660, 374)
        Me.txt主食_計画_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt主食_計画_その他_内容.Tag = "主食_計画_その他_内容,varchar"
        '
        'chk副食_計画_普通食
        '
        Me.chk副食_計画_普通食.Name = "chk副食_計画_普通食"
        Me.chk副食_計画_普通食.AutoSize = True
        Me.chk副食_計画_普通食.Location = New System.Drawing.Point(10, 400)
        Me.chk副食_計画_普通食.Text = "副食_計画_普通食"
        Me.chk副食_計画_普通食.Tag = "副食_計画_普通食,bit"
        '
        'chk副食_計画_刻み食
        '
        Me.chk副食_計画_刻み食.Name = "chk副食_計画_刻み食"
        Me.chk副食_計画_刻み食.AutoSize = True
        Me.chk副食_計画_刻み食.Location = New System.Drawing.Point(490, 400)
        Me.chk副食_計画_刻み食.Text = "副食_計画_刻み食"
        Me.chk副食_計画_刻み食.Tag = "副食_計画_刻み食,bit"
        '
        'chk副食_計画_ミキサー食
        '
        Me.chk副食_計画_ミキサー食.Name = "chk副食_計画_ミキサー食"
        Me.chk副食_計画_ミキサー食.AutoSize = True
        Me.chk副食_計画_ミキサー食.Location = New System.Drawing.Point(10, 426)
        Me.chk副食_計画_ミキサー食.Text = "副食_計画_ミキサー食"
        Me.chk副食_計画_ミキサー食.Tag = "副食_計画_ミキサー食,bit"
        '
        'chk副食_計画_その他
        '
        Me.chk副食_計画_その他.Name = "chk副食_計画_その他"
        Me.chk副食_計画_その他.AutoSize = True
        Me.chk副食_計画_その他.Location = New System.Drawing.Point(490, 426)
        Me.chk副食_計画_その他.Text = "副食_計画_その他"
        Me.chk副食_計画_その他.Tag = "副食_計画_その他,bit"
        '
        'lbltxt副食_計画_その他_内容
        '
        Me.lbltxt副食_計画_その他_内容.AutoSize = True
        Me.lbltxt副食_計画_その他_内容.Location = New System.Drawing.Point(10, 455)
        Me.lbltxt副食_計画_その他_内容.Name = "lbltxt副食_計画_その他_内容"
        Me.lbltxt副食_計画_その他_内容.Text = "副食_計画_その他_内容"
        '
        'txt副食_計画_その他_内容
        '
        Me.txt副食_計画_その他_内容.Name = "txt副食_計画_その他_内容"
        Me.txt副食_計画_その他_内容.Location = New System.Drawing.Point(180, 452)
        Me.txt副食_計画_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt副食_計画_その他_内容.Tag = "副食_計画_その他_内容,varchar"
        '
        'lbltxt摂食介助_計画
        '
        Me.lbltxt摂食介助_計画.AutoSize = True
        Me.lbltxt摂食介助_計画.Location = New System.Drawing.Point(490, 455)
        Me.lbltxt摂食介助_計画.Name = "lbltxt摂食介助_計画"
        Me.lbltxt摂食介助_計画.Text = "摂食介助_計画"
        '
        'txt摂食介助_計画
        '
        Me.txt摂食介助_計画.Name = "txt摂食介助_計画"
        Me.txt摂食介助_計画.Location = New System.Drawing.Point(660, 452)
        Me.txt摂食介助_計画.Size = New System.Drawing.Size(290, 19)
        Me.txt摂食介助_計画.Tag = "摂食介助_計画,varchar"
        '
        'lbltxt特記_食事
        '
        Me.lbltxt特記_食事.AutoSize = True
        Me.lbltxt特記_食事.Location = New System.Drawing.Point(10, 481)
        Me.lbltxt特記_食事.Name = "lbltxt特記_食事"
        Me.lbltxt特記_食事.Text = "特記_食事"
        '
        'txt特記_食事
        '
        Me.txt特記_食事.Name = "txt特記_食事"
        Me.txt特記_食事.Location = New System.Drawing.Point(180, 478)
        Me.txt特記_食事.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_食事.Tag = "特記_食事,varchar"
        '
        'lbltxt食事場所
        '
        Me.lbltxt食事場所.AutoSize = True
        Me.lbltxt食事場所.Location = New System.Drawing.Point(490, 481)
        Me.lbltxt食事場所.Name = "lbltxt食事場所"
        Me.lbltxt食事場所.Text = "食事場所"
        '
        'txt食事場所
        '
        Me.txt食事場所.Name = "txt食事場所"
        Me.txt食事場所.Location = New System.Drawing.Point(660, 478)
        Me.txt食事場所.Size = New System.Drawing.Size(290, 19)
        Me.txt食事場所.Tag = "食事場所,varchar"
        '
        'lbltxt食事場所_その他_内容
        '
        Me.lbltxt食事場所_その他_内容.AutoSize = True
        Me.lbltxt食事場所_その他_内容.Location = New System.Drawing.Point(10, 507)
        Me.lbltxt食事場所_その他_内容.Name = "lbltxt食事場所_その他_内容"
        Me.lbltxt食事場所_その他_内容.Text = "食事場所_その他_内容"
        '
        'txt食事場所_その他_内容
        '
        Me.txt食事場所_その他_内容.Name = "txt食事場所_その他_内容"
        Me.txt食事場所_その他_内容.Location = New System.Drawing.Point(180, 504)
        Me.txt食事場所_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt食事場所_その他_内容.Tag = "食事場所_その他_内容,varchar"
        '
        'lbltxt食堂までの段差
        '
        Me.lbltxt食堂までの段差.AutoSize = True
        Me.lbltxt食堂までの段差.Location = New System.Drawing.Point(490, 507)
        Me.lbltxt食堂までの段差.Name = "lbltxt食堂までの段差"
        Me.lbltxt食堂までの段差.Text = "食堂までの段差"
        '
        'txt食堂までの段差
        '
        Me.txt食堂までの段差.Name = "txt食堂までの段差"
        Me.txt食堂までの段差.Location = New System.Drawing.Point(660, 504)
        Me.txt食堂までの段差.Size = New System.Drawing.Size(290, 19)
        Me.txt食堂までの段差.Tag = "食堂までの段差,varchar"
        '
        'lbltxt咀嚼の状況
        '
        Me.lbltxt咀嚼の状況.AutoSize = True
        Me.lbltxt咀嚼の状況.Location = New System.Drawing.Point(10, 533)
        Me.lbltxt咀嚼の状況.Name = "lbltxt咀嚼の状況"
        Me.lbltxt咀嚼の状況.Text = "咀嚼の状況"
        '
        'txt咀嚼の状況
        '
        Me.txt咀嚼の状況.Name = "txt咀嚼の状況"
        Me.txt咀嚼の状況.Location = New System.Drawing.Point(180, 530)
        Me.txt咀嚼の状況.Size = New System.Drawing.Size(290, 19)
        Me.txt咀嚼の状況.Tag = "咀嚼の状況,varchar"
        '
        'lbltxt咀嚼の状況_内容
        '
        Me.lbltxt咀嚼の状況_内容.AutoSize = True
        Me.lbltxt咀嚼の状況_内容.Location = New System.Drawing.Point(490, 533)
        Me.lbltxt咀嚼の状況_内容.Name = "lbltxt咀嚼の状況_内容"
        Me.lbltxt咀嚼の状況_内容.Text = "咀嚼の状況_内容"
        '
        'txt咀嚼の状況_内容
        '
        Me.txt咀嚼の状況_内容.Name = "txt咀嚼の状況_内容"
        Me.txt咀嚼の状況_内容.Location = New System.Drawing.Point(660, 530)
        Me.txt咀嚼の状況_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt咀嚼の状況_内容.Tag = "咀嚼の状況_内容,varchar"
        '
        'lbltxt食事の内容
        '
        Me.lbltxt食事の内容.AutoSize = True
        Me.lbltxt食事の内容.Location = New System.Drawing.Point(10, 559)
        Me.lbltxt食事の内容.Name = "lbltxt食事の内容"
        Me.lbltxt食事の内容.Text = "食事の内容"
        '
        'txt食事の内容
        '
        Me.txt食事の内容.Name = "txt食事の内容"
        Me.txt食事の内容.Location = New System.Drawing.Point(180, 556)
        Me.txt食事の内容.Size = New System.Drawing.Size(290, 19)
        Me.txt食事の内容.Tag = "食事の内容,varchar"
        '
        'lbltxt食事の内容_キロカロリー
        '
        Me.lbltxt食事の内容_キロカロリー.AutoSize = True
        Me.lbltxt食事の内容_キロカロリー.Location = New System.Drawing.Point(490, 559)
        Me.lbltxt食事の内容_キロカロリー.Name = "lbltxt食事の内容_キロカロリー"
        Me.lbltxt食事の内容_キロカロリー.Text = "食事の内容_キロカロリー"
        '
        'txt食事の内容_キロカロリー
        '
        Me.txt食事の内容_キロカロリー.Name = "txt食事の内容_キロカロリー"
        Me.txt食事の内容_キロカロリー.Location = New System.Drawing.Point(660, 556)
        Me.txt食事の内容_キロカロリー.Size = New System.Drawing.Size(290, 19)
        Me.txt食事の内容_キロカロリー.Tag = "食事の内容_キロカロリー,varchar"
        '
        'lbltxt食事の内容_グラム
        '
        Me.lbltxt食事の内容_グラム.AutoSize = True
        Me.lbltxt食事の内容_グラム.Location = New System.Drawing.Point(10, 585)
        Me.lbltxt食事の内容_グラム.Name = "lbltxt食事の内容_グラム"
        Me.lbltxt食事の内容_グラム.Text = "食事の内容_グラム"
        '
        'txt食事の内容_グラム
        '
        Me.txt食事の内容_グラム.Name = "txt食事の内容_グラム"
        Me.txt食事の内容_グラム.Location = New System.Drawing.Point(180, 582)
        Me.txt食事の内容_グラム.Size = New System.Drawing.Size(290, 19)
        Me.txt食事の内容_グラム.Tag = "食事の内容_グラム,varchar"
        '
        'lbltxt食事の内容_その他_内容
        '
        Me.lbltxt食事の内容_その他_内容.AutoSize = True
        Me.lbltxt食事の内容_その他_内容.Location = New System.Drawing.Point(490, 585)
        Me.lbltxt食事の内容_その他_内容.Name = "lbltxt食事の内容_その他_内容"
        Me.lbltxt食事の内容_その他_内容.Text = "食事の内容_その他_内容"
        '
        'txt食事の内容_その他_内容
        '
        Me.txt食事の内容_その他_内容.Name = "txt食事の内容_その他_内容"
        Me.txt食事の内容_その他_内容.Location = New System.Drawing.Point(660, 582)
        Me.txt食事の内容_その他_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt食事の内容_その他_内容.Tag = "食事の内容_その他_内容,varchar"
        '
        'lbltxtH1_準備後始末_家族
        '
        Me.lbltxtH1_準備後始末_家族.AutoSize = True
        Me.lbltxtH1_準備後始末_家族.Location = New System.Drawing.Point(10, 611)
        Me.lbltxtH1_準備後始末_家族.Name = "lbltxtH1_準備後始末_家族"
        Me.lbltxtH1_準備後始末_家族.Text = "H1_準備後始末_家族"
        '
        'txtH1_準備後始末_家族
        '
        Me.txtH1_準備後始末_家族.Name = "txtH1_準備後始末_家族"
        Me.txtH1_準備後始末_家族.Location = New System.Drawing.Point(180, 608)
        Me.txtH1_準備後始末_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_準備後始末_家族.Tag = "H1_準備後始末_家族,varchar"
        '
        'lbltxtH1_準備後始末_サービス
        '
        Me.lbltxtH1_準備後始末_サービス.AutoSize = True
        Me.lbltxtH1_準備後始末_サービス.Location = New System.Drawing.Point(490, 611)
        Me.lbltxtH1_準備後始末_サービス.Name = "lbltxtH1_準備後始末_サービス"
        Me.lbltxtH1_準備後始末_サービス.Text = "H1_準備後始末_サービス"
        '
        'txtH1_準備後始末_サービス
        '
        Me.txtH1_準備後始末_サービス.Name = "txtH1_準備後始末_サービス"
        Me.txtH1_準備後始末_サービス.Location = New System.Drawing.Point(660, 608)
        Me.txtH1_準備後始末_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_準備後始末_サービス.Tag = "H1_準備後始末_サービス,varchar"
        '
        'lbltxtH1_準備後始末_希望
        '
        Me.lbltxtH1_準備後始末_希望.AutoSize = True
        Me.lbltxtH1_準備後始末_希望.Location = New System.Drawing.Point(10, 637)
        Me.lbltxtH1_準備後始末_希望.Name = "lbltxtH1_準備後始末_希望"
        Me.lbltxtH1_準備後始末_希望.Text = "H1_準備後始末_希望"
        '
        'txtH1_準備後始末_希望
        '
        Me.txtH1_準備後始末_希望.Name = "txtH1_準備後始末_希望"
        Me.txtH1_準備後始末_希望.Location = New System.Drawing.Point(180, 634)
        Me.txtH1_準備後始末_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_準備後始末_希望.Tag = "H1_準備後始末_希望,varchar"
        '
        'lbltxtH1_準備後始末_要援助
        '
        Me.lbltxtH1_準備後始末_要援助.AutoSize = True
        Me.lbltxtH1_準備後始末_要援助.Location = New System.Drawing.Point(490, 637)
        Me.lbltxtH1_準備後始末_要援助.Name = "lbltxtH1_準備後始末_要援助"
        Me.lbltxtH1_準備後始末_要援助.Text = "H1_準備後始末_要援助"
        '
        'txtH1_準備後始末_要援助
        '
        Me.txtH1_準備後始末_要援助.Name = "txtH1_準備後始末_要援助"
        Me.txtH1_準備後始末_要援助.Location = New System.Drawing.Point(660, 634)
        Me.txtH1_準備後始末_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_準備後始末_要援助.Tag = "H1_準備後始末_要援助,varchar"
        '
        'lbltxtH2_移乗移動_家族
        '
        Me.lbltxtH2_移乗移動_家族.AutoSize = True
        Me.lbltxtH2_移乗移動_家族.Location = New System.Drawing.Point(10, 663)
        Me.lbltxtH2_移乗移動_家族.Name = "lbltxtH2_移乗移動_家族"
        Me.lbltxtH2_移乗移動_家族.Text = "H2_移乗移動_家族"
        '
        'txtH2_移乗移動_家族
        '
        Me.txtH2_移乗移動_家族.Name = "txtH2_移乗移動_家族"
        Me.txtH2_移乗移動_家族.Location = New System.Drawing.Point(180, 660)
        Me.txtH2_移乗移動_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_移乗移動_家族.Tag = "H2_移乗移動_家族,varchar"
        '
        'lbltxtH2_移乗移動_サービス
        '
        Me.lbltxtH2_移乗移動_サービス.AutoSize = True
        Me.lbltxtH2_移乗移動_サービス.Location = New System.Drawing.Point(490, 663)
        Me.lbltxtH2_移乗移動_サービス.Name = "lbltxtH2_移乗移動_サービス"
        Me.lbltxtH2_移乗移動_サービス.Text = "H2_移乗移動_サービス"
        '
        'txtH2_移乗移動_サービス
        '
        Me.txtH2_移乗移動_サービス.Name = "txtH2_移乗移動_サービス"
        Me.txtH2_移乗移動_サービス.Location = New System.Drawing.Point(660, 660)
        Me.txtH2_移乗移動_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_移乗移動_サービス.Tag = "H2_移乗移動_サービス,varchar"
        '
        'lbltxtH2_移乗移動_希望
        '
        Me.lbltxtH2_移乗移動_希望.AutoSize = True
        Me.lbltxtH2_移乗移動_希望.Location = New System.Drawing.Point(10, 689)
        Me.lbltxtH2_移乗移動_希望.Name = "lbltxtH2_移乗移動_希望"
        Me.lbltxtH2_移乗移動_希望.Text = "H2_移乗移動_希望"
        '
        'txtH2_移乗移動_希望
        '
        Me.txtH2_移乗移動_希望.Name = "txtH2_移乗移動_希望"
        Me.txtH2_移乗移動_希望.Location = New System.Drawing.Point(180, 686)
        Me.txtH2_移乗移動_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_移乗移動_希望.Tag = "H2_移乗移動_希望,varchar"
        '
        'lbltxtH2_移乗移動_要援助
        '
        Me.lbltxtH2_移乗移動_要援助.AutoSize = True
        Me.lbltxtH2_移乗移動_要援助.Location = New System.Drawing.Point(490, 689)
        Me.lbltxtH2_移乗移動_要援助.Name = "lbltxtH2_移乗移動_要援助"
        Me.lbltxtH2_移乗移動_要援助.Text = "H2_移乗移動_要援助"
        '
        'txtH2_移乗移動_要援助
        '
        Me.txtH2_移乗移動_要援助.Name = "txtH2_移乗移動_要援助"
        Me.txtH2_移乗移動_要援助.Location = New System.Drawing.Point(660, 686)
        Me.txtH2_移乗移動_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_移乗移動_要援助.Tag = "H2_移乗移動_要援助,varchar"
        '
        'lbltxtH3_排尿介助_家族
        '
        Me.lbltxtH3_排尿介助_家族.AutoSize = True
        Me.lbltxtH3_排尿介助_家族.Location = New System.Drawing.Point(10, 715)
        Me.lbltxtH3_排尿介助_家族.Name = "lbltxtH3_排尿介助_家族"
        Me.lbltxtH3_排尿介助_家族.Text = "H3_排尿介助_家族"
        '
        'txtH3_排尿介助_家族
        '
        Me.txtH3_排尿介助_家族.Name = "txtH3_排尿介助_家族"
        Me.txtH3_排尿介助_家族.Location = New System.Drawing.Point(180, 712)
        Me.txtH3_排尿介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_排尿介助_家族.Tag = "H3_排尿介助_家族,varchar"
        '
        'lbltxtH3_排尿介助_サービス
        '
        Me.lbltxtH3_排尿介助_サービス.AutoSize = True
        Me.lbltxtH3_排尿介助_サービス.Location = New System.Drawing.Point(490, 715)
        Me.lbltxtH3_排尿介助_サービス.Name = "lbltxtH3_排尿介助_サービス"
        Me.lbltxtH3_排尿介助_サービス.Text = "H3_排尿介助_サービス"
        '
        'txtH3_排尿介助_サービス
        '
        Me.txtH3_排尿介助_サービス.Name = "txtH3_排尿介助_サービス"
        Me.txtH3_排尿介助_サービス.Location = New System.Drawing.Point(660, 712)
        Me.txtH3_排尿介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_排尿介助_サービス.Tag = "H3_排尿介助_サービス,varchar"
        '
        'lbltxtH3_排尿介助_希望
        '
        Me.lbltxtH3_排尿介助_希望.AutoSize = True
        Me.lbltxtH3_排尿介助_希望.Location = New System.Drawing.Point(10, 741)
        Me.lbltxtH3_排尿介助_希望.Name = "lbltxtH3_排尿介助_希望"
        Me.lbltxtH3_排尿介助_希望.Text = "H3_排尿介助_希望"
        '
        'txtH3_排尿介助_希望
        '
        Me.txtH3_排尿介助_希望.Name = "txtH3_排尿介助_希望"
        Me.txtH3_排尿介助_希望.Location = New System.Drawing.Point(180, 738)
        Me.txtH3_排尿介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_排尿介助_希望.Tag = "H3_排尿介助_希望,varchar"
        '
        'lbltxtH3_排尿介助_要援助
        '
        Me.lbltxtH3_排尿介助_要援助.AutoSize = True
        Me.lbltxtH3_排尿介助_要援助.Location = New System.Drawing.Point(490, 741)
        Me.lbltxtH3_排尿介助_要援助.Name = "lbltxtH3_排尿介助_要援助"
        Me.lbltxtH3_排尿介助_要援助.Text = "H3_排尿介助_要援助"
        '
        'txtH3_排尿介助_要援助
        '
        Me.txtH3_排尿介助_要援助.Name = "txtH3_排尿介助_要援助"
        Me.txtH3_排尿介助_要援助.Location = New System.Drawing.Point(660, 738)
        Me.txtH3_排尿介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_排尿介助_要援助.Tag = "H3_排尿介助_要援助,varchar"
        '
        'lbltxtH4_排便介助_家族
        '
        Me.lbltxtH4_排便介助_家族.AutoSize = True
        Me.lbltxtH4_排便介助_家族.Location = New System.Drawing.Point(10, 767)
        Me.lbltxtH4_排便介助_家族.Name = "lbltxtH4_排便介助_家族"
        Me.lbltxtH4_排便介助_家族.Text = "H4_排便介助_家族"
        '
        'txtH4_排便介助_家族
        '
        Me.txtH4_排便介助_家族.Name = "txtH4_排便介助_家族"
        Me.txtH4_排便介助_家族.Location = New System.Drawing.Point(180, 764)
        Me.txtH4_排便介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_排便介助_家族.Tag = "H4_排便介助_家族,varchar"
        '
        'lbltxtH4_排便介助_サービス
        '
        Me.lbltxtH4_排便介助_サービス.AutoSize = True
        Me.lbltxtH4_排便介助_サービス.Location = New System.Drawing.Point(490, 767)
        Me.lbltxtH4_排便介助_サービス.Name = "lbltxtH4_排便介助_サービス"
        Me.lbltxtH4_排便介助_サービス.Text = "H4_排便介助_サービス"
        '
        'txtH4_排便介助_サービス
        '
        Me.txtH4_排便介助_サービス.Name = "txtH4_排便介助_サービス"
        Me.txtH4_排便介助_サービス.Location = New System.Drawing.Point(660, 764)
        Me.txtH4_排便介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_排便介助_サービス.Tag = "H4_排便介助_サービス,varchar"
        '
        'lbltxtH4_排便介助_希望
        '
        Me.lbltxtH4_排便介助_希望.AutoSize = True
        Me.lbltxtH4_排便介助_希望.Location = New System.Drawing.Point(10, 793)
        Me.lbltxtH4_排便介助_希望.Name = "lbltxtH4_排便介助_希望"
        Me.lbltxtH4_排便介助_希望.Text = "H4_排便介助_希望"
        '
        'txtH4_排便介助_希望
        '
        Me.txtH4_排便介助_希望.Name = "txtH4_排便介助_希望"
        Me.txtH4_排便介助_希望.Location = New System.Drawing.Point(180, 790)
        Me.txtH4_排便介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_排便介助_希望.Tag = "H4_排便介助_希望,varchar"
        '
        'lbltxtH4_排便介助_要援助
        '
        Me.lbltxtH4_排便介助_要援助.AutoSize = True
        Me.lbltxtH4_排便介助_要援助.Location = New System.Drawing.Point(490, 793)
        Me.lbltxtH4_排便介助_要援助.Name = "lbltxtH4_排便介助_要援助"
        Me.lbltxtH4_排便介助_要援助.Text = "H4_排便介助_要援助"
        '
        'txtH4_排便介助_要援助
        '
        Me.txtH4_排便介助_要援助.Name = "txtH4_排便介助_要援助"
        Me.txtH4_排便介助_要援助.Location = New System.Drawing.Point(660, 790)
        Me.txtH4_排便介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_排便介助_要援助.Tag = "H4_排便介助_要援助,varchar"
        '
        'lbltxtH5_口腔清潔介助_家族
        '
        Me.lbltxtH5_口腔清潔介助_家族.AutoSize = True
        Me.lbltxtH5_口腔清潔介助_家族.Location = New System.Drawing.Point(10, 819)
        Me.lbltxtH5_口腔清潔介助_家族.Name = "lbltxtH5_口腔清潔介助_家族"
        Me.lbltxtH5_口腔清潔介助_家族.Text = "H5_口腔清潔介助_家族"
        '
        'txtH5_口腔清潔介助_家族
        '
        Me.txtH5_口腔清潔介助_家族.Name = "txtH5_口腔清潔介助_家族"
        Me.txtH5_口腔清潔介助_家族.Location = New System.Drawing.Point(180, 816)
        Me.txtH5_口腔清潔介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH5_口腔清潔介助_家族.Tag = "H5_口腔清潔介助_家族,varchar"
        '
        'lbltxtH5_口腔清潔介助_サービス
        '
        Me.lbltxtH5_口腔清潔介助_サービス.AutoSize = True
        Me.lbltxtH5_口腔清潔介助_サービス.Location = New System.Drawing.Point(490, 819)
        Me.lbltxtH5_口腔清潔介助_サービス.Name = "lbltxtH5_口腔清潔介助_サービス"
        Me.lbltxtH5_口腔清潔介助_サービス.Text = "H5_口腔清潔介助_サービス"
        '
        'txtH5_口腔清潔介助_サービス
        '
        Me.txtH5_口腔清潔介助_サービス.Name = "txtH5_口腔清潔介助_サービス"
        Me.txtH5_口腔清潔介助_サービス.Location = New System.Drawing.Point(660, 816)
        Me.txtH5_口腔清潔介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH5_口腔清潔介助_サービス.Tag = "H5_口腔清潔介助_サービス,varchar"
        '
        'lbltxtH5_口腔清潔介助_希望
        '
        Me.lbltxtH5_口腔清潔介助_希望.AutoSize = True
        Me.lbltxtH5_口腔清潔介助_希望.Location = New System.Drawing.Point(10, 845)
        Me.lbltxtH5_口腔清潔介助_希望.Name = "lbltxtH5_口腔清潔介助_希望"
        Me.lbltxtH5_口腔清潔介助_希望.Text = "H5_口腔清潔介助_希望"
        '
        'txtH5_口腔清潔介助_希望
        '
        Me.txtH5_口腔清潔介助_希望.Name = "txtH5_口腔清潔介助_希望"
        Me.txtH5_口腔清潔介助_希望.Location = New System.Drawing.Point(180, 842)
        Me.txtH5_口腔清潔介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH5_口腔清潔介助_希望.Tag = "H5_口腔清潔介助_希望,varchar"
        '
        'lbltxtH5_口腔清潔介助_要援助
        '
        Me.lbltxtH5_口腔清潔介助_要援助.AutoSize = True
        Me.lbltxtH5_口腔清潔介助_要援助.Location = New System.Drawing.Point(490, 845)
        Me.lbltxtH5_口腔清潔介助_要援助.Name = "lbltxtH5_口腔清潔介助_要援助"
        Me.lbltxtH5_口腔清潔介助_要援助.Text = "H5_口腔清潔介助_要援助"
        '
        'txtH5_口腔清潔介助_要援助
        '
        Me.txtH5_口腔清潔介助_要援助.Name = "txtH5_口腔清潔介助_要援助"
        Me.txtH5_口腔清潔介助_要援助.Location = New System.Drawing.Point(660, 842)
        Me.txtH5_口腔清潔介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH5_口腔清潔介助_要援助.Tag = "H5_口腔清潔介助_要援助,varchar"
        '
        'lbltxtH6_洗面介助_家族
        '
        Me.lbltxtH6_洗面介助_家族.AutoSize = True
        Me.lbltxtH6_洗面介助_家族.Location = New System.Drawing.Point(10, 871)
        Me.lbltxtH6_洗面介助_家族.Name = "lbltxtH6_洗面介助_家族"
        Me.lbltxtH6_洗面介助_家族.Text = "H6_洗面介助_家族"
        '
        'txtH6_洗面介助_家族
        '
        Me.txtH6_洗面介助_家族.Name = "txtH6_洗面介助_家族"
        Me.txtH6_洗面介助_家族.Location = New System.Drawing.Point(180, 868)
        Me.txtH6_洗面介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH6_洗面介助_家族.Tag = "H6_洗面介助_家族,varchar"
        '
        'lbltxtH6_洗面介助_サービス
        '
        Me.lbltxtH6_洗面介助_サービス.AutoSize = True
        Me.lbltxtH6_洗面介助_サービス.Location = New System.Drawing.Point(490, 871)
        Me.lbltxtH6_洗面介助_サービス.Name = "lbltxtH6_洗面介助_サービス"
        Me.lbltxtH6_洗面介助_サービス.Text = "H6_洗面介助_サービス"
        '
        'txtH6_洗面介助_サービス
        '
        Me.txtH6_洗面介助_サービス.Name = "txtH6_洗面介助_サービス"
        Me.txtH6_洗面介助_サービス.Location = New System.Drawing.Point(660, 868)
        Me.txtH6_洗面介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH6_洗面介助_サービス.Tag = "H6_洗面介助_サービス,varchar"
        '
        'lbltxtH6_洗面介助_希望
        '
        Me.lbltxtH6_洗面介助_希望.AutoSize = True
        Me.lbltxtH6_洗面介助_希望.Location = New System.Drawing.Point(10, 897)
        Me.lbltxtH6_洗面介助_希望.Name = "lbltxtH6_洗面介助_希望"
        Me.lbltxtH6_洗面介助_希望.Text = "H6_洗面介助_希望"
        '
        'txtH6_洗面介助_希望
        '
        Me.txtH6_洗面介助_希望.Name = "txtH6_洗面介助_希望"
        Me.txtH6_洗面介助_希望.Location = New System.Drawing.Point(180, 894)
        Me.txtH6_洗面介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH6_洗面介助_希望.Tag = "H6_洗面介助_希望,varchar"
        '
        'lbltxtH6_洗面介助_要援助
        '
        Me.lbltxtH6_洗面介助_要援助.AutoSize = True
        Me.lbltxtH6_洗面介助_要援助.Location = New System.Drawing.Point(490, 897)
        Me.lbltxtH6_洗面介助_要援助.Name = "lbltxtH6_洗面介助_要援助"
        Me.lbltxtH6_洗面介助_要援助.Text = "H6_洗面介助_要援助"
        '
        'txtH6_洗面介助_要援助
        '
        Me.txtH6_洗面介助_要援助.Name = "txtH6_洗面介助_要援助"
        Me.txtH6_洗面介助_要援助.Location = New System.Drawing.Point(660, 894)
        Me.txtH6_洗面介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH6_洗面介助_要援助.Tag = "H6_洗面介助_要援助,varchar"
        '
        'lbltxtH7_整容介助_家族
        '
        Me.lbltxtH7_整容介助_家族.AutoSize = True
        Me.lbltxtH7_整容介助_家族.Location = New System.Drawing.Point(10, 923)
        Me.lbltxtH7_整容介助_家族.Name = "lbltxtH7_整容介助_家族"
        Me.lbltxtH7_整容介助_家族.Text = "H7_整容介助_家族"
        '
        'txtH7_整容介助_家族
        '
        Me.txtH7_整容介助_家族.Name = "txtH7_整容介助_家族"
        Me.txtH7_整容介助_家族.Location = New System.Drawing.Point(180, 920)
        Me.txtH7_整容介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH7_整容介助_家族.Tag = "H7_整容介助_家族,varchar"
        '
        'lbltxtH7_整容介助_サービス
        '
        Me.lbltxtH7_整容介助_サービス.AutoSize = True
        Me.lbltxtH7_整容介助_サービス.Location = New System.Drawing.Point(490, 923)
        Me.lbltxtH7_整容介助_サービス.Name = "lbltxtH7_整容介助_サービス"
        Me.lbltxtH7_整容介助_サービス.Text = "H7_整容介助_サービス"
        '
        'txtH7_整容介助_サービス
        '
        Me.txtH7_整容介助_サービス.Name = "txtH7_整容介助_サービス"
        Me.txtH7_整容介助_サービス.Location = New System.Drawing.Point(660, 920)
        Me.txtH7_整容介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH7_整容介助_サービス.Tag = "H7_整容介助_サービス,varchar"
        '
        'lbltxtH7_整容介助_希望
        '
        Me.lbltxtH7_整容介助_希望.AutoSize = True
        Me.lbltxtH7_整容介助_希望.Location = New System.Drawing.Point(10, 949)
        Me.lbltxtH7_整容介助_希望.Name = "lbltxtH7_整容介助_希望"
        Me.lbltxtH7_整容介助_希望.Text = "H7_整容介助_希望"
        '
        'txtH7_整容介助_希望
        '
        Me.txtH7_整容介助_希望.Name = "txtH7_整容介助_希望"
        Me.txtH7_整容介助_希望.Location = New System.Drawing.Point(180, 946)
        Me.txtH7_整容介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH7_整容介助_希望.Tag = "H7_整容介助_希望,varchar"
        '
        'lbltxtH7_整容介助_要援助
        '
        Me.lbltxtH7_整容介助_要援助.AutoSize = True
        Me.lbltxtH7_整容介助_要援助.Location = New System.Drawing.Point(490, 949)
        Me.lbltxtH7_整容介助_要援助.Name = "lbltxtH7_整容介助_要援助"
        Me.lbltxtH7_整容介助_要援助.Text = "H7_整容介助_要援助"
        '
        'txtH7_整容介助_要援助
        '
        Me.txtH7_整容介助_要援助.Name = "txtH7_整容介助_要援助"
        Me.txtH7_整容介助_要援助.Location = New System.Drawing.Point(660, 946)
        Me.txtH7_整容介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH7_整容介助_要援助.Tag = "H7_整容介助_要援助,varchar"
        '
        'lbltxtH8_更衣介助_家族
        '
        Me.lbltxtH8_更衣介助_家族.AutoSize = True
        Me.lbltxtH8_更衣介助_家族.Location = New System.Drawing.Point(10, 975)
        Me.lbltxtH8_更衣介助_家族.Name = "lbltxtH8_更衣介助_家族"
        Me.lbltxtH8_更衣介助_家族.Text = "H8_更衣介助_家族"
        '
        'txtH8_更衣介助_家族
        '
        Me.txtH8_更衣介助_家族.Name = "txtH8_更衣介助_家族"
        Me.txtH8_更衣介助_家族.Location = New System.Drawing.Point(180, 972)
        Me.txtH8_更衣介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH8_更衣介助_家族.Tag = "H8_更衣介助_家族,varchar"
        '
        'lbltxtH8_更衣介助_サービス
        '
        Me.lbltxtH8_更衣介助_サービス.AutoSize = True
        Me.lbltxtH8_更衣介助_サービス.Location = New System.Drawing.Point(490, 975)
        Me.lbltxtH8_更衣介助_サービス.Name = "lbltxtH8_更衣介助_サービス"
        Me.lbltxtH8_更衣介助_サービス.Text = "H8_更衣介助_サービス"
        '
        'txtH8_更衣介助_サービス
        '
        Me.txtH8_更衣介助_サービス.Name = "txtH8_更衣介助_サービス"
        Me.txtH8_更衣介助_サービス.Location = New System.Drawing.Point(660, 972)
        Me.txtH8_更衣介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH8_更衣介助_サービス.Tag = "H8_更衣介助_サービス,varchar"
        '
        'lbltxtH8_更衣介助_希望
        '
        Me.lbltxtH8_更衣介助_希望.AutoSize = True
        Me.lbltxtH8_更衣介助_希望.Location = New System.Drawing.Point(10, 1001)
        Me.lbltxtH8_更衣介助_希望.Name = "lbltxtH8_更衣介助_希望"
        Me.lbltxtH8_更衣介助_希望.Text = "H8_更衣介助_希望"
        '
        'txtH8_更衣介助_希望
        '
        Me.txtH8_更衣介助_希望.Name = "txtH8_更衣介助_希望"
        Me.txtH8_更衣介助_希望.Location = New System.Drawing.Point(180, 998)
        Me.txtH8_更衣介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH8_更衣介助_希望.Tag = "H8_更衣介助_希望,varchar"
        '
        'lbltxtH8_更衣介助_要援助
        '
        Me.lbltxtH8_更衣介助_要援助.AutoSize = True
        Me.lbltxtH8_更衣介助_要援助.Location = New System.Drawing.Point(490, 1001)
        Me.lbltxtH8_更衣介助_要援助.Name = "lbltxtH8_更衣介助_要援助"
        Me.lbltxtH8_更衣介助_要援助.Text = "H8_更衣介助_要援助"
        '
        'txtH8_更衣介助_要援助
        '
        Me.txtH8_更衣介助_要援助.Name = "txtH8_更衣介助_要援助"
        Me.txtH8_更衣介助_要援助.Location = New System.Drawing.Point(660, 998)
        Me.txtH8_更衣介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH8_更衣介助_要援助.Tag = "H8_更衣介助_要援助,varchar"
        '
        'lbltxt排尿介助_現状
        '
        Me.lbltxt排尿介助_現状.AutoSize = True
        Me.lbltxt排尿介助_現状.Location = New System.Drawing.Point(10, 1027)
        Me.lbltxt排尿介助_現状.Name = "lbltxt排尿介助_現状"
        Me.lbltxt排尿介助_現状.Text = "排尿介助_現状"
        '
        'txt排尿介助_現状
        '
        Me.txt排尿介助_現状.Name = "txt排尿介助_現状"
        Me.txt排尿介助_現状.Location = New System.Drawing.Point(180, 1024)
        Me.txt排尿介助_現状.Size = New System.Drawing.Size(290, 19)
        Me.txt排尿介助_現状.Tag = "排尿介助_現状,varchar"
        '
        'chk排尿介助_現状_トイレ
        '
        Me.chk排尿介助_現状_トイレ.Name = "chk排尿介助_現状_トイレ"
        Me.chk排尿介助_現状_トイレ.AutoSize = True
        Me.chk排尿介助_現状_トイレ.Location = New System.Drawing.Point(490, 1024)
        Me.chk排尿介助_現状_トイレ.Text = "排尿介助_現状_トイレ"
        Me.chk排尿介助_現状_トイレ.Tag = "排尿介助_現状_トイレ,bit"
        '
        'chk排尿介助_現状_ポータブルトイレ
        '
        Me.chk排尿介助_現状_ポータブルトイレ.Name = "chk排尿介助_現状_ポータブルトイレ"
        Me.chk排尿介助_現状_ポータブルトイレ.AutoSize = True
        Me.chk排尿介助_現状_ポータブルトイレ.Location = New System.Drawing.Point(10, 1050)
        Me.chk排尿介助_現状_ポータブルトイレ.Text = "排尿介助_現状_ポータブルトイレ"
        Me.chk排尿介助_現状_ポータブルトイレ.Tag = "排尿介助_現状_ポータブルトイレ,bit"
        '
        'chk排尿介助_現状_尿収器
        '
        Me.chk排尿介助_現状_尿収器.Name = "chk排尿介助_現状_尿収器"
        Me.chk排尿介助_現状_尿収器.AutoSize = True
        Me.chk排尿介助_現状_尿収器.Location = New System.Drawing.Point(490, 1050)
        Me.chk排尿介助_現状_尿収器.Text = "排尿介助_現状_尿収器"
        Me.chk排尿介助_現状_尿収器.Tag = "排尿介助_現状_尿収器,bit"
        '
        'chk排尿介助_現状_導尿
        '
        Me.chk排尿介助_現状_導尿.Name = "chk排尿介助_現状_導尿"
        Me.chk排尿介助_現状_導尿.AutoSize = True
        Me.chk排尿介助_現状_導尿.Location = New System.Drawing.Point(10, 1076)
        Me.chk排尿介助_現状_導尿.Text = "排尿介助_現状_導尿"
        Me.chk排尿介助_現状_導尿.Tag = "排尿介助_現状_導尿,bit"
        '
        'chk排尿介助_現状_おむつ
        '
        Me.chk排尿介助_現状_おむつ.Name = "chk排尿介助_現状_おむつ"
        Me.chk排尿介助_現状_おむつ.AutoSize = True
        Me.chk排尿介助_現状_おむつ.Location = New System.Drawing.Point(490, 1076)
        Me.chk排尿介助_現状_おむつ.Text = "排尿介助_現状_おむつ"
        Me.chk排尿介助_現状_おむつ.Tag = "排尿介助_現状_おむつ,bit"
        '
        'lbltxt排便介助_現状
        '
        Me.lbltxt排便介助_現状.AutoSize = True
        Me.lbltxt排便介助_現状.Location = New System.Drawing.Point(10, 1105)
        Me.lbltxt排便介助_現状.Name = "lbltxt排便介助_現状"
        Me.lbltxt排便介助_現状.Text = "排便介助_現状"
        '
        'txt排便介助_現状
        '
        Me.txt排便介助_現状.Name = "txt排便介助_現状"
        Me.txt排便介助_現状.Location = New System.Drawing.Point(180, 1102)
        Me.txt排便介助_現状.Size = New System.Drawing.Size(290, 19)
        Me.txt排便介助_現状.Tag = "排便介助_現状,varchar"
        '
        'chk排便介助_現状_トイレ
        '
        Me.chk排便介助_現状_トイレ.Name = "chk排便介助_現状_トイレ"
        Me.chk排便介助_現状_トイレ.AutoSize = True
        Me.chk排便介助_現状_トイレ.Location = New System.Drawing.Point(490, 1102)
        Me.chk排便介助_現状_トイレ.Text = "排便介助_現状_トイレ"
        Me.chk排便介助_現状_トイレ.Tag = "排便介助_現状_トイレ,bit"
        '
        'chk排便介助_現状_ポータブルトイレ
        '
        Me.chk排便介助_現状_ポータブルトイレ.Name = "chk排便介助_現状_ポータブルトイレ"
        Me.chk排便介助_現状_ポータブルトイレ.AutoSize = True
        Me.chk排便介助_現状_ポータブルトイレ.Location = New System.Drawing.Point(10, 1128)
        Me.chk排便介助_現状_ポータブルトイレ.Text = "排便介助_現状_ポータブルトイレ"
        Me.chk排便介助_現状_ポータブルトイレ.Tag = "排便介助_現状_ポータブルトイレ,bit"
        '
        'chk排便介助_現状_差し込み便器
        '
        Me.chk排便介助_現状_差し込み便器.Name = "chk排便介助_現状_差し込み便器"
        Me.chk排便介助_現状_差し込み便器.AutoSize = True
        Me.chk排便介助_現状_差し込み便器.Location = New System.Drawing.Point(490, 1128)
        Me.chk排便介助_現状_差し込み便器.Text = "排便介助_現状_差し込み便器"
        Me.chk排便介助_現状_差し込み便器.Tag = "排便介助_現状_差し込み便器,bit"
        '
        'chk排便介助_現状_おむつ
        '
        Me.chk排便介助_現状_おむつ.Name = "chk排便介助_現状_おむつ"
        Me.chk排便介助_現状_おむつ.AutoSize = True
        Me.chk排便介助_現状_おむつ.Location = New System.Drawing.Point(10, 1154)
        Me.chk排便介助_現状_おむつ.Text = "排便介助_現状_おむつ"
        Me.chk排便介助_現状_おむつ.Tag = "排便介助_現状_おむつ,bit"
        '
        'chk排便介助_現状_摘便
        '
        Me.chk排便介助_現状_摘便.Name = "chk排便介助_現状_摘便"
        Me.chk排便介助_現状_摘便.AutoSize = True
        Me.chk排便介助_現状_摘便.Location = New System.Drawing.Point(490, 1154)
        Me.chk排便介助_現状_摘便.Text = "排便介助_現状_摘便"
        Me.chk排便介助_現状_摘便.Tag = "排便介助_現状_摘便,bit"
        '
        'chk排便介助_現状_浣腸
        '
        Me.chk排便介助_現状_浣腸.Name = "chk排便介助_現状_浣腸"
        Me.chk排便介助_現状_浣腸.AutoSize = True
        Me.chk排便介助_現状_浣腸.Location = New System.Drawing.Point(10, 1180)
        Me.chk排便介助_現状_浣腸.Text = "排便介助_現状_浣腸"
        Me.chk排便介助_現状_浣腸.Tag = "排便介助_現状_浣腸,bit"
        '
        'chk排便介助_現状_人工肛門
        '
        Me.chk排便介助_現状_人工肛門.Name = "chk排便介助_現状_人工肛門"
        Me.chk排便介助_現状_人工肛門.AutoSize = True
        Me.chk排便介助_現状_人工肛門.Location = New System.Drawing.Point(490, 1180)
        Me.chk排便介助_現状_人工肛門.Text = "排便介助_現状_人工肛門"
        Me.chk排便介助_現状_人工肛門.Tag = "排便介助_現状_人工肛門,bit"
        '
        'lbltxt排尿介助_計画
        '
        Me.lbltxt排尿介助_計画.AutoSize = True
        Me.lbltxt排尿介助_計画.Location = New System.Drawing.Point(10, 1209)
        Me.lbltxt排尿介助_計画.Name = "lbltxt排尿介助_計画"
        Me.lbltxt排尿介助_計画.Text = "排尿介助_計画"
        '
        'txt排尿介助_計画
        '
        Me.txt排尿介助_計画.Name = "txt排尿介助_計画"
        Me.txt排尿介助_計画.Location = New System.Drawing.Point(180, 1206)
        Me.txt排尿介助_計画.Size = New System.Drawing.Size(290, 19)
        Me.txt排尿介助_計画.Tag = "排尿介助_計画,varchar"
        '
        'chk排尿介助_計画_トイレ
        '
        Me.chk排尿介助_計画_トイレ.Name = "chk排尿介助_計画_トイレ"
        Me.chk排尿介助_計画_トイレ.AutoSize = True
        Me.chk排尿介助_計画_トイレ.Location = New System.Drawing.Point(490, 1206)
        Me.chk排尿介助_計画_トイレ.Text = "排尿介助_計画_トイレ"
        Me.chk排尿介助_計画_トイレ.Tag = "排尿介助_計画_トイレ,bit"
        '
        'chk排尿介助_計画_ポータブルトイレ
        '
        Me.chk排尿介助_計画_ポータブルトイレ.Name = "chk排尿介助_計画_ポータブルトイレ"
        Me.chk排尿介助_計画_ポータブルトイレ.AutoSize = True
        Me.chk排尿介助_計画_ポータブルトイレ.Location = New System.Drawing.Point(10, 1232)
        Me.chk排尿介助_計画_ポータブルトイレ.Text = "排尿介助_計画_ポータブルトイレ"
        Me.chk排尿介助_計画_ポータブルトイレ.Tag = "排尿介助_計画_ポータブルトイレ,bit"
        '
        'chk排尿介助_計画_尿収器
        '
        Me.chk排尿介助_計画_尿収器.Name = "chk排尿介助_計画_尿収器"
        Me.chk排尿介助_計画_尿収器.AutoSize = True
        Me.chk排尿介助_計画_尿収器.Location = New System.Drawing.Point(490, 1232)
        Me.chk排尿介助_計画_尿収器.Text = "排尿介助_計画_尿収器"
        Me.chk排尿介助_計画_尿収器.Tag = "排尿介助_計画_尿収器,bit"
        '
        'chk排尿介助_計画_導尿
        '
        Me.chk排尿介助_計画_導尿.Name = "chk排尿介助_計画_導尿"
        Me.chk排尿介助_計画_導尿.AutoSize = True
        Me.chk排尿介助_計画_導尿.Location = New System.Drawing.Point(10, 1258)
        Me.chk排尿介助_計画_導尿.Text = "排尿介助_計画_導尿"
        Me.chk排尿介助_計画_導尿.Tag = "排尿介助_計画_導尿,bit"
        '
        'chk排尿介助_計画_おむつ
        '
        Me.chk排尿介助_計画_おむつ.Name = "chk排尿介助_計画_おむつ"
        Me.chk排尿介助_計画_おむつ.AutoSize = True
        Me.chk排尿介助_計画_おむつ.Location = New System.Drawing.Point(490, 1258)
        Me.chk排尿介助_計画_おむつ.Text = "排尿介助_計画_おむつ"
        Me.chk排尿介助_計画_おむつ.Tag = "排尿介助_計画_おむつ,bit"
        '
        'lbltxt排便介助_計画
        '
        Me.lbltxt排便介助_計画.AutoSize = True
        Me.lbltxt排便介助_計画.Location = New System.Drawing.Point(10, 1287)
        Me.lbltxt排便介助_計画.Name = "lbltxt排便介助_計画"
        Me.lbltxt排便介助_計画.Text = "排便介助_計画"
        '
        'txt排便介助_計画
        '
        Me.txt排便介助_計画.Name = "txt排便介助_計画"
        Me.txt排便介助_計画.Location = New System.Drawing.Point(180, 1284)
        Me.txt排便介助_計画.Size = New System.Drawing.Size(290, 19)
        Me.txt排便介助_計画.Tag = "排便介助_計画,varchar"
        '
        'chk排便介助_計画_トイレ
        '
        Me.chk排便介助_計画_トイレ.Name = "chk排便介助_計画_トイレ"
        Me.chk排便介助_計画_トイレ.AutoSize = True
        Me.chk排便介助_計画_トイレ.Location = New System.Drawing.Point(490, 1284)
        Me.chk排便介助_計画_トイレ.Text = "排便介助_計画_トイレ"
        Me.chk排便介助_計画_トイレ.Tag = "排便介助_計画_トイレ,bit"
        '
        'chk排便介助_計画_ポータブルトイレ
        '
        Me.chk排便介助_計画_ポータブルトイレ.Name = "chk排便介助_計画_ポータブルトイレ"
        Me.chk排便介助_計画_ポータブルトイレ.AutoSize = True
        Me.chk排便介助_計画_ポータブルトイレ.Location = New System.Drawing.Point(10, 1310)
        Me.chk排便介助_計画_ポータブルトイレ.Text = "排便介助_計画_ポータブルトイレ"
        Me.chk排便介助_計画_ポータブルトイレ.Tag = "排便介助_計画_ポータブルトイレ,bit"
        '
        'chk排便介助_計画_差し込み便器
        '
        Me.chk排便介助_計画_差し込み便器.Name = "chk排便介助_計画_差し込み便器"
        Me.chk排便介助_計画_差し込み便器.AutoSize = True
        Me.chk排便介助_計画_差し込み便器.Location = New System.Drawing.Point(490, 1310)
        Me.chk排便介助_計画_差し込み便器.Text = "排便介助_計画_差し込み便器"
        Me.chk排便介助_計画_差し込み便器.Tag = "排便介助_計画_差し込み便器,bit"
        '
        'chk排便介助_計画_おむつ
        '
        Me.chk排便介助_計画_おむつ.Name = "chk排便介助_計画_おむつ"
        Me.chk排便介助_計画_おむつ.AutoSize = True
        Me.chk排便介助_計画_おむつ.Location = New System.Drawing.Point(10, 1336)
        Me.chk排便介助_計画_おむつ.Text = "排便介助_計画_おむつ"
        Me.chk排便介助_計画_おむつ.Tag = "排便介助_計画_おむつ,bit"
        '
        'chk排便介助_計画_摘便
        '
        Me.chk排便介助_計画_摘便.Name = "chk排便介助_計画_摘便"
        Me.chk排便介助_計画_摘便.AutoSize = True
        Me.chk排便介助_計画_摘便.Location = New System.Drawing.Point(490, 1336)
        Me.chk排便介助_計画_摘便.Text = "排便介助_計画_摘便"
        Me.chk排便介助_計画_摘便.Tag = "排便介助_計画_摘便,bit"
        '
        'chk排便介助_計画_浣腸
        '
        Me.chk排便介助_計画_浣腸.Name = "chk排便介助_計画_浣腸"
        Me.chk排便介助_計画_浣腸.AutoSize = True
        Me.chk排便介助_計画_浣腸.Location = New System.Drawing.Point(10, 1362)
        Me.chk排便介助_計画_浣腸.Text = "排便介助_計画_浣腸"
        Me.chk排便介助_計画_浣腸.Tag = "排便介助_計画_浣腸,bit"
        '
        'chk排便介助_計画_人工肛門
        '
        Me.chk排便介助_計画_人工肛門.Name = "chk排便介助_計画_人工肛門"
        Me.chk排便介助_計画_人工肛門.AutoSize = True
        Me.chk排便介助_計画_人工肛門.Location = New System.Drawing.Point(490, 1362)
        Me.chk排便介助_計画_人工肛門.Text = "排便介助_計画_人工肛門"
        Me.chk排便介助_計画_人工肛門.Tag = "排便介助_計画_人工肛門,bit"
        '
        'lbltxt特記_排泄
        '
        Me.lbltxt特記_排泄.AutoSize = True
        Me.lbltxt特記_排泄.Location = New System.Drawing.Point(10, 1391)
        Me.lbltxt特記_排泄.Name = "lbltxt特記_排泄"
        Me.lbltxt特記_排泄.Text = "特記_排泄"
        '
        'txt特記_排泄
        '
        Me.txt特記_排泄.Name = "txt特記_排泄"
        Me.txt特記_排泄.Location = New System.Drawing.Point(180, 1388)
        Me.txt特記_排泄.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_排泄.Tag = "特記_排泄,varchar"
        '
        'lbltxt尿意
        '
        Me.lbltxt尿意.AutoSize = True
        Me.lbltxt尿意.Location = New System.Drawing.Point(490, 1391)
        Me.lbltxt尿意.Name = "lbltxt尿意"
        Me.lbltxt尿意.Text = "尿意"
        '
        'txt尿意
        '
        Me.txt尿意.Name = "txt尿意"
        Me.txt尿意.Location = New System.Drawing.Point(660, 1388)
        Me.txt尿意.Size = New System.Drawing.Size(290, 19)
        Me.txt尿意.Tag = "尿意,varchar"
        '
        'lbltxt便意
        '
        Me.lbltxt便意.AutoSize = True
        Me.lbltxt便意.Location = New System.Drawing.Point(10, 1417)
        Me.lbltxt便意.Name = "lbltxt便意"
        Me.lbltxt便意.Text = "便意"
        '
        'txt便意
        '
        Me.txt便意.Name = "txt便意"
        Me.txt便意.Location = New System.Drawing.Point(180, 1414)
        Me.txt便意.Size = New System.Drawing.Size(290, 19)
        Me.txt便意.Tag = "便意,varchar"
        '
        'lbltxtG1_移送外出_家族
        '
        Me.lbltxtG1_移送外出_家族.AutoSize = True
        Me.lbltxtG1_移送外出_家族.Location = New System.Drawing.Point(490, 1417)
        Me.lbltxtG1_移送外出_家族.Name = "lbltxtG1_移送外出_家族"
        Me.lbltxtG1_移送外出_家族.Text = "G1_移送外出_家族"
        '
        'txtG1_移送外出_家族
        '
        Me.txtG1_移送外出_家族.Name = "txtG1_移送外出_家族"
        Me.txtG1_移送外出_家族.Location = New System.Drawing.Point(660, 1414)
        Me.txtG1_移送外出_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtG1_移送外出_家族.Tag = "G1_移送外出_家族,varchar"
        '
        'lbltxtG1_移送外出_サービス
        '
        Me.lbltxtG1_移送外出_サービス.AutoSize = True
        Me.lbltxtG1_移送外出_サービス.Location = New System.Drawing.Point(10, 1443)
        Me.lbltxtG1_移送外出_サービス.Name = "lbltxtG1_移送外出_サービス"
        Me.lbltxtG1_移送外出_サービス.Text = "G1_移送外出_サービス"
        '
        'txtG1_移送外出_サービス
        '
        Me.txtG1_移送外出_サービス.Name = "txtG1_移送外出_サービス"
        Me.txtG1_移送外出_サービス.Location = New System.Drawing.Point(180, 1440)
        Me.txtG1_移送外出_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtG1_移送外出_サービス.Tag = "G1_移送外出_サービス,varchar"
        '
        'lbltxtG1_移送外出_希望
        '
        Me.lbltxtG1_移送外出_希望.AutoSize = True
        Me.lbltxtG1_移送外出_希望.Location = New System.Drawing.Point(490, 1443)
        Me.lbltxtG1_移送外出_希望.Name = "lbltxtG1_移送外出_希望"
        Me.lbltxtG1_移送外出_希望.Text = "G1_移送外出_希望"
        '
        'txtG1_移送外出_希望
        '
        Me.txtG1_移送外出_希望.Name = "txtG1_移送外出_希望"
        Me.txtG1_移送外出_希望.Location = New System.Drawing.Point(660, 1440)
        Me.txtG1_移送外出_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtG1_移送外出_希望.Tag = "G1_移送外出_希望,varchar"
        '
        'lbltxtG1_移送外出_要援助
        '
        Me.lbltxtG1_移送外出_要援助.AutoSize = True
        Me.lbltxtG1_移送外出_要援助.Location = New System.Drawing.Point(10, 1469)
        Me.lbltxtG1_移送外出_要援助.Name = "lbltxtG1_移送外出_要援助"
        Me.lbltxtG1_移送外出_要援助.Text = "G1_移送外出_要援助"
        '
        'txtG1_移送外出_要援助
        '
        Me.txtG1_移送外出_要援助.Name = "txtG1_移送外出_要援助"
        Me.txtG1_移送外出_要援助.Location = New System.Drawing.Point(180, 1466)
        Me.txtG1_移送外出_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtG1_移送外出_要援助.Tag = "G1_移送外出_要援助,varchar"
        '
        'lbltxt特記_移送外出
        '
        Me.lbltxt特記_移送外出.AutoSize = True
        Me.lbltxt特記_移送外出.Location = New System.Drawing.Point(490, 1469)
        Me.lbltxt特記_移送外出.Name = "lbltxt特記_移送外出"
        Me.lbltxt特記_移送外出.Text = "特記_移送外出"
        '
        'txt特記_移送外出
        '
        Me.txt特記_移送外出.Name = "txt特記_移送外出"
        Me.txt特記_移送外出.Location = New System.Drawing.Point(660, 1466)
        Me.txt特記_移送外出.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_移送外出.Tag = "特記_移送外出,varchar"
        '
        'lbltxtN2_13_飲水
        '
        Me.lbltxtN2_13_飲水.AutoSize = True
        Me.lbltxtN2_13_飲水.Location = New System.Drawing.Point(10, 1495)
        Me.lbltxtN2_13_飲水.Name = "lbltxtN2_13_飲水"
        Me.lbltxtN2_13_飲水.Text = "N2_13_飲水"
        '
        'txtN2_13_飲水
        '
        Me.txtN2_13_飲水.Name = "txtN2_13_飲水"
        Me.txtN2_13_飲水.Location = New System.Drawing.Point(180, 1492)
        Me.txtN2_13_飲水.Size = New System.Drawing.Size(290, 19)
        Me.txtN2_13_飲水.Tag = "N2_13_飲水,varchar"
        '
        'fガイドラインN0602_生活機能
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
        Me.pnl項目.Controls.Add(Me.lbltxtS1_移乗介助_家族)
        Me.pnl項目.Controls.Add(Me.txtS1_移乗介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtS1_移乗介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtS1_移乗介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtS1_移乗介助_希望)
        Me.pnl項目.Controls.Add(Me.txtS1_移乗介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtS1_移乗介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtS1_移乗介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtS2_移動介助_家族)
        Me.pnl項目.Controls.Add(Me.txtS2_移動介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtS2_移動介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtS2_移動介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtS2_移動介助_希望)
        Me.pnl項目.Controls.Add(Me.txtS2_移動介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtS2_移動介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtS2_移動介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtS3_摂食介助_家族)
        Me.pnl項目.Controls.Add(Me.txtS3_摂食介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtS3_摂食介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtS3_摂食介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtS3_摂食介助_希望)
        Me.pnl項目.Controls.Add(Me.txtS3_摂食介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtS3_摂食介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtS3_摂食介助_要援助)
        Me.pnl項目.Controls.Add(Me.chk主食_現状_普通食)
        Me.pnl項目.Controls.Add(Me.chk主食_現状_粥食)
        Me.pnl項目.Controls.Add(Me.chk主食_現状_経口栄養)
        Me.pnl項目.Controls.Add(Me.chk主食_現状_経管栄養)
        Me.pnl項目.Controls.Add(Me.chk主食_現状_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt主食_現状_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt主食_現状_その他_内容)
        Me.pnl項目.Controls.Add(Me.chk副食_現状_普通食)
        Me.pnl項目.Controls.Add(Me.chk副食_現状_刻み食)
        Me.pnl項目.Controls.Add(Me.chk副食_現状_ミキサー食)
        Me.pnl項目.Controls.Add(Me.chk副食_現状_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt副食_現状_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt副食_現状_その他_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt摂食介助_現状)
        Me.pnl項目.Controls.Add(Me.txt摂食介助_現状)
        Me.pnl項目.Controls.Add(Me.chk主食_計画_普通食)
        Me.pnl項目.Controls.Add(Me.chk主食_計画_粥食)
        Me.pnl項目.Controls.Add(Me.chk主食_計画_経口栄養)
        Me.pnl項目.Controls.Add(Me.chk主食_計画_経管栄養)
        Me.pnl項目.Controls.Add(Me.chk主食_計画_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt主食_計画_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt主食_計画_その他_内容)
        Me.pnl項目.Controls.Add(Me.chk副食_計画_普通食)
        Me.pnl項目.Controls.Add(Me.chk副食_計画_刻み食)
        Me.pnl項目.Controls.Add(Me.chk副食_計画_ミキサー食)
        Me.pnl項目.Controls.Add(Me.chk副食_計画_その他)
        Me.pnl項目.Controls.Add(Me.lbltxt副食_計画_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt副食_計画_その他_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt摂食介助_計画)
        Me.pnl項目.Controls.Add(Me.txt摂食介助_計画)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_食事)
        Me.pnl項目.Controls.Add(Me.txt特記_食事)
        Me.pnl項目.Controls.Add(Me.lbltxt食事場所)
        Me.pnl項目.Controls.Add(Me.txt食事場所)
        Me.pnl項目.Controls.Add(Me.lbltxt食事場所_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt食事場所_その他_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt食堂までの段差)
        Me.pnl項目.Controls.Add(Me.txt食堂までの段差)
        Me.pnl項目.Controls.Add(Me.lbltxt咀嚼の状況)
        Me.pnl項目.Controls.Add(Me.txt咀嚼の状況)
        Me.pnl項目.Controls.Add(Me.lbltxt咀嚼の状況_内容)
        Me.pnl項目.Controls.Add(Me.txt咀嚼の状況_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt食事の内容)
        Me.pnl項目.Controls.Add(Me.txt食事の内容)
        Me.pnl項目.Controls.Add(Me.lbltxt食事の内容_キロカロリー)
        Me.pnl項目.Controls.Add(Me.txt食事の内容_キロカロリー)
        Me.pnl項目.Controls.Add(Me.lbltxt食事の内容_グラム)
        Me.pnl項目.Controls.Add(Me.txt食事の内容_グラム)
        Me.pnl項目.Controls.Add(Me.lbltxt食事の内容_その他_内容)
        Me.pnl項目.Controls.Add(Me.txt食事の内容_その他_内容)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_準備後始末_家族)
        Me.pnl項目.Controls.Add(Me.txtH1_準備後始末_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_準備後始末_サービス)
        Me.pnl項目.Controls.Add(Me.txtH1_準備後始末_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_準備後始末_希望)
        Me.pnl項目.Controls.Add(Me.txtH1_準備後始末_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_準備後始末_要援助)
        Me.pnl項目.Controls.Add(Me.txtH1_準備後始末_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_移乗移動_家族)
        Me.pnl項目.Controls.Add(Me.txtH2_移乗移動_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_移乗移動_サービス)
        Me.pnl項目.Controls.Add(Me.txtH2_移乗移動_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_移乗移動_希望)
        Me.pnl項目.Controls.Add(Me.txtH2_移乗移動_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_移乗移動_要援助)
        Me.pnl項目.Controls.Add(Me.txtH2_移乗移動_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_排尿介助_家族)
        Me.pnl項目.Controls.Add(Me.txtH3_排尿介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_排尿介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtH3_排尿介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_排尿介助_希望)
        Me.pnl項目.Controls.Add(Me.txtH3_排尿介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_排尿介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtH3_排尿介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_排便介助_家族)
        Me.pnl項目.Controls.Add(Me.txtH4_排便介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_排便介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtH4_排便介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_排便介助_希望)
        Me.pnl項目.Controls.Add(Me.txtH4_排便介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_排便介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtH4_排便介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH5_口腔清潔介助_家族)
        Me.pnl項目.Controls.Add(Me.txtH5_口腔清潔介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH5_口腔清潔介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtH5_口腔清潔介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH5_口腔清潔介助_希望)
        Me.pnl項目.Controls.Add(Me.txtH5_口腔清潔介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH5_口腔清潔介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtH5_口腔清潔介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH6_洗面介助_家族)
        Me.pnl項目.Controls.Add(Me.txtH6_洗面介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH6_洗面介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtH6_洗面介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH6_洗面介助_希望)
        Me.pnl項目.Controls.Add(Me.txtH6_洗面介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH6_洗面介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtH6_洗面介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH7_整容介助_家族)
        Me.pnl項目.Controls.Add(Me.txtH7_整容介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH7_整容介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtH7_整容介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH7_整容介助_希望)
        Me.pnl項目.Controls.Add(Me.txtH7_整容介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH7_整容介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtH7_整容介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH8_更衣介助_家族)
        Me.pnl項目.Controls.Add(Me.txtH8_更衣介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH8_更衣介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtH8_更衣介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH8_更衣介助_希望)
        Me.pnl項目.Controls.Add(Me.txtH8_更衣介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH8_更衣介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtH8_更衣介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxt排尿介助_現状)
        Me.pnl項目.Controls.Add(Me.txt排尿介助_現状)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_現状_トイレ)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_現状_ポータブルトイレ)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_現状_尿収器)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_現状_導尿)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_現状_おむつ)
        Me.pnl項目.Controls.Add(Me.lbltxt排便介助_現状)
        Me.pnl項目.Controls.Add(Me.txt排便介助_現状)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_トイレ)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_ポータブルトイレ)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_差し込み便器)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_おむつ)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_摘便)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_浣腸)
        Me.pnl項目.Controls.Add(Me.chk排便介助_現状_人工肛門)
        Me.pnl項目.Controls.Add(Me.lbltxt排尿介助_計画)
        Me.pnl項目.Controls.Add(Me.txt排尿介助_計画)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_計画_トイレ)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_計画_ポータブルトイレ)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_計画_尿収器)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_計画_導尿)
        Me.pnl項目.Controls.Add(Me.chk排尿介助_計画_おむつ)
        Me.pnl項目.Controls.Add(Me.lbltxt排便介助_計画)
        Me.pnl項目.Controls.Add(Me.txt排便介助_計画)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_トイレ)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_ポータブルトイレ)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_差し込み便器)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_おむつ)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_摘便)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_浣腸)
        Me.pnl項目.Controls.Add(Me.chk排便介助_計画_人工肛門)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_排泄)
        Me.pnl項目.Controls.Add(Me.txt特記_排泄)
        Me.pnl項目.Controls.Add(Me.lbltxt尿意)
        Me.pnl項目.Controls.Add(Me.txt尿意)
        Me.pnl項目.Controls.Add(Me.lbltxt便意)
        Me.pnl項目.Controls.Add(Me.txt便意)
        Me.pnl項目.Controls.Add(Me.lbltxtG1_移送外出_家族)
        Me.pnl項目.Controls.Add(Me.txtG1_移送外出_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtG1_移送外出_サービス)
        Me.pnl項目.Controls.Add(Me.txtG1_移送外出_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtG1_移送外出_希望)
        Me.pnl項目.Controls.Add(Me.txtG1_移送外出_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtG1_移送外出_要援助)
        Me.pnl項目.Controls.Add(Me.txtG1_移送外出_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_移送外出)
        Me.pnl項目.Controls.Add(Me.txt特記_移送外出)
        Me.pnl項目.Controls.Add(Me.lbltxtN2_13_飲水)
        Me.pnl項目.Controls.Add(Me.txtN2_13_飲水)
        Me.Name = "fガイドラインN0602_生活機能"
        Me.Text = "生活機能"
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
    Friend WithEvents txtS1_移乗介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS1_移乗介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtS1_移乗介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS1_移乗介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtS1_移乗介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS1_移乗介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtS1_移乗介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS1_移乗介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtS2_移動介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS2_移動介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtS2_移動介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS2_移動介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtS2_移動介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS2_移動介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtS2_移動介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS2_移動介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtS3_摂食介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS3_摂食介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtS3_摂食介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS3_摂食介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtS3_摂食介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS3_摂食介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtS3_摂食介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtS3_摂食介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents chk主食_現状_普通食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_現状_粥食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_現状_経口栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_現状_経管栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_現状_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt主食_現状_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主食_現状_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents chk副食_現状_普通食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk副食_現状_刻み食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk副食_現状_ミキサー食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk副食_現状_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt副食_現状_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt副食_現状_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt摂食介助_現状 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt摂食介助_現状 As System.Windows.Forms.Label
    Friend WithEvents chk主食_計画_普通食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_計画_粥食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_計画_経口栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_計画_経管栄養 As System.Windows.Forms.CheckBox
    Friend WithEvents chk主食_計画_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt主食_計画_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主食_計画_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents chk副食_計画_普通食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk副食_計画_刻み食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk副食_計画_ミキサー食 As System.Windows.Forms.CheckBox
    Friend WithEvents chk副食_計画_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents txt副食_計画_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt副食_計画_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt摂食介助_計画 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt摂食介助_計画 As System.Windows.Forms.Label
    Friend WithEvents txt特記_食事 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_食事 As System.Windows.Forms.Label
    Friend WithEvents txt食事場所 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食事場所 As System.Windows.Forms.Label
    Friend WithEvents txt食事場所_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食事場所_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txt食堂までの段差 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食堂までの段差 As System.Windows.Forms.Label
    Friend WithEvents txt咀嚼の状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt咀嚼の状況 As System.Windows.Forms.Label
    Friend WithEvents txt咀嚼の状況_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt咀嚼の状況_内容 As System.Windows.Forms.Label
    Friend WithEvents txt食事の内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食事の内容 As System.Windows.Forms.Label
    Friend WithEvents txt食事の内容_キロカロリー As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食事の内容_キロカロリー As System.Windows.Forms.Label
    Friend WithEvents txt食事の内容_グラム As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食事の内容_グラム As System.Windows.Forms.Label
    Friend WithEvents txt食事の内容_その他_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt食事の内容_その他_内容 As System.Windows.Forms.Label
    Friend WithEvents txtH1_準備後始末_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_準備後始末_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH1_準備後始末_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_準備後始末_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH1_準備後始末_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_準備後始末_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH1_準備後始末_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_準備後始末_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH2_移乗移動_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_移乗移動_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH2_移乗移動_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_移乗移動_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH2_移乗移動_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_移乗移動_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH2_移乗移動_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_移乗移動_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH3_排尿介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_排尿介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH3_排尿介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_排尿介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH3_排尿介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_排尿介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH3_排尿介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_排尿介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH4_排便介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_排便介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH4_排便介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_排便介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH4_排便介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_排便介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH4_排便介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_排便介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH5_口腔清潔介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH5_口腔清潔介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH5_口腔清潔介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH5_口腔清潔介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH5_口腔清潔介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH5_口腔清潔介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH5_口腔清潔介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH5_口腔清潔介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH6_洗面介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH6_洗面介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH6_洗面介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH6_洗面介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH6_洗面介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH6_洗面介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH6_洗面介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH6_洗面介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH7_整容介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH7_整容介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH7_整容介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH7_整容介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH7_整容介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH7_整容介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH7_整容介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH7_整容介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH8_更衣介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH8_更衣介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH8_更衣介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH8_更衣介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH8_更衣介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH8_更衣介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH8_更衣介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH8_更衣介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txt排尿介助_現状 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt排尿介助_現状 As System.Windows.Forms.Label
    Friend WithEvents chk排尿介助_現状_トイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_現状_ポータブルトイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_現状_尿収器 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_現状_導尿 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_現状_おむつ As System.Windows.Forms.CheckBox
    Friend WithEvents txt排便介助_現状 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt排便介助_現状 As System.Windows.Forms.Label
    Friend WithEvents chk排便介助_現状_トイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_現状_ポータブルトイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_現状_差し込み便器 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_現状_おむつ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_現状_摘便 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_現状_浣腸 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_現状_人工肛門 As System.Windows.Forms.CheckBox
    Friend WithEvents txt排尿介助_計画 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt排尿介助_計画 As System.Windows.Forms.Label
    Friend WithEvents chk排尿介助_計画_トイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_計画_ポータブルトイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_計画_尿収器 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_計画_導尿 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排尿介助_計画_おむつ As System.Windows.Forms.CheckBox
    Friend WithEvents txt排便介助_計画 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt排便介助_計画 As System.Windows.Forms.Label
    Friend WithEvents chk排便介助_計画_トイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_計画_ポータブルトイレ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_計画_差し込み便器 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_計画_おむつ As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_計画_摘便 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_計画_浣腸 As System.Windows.Forms.CheckBox
    Friend WithEvents chk排便介助_計画_人工肛門 As System.Windows.Forms.CheckBox
    Friend WithEvents txt特記_排泄 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_排泄 As System.Windows.Forms.Label
    Friend WithEvents txt尿意 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt尿意 As System.Windows.Forms.Label
    Friend WithEvents txt便意 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt便意 As System.Windows.Forms.Label
    Friend WithEvents txtG1_移送外出_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtG1_移送外出_家族 As System.Windows.Forms.Label
    Friend WithEvents txtG1_移送外出_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtG1_移送外出_サービス As System.Windows.Forms.Label
    Friend WithEvents txtG1_移送外出_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtG1_移送外出_希望 As System.Windows.Forms.Label
    Friend WithEvents txtG1_移送外出_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtG1_移送外出_要援助 As System.Windows.Forms.Label
    Friend WithEvents txt特記_移送外出 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_移送外出 As System.Windows.Forms.Label
    Friend WithEvents txtN2_13_飲水 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN2_13_飲水 As System.Windows.Forms.Label
End Class
