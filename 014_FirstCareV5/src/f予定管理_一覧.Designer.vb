<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予定管理_一覧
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
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grp検索条件 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb作成状態 = New System.Windows.Forms.ComboBox()
        Me.zBase担当者指定 = New System.Windows.Forms.Panel()
        Me.lbl担当者_支援事業者 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.btn利用提供票別表印刷 = New System.Windows.Forms.Button()
        Me.btn利用者管理表印刷 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lbl超過分 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lbl国保請求 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lbl予定分 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl合計 = New System.Windows.Forms.Label()
        Me.lblTotal利用単位数 = New System.Windows.Forms.Label()
        Me.lblTotal給付単位数 = New System.Windows.Forms.Label()
        Me.lblTotal自費単位数 = New System.Windows.Forms.Label()
        Me.zBaseサービス種類 = New System.Windows.Forms.Panel()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.lblコメント = New System.Windows.Forms.Label()
        Me.btn前月からの一括複写 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.grpNetFax = New System.Windows.Forms.GroupBox()
        Me.btn提供票別表FAX送信 = New FirstCareV5.MyPictureボタン()
        Me.btnFAX送信履歴 = New FirstCareV5.MyPictureボタン()
        Me.chk当月分なし = New System.Windows.Forms.CheckBox()
        Me.MyBtn介護と医療 = New FirstCareV5.MyComboButton()
        Me.My予定管理_提供モード_一覧PageButton1 = New FirstCareV5.My予定管理_提供モード_一覧PageButton()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.btnアサインProアップロード = New System.Windows.Forms.Button()
        Me.btnアサインPro利用者_各種登録情報アップロード = New System.Windows.Forms.Button()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp検索条件.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.zBase担当者指定.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.zBaseサービス種類.SuspendLayout()
        Me.grpNetFax.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.タイトル_4月間スケジュール_作成状況一覧
        Me.PictureBox2.Location = New System.Drawing.Point(39, 61)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(400, 36)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 307
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_3_プラン
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 306
        Me.PictureBox1.TabStop = False
        '
        'grp検索条件
        '
        Me.grp検索条件.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp検索条件.Controls.Add(Me.Panel3)
        Me.grp検索条件.Controls.Add(Me.zBase担当者指定)
        Me.grp検索条件.Controls.Add(Me.Label1)
        Me.grp検索条件.Controls.Add(Me.cmb対象年月)
        Me.grp検索条件.Controls.Add(Me.MyBtn予防)
        Me.grp検索条件.Controls.Add(Me.MyBtn居宅)
        Me.grp検索条件.Controls.Add(Me.MySelectYomi1)
        Me.grp検索条件.Location = New System.Drawing.Point(23, 102)
        Me.grp検索条件.Name = "grp検索条件"
        Me.grp検索条件.Size = New System.Drawing.Size(718, 65)
        Me.grp検索条件.TabIndex = 361
        Me.grp検索条件.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.cmb作成状態)
        Me.Panel3.Location = New System.Drawing.Point(11, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(156, 25)
        Me.Panel3.TabIndex = 382
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 285
        Me.Label3.Text = "作成状態"
        '
        'cmb作成状態
        '
        Me.cmb作成状態.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成状態.FormattingEnabled = True
        Me.cmb作成状態.Location = New System.Drawing.Point(56, 2)
        Me.cmb作成状態.Name = "cmb作成状態"
        Me.cmb作成状態.Size = New System.Drawing.Size(94, 20)
        Me.cmb作成状態.TabIndex = 284
        Me.cmb作成状態.Tag = "担当者指定"
        '
        'zBase担当者指定
        '
        Me.zBase担当者指定.Controls.Add(Me.lbl担当者_支援事業者)
        Me.zBase担当者指定.Controls.Add(Me.cmb担当者)
        Me.zBase担当者指定.Location = New System.Drawing.Point(167, 11)
        Me.zBase担当者指定.Name = "zBase担当者指定"
        Me.zBase担当者指定.Size = New System.Drawing.Size(186, 25)
        Me.zBase担当者指定.TabIndex = 370
        '
        'lbl担当者_支援事業者
        '
        Me.lbl担当者_支援事業者.AutoSize = True
        Me.lbl担当者_支援事業者.Location = New System.Drawing.Point(1, 6)
        Me.lbl担当者_支援事業者.Name = "lbl担当者_支援事業者"
        Me.lbl担当者_支援事業者.Size = New System.Drawing.Size(65, 12)
        Me.lbl担当者_支援事業者.TabIndex = 285
        Me.lbl担当者_支援事業者.Text = "担当者指定"
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.FormattingEnabled = True
        Me.cmb担当者.Location = New System.Drawing.Point(72, 2)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(112, 20)
        Me.cmb担当者.TabIndex = 284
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
        Me.cmb対象年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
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
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.Option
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
        Me.MyBtn予防.Location = New System.Drawing.Point(649, 13)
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
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.Option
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
        Me.MyBtn居宅.Location = New System.Drawing.Point(588, 13)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn居宅.TabIndex = 363
        Me.MyBtn居宅.Tag = "居宅ボタン"
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(359, 14)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 287
        Me.MySelectYomi1.Tag = "五十音"
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(907, 139)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(72, 16)
        Me.chk無効.TabIndex = 362
        Me.chk無効.Tag = "無効"
        Me.chk無効.Text = "無効表示"
        Me.chk無効.UseVisualStyleBackColor = True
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
        'btn利用提供票別表印刷
        '
        Me.btn利用提供票別表印刷.Location = New System.Drawing.Point(635, 599)
        Me.btn利用提供票別表印刷.Name = "btn利用提供票別表印刷"
        Me.btn利用提供票別表印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn利用提供票別表印刷.TabIndex = 375
        Me.btn利用提供票別表印刷.Text = "利用／提供票・別表印刷"
        Me.btn利用提供票別表印刷.UseVisualStyleBackColor = True
        '
        'btn利用者管理表印刷
        '
        Me.btn利用者管理表印刷.Location = New System.Drawing.Point(804, 599)
        Me.btn利用者管理表印刷.Name = "btn利用者管理表印刷"
        Me.btn利用者管理表印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn利用者管理表印刷.TabIndex = 374
        Me.btn利用者管理表印刷.Text = "利用者管理表印刷"
        Me.btn利用者管理表印刷.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.lbl超過分)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.lbl国保請求)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.lbl予定分)
        Me.Panel1.Location = New System.Drawing.Point(26, 171)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 377
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 472
        Me.Label2.Text = "割"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(183, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 381
        Me.Label5.Text = "申請区分"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(369, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 12)
        Me.Label12.TabIndex = 373
        Me.Label12.Text = "担当者"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(8, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 363
        Me.Label13.Text = "利用者名"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(333, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 12)
        Me.Label14.TabIndex = 372
        Me.Label14.Text = "状態"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(105, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(77, 12)
        Me.Label15.TabIndex = 364
        Me.Label15.Text = "被保険者番号"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(239, 4)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 12)
        Me.Label17.TabIndex = 365
        Me.Label17.Text = "要介護度"
        '
        'lbl超過分
        '
        Me.lbl超過分.AutoSize = True
        Me.lbl超過分.BackColor = System.Drawing.Color.Transparent
        Me.lbl超過分.Location = New System.Drawing.Point(834, 4)
        Me.lbl超過分.Name = "lbl超過分"
        Me.lbl超過分.Size = New System.Drawing.Size(41, 12)
        Me.lbl超過分.TabIndex = 370
        Me.lbl超過分.Text = "超過分"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(474, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(85, 12)
        Me.Label19.TabIndex = 366
        Me.Label19.Text = "週月スケジュール"
        '
        'lbl国保請求
        '
        Me.lbl国保請求.AutoSize = True
        Me.lbl国保請求.BackColor = System.Drawing.Color.Transparent
        Me.lbl国保請求.Location = New System.Drawing.Point(755, 4)
        Me.lbl国保請求.Name = "lbl国保請求"
        Me.lbl国保請求.Size = New System.Drawing.Size(53, 12)
        Me.lbl国保請求.TabIndex = 369
        Me.lbl国保請求.Text = "国保請求"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(581, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(95, 12)
        Me.Label22.TabIndex = 367
        Me.Label22.Text = "確定・再確定日時"
        '
        'lbl予定分
        '
        Me.lbl予定分.AutoSize = True
        Me.lbl予定分.BackColor = System.Drawing.Color.Transparent
        Me.lbl予定分.Location = New System.Drawing.Point(705, 4)
        Me.lbl予定分.Name = "lbl予定分"
        Me.lbl予定分.Size = New System.Drawing.Size(41, 12)
        Me.lbl予定分.TabIndex = 368
        Me.lbl予定分.Text = "予定分"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lbl合計)
        Me.Panel2.Controls.Add(Me.lblTotal利用単位数)
        Me.Panel2.Controls.Add(Me.lblTotal給付単位数)
        Me.Panel2.Controls.Add(Me.lblTotal自費単位数)
        Me.Panel2.Controls.Add(Me.lbl表示件数)
        Me.Panel2.Location = New System.Drawing.Point(26, 548)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(949, 22)
        Me.Panel2.TabIndex = 378
        '
        'lbl合計
        '
        Me.lbl合計.Location = New System.Drawing.Point(591, 2)
        Me.lbl合計.Name = "lbl合計"
        Me.lbl合計.Size = New System.Drawing.Size(60, 12)
        Me.lbl合計.TabIndex = 294
        Me.lbl合計.Text = "合 計："
        Me.lbl合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl合計.Visible = False
        '
        'lblTotal利用単位数
        '
        Me.lblTotal利用単位数.Location = New System.Drawing.Point(685, 2)
        Me.lblTotal利用単位数.Name = "lblTotal利用単位数"
        Me.lblTotal利用単位数.Size = New System.Drawing.Size(60, 12)
        Me.lblTotal利用単位数.TabIndex = 291
        Me.lblTotal利用単位数.Text = "99,999,999"
        Me.lblTotal利用単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal利用単位数.Visible = False
        '
        'lblTotal給付単位数
        '
        Me.lblTotal給付単位数.Location = New System.Drawing.Point(747, 2)
        Me.lblTotal給付単位数.Name = "lblTotal給付単位数"
        Me.lblTotal給付単位数.Size = New System.Drawing.Size(60, 12)
        Me.lblTotal給付単位数.TabIndex = 292
        Me.lblTotal給付単位数.Text = "99,999,999"
        Me.lblTotal給付単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal給付単位数.Visible = False
        '
        'lblTotal自費単位数
        '
        Me.lblTotal自費単位数.Location = New System.Drawing.Point(813, 2)
        Me.lblTotal自費単位数.Name = "lblTotal自費単位数"
        Me.lblTotal自費単位数.Size = New System.Drawing.Size(60, 12)
        Me.lblTotal自費単位数.TabIndex = 293
        Me.lblTotal自費単位数.Text = "99,999,999"
        Me.lblTotal自費単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal自費単位数.Visible = False
        '
        'zBaseサービス種類
        '
        Me.zBaseサービス種類.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.zBaseサービス種類.Controls.Add(Me.Myサービス種類ボタン1)
        Me.zBaseサービス種類.Location = New System.Drawing.Point(750, 69)
        Me.zBaseサービス種類.Name = "zBaseサービス種類"
        Me.zBaseサービス種類.Size = New System.Drawing.Size(230, 60)
        Me.zBaseサービス種類.TabIndex = 563
        Me.zBaseサービス種類.Visible = False
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1._Is小規模系エディション_通常のサービス種別ボタンは非表示とする = False
        Me.Myサービス種類ボタン1._Is提供モード_デイスケジュール = False
        Me.Myサービス種類ボタン1._Is提供モード_保険外サービスボタンは非表示とする = False
        Me.Myサービス種類ボタン1._Is提供モード_加減算設定画面 = False
        Me.Myサービス種類ボタン1._Is提供モード_担当職員管理 = False
        Me.Myサービス種類ボタン1._選択済み_サービス種類 = CType(0, Long)
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(0, 0)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(230, 86)
        Me.Myサービス種類ボタン1.TabIndex = 572
        '
        'lblコメント
        '
        Me.lblコメント.AutoSize = True
        Me.lblコメント.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lblコメント.Location = New System.Drawing.Point(39, 579)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(601, 12)
        Me.lblコメント.TabIndex = 564
        Me.lblコメント.Text = "※被保険者証で自社の居宅介護支援事業所が設定されている場合、スケジュールの作成は【居宅支援モード】側で行います。"
        '
        'btn前月からの一括複写
        '
        Me.btn前月からの一括複写.Location = New System.Drawing.Point(27, 599)
        Me.btn前月からの一括複写.Name = "btn前月からの一括複写"
        Me.btn前月からの一括複写.Size = New System.Drawing.Size(163, 33)
        Me.btn前月からの一括複写.TabIndex = 567
        Me.btn前月からの一括複写.Text = "前月からの一括複写"
        Me.btn前月からの一括複写.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(869, 40)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(75, 23)
        Me.btn印刷.TabIndex = 568
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'grpNetFax
        '
        Me.grpNetFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grpNetFax.Controls.Add(Me.btn提供票別表FAX送信)
        Me.grpNetFax.Controls.Add(Me.btnFAX送信履歴)
        Me.grpNetFax.Location = New System.Drawing.Point(273, 581)
        Me.grpNetFax.Name = "grpNetFax"
        Me.grpNetFax.Size = New System.Drawing.Size(351, 60)
        Me.grpNetFax.TabIndex = 571
        Me.grpNetFax.TabStop = False
        Me.grpNetFax.Text = "楽らくNetFax"
        Me.grpNetFax.Visible = False
        '
        'btn提供票別表FAX送信
        '
        Me.btn提供票別表FAX送信._MyIs時刻表示 = False
        Me.btn提供票別表FAX送信._MyIs選択状態 = False
        Me.btn提供票別表FAX送信._MyTag = Nothing
        Me.btn提供票別表FAX送信._MyToolTip = Nothing
        Me.btn提供票別表FAX送信._Myイメージ_クリック = My.Resources.Resources.NetFax_button_active
        Me.btn提供票別表FAX送信._Myイメージ_フォーカス = My.Resources.Resources.NetFax_button_hover
        Me.btn提供票別表FAX送信._Myイメージ_無効 = Nothing
        Me.btn提供票別表FAX送信._Myイメージ_通常 = My.Resources.Resources.NetFax_button_normal
        Me.btn提供票別表FAX送信._Myイメージ_選択 = My.Resources.Resources.NetFax_button_visited
        Me.btn提供票別表FAX送信._Myキャプション_クリック色 = System.Drawing.Color.White
        Me.btn提供票別表FAX送信._Myキャプション_フォーカス色 = System.Drawing.Color.Black
        Me.btn提供票別表FAX送信._Myキャプション_フォントサイズ = 9
        Me.btn提供票別表FAX送信._Myキャプション_フォント名 = "ＭＳ Ｐゴシック"
        Me.btn提供票別表FAX送信._Myキャプション_微調整_x座標 = 0
        Me.btn提供票別表FAX送信._Myキャプション_微調整_y座標 = 0
        Me.btn提供票別表FAX送信._Myキャプション_無効色 = System.Drawing.Color.Gray
        Me.btn提供票別表FAX送信._Myキャプション_通常色 = System.Drawing.Color.Black
        Me.btn提供票別表FAX送信._Myキャプション_選択色 = System.Drawing.Color.Black
        Me.btn提供票別表FAX送信._Myボタンタイプ = FCLib.en.ButtonType.button
        Me.btn提供票別表FAX送信._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.btn提供票別表FAX送信._My文字列 = "提供票・別表FAX送信"
        Me.btn提供票別表FAX送信.Location = New System.Drawing.Point(181, 18)
        Me.btn提供票別表FAX送信.Name = "btn提供票別表FAX送信"
        Me.btn提供票別表FAX送信.Size = New System.Drawing.Size(160, 32)
        Me.btn提供票別表FAX送信.TabIndex = 1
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
        Me.btnFAX送信履歴._Myボタンタイプ = FCLib.en.ButtonType.button
        Me.btnFAX送信履歴._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.btnFAX送信履歴._My文字列 = "FAX送信履歴"
        Me.btnFAX送信履歴.Location = New System.Drawing.Point(11, 18)
        Me.btnFAX送信履歴.Name = "btnFAX送信履歴"
        Me.btnFAX送信履歴.Size = New System.Drawing.Size(160, 32)
        Me.btnFAX送信履歴.TabIndex = 0
        '
        'chk当月分なし
        '
        Me.chk当月分なし.AutoSize = True
        Me.chk当月分なし.Location = New System.Drawing.Point(825, 133)
        Me.chk当月分なし.Name = "chk当月分なし"
        Me.chk当月分なし.Size = New System.Drawing.Size(79, 28)
        Me.chk当月分なし.TabIndex = 574
        Me.chk当月分なし.Tag = ""
        Me.chk当月分なし.Text = "当月分なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  表示"
        Me.chk当月分なし.UseVisualStyleBackColor = True
        '
        'MyBtn介護と医療
        '
        Me.MyBtn介護と医療._MyIsクリックのトグル条件に非選択状態あり = False
        Me.MyBtn介護と医療._MyIs非選択状態なし = False
        Me.MyBtn介護と医療._MyTag = ""
        Me.MyBtn介護と医療._Myツールチップ = ""
        Me.MyBtn介護と医療._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.MyBtn介護と医療._Myフォーカス_明影色 = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(108, Byte), Integer))
        Me.MyBtn介護と医療._Myフォーカス_暗影色 = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(108, Byte), Integer))
        Me.MyBtn介護と医療._Myフォーカス_表面色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.MyBtn介護と医療._My指定の文字列で文字色を変更するSelectedIndex = 9999
        Me.MyBtn介護と医療._My指定の文字列で文字色を変更する文字色 = System.Drawing.Color.Empty
        Me.MyBtn介護と医療._My選択時_文字色 = System.Drawing.Color.White
        Me.MyBtn介護と医療._My選択時_明影色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn介護と医療._My選択時_暗影色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn介護と医療._My選択時_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MyBtn介護と医療._My非選択_文字色 = System.Drawing.Color.Black
        Me.MyBtn介護と医療._My非選択_明影色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.MyBtn介護と医療._My非選択_暗影色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.MyBtn介護と医療._My非選択_表面色 = System.Drawing.Color.White
        Me.MyBtn介護と医療._My非選択時_文字列 = "介護と医療"
        Me.MyBtn介護と医療._My非選択状態から始めてクリックされたときのデフォルト値 = Nothing
        Me.MyBtn介護と医療.Is直接値入力あり = False
        Me.MyBtn介護と医療.Items = Nothing
        Me.MyBtn介護と医療.Location = New System.Drawing.Point(747, 139)
        Me.MyBtn介護と医療.Name = "MyBtn介護と医療"
        Me.MyBtn介護と医療.SelectedIndex = -1
        Me.MyBtn介護と医療.SelectedItem = Nothing
        Me.MyBtn介護と医療.Size = New System.Drawing.Size(47, 16)
        Me.MyBtn介護と医療.TabIndex = 381
        Me.MyBtn介護と医療.直接値入力_単位 = Nothing
        '
        'My予定管理_提供モード_一覧PageButton1
        '
        Me.My予定管理_提供モード_一覧PageButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My予定管理_提供モード_一覧PageButton1.Location = New System.Drawing.Point(457, 55)
        Me.My予定管理_提供モード_一覧PageButton1.Name = "My予定管理_提供モード_一覧PageButton1"
        Me.My予定管理_提供モード_一覧PageButton1.Size = New System.Drawing.Size(287, 51)
        Me.My予定管理_提供モード_一覧PageButton1.TabIndex = 565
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
        Me.My一覧SelectList1.TabIndex = 362
        '
        'btnアサインProアップロード
        '
        Me.btnアサインProアップロード.Location = New System.Drawing.Point(635, 569)
        Me.btnアサインProアップロード.Name = "btnアサインProアップロード"
        Me.btnアサインProアップロード.Size = New System.Drawing.Size(163, 33)
        Me.btnアサインProアップロード.TabIndex = 573
        Me.btnアサインProアップロード.Text = "アサインPro 予定情報アップロード"
        Me.btnアサインProアップロード.UseVisualStyleBackColor = True
        '
        'btnアサインPro利用者_各種登録情報アップロード
        '
        Me.btnアサインPro利用者_各種登録情報アップロード.Location = New System.Drawing.Point(804, 567)
        Me.btnアサインPro利用者_各種登録情報アップロード.Name = "btnアサインPro利用者_各種登録情報アップロード"
        Me.btnアサインPro利用者_各種登録情報アップロード.Size = New System.Drawing.Size(163, 35)
        Me.btnアサインPro利用者_各種登録情報アップロード.TabIndex = 575
        Me.btnアサインPro利用者_各種登録情報アップロード.Text = "アサインPro 利用者情報・" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "各種登録情報アップロード"
        Me.btnアサインPro利用者_各種登録情報アップロード.UseVisualStyleBackColor = True
        '
        'f予定管理_一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btnアサインPro利用者_各種登録情報アップロード)
        Me.Controls.Add(Me.chk当月分なし)
        Me.Controls.Add(Me.btnアサインProアップロード)
        Me.Controls.Add(Me.MyBtn介護と医療)
        Me.Controls.Add(Me.grpNetFax)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn前月からの一括複写)
        Me.Controls.Add(Me.My予定管理_提供モード_一覧PageButton1)
        Me.Controls.Add(Me.chk無効)
        Me.Controls.Add(Me.lblコメント)
        Me.Controls.Add(Me.zBaseサービス種類)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btn利用提供票別表印刷)
        Me.Controls.Add(Me.btn利用者管理表印刷)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.grp検索条件)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予定管理_一覧"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "f月間ケア計画_一覧"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp検索条件.ResumeLayout(False)
        Me.grp検索条件.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.zBase担当者指定.ResumeLayout(False)
        Me.zBase担当者指定.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.zBaseサービス種類.ResumeLayout(False)
        Me.grpNetFax.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents grp検索条件 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents btn利用提供票別表印刷 As System.Windows.Forms.Button
    Friend WithEvents btn利用者管理表印刷 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lbl超過分 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lbl国保請求 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lbl予定分 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents zBaseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents zBase担当者指定 As System.Windows.Forms.Panel
    Friend WithEvents lbl担当者_支援事業者 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents My予定管理_提供モード_一覧PageButton1 As FirstCareV5.My予定管理_提供モード_一覧PageButton
    Friend WithEvents btn前月からの一括複写 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents grpNetFax As System.Windows.Forms.GroupBox
    Friend WithEvents btn提供票別表FAX送信 As FirstCareV5.MyPictureボタン
    Friend WithEvents btnFAX送信履歴 As FirstCareV5.MyPictureボタン
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnアサインProアップロード As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents cmb作成状態 As ComboBox
    Friend WithEvents MyBtn介護と医療 As MyComboButton
    Friend WithEvents chk当月分なし As CheckBox
    Friend WithEvents lbl合計 As Label
    Friend WithEvents lblTotal利用単位数 As Label
    Friend WithEvents lblTotal給付単位数 As Label
    Friend WithEvents lblTotal自費単位数 As Label
    Friend WithEvents btnアサインPro利用者_各種登録情報アップロード As Button
End Class
