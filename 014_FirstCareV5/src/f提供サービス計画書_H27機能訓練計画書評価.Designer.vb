<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_H27機能訓練計画書評価
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grp実施後の変化 = New System.Windows.Forms.GroupBox()
        Me.tb実施後の変化 = New System.Windows.Forms.TextBox()
        Me.grp再評価日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate再評価日 = New FirstCareV5.MyDate()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdo加算1短期未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo加算1短期一部 = New System.Windows.Forms.RadioButton()
        Me.rdo加算1短期達成 = New System.Windows.Forms.RadioButton()
        Me.grp長期目標達成度 = New System.Windows.Forms.GroupBox()
        Me.rdo加算1長期未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo加算1長期一部 = New System.Windows.Forms.RadioButton()
        Me.rdo加算1長期達成 = New System.Windows.Forms.RadioButton()
        Me.grp短期目標 = New System.Windows.Forms.GroupBox()
        Me.tb加算1短期目標 = New System.Windows.Forms.TextBox()
        Me.grp長期目標 = New System.Windows.Forms.GroupBox()
        Me.tb加算1長期目標 = New System.Windows.Forms.TextBox()
        Me.tab機能訓練計画書評価 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tb加算2長期目標 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rdo加算2長期未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo加算2長期一部 = New System.Windows.Forms.RadioButton()
        Me.rdo加算2長期達成 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.tb加算2短期目標 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rdo加算2短期未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo加算2短期一部 = New System.Windows.Forms.RadioButton()
        Me.rdo加算2短期達成 = New System.Windows.Forms.RadioButton()
        Me.cmb機能訓練計画書 = New System.Windows.Forms.ComboBox()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grp評価者 = New System.Windows.Forms.GroupBox()
        Me.cmb評価者 = New System.Windows.Forms.ComboBox()
        Me.grp共同評価者 = New System.Windows.Forms.GroupBox()
        Me.MyHcmb機能訓練共同評価者 = New FirstCareV5.MyHistoryCombo()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb通所介護計画書 = New System.Windows.Forms.ComboBox()
        Me.cmb機能訓練計画書_評価 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.My提供サービス_H27計画書ページ切り替えボタン1 = New FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.grp実施後の変化.SuspendLayout()
        Me.grp再評価日.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp長期目標達成度.SuspendLayout()
        Me.grp短期目標.SuspendLayout()
        Me.grp長期目標.SuspendLayout()
        Me.tab機能訓練計画書評価.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.grp評価者.SuspendLayout()
        Me.grp共同評価者.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_2_計画
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(793, 47)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(60, 23)
        Me.btn保存.TabIndex = 269
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.grp実施後の変化)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(932, 382)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "実施後の変化（総括）"
        '
        'grp実施後の変化
        '
        Me.grp実施後の変化.Controls.Add(Me.tb実施後の変化)
        Me.grp実施後の変化.Location = New System.Drawing.Point(23, 24)
        Me.grp実施後の変化.Name = "grp実施後の変化"
        Me.grp実施後の変化.Size = New System.Drawing.Size(595, 150)
        Me.grp実施後の変化.TabIndex = 2
        Me.grp実施後の変化.TabStop = False
        Me.grp実施後の変化.Text = "実施後の変化"
        '
        'tb実施後の変化
        '
        Me.tb実施後の変化.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb実施後の変化.Location = New System.Drawing.Point(11, 19)
        Me.tb実施後の変化.MaxLength = 2000
        Me.tb実施後の変化.Multiline = True
        Me.tb実施後の変化.Name = "tb実施後の変化"
        Me.tb実施後の変化.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb実施後の変化.Size = New System.Drawing.Size(570, 121)
        Me.tb実施後の変化.TabIndex = 267
        Me.tb実施後の変化.Tag = ""
        '
        'grp再評価日
        '
        Me.grp再評価日.Controls.Add(Me.SMyDate再評価日)
        Me.grp再評価日.Location = New System.Drawing.Point(273, 141)
        Me.grp再評価日.Name = "grp再評価日"
        Me.grp再評価日.Size = New System.Drawing.Size(140, 40)
        Me.grp再評価日.TabIndex = 266
        Me.grp再評価日.TabStop = False
        Me.grp再評価日.Text = "評価日"
        '
        'SMyDate再評価日
        '
        Me.SMyDate再評価日._MyIsReadOnly = False
        Me.SMyDate再評価日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate再評価日._MyIsボタン表示 = True
        Me.SMyDate再評価日._My日付 = New Date(0L)
        Me.SMyDate再評価日.BackColor = System.Drawing.Color.White
        Me.SMyDate再評価日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate再評価日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate再評価日.Name = "SMyDate再評価日"
        Me.SMyDate再評価日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate再評価日.TabIndex = 261
        Me.SMyDate再評価日.Tag = ""
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.grp長期目標達成度)
        Me.TabPage1.Controls.Add(Me.grp短期目標)
        Me.TabPage1.Controls.Add(Me.grp長期目標)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(932, 382)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "目標加算Ⅰ"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.rdo加算1短期未達成)
        Me.GroupBox1.Controls.Add(Me.rdo加算1短期一部)
        Me.GroupBox1.Controls.Add(Me.rdo加算1短期達成)
        Me.GroupBox1.Location = New System.Drawing.Point(31, 322)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 42)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "短期目標　目標達成度"
        '
        'rdo加算1短期未達成
        '
        Me.rdo加算1短期未達成.AutoSize = True
        Me.rdo加算1短期未達成.Location = New System.Drawing.Point(118, 18)
        Me.rdo加算1短期未達成.Name = "rdo加算1短期未達成"
        Me.rdo加算1短期未達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算1短期未達成.TabIndex = 3
        Me.rdo加算1短期未達成.TabStop = True
        Me.rdo加算1短期未達成.Tag = ""
        Me.rdo加算1短期未達成.Text = "未達"
        Me.rdo加算1短期未達成.UseVisualStyleBackColor = True
        '
        'rdo加算1短期一部
        '
        Me.rdo加算1短期一部.AutoSize = True
        Me.rdo加算1短期一部.Location = New System.Drawing.Point(65, 18)
        Me.rdo加算1短期一部.Name = "rdo加算1短期一部"
        Me.rdo加算1短期一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算1短期一部.TabIndex = 3
        Me.rdo加算1短期一部.TabStop = True
        Me.rdo加算1短期一部.Tag = ""
        Me.rdo加算1短期一部.Text = "一部"
        Me.rdo加算1短期一部.UseVisualStyleBackColor = True
        '
        'rdo加算1短期達成
        '
        Me.rdo加算1短期達成.AutoSize = True
        Me.rdo加算1短期達成.Location = New System.Drawing.Point(12, 18)
        Me.rdo加算1短期達成.Name = "rdo加算1短期達成"
        Me.rdo加算1短期達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算1短期達成.TabIndex = 3
        Me.rdo加算1短期達成.TabStop = True
        Me.rdo加算1短期達成.Tag = ""
        Me.rdo加算1短期達成.Text = "達成"
        Me.rdo加算1短期達成.UseVisualStyleBackColor = True
        '
        'grp長期目標達成度
        '
        Me.grp長期目標達成度.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.grp長期目標達成度.Controls.Add(Me.rdo加算1長期未達成)
        Me.grp長期目標達成度.Controls.Add(Me.rdo加算1長期一部)
        Me.grp長期目標達成度.Controls.Add(Me.rdo加算1長期達成)
        Me.grp長期目標達成度.Location = New System.Drawing.Point(31, 135)
        Me.grp長期目標達成度.Name = "grp長期目標達成度"
        Me.grp長期目標達成度.Size = New System.Drawing.Size(180, 42)
        Me.grp長期目標達成度.TabIndex = 4
        Me.grp長期目標達成度.TabStop = False
        Me.grp長期目標達成度.Text = "長期目標　目標達成度"
        '
        'rdo加算1長期未達成
        '
        Me.rdo加算1長期未達成.AutoSize = True
        Me.rdo加算1長期未達成.Location = New System.Drawing.Point(118, 18)
        Me.rdo加算1長期未達成.Name = "rdo加算1長期未達成"
        Me.rdo加算1長期未達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算1長期未達成.TabIndex = 3
        Me.rdo加算1長期未達成.TabStop = True
        Me.rdo加算1長期未達成.Tag = ""
        Me.rdo加算1長期未達成.Text = "未達"
        Me.rdo加算1長期未達成.UseVisualStyleBackColor = True
        '
        'rdo加算1長期一部
        '
        Me.rdo加算1長期一部.AutoSize = True
        Me.rdo加算1長期一部.Location = New System.Drawing.Point(65, 18)
        Me.rdo加算1長期一部.Name = "rdo加算1長期一部"
        Me.rdo加算1長期一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算1長期一部.TabIndex = 3
        Me.rdo加算1長期一部.TabStop = True
        Me.rdo加算1長期一部.Tag = ""
        Me.rdo加算1長期一部.Text = "一部"
        Me.rdo加算1長期一部.UseVisualStyleBackColor = True
        '
        'rdo加算1長期達成
        '
        Me.rdo加算1長期達成.AutoSize = True
        Me.rdo加算1長期達成.Location = New System.Drawing.Point(12, 18)
        Me.rdo加算1長期達成.Name = "rdo加算1長期達成"
        Me.rdo加算1長期達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算1長期達成.TabIndex = 3
        Me.rdo加算1長期達成.TabStop = True
        Me.rdo加算1長期達成.Tag = ""
        Me.rdo加算1長期達成.Text = "達成"
        Me.rdo加算1長期達成.UseVisualStyleBackColor = True
        '
        'grp短期目標
        '
        Me.grp短期目標.Controls.Add(Me.tb加算1短期目標)
        Me.grp短期目標.Location = New System.Drawing.Point(31, 203)
        Me.grp短期目標.Name = "grp短期目標"
        Me.grp短期目標.Size = New System.Drawing.Size(598, 113)
        Me.grp短期目標.TabIndex = 1
        Me.grp短期目標.TabStop = False
        Me.grp短期目標.Text = "短期目標"
        '
        'tb加算1短期目標
        '
        Me.tb加算1短期目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tb加算1短期目標.Location = New System.Drawing.Point(14, 18)
        Me.tb加算1短期目標.Multiline = True
        Me.tb加算1短期目標.Name = "tb加算1短期目標"
        Me.tb加算1短期目標.ReadOnly = True
        Me.tb加算1短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算1短期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算1短期目標.TabIndex = 266
        Me.tb加算1短期目標.TabStop = False
        '
        'grp長期目標
        '
        Me.grp長期目標.Controls.Add(Me.tb加算1長期目標)
        Me.grp長期目標.Location = New System.Drawing.Point(31, 15)
        Me.grp長期目標.Name = "grp長期目標"
        Me.grp長期目標.Size = New System.Drawing.Size(598, 113)
        Me.grp長期目標.TabIndex = 2
        Me.grp長期目標.TabStop = False
        Me.grp長期目標.Text = "長期目標"
        '
        'tb加算1長期目標
        '
        Me.tb加算1長期目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tb加算1長期目標.Location = New System.Drawing.Point(14, 18)
        Me.tb加算1長期目標.Multiline = True
        Me.tb加算1長期目標.Name = "tb加算1長期目標"
        Me.tb加算1長期目標.ReadOnly = True
        Me.tb加算1長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算1長期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算1長期目標.TabIndex = 266
        Me.tb加算1長期目標.TabStop = False
        '
        'tab機能訓練計画書評価
        '
        Me.tab機能訓練計画書評価.Controls.Add(Me.TabPage1)
        Me.tab機能訓練計画書評価.Controls.Add(Me.TabPage2)
        Me.tab機能訓練計画書評価.Controls.Add(Me.TabPage3)
        Me.tab機能訓練計画書評価.Location = New System.Drawing.Point(28, 238)
        Me.tab機能訓練計画書評価.Name = "tab機能訓練計画書評価"
        Me.tab機能訓練計画書評価.SelectedIndex = 0
        Me.tab機能訓練計画書評価.Size = New System.Drawing.Size(940, 408)
        Me.tab機能訓練計画書評価.TabIndex = 270
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(932, 382)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "目標加算Ⅱ"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.tb加算2長期目標)
        Me.GroupBox2.Location = New System.Drawing.Point(31, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(598, 113)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "長期目標"
        '
        'tb加算2長期目標
        '
        Me.tb加算2長期目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tb加算2長期目標.Location = New System.Drawing.Point(14, 18)
        Me.tb加算2長期目標.Multiline = True
        Me.tb加算2長期目標.Name = "tb加算2長期目標"
        Me.tb加算2長期目標.ReadOnly = True
        Me.tb加算2長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算2長期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算2長期目標.TabIndex = 266
        Me.tb加算2長期目標.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.rdo加算2長期未達成)
        Me.GroupBox3.Controls.Add(Me.rdo加算2長期一部)
        Me.GroupBox3.Controls.Add(Me.rdo加算2長期達成)
        Me.GroupBox3.Location = New System.Drawing.Point(31, 135)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(180, 42)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "長期目標　目標達成度"
        '
        'rdo加算2長期未達成
        '
        Me.rdo加算2長期未達成.AutoSize = True
        Me.rdo加算2長期未達成.Location = New System.Drawing.Point(118, 18)
        Me.rdo加算2長期未達成.Name = "rdo加算2長期未達成"
        Me.rdo加算2長期未達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算2長期未達成.TabIndex = 3
        Me.rdo加算2長期未達成.TabStop = True
        Me.rdo加算2長期未達成.Tag = ""
        Me.rdo加算2長期未達成.Text = "未達"
        Me.rdo加算2長期未達成.UseVisualStyleBackColor = True
        '
        'rdo加算2長期一部
        '
        Me.rdo加算2長期一部.AutoSize = True
        Me.rdo加算2長期一部.Location = New System.Drawing.Point(65, 18)
        Me.rdo加算2長期一部.Name = "rdo加算2長期一部"
        Me.rdo加算2長期一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算2長期一部.TabIndex = 3
        Me.rdo加算2長期一部.TabStop = True
        Me.rdo加算2長期一部.Tag = ""
        Me.rdo加算2長期一部.Text = "一部"
        Me.rdo加算2長期一部.UseVisualStyleBackColor = True
        '
        'rdo加算2長期達成
        '
        Me.rdo加算2長期達成.AutoSize = True
        Me.rdo加算2長期達成.Location = New System.Drawing.Point(12, 18)
        Me.rdo加算2長期達成.Name = "rdo加算2長期達成"
        Me.rdo加算2長期達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算2長期達成.TabIndex = 3
        Me.rdo加算2長期達成.TabStop = True
        Me.rdo加算2長期達成.Tag = ""
        Me.rdo加算2長期達成.Text = "達成"
        Me.rdo加算2長期達成.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.tb加算2短期目標)
        Me.GroupBox4.Location = New System.Drawing.Point(31, 203)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(598, 113)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "短期目標"
        '
        'tb加算2短期目標
        '
        Me.tb加算2短期目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tb加算2短期目標.Location = New System.Drawing.Point(14, 18)
        Me.tb加算2短期目標.Multiline = True
        Me.tb加算2短期目標.Name = "tb加算2短期目標"
        Me.tb加算2短期目標.ReadOnly = True
        Me.tb加算2短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb加算2短期目標.Size = New System.Drawing.Size(570, 85)
        Me.tb加算2短期目標.TabIndex = 266
        Me.tb加算2短期目標.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox5.Controls.Add(Me.rdo加算2短期未達成)
        Me.GroupBox5.Controls.Add(Me.rdo加算2短期一部)
        Me.GroupBox5.Controls.Add(Me.rdo加算2短期達成)
        Me.GroupBox5.Location = New System.Drawing.Point(31, 322)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(180, 42)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "短期目標　目標達成度"
        '
        'rdo加算2短期未達成
        '
        Me.rdo加算2短期未達成.AutoSize = True
        Me.rdo加算2短期未達成.Location = New System.Drawing.Point(118, 18)
        Me.rdo加算2短期未達成.Name = "rdo加算2短期未達成"
        Me.rdo加算2短期未達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算2短期未達成.TabIndex = 3
        Me.rdo加算2短期未達成.TabStop = True
        Me.rdo加算2短期未達成.Tag = ""
        Me.rdo加算2短期未達成.Text = "未達"
        Me.rdo加算2短期未達成.UseVisualStyleBackColor = True
        '
        'rdo加算2短期一部
        '
        Me.rdo加算2短期一部.AutoSize = True
        Me.rdo加算2短期一部.Location = New System.Drawing.Point(65, 18)
        Me.rdo加算2短期一部.Name = "rdo加算2短期一部"
        Me.rdo加算2短期一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算2短期一部.TabIndex = 3
        Me.rdo加算2短期一部.TabStop = True
        Me.rdo加算2短期一部.Tag = ""
        Me.rdo加算2短期一部.Text = "一部"
        Me.rdo加算2短期一部.UseVisualStyleBackColor = True
        '
        'rdo加算2短期達成
        '
        Me.rdo加算2短期達成.AutoSize = True
        Me.rdo加算2短期達成.Location = New System.Drawing.Point(12, 18)
        Me.rdo加算2短期達成.Name = "rdo加算2短期達成"
        Me.rdo加算2短期達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo加算2短期達成.TabIndex = 3
        Me.rdo加算2短期達成.TabStop = True
        Me.rdo加算2短期達成.Tag = ""
        Me.rdo加算2短期達成.Text = "達成"
        Me.rdo加算2短期達成.UseVisualStyleBackColor = True
        '
        'cmb機能訓練計画書
        '
        Me.cmb機能訓練計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb機能訓練計画書.FormattingEnabled = True
        Me.cmb機能訓練計画書.Location = New System.Drawing.Point(653, 195)
        Me.cmb機能訓練計画書.Name = "cmb機能訓練計画書"
        Me.cmb機能訓練計画書.Size = New System.Drawing.Size(310, 20)
        Me.cmb機能訓練計画書.TabIndex = 275
        Me.cmb機能訓練計画書.Tag = ""
        Me.cmb機能訓練計画書.Visible = False
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(859, 47)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 23)
        Me.btn印刷.TabIndex = 277
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'grp評価者
        '
        Me.grp評価者.Controls.Add(Me.cmb評価者)
        Me.grp評価者.Location = New System.Drawing.Point(28, 141)
        Me.grp評価者.Name = "grp評価者"
        Me.grp評価者.Size = New System.Drawing.Size(216, 38)
        Me.grp評価者.TabIndex = 278
        Me.grp評価者.TabStop = False
        Me.grp評価者.Text = "評価者"
        '
        'cmb評価者
        '
        Me.cmb評価者.FormattingEnabled = True
        Me.cmb評価者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb評価者.Location = New System.Drawing.Point(7, 13)
        Me.cmb評価者.MaxLength = 25
        Me.cmb評価者.Name = "cmb評価者"
        Me.cmb評価者.Size = New System.Drawing.Size(200, 20)
        Me.cmb評価者.TabIndex = 3
        Me.cmb評価者.Tag = "評価者,varchar,50"
        '
        'grp共同評価者
        '
        Me.grp共同評価者.Controls.Add(Me.MyHcmb機能訓練共同評価者)
        Me.grp共同評価者.Location = New System.Drawing.Point(28, 188)
        Me.grp共同評価者.Name = "grp共同評価者"
        Me.grp共同評価者.Size = New System.Drawing.Size(497, 40)
        Me.grp共同評価者.TabIndex = 279
        Me.grp共同評価者.TabStop = False
        Me.grp共同評価者.Text = "共同評価者"
        '
        'MyHcmb機能訓練共同評価者
        '
        Me.MyHcmb機能訓練共同評価者._MyMax漢字文字数 = 38
        Me.MyHcmb機能訓練共同評価者._Myかな漢字モード = True
        Me.MyHcmb機能訓練共同評価者._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHcmb機能訓練共同評価者._Myツールチップ = Nothing
        Me.MyHcmb機能訓練共同評価者._Myデータ取得または設定 = ""
        Me.MyHcmb機能訓練共同評価者._Myヒストリ項目名 = "H27_機能訓練共同作成者"
        Me.MyHcmb機能訓練共同評価者.BackColor = System.Drawing.Color.White
        Me.MyHcmb機能訓練共同評価者.Location = New System.Drawing.Point(6, 15)
        Me.MyHcmb機能訓練共同評価者.Name = "MyHcmb機能訓練共同評価者"
        Me.MyHcmb機能訓練共同評価者.Size = New System.Drawing.Size(484, 20)
        Me.MyHcmb機能訓練共同評価者.TabIndex = 0
        Me.MyHcmb機能訓練共同評価者.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(525, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 12)
        Me.Label1.TabIndex = 282
        Me.Label1.Text = "通所介護計画書No - 機能訓練計画書No - 機能訓練計画書評価No"
        '
        'cmb通所介護計画書
        '
        Me.cmb通所介護計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb通所介護計画書.FormattingEnabled = True
        Me.cmb通所介護計画書.Location = New System.Drawing.Point(791, 101)
        Me.cmb通所介護計画書.Name = "cmb通所介護計画書"
        Me.cmb通所介護計画書.Size = New System.Drawing.Size(170, 20)
        Me.cmb通所介護計画書.TabIndex = 263
        Me.cmb通所介護計画書.Tag = ""
        Me.cmb通所介護計画書.Visible = False
        '
        'cmb機能訓練計画書_評価
        '
        Me.cmb機能訓練計画書_評価.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb機能訓練計画書_評価.FormattingEnabled = True
        Me.cmb機能訓練計画書_評価.Location = New System.Drawing.Point(526, 157)
        Me.cmb機能訓練計画書_評価.Name = "cmb機能訓練計画書_評価"
        Me.cmb機能訓練計画書_評価.Size = New System.Drawing.Size(454, 20)
        Me.cmb機能訓練計画書_評価.TabIndex = 275
        Me.cmb機能訓練計画書_評価.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(728, 47)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(59, 23)
        Me.btn新規.TabIndex = 283
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(934, 47)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(49, 23)
        Me.btn削除.TabIndex = 261
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'My提供サービス_H27計画書ページ切り替えボタン1
        '
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Location = New System.Drawing.Point(28, 101)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Name = "My提供サービス_H27計画書ページ切り替えボタン1"
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Size = New System.Drawing.Size(711, 35)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.TabIndex = 258
        Me.My提供サービス_H27計画書ページ切り替えボタン1.タブシート_番号 = en.タブシート_番号.提供サービス計画書_通所介護
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.[TOP画面]
        Me.My利用者パネル1._Myケアマネージャ = ""
        Me.My利用者パネル1._My他支援事業所_担当者名 = Nothing
        Me.My利用者パネル1._My他支援事業所名 = Nothing
        Me.My利用者パネル1._My他支援事業所番号 = Nothing
        Me.My利用者パネル1._My利用者連絡先ツールチップ情報 = ""
        Me.My利用者パネル1._My包括支援センター名 = Nothing
        Me.My利用者パネル1._My性別 = ""
        Me.My利用者パネル1._My氏名_名 = ""
        Me.My利用者パネル1._My氏名_名_カナ = ""
        Me.My利用者パネル1._My氏名_姓 = ""
        Me.My利用者パネル1._My氏名_姓_カナ = ""
        Me.My利用者パネル1._My生年月日 = New Date(0L)
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(0L)
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(0L)
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 257
        '
        'f提供サービス計画書_H27機能訓練計画書評価
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.grp再評価日)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grp共同評価者)
        Me.Controls.Add(Me.grp評価者)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.cmb機能訓練計画書_評価)
        Me.Controls.Add(Me.cmb機能訓練計画書)
        Me.Controls.Add(Me.cmb通所介護計画書)
        Me.Controls.Add(Me.tab機能訓練計画書評価)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.My提供サービス_H27計画書ページ切り替えボタン1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_H27機能訓練計画書評価"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.grp実施後の変化.ResumeLayout(False)
        Me.grp実施後の変化.PerformLayout()
        Me.grp再評価日.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp長期目標達成度.ResumeLayout(False)
        Me.grp長期目標達成度.PerformLayout()
        Me.grp短期目標.ResumeLayout(False)
        Me.grp短期目標.PerformLayout()
        Me.grp長期目標.ResumeLayout(False)
        Me.grp長期目標.PerformLayout()
        Me.tab機能訓練計画書評価.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.grp評価者.ResumeLayout(False)
        Me.grp共同評価者.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My提供サービス_H27計画書ページ切り替えボタン1 As FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grp再評価日 As System.Windows.Forms.GroupBox
    Friend WithEvents SMyDate再評価日 As FirstCareV5.MyDate
    Friend WithEvents grp実施後の変化 As System.Windows.Forms.GroupBox
    Friend WithEvents tb実施後の変化 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo加算1短期未達成 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算1短期一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算1短期達成 As System.Windows.Forms.RadioButton
    Friend WithEvents grp長期目標達成度 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo加算1長期未達成 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算1長期一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算1長期達成 As System.Windows.Forms.RadioButton
    Friend WithEvents grp短期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents tb加算1短期目標 As System.Windows.Forms.TextBox
    Friend WithEvents grp長期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents tb加算1長期目標 As System.Windows.Forms.TextBox
    Friend WithEvents tab機能訓練計画書評価 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tb加算2長期目標 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo加算2長期未達成 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算2長期一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算2長期達成 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents tb加算2短期目標 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo加算2短期未達成 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算2短期一部 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo加算2短期達成 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb機能訓練計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grp評価者 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb評価者 As System.Windows.Forms.ComboBox
    Friend WithEvents grp共同評価者 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb通所介護計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents MyHcmb機能訓練共同評価者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents cmb機能訓練計画書_評価 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
End Class
