<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fサービス計画_居宅サービス計画_一覧表示
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fサービス計画_居宅サービス計画_一覧表示))
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbl被保険者証有効期限 = New System.Windows.Forms.Label()
        Me.lbl要介護度 = New System.Windows.Forms.Label()
        Me.lbl被保険者番号 = New System.Windows.Forms.Label()
        Me.経過記録 = New System.Windows.Forms.Label()
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表 = New System.Windows.Forms.Label()
        Me.予防サービス計画 = New System.Windows.Forms.Label()
        Me.居宅サービス計画 = New System.Windows.Forms.Label()
        Me.担当者会議 = New System.Windows.Forms.Label()
        Me.lbl利用者名 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl担当者 = New System.Windows.Forms.Label()
        Me.lbl申請区分 = New System.Windows.Forms.Label()
        Me.btn予防印刷 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn一覧印刷 = New System.Windows.Forms.Button()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.GroupBox21.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox21.Controls.Add(Me.cmb対象年月)
        Me.GroupBox21.Controls.Add(Me.MyBtn予防)
        Me.GroupBox21.Controls.Add(Me.MyBtn居宅)
        Me.GroupBox21.Controls.Add(Me.chk無効)
        Me.GroupBox21.Controls.Add(Me.MySelectYomi1)
        Me.GroupBox21.Controls.Add(Me.Label3)
        Me.GroupBox21.Controls.Add(Me.cmb担当者)
        Me.GroupBox21.Location = New System.Drawing.Point(25, 105)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(949, 40)
        Me.GroupBox21.TabIndex = 265
        Me.GroupBox21.TabStop = False
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb対象年月.DropDownHeight = 92
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.DropDownWidth = 200
        Me.cmb対象年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.IntegralHeight = False
        Me.cmb対象年月.Location = New System.Drawing.Point(667, 14)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(114, 20)
        Me.cmb対象年月.TabIndex = 366
        Me.cmb対象年月.Visible = False
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(869, 16)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(72, 16)
        Me.chk無効.TabIndex = 362
        Me.chk無効.Tag = "無効"
        Me.chk無効.Text = "無効表示"
        Me.chk無効.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 281
        Me.Label3.Text = "担当者指定"
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.FormattingEnabled = True
        Me.cmb担当者.Location = New System.Drawing.Point(88, 13)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(112, 20)
        Me.cmb担当者.TabIndex = 278
        Me.cmb担当者.Tag = "担当者指定"
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.Location = New System.Drawing.Point(850, 4)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(93, 12)
        Me.lbl表示件数.TabIndex = 283
        Me.lbl表示件数.Text = "表示件数：xxx 件"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 263
        Me.PictureBox1.TabStop = False
        '
        'btn印刷
        '
        Me.btn印刷.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn印刷.Location = New System.Drawing.Point(626, 596)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn印刷.TabIndex = 304
        Me.btn印刷.Text = "居宅サービス計画書印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(39, 61)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(298, 38)
        Me.PictureBox2.TabIndex = 305
        Me.PictureBox2.TabStop = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(343, 87)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(129, 12)
        Me.Label20.TabIndex = 315
        Me.Label20.Text = "（各最新の作成・更新日）"
        '
        'lbl被保険者証有効期限
        '
        Me.lbl被保険者証有効期限.AutoSize = True
        Me.lbl被保険者証有効期限.BackColor = System.Drawing.Color.Transparent
        Me.lbl被保険者証有効期限.Location = New System.Drawing.Point(292, 4)
        Me.lbl被保険者証有効期限.Name = "lbl被保険者証有効期限"
        Me.lbl被保険者証有効期限.Size = New System.Drawing.Size(113, 12)
        Me.lbl被保険者証有効期限.TabIndex = 333
        Me.lbl被保険者証有効期限.Text = "被保険者証有効期限"
        '
        'lbl要介護度
        '
        Me.lbl要介護度.AutoSize = True
        Me.lbl要介護度.BackColor = System.Drawing.Color.Transparent
        Me.lbl要介護度.Location = New System.Drawing.Point(238, 4)
        Me.lbl要介護度.Name = "lbl要介護度"
        Me.lbl要介護度.Size = New System.Drawing.Size(53, 12)
        Me.lbl要介護度.TabIndex = 332
        Me.lbl要介護度.Text = "要介護度"
        '
        'lbl被保険者番号
        '
        Me.lbl被保険者番号.AutoSize = True
        Me.lbl被保険者番号.BackColor = System.Drawing.Color.Transparent
        Me.lbl被保険者番号.Location = New System.Drawing.Point(104, 4)
        Me.lbl被保険者番号.Name = "lbl被保険者番号"
        Me.lbl被保険者番号.Size = New System.Drawing.Size(77, 12)
        Me.lbl被保険者番号.TabIndex = 331
        Me.lbl被保険者番号.Text = "被保険者番号"
        '
        '経過記録
        '
        Me.経過記録.AutoSize = True
        Me.経過記録.BackColor = System.Drawing.Color.Transparent
        Me.経過記録.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.経過記録.Location = New System.Drawing.Point(848, 4)
        Me.経過記録.Name = "経過記録"
        Me.経過記録.Size = New System.Drawing.Size(53, 12)
        Me.経過記録.TabIndex = 330
        Me.経過記録.Tag = ""
        Me.経過記録.Text = "経過記録"
        '
        'ﾓﾆﾀﾘﾝｸﾞOr評価表
        '
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.AutoSize = True
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.BackColor = System.Drawing.Color.Transparent
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.Location = New System.Drawing.Point(750, 4)
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.Name = "ﾓﾆﾀﾘﾝｸﾞOr評価表"
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.Size = New System.Drawing.Size(89, 12)
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.TabIndex = 329
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.Tag = ""
        Me.ﾓﾆﾀﾘﾝｸﾞOr評価表.Text = "ﾓﾆﾀﾘﾝｸﾞ/評価表"
        '
        '予防サービス計画
        '
        Me.予防サービス計画.AutoSize = True
        Me.予防サービス計画.BackColor = System.Drawing.Color.Transparent
        Me.予防サービス計画.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.予防サービス計画.Location = New System.Drawing.Point(652, 4)
        Me.予防サービス計画.Name = "予防サービス計画"
        Me.予防サービス計画.Size = New System.Drawing.Size(90, 12)
        Me.予防サービス計画.TabIndex = 328
        Me.予防サービス計画.Tag = ""
        Me.予防サービス計画.Text = "予防サービス計画"
        '
        '居宅サービス計画
        '
        Me.居宅サービス計画.AutoSize = True
        Me.居宅サービス計画.BackColor = System.Drawing.Color.Transparent
        Me.居宅サービス計画.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.居宅サービス計画.Location = New System.Drawing.Point(457, 4)
        Me.居宅サービス計画.Name = "居宅サービス計画"
        Me.居宅サービス計画.Size = New System.Drawing.Size(90, 12)
        Me.居宅サービス計画.TabIndex = 327
        Me.居宅サービス計画.Tag = ""
        Me.居宅サービス計画.Text = "居宅サービス計画"
        '
        '担当者会議
        '
        Me.担当者会議.AutoSize = True
        Me.担当者会議.BackColor = System.Drawing.Color.Transparent
        Me.担当者会議.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.担当者会議.Location = New System.Drawing.Point(554, 4)
        Me.担当者会議.Name = "担当者会議"
        Me.担当者会議.Size = New System.Drawing.Size(65, 12)
        Me.担当者会議.TabIndex = 326
        Me.担当者会議.Tag = ""
        Me.担当者会議.Text = "担当者会議"
        '
        'lbl利用者名
        '
        Me.lbl利用者名.AutoSize = True
        Me.lbl利用者名.BackColor = System.Drawing.Color.Transparent
        Me.lbl利用者名.Location = New System.Drawing.Point(10, 4)
        Me.lbl利用者名.Name = "lbl利用者名"
        Me.lbl利用者名.Size = New System.Drawing.Size(53, 12)
        Me.lbl利用者名.TabIndex = 324
        Me.lbl利用者名.Text = "利用者名"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Location = New System.Drawing.Point(26, 548)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 460
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.経過記録)
        Me.Panel2.Controls.Add(Me.ﾓﾆﾀﾘﾝｸﾞOr評価表)
        Me.Panel2.Controls.Add(Me.予防サービス計画)
        Me.Panel2.Controls.Add(Me.担当者会議)
        Me.Panel2.Controls.Add(Me.居宅サービス計画)
        Me.Panel2.Controls.Add(Me.lbl担当者)
        Me.Panel2.Controls.Add(Me.lbl申請区分)
        Me.Panel2.Controls.Add(Me.lbl利用者名)
        Me.Panel2.Controls.Add(Me.lbl被保険者証有効期限)
        Me.Panel2.Controls.Add(Me.lbl要介護度)
        Me.Panel2.Controls.Add(Me.lbl被保険者番号)
        Me.Panel2.Location = New System.Drawing.Point(26, 171)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(949, 22)
        Me.Panel2.TabIndex = 461
        '
        'lbl担当者
        '
        Me.lbl担当者.BackColor = System.Drawing.Color.Transparent
        Me.lbl担当者.Location = New System.Drawing.Point(407, 4)
        Me.lbl担当者.Name = "lbl担当者"
        Me.lbl担当者.Size = New System.Drawing.Size(41, 12)
        Me.lbl担当者.TabIndex = 367
        Me.lbl担当者.Text = "担当者"
        '
        'lbl申請区分
        '
        Me.lbl申請区分.AutoSize = True
        Me.lbl申請区分.BackColor = System.Drawing.Color.Transparent
        Me.lbl申請区分.Location = New System.Drawing.Point(183, 4)
        Me.lbl申請区分.Name = "lbl申請区分"
        Me.lbl申請区分.Size = New System.Drawing.Size(53, 12)
        Me.lbl申請区分.TabIndex = 334
        Me.lbl申請区分.Text = "申請区分"
        '
        'btn予防印刷
        '
        Me.btn予防印刷.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn予防印刷.Location = New System.Drawing.Point(801, 596)
        Me.btn予防印刷.Name = "btn予防印刷"
        Me.btn予防印刷.Size = New System.Drawing.Size(163, 33)
        Me.btn予防印刷.TabIndex = 463
        Me.btn予防印刷.Text = "予防サービス計画書印刷"
        Me.btn予防印刷.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 576)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(351, 12)
        Me.Label1.TabIndex = 464
        Me.Label1.Text = "※色付きのタイトルをクリックすると、日付順（昇順・降順）で並び替えます。"
        '
        'btn一覧印刷
        '
        Me.btn一覧印刷.Location = New System.Drawing.Point(880, 61)
        Me.btn一覧印刷.Name = "btn一覧印刷"
        Me.btn一覧印刷.Size = New System.Drawing.Size(75, 23)
        Me.btn一覧印刷.TabIndex = 468
        Me.btn一覧印刷.Text = "印刷"
        Me.btn一覧印刷.UseVisualStyleBackColor = True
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
        Me.My一覧SelectList1.Size = New System.Drawing.Size(948, 357)
        Me.My一覧SelectList1.TabIndex = 462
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
        Me.MyBtn予防._Myボタンタイプ = FCLib.en.ButtonType.ラジオ
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防._My文字列フォント = Nothing
        Me.MyBtn予防._My文字表示位置 = FCLib.en.文字列表示位置.左揃え上下中央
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
        Me.MyBtn予防.Location = New System.Drawing.Point(589, 13)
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
        Me.MyBtn居宅._Myボタンタイプ = FCLib.en.ButtonType.ラジオ
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅._My文字列フォント = Nothing
        Me.MyBtn居宅._My文字表示位置 = FCLib.en.文字列表示位置.左揃え上下中央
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
        Me.MyBtn居宅.Location = New System.Drawing.Point(528, 13)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(61, 20)
        Me.MyBtn居宅.TabIndex = 363
        Me.MyBtn居宅.Tag = "居宅ボタン"
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(212, 13)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 287
        Me.MySelectYomi1.Tag = "五十音"
        '
        'fサービス計画_居宅サービス計画_一覧表示
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn一覧印刷)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn予防印刷)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fサービス計画_居宅サービス計画_一覧表示"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents lbl被保険者証有効期限 As System.Windows.Forms.Label
    Friend WithEvents lbl要介護度 As System.Windows.Forms.Label
    Friend WithEvents lbl被保険者番号 As System.Windows.Forms.Label
    Friend WithEvents 経過記録 As System.Windows.Forms.Label
    Friend WithEvents ﾓﾆﾀﾘﾝｸﾞOr評価表 As System.Windows.Forms.Label
    Friend WithEvents 予防サービス計画 As System.Windows.Forms.Label
    Friend WithEvents 居宅サービス計画 As System.Windows.Forms.Label
    Friend WithEvents 担当者会議 As System.Windows.Forms.Label
    Friend WithEvents lbl利用者名 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl申請区分 As System.Windows.Forms.Label
    Friend WithEvents lbl担当者 As System.Windows.Forms.Label
    Friend WithEvents btn予防印刷 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn一覧印刷 As System.Windows.Forms.Button

End Class
