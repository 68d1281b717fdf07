<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予定管理_提供モード_利用者_事業者別_一覧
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
        Me.grp絞込み条件 = New System.Windows.Forms.GroupBox()
        Me.chk提供票未受取のみ = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmb作成状態 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl合計 = New System.Windows.Forms.Label()
        Me.lblTotal利用単位数 = New System.Windows.Forms.Label()
        Me.lblTotal給付単位数 = New System.Windows.Forms.Label()
        Me.lblTotal自費単位数 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.zBaseサービス種類 = New System.Windows.Forms.Panel()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.My予定管理_提供モード_一覧PageButton1 = New FirstCareV5.My予定管理_提供モード_一覧PageButton()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.chk当月分なし = New System.Windows.Forms.CheckBox()
        Me.grp絞込み条件.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.zBaseサービス種類.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grp絞込み条件
        '
        Me.grp絞込み条件.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp絞込み条件.Controls.Add(Me.Panel3)
        Me.grp絞込み条件.Controls.Add(Me.Label1)
        Me.grp絞込み条件.Controls.Add(Me.cmb対象年月)
        Me.grp絞込み条件.Controls.Add(Me.MyBtn予防)
        Me.grp絞込み条件.Controls.Add(Me.MyBtn居宅)
        Me.grp絞込み条件.Controls.Add(Me.MySelectYomi1)
        Me.grp絞込み条件.Controls.Add(Me.Label3)
        Me.grp絞込み条件.Controls.Add(Me.cmb担当者)
        Me.grp絞込み条件.Location = New System.Drawing.Point(23, 102)
        Me.grp絞込み条件.Name = "grp絞込み条件"
        Me.grp絞込み条件.Size = New System.Drawing.Size(721, 65)
        Me.grp絞込み条件.TabIndex = 401
        Me.grp絞込み条件.TabStop = False
        '
        'chk提供票未受取のみ
        '
        Me.chk提供票未受取のみ.AutoSize = True
        Me.chk提供票未受取のみ.Location = New System.Drawing.Point(832, 136)
        Me.chk提供票未受取のみ.Name = "chk提供票未受取のみ"
        Me.chk提供票未受取のみ.Size = New System.Drawing.Size(67, 28)
        Me.chk提供票未受取のみ.TabIndex = 570
        Me.chk提供票未受取のみ.Tag = ""
        Me.chk提供票未受取のみ.Text = "提供票" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "受取なし"
        Me.chk提供票未受取のみ.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cmb作成状態)
        Me.Panel3.Location = New System.Drawing.Point(11, 37)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(156, 25)
        Me.Panel3.TabIndex = 385
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 285
        Me.Label5.Text = "作成状態"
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
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.Yomi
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
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.Yomi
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
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(168, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 281
        Me.Label3.Text = "支援事業者"
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.FormattingEnabled = True
        Me.cmb担当者.Location = New System.Drawing.Point(234, 14)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(112, 20)
        Me.cmb担当者.TabIndex = 278
        Me.cmb担当者.Tag = "担当者指定"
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
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(394, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 12)
        Me.Label11.TabIndex = 432
        Me.Label11.Text = "事業所番号・事業所名"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(725, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(53, 12)
        Me.Label35.TabIndex = 431
        Me.Label35.Text = "国保請求"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(590, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 12)
        Me.Label12.TabIndex = 430
        Me.Label12.Text = "提供票の受取"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(638, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 12)
        Me.Label13.TabIndex = 429
        Me.Label13.Text = "種類"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(325, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 428
        Me.Label14.Text = "担当者"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(289, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(29, 12)
        Me.Label15.TabIndex = 427
        Me.Label15.Text = "状態"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(238, 5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 12)
        Me.Label16.TabIndex = 426
        Me.Label16.Text = "要介護度"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(105, 5)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 12)
        Me.Label17.TabIndex = 425
        Me.Label17.Text = "被保険者番号"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(792, 5)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 424
        Me.Label18.Text = "超過分"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(675, 5)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 12)
        Me.Label20.TabIndex = 422
        Me.Label20.Text = "予定分"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(8, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 421
        Me.Label21.Text = "利用者名"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_3_プラン
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 396
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lbl合計)
        Me.Panel1.Controls.Add(Me.lblTotal利用単位数)
        Me.Panel1.Controls.Add(Me.lblTotal給付単位数)
        Me.Panel1.Controls.Add(Me.lblTotal自費単位数)
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Location = New System.Drawing.Point(26, 548)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 457
        '
        'lbl合計
        '
        Me.lbl合計.Location = New System.Drawing.Point(590, 3)
        Me.lbl合計.Name = "lbl合計"
        Me.lbl合計.Size = New System.Drawing.Size(60, 12)
        Me.lbl合計.TabIndex = 298
        Me.lbl合計.Text = "合 計："
        Me.lbl合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl合計.Visible = False
        '
        'lblTotal利用単位数
        '
        Me.lblTotal利用単位数.Location = New System.Drawing.Point(654, 3)
        Me.lblTotal利用単位数.Name = "lblTotal利用単位数"
        Me.lblTotal利用単位数.Size = New System.Drawing.Size(60, 12)
        Me.lblTotal利用単位数.TabIndex = 295
        Me.lblTotal利用単位数.Text = "99,999,999"
        Me.lblTotal利用単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal利用単位数.Visible = False
        '
        'lblTotal給付単位数
        '
        Me.lblTotal給付単位数.Location = New System.Drawing.Point(714, 3)
        Me.lblTotal給付単位数.Name = "lblTotal給付単位数"
        Me.lblTotal給付単位数.Size = New System.Drawing.Size(60, 12)
        Me.lblTotal給付単位数.TabIndex = 296
        Me.lblTotal給付単位数.Text = "99,999,999"
        Me.lblTotal給付単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal給付単位数.Visible = False
        '
        'lblTotal自費単位数
        '
        Me.lblTotal自費単位数.Location = New System.Drawing.Point(770, 3)
        Me.lblTotal自費単位数.Name = "lblTotal自費単位数"
        Me.lblTotal自費単位数.Size = New System.Drawing.Size(60, 12)
        Me.lblTotal自費単位数.TabIndex = 297
        Me.lblTotal自費単位数.Text = "99,999,999"
        Me.lblTotal自費単位数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotal自費単位数.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(26, 171)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(949, 22)
        Me.Panel2.TabIndex = 458
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(183, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 462
        Me.Label2.Text = "申請区分"
        '
        'zBaseサービス種類
        '
        Me.zBaseサービス種類.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.zBaseサービス種類.Controls.Add(Me.Myサービス種類ボタン1)
        Me.zBaseサービス種類.Location = New System.Drawing.Point(750, 69)
        Me.zBaseサービス種類.Name = "zBaseサービス種類"
        Me.zBaseサービス種類.Size = New System.Drawing.Size(232, 60)
        Me.zBaseサービス種類.TabIndex = 566
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1._Is小規模系エディション_通常のサービス種別ボタンは非表示とする = True
        Me.Myサービス種類ボタン1._Is提供モード_デイスケジュール = False
        Me.Myサービス種類ボタン1._Is提供モード_保険外サービスボタンは非表示とする = False
        Me.Myサービス種類ボタン1._Is提供モード_加減算設定画面 = False
        Me.Myサービス種類ボタン1._Is提供モード_担当職員管理 = False
        Me.Myサービス種類ボタン1._選択済み_サービス種類 = 0
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(0, 0)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(230, 57)
        Me.Myサービス種類ボタン1.TabIndex = 573
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.タイトル_4月間スケジュール_作成状況一覧
        Me.PictureBox3.Location = New System.Drawing.Point(39, 61)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(400, 36)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 567
        Me.PictureBox3.TabStop = False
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
        Me.My一覧SelectList1.TabIndex = 402
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(869, 40)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(75, 23)
        Me.btn印刷.TabIndex = 569
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(907, 142)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(72, 16)
        Me.chk無効.TabIndex = 571
        Me.chk無効.Tag = "無効"
        Me.chk無効.Text = "無効表示"
        Me.chk無効.UseVisualStyleBackColor = True
        '
        'chk当月分なし
        '
        Me.chk当月分なし.AutoSize = True
        Me.chk当月分なし.Location = New System.Drawing.Point(750, 136)
        Me.chk当月分なし.Name = "chk当月分なし"
        Me.chk当月分なし.Size = New System.Drawing.Size(79, 28)
        Me.chk当月分なし.TabIndex = 575
        Me.chk当月分なし.Tag = ""
        Me.chk当月分なし.Text = "当月分なし" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "  表示"
        Me.chk当月分なし.UseVisualStyleBackColor = True
        '
        'f予定管理_提供モード_利用者_事業者別_一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.chk当月分なし)
        Me.Controls.Add(Me.chk無効)
        Me.Controls.Add(Me.chk提供票未受取のみ)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.zBaseサービス種類)
        Me.Controls.Add(Me.My予定管理_提供モード_一覧PageButton1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.grp絞込み条件)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予定管理_提供モード_利用者_事業者別_一覧"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fケア実績_利用者_事業者別_一覧"
        Me.grp絞込み条件.ResumeLayout(False)
        Me.grp絞込み条件.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.zBaseサービス種類.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents grp絞込み条件 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents zBaseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents My予定管理_提供モード_一覧PageButton1 As FirstCareV5.My予定管理_提供モード_一覧PageButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents chk提供票未受取のみ As System.Windows.Forms.CheckBox
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb作成状態 As System.Windows.Forms.ComboBox
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents chk当月分なし As System.Windows.Forms.CheckBox
    Friend WithEvents lbl合計 As System.Windows.Forms.Label
    Friend WithEvents lblTotal利用単位数 As System.Windows.Forms.Label
    Friend WithEvents lblTotal給付単位数 As System.Windows.Forms.Label
    Friend WithEvents lblTotal自費単位数 As System.Windows.Forms.Label
End Class
