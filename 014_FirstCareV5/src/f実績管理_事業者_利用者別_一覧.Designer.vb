<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f実績管理_事業者_利用者別_一覧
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
        Me.btn実績データCSV出力 = New System.Windows.Forms.Button()
        Me.btn利用票確定印刷 = New System.Windows.Forms.Button()
        Me.btn特定事業所集中一覧表印刷 = New System.Windows.Forms.Button()
        Me.btnサービス計画証明書印刷 = New System.Windows.Forms.Button()
        Me.grp絞込み条件 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.lbl担当者指定 = New System.Windows.Forms.Label()
        Me.cmb事業者 = New System.Windows.Forms.ComboBox()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbl自費単位_優先 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.zBaseサービス種類 = New System.Windows.Forms.Panel()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.btn実績集計表印刷 = New System.Windows.Forms.Button()
        Me.btn事業所_利用者別一覧 = New FirstCareV5.MyButton()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.btn利用者_事業所別一覧 = New FirstCareV5.MyButton()
        Me.btn利用者別一覧 = New FirstCareV5.MyButton()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.grpNetFax = New System.Windows.Forms.GroupBox()
        Me.btn提供票FAX送信 = New FirstCareV5.MyPictureボタン()
        Me.btnFAX送信履歴 = New FirstCareV5.MyPictureボタン()
        Me.btn訪問介護実績CSV出力 = New System.Windows.Forms.Button()
        Me.grp絞込み条件.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.zBaseサービス種類.SuspendLayout()
        Me.grpNetFax.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn実績データCSV出力
        '
        Me.btn実績データCSV出力.Location = New System.Drawing.Point(789, 611)
        Me.btn実績データCSV出力.Name = "btn実績データCSV出力"
        Me.btn実績データCSV出力.Size = New System.Drawing.Size(163, 33)
        Me.btn実績データCSV出力.TabIndex = 443
        Me.btn実績データCSV出力.Text = "実績データCSV出力"
        Me.btn実績データCSV出力.UseVisualStyleBackColor = True
        '
        'btn利用票確定印刷
        '
        Me.btn利用票確定印刷.Location = New System.Drawing.Point(618, 611)
        Me.btn利用票確定印刷.Name = "btn利用票確定印刷"
        Me.btn利用票確定印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn利用票確定印刷.TabIndex = 442
        Me.btn利用票確定印刷.Text = "利用票（確定）印刷"
        Me.btn利用票確定印刷.UseVisualStyleBackColor = True
        '
        'btn特定事業所集中一覧表印刷
        '
        Me.btn特定事業所集中一覧表印刷.Location = New System.Drawing.Point(789, 576)
        Me.btn特定事業所集中一覧表印刷.Name = "btn特定事業所集中一覧表印刷"
        Me.btn特定事業所集中一覧表印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn特定事業所集中一覧表印刷.TabIndex = 441
        Me.btn特定事業所集中一覧表印刷.Text = "特定事業所集中一覧表印刷"
        Me.btn特定事業所集中一覧表印刷.UseVisualStyleBackColor = True
        '
        'btnサービス計画証明書印刷
        '
        Me.btnサービス計画証明書印刷.Location = New System.Drawing.Point(618, 576)
        Me.btnサービス計画証明書印刷.Name = "btnサービス計画証明書印刷"
        Me.btnサービス計画証明書印刷.Size = New System.Drawing.Size(163, 33)
        Me.btnサービス計画証明書印刷.TabIndex = 440
        Me.btnサービス計画証明書印刷.Text = "サービス計画証明書印刷"
        Me.btnサービス計画証明書印刷.UseVisualStyleBackColor = True
        '
        'grp絞込み条件
        '
        Me.grp絞込み条件.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp絞込み条件.Controls.Add(Me.Label3)
        Me.grp絞込み条件.Controls.Add(Me.cmb担当者)
        Me.grp絞込み条件.Controls.Add(Me.Label1)
        Me.grp絞込み条件.Controls.Add(Me.cmb対象年月)
        Me.grp絞込み条件.Controls.Add(Me.MyBtn予防)
        Me.grp絞込み条件.Controls.Add(Me.MyBtn居宅)
        Me.grp絞込み条件.Controls.Add(Me.chk無効)
        Me.grp絞込み条件.Controls.Add(Me.MySelectYomi1)
        Me.grp絞込み条件.Controls.Add(Me.lbl担当者指定)
        Me.grp絞込み条件.Controls.Add(Me.cmb事業者)
        Me.grp絞込み条件.Location = New System.Drawing.Point(23, 102)
        Me.grp絞込み条件.Name = "grp絞込み条件"
        Me.grp絞込み条件.Size = New System.Drawing.Size(949, 65)
        Me.grp絞込み条件.TabIndex = 438
        Me.grp絞込み条件.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(168, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 371
        Me.Label3.Text = "担当者指定"
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.FormattingEnabled = True
        Me.cmb担当者.Location = New System.Drawing.Point(235, 39)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(112, 20)
        Me.cmb担当者.TabIndex = 370
        Me.cmb担当者.Tag = "担当者指定"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 369
        Me.Label1.Text = "基準年月"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb対象年月.DropDownHeight = 92
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.DropDownWidth = 110
        Me.cmb対象年月.Font = New System.Drawing.Font("MS Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.IntegralHeight = False
        Me.cmb対象年月.Location = New System.Drawing.Point(67, 14)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(94, 20)
        Me.cmb対象年月.TabIndex = 368
        '
        'MyBtn予防
        '
        Me.MyBtn予防._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn予防._MyIs選択状態 = False
        Me.MyBtn予防._Myツールチップ = ""
        Me.MyBtn予防._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType._3D色なし
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防._My文字列フォント = Nothing
        Me.MyBtn予防._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.MyBtn予防._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn予防._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn予防._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn予防._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn予防._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn予防._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn予防._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn予防.Location = New System.Drawing.Point(761, 14)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn予防.TabIndex = 364
        Me.MyBtn予防.Tag = "予防ボタン"
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅._MyIs選択中ダブルクリック不可 = False
        Me.MyBtn居宅._MyIs選択状態 = False
        Me.MyBtn居宅._Myツールチップ = ""
        Me.MyBtn居宅._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType._3D色なし
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅._My文字列フォント = Nothing
        Me.MyBtn居宅._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.MyBtn居宅._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.MyBtn居宅._My無効_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn居宅._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My通常_文字色 = System.Drawing.Color.Black
        Me.MyBtn居宅._My通常_表面色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn居宅._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.MyBtn居宅._My選択中_文字色 = System.Drawing.Color.White
        Me.MyBtn居宅._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn居宅.Location = New System.Drawing.Point(700, 14)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn居宅.TabIndex = 363
        Me.MyBtn居宅.Tag = "居宅ボタン"
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(870, 18)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(72, 16)
        Me.chk無効.TabIndex = 362
        Me.chk無効.Tag = "無効"
        Me.chk無効.Text = "無効表示"
        Me.chk無効.UseVisualStyleBackColor = True
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(384, 14)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 287
        Me.MySelectYomi1.Tag = "五十音"
        '
        'lbl担当者指定
        '
        Me.lbl担当者指定.AutoSize = True
        Me.lbl担当者指定.Location = New System.Drawing.Point(168, 18)
        Me.lbl担当者指定.Name = "lbl担当者指定"
        Me.lbl担当者指定.Size = New System.Drawing.Size(65, 12)
        Me.lbl担当者指定.TabIndex = 281
        Me.lbl担当者指定.Text = "事業者指定"
        '
        'cmb事業者
        '
        Me.cmb事業者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb事業者.DropDownWidth = 530
        Me.cmb事業者.FormattingEnabled = True
        Me.cmb事業者.Location = New System.Drawing.Point(235, 13)
        Me.cmb事業者.Name = "cmb事業者"
        Me.cmb事業者.Size = New System.Drawing.Size(142, 20)
        Me.cmb事業者.TabIndex = 278
        Me.cmb事業者.Tag = ""
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.Location = New System.Drawing.Point(4, 4)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(93, 12)
        Me.lbl表示件数.TabIndex = 283
        Me.lbl表示件数.Text = "表示件数：xxx 件"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.タイトル_6スケジュール実績_作成状況一覧
        Me.PictureBox2.Location = New System.Drawing.Point(39, 61)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(400, 36)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 434
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_5_実績
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 433
        Me.PictureBox1.TabStop = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(65, 5)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 12)
        Me.Label29.TabIndex = 455
        Me.Label29.Text = "事業所番号・事業所名"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(628, 5)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(29, 12)
        Me.Label28.TabIndex = 453
        Me.Label28.Text = "実施"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(657, 5)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 12)
        Me.Label27.TabIndex = 452
        Me.Label27.Text = "種類"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(567, 5)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(53, 12)
        Me.Label25.TabIndex = 451
        Me.Label25.Text = "担当者名"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(527, 5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 450
        Me.Label10.Text = "状態"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(442, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 449
        Me.Label9.Text = "要介護度"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(279, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 448
        Me.Label7.Text = "被保険者番号"
        '
        'lbl自費単位_優先
        '
        Me.lbl自費単位_優先.AutoSize = True
        Me.lbl自費単位_優先.BackColor = System.Drawing.Color.Transparent
        Me.lbl自費単位_優先.Location = New System.Drawing.Point(803, 5)
        Me.lbl自費単位_優先.Name = "lbl自費単位_優先"
        Me.lbl自費単位_優先.Size = New System.Drawing.Size(85, 12)
        Me.lbl自費単位_優先.TabIndex = 447
        Me.lbl自費単位_優先.Text = "　超過分（優先）"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(744, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 446
        Me.Label5.Text = "国保請求"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(697, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 445
        Me.Label4.Text = "実績分"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(366, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 444
        Me.Label8.Text = "利用者名"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Location = New System.Drawing.Point(26, 548)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 456
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label27)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.lbl自費単位_優先)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Location = New System.Drawing.Point(26, 171)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(949, 22)
        Me.Panel2.TabIndex = 457
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(503, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 456
        Me.Label2.Text = "割"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(861, 4)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 12)
        Me.Label35.TabIndex = 454
        Me.Label35.Text = "給付管理(非表示中)"
        Me.Label35.Visible = False
        '
        'zBaseサービス種類
        '
        Me.zBaseサービス種類.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.zBaseサービス種類.Controls.Add(Me.Myサービス種類ボタン1)
        Me.zBaseサービス種類.Location = New System.Drawing.Point(789, 0)
        Me.zBaseサービス種類.Name = "zBaseサービス種類"
        Me.zBaseサービス種類.Size = New System.Drawing.Size(231, 59)
        Me.zBaseサービス種類.TabIndex = 465
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1._Is小規模系エディション_通常のサービス種別ボタンは非表示とする = False
        Me.Myサービス種類ボタン1._Is提供モード_デイスケジュール = False
        Me.Myサービス種類ボタン1._Is提供モード_保険外サービスボタンは非表示とする = False
        Me.Myサービス種類ボタン1._Is提供モード_加減算設定画面 = False
        Me.Myサービス種類ボタン1._Is提供モード_担当職員管理 = False
        Me.Myサービス種類ボタン1._選択済み_サービス種類 = CType(0, Byte)
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(0, 0)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(230, 57)
        Me.Myサービス種類ボタン1.TabIndex = 573
        '
        'btn実績集計表印刷
        '
        Me.btn実績集計表印刷.Location = New System.Drawing.Point(449, 576)
        Me.btn実績集計表印刷.Name = "btn実績集計表印刷"
        Me.btn実績集計表印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn実績集計表印刷.TabIndex = 466
        Me.btn実績集計表印刷.Text = "実績集計表印刷"
        Me.btn実績集計表印刷.UseVisualStyleBackColor = True
        '
        'btn事業所_利用者別一覧
        '
        Me.btn事業所_利用者別一覧._MyIs選択中ダブルクリック不可 = False
        Me.btn事業所_利用者別一覧._MyIs選択状態 = True
        Me.btn事業所_利用者別一覧._Myツールチップ = ""
        Me.btn事業所_利用者別一覧._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn事業所_利用者別一覧._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn事業所_利用者別一覧._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn事業所_利用者別一覧._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn事業所_利用者別一覧._My文字列 = "事業所／利用者別一覧"
        Me.btn事業所_利用者別一覧._My文字列フォント = Nothing
        Me.btn事業所_利用者別一覧._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn事業所_利用者別一覧._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn事業所_利用者別一覧._My無効_左上枠色 = System.Drawing.Color.Gray
        Me.btn事業所_利用者別一覧._My無効_文字色 = System.Drawing.Color.White
        Me.btn事業所_利用者別一覧._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn事業所_利用者別一覧._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn事業所_利用者別一覧._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn事業所_利用者別一覧._My通常_文字色 = System.Drawing.Color.Black
        Me.btn事業所_利用者別一覧._My通常_表面色 = System.Drawing.Color.White
        Me.btn事業所_利用者別一覧._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn事業所_利用者別一覧._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn事業所_利用者別一覧._My選択中_文字色 = System.Drawing.Color.White
        Me.btn事業所_利用者別一覧._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn事業所_利用者別一覧.Enabled = False
        Me.btn事業所_利用者別一覧.Location = New System.Drawing.Point(787, 70)
        Me.btn事業所_利用者別一覧.Name = "btn事業所_利用者別一覧"
        Me.btn事業所_利用者別一覧.Size = New System.Drawing.Size(157, 29)
        Me.btn事業所_利用者別一覧.TabIndex = 437
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1._Button_X = 0
        Me.My一覧SelectList1._CheckBox_X = 0
        Me.My一覧SelectList1._Myチェックボックスを非表示にする = False
        Me.My一覧SelectList1._My行頭Index = -1
        Me.My一覧SelectList1.List = Nothing
        Me.My一覧SelectList1.ListIndex = -1
        Me.My一覧SelectList1.Location = New System.Drawing.Point(27, 192)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.Size = New System.Drawing.Size(949, 357)
        Me.My一覧SelectList1.TabIndex = 439
        '
        'btn利用者_事業所別一覧
        '
        Me.btn利用者_事業所別一覧._MyIs選択中ダブルクリック不可 = False
        Me.btn利用者_事業所別一覧._MyIs選択状態 = False
        Me.btn利用者_事業所別一覧._Myツールチップ = ""
        Me.btn利用者_事業所別一覧._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者_事業所別一覧._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者_事業所別一覧._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者_事業所別一覧._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn利用者_事業所別一覧._My文字列 = "利用者／事業所別一覧"
        Me.btn利用者_事業所別一覧._My文字列フォント = Nothing
        Me.btn利用者_事業所別一覧._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn利用者_事業所別一覧._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者_事業所別一覧._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者_事業所別一覧._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn利用者_事業所別一覧._My無効_表面色 = System.Drawing.Color.White
        Me.btn利用者_事業所別一覧._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者_事業所別一覧._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者_事業所別一覧._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者_事業所別一覧._My通常_表面色 = System.Drawing.Color.White
        Me.btn利用者_事業所別一覧._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者_事業所別一覧._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者_事業所別一覧._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者_事業所別一覧._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者_事業所別一覧.Location = New System.Drawing.Point(624, 70)
        Me.btn利用者_事業所別一覧.Name = "btn利用者_事業所別一覧"
        Me.btn利用者_事業所別一覧.Size = New System.Drawing.Size(157, 29)
        Me.btn利用者_事業所別一覧.TabIndex = 436
        '
        'btn利用者別一覧
        '
        Me.btn利用者別一覧._MyIs選択中ダブルクリック不可 = False
        Me.btn利用者別一覧._MyIs選択状態 = False
        Me.btn利用者別一覧._Myツールチップ = ""
        Me.btn利用者別一覧._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者別一覧._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別一覧._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者別一覧._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My文字列 = "利用者別一覧"
        Me.btn利用者別一覧._My文字列フォント = Nothing
        Me.btn利用者別一覧._My文字表示位置 = FCLib.en.文字列表示位置.中央
        Me.btn利用者別一覧._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別一覧._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別一覧._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn利用者別一覧._My無効_表面色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別一覧._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別一覧._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者別一覧._My通常_表面色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別一覧._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別一覧._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者別一覧._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者別一覧.Location = New System.Drawing.Point(461, 70)
        Me.btn利用者別一覧.Name = "btn利用者別一覧"
        Me.btn利用者別一覧.Size = New System.Drawing.Size(157, 29)
        Me.btn利用者別一覧.TabIndex = 435
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(869, 40)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(75, 23)
        Me.btn印刷.TabIndex = 467
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'grpNetFax
        '
        Me.grpNetFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grpNetFax.Controls.Add(Me.btn提供票FAX送信)
        Me.grpNetFax.Controls.Add(Me.btnFAX送信履歴)
        Me.grpNetFax.Location = New System.Drawing.Point(35, 588)
        Me.grpNetFax.Name = "grpNetFax"
        Me.grpNetFax.Size = New System.Drawing.Size(351, 60)
        Me.grpNetFax.TabIndex = 572
        Me.grpNetFax.TabStop = False
        Me.grpNetFax.Text = "楽らくNetFax"
        Me.grpNetFax.Visible = False
        '
        'btn提供票FAX送信
        '
        Me.btn提供票FAX送信._MyIs時刻表示 = False
        Me.btn提供票FAX送信._MyIs選択状態 = False
        Me.btn提供票FAX送信._MyTag = Nothing
        Me.btn提供票FAX送信._MyToolTip = Nothing
        Me.btn提供票FAX送信._Myイメージ_クリック = My.Resources.Resources.NetFax_button_active
        Me.btn提供票FAX送信._Myイメージ_フォーカス = My.Resources.Resources.NetFax_button_hover
        Me.btn提供票FAX送信._Myイメージ_無効 = Nothing
        Me.btn提供票FAX送信._Myイメージ_通常 = My.Resources.Resources.NetFax_button_normal
        Me.btn提供票FAX送信._Myイメージ_選択 = My.Resources.Resources.NetFax_button_visited
        Me.btn提供票FAX送信._Myキャプション_クリック色 = System.Drawing.Color.White
        Me.btn提供票FAX送信._Myキャプション_フォーカス色 = System.Drawing.Color.Black
        Me.btn提供票FAX送信._Myキャプション_フォントサイズ = 9
        Me.btn提供票FAX送信._Myキャプション_フォント名 = "ＭＳ Ｐゴシック"
        Me.btn提供票FAX送信._Myキャプション_微調整_x座標 = 0
        Me.btn提供票FAX送信._Myキャプション_微調整_y座標 = 0
        Me.btn提供票FAX送信._Myキャプション_無効色 = System.Drawing.Color.Gray
        Me.btn提供票FAX送信._Myキャプション_通常色 = System.Drawing.Color.Black
        Me.btn提供票FAX送信._Myキャプション_選択色 = System.Drawing.Color.Black
        Me.btn提供票FAX送信._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btn提供票FAX送信._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.btn提供票FAX送信._My文字列 = "提供票（実績報告）FAX送信"
        Me.btn提供票FAX送信.Location = New System.Drawing.Point(181, 18)
        Me.btn提供票FAX送信.Name = "btn提供票FAX送信"
        Me.btn提供票FAX送信.Size = New System.Drawing.Size(160, 32)
        Me.btn提供票FAX送信.TabIndex = 1
        '
        'btnFAX送信履歴
        '
        Me.btnFAX送信履歴._MyIs時刻表示 = False
        Me.btnFAX送信履歴._MyIs選択状態 = False
        Me.btnFAX送信履歴._MyTag = Nothing
        Me.btnFAX送信履歴._MyToolTip = Nothing
        Me.btnFAX送信履歴._Myイメージ_クリック = My.Resources.Resources.NetFax_button_active
        Me.btnFAX送信履歴._Myイメージ_フォーカス = My.Resources.Resources.NetFax_button_hover
        Me.btnFAX送信履歴._Myイメージ_無効 = Nothing
        Me.btnFAX送信履歴._Myイメージ_通常 = My.Resources.Resources.NetFax_button_normal
        Me.btnFAX送信履歴._Myイメージ_選択 = My.Resources.Resources.NetFax_button_visited
        Me.btnFAX送信履歴._Myキャプション_クリック色 = System.Drawing.Color.White
        Me.btnFAX送信履歴._Myキャプション_フォーカス色 = System.Drawing.Color.Black
        Me.btnFAX送信履歴._Myキャプション_フォントサイズ = 9
        Me.btnFAX送信履歴._Myキャプション_フォント名 = "ＭＳ Ｐゴシック"
        Me.btnFAX送信履歴._Myキャプション_微調整_x座標 = 0
        Me.btnFAX送信履歴._Myキャプション_微調整_y座標 = 0
        Me.btnFAX送信履歴._Myキャプション_無効色 = System.Drawing.Color.Gray
        Me.btnFAX送信履歴._Myキャプション_通常色 = System.Drawing.Color.Black
        Me.btnFAX送信履歴._Myキャプション_選択色 = System.Drawing.Color.Black
        Me.btnFAX送信履歴._Myボタンタイプ = FCLib.en.ButtonType.ボタン
        Me.btnFAX送信履歴._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.btnFAX送信履歴._My文字列 = "FAX送信履歴"
        Me.btnFAX送信履歴.Location = New System.Drawing.Point(11, 18)
        Me.btnFAX送信履歴.Name = "btnFAX送信履歴"
        Me.btnFAX送信履歴.Size = New System.Drawing.Size(160, 32)
        Me.btnFAX送信履歴.TabIndex = 0
        '
        'btn訪問介護実績CSV出力
        '
        Me.btn訪問介護実績CSV出力.Location = New System.Drawing.Point(449, 611)
        Me.btn訪問介護実績CSV出力.Name = "btn訪問介護実績CSV出力"
        Me.btn訪問介護実績CSV出力.Size = New System.Drawing.Size(163, 33)
        Me.btn訪問介護実績CSV出力.TabIndex = 573
        Me.btn訪問介護実績CSV出力.Text = "訪問介護実績CSV出力"
        Me.btn訪問介護実績CSV出力.UseVisualStyleBackColor = True
        '
        'f実績管理_事業者_利用者別_一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn訪問介護実績CSV出力)
        Me.Controls.Add(Me.grpNetFax)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn実績集計表印刷)
        Me.Controls.Add(Me.zBaseサービス種類)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn実績データCSV出力)
        Me.Controls.Add(Me.btn利用票確定印刷)
        Me.Controls.Add(Me.btn特定事業所集中一覧表印刷)
        Me.Controls.Add(Me.btnサービス計画証明書印刷)
        Me.Controls.Add(Me.grp絞込み条件)
        Me.Controls.Add(Me.btn事業所_利用者別一覧)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.btn利用者_事業所別一覧)
        Me.Controls.Add(Me.btn利用者別一覧)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_事業者_利用者別_一覧"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fケア実績_事業者_利用者別_一覧"
        Me.grp絞込み条件.ResumeLayout(False)
        Me.grp絞込み条件.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.zBaseサービス種類.ResumeLayout(False)
        Me.grpNetFax.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn実績データCSV出力 As System.Windows.Forms.Button
    Friend WithEvents btn利用票確定印刷 As System.Windows.Forms.Button
    Friend WithEvents btn特定事業所集中一覧表印刷 As System.Windows.Forms.Button
    Friend WithEvents btnサービス計画証明書印刷 As System.Windows.Forms.Button
    Friend WithEvents grp絞込み条件 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl担当者指定 As System.Windows.Forms.Label
    Friend WithEvents cmb事業者 As System.Windows.Forms.ComboBox
    Friend WithEvents btn事業所_利用者別一覧 As FirstCareV5.MyButton
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents btn利用者_事業所別一覧 As FirstCareV5.MyButton
    Friend WithEvents btn利用者別一覧 As FirstCareV5.MyButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lbl自費単位_優先 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents zBaseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents btn実績集計表印刷 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents grpNetFax As System.Windows.Forms.GroupBox
    Friend WithEvents btn提供票FAX送信 As FirstCareV5.MyPictureボタン
    Friend WithEvents btnFAX送信履歴 As FirstCareV5.MyPictureボタン
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents btn訪問介護実績CSV出力 As System.Windows.Forms.Button
End Class
