<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f実績管理_ADL値一覧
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmb評価月 = New System.Windows.Forms.ComboBox()
        Me.grp検索条件 = New System.Windows.Forms.GroupBox()
        Me.cmb評価年 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chk対象外も表示 = New System.Windows.Forms.CheckBox()
        Me.cmb表示順 = New System.Windows.Forms.ComboBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.lbl基準年 = New System.Windows.Forms.Label()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.chk申請中 = New System.Windows.Forms.CheckBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btn実績データCSV出力 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.pnl集計値 = New System.Windows.Forms.TableLayoutPanel()
        Me.lbl要件5 = New System.Windows.Forms.Label()
        Me.lbl要件4 = New System.Windows.Forms.Label()
        Me.lbl要件3 = New System.Windows.Forms.Label()
        Me.lbl要件2 = New System.Windows.Forms.Label()
        Me.lbl要件1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbl条件5割合 = New System.Windows.Forms.Label()
        Me.lbl条件4割合 = New System.Windows.Forms.Label()
        Me.lbl条件3割合 = New System.Windows.Forms.Label()
        Me.lbl条件2割合 = New System.Windows.Forms.Label()
        Me.lbl条件5 = New System.Windows.Forms.Label()
        Me.lbl条件4 = New System.Windows.Forms.Label()
        Me.lbl条件3 = New System.Windows.Forms.Label()
        Me.lbl条件2 = New System.Windows.Forms.Label()
        Me.rdo利得値降順上位 = New System.Windows.Forms.RadioButton()
        Me.rdo両月にADL値提出 = New System.Windows.Forms.RadioButton()
        Me.rdo初回認定から12月以内 = New System.Windows.Forms.RadioButton()
        Me.rdo開始月に要介護３から５ = New System.Windows.Forms.RadioButton()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lbl条件1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rdo6月連続かつ提供時間条件 = New System.Windows.Forms.RadioButton()
        Me.lblMsgデータ取得中 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl凡例_6月連続 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl凡例_利用なし = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl凡例_利用あり = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl集計欄タイトル = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dgvADL一覧 = New FirstCareV5.MyDataGridViewADL一覧(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp検索条件.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnl集計値.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvADL一覧, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(821, 46)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(74, 22)
        Me.btn印刷.TabIndex = 542
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(901, 46)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(74, 22)
        Me.btn保存.TabIndex = 541
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.btn保存.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_5_実績
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 556
        Me.PictureBox1.TabStop = False
        '
        'cmb評価月
        '
        Me.cmb評価月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb評価月.DropDownHeight = 50
        Me.cmb評価月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb評価月.DropDownWidth = 65
        Me.cmb評価月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb評価月.FormattingEnabled = True
        Me.cmb評価月.IntegralHeight = False
        Me.cmb評価月.Location = New System.Drawing.Point(148, 12)
        Me.cmb評価月.Name = "cmb評価月"
        Me.cmb評価月.Size = New System.Drawing.Size(48, 20)
        Me.cmb評価月.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmb評価月, "※申し出た最初の年は、申し出の属する月を開始月として選択してください。")
        '
        'grp検索条件
        '
        Me.grp検索条件.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp検索条件.Controls.Add(Me.cmb評価年)
        Me.grp検索条件.Controls.Add(Me.cmb評価月)
        Me.grp検索条件.Controls.Add(Me.Label1)
        Me.grp検索条件.Controls.Add(Me.chk無効)
        Me.grp検索条件.Controls.Add(Me.Label8)
        Me.grp検索条件.Controls.Add(Me.chk対象外も表示)
        Me.grp検索条件.Controls.Add(Me.cmb表示順)
        Me.grp検索条件.Controls.Add(Me.MySelectYomi1)
        Me.grp検索条件.Controls.Add(Me.lbl基準年)
        Me.grp検索条件.Controls.Add(Me.cmb基準年月)
        Me.grp検索条件.Controls.Add(Me.chk申請中)
        Me.grp検索条件.Location = New System.Drawing.Point(26, 74)
        Me.grp検索条件.Name = "grp検索条件"
        Me.grp検索条件.Size = New System.Drawing.Size(949, 40)
        Me.grp検索条件.TabIndex = 0
        Me.grp検索条件.TabStop = False
        '
        'cmb評価年
        '
        Me.cmb評価年.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb評価年.DropDownHeight = 92
        Me.cmb評価年.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb評価年.DropDownWidth = 82
        Me.cmb評価年.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb評価年.FormattingEnabled = True
        Me.cmb評価年.IntegralHeight = False
        Me.cmb評価年.Location = New System.Drawing.Point(60, 12)
        Me.cmb評価年.Name = "cmb評価年"
        Me.cmb評価年.Size = New System.Drawing.Size(82, 20)
        Me.cmb評価年.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(198, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 12)
        Me.Label1.TabIndex = 669
        Me.Label1.Text = "から12月まで"
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(625, 15)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(117, 16)
        Me.chk無効.TabIndex = 3
        Me.chk無効.Tag = "無効"
        Me.chk無効.Text = "無効利用者も表示"
        Me.chk無効.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(497, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 667
        Me.Label8.Text = "表示順"
        '
        'chk対象外も表示
        '
        Me.chk対象外も表示.AutoSize = True
        Me.chk対象外も表示.Location = New System.Drawing.Point(748, 15)
        Me.chk対象外も表示.Name = "chk対象外も表示"
        Me.chk対象外も表示.Size = New System.Drawing.Size(93, 16)
        Me.chk対象外も表示.TabIndex = 5
        Me.chk対象外も表示.Tag = ""
        Me.chk対象外も表示.Text = "対象外も表示"
        Me.chk対象外も表示.UseVisualStyleBackColor = True
        '
        'cmb表示順
        '
        Me.cmb表示順.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb表示順.DropDownHeight = 92
        Me.cmb表示順.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb表示順.DropDownWidth = 110
        Me.cmb表示順.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb表示順.FormattingEnabled = True
        Me.cmb表示順.IntegralHeight = False
        Me.cmb表示順.Location = New System.Drawing.Point(540, 12)
        Me.cmb表示順.Name = "cmb表示順"
        Me.cmb表示順.Size = New System.Drawing.Size(79, 20)
        Me.cmb表示順.TabIndex = 2
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(268, 14)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 287
        Me.MySelectYomi1.Tag = "五十音"
        '
        'lbl基準年
        '
        Me.lbl基準年.AutoSize = True
        Me.lbl基準年.Location = New System.Drawing.Point(6, 16)
        Me.lbl基準年.Name = "lbl基準年"
        Me.lbl基準年.Size = New System.Drawing.Size(53, 12)
        Me.lbl基準年.TabIndex = 369
        Me.lbl基準年.Text = "評価期間"
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb基準年月.DropDownHeight = 92
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb基準年月.DropDownWidth = 110
        Me.cmb基準年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb基準年月.FormattingEnabled = True
        Me.cmb基準年月.IntegralHeight = False
        Me.cmb基準年月.Location = New System.Drawing.Point(60, 12)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(66, 20)
        Me.cmb基準年月.TabIndex = 368
        Me.cmb基準年月.Visible = False
        '
        'chk申請中
        '
        Me.chk申請中.AutoSize = True
        Me.chk申請中.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk申請中.Location = New System.Drawing.Point(848, 15)
        Me.chk申請中.Name = "chk申請中"
        Me.chk申請中.Size = New System.Drawing.Size(93, 16)
        Me.chk申請中.TabIndex = 4
        Me.chk申請中.Text = "申請中も表示"
        Me.chk申請中.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.タイトル_6スケジュール実績_加減算設定
        Me.PictureBox2.Location = New System.Drawing.Point(39, 42)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(400, 36)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 622
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(40, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(297, 32)
        Me.Label9.TabIndex = 656
        Me.Label9.Text = "月間個人実績・ADL値一覧"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn実績データCSV出力
        '
        Me.btn実績データCSV出力.Location = New System.Drawing.Point(901, 46)
        Me.btn実績データCSV出力.Name = "btn実績データCSV出力"
        Me.btn実績データCSV出力.Size = New System.Drawing.Size(74, 22)
        Me.btn実績データCSV出力.TabIndex = 657
        Me.btn実績データCSV出力.Text = "CSV出力"
        Me.btn実績データCSV出力.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Location = New System.Drawing.Point(26, 467)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 673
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
        'pnl集計値
        '
        Me.pnl集計値.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.pnl集計値.ColumnCount = 6
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 520.0!))
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 57.0!))
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 61.0!))
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 248.0!))
        Me.pnl集計値.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.pnl集計値.Controls.Add(Me.lbl要件5, 5, 4)
        Me.pnl集計値.Controls.Add(Me.lbl要件4, 5, 3)
        Me.pnl集計値.Controls.Add(Me.lbl要件3, 5, 2)
        Me.pnl集計値.Controls.Add(Me.lbl要件2, 5, 1)
        Me.pnl集計値.Controls.Add(Me.lbl要件1, 5, 0)
        Me.pnl集計値.Controls.Add(Me.Label28, 4, 4)
        Me.pnl集計値.Controls.Add(Me.Label27, 4, 3)
        Me.pnl集計値.Controls.Add(Me.Label26, 4, 2)
        Me.pnl集計値.Controls.Add(Me.Label7, 4, 1)
        Me.pnl集計値.Controls.Add(Me.Label21, 4, 0)
        Me.pnl集計値.Controls.Add(Me.lbl条件5割合, 3, 4)
        Me.pnl集計値.Controls.Add(Me.lbl条件4割合, 3, 3)
        Me.pnl集計値.Controls.Add(Me.lbl条件3割合, 3, 2)
        Me.pnl集計値.Controls.Add(Me.lbl条件2割合, 3, 1)
        Me.pnl集計値.Controls.Add(Me.lbl条件5, 2, 4)
        Me.pnl集計値.Controls.Add(Me.lbl条件4, 2, 3)
        Me.pnl集計値.Controls.Add(Me.lbl条件3, 2, 2)
        Me.pnl集計値.Controls.Add(Me.lbl条件2, 2, 1)
        Me.pnl集計値.Controls.Add(Me.rdo利得値降順上位, 1, 4)
        Me.pnl集計値.Controls.Add(Me.rdo両月にADL値提出, 1, 3)
        Me.pnl集計値.Controls.Add(Me.rdo初回認定から12月以内, 1, 2)
        Me.pnl集計値.Controls.Add(Me.rdo開始月に要介護３から５, 1, 1)
        Me.pnl集計値.Controls.Add(Me.Label25, 0, 4)
        Me.pnl集計値.Controls.Add(Me.Label24, 0, 3)
        Me.pnl集計値.Controls.Add(Me.Label23, 0, 2)
        Me.pnl集計値.Controls.Add(Me.Label20, 0, 1)
        Me.pnl集計値.Controls.Add(Me.lbl条件1, 2, 0)
        Me.pnl集計値.Controls.Add(Me.Label5, 0, 0)
        Me.pnl集計値.Controls.Add(Me.rdo6月連続かつ提供時間条件, 1, 0)
        Me.pnl集計値.Location = New System.Drawing.Point(22, 512)
        Me.pnl集計値.Name = "pnl集計値"
        Me.pnl集計値.RowCount = 5
        Me.pnl集計値.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.pnl集計値.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.pnl集計値.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.pnl集計値.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.pnl集計値.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 21.0!))
        Me.pnl集計値.Size = New System.Drawing.Size(762, 111)
        Me.pnl集計値.TabIndex = 5
        '
        'lbl要件5
        '
        Me.lbl要件5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl要件5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl要件5.Location = New System.Drawing.Point(694, 89)
        Me.lbl要件5.Name = "lbl要件5"
        Me.lbl要件5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl要件5.Size = New System.Drawing.Size(65, 21)
        Me.lbl要件5.TabIndex = 785
        Me.lbl要件5.Text = "<0以上>"
        '
        'lbl要件4
        '
        Me.lbl要件4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl要件4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl要件4.Location = New System.Drawing.Point(694, 67)
        Me.lbl要件4.Name = "lbl要件4"
        Me.lbl要件4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl要件4.Size = New System.Drawing.Size(65, 21)
        Me.lbl要件4.TabIndex = 784
        Me.lbl要件4.Text = "<90％以上>"
        '
        'lbl要件3
        '
        Me.lbl要件3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl要件3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl要件3.Location = New System.Drawing.Point(694, 45)
        Me.lbl要件3.Name = "lbl要件3"
        Me.lbl要件3.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl要件3.Size = New System.Drawing.Size(65, 21)
        Me.lbl要件3.TabIndex = 783
        Me.lbl要件3.Text = "<15％以下>"
        '
        'lbl要件2
        '
        Me.lbl要件2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl要件2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl要件2.Location = New System.Drawing.Point(694, 23)
        Me.lbl要件2.Name = "lbl要件2"
        Me.lbl要件2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl要件2.Size = New System.Drawing.Size(65, 21)
        Me.lbl要件2.TabIndex = 782
        Me.lbl要件2.Text = "<15％以上>"
        '
        'lbl要件1
        '
        Me.lbl要件1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl要件1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl要件1.Location = New System.Drawing.Point(694, 1)
        Me.lbl要件1.Name = "lbl要件1"
        Me.lbl要件1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl要件1.Size = New System.Drawing.Size(65, 21)
        Me.lbl要件1.TabIndex = 781
        Me.lbl要件1.Text = "<20人以上>"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(671, 89)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label28.Size = New System.Drawing.Size(16, 21)
        Me.Label28.TabIndex = 780
        Me.Label28.Text = "→"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(671, 67)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label27.Size = New System.Drawing.Size(16, 21)
        Me.Label27.TabIndex = 779
        Me.Label27.Text = "→"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label26.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(671, 45)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(16, 21)
        Me.Label26.TabIndex = 778
        Me.Label26.Text = "→"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(671, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(16, 21)
        Me.Label7.TabIndex = 777
        Me.Label7.Text = "→"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(671, 1)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label21.Size = New System.Drawing.Size(16, 21)
        Me.Label21.TabIndex = 776
        Me.Label21.Text = "→"
        '
        'lbl条件5割合
        '
        Me.lbl条件5割合.AutoSize = True
        Me.lbl条件5割合.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件5割合.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件5割合.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl条件5割合.Location = New System.Drawing.Point(609, 89)
        Me.lbl条件5割合.Name = "lbl条件5割合"
        Me.lbl条件5割合.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件5割合.Size = New System.Drawing.Size(55, 21)
        Me.lbl条件5割合.TabIndex = 775
        Me.lbl条件5割合.Text = "⑧ xxx　 "
        '
        'lbl条件4割合
        '
        Me.lbl条件4割合.AutoSize = True
        Me.lbl条件4割合.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件4割合.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件4割合.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl条件4割合.Location = New System.Drawing.Point(609, 67)
        Me.lbl条件4割合.Name = "lbl条件4割合"
        Me.lbl条件4割合.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件4割合.Size = New System.Drawing.Size(55, 21)
        Me.lbl条件4割合.TabIndex = 774
        Me.lbl条件4割合.Text = "⑦ xxx％"
        '
        'lbl条件3割合
        '
        Me.lbl条件3割合.AutoSize = True
        Me.lbl条件3割合.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件3割合.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件3割合.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl条件3割合.Location = New System.Drawing.Point(609, 45)
        Me.lbl条件3割合.Name = "lbl条件3割合"
        Me.lbl条件3割合.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件3割合.Size = New System.Drawing.Size(55, 21)
        Me.lbl条件3割合.TabIndex = 773
        Me.lbl条件3割合.Text = "⑤ xxx％"
        '
        'lbl条件2割合
        '
        Me.lbl条件2割合.AutoSize = True
        Me.lbl条件2割合.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件2割合.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件2割合.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbl条件2割合.Location = New System.Drawing.Point(609, 23)
        Me.lbl条件2割合.Name = "lbl条件2割合"
        Me.lbl条件2割合.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件2割合.Size = New System.Drawing.Size(55, 21)
        Me.lbl条件2割合.TabIndex = 772
        Me.lbl条件2割合.Text = "③ xxx％"
        '
        'lbl条件5
        '
        Me.lbl条件5.AutoSize = True
        Me.lbl条件5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件5.Location = New System.Drawing.Point(551, 89)
        Me.lbl条件5.Name = "lbl条件5"
        Me.lbl条件5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件5.Size = New System.Drawing.Size(51, 21)
        Me.lbl条件5.TabIndex = 768
        Me.lbl条件5.Text = "　　xxx人"
        '
        'lbl条件4
        '
        Me.lbl条件4.AutoSize = True
        Me.lbl条件4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件4.Location = New System.Drawing.Point(551, 67)
        Me.lbl条件4.Name = "lbl条件4"
        Me.lbl条件4.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件4.Size = New System.Drawing.Size(51, 21)
        Me.lbl条件4.TabIndex = 767
        Me.lbl条件4.Text = "⑥ xxx人"
        '
        'lbl条件3
        '
        Me.lbl条件3.AutoSize = True
        Me.lbl条件3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件3.Location = New System.Drawing.Point(551, 45)
        Me.lbl条件3.Name = "lbl条件3"
        Me.lbl条件3.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件3.Size = New System.Drawing.Size(51, 21)
        Me.lbl条件3.TabIndex = 766
        Me.lbl条件3.Text = "④ xxx人"
        '
        'lbl条件2
        '
        Me.lbl条件2.AutoSize = True
        Me.lbl条件2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件2.Location = New System.Drawing.Point(551, 23)
        Me.lbl条件2.Name = "lbl条件2"
        Me.lbl条件2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件2.Size = New System.Drawing.Size(51, 21)
        Me.lbl条件2.TabIndex = 765
        Me.lbl条件2.Text = "② xxx人"
        '
        'rdo利得値降順上位
        '
        Me.rdo利得値降順上位.AutoSize = True
        Me.rdo利得値降順上位.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo利得値降順上位.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.rdo利得値降順上位.Location = New System.Drawing.Point(30, 92)
        Me.rdo利得値降順上位.Name = "rdo利得値降順上位"
        Me.rdo利得値降順上位.Size = New System.Drawing.Size(514, 15)
        Me.rdo利得値降順上位.TabIndex = 4
        Me.rdo利得値降順上位.TabStop = True
        Me.rdo利得値降順上位.Text = "ADL利得値が上位85%の利用者　（ADL利得 > 0 は+1、ADL利得 < 0は-1、 0ならば0の合" &
    "計）"
        Me.rdo利得値降順上位.UseVisualStyleBackColor = True
        '
        'rdo両月にADL値提出
        '
        Me.rdo両月にADL値提出.AutoSize = True
        Me.rdo両月にADL値提出.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo両月にADL値提出.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.rdo両月にADL値提出.Location = New System.Drawing.Point(30, 70)
        Me.rdo両月にADL値提出.Name = "rdo両月にADL値提出"
        Me.rdo両月にADL値提出.Size = New System.Drawing.Size(514, 15)
        Me.rdo両月にADL値提出.TabIndex = 3
        Me.rdo両月にADL値提出.TabStop = True
        Me.rdo両月にADL値提出.Text = "評価対象利用開始月とその月から起算して6月目にADL値を測定し、その結果を報告してい" &
    "る利用者"
        Me.rdo両月にADL値提出.UseVisualStyleBackColor = True
        '
        'rdo初回認定から12月以内
        '
        Me.rdo初回認定から12月以内.AutoSize = True
        Me.rdo初回認定から12月以内.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo初回認定から12月以内.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.rdo初回認定から12月以内.Location = New System.Drawing.Point(30, 48)
        Me.rdo初回認定から12月以内.Name = "rdo初回認定から12月以内"
        Me.rdo初回認定から12月以内.Size = New System.Drawing.Size(514, 15)
        Me.rdo初回認定から12月以内.TabIndex = 2
        Me.rdo初回認定から12月以内.TabStop = True
        Me.rdo初回認定から12月以内.Text = "評価対象利用開始月の時点で初回の要介護・要支援認定があった月から起算して12月以内" &
    "の利用者"
        Me.rdo初回認定から12月以内.UseVisualStyleBackColor = True
        '
        'rdo開始月に要介護３から５
        '
        Me.rdo開始月に要介護３から５.AutoSize = True
        Me.rdo開始月に要介護３から５.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo開始月に要介護３から５.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.rdo開始月に要介護３から５.Location = New System.Drawing.Point(30, 26)
        Me.rdo開始月に要介護３から５.Name = "rdo開始月に要介護３から５"
        Me.rdo開始月に要介護３から５.Size = New System.Drawing.Size(514, 15)
        Me.rdo開始月に要介護３から５.TabIndex = 1
        Me.rdo開始月に要介護３から５.TabStop = True
        Me.rdo開始月に要介護３から５.Text = "評価対象利用開始月に要介護3、4、5の利用者"
        Me.rdo開始月に要介護３から５.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label25.Location = New System.Drawing.Point(4, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label25.Size = New System.Drawing.Size(19, 21)
        Me.Label25.TabIndex = 760
        Me.Label25.Text = "(5)"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label24.Location = New System.Drawing.Point(4, 67)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label24.Size = New System.Drawing.Size(19, 21)
        Me.Label24.TabIndex = 759
        Me.Label24.Text = "(4)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label23.Location = New System.Drawing.Point(4, 45)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label23.Size = New System.Drawing.Size(19, 21)
        Me.Label23.TabIndex = 758
        Me.Label23.Text = "(3)"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label20.Location = New System.Drawing.Point(4, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label20.Size = New System.Drawing.Size(19, 21)
        Me.Label20.TabIndex = 757
        Me.Label20.Text = "(2)"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl条件1
        '
        Me.lbl条件1.AutoSize = True
        Me.lbl条件1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl条件1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl条件1.Location = New System.Drawing.Point(551, 1)
        Me.lbl条件1.Name = "lbl条件1"
        Me.lbl条件1.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl条件1.Size = New System.Drawing.Size(51, 21)
        Me.lbl条件1.TabIndex = 744
        Me.lbl条件1.Text = "① xxx人"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(19, 21)
        Me.Label5.TabIndex = 743
        Me.Label5.Text = "(1)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rdo6月連続かつ提供時間条件
        '
        Me.rdo6月連続かつ提供時間条件.AutoSize = True
        Me.rdo6月連続かつ提供時間条件.Checked = True
        Me.rdo6月連続かつ提供時間条件.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rdo6月連続かつ提供時間条件.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.rdo6月連続かつ提供時間条件.Location = New System.Drawing.Point(30, 4)
        Me.rdo6月連続かつ提供時間条件.Name = "rdo6月連続かつ提供時間条件"
        Me.rdo6月連続かつ提供時間条件.Size = New System.Drawing.Size(514, 15)
        Me.rdo6月連続かつ提供時間条件.TabIndex = 0
        Me.rdo6月連続かつ提供時間条件.TabStop = True
        Me.rdo6月連続かつ提供時間条件.Text = "対象期間に連続して6月以上利用（5時間以上の算定回数が5時間未満の回数を上回る利用者" &
    "）"
        Me.rdo6月連続かつ提供時間条件.UseVisualStyleBackColor = True
        '
        'lblMsgデータ取得中
        '
        Me.lblMsgデータ取得中.Cursor = System.Windows.Forms.Cursors.No
        Me.lblMsgデータ取得中.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsgデータ取得中.ForeColor = System.Drawing.Color.Blue
        Me.lblMsgデータ取得中.Location = New System.Drawing.Point(357, 287)
        Me.lblMsgデータ取得中.Name = "lblMsgデータ取得中"
        Me.lblMsgデータ取得中.Size = New System.Drawing.Size(289, 75)
        Me.lblMsgデータ取得中.TabIndex = 751
        Me.lblMsgデータ取得中.Text = "ADL値を集計中です。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "しばらくお待ちください。"
        Me.lblMsgデータ取得中.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl凡例_6月連続)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.lbl凡例_利用なし)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.lbl凡例_利用あり)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(789, 512)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(186, 111)
        Me.Panel2.TabIndex = 752
        '
        'lbl凡例_6月連続
        '
        Me.lbl凡例_6月連続.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl凡例_6月連続.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl凡例_6月連続.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lbl凡例_6月連続.ForeColor = System.Drawing.Color.Black
        Me.lbl凡例_6月連続.Location = New System.Drawing.Point(4, 41)
        Me.lbl凡例_6月連続.Name = "lbl凡例_6月連続"
        Me.lbl凡例_6月連続.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl凡例_6月連続.Size = New System.Drawing.Size(19, 15)
        Me.lbl凡例_6月連続.TabIndex = 761
        Me.lbl凡例_6月連続.Text = "　　　"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(2, 90)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(114, 17)
        Me.Label18.TabIndex = 766
        Me.Label18.Text = "--- ：ADL値なし"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(8, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(108, 17)
        Me.Label11.TabIndex = 765
        Me.Label11.Text = "青 ：終了月のADL値"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(8, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(120, 17)
        Me.Label6.TabIndex = 764
        Me.Label6.Text = "赤 ：開始月のADL値"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(8, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label14.Size = New System.Drawing.Size(183, 17)
        Me.Label14.TabIndex = 760
        Me.Label14.Text = "　  ：評価対象利用期間（6月連続）"
        '
        'lbl凡例_利用なし
        '
        Me.lbl凡例_利用なし.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl凡例_利用なし.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl凡例_利用なし.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lbl凡例_利用なし.ForeColor = System.Drawing.Color.Black
        Me.lbl凡例_利用なし.Location = New System.Drawing.Point(4, 22)
        Me.lbl凡例_利用なし.Name = "lbl凡例_利用なし"
        Me.lbl凡例_利用なし.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl凡例_利用なし.Size = New System.Drawing.Size(19, 15)
        Me.lbl凡例_利用なし.TabIndex = 755
        Me.lbl凡例_利用なし.Text = "　　　"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(8, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(169, 17)
        Me.Label16.TabIndex = 754
        Me.Label16.Text = "　  ：利用なしまたは評価開始前"
        '
        'lbl凡例_利用あり
        '
        Me.lbl凡例_利用あり.BackColor = System.Drawing.Color.White
        Me.lbl凡例_利用あり.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl凡例_利用あり.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.lbl凡例_利用あり.ForeColor = System.Drawing.Color.Black
        Me.lbl凡例_利用あり.Location = New System.Drawing.Point(4, 3)
        Me.lbl凡例_利用あり.Name = "lbl凡例_利用あり"
        Me.lbl凡例_利用あり.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.lbl凡例_利用あり.Size = New System.Drawing.Size(19, 15)
        Me.lbl凡例_利用あり.TabIndex = 753
        Me.lbl凡例_利用あり.Text = "　　　"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(8, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(95, 17)
        Me.Label15.TabIndex = 751
        Me.Label15.Text = "　  ：利用あり"
        '
        'lbl集計欄タイトル
        '
        Me.lbl集計欄タイトル.AutoSize = True
        Me.lbl集計欄タイトル.Location = New System.Drawing.Point(32, 497)
        Me.lbl集計欄タイトル.Name = "lbl集計欄タイトル"
        Me.lbl集計欄タイトル.Size = New System.Drawing.Size(293, 12)
        Me.lbl集計欄タイトル.TabIndex = 753
        Me.lbl集計欄タイトル.Text = "【 ＡＤＬ維持等加算に係る届出書（別紙１９）　届出内容 　】"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(331, 497)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 12)
        Me.Label3.TabIndex = 754
        Me.Label3.Text = "※集計には無効・申請中の利用者も含まれます。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(20, 626)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(0, 5, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(949, 17)
        Me.Label2.TabIndex = 755
        Me.Label2.Text = "注：（3）の算定要件「初回の要介護・要支援認定」を判断できないため、<<利用者情報>>" &
    "<被保険者証>画面の申請区分が「認定済（新規）」かつ認定年月日が12月以内の利用者を表" &
    "示しています。"
        '
        'dgvADL一覧
        '
        Me.dgvADL一覧._ColumnHeaderHeight = 26
        Me.dgvADL一覧._ColumnWidth = 120
        Me.dgvADL一覧._HeaderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.dgvADL一覧._IsFooter = False
        Me.dgvADL一覧._IsShortRow = False
        Me.dgvADL一覧.AllowUserToAddRows = False
        Me.dgvADL一覧.AllowUserToResizeColumns = False
        Me.dgvADL一覧.AllowUserToResizeRows = False
        Me.dgvADL一覧.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvADL一覧.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvADL一覧.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvADL一覧.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvADL一覧.EnableHeadersVisualStyles = False
        Me.dgvADL一覧.Location = New System.Drawing.Point(26, 120)
        Me.dgvADL一覧.Name = "dgvADL一覧"
        Me.dgvADL一覧.ReadOnly = True
        Me.dgvADL一覧.RowHeadersVisible = False
        Me.dgvADL一覧.RowTemplate.Height = 21
        Me.dgvADL一覧.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvADL一覧.Size = New System.Drawing.Size(949, 347)
        Me.dgvADL一覧.TabIndex = 750
        Me.dgvADL一覧.TabStop = False
        '
        'f実績管理_ADL値一覧
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl集計欄タイトル)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMsgデータ取得中)
        Me.Controls.Add(Me.dgvADL一覧)
        Me.Controls.Add(Me.pnl集計値)
        Me.Controls.Add(Me.btn実績データCSV出力)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.grp検索条件)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_ADL値一覧"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fケア実績_一覧"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp検索条件.ResumeLayout(False)
        Me.grp検索条件.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnl集計値.ResumeLayout(False)
        Me.pnl集計値.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.dgvADL一覧, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grp検索条件 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl基準年 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents MySelectYomi1 As MySelectYomi
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmb表示順 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btn実績データCSV出力 As System.Windows.Forms.Button
    Friend WithEvents chk無効 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents chk申請中 As CheckBox
    Friend WithEvents chk対象外も表示 As CheckBox
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lbl表示件数 As Label
    Friend WithEvents cmb評価年 As ComboBox
    Friend WithEvents cmb評価月 As ComboBox
    Friend WithEvents pnl集計値 As TableLayoutPanel
    Friend WithEvents rdo利得値降順上位 As RadioButton
    Friend WithEvents rdo両月にADL値提出 As RadioButton
    Friend WithEvents rdo初回認定から12月以内 As RadioButton
    Friend WithEvents rdo開始月に要介護３から５ As RadioButton
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents lbl条件1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents rdo6月連続かつ提供時間条件 As RadioButton
    Friend WithEvents lbl条件5 As Label
    Friend WithEvents lbl条件4 As Label
    Friend WithEvents lbl条件3 As Label
    Friend WithEvents lbl条件2 As Label
    Friend WithEvents lbl条件5割合 As Label
    Friend WithEvents lbl条件4割合 As Label
    Friend WithEvents lbl条件3割合 As Label
    Friend WithEvents lbl条件2割合 As Label
    Friend WithEvents lbl要件5 As Label
    Friend WithEvents lbl要件4 As Label
    Friend WithEvents lbl要件3 As Label
    Friend WithEvents lbl要件2 As Label
    Friend WithEvents lbl要件1 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents lblMsgデータ取得中 As System.Windows.Forms.Label
    Friend WithEvents dgvADL一覧 As MyDataGridViewADL一覧
    Friend WithEvents Panel2 As Panel
    Friend WithEvents lbl凡例_利用なし As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents lbl凡例_利用あり As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents lbl凡例_6月連続 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lbl集計欄タイトル As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
End Class
