<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者_お薬手帳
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl調剤年月 = New System.Windows.Forms.Label()
        Me.btn薬局登録 = New System.Windows.Forms.Button()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.lbl対象年月を基準として検索 = New System.Windows.Forms.Label()
        Me.txt氏名 = New System.Windows.Forms.TextBox()
        Me.cmb調剤年月 = New System.Windows.Forms.ComboBox()
        Me.lbl氏名 = New System.Windows.Forms.Label()
        Me.cmb性別 = New System.Windows.Forms.ComboBox()
        Me.lbl性別 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnお薬情報ダウンロード = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.cmbフロア = New System.Windows.Forms.ComboBox()
        Me.lbl部屋名称備考 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.lblフロア = New System.Windows.Forms.Label()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgv利用者一覧 = New FirstCareV5.MyDataGridView(Me.components)
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgv利用者一覧, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_1_利用者
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'lbl調剤年月
        '
        Me.lbl調剤年月.AutoSize = True
        Me.lbl調剤年月.Location = New System.Drawing.Point(246, 76)
        Me.lbl調剤年月.Name = "lbl調剤年月"
        Me.lbl調剤年月.Size = New System.Drawing.Size(53, 12)
        Me.lbl調剤年月.TabIndex = 494
        Me.lbl調剤年月.Text = "調剤年月"
        '
        'btn薬局登録
        '
        Me.btn薬局登録.Location = New System.Drawing.Point(618, 601)
        Me.btn薬局登録.Name = "btn薬局登録"
        Me.btn薬局登録.Size = New System.Drawing.Size(163, 33)
        Me.btn薬局登録.TabIndex = 499
        Me.btn薬局登録.Text = "薬局登録"
        Me.btn薬局登録.UseVisualStyleBackColor = True
        '
        'chk無効
        '
        Me.chk無効.AutoSize = True
        Me.chk無効.Location = New System.Drawing.Point(870, 14)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.Size = New System.Drawing.Size(72, 16)
        Me.chk無効.TabIndex = 501
        Me.chk無効.Text = "無効表示"
        Me.chk無効.UseVisualStyleBackColor = True
        '
        'lbl対象年月を基準として検索
        '
        Me.lbl対象年月を基準として検索.AutoSize = True
        Me.lbl対象年月を基準として検索.Location = New System.Drawing.Point(6, 76)
        Me.lbl対象年月を基準として検索.Name = "lbl対象年月を基準として検索"
        Me.lbl対象年月を基準として検索.Size = New System.Drawing.Size(136, 12)
        Me.lbl対象年月を基準として検索.TabIndex = 500
        Me.lbl対象年月を基準として検索.Text = "対象年月を基準として検索"
        '
        'txt氏名
        '
        Me.txt氏名.Location = New System.Drawing.Point(346, 43)
        Me.txt氏名.Name = "txt氏名"
        Me.txt氏名.Size = New System.Drawing.Size(146, 19)
        Me.txt氏名.TabIndex = 499
        '
        'cmb調剤年月
        '
        Me.cmb調剤年月.DropDownHeight = 74
        Me.cmb調剤年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb調剤年月.FormattingEnabled = True
        Me.cmb調剤年月.IntegralHeight = False
        Me.cmb調剤年月.Location = New System.Drawing.Point(306, 71)
        Me.cmb調剤年月.Name = "cmb調剤年月"
        Me.cmb調剤年月.Size = New System.Drawing.Size(95, 20)
        Me.cmb調剤年月.TabIndex = 495
        '
        'lbl氏名
        '
        Me.lbl氏名.AutoSize = True
        Me.lbl氏名.Location = New System.Drawing.Point(246, 47)
        Me.lbl氏名.Name = "lbl氏名"
        Me.lbl氏名.Size = New System.Drawing.Size(90, 12)
        Me.lbl氏名.TabIndex = 498
        Me.lbl氏名.Text = "氏名（ｶﾅ）で検索"
        '
        'cmb性別
        '
        Me.cmb性別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb性別.FormattingEnabled = True
        Me.cmb性別.Location = New System.Drawing.Point(548, 43)
        Me.cmb性別.Name = "cmb性別"
        Me.cmb性別.Size = New System.Drawing.Size(95, 20)
        Me.cmb性別.TabIndex = 497
        '
        'lbl性別
        '
        Me.lbl性別.AutoSize = True
        Me.lbl性別.Location = New System.Drawing.Point(513, 47)
        Me.lbl性別.Name = "lbl性別"
        Me.lbl性別.Size = New System.Drawing.Size(29, 12)
        Me.lbl性別.TabIndex = 496
        Me.lbl性別.Text = "性別"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(277, 273)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 12)
        Me.Label2.TabIndex = 501
        Me.Label2.Visible = False 'empty: Mono stacks a zero-width window's later siblings above the earlier ones, and the backdrop PictureBox1 then covered the list, the date panel and 薬局登録
        '
        'btnお薬情報ダウンロード
        '
        Me.btnお薬情報ダウンロード.Location = New System.Drawing.Point(790, 601)
        Me.btnお薬情報ダウンロード.Name = "btnお薬情報ダウンロード"
        Me.btnお薬情報ダウンロード.Size = New System.Drawing.Size(163, 33)
        Me.btnお薬情報ダウンロード.TabIndex = 500
        Me.btnお薬情報ダウンロード.Text = "お薬情報一括ダウンロード"
        Me.btnお薬情報ダウンロード.UseVisualStyleBackColor = True
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(333, 14)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Size = New System.Drawing.Size(146, 19)
        Me.txt備考.TabIndex = 495
        '
        'cmbフロア
        '
        Me.cmbフロア.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbフロア.FormattingEnabled = True
        Me.cmbフロア.Location = New System.Drawing.Point(43, 14)
        Me.cmbフロア.Name = "cmbフロア"
        Me.cmbフロア.Size = New System.Drawing.Size(121, 20)
        Me.cmbフロア.TabIndex = 494
        '
        'lbl部屋名称備考
        '
        Me.lbl部屋名称備考.AutoSize = True
        Me.lbl部屋名称備考.Location = New System.Drawing.Point(246, 17)
        Me.lbl部屋名称備考.Name = "lbl部屋名称備考"
        Me.lbl部屋名称備考.Size = New System.Drawing.Size(77, 12)
        Me.lbl部屋名称備考.TabIndex = 493
        Me.lbl部屋名称備考.Text = "部屋名称備考"
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox21.Controls.Add(Me.MySelectYomi1)
        Me.GroupBox21.Controls.Add(Me.chk無効)
        Me.GroupBox21.Controls.Add(Me.lbl対象年月を基準として検索)
        Me.GroupBox21.Controls.Add(Me.txt氏名)
        Me.GroupBox21.Controls.Add(Me.cmb調剤年月)
        Me.GroupBox21.Controls.Add(Me.lbl調剤年月)
        Me.GroupBox21.Controls.Add(Me.lbl氏名)
        Me.GroupBox21.Controls.Add(Me.cmb性別)
        Me.GroupBox21.Controls.Add(Me.lbl性別)
        Me.GroupBox21.Controls.Add(Me.txt備考)
        Me.GroupBox21.Controls.Add(Me.cmbフロア)
        Me.GroupBox21.Controls.Add(Me.lbl部屋名称備考)
        Me.GroupBox21.Controls.Add(Me.lblフロア)
        Me.GroupBox21.Location = New System.Drawing.Point(20, 100)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(949, 97)
        Me.GroupBox21.TabIndex = 498
        Me.GroupBox21.TabStop = False
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(8, 44)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 502
        '
        'lblフロア
        '
        Me.lblフロア.AutoSize = True
        Me.lblフロア.Location = New System.Drawing.Point(6, 17)
        Me.lblフロア.Name = "lblフロア"
        Me.lblフロア.Size = New System.Drawing.Size(31, 12)
        Me.lblフロア.TabIndex = 281
        Me.lblフロア.Text = "フロア"
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.Location = New System.Drawing.Point(849, 4)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(93, 12)
        Me.lbl表示件数.TabIndex = 283
        Me.lbl表示件数.Text = "表示件数：xxx 件"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Location = New System.Drawing.Point(20, 568)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 497
        '
        'dgv利用者一覧
        '
        Me.dgv利用者一覧._ColumnHeaderHeight = 26
        Me.dgv利用者一覧._ColumnWidth = 120
        Me.dgv利用者一覧._HeaderColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        Me.dgv利用者一覧._IsFooter = False
        Me.dgv利用者一覧._IsShortRow = False
        Me.dgv利用者一覧.AllowUserToAddRows = False
        Me.dgv利用者一覧.AllowUserToResizeColumns = False
        Me.dgv利用者一覧.AllowUserToResizeRows = False
        Me.dgv利用者一覧.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(165, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv利用者一覧.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv利用者一覧.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv利用者一覧.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgv利用者一覧.EnableHeadersVisualStyles = False
        Me.dgv利用者一覧.Location = New System.Drawing.Point(20, 202)
        Me.dgv利用者一覧.Name = "dgv利用者一覧"
        Me.dgv利用者一覧.ReadOnly = True
        Me.dgv利用者一覧.RowHeadersVisible = False
        Me.dgv利用者一覧.RowTemplate.Height = 21
        Me.dgv利用者一覧.Size = New System.Drawing.Size(949, 366)
        Me.dgv利用者一覧.TabIndex = 503
        Me.dgv利用者一覧.TabStop = False
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1._MyMajorNo = en.タブボタン_番号.利用者情報
        Me.My日付表示パネル1._My日付 = New Date(2018, 11, 30, 11, 51, 44, 66)
        Me.My日付表示パネル1._My日付情報_表示 = True
        Me.My日付表示パネル1._My表示パターン = FirstCareV5.My日付表示パネル.en日付表示パネル_表示パターン.年月日_曜日_時分秒
        Me.My日付表示パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My日付表示パネル1.TabIndex = 502
        '
        'f利用者_お薬手帳
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.dgv利用者一覧)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.btn薬局登録)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnお薬情報ダウンロード)
        Me.Controls.Add(Me.GroupBox21)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f利用者_お薬手帳"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fお薬手帳"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgv利用者一覧, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As Timer
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents lbl調剤年月 As Label
    Friend WithEvents btn薬局登録 As Button
    Friend WithEvents chk無効 As CheckBox
    Friend WithEvents lbl対象年月を基準として検索 As Label
    Friend WithEvents txt氏名 As TextBox
    Friend WithEvents cmb調剤年月 As ComboBox
    Friend WithEvents lbl氏名 As Label
    Friend WithEvents cmb性別 As ComboBox
    Friend WithEvents lbl性別 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnお薬情報ダウンロード As Button
    Friend WithEvents Timer2 As Timer
    Friend WithEvents txt備考 As TextBox
    Friend WithEvents cmbフロア As ComboBox
    Friend WithEvents lbl部屋名称備考 As Label
    Friend WithEvents GroupBox21 As GroupBox
    Friend WithEvents lblフロア As Label
    Friend WithEvents lbl表示件数 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents My日付表示パネル1 As My日付表示パネル
    Friend WithEvents dgv利用者一覧 As MyDataGridView
    Friend WithEvents MySelectYomi1 As MySelectYomi
End Class
