<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_総合事業単価設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.氏名ラベル = New System.Windows.Forms.Label()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.lbl保険者番号 = New System.Windows.Forms.Label()
        Me.pic氏名 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmb地域区分 = New System.Windows.Forms.ComboBox()
        Me.lblA2 = New System.Windows.Forms.Label()
        Me.lblA6 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.cmb適用開始年月 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radioA2_10 = New System.Windows.Forms.RadioButton()
        Me.radioA2_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.radioA6_10 = New System.Windows.Forms.RadioButton()
        Me.radioA6_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.radioAF_10 = New System.Windows.Forms.RadioButton()
        Me.radioAF_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.pnl画面切替 = New System.Windows.Forms.Panel()
        Me.btnサービスコード画面へ = New FirstCareV5.MyButton()
        Me.btn単価設定画面へ = New FirstCareV5.MyButton()
        Me.date適用開始年月 = New FirstCareV5.MyDate()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlサービス種類別設定 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.radioA8_10 = New System.Windows.Forms.RadioButton()
        Me.radioA8_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.radioA7_10 = New System.Windows.Forms.RadioButton()
        Me.radioA7_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.lblA8 = New System.Windows.Forms.Label()
        Me.lblA7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.radioA4_10 = New System.Windows.Forms.RadioButton()
        Me.radioA4_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.radioA3_10 = New System.Windows.Forms.RadioButton()
        Me.radioA3_地域区分単価 = New System.Windows.Forms.RadioButton()
        Me.lblA4 = New System.Windows.Forms.Label()
        Me.lblA3 = New System.Windows.Forms.Label()
        Me.btn市町村独自加算設定へ = New FirstCareV5.MyButton()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnl画面切替.SuspendLayout()
        Me.pnlサービス種類別設定.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        '氏名ラベル
        '
        Me.氏名ラベル.AutoSize = True
        Me.氏名ラベル.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.氏名ラベル.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.氏名ラベル.Location = New System.Drawing.Point(25, 72)
        Me.氏名ラベル.Name = "氏名ラベル"
        Me.氏名ラベル.Size = New System.Drawing.Size(72, 13)
        Me.氏名ラベル.TabIndex = 122
        Me.氏名ラベル.Text = "保険者名称"
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(738, 45)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Size = New System.Drawing.Size(74, 22)
        Me.btn新規作成.TabIndex = 0
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規"
        Me.btn新規作成.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(898, 45)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(74, 22)
        Me.Button3.TabIndex = 2
        Me.Button3.Tag = "削除"
        Me.Button3.Text = "削除"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(818, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(74, 22)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = "保存"
        Me.Button2.Text = "保存"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox2.Image = Global.FirstCareV5.My.Resources.Resources.ネームプレート_8_登録
        Me.PictureBox2.Location = New System.Drawing.Point(18, 45)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(712, 57)
        Me.PictureBox2.TabIndex = 105
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.FirstCareV5.My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1018, 669)
        Me.PictureBox1.TabIndex = 204
        Me.PictureBox1.TabStop = False
        '
        'lbl名称
        '
        Me.lbl名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称.Location = New System.Drawing.Point(114, 69)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(289, 16)
        Me.lbl名称.TabIndex = 207
        Me.lbl名称.Tag = ""
        '
        'lbl保険者番号
        '
        Me.lbl保険者番号.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl保険者番号.Location = New System.Drawing.Point(115, 57)
        Me.lbl保険者番号.Name = "lbl保険者番号"
        Me.lbl保険者番号.Size = New System.Drawing.Size(285, 12)
        Me.lbl保険者番号.TabIndex = 206
        Me.lbl保険者番号.Tag = ""
        '
        'pic氏名
        '
        Me.pic氏名.Image = Global.FirstCareV5.My.Resources.Resources.名前欄_8各種登録_長
        Me.pic氏名.Location = New System.Drawing.Point(103, 51)
        Me.pic氏名.Name = "pic氏名"
        Me.pic氏名.Size = New System.Drawing.Size(309, 35)
        Me.pic氏名.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic氏名.TabIndex = 205
        Me.pic氏名.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 164)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 357
        Me.Label2.Text = "適用開始年月"
        '
        'cmb地域区分
        '
        Me.cmb地域区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb地域区分.FormattingEnabled = True
        Me.cmb地域区分.Location = New System.Drawing.Point(216, 201)
        Me.cmb地域区分.Name = "cmb地域区分"
        Me.cmb地域区分.Size = New System.Drawing.Size(171, 20)
        Me.cmb地域区分.TabIndex = 6
        Me.cmb地域区分.Tag = "地域区分,varchar,100"
        '
        'lblA2
        '
        Me.lblA2.AutoSize = True
        Me.lblA2.Location = New System.Drawing.Point(12, 16)
        Me.lblA2.Name = "lblA2"
        Me.lblA2.Size = New System.Drawing.Size(130, 12)
        Me.lblA2.TabIndex = 361
        Me.lblA2.Text = "A2：訪問型サービス(独自)"
        '
        'lblA6
        '
        Me.lblA6.AutoSize = True
        Me.lblA6.Location = New System.Drawing.Point(490, 16)
        Me.lblA6.Name = "lblA6"
        Me.lblA6.Size = New System.Drawing.Size(130, 12)
        Me.lblA6.TabIndex = 369
        Me.lblA6.Text = "A6：通所型サービス(独自)"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.Location = New System.Drawing.Point(747, 83)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(65, 12)
        Me.Label34.TabIndex = 376
        Me.Label34.Text = "適用開始日"
        '
        'cmb適用開始年月
        '
        Me.cmb適用開始年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb適用開始年月.FormattingEnabled = True
        Me.cmb適用開始年月.Location = New System.Drawing.Point(818, 80)
        Me.cmb適用開始年月.Name = "cmb適用開始年月"
        Me.cmb適用開始年月.Size = New System.Drawing.Size(155, 20)
        Me.cmb適用開始年月.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 166)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(146, 12)
        Me.Label1.TabIndex = 379
        Me.Label1.Text = "AF：介護予防ケアマネジメント"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 12)
        Me.Label3.TabIndex = 381
        Me.Label3.Text = "保険者の地域区分"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.Controls.Add(Me.radioA2_10)
        Me.Panel1.Controls.Add(Me.radioA2_地域区分単価)
        Me.Panel1.Location = New System.Drawing.Point(183, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(237, 24)
        Me.Panel1.TabIndex = 7
        '
        'radioA2_10
        '
        Me.radioA2_10.AutoSize = True
        Me.radioA2_10.Location = New System.Drawing.Point(174, 4)
        Me.radioA2_10.Name = "radioA2_10"
        Me.radioA2_10.Size = New System.Drawing.Size(61, 16)
        Me.radioA2_10.TabIndex = 384
        Me.radioA2_10.Tag = "A2_訪問型サービス独自_単価,varchar,10,2"
        Me.radioA2_10.Text = "10.00円"
        Me.radioA2_10.UseVisualStyleBackColor = True
        '
        'radioA2_地域区分単価
        '
        Me.radioA2_地域区分単価.AutoSize = True
        Me.radioA2_地域区分単価.Checked = True
        Me.radioA2_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioA2_地域区分単価.Name = "radioA2_地域区分単価"
        Me.radioA2_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioA2_地域区分単価.TabIndex = 0
        Me.radioA2_地域区分単価.TabStop = True
        Me.radioA2_地域区分単価.Tag = "A2_訪問型サービス独自_単価,varchar,10,1"
        Me.radioA2_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioA2_地域区分単価.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel6.Controls.Add(Me.radioA6_10)
        Me.Panel6.Controls.Add(Me.radioA6_地域区分単価)
        Me.Panel6.Location = New System.Drawing.Point(661, 10)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(237, 24)
        Me.Panel6.TabIndex = 8
        '
        'radioA6_10
        '
        Me.radioA6_10.AutoSize = True
        Me.radioA6_10.Location = New System.Drawing.Point(174, 4)
        Me.radioA6_10.Name = "radioA6_10"
        Me.radioA6_10.Size = New System.Drawing.Size(61, 16)
        Me.radioA6_10.TabIndex = 384
        Me.radioA6_10.Tag = "A6_通所型サービス独自_単価,varchar,10,2"
        Me.radioA6_10.Text = "10.00円"
        Me.radioA6_10.UseVisualStyleBackColor = True
        '
        'radioA6_地域区分単価
        '
        Me.radioA6_地域区分単価.AutoSize = True
        Me.radioA6_地域区分単価.Checked = True
        Me.radioA6_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioA6_地域区分単価.Name = "radioA6_地域区分単価"
        Me.radioA6_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioA6_地域区分単価.TabIndex = 383
        Me.radioA6_地域区分単価.TabStop = True
        Me.radioA6_地域区分単価.Tag = "A6_通所型サービス独自_単価,varchar,10,1"
        Me.radioA6_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioA6_地域区分単価.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel7.Controls.Add(Me.radioAF_10)
        Me.Panel7.Controls.Add(Me.radioAF_地域区分単価)
        Me.Panel7.Location = New System.Drawing.Point(183, 160)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(237, 24)
        Me.Panel7.TabIndex = 9
        '
        'radioAF_10
        '
        Me.radioAF_10.AutoSize = True
        Me.radioAF_10.Location = New System.Drawing.Point(174, 4)
        Me.radioAF_10.Name = "radioAF_10"
        Me.radioAF_10.Size = New System.Drawing.Size(61, 16)
        Me.radioAF_10.TabIndex = 384
        Me.radioAF_10.Tag = "AF_介護予防ケアマネジメント_単価,varchar,10,2"
        Me.radioAF_10.Text = "10.00円"
        Me.radioAF_10.UseVisualStyleBackColor = True
        '
        'radioAF_地域区分単価
        '
        Me.radioAF_地域区分単価.AutoSize = True
        Me.radioAF_地域区分単価.Checked = True
        Me.radioAF_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioAF_地域区分単価.Name = "radioAF_地域区分単価"
        Me.radioAF_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioAF_地域区分単価.TabIndex = 383
        Me.radioAF_地域区分単価.TabStop = True
        Me.radioAF_地域区分単価.Tag = "AF_介護予防ケアマネジメント_単価,varchar,10,1"
        Me.radioAF_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioAF_地域区分単価.UseVisualStyleBackColor = True
        '
        'pnl画面切替
        '
        Me.pnl画面切替.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnl画面切替.Controls.Add(Me.btn市町村独自加算設定へ)
        Me.pnl画面切替.Controls.Add(Me.btnサービスコード画面へ)
        Me.pnl画面切替.Controls.Add(Me.btn単価設定画面へ)
        Me.pnl画面切替.Location = New System.Drawing.Point(18, 104)
        Me.pnl画面切替.Name = "pnl画面切替"
        Me.pnl画面切替.Size = New System.Drawing.Size(424, 29)
        Me.pnl画面切替.TabIndex = 4
        '
        'btnサービスコード画面へ
        '
        Me.btnサービスコード画面へ._MyIs選択中ダブルクリック不可 = True
        Me.btnサービスコード画面へ._MyIs選択状態 = False
        Me.btnサービスコード画面へ._Myツールチップ = ""
        Me.btnサービスコード画面へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービスコード画面へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btnサービスコード画面へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._Myボタンタイプ = FCLib.en.ButtonType.オン_オフタイプ
        Me.btnサービスコード画面へ._My文字列 = "サービスコード"
        Me.btnサービスコード画面へ._My文字列フォント = Nothing
        Me.btnサービスコード画面へ._My文字表示位置 = FCLib.en.文字列表示位置.上段_左詰
        Me.btnサービスコード画面へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービスコード画面へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btnサービスコード画面へ._My無効_表面色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btnサービスコード画面へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btnサービスコード画面へ._My通常_表面色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btnサービスコード画面へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnサービスコード画面へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btnサービスコード画面へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnサービスコード画面へ.Enabled = False
        Me.btnサービスコード画面へ.Location = New System.Drawing.Point(1, 1)
        Me.btnサービスコード画面へ.Name = "btnサービスコード画面へ"
        Me.btnサービスコード画面へ.Size = New System.Drawing.Size(117, 26)
        Me.btnサービスコード画面へ.TabIndex = 0
        '
        'btn単価設定画面へ
        '
        Me.btn単価設定画面へ._MyIs選択中ダブルクリック不可 = True
        Me.btn単価設定画面へ._MyIs選択状態 = True
        Me.btn単価設定画面へ._Myツールチップ = ""
        Me.btn単価設定画面へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn単価設定画面へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._Myボタンタイプ = FCLib.en.ButtonType.オン_オフタイプ
        Me.btn単価設定画面へ._My文字列 = "単価設定"
        Me.btn単価設定画面へ._My文字列フォント = Nothing
        Me.btn単価設定画面へ._My文字表示位置 = FCLib.en.文字列表示位置.上段_左詰
        Me.btn単価設定画面へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn単価設定画面へ._My無効_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn単価設定画面へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn単価設定画面へ._My通常_表面色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn単価設定画面へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn単価設定画面へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn単価設定画面へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn単価設定画面へ.Location = New System.Drawing.Point(143, 1)
        Me.btn単価設定画面へ.Name = "btn単価設定画面へ"
        Me.btn単価設定画面へ.Size = New System.Drawing.Size(117, 26)
        Me.btn単価設定画面へ.TabIndex = 1
        '
        'date適用開始年月
        '
        Me.date適用開始年月._MyIsReadOnly = False
        Me.date適用開始年月._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date適用開始年月._MyIsボタン表示 = True
        Me.date適用開始年月._My日付 = New Date(0)
        Me.date適用開始年月.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.date適用開始年月.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date適用開始年月.Location = New System.Drawing.Point(216, 161)
        Me.date適用開始年月.Name = "date適用開始年月"
        Me.date適用開始年月.Size = New System.Drawing.Size(126, 19)
        Me.date適用開始年月.TabIndex = 5
        Me.date適用開始年月.Tag = "適用開始年月,datetime"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "サービス種類"
        Me.DataGridViewTextBoxColumn1.HeaderText = "サービス種類"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 200
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "適用開始年月"
        Me.DataGridViewTextBoxColumn2.HeaderText = "適用開始年月"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 110
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "地域区分"
        Me.DataGridViewTextBoxColumn3.HeaderText = "地域区分"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 110
        '
        'pnlサービス種類別設定
        '
        Me.pnlサービス種類別設定.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel4)
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel5)
        Me.pnlサービス種類別設定.Controls.Add(Me.lblA8)
        Me.pnlサービス種類別設定.Controls.Add(Me.lblA7)
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel3)
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel2)
        Me.pnlサービス種類別設定.Controls.Add(Me.lblA4)
        Me.pnlサービス種類別設定.Controls.Add(Me.lblA3)
        Me.pnlサービス種類別設定.Controls.Add(Me.lblA2)
        Me.pnlサービス種類別設定.Controls.Add(Me.lblA6)
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel7)
        Me.pnlサービス種類別設定.Controls.Add(Me.Label1)
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel6)
        Me.pnlサービス種類別設定.Controls.Add(Me.Panel1)
        Me.pnlサービス種類別設定.Location = New System.Drawing.Point(46, 244)
        Me.pnlサービス種類別設定.Name = "pnlサービス種類別設定"
        Me.pnlサービス種類別設定.Size = New System.Drawing.Size(926, 212)
        Me.pnlサービス種類別設定.TabIndex = 382
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel4.Controls.Add(Me.radioA8_10)
        Me.Panel4.Controls.Add(Me.radioA8_地域区分単価)
        Me.Panel4.Location = New System.Drawing.Point(661, 110)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(237, 24)
        Me.Panel4.TabIndex = 390
        '
        'radioA8_10
        '
        Me.radioA8_10.AutoSize = True
        Me.radioA8_10.Location = New System.Drawing.Point(174, 4)
        Me.radioA8_10.Name = "radioA8_10"
        Me.radioA8_10.Size = New System.Drawing.Size(61, 16)
        Me.radioA8_10.TabIndex = 384
        Me.radioA8_10.Tag = "A8_通所型サービス独自定額_単価,varchar,10,2"
        Me.radioA8_10.Text = "10.00円"
        Me.radioA8_10.UseVisualStyleBackColor = True
        '
        'radioA8_地域区分単価
        '
        Me.radioA8_地域区分単価.AutoSize = True
        Me.radioA8_地域区分単価.Checked = True
        Me.radioA8_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioA8_地域区分単価.Name = "radioA8_地域区分単価"
        Me.radioA8_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioA8_地域区分単価.TabIndex = 0
        Me.radioA8_地域区分単価.TabStop = True
        Me.radioA8_地域区分単価.Tag = "A8_通所型サービス独自定額_単価,varchar,10,1"
        Me.radioA8_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioA8_地域区分単価.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel5.Controls.Add(Me.radioA7_10)
        Me.Panel5.Controls.Add(Me.radioA7_地域区分単価)
        Me.Panel5.Location = New System.Drawing.Point(661, 60)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(237, 24)
        Me.Panel5.TabIndex = 389
        '
        'radioA7_10
        '
        Me.radioA7_10.AutoSize = True
        Me.radioA7_10.Location = New System.Drawing.Point(174, 4)
        Me.radioA7_10.Name = "radioA7_10"
        Me.radioA7_10.Size = New System.Drawing.Size(61, 16)
        Me.radioA7_10.TabIndex = 384
        Me.radioA7_10.Tag = "A7_通所型サービス独自定率_単価,varchar,10,2"
        Me.radioA7_10.Text = "10.00円"
        Me.radioA7_10.UseVisualStyleBackColor = True
        '
        'radioA7_地域区分単価
        '
        Me.radioA7_地域区分単価.AutoSize = True
        Me.radioA7_地域区分単価.Checked = True
        Me.radioA7_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioA7_地域区分単価.Name = "radioA7_地域区分単価"
        Me.radioA7_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioA7_地域区分単価.TabIndex = 0
        Me.radioA7_地域区分単価.TabStop = True
        Me.radioA7_地域区分単価.Tag = "A7_通所型サービス独自定率_単価,varchar,10,1"
        Me.radioA7_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioA7_地域区分単価.UseVisualStyleBackColor = True
        '
        'lblA8
        '
        Me.lblA8.AutoSize = True
        Me.lblA8.Location = New System.Drawing.Point(490, 116)
        Me.lblA8.Name = "lblA8"
        Me.lblA8.Size = New System.Drawing.Size(166, 12)
        Me.lblA8.TabIndex = 388
        Me.lblA8.Text = "A8：通所型サービス(独自／定額)"
        '
        'lblA7
        '
        Me.lblA7.AutoSize = True
        Me.lblA7.Location = New System.Drawing.Point(490, 66)
        Me.lblA7.Name = "lblA7"
        Me.lblA7.Size = New System.Drawing.Size(166, 12)
        Me.lblA7.TabIndex = 387
        Me.lblA7.Text = "A7：通所型サービス(独自／定率)"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel3.Controls.Add(Me.radioA4_10)
        Me.Panel3.Controls.Add(Me.radioA4_地域区分単価)
        Me.Panel3.Location = New System.Drawing.Point(183, 110)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(237, 24)
        Me.Panel3.TabIndex = 386
        '
        'radioA4_10
        '
        Me.radioA4_10.AutoSize = True
        Me.radioA4_10.Location = New System.Drawing.Point(174, 4)
        Me.radioA4_10.Name = "radioA4_10"
        Me.radioA4_10.Size = New System.Drawing.Size(61, 16)
        Me.radioA4_10.TabIndex = 384
        Me.radioA4_10.Tag = "A4_訪問型サービス独自定額_単価,varchar,10,2"
        Me.radioA4_10.Text = "10.00円"
        Me.radioA4_10.UseVisualStyleBackColor = True
        '
        'radioA4_地域区分単価
        '
        Me.radioA4_地域区分単価.AutoSize = True
        Me.radioA4_地域区分単価.Checked = True
        Me.radioA4_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioA4_地域区分単価.Name = "radioA4_地域区分単価"
        Me.radioA4_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioA4_地域区分単価.TabIndex = 0
        Me.radioA4_地域区分単価.TabStop = True
        Me.radioA4_地域区分単価.Tag = "A4_訪問型サービス独自定額_単価,varchar,10,1"
        Me.radioA4_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioA4_地域区分単価.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel2.Controls.Add(Me.radioA3_10)
        Me.Panel2.Controls.Add(Me.radioA3_地域区分単価)
        Me.Panel2.Location = New System.Drawing.Point(183, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(237, 24)
        Me.Panel2.TabIndex = 385
        '
        'radioA3_10
        '
        Me.radioA3_10.AutoSize = True
        Me.radioA3_10.Location = New System.Drawing.Point(174, 4)
        Me.radioA3_10.Name = "radioA3_10"
        Me.radioA3_10.Size = New System.Drawing.Size(61, 16)
        Me.radioA3_10.TabIndex = 384
        Me.radioA3_10.Tag = "A3_訪問型サービス独自定率_単価,varchar,10,2"
        Me.radioA3_10.Text = "10.00円"
        Me.radioA3_10.UseVisualStyleBackColor = True
        '
        'radioA3_地域区分単価
        '
        Me.radioA3_地域区分単価.AutoSize = True
        Me.radioA3_地域区分単価.Checked = True
        Me.radioA3_地域区分単価.Location = New System.Drawing.Point(3, 4)
        Me.radioA3_地域区分単価.Name = "radioA3_地域区分単価"
        Me.radioA3_地域区分単価.Size = New System.Drawing.Size(158, 16)
        Me.radioA3_地域区分単価.TabIndex = 0
        Me.radioA3_地域区分単価.TabStop = True
        Me.radioA3_地域区分単価.Tag = "A3_訪問型サービス独自定率_単価,varchar,10,1"
        Me.radioA3_地域区分単価.Text = "地域区分の単価 (1X.XX円)"
        Me.radioA3_地域区分単価.UseVisualStyleBackColor = True
        '
        'lblA4
        '
        Me.lblA4.AutoSize = True
        Me.lblA4.Location = New System.Drawing.Point(12, 116)
        Me.lblA4.Name = "lblA4"
        Me.lblA4.Size = New System.Drawing.Size(166, 12)
        Me.lblA4.TabIndex = 381
        Me.lblA4.Text = "A4：訪問型サービス(独自／定額)"
        '
        'lblA3
        '
        Me.lblA3.AutoSize = True
        Me.lblA3.Location = New System.Drawing.Point(12, 66)
        Me.lblA3.Name = "lblA3"
        Me.lblA3.Size = New System.Drawing.Size(166, 12)
        Me.lblA3.TabIndex = 380
        Me.lblA3.Text = "A3：訪問型サービス(独自／定率)"
        '
        'btn市町村独自加算設定へ
        '
        Me.btn市町村独自加算設定へ._MyIs選択中ダブルクリック不可 = True
        Me.btn市町村独自加算設定へ._MyIs選択状態 = False
        Me.btn市町村独自加算設定へ._Myツールチップ = ""
        Me.btn市町村独自加算設定へ._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村独自加算設定へ._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn市町村独自加算設定へ._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._Myボタンタイプ = FCLib.en.ButtonType.オン_オフタイプ
        Me.btn市町村独自加算設定へ._My文字列 = "市町村独自加算設定"
        Me.btn市町村独自加算設定へ._My文字列フォント = Nothing
        Me.btn市町村独自加算設定へ._My文字表示位置 = FCLib.en.文字列表示位置.上段_左詰
        Me.btn市町村独自加算設定へ._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村独自加算設定へ._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn市町村独自加算設定へ._My無効_表面色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn市町村独自加算設定へ._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._My通常_文字色 = System.Drawing.Color.Black
        Me.btn市町村独自加算設定へ._My通常_表面色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn市町村独自加算設定へ._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn市町村独自加算設定へ._My選択中_文字色 = System.Drawing.Color.White
        Me.btn市町村独自加算設定へ._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn市町村独自加算設定へ.Enabled = False
        Me.btn市町村独自加算設定へ.Location = New System.Drawing.Point(285, 1)
        Me.btn市町村独自加算設定へ.Name = "btn市町村独自加算設定へ"
        Me.btn市町村独自加算設定へ.Size = New System.Drawing.Size(134, 26)
        Me.btn市町村独自加算設定へ.TabIndex = 2
        '
        'f登録_総合事業単価設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 669)
        Me.Controls.Add(Me.pnlサービス種類別設定)
        Me.Controls.Add(Me.pnl画面切替)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.cmb適用開始年月)
        Me.Controls.Add(Me.cmb地域区分)
        Me.Controls.Add(Me.date適用開始年月)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl名称)
        Me.Controls.Add(Me.lbl保険者番号)
        Me.Controls.Add(Me.pic氏名)
        Me.Controls.Add(Me.btn新規作成)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.氏名ラベル)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_総合事業単価設定"
        Me.ShowInTaskbar = False
        Me.Text = "f登録_保険者画面"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.pnl画面切替.ResumeLayout(False)
        Me.pnlサービス種類別設定.ResumeLayout(False)
        Me.pnlサービス種類別設定.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents 氏名ラベル As System.Windows.Forms.Label
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
    Friend WithEvents lbl保険者番号 As System.Windows.Forms.Label
    Friend WithEvents pic氏名 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents date適用開始年月 As FirstCareV5.MyDate
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmb地域区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lblA2 As System.Windows.Forms.Label
    Friend WithEvents lblA6 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmb適用開始年月 As System.Windows.Forms.ComboBox
    Friend WithEvents btnサービスコード画面へ As FirstCareV5.MyButton
    Friend WithEvents btn単価設定画面へ As FirstCareV5.MyButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radioA2_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents radioA2_10 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents radioA6_10 As System.Windows.Forms.RadioButton
    Friend WithEvents radioA6_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents radioAF_10 As System.Windows.Forms.RadioButton
    Friend WithEvents radioAF_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl画面切替 As System.Windows.Forms.Panel
    Friend WithEvents pnlサービス種類別設定 As System.Windows.Forms.Panel
    Friend WithEvents lblA4 As System.Windows.Forms.Label
    Friend WithEvents lblA3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents radioA3_10 As System.Windows.Forms.RadioButton
    Friend WithEvents radioA3_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents radioA4_10 As System.Windows.Forms.RadioButton
    Friend WithEvents radioA4_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents radioA8_10 As System.Windows.Forms.RadioButton
    Friend WithEvents radioA8_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents radioA7_10 As System.Windows.Forms.RadioButton
    Friend WithEvents radioA7_地域区分単価 As System.Windows.Forms.RadioButton
    Friend WithEvents lblA8 As System.Windows.Forms.Label
    Friend WithEvents lblA7 As System.Windows.Forms.Label
    Friend WithEvents btn市町村独自加算設定へ As FirstCareV5.MyButton
End Class
