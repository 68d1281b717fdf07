<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドラインN0601_基本動作
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドラインN0601_基本動作: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドラインN0601_基本動作.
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
        Me.txtP1_体位変換_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_体位変換_家族 = New System.Windows.Forms.Label()
        Me.txtP1_体位変換_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_体位変換_サービス = New System.Windows.Forms.Label()
        Me.txtP1_体位変換_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_体位変換_希望 = New System.Windows.Forms.Label()
        Me.txtP1_体位変換_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_体位変換_要援助 = New System.Windows.Forms.Label()
        Me.txtP2_起居介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_起居介助_家族 = New System.Windows.Forms.Label()
        Me.txtP2_起居介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_起居介助_サービス = New System.Windows.Forms.Label()
        Me.txtP2_起居介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_起居介助_希望 = New System.Windows.Forms.Label()
        Me.txtP2_起居介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_起居介助_要援助 = New System.Windows.Forms.Label()
        Me.txtリハビリの必要性 = New System.Windows.Forms.TextBox()
        Me.lbltxtリハビリの必要性 = New System.Windows.Forms.Label()
        Me.txtP1_準備後始末_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_準備後始末_家族 = New System.Windows.Forms.Label()
        Me.txtP2_移動移乗_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_移動移乗_家族 = New System.Windows.Forms.Label()
        Me.txtP3_洗身介助_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP3_洗身介助_家族 = New System.Windows.Forms.Label()
        Me.txtP4_洗髪_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP4_洗髪_家族 = New System.Windows.Forms.Label()
        Me.txtP5_清拭部分浴_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP5_清拭部分浴_家族 = New System.Windows.Forms.Label()
        Me.txtP6_褥瘡_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtP6_褥瘡_家族 = New System.Windows.Forms.Label()
        Me.txtP1_準備後始末_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_準備後始末_サービス = New System.Windows.Forms.Label()
        Me.txtP2_移動移乗_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_移動移乗_サービス = New System.Windows.Forms.Label()
        Me.txtP3_洗身介助_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP3_洗身介助_サービス = New System.Windows.Forms.Label()
        Me.txtP4_洗髪_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP4_洗髪_サービス = New System.Windows.Forms.Label()
        Me.txtP5_清拭部分浴_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP5_清拭部分浴_サービス = New System.Windows.Forms.Label()
        Me.txtP6_褥瘡_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtP6_褥瘡_サービス = New System.Windows.Forms.Label()
        Me.txtP1_準備後始末_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_準備後始末_希望 = New System.Windows.Forms.Label()
        Me.txtP2_移動移乗_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_移動移乗_希望 = New System.Windows.Forms.Label()
        Me.txtP3_洗身介助_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP3_洗身介助_希望 = New System.Windows.Forms.Label()
        Me.txtP4_洗髪_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP4_洗髪_希望 = New System.Windows.Forms.Label()
        Me.txtP5_清拭部分浴_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP5_清拭部分浴_希望 = New System.Windows.Forms.Label()
        Me.txtP6_褥瘡_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtP6_褥瘡_希望 = New System.Windows.Forms.Label()
        Me.txtP1_準備後始末_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP1_準備後始末_要援助 = New System.Windows.Forms.Label()
        Me.txtP2_移動移乗_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP2_移動移乗_要援助 = New System.Windows.Forms.Label()
        Me.txtP3_洗身介助_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP3_洗身介助_要援助 = New System.Windows.Forms.Label()
        Me.txtP4_洗髪_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP4_洗髪_要援助 = New System.Windows.Forms.Label()
        Me.txtP5_清拭部分浴_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP5_清拭部分浴_要援助 = New System.Windows.Forms.Label()
        Me.txtP6_褥瘡_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtP6_褥瘡_要援助 = New System.Windows.Forms.Label()
        Me.txt特記_体位変換 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_体位変換 = New System.Windows.Forms.Label()
        Me.txt特記_入浴 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_入浴 = New System.Windows.Forms.Label()
        Me.txt特記_コミュニケーション = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_コミュニケーション = New System.Windows.Forms.Label()
        Me.txt移乗移動介助_現状 = New System.Windows.Forms.TextBox()
        Me.lbltxt移乗移動介助_現状 = New System.Windows.Forms.Label()
        Me.txt移乗移動介助_計画 = New System.Windows.Forms.TextBox()
        Me.lbltxt移乗移動介助_計画 = New System.Windows.Forms.Label()
        Me.txt洗身介助_現状 = New System.Windows.Forms.TextBox()
        Me.lbltxt洗身介助_現状 = New System.Windows.Forms.Label()
        Me.txt洗身介助_計画 = New System.Windows.Forms.TextBox()
        Me.lbltxt洗身介助_計画 = New System.Windows.Forms.Label()
        Me.chk視聴覚_眼鏡 = New System.Windows.Forms.CheckBox()
        Me.chk視聴覚_コンタクト使用 = New System.Windows.Forms.CheckBox()
        Me.chk視聴覚_補聴器使用 = New System.Windows.Forms.CheckBox()
        Me.txt電話 = New System.Windows.Forms.TextBox()
        Me.lbltxt電話 = New System.Windows.Forms.Label()
        Me.txt言語障害 = New System.Windows.Forms.TextBox()
        Me.lbltxt言語障害 = New System.Windows.Forms.Label()
        Me.txt言語障害_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt言語障害_内容 = New System.Windows.Forms.Label()
        Me.txt支援機器の使用 = New System.Windows.Forms.TextBox()
        Me.lbltxt支援機器の使用 = New System.Windows.Forms.Label()
        Me.txt支援機器_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt支援機器_内容 = New System.Windows.Forms.Label()
        Me.chk関節の動き1_ない = New System.Windows.Forms.CheckBox()
        Me.chk関節の動き2_肩関節 = New System.Windows.Forms.CheckBox()
        Me.chk関節の動き3_肘関節 = New System.Windows.Forms.CheckBox()
        Me.chk関節の動き4_股関節 = New System.Windows.Forms.CheckBox()
        Me.chk関節の動き5_膝関節 = New System.Windows.Forms.CheckBox()
        Me.chk関節の動き6_足関節 = New System.Windows.Forms.CheckBox()
        Me.chk関節の動き7_その他 = New System.Windows.Forms.CheckBox()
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
        'lbltxtP1_体位変換_家族
        '
        Me.lbltxtP1_体位変換_家族.AutoSize = True
        Me.lbltxtP1_体位変換_家族.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtP1_体位変換_家族.Name = "lbltxtP1_体位変換_家族"
        Me.lbltxtP1_体位変換_家族.Text = "P1_体位変換_家族"
        '
        'txtP1_体位変換_家族
        '
        Me.txtP1_体位変換_家族.Name = "txtP1_体位変換_家族"
        Me.txtP1_体位変換_家族.Location = New System.Drawing.Point(180, 10)
        Me.txtP1_体位変換_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_体位変換_家族.Tag = "P1_体位変換_家族,varchar"
        '
        'lbltxtP1_体位変換_サービス
        '
        Me.lbltxtP1_体位変換_サービス.AutoSize = True
        Me.lbltxtP1_体位変換_サービス.Location = New System.Drawing.Point(490, 13)
        Me.lbltxtP1_体位変換_サービス.Name = "lbltxtP1_体位変換_サービス"
        Me.lbltxtP1_体位変換_サービス.Text = "P1_体位変換_サービス"
        '
        'txtP1_体位変換_サービス
        '
        Me.txtP1_体位変換_サービス.Name = "txtP1_体位変換_サービス"
        Me.txtP1_体位変換_サービス.Location = New System.Drawing.Point(660, 10)
        Me.txtP1_体位変換_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_体位変換_サービス.Tag = "P1_体位変換_サービス,varchar"
        '
        'lbltxtP1_体位変換_希望
        '
        Me.lbltxtP1_体位変換_希望.AutoSize = True
        Me.lbltxtP1_体位変換_希望.Location = New System.Drawing.Point(10, 39)
        Me.lbltxtP1_体位変換_希望.Name = "lbltxtP1_体位変換_希望"
        Me.lbltxtP1_体位変換_希望.Text = "P1_体位変換_希望"
        '
        'txtP1_体位変換_希望
        '
        Me.txtP1_体位変換_希望.Name = "txtP1_体位変換_希望"
        Me.txtP1_体位変換_希望.Location = New System.Drawing.Point(180, 36)
        Me.txtP1_体位変換_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_体位変換_希望.Tag = "P1_体位変換_希望,varchar"
        '
        'lbltxtP1_体位変換_要援助
        '
        Me.lbltxtP1_体位変換_要援助.AutoSize = True
        Me.lbltxtP1_体位変換_要援助.Location = New System.Drawing.Point(490, 39)
        Me.lbltxtP1_体位変換_要援助.Name = "lbltxtP1_体位変換_要援助"
        Me.lbltxtP1_体位変換_要援助.Text = "P1_体位変換_要援助"
        '
        'txtP1_体位変換_要援助
        '
        Me.txtP1_体位変換_要援助.Name = "txtP1_体位変換_要援助"
        Me.txtP1_体位変換_要援助.Location = New System.Drawing.Point(660, 36)
        Me.txtP1_体位変換_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_体位変換_要援助.Tag = "P1_体位変換_要援助,varchar"
        '
        'lbltxtP2_起居介助_家族
        '
        Me.lbltxtP2_起居介助_家族.AutoSize = True
        Me.lbltxtP2_起居介助_家族.Location = New System.Drawing.Point(10, 65)
        Me.lbltxtP2_起居介助_家族.Name = "lbltxtP2_起居介助_家族"
        Me.lbltxtP2_起居介助_家族.Text = "P2_起居介助_家族"
        '
        'txtP2_起居介助_家族
        '
        Me.txtP2_起居介助_家族.Name = "txtP2_起居介助_家族"
        Me.txtP2_起居介助_家族.Location = New System.Drawing.Point(180, 62)
        Me.txtP2_起居介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_起居介助_家族.Tag = "P2_起居介助_家族,varchar"
        '
        'lbltxtP2_起居介助_サービス
        '
        Me.lbltxtP2_起居介助_サービス.AutoSize = True
        Me.lbltxtP2_起居介助_サービス.Location = New System.Drawing.Point(490, 65)
        Me.lbltxtP2_起居介助_サービス.Name = "lbltxtP2_起居介助_サービス"
        Me.lbltxtP2_起居介助_サービス.Text = "P2_起居介助_サービス"
        '
        'txtP2_起居介助_サービス
        '
        Me.txtP2_起居介助_サービス.Name = "txtP2_起居介助_サービス"
        Me.txtP2_起居介助_サービス.Location = New System.Drawing.Point(660, 62)
        Me.txtP2_起居介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_起居介助_サービス.Tag = "P2_起居介助_サービス,varchar"
        '
        'lbltxtP2_起居介助_希望
        '
        Me.lbltxtP2_起居介助_希望.AutoSize = True
        Me.lbltxtP2_起居介助_希望.Location = New System.Drawing.Point(10, 91)
        Me.lbltxtP2_起居介助_希望.Name = "lbltxtP2_起居介助_希望"
        Me.lbltxtP2_起居介助_希望.Text = "P2_起居介助_希望"
        '
        'txtP2_起居介助_希望
        '
        Me.txtP2_起居介助_希望.Name = "txtP2_起居介助_希望"
        Me.txtP2_起居介助_希望.Location = New System.Drawing.Point(180, 88)
        Me.txtP2_起居介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_起居介助_希望.Tag = "P2_起居介助_希望,varchar"
        '
        'lbltxtP2_起居介助_要援助
        '
        Me.lbltxtP2_起居介助_要援助.AutoSize = True
        Me.lbltxtP2_起居介助_要援助.Location = New System.Drawing.Point(490, 91)
        Me.lbltxtP2_起居介助_要援助.Name = "lbltxtP2_起居介助_要援助"
        Me.lbltxtP2_起居介助_要援助.Text = "P2_起居介助_要援助"
        '
        'txtP2_起居介助_要援助
        '
        Me.txtP2_起居介助_要援助.Name = "txtP2_起居介助_要援助"
        Me.txtP2_起居介助_要援助.Location = New System.Drawing.Point(660, 88)
        Me.txtP2_起居介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_起居介助_要援助.Tag = "P2_起居介助_要援助,varchar"
        '
        'lbltxtリハビリの必要性
        '
        Me.lbltxtリハビリの必要性.AutoSize = True
        Me.lbltxtリハビリの必要性.Location = New System.Drawing.Point(10, 117)
        Me.lbltxtリハビリの必要性.Name = "lbltxtリハビリの必要性"
        Me.lbltxtリハビリの必要性.Text = "リハビリの必要性"
        '
        'txtリハビリの必要性
        '
        Me.txtリハビリの必要性.Name = "txtリハビリの必要性"
        Me.txtリハビリの必要性.Location = New System.Drawing.Point(180, 114)
        Me.txtリハビリの必要性.Size = New System.Drawing.Size(290, 19)
        Me.txtリハビリの必要性.Tag = "リハビリの必要性,varchar"
        '
        'lbltxtP1_準備後始末_家族
        '
        Me.lbltxtP1_準備後始末_家族.AutoSize = True
        Me.lbltxtP1_準備後始末_家族.Location = New System.Drawing.Point(490, 117)
        Me.lbltxtP1_準備後始末_家族.Name = "lbltxtP1_準備後始末_家族"
        Me.lbltxtP1_準備後始末_家族.Text = "P1_準備後始末_家族"
        '
        'txtP1_準備後始末_家族
        '
        Me.txtP1_準備後始末_家族.Name = "txtP1_準備後始末_家族"
        Me.txtP1_準備後始末_家族.Location = New System.Drawing.Point(660, 114)
        Me.txtP1_準備後始末_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_準備後始末_家族.Tag = "P1_準備後始末_家族,varchar"
        '
        'lbltxtP2_移動移乗_家族
        '
        Me.lbltxtP2_移動移乗_家族.AutoSize = True
        Me.lbltxtP2_移動移乗_家族.Location = New System.Drawing.Point(10, 143)
        Me.lbltxtP2_移動移乗_家族.Name = "lbltxtP2_移動移乗_家族"
        Me.lbltxtP2_移動移乗_家族.Text = "P2_移動移乗_家族"
        '
        'txtP2_移動移乗_家族
        '
        Me.txtP2_移動移乗_家族.Name = "txtP2_移動移乗_家族"
        Me.txtP2_移動移乗_家族.Location = New System.Drawing.Point(180, 140)
        Me.txtP2_移動移乗_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_移動移乗_家族.Tag = "P2_移動移乗_家族,varchar"
        '
        'lbltxtP3_洗身介助_家族
        '
        Me.lbltxtP3_洗身介助_家族.AutoSize = True
        Me.lbltxtP3_洗身介助_家族.Location = New System.Drawing.Point(490, 143)
        Me.lbltxtP3_洗身介助_家族.Name = "lbltxtP3_洗身介助_家族"
        Me.lbltxtP3_洗身介助_家族.Text = "P3_洗身介助_家族"
        '
        'txtP3_洗身介助_家族
        '
        Me.txtP3_洗身介助_家族.Name = "txtP3_洗身介助_家族"
        Me.txtP3_洗身介助_家族.Location = New System.Drawing.Point(660, 140)
        Me.txtP3_洗身介助_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP3_洗身介助_家族.Tag = "P3_洗身介助_家族,varchar"
        '
        'lbltxtP4_洗髪_家族
        '
        Me.lbltxtP4_洗髪_家族.AutoSize = True
        Me.lbltxtP4_洗髪_家族.Location = New System.Drawing.Point(10, 169)
        Me.lbltxtP4_洗髪_家族.Name = "lbltxtP4_洗髪_家族"
        Me.lbltxtP4_洗髪_家族.Text = "P4_洗髪_家族"
        '
        'txtP4_洗髪_家族
        '
        Me.txtP4_洗髪_家族.Name = "txtP4_洗髪_家族"
        Me.txtP4_洗髪_家族.Location = New System.Drawing.Point(180, 166)
        Me.txtP4_洗髪_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP4_洗髪_家族.Tag = "P4_洗髪_家族,varchar"
        '
        'lbltxtP5_清拭部分浴_家族
        '
        Me.lbltxtP5_清拭部分浴_家族.AutoSize = True
        Me.lbltxtP5_清拭部分浴_家族.Location = New System.Drawing.Point(490, 169)
        Me.lbltxtP5_清拭部分浴_家族.Name = "lbltxtP5_清拭部分浴_家族"
        Me.lbltxtP5_清拭部分浴_家族.Text = "P5_清拭部分浴_家族"
        '
        'txtP5_清拭部分浴_家族
        '
        Me.txtP5_清拭部分浴_家族.Name = "txtP5_清拭部分浴_家族"
        Me.txtP5_清拭部分浴_家族.Location = New System.Drawing.Point(660, 166)
        Me.txtP5_清拭部分浴_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP5_清拭部分浴_家族.Tag = "P5_清拭部分浴_家族,varchar"
        '
        'lbltxtP6_褥瘡_家族
        '
        Me.lbltxtP6_褥瘡_家族.AutoSize = True
        Me.lbltxtP6_褥瘡_家族.Location = New System.Drawing.Point(10, 195)
        Me.lbltxtP6_褥瘡_家族.Name = "lbltxtP6_褥瘡_家族"
        Me.lbltxtP6_褥瘡_家族.Text = "P6_褥瘡_家族"
        '
        'txtP6_褥瘡_家族
        '
        Me.txtP6_褥瘡_家族.Name = "txtP6_褥瘡_家族"
        Me.txtP6_褥瘡_家族.Location = New System.Drawing.Point(180, 192)
        Me.txtP6_褥瘡_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtP6_褥瘡_家族.Tag = "P6_褥瘡_家族,varchar"
        '
        'lbltxtP1_準備後始末_サービス
        '
        Me.lbltxtP1_準備後始末_サービス.AutoSize = True
        Me.lbltxtP1_準備後始末_サービス.Location = New System.Drawing.Point(490, 195)
        Me.lbltxtP1_準備後始末_サービス.Name = "lbltxtP1_準備後始末_サービス"
        Me.lbltxtP1_準備後始末_サービス.Text = "P1_準備後始末_サービス"
        '
        'txtP1_準備後始末_サービス
        '
        Me.txtP1_準備後始末_サービス.Name = "txtP1_準備後始末_サービス"
        Me.txtP1_準備後始末_サービス.Location = New System.Drawing.Point(660, 192)
        Me.txtP1_準備後始末_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_準備後始末_サービス.Tag = "P1_準備後始末_サービス,varchar"
        '
        'lbltxtP2_移動移乗_サービス
        '
        Me.lbltxtP2_移動移乗_サービス.AutoSize = True
        Me.lbltxtP2_移動移乗_サービス.Location = New System.Drawing.Point(10, 221)
        Me.lbltxtP2_移動移乗_サービス.Name = "lbltxtP2_移動移乗_サービス"
        Me.lbltxtP2_移動移乗_サービス.Text = "P2_移動移乗_サービス"
        '
        'txtP2_移動移乗_サービス
        '
        Me.txtP2_移動移乗_サービス.Name = "txtP2_移動移乗_サービス"
        Me.txtP2_移動移乗_サービス.Location = New System.Drawing.Point(180, 218)
        Me.txtP2_移動移乗_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_移動移乗_サービス.Tag = "P2_移動移乗_サービス,varchar"
        '
        'lbltxtP3_洗身介助_サービス
        '
        Me.lbltxtP3_洗身介助_サービス.AutoSize = True
        Me.lbltxtP3_洗身介助_サービス.Location = New System.Drawing.Point(490, 221)
        Me.lbltxtP3_洗身介助_サービス.Name = "lbltxtP3_洗身介助_サービス"
        Me.lbltxtP3_洗身介助_サービス.Text = "P3_洗身介助_サービス"
        '
        'txtP3_洗身介助_サービス
        '
        Me.txtP3_洗身介助_サービス.Name = "txtP3_洗身介助_サービス"
        Me.txtP3_洗身介助_サービス.Location = New System.Drawing.Point(660, 218)
        Me.txtP3_洗身介助_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP3_洗身介助_サービス.Tag = "P3_洗身介助_サービス,varchar"
        '
        'lbltxtP4_洗髪_サービス
        '
        Me.lbltxtP4_洗髪_サービス.AutoSize = True
        Me.lbltxtP4_洗髪_サービス.Location = New System.Drawing.Point(10, 247)
        Me.lbltxtP4_洗髪_サービス.Name = "lbltxtP4_洗髪_サービス"
        Me.lbltxtP4_洗髪_サービス.Text = "P4_洗髪_サービス"
        '
        'txtP4_洗髪_サービス
        '
        Me.txtP4_洗髪_サービス.Name = "txtP4_洗髪_サービス"
        Me.txtP4_洗髪_サービス.Location = New System.Drawing.Point(180, 244)
        Me.txtP4_洗髪_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP4_洗髪_サービス.Tag = "P4_洗髪_サービス,varchar"
        '
        'lbltxtP5_清拭部分浴_サービス
        '
        Me.lbltxtP5_清拭部分浴_サービス.AutoSize = True
        Me.lbltxtP5_清拭部分浴_サービス.Location = New System.Drawing.Point(490, 247)
        Me.lbltxtP5_清拭部分浴_サービス.Name = "lbltxtP5_清拭部分浴_サービス"
        Me.lbltxtP5_清拭部分浴_サービス.Text = "P5_清拭部分浴_サービス"
        '
        'txtP5_清拭部分浴_サービス
        '
        Me.txtP5_清拭部分浴_サービス.Name = "txtP5_清拭部分浴_サービス"
        Me.txtP5_清拭部分浴_サービス.Location = New System.Drawing.Point(660, 244)
        Me.txtP5_清拭部分浴_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP5_清拭部分浴_サービス.Tag = "P5_清拭部分浴_サービス,varchar"
        '
        'lbltxtP6_褥瘡_サービス
        '
        Me.lbltxtP6_褥瘡_サービス.AutoSize = True
        Me.lbltxtP6_褥瘡_サービス.Location = New System.Drawing.Point(10, 273)
        Me.lbltxtP6_褥瘡_サービス.Name = "lbltxtP6_褥瘡_サービス"
        Me.lbltxtP6_褥瘡_サービス.Text = "P6_褥瘡_サービス"
        '
        'txtP6_褥瘡_サービス
        '
        Me.txtP6_褥瘡_サービス.Name = "txtP6_褥瘡_サービス"
        Me.txtP6_褥瘡_サービス.Location = New System.Drawing.Point(180, 270)
        Me.txtP6_褥瘡_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtP6_褥瘡_サービス.Tag = "P6_褥瘡_サービス,varchar"
        '
        'lbltxtP1_準備後始末_希望
        '
        Me.lbltxtP1_準備後始末_希望.AutoSize = True
        Me.lbltxtP1_準備後始末_希望.Location = New System.Drawing.Point(490, 273)
        Me.lbltxtP1_準備後始末_希望.Name = "lbltxtP1_準備後始末_希望"
        Me.lbltxtP1_準備後始末_希望.Text = "P1_準備後始末_希望"
        '
        'txtP1_準備後始末_希望
        '
        Me.txtP1_準備後始末_希望.Name = "txtP1_準備後始末_希望"
        Me.txtP1_準備後始末_希望.Location = New System.Drawing.Point(660, 270)
        Me.txtP1_準備後始末_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_準備後始末_希望.Tag = "P1_準備後始末_希望,varchar"
        '
        'lbltxtP2_移動移乗_希望
        '
        Me.lbltxtP2_移動移乗_希望.AutoSize = True
        Me.lbltxtP2_移動移乗_希望.Location = New System.Drawing.Point(10, 299)
        Me.lbltxtP2_移動移乗_希望.Name = "lbltxtP2_移動移乗_希望"
        Me.lbltxtP2_移動移乗_希望.Text = "P2_移動移乗_希望"
        '
        'txtP2_移動移乗_希望
        '
        Me.txtP2_移動移乗_希望.Name = "txtP2_移動移乗_希望"
        Me.txtP2_移動移乗_希望.Location = New System.Drawing.Point(180, 296)
        Me.txtP2_移動移乗_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_移動移乗_希望.Tag = "P2_移動移乗_希望,varchar"
        '
        'lbltxtP3_洗身介助_希望
        '
        Me.lbltxtP3_洗身介助_希望.AutoSize = True
        Me.lbltxtP3_洗身介助_希望.Location = New System.Drawing.Point(490, 299)
        Me.lbltxtP3_洗身介助_希望.Name = "lbltxtP3_洗身介助_希望"
        Me.lbltxtP3_洗身介助_希望.Text = "P3_洗身介助_希望"
        '
        'txtP3_洗身介助_希望
        '
        Me.txtP3_洗身介助_希望.Name = "txtP3_洗身介助_希望"
        Me.txtP3_洗身介助_希望.Location = New System.Drawing.Point(660, 296)
        Me.txtP3_洗身介助_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP3_洗身介助_希望.Tag = "P3_洗身介助_希望,varchar"
        '
        'lbltxtP4_洗髪_希望
        '
        Me.lbltxtP4_洗髪_希望.AutoSize = True
        Me.lbltxtP4_洗髪_希望.Location = New System.Drawing.Point(10, 325)
        Me.lbltxtP4_洗髪_希望.Name = "lbltxtP4_洗髪_希望"
        Me.lbltxtP4_洗髪_希望.Text = "P4_洗髪_希望"
        '
        'txtP4_洗髪_希望
        '
        Me.txtP4_洗髪_希望.Name = "txtP4_洗髪_希望"
        Me.txtP4_洗髪_希望.Location = New System.Drawing.Point(180, 322)
        Me.txtP4_洗髪_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP4_洗髪_希望.Tag = "P4_洗髪_希望,varchar"
        '
        'lbltxtP5_清拭部分浴_希望
        '
        Me.lbltxtP5_清拭部分浴_希望.AutoSize = True
        Me.lbltxtP5_清拭部分浴_希望.Location = New System.Drawing.Point(490, 325)
        Me.lbltxtP5_清拭部分浴_希望.Name = "lbltxtP5_清拭部分浴_希望"
        Me.lbltxtP5_清拭部分浴_希望.Text = "P5_清拭部分浴_希望"
        '
        'txtP5_清拭部分浴_希望
        '
        Me.txtP5_清拭部分浴_希望.Name = "txtP5_清拭部分浴_希望"
        Me.txtP5_清拭部分浴_希望.Location = New System.Drawing.Point(660, 322)
        Me.txtP5_清拭部分浴_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP5_清拭部分浴_希望.Tag = "P5_清拭部分浴_希望,varchar"
        '
        'lbltxtP6_褥瘡_希望
        '
        Me.lbltxtP6_褥瘡_希望.AutoSize = True
        Me.lbltxtP6_褥瘡_希望.Location = New System.Drawing.Point(10, 351)
        Me.lbltxtP6_褥瘡_希望.Name = "lbltxtP6_褥瘡_希望"
        Me.lbltxtP6_褥瘡_希望.Text = "P6_褥瘡_希望"
        '
        'txtP6_褥瘡_希望
        '
        Me.txtP6_褥瘡_希望.Name = "txtP6_褥瘡_希望"
        Me.txtP6_褥瘡_希望.Location = New System.Drawing.Point(180, 348)
        Me.txtP6_褥瘡_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtP6_褥瘡_希望.Tag = "P6_褥瘡_希望,varchar"
        '
        'lbltxtP1_準備後始末_要援助
        '
        Me.lbltxtP1_準備後始末_要援助.AutoSize = True
        Me.lbltxtP1_準備後始末_要援助.Location = New System.Drawing.Point(490, 351)
        Me.lbltxtP1_準備後始末_要援助.Name = "lbltxtP1_準備後始末_要援助"
        Me.lbltxtP1_準備後始末_要援助.Text = "P1_準備後始末_要援助"
        '
        'txtP1_準備後始末_要援助
        '
        Me.txtP1_準備後始末_要援助.Name = "txtP1_準備後始末_要援助"
        Me.txtP1_準備後始末_要援助.Location = New System.Drawing.Point(660, 348)
        Me.txtP1_準備後始末_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP1_準備後始末_要援助.Tag = "P1_準備後始末_要援助,varchar"
        '
        'lbltxtP2_移動移乗_要援助
        '
        Me.lbltxtP2_移動移乗_要援助.AutoSize = True
        Me.lbltxtP2_移動移乗_要援助.Location = New System.Drawing.Point(10, 377)
        Me.lbltxtP2_移動移乗_要援助.Name = "lbltxtP2_移動移乗_要援助"
        Me.lbltxtP2_移動移乗_要援助.Text = "P2_移動移乗_要援助"
        '
        'txtP2_移動移乗_要援助
        '
        Me.txtP2_移動移乗_要援助.Name = "txtP2_移動移乗_要援助"
        Me.txtP2_移動移乗_要援助.Location = New System.Drawing.Point(180, 374)
        Me.txtP2_移動移乗_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP2_移動移乗_要援助.Tag = "P2_移動移乗_要援助,varchar"
        '
        'lbltxtP3_洗身介助_要援助
        '
        Me.lbltxtP3_洗身介助_要援助.AutoSize = True
        Me.lbltxtP3_洗身介助_要援助.Location = New System.Drawing.Point(490, 377)
        Me.lbltxtP3_洗身介助_要援助.Name = "lbltxtP3_洗身介助_要援助"
        Me.lbltxtP3_洗身介助_要援助.Text = "P3_洗身介助_要援助"
        '
        'txtP3_洗身介助_要援助
        '
        Me.txtP3_洗身介助_要援助.Name = "txtP3_洗身介助_要援助"
        Me.txtP3_洗身介助_要援助.Location = New System.Drawing.Point(660, 374)
        Me.txtP3_洗身介助_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP3_洗身介助_要援助.Tag = "P3_洗身介助_要援助,varchar"
        '
        'lbltxtP4_洗髪_要援助
        '
        Me.lbltxtP4_洗髪_要援助.AutoSize = True
        Me.lbltxtP4_洗髪_要援助.Location = New System.Drawing.Point(10, 403)
        Me.lbltxtP4_洗髪_要援助.Name = "lbltxtP4_洗髪_要援助"
        Me.lbltxtP4_洗髪_要援助.Text = "P4_洗髪_要援助"
        '
        'txtP4_洗髪_要援助
        '
        Me.txtP4_洗髪_要援助.Name = "txtP4_洗髪_要援助"
        Me.txtP4_洗髪_要援助.Location = New System.Drawing.Point(180, 400)
        Me.txtP4_洗髪_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP4_洗髪_要援助.Tag = "P4_洗髪_要援助,varchar"
        '
        'lbltxtP5_清拭部分浴_要援助
        '
        Me.lbltxtP5_清拭部分浴_要援助.AutoSize = True
        Me.lbltxtP5_清拭部分浴_要援助.Location = New System.Drawing.Point(490, 403)
        Me.lbltxtP5_清拭部分浴_要援助.Name = "lbltxtP5_清拭部分浴_要援助"
        Me.lbltxtP5_清拭部分浴_要援助.Text = "P5_清拭部分浴_要援助"
        '
        'txtP5_清拭部分浴_要援助
        '
        Me.txtP5_清拭部分浴_要援助.Name = "txtP5_清拭部分浴_要援助"
        Me.txtP5_清拭部分浴_要援助.Location = New System.Drawing.Point(660, 400)
        Me.txtP5_清拭部分浴_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP5_清拭部分浴_要援助.Tag = "P5_清拭部分浴_要援助,varchar"
        '
        'lbltxtP6_褥瘡_要援助
        '
        Me.lbltxtP6_褥瘡_要援助.AutoSize = True
        Me.lbltxtP6_褥瘡_要援助.Location = New System.Drawing.Point(10, 429)
        Me.lbltxtP6_褥瘡_要援助.Name = "lbltxtP6_褥瘡_要援助"
        Me.lbltxtP6_褥瘡_要援助.Text = "P6_褥瘡_要援助"
        '
        'txtP6_褥瘡_要援助
        '
        Me.txtP6_褥瘡_要援助.Name = "txtP6_褥瘡_要援助"
        Me.txtP6_褥瘡_要援助.Location = New System.Drawing.Point(180, 426)
        Me.txtP6_褥瘡_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtP6_褥瘡_要援助.Tag = "P6_褥瘡_要援助,varchar"
        '
        'lbltxt特記_体位変換
        '
        Me.lbltxt特記_体位変換.AutoSize = True
        Me.lbltxt特記_体位変換.Location = New System.Drawing.Point(490, 429)
        Me.lbltxt特記_体位変換.Name = "lbltxt特記_体位変換"
        Me.lbltxt特記_体位変換.Text = "特記_体位変換"
        '
        'txt特記_体位変換
        '
        Me.txt特記_体位変換.Name = "txt特記_体位変換"
        Me.txt特記_体位変換.Location = New System.Drawing.Point(660, 426)
        Me.txt特記_体位変換.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_体位変換.Tag = "特記_体位変換,varchar"
        '
        'lbltxt特記_入浴
        '
        Me.lbltxt特記_入浴.AutoSize = True
        Me.lbltxt特記_入浴.Location = New System.Drawing.Point(10, 455)
        Me.lbltxt特記_入浴.Name = "lbltxt特記_入浴"
        Me.lbltxt特記_入浴.Text = "特記_入浴"
        '
        'txt特記_入浴
        '
        Me.txt特記_入浴.Name = "txt特記_入浴"
        Me.txt特記_入浴.Location = New System.Drawing.Point(180, 452)
        Me.txt特記_入浴.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_入浴.Tag = "特記_入浴,varchar"
        '
        'lbltxt特記_コミュニケーション
        '
        Me.lbltxt特記_コミュニケーション.AutoSize = True
        Me.lbltxt特記_コミュニケーション.Location = New System.Drawing.Point(490, 455)
        Me.lbltxt特記_コミュニケーション.Name = "lbltxt特記_コミュニケーション"
        Me.lbltxt特記_コミュニケーション.Text = "特記_コミュニケーション"
        '
        'txt特記_コミュニケーション
        '
        Me.txt特記_コミュニケーション.Name = "txt特記_コミュニケーション"
        Me.txt特記_コミュニケーション.Location = New System.Drawing.Point(660, 452)
        Me.txt特記_コミュニケーション.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_コミュニケーション.Tag = "特記_コミュニケーション,varchar"
        '
        'lbltxt移乗移動介助_現状
        '
        Me.lbltxt移乗移動介助_現状.AutoSize = True
        Me.lbltxt移乗移動介助_現状.Location = New System.Drawing.Point(10, 481)
        Me.lbltxt移乗移動介助_現状.Name = "lbltxt移乗移動介助_現状"
        Me.lbltxt移乗移動介助_現状.Text = "移乗移動介助_現状"
        '
        'txt移乗移動介助_現状
        '
        Me.txt移乗移動介助_現状.Name = "txt移乗移動介助_現状"
        Me.txt移乗移動介助_現状.Location = New System.Drawing.Point(180, 478)
        Me.txt移乗移動介助_現状.Size = New System.Drawing.Size(290, 19)
        Me.txt移乗移動介助_現状.Tag = "移乗移動介助_現状,varchar"
        '
        'lbltxt移乗移動介助_計画
        '
        Me.lbltxt移乗移動介助_計画.AutoSize = True
        Me.lbltxt移乗移動介助_計画.Location = New System.Drawing.Point(490, 481)
        Me.lbltxt移乗移動介助_計画.Name = "lbltxt移乗移動介助_計画"
        Me.lbltxt移乗移動介助_計画.Text = "移乗移動介助_計画"
        '
        'txt移乗移動介助_計画
        '
        Me.txt移乗移動介助_計画.Name = "txt移乗移動介助_計画"
        Me.txt移乗移動介助_計画.Location = New System.Drawing.Point(660, 478)
        Me.txt移乗移動介助_計画.Size = New System.Drawing.Size(290, 19)
        Me.txt移乗移動介助_計画.Tag = "移乗移動介助_計画,varchar"
        '
        'lbltxt洗身介助_現状
        '
        Me.lbltxt洗身介助_現状.AutoSize = True
        Me.lbltxt洗身介助_現状.Location = New System.Drawing.Point(10, 507)
        Me.lbltxt洗身介助_現状.Name = "lbltxt洗身介助_現状"
        Me.lbltxt洗身介助_現状.Text = "洗身介助_現状"
        '
        'txt洗身介助_現状
        '
        Me.txt洗身介助_現状.Name = "txt洗身介助_現状"
        Me.txt洗身介助_現状.Location = New System.Drawing.Point(180, 504)
        Me.txt洗身介助_現状.Size = New System.Drawing.Size(290, 19)
        Me.txt洗身介助_現状.Tag = "洗身介助_現状,varchar"
        '
        'lbltxt洗身介助_計画
        '
        Me.lbltxt洗身介助_計画.AutoSize = True
        Me.lbltxt洗身介助_計画.Location = New System.Drawing.Point(490, 507)
        Me.lbltxt洗身介助_計画.Name = "lbltxt洗身介助_計画"
        Me.lbltxt洗身介助_計画.Text = "洗身介助_計画"
        '
        'txt洗身介助_計画
        '
        Me.txt洗身介助_計画.Name = "txt洗身介助_計画"
        Me.txt洗身介助_計画.Location = New System.Drawing.Point(660, 504)
        Me.txt洗身介助_計画.Size = New System.Drawing.Size(290, 19)
        Me.txt洗身介助_計画.Tag = "洗身介助_計画,varchar"
        '
        'chk視聴覚_眼鏡
        '
        Me.chk視聴覚_眼鏡.Name = "chk視聴覚_眼鏡"
        Me.chk視聴覚_眼鏡.AutoSize = True
        Me.chk視聴覚_眼鏡.Location = New System.Drawing.Point(10, 530)
        Me.chk視聴覚_眼鏡.Text = "視聴覚_眼鏡"
        Me.chk視聴覚_眼鏡.Tag = "視聴覚_眼鏡,bit"
        '
        'chk視聴覚_コンタクト使用
        '
        Me.chk視聴覚_コンタクト使用.Name = "chk視聴覚_コンタクト使用"
        Me.chk視聴覚_コンタクト使用.AutoSize = True
        Me.chk視聴覚_コンタクト使用.Location = New System.Drawing.Point(490, 530)
        Me.chk視聴覚_コンタクト使用.Text = "視聴覚_コンタクト使用"
        Me.chk視聴覚_コンタクト使用.Tag = "視聴覚_コンタクト使用,bit"
        '
        'chk視聴覚_補聴器使用
        '
        Me.chk視聴覚_補聴器使用.Name = "chk視聴覚_補聴器使用"
        Me.chk視聴覚_補聴器使用.AutoSize = True
        Me.chk視聴覚_補聴器使用.Location = New System.Drawing.Point(10, 556)
        Me.chk視聴覚_補聴器使用.Text = "視聴覚_補聴器使用"
        Me.chk視聴覚_補聴器使用.Tag = "視聴覚_補聴器使用,bit"
        '
        'lbltxt電話
        '
        Me.lbltxt電話.AutoSize = True
        Me.lbltxt電話.Location = New System.Drawing.Point(490, 559)
        Me.lbltxt電話.Name = "lbltxt電話"
        Me.lbltxt電話.Text = "電話"
        '
        'txt電話
        '
        Me.txt電話.Name = "txt電話"
        Me.txt電話.Location = New System.Drawing.Point(660, 556)
        Me.txt電話.Size = New System.Drawing.Size(290, 19)
        Me.txt電話.Tag = "電話,varchar"
        '
        'lbltxt言語障害
        '
        Me.lbltxt言語障害.AutoSize = True
        Me.lbltxt言語障害.Location = New System.Drawing.Point(10, 585)
        Me.lbltxt言語障害.Name = "lbltxt言語障害"
        Me.lbltxt言語障害.Text = "言語障害"
        '
        'txt言語障害
        '
        Me.txt言語障害.Name = "txt言語障害"
        Me.txt言語障害.Location = New System.Drawing.Point(180, 582)
        Me.txt言語障害.Size = New System.Drawing.Size(290, 19)
        Me.txt言語障害.Tag = "言語障害,varchar"
        '
        'lbltxt言語障害_内容
        '
        Me.lbltxt言語障害_内容.AutoSize = True
        Me.lbltxt言語障害_内容.Location = New System.Drawing.Point(490, 585)
        Me.lbltxt言語障害_内容.Name = "lbltxt言語障害_内容"
        Me.lbltxt言語障害_内容.Text = "言語障害_内容"
        '
        'txt言語障害_内容
        '
        Me.txt言語障害_内容.Name = "txt言語障害_内容"
        Me.txt言語障害_内容.Location = New System.Drawing.Point(660, 582)
        Me.txt言語障害_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt言語障害_内容.Tag = "言語障害_内容,varchar"
        '
        'lbltxt支援機器の使用
        '
        Me.lbltxt支援機器の使用.AutoSize = True
        Me.lbltxt支援機器の使用.Location = New System.Drawing.Point(10, 611)
        Me.lbltxt支援機器の使用.Name = "lbltxt支援機器の使用"
        Me.lbltxt支援機器の使用.Text = "支援機器の使用"
        '
        'txt支援機器の使用
        '
        Me.txt支援機器の使用.Name = "txt支援機器の使用"
        Me.txt支援機器の使用.Location = New System.Drawing.Point(180, 608)
        Me.txt支援機器の使用.Size = New System.Drawing.Size(290, 19)
        Me.txt支援機器の使用.Tag = "支援機器の使用,varchar"
        '
        'lbltxt支援機器_内容
        '
        Me.lbltxt支援機器_内容.AutoSize = True
        Me.lbltxt支援機器_内容.Location = New System.Drawing.Point(490, 611)
        Me.lbltxt支援機器_内容.Name = "lbltxt支援機器_内容"
        Me.lbltxt支援機器_内容.Text = "支援機器_内容"
        '
        'txt支援機器_内容
        '
        Me.txt支援機器_内容.Name = "txt支援機器_内容"
        Me.txt支援機器_内容.Location = New System.Drawing.Point(660, 608)
        Me.txt支援機器_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt支援機器_内容.Tag = "支援機器_内容,varchar"
        '
        'chk関節の動き1_ない
        '
        Me.chk関節の動き1_ない.Name = "chk関節の動き1_ない"
        Me.chk関節の動き1_ない.AutoSize = True
        Me.chk関節の動き1_ない.Location = New System.Drawing.Point(10, 634)
        Me.chk関節の動き1_ない.Text = "関節の動き1_ない"
        Me.chk関節の動き1_ない.Tag = "関節の動き1_ない,bit"
        '
        'chk関節の動き2_肩関節
        '
        Me.chk関節の動き2_肩関節.Name = "chk関節の動き2_肩関節"
        Me.chk関節の動き2_肩関節.AutoSize = True
        Me.chk関節の動き2_肩関節.Location = New System.Drawing.Point(490, 634)
        Me.chk関節の動き2_肩関節.Text = "関節の動き2_肩関節"
        Me.chk関節の動き2_肩関節.Tag = "関節の動き2_肩関節,bit"
        '
        'chk関節の動き3_肘関節
        '
        Me.chk関節の動き3_肘関節.Name = "chk関節の動き3_肘関節"
        Me.chk関節の動き3_肘関節.AutoSize = True
        Me.chk関節の動き3_肘関節.Location = New System.Drawing.Point(10, 660)
        Me.chk関節の動き3_肘関節.Text = "関節の動き3_肘関節"
        Me.chk関節の動き3_肘関節.Tag = "関節の動き3_肘関節,bit"
        '
        'chk関節の動き4_股関節
        '
        Me.chk関節の動き4_股関節.Name = "chk関節の動き4_股関節"
        Me.chk関節の動き4_股関節.AutoSize = True
        Me.chk関節の動き4_股関節.Location = New System.Drawing.Point(490, 660)
        Me.chk関節の動き4_股関節.Text = "関節の動き4_股関節"
        Me.chk関節の動き4_股関節.Tag = "関節の動き4_股関節,bit"
        '
        'chk関節の動き5_膝関節
        '
        Me.chk関節の動き5_膝関節.Name = "chk関節の動き5_膝関節"
        Me.chk関節の動き5_膝関節.AutoSize = True
        Me.chk関節の動き5_膝関節.Location = New System.Drawing.Point(10, 686)
        Me.chk関節の動き5_膝関節.Text = "関節の動き5_膝関節"
        Me.chk関節の動き5_膝関節.Tag = "関節の動き5_膝関節,bit"
        '
        'chk関節の動き6_足関節
        '
        Me.chk関節の動き6_足関節.Name = "chk関節の動き6_足関節"
        Me.chk関節の動き6_足関節.AutoSize = True
        Me.chk関節の動き6_足関節.Location = New System.Drawing.Point(490, 686)
        Me.chk関節の動き6_足関節.Text = "関節の動き6_足関節"
        Me.chk関節の動き6_足関節.Tag = "関節の動き6_足関節,bit"
        '
        'chk関節の動き7_その他
        '
        Me.chk関節の動き7_その他.Name = "chk関節の動き7_その他"
        Me.chk関節の動き7_その他.AutoSize = True
        Me.chk関節の動き7_その他.Location = New System.Drawing.Point(10, 712)
        Me.chk関節の動き7_その他.Text = "関節の動き7_その他"
        Me.chk関節の動き7_その他.Tag = "関節の動き7_その他,bit"
        '
        'fガイドラインN0601_基本動作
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
        Me.pnl項目.Controls.Add(Me.lbltxtP1_体位変換_家族)
        Me.pnl項目.Controls.Add(Me.txtP1_体位変換_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_体位変換_サービス)
        Me.pnl項目.Controls.Add(Me.txtP1_体位変換_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_体位変換_希望)
        Me.pnl項目.Controls.Add(Me.txtP1_体位変換_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_体位変換_要援助)
        Me.pnl項目.Controls.Add(Me.txtP1_体位変換_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_起居介助_家族)
        Me.pnl項目.Controls.Add(Me.txtP2_起居介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_起居介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtP2_起居介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_起居介助_希望)
        Me.pnl項目.Controls.Add(Me.txtP2_起居介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_起居介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtP2_起居介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtリハビリの必要性)
        Me.pnl項目.Controls.Add(Me.txtリハビリの必要性)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_準備後始末_家族)
        Me.pnl項目.Controls.Add(Me.txtP1_準備後始末_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_移動移乗_家族)
        Me.pnl項目.Controls.Add(Me.txtP2_移動移乗_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP3_洗身介助_家族)
        Me.pnl項目.Controls.Add(Me.txtP3_洗身介助_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP4_洗髪_家族)
        Me.pnl項目.Controls.Add(Me.txtP4_洗髪_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP5_清拭部分浴_家族)
        Me.pnl項目.Controls.Add(Me.txtP5_清拭部分浴_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP6_褥瘡_家族)
        Me.pnl項目.Controls.Add(Me.txtP6_褥瘡_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_準備後始末_サービス)
        Me.pnl項目.Controls.Add(Me.txtP1_準備後始末_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_移動移乗_サービス)
        Me.pnl項目.Controls.Add(Me.txtP2_移動移乗_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP3_洗身介助_サービス)
        Me.pnl項目.Controls.Add(Me.txtP3_洗身介助_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP4_洗髪_サービス)
        Me.pnl項目.Controls.Add(Me.txtP4_洗髪_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP5_清拭部分浴_サービス)
        Me.pnl項目.Controls.Add(Me.txtP5_清拭部分浴_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP6_褥瘡_サービス)
        Me.pnl項目.Controls.Add(Me.txtP6_褥瘡_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_準備後始末_希望)
        Me.pnl項目.Controls.Add(Me.txtP1_準備後始末_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_移動移乗_希望)
        Me.pnl項目.Controls.Add(Me.txtP2_移動移乗_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP3_洗身介助_希望)
        Me.pnl項目.Controls.Add(Me.txtP3_洗身介助_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP4_洗髪_希望)
        Me.pnl項目.Controls.Add(Me.txtP4_洗髪_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP5_清拭部分浴_希望)
        Me.pnl項目.Controls.Add(Me.txtP5_清拭部分浴_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP6_褥瘡_希望)
        Me.pnl項目.Controls.Add(Me.txtP6_褥瘡_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtP1_準備後始末_要援助)
        Me.pnl項目.Controls.Add(Me.txtP1_準備後始末_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtP2_移動移乗_要援助)
        Me.pnl項目.Controls.Add(Me.txtP2_移動移乗_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtP3_洗身介助_要援助)
        Me.pnl項目.Controls.Add(Me.txtP3_洗身介助_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtP4_洗髪_要援助)
        Me.pnl項目.Controls.Add(Me.txtP4_洗髪_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtP5_清拭部分浴_要援助)
        Me.pnl項目.Controls.Add(Me.txtP5_清拭部分浴_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtP6_褥瘡_要援助)
        Me.pnl項目.Controls.Add(Me.txtP6_褥瘡_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_体位変換)
        Me.pnl項目.Controls.Add(Me.txt特記_体位変換)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_入浴)
        Me.pnl項目.Controls.Add(Me.txt特記_入浴)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_コミュニケーション)
        Me.pnl項目.Controls.Add(Me.txt特記_コミュニケーション)
        Me.pnl項目.Controls.Add(Me.lbltxt移乗移動介助_現状)
        Me.pnl項目.Controls.Add(Me.txt移乗移動介助_現状)
        Me.pnl項目.Controls.Add(Me.lbltxt移乗移動介助_計画)
        Me.pnl項目.Controls.Add(Me.txt移乗移動介助_計画)
        Me.pnl項目.Controls.Add(Me.lbltxt洗身介助_現状)
        Me.pnl項目.Controls.Add(Me.txt洗身介助_現状)
        Me.pnl項目.Controls.Add(Me.lbltxt洗身介助_計画)
        Me.pnl項目.Controls.Add(Me.txt洗身介助_計画)
        Me.pnl項目.Controls.Add(Me.chk視聴覚_眼鏡)
        Me.pnl項目.Controls.Add(Me.chk視聴覚_コンタクト使用)
        Me.pnl項目.Controls.Add(Me.chk視聴覚_補聴器使用)
        Me.pnl項目.Controls.Add(Me.lbltxt電話)
        Me.pnl項目.Controls.Add(Me.txt電話)
        Me.pnl項目.Controls.Add(Me.lbltxt言語障害)
        Me.pnl項目.Controls.Add(Me.txt言語障害)
        Me.pnl項目.Controls.Add(Me.lbltxt言語障害_内容)
        Me.pnl項目.Controls.Add(Me.txt言語障害_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt支援機器の使用)
        Me.pnl項目.Controls.Add(Me.txt支援機器の使用)
        Me.pnl項目.Controls.Add(Me.lbltxt支援機器_内容)
        Me.pnl項目.Controls.Add(Me.txt支援機器_内容)
        Me.pnl項目.Controls.Add(Me.chk関節の動き1_ない)
        Me.pnl項目.Controls.Add(Me.chk関節の動き2_肩関節)
        Me.pnl項目.Controls.Add(Me.chk関節の動き3_肘関節)
        Me.pnl項目.Controls.Add(Me.chk関節の動き4_股関節)
        Me.pnl項目.Controls.Add(Me.chk関節の動き5_膝関節)
        Me.pnl項目.Controls.Add(Me.chk関節の動き6_足関節)
        Me.pnl項目.Controls.Add(Me.chk関節の動き7_その他)
        Me.Name = "fガイドラインN0601_基本動作"
        Me.Text = "基本動作"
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
    Friend WithEvents txtP1_体位変換_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_体位変換_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP1_体位変換_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_体位変換_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP1_体位変換_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_体位変換_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP1_体位変換_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_体位変換_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtP2_起居介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_起居介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP2_起居介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_起居介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP2_起居介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_起居介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP2_起居介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_起居介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtリハビリの必要性 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtリハビリの必要性 As System.Windows.Forms.Label
    Friend WithEvents txtP1_準備後始末_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_準備後始末_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP2_移動移乗_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_移動移乗_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP3_洗身介助_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP3_洗身介助_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP4_洗髪_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP4_洗髪_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP5_清拭部分浴_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP5_清拭部分浴_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP6_褥瘡_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP6_褥瘡_家族 As System.Windows.Forms.Label
    Friend WithEvents txtP1_準備後始末_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_準備後始末_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP2_移動移乗_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_移動移乗_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP3_洗身介助_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP3_洗身介助_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP4_洗髪_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP4_洗髪_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP5_清拭部分浴_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP5_清拭部分浴_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP6_褥瘡_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP6_褥瘡_サービス As System.Windows.Forms.Label
    Friend WithEvents txtP1_準備後始末_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_準備後始末_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP2_移動移乗_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_移動移乗_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP3_洗身介助_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP3_洗身介助_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP4_洗髪_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP4_洗髪_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP5_清拭部分浴_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP5_清拭部分浴_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP6_褥瘡_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP6_褥瘡_希望 As System.Windows.Forms.Label
    Friend WithEvents txtP1_準備後始末_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP1_準備後始末_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtP2_移動移乗_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP2_移動移乗_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtP3_洗身介助_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP3_洗身介助_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtP4_洗髪_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP4_洗髪_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtP5_清拭部分浴_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP5_清拭部分浴_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtP6_褥瘡_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtP6_褥瘡_要援助 As System.Windows.Forms.Label
    Friend WithEvents txt特記_体位変換 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_体位変換 As System.Windows.Forms.Label
    Friend WithEvents txt特記_入浴 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_入浴 As System.Windows.Forms.Label
    Friend WithEvents txt特記_コミュニケーション As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_コミュニケーション As System.Windows.Forms.Label
    Friend WithEvents txt移乗移動介助_現状 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt移乗移動介助_現状 As System.Windows.Forms.Label
    Friend WithEvents txt移乗移動介助_計画 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt移乗移動介助_計画 As System.Windows.Forms.Label
    Friend WithEvents txt洗身介助_現状 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt洗身介助_現状 As System.Windows.Forms.Label
    Friend WithEvents txt洗身介助_計画 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt洗身介助_計画 As System.Windows.Forms.Label
    Friend WithEvents chk視聴覚_眼鏡 As System.Windows.Forms.CheckBox
    Friend WithEvents chk視聴覚_コンタクト使用 As System.Windows.Forms.CheckBox
    Friend WithEvents chk視聴覚_補聴器使用 As System.Windows.Forms.CheckBox
    Friend WithEvents txt電話 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt電話 As System.Windows.Forms.Label
    Friend WithEvents txt言語障害 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt言語障害 As System.Windows.Forms.Label
    Friend WithEvents txt言語障害_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt言語障害_内容 As System.Windows.Forms.Label
    Friend WithEvents txt支援機器の使用 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt支援機器の使用 As System.Windows.Forms.Label
    Friend WithEvents txt支援機器_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt支援機器_内容 As System.Windows.Forms.Label
    Friend WithEvents chk関節の動き1_ない As System.Windows.Forms.CheckBox
    Friend WithEvents chk関節の動き2_肩関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chk関節の動き3_肘関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chk関節の動き4_股関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chk関節の動き5_膝関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chk関節の動き6_足関節 As System.Windows.Forms.CheckBox
    Friend WithEvents chk関節の動き7_その他 As System.Windows.Forms.CheckBox
End Class
