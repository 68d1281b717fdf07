<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f提供サービス計画書_H27通所介護計画書評価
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
        Me.components = New System.ComponentModel.Container()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb通所介護計画書 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.tab通所介護計画書評価 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdo短期未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo短期一部 = New System.Windows.Forms.RadioButton()
        Me.rdo短期達成 = New System.Windows.Forms.RadioButton()
        Me.grp長期目標達成度 = New System.Windows.Forms.GroupBox()
        Me.rdo長期未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo長期一部 = New System.Windows.Forms.RadioButton()
        Me.rdo長期達成 = New System.Windows.Forms.RadioButton()
        Me.grp短期目標 = New System.Windows.Forms.GroupBox()
        Me.tb短期目標 = New System.Windows.Forms.TextBox()
        Me.grp長期目標 = New System.Windows.Forms.GroupBox()
        Me.tb長期目標 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lbl評価説明 = New System.Windows.Forms.Label()
        Me.lbl提供内容件数 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grpサービス提供内容評価 = New System.Windows.Forms.GroupBox()
        Me.tb提供内容評価 = New System.Windows.Forms.TextBox()
        Me.grp評価_達成 = New System.Windows.Forms.GroupBox()
        Me.rdo未達成 = New System.Windows.Forms.RadioButton()
        Me.rdo達成一部 = New System.Windows.Forms.RadioButton()
        Me.rdo達成 = New System.Windows.Forms.RadioButton()
        Me.grp評価_実施 = New System.Windows.Forms.GroupBox()
        Me.rdo未実施 = New System.Windows.Forms.RadioButton()
        Me.rdo実施一部 = New System.Windows.Forms.RadioButton()
        Me.rdo実施 = New System.Windows.Forms.RadioButton()
        Me.panel提供内容評価 = New System.Windows.Forms.Panel()
        Me.tableLayoutH27方針評価 = New System.Windows.Forms.TableLayoutPanel()
        Me.tlp提供内容評価メニューHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grp実施後の変化 = New System.Windows.Forms.GroupBox()
        Me.tb実施後の変化 = New System.Windows.Forms.TextBox()
        Me.grp再評価日 = New System.Windows.Forms.GroupBox()
        Me.SMyDate再評価日 = New FirstCareV5.MyDate()
        Me.lbl通所介護計画書 = New System.Windows.Forms.Label()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.My提供サービス_H27計画書ページ切り替えボタン1 = New FirstCareV5.Abstract提供サービス_H27計画書ページ切り替えボタン()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.grp評価者 = New System.Windows.Forms.GroupBox()
        Me.cmb評価者 = New System.Windows.Forms.ComboBox()
        Me.grp共同評価者 = New System.Windows.Forms.GroupBox()
        Me.MyHcmb通所介護共同評価者 = New FirstCareV5.MyHistoryCombo()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab通所介護計画書評価.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp長期目標達成度.SuspendLayout()
        Me.grp短期目標.SuspendLayout()
        Me.grp長期目標.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.grpサービス提供内容評価.SuspendLayout()
        Me.grp評価_達成.SuspendLayout()
        Me.grp評価_実施.SuspendLayout()
        Me.panel提供内容評価.SuspendLayout()
        Me.tlp提供内容評価メニューHeader.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grp実施後の変化.SuspendLayout()
        Me.grp再評価日.SuspendLayout()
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
        'cmb通所介護計画書
        '
        Me.cmb通所介護計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb通所介護計画書.FormattingEnabled = True
        Me.cmb通所介護計画書.Location = New System.Drawing.Point(794, 111)
        Me.cmb通所介護計画書.Name = "cmb通所介護計画書"
        Me.cmb通所介護計画書.Size = New System.Drawing.Size(170, 20)
        Me.cmb通所介護計画書.TabIndex = 263
        Me.cmb通所介護計画書.Tag = ""
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(794, 45)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(60, 23)
        Me.btn保存.TabIndex = 269
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'tab通所介護計画書評価
        '
        Me.tab通所介護計画書評価.Controls.Add(Me.TabPage1)
        Me.tab通所介護計画書評価.Controls.Add(Me.TabPage2)
        Me.tab通所介護計画書評価.Controls.Add(Me.TabPage3)
        Me.tab通所介護計画書評価.Location = New System.Drawing.Point(28, 228)
        Me.tab通所介護計画書評価.Name = "tab通所介護計画書評価"
        Me.tab通所介護計画書評価.SelectedIndex = 0
        Me.tab通所介護計画書評価.Size = New System.Drawing.Size(940, 418)
        Me.tab通所介護計画書評価.TabIndex = 3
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
        Me.TabPage1.Size = New System.Drawing.Size(932, 392)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "利用目標"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdo短期未達成)
        Me.GroupBox1.Controls.Add(Me.rdo短期一部)
        Me.GroupBox1.Controls.Add(Me.rdo短期達成)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 324)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 42)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "短期目標　目標達成度"
        '
        'rdo短期未達成
        '
        Me.rdo短期未達成.AutoSize = True
        Me.rdo短期未達成.Location = New System.Drawing.Point(118, 18)
        Me.rdo短期未達成.Name = "rdo短期未達成"
        Me.rdo短期未達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo短期未達成.TabIndex = 2
        Me.rdo短期未達成.TabStop = True
        Me.rdo短期未達成.Tag = ""
        Me.rdo短期未達成.Text = "未達"
        Me.rdo短期未達成.UseVisualStyleBackColor = True
        '
        'rdo短期一部
        '
        Me.rdo短期一部.AutoSize = True
        Me.rdo短期一部.Location = New System.Drawing.Point(65, 18)
        Me.rdo短期一部.Name = "rdo短期一部"
        Me.rdo短期一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo短期一部.TabIndex = 1
        Me.rdo短期一部.TabStop = True
        Me.rdo短期一部.Tag = ""
        Me.rdo短期一部.Text = "一部"
        Me.rdo短期一部.UseVisualStyleBackColor = True
        '
        'rdo短期達成
        '
        Me.rdo短期達成.AutoSize = True
        Me.rdo短期達成.Location = New System.Drawing.Point(12, 18)
        Me.rdo短期達成.Name = "rdo短期達成"
        Me.rdo短期達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo短期達成.TabIndex = 0
        Me.rdo短期達成.TabStop = True
        Me.rdo短期達成.Tag = ""
        Me.rdo短期達成.Text = "達成"
        Me.rdo短期達成.UseVisualStyleBackColor = True
        '
        'grp長期目標達成度
        '
        Me.grp長期目標達成度.Controls.Add(Me.rdo長期未達成)
        Me.grp長期目標達成度.Controls.Add(Me.rdo長期一部)
        Me.grp長期目標達成度.Controls.Add(Me.rdo長期達成)
        Me.grp長期目標達成度.Location = New System.Drawing.Point(28, 131)
        Me.grp長期目標達成度.Name = "grp長期目標達成度"
        Me.grp長期目標達成度.Size = New System.Drawing.Size(180, 42)
        Me.grp長期目標達成度.TabIndex = 1
        Me.grp長期目標達成度.TabStop = False
        Me.grp長期目標達成度.Text = "長期目標　目標達成度"
        '
        'rdo長期未達成
        '
        Me.rdo長期未達成.AutoSize = True
        Me.rdo長期未達成.Location = New System.Drawing.Point(118, 18)
        Me.rdo長期未達成.Name = "rdo長期未達成"
        Me.rdo長期未達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo長期未達成.TabIndex = 2
        Me.rdo長期未達成.TabStop = True
        Me.rdo長期未達成.Tag = ""
        Me.rdo長期未達成.Text = "未達"
        Me.rdo長期未達成.UseVisualStyleBackColor = True
        '
        'rdo長期一部
        '
        Me.rdo長期一部.AutoSize = True
        Me.rdo長期一部.Location = New System.Drawing.Point(65, 18)
        Me.rdo長期一部.Name = "rdo長期一部"
        Me.rdo長期一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo長期一部.TabIndex = 1
        Me.rdo長期一部.TabStop = True
        Me.rdo長期一部.Tag = ""
        Me.rdo長期一部.Text = "一部"
        Me.rdo長期一部.UseVisualStyleBackColor = True
        '
        'rdo長期達成
        '
        Me.rdo長期達成.AutoSize = True
        Me.rdo長期達成.Location = New System.Drawing.Point(12, 18)
        Me.rdo長期達成.Name = "rdo長期達成"
        Me.rdo長期達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo長期達成.TabIndex = 0
        Me.rdo長期達成.TabStop = True
        Me.rdo長期達成.Tag = ""
        Me.rdo長期達成.Text = "達成"
        Me.rdo長期達成.UseVisualStyleBackColor = True
        '
        'grp短期目標
        '
        Me.grp短期目標.Controls.Add(Me.tb短期目標)
        Me.grp短期目標.Location = New System.Drawing.Point(28, 205)
        Me.grp短期目標.Name = "grp短期目標"
        Me.grp短期目標.Size = New System.Drawing.Size(593, 113)
        Me.grp短期目標.TabIndex = 2
        Me.grp短期目標.TabStop = False
        Me.grp短期目標.Text = "短期目標"
        '
        'tb短期目標
        '
        Me.tb短期目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tb短期目標.Location = New System.Drawing.Point(14, 18)
        Me.tb短期目標.Multiline = True
        Me.tb短期目標.Name = "tb短期目標"
        Me.tb短期目標.ReadOnly = True
        Me.tb短期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb短期目標.Size = New System.Drawing.Size(568, 85)
        Me.tb短期目標.TabIndex = 0
        Me.tb短期目標.TabStop = False
        '
        'grp長期目標
        '
        Me.grp長期目標.Controls.Add(Me.tb長期目標)
        Me.grp長期目標.Location = New System.Drawing.Point(28, 11)
        Me.grp長期目標.Name = "grp長期目標"
        Me.grp長期目標.Size = New System.Drawing.Size(593, 113)
        Me.grp長期目標.TabIndex = 0
        Me.grp長期目標.TabStop = False
        Me.grp長期目標.Text = "長期目標"
        '
        'tb長期目標
        '
        Me.tb長期目標.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.tb長期目標.Location = New System.Drawing.Point(14, 18)
        Me.tb長期目標.Multiline = True
        Me.tb長期目標.Name = "tb長期目標"
        Me.tb長期目標.ReadOnly = True
        Me.tb長期目標.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb長期目標.Size = New System.Drawing.Size(568, 85)
        Me.tb長期目標.TabIndex = 0
        Me.tb長期目標.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage2.Controls.Add(Me.lbl評価説明)
        Me.TabPage2.Controls.Add(Me.lbl提供内容件数)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.grpサービス提供内容評価)
        Me.TabPage2.Controls.Add(Me.grp評価_達成)
        Me.TabPage2.Controls.Add(Me.grp評価_実施)
        Me.TabPage2.Controls.Add(Me.panel提供内容評価)
        Me.TabPage2.Controls.Add(Me.tlp提供内容評価メニューHeader)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(932, 392)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "サービス提供内容"
        '
        'lbl評価説明
        '
        Me.lbl評価説明.AutoSize = True
        Me.lbl評価説明.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl評価説明.Location = New System.Drawing.Point(5, 202)
        Me.lbl評価説明.Name = "lbl評価説明"
        Me.lbl評価説明.Size = New System.Drawing.Size(413, 12)
        Me.lbl評価説明.TabIndex = 6
        Me.lbl評価説明.Text = "※評価する「目的とケアの提供方針・内容」をクリックしてから評価します"
        '
        'lbl提供内容件数
        '
        Me.lbl提供内容件数.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl提供内容件数.ForeColor = System.Drawing.Color.Gray
        Me.lbl提供内容件数.Location = New System.Drawing.Point(866, 198)
        Me.lbl提供内容件数.Name = "lbl提供内容件数"
        Me.lbl提供内容件数.Size = New System.Drawing.Size(56, 12)
        Me.lbl提供内容件数.TabIndex = 0
        Me.lbl提供内容件数.Text = "5件"
        Me.lbl提供内容件数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(753, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "登録件数"
        '
        'grpサービス提供内容評価
        '
        Me.grpサービス提供内容評価.Controls.Add(Me.tb提供内容評価)
        Me.grpサービス提供内容評価.Location = New System.Drawing.Point(23, 277)
        Me.grpサービス提供内容評価.Name = "grpサービス提供内容評価"
        Me.grpサービス提供内容評価.Size = New System.Drawing.Size(403, 105)
        Me.grpサービス提供内容評価.TabIndex = 5
        Me.grpサービス提供内容評価.TabStop = False
        Me.grpサービス提供内容評価.Text = "評価（効果、満足度など）"
        '
        'tb提供内容評価
        '
        Me.tb提供内容評価.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb提供内容評価.Location = New System.Drawing.Point(12, 20)
        Me.tb提供内容評価.MaxLength = 2000
        Me.tb提供内容評価.Multiline = True
        Me.tb提供内容評価.Name = "tb提供内容評価"
        Me.tb提供内容評価.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb提供内容評価.Size = New System.Drawing.Size(375, 78)
        Me.tb提供内容評価.TabIndex = 0
        '
        'grp評価_達成
        '
        Me.grp評価_達成.Controls.Add(Me.rdo未達成)
        Me.grp評価_達成.Controls.Add(Me.rdo達成一部)
        Me.grp評価_達成.Controls.Add(Me.rdo達成)
        Me.grp評価_達成.Location = New System.Drawing.Point(303, 223)
        Me.grp評価_達成.Name = "grp評価_達成"
        Me.grp評価_達成.Size = New System.Drawing.Size(224, 39)
        Me.grp評価_達成.TabIndex = 4
        Me.grp評価_達成.TabStop = False
        Me.grp評価_達成.Text = "評価（達成）"
        '
        'rdo未達成
        '
        Me.rdo未達成.AutoSize = True
        Me.rdo未達成.Location = New System.Drawing.Point(138, 17)
        Me.rdo未達成.Name = "rdo未達成"
        Me.rdo未達成.Size = New System.Drawing.Size(59, 16)
        Me.rdo未達成.TabIndex = 2
        Me.rdo未達成.TabStop = True
        Me.rdo未達成.Text = "未達成"
        Me.rdo未達成.UseVisualStyleBackColor = True
        '
        'rdo達成一部
        '
        Me.rdo達成一部.AutoSize = True
        Me.rdo達成一部.Location = New System.Drawing.Point(76, 17)
        Me.rdo達成一部.Name = "rdo達成一部"
        Me.rdo達成一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo達成一部.TabIndex = 1
        Me.rdo達成一部.TabStop = True
        Me.rdo達成一部.Text = "一部"
        Me.rdo達成一部.UseVisualStyleBackColor = True
        '
        'rdo達成
        '
        Me.rdo達成.AutoSize = True
        Me.rdo達成.Location = New System.Drawing.Point(13, 17)
        Me.rdo達成.Name = "rdo達成"
        Me.rdo達成.Size = New System.Drawing.Size(47, 16)
        Me.rdo達成.TabIndex = 0
        Me.rdo達成.TabStop = True
        Me.rdo達成.Text = "達成"
        Me.rdo達成.UseVisualStyleBackColor = True
        '
        'grp評価_実施
        '
        Me.grp評価_実施.Controls.Add(Me.rdo未実施)
        Me.grp評価_実施.Controls.Add(Me.rdo実施一部)
        Me.grp評価_実施.Controls.Add(Me.rdo実施)
        Me.grp評価_実施.Location = New System.Drawing.Point(23, 223)
        Me.grp評価_実施.Name = "grp評価_実施"
        Me.grp評価_実施.Size = New System.Drawing.Size(224, 39)
        Me.grp評価_実施.TabIndex = 3
        Me.grp評価_実施.TabStop = False
        Me.grp評価_実施.Text = "評価（実施）"
        '
        'rdo未実施
        '
        Me.rdo未実施.AutoSize = True
        Me.rdo未実施.Location = New System.Drawing.Point(141, 17)
        Me.rdo未実施.Name = "rdo未実施"
        Me.rdo未実施.Size = New System.Drawing.Size(59, 16)
        Me.rdo未実施.TabIndex = 2
        Me.rdo未実施.TabStop = True
        Me.rdo未実施.Text = "未実施"
        Me.rdo未実施.UseVisualStyleBackColor = True
        '
        'rdo実施一部
        '
        Me.rdo実施一部.AutoSize = True
        Me.rdo実施一部.Location = New System.Drawing.Point(75, 17)
        Me.rdo実施一部.Name = "rdo実施一部"
        Me.rdo実施一部.Size = New System.Drawing.Size(47, 16)
        Me.rdo実施一部.TabIndex = 1
        Me.rdo実施一部.TabStop = True
        Me.rdo実施一部.Text = "一部"
        Me.rdo実施一部.UseVisualStyleBackColor = True
        '
        'rdo実施
        '
        Me.rdo実施.AutoSize = True
        Me.rdo実施.Location = New System.Drawing.Point(12, 17)
        Me.rdo実施.Name = "rdo実施"
        Me.rdo実施.Size = New System.Drawing.Size(47, 16)
        Me.rdo実施.TabIndex = 0
        Me.rdo実施.TabStop = True
        Me.rdo実施.Text = "実施"
        Me.rdo実施.UseVisualStyleBackColor = True
        '
        'panel提供内容評価
        '
        Me.panel提供内容評価.AutoScroll = True
        Me.panel提供内容評価.BackColor = System.Drawing.Color.Gainsboro
        Me.panel提供内容評価.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel提供内容評価.Controls.Add(Me.tableLayoutH27方針評価)
        Me.panel提供内容評価.Location = New System.Drawing.Point(1, 33)
        Me.panel提供内容評価.Name = "panel提供内容評価"
        Me.panel提供内容評価.Size = New System.Drawing.Size(930, 161)
        Me.panel提供内容評価.TabIndex = 2
        '
        'tableLayoutH27方針評価
        '
        Me.tableLayoutH27方針評価.AutoSize = True
        Me.tableLayoutH27方針評価.BackColor = System.Drawing.Color.Gainsboro
        Me.tableLayoutH27方針評価.ColumnCount = 1
        Me.tableLayoutH27方針評価.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 910.0!))
        Me.tableLayoutH27方針評価.Location = New System.Drawing.Point(0, 0)
        Me.tableLayoutH27方針評価.Margin = New System.Windows.Forms.Padding(0)
        Me.tableLayoutH27方針評価.Name = "tableLayoutH27方針評価"
        Me.tableLayoutH27方針評価.RowCount = 1
        Me.tableLayoutH27方針評価.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tableLayoutH27方針評価.Size = New System.Drawing.Size(910, 45)
        Me.tableLayoutH27方針評価.TabIndex = 0
        '
        'tlp提供内容評価メニューHeader
        '
        Me.tlp提供内容評価メニューHeader.BackColor = System.Drawing.Color.LightGray
        Me.tlp提供内容評価メニューHeader.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlp提供内容評価メニューHeader.ColumnCount = 4
        Me.tlp提供内容評価メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 41.0!))
        Me.tlp提供内容評価メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 560.0!))
        Me.tlp提供内容評価メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlp提供内容評価メニューHeader.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 205.0!))
        Me.tlp提供内容評価メニューHeader.Controls.Add(Me.Label3, 1, 0)
        Me.tlp提供内容評価メニューHeader.Controls.Add(Me.Label4, 2, 0)
        Me.tlp提供内容評価メニューHeader.Controls.Add(Me.Label5, 3, 0)
        Me.tlp提供内容評価メニューHeader.Controls.Add(Me.Label1, 0, 0)
        Me.tlp提供内容評価メニューHeader.Location = New System.Drawing.Point(1, 2)
        Me.tlp提供内容評価メニューHeader.Name = "tlp提供内容評価メニューHeader"
        Me.tlp提供内容評価メニューHeader.RowCount = 1
        Me.tlp提供内容評価メニューHeader.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlp提供内容評価メニューHeader.Size = New System.Drawing.Size(929, 32)
        Me.tlp提供内容評価メニューHeader.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(46, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(554, 30)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "目的とケアの提供方針・内容"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(607, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(147, 30)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "開始年月"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(761, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(199, 30)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "終了年月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1.Location = New System.Drawing.Point(4, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "No"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.TabPage3.Controls.Add(Me.grp実施後の変化)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(932, 392)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "実施後の変化（総括）"
        '
        'grp実施後の変化
        '
        Me.grp実施後の変化.Controls.Add(Me.tb実施後の変化)
        Me.grp実施後の変化.Location = New System.Drawing.Point(23, 24)
        Me.grp実施後の変化.Name = "grp実施後の変化"
        Me.grp実施後の変化.Size = New System.Drawing.Size(601, 128)
        Me.grp実施後の変化.TabIndex = 1
        Me.grp実施後の変化.TabStop = False
        Me.grp実施後の変化.Text = "実施後の変化"
        '
        'tb実施後の変化
        '
        Me.tb実施後の変化.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.tb実施後の変化.Location = New System.Drawing.Point(14, 19)
        Me.tb実施後の変化.Multiline = True
        Me.tb実施後の変化.Name = "tb実施後の変化"
        Me.tb実施後の変化.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb実施後の変化.Size = New System.Drawing.Size(568, 100)
        Me.tb実施後の変化.TabIndex = 0
        Me.tb実施後の変化.Tag = "実施後の変化,varchar,4000"
        '
        'grp再評価日
        '
        Me.grp再評価日.Controls.Add(Me.SMyDate再評価日)
        Me.grp再評価日.Location = New System.Drawing.Point(273, 136)
        Me.grp再評価日.Name = "grp再評価日"
        Me.grp再評価日.Size = New System.Drawing.Size(140, 40)
        Me.grp再評価日.TabIndex = 0
        Me.grp再評価日.TabStop = False
        Me.grp再評価日.Text = "評価日"
        '
        'SMyDate再評価日
        '
        Me.SMyDate再評価日._MyIsReadOnly = False
        Me.SMyDate再評価日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.SMyDate再評価日._MyIsボタン表示 = True
        Me.SMyDate再評価日._My日付 = New Date(CType(0, Long))
        Me.SMyDate再評価日.BackColor = System.Drawing.Color.White
        Me.SMyDate再評価日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.SMyDate再評価日.Location = New System.Drawing.Point(7, 13)
        Me.SMyDate再評価日.Name = "SMyDate再評価日"
        Me.SMyDate再評価日.Size = New System.Drawing.Size(125, 19)
        Me.SMyDate再評価日.TabIndex = 0
        Me.SMyDate再評価日.Tag = "再評価日,datetime"
        '
        'lbl通所介護計画書
        '
        Me.lbl通所介護計画書.AutoSize = True
        Me.lbl通所介護計画書.Location = New System.Drawing.Point(792, 96)
        Me.lbl通所介護計画書.Name = "lbl通所介護計画書"
        Me.lbl通所介護計画書.Size = New System.Drawing.Size(89, 12)
        Me.lbl通所介護計画書.TabIndex = 271
        Me.lbl通所介護計画書.Text = "通所介護計画書"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(860, 46)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(59, 22)
        Me.btn印刷.TabIndex = 272
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'My提供サービス_H27計画書ページ切り替えボタン1
        '
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Location = New System.Drawing.Point(28, 96)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Name = "My提供サービス_H27計画書ページ切り替えボタン1"
        Me.My提供サービス_H27計画書ページ切り替えボタン1.Size = New System.Drawing.Size(712, 35)
        Me.My提供サービス_H27計画書ページ切り替えボタン1.TabIndex = 258
        Me.My提供サービス_H27計画書ページ切り替えボタン1.タブシート_番号 = en.タブシート_番号.提供サービス計画書_通所介護
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1._MyIs他支援事業所 = False
        Me.My利用者パネル1._MyIs公費あり = False
        Me.My利用者パネル1._MyIs負担額減額あり = False
        Me.My利用者パネル1._MyMajorNo = en.タブボタン_番号.TOP画面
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
        Me.My利用者パネル1._My生年月日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My申請区分 = "　----"
        Me.My利用者パネル1._My要介護度 = ""
        Me.My利用者パネル1._My認定有効期間_文字色 = System.Drawing.Color.Black
        Me.My利用者パネル1._My認定有効期間_終了日 = New Date(CType(0, Long))
        Me.My利用者パネル1._My認定有効期間_開始日 = New Date(CType(0, Long))
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(712, 56)
        Me.My利用者パネル1.TabIndex = 257
        '
        'grp評価者
        '
        Me.grp評価者.Controls.Add(Me.cmb評価者)
        Me.grp評価者.Location = New System.Drawing.Point(28, 136)
        Me.grp評価者.Name = "grp評価者"
        Me.grp評価者.Size = New System.Drawing.Size(216, 38)
        Me.grp評価者.TabIndex = 273
        Me.grp評価者.TabStop = False
        Me.grp評価者.Text = "評価者"
        '
        'cmb評価者
        '
        Me.cmb評価者.FormattingEnabled = True
        Me.cmb評価者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb評価者.Location = New System.Drawing.Point(7, 13)
        Me.cmb評価者.Name = "cmb評価者"
        Me.cmb評価者.Size = New System.Drawing.Size(200, 20)
        Me.cmb評価者.TabIndex = 3
        Me.cmb評価者.Tag = "評価者,varchar,50"
        '
        'grp共同評価者
        '
        Me.grp共同評価者.Controls.Add(Me.MyHcmb通所介護共同評価者)
        Me.grp共同評価者.Location = New System.Drawing.Point(28, 182)
        Me.grp共同評価者.Name = "grp共同評価者"
        Me.grp共同評価者.Size = New System.Drawing.Size(497, 40)
        Me.grp共同評価者.TabIndex = 274
        Me.grp共同評価者.TabStop = False
        Me.grp共同評価者.Text = "共同評価者"
        '
        'MyHcmb通所介護共同評価者
        '
        Me.MyHcmb通所介護共同評価者._MyMax漢字文字数 = 38
        Me.MyHcmb通所介護共同評価者._Myかな漢字モード = True
        Me.MyHcmb通所介護共同評価者._Myかな漢字モード_半角カタカナ固定 = False
        Me.MyHcmb通所介護共同評価者._Myツールチップ = Nothing
        Me.MyHcmb通所介護共同評価者._Myデータ取得または設定 = ""
        Me.MyHcmb通所介護共同評価者._Myヒストリ項目名 = "H27_通所介護共同作成者"
        Me.MyHcmb通所介護共同評価者.BackColor = System.Drawing.Color.White
        Me.MyHcmb通所介護共同評価者.Location = New System.Drawing.Point(7, 14)
        Me.MyHcmb通所介護共同評価者.Name = "MyHcmb通所介護共同評価者"
        Me.MyHcmb通所介護共同評価者.Size = New System.Drawing.Size(484, 20)
        Me.MyHcmb通所介護共同評価者.TabIndex = 275
        Me.MyHcmb通所介護共同評価者.Tag = "共同評価者,varchar,76"
        '
        'f提供サービス計画書_H27通所介護計画書評価
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.grp再評価日)
        Me.Controls.Add(Me.grp共同評価者)
        Me.Controls.Add(Me.grp評価者)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.lbl通所介護計画書)
        Me.Controls.Add(Me.cmb通所介護計画書)
        Me.Controls.Add(Me.tab通所介護計画書評価)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.My提供サービス_H27計画書ページ切り替えボタン1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_H27通所介護計画書評価"
        Me.ShowInTaskbar = False
        Me.Text = "f利用者_被保画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab通所介護計画書評価.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp長期目標達成度.ResumeLayout(False)
        Me.grp長期目標達成度.PerformLayout()
        Me.grp短期目標.ResumeLayout(False)
        Me.grp短期目標.PerformLayout()
        Me.grp長期目標.ResumeLayout(False)
        Me.grp長期目標.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.grpサービス提供内容評価.ResumeLayout(False)
        Me.grpサービス提供内容評価.PerformLayout()
        Me.grp評価_達成.ResumeLayout(False)
        Me.grp評価_達成.PerformLayout()
        Me.grp評価_実施.ResumeLayout(False)
        Me.grp評価_実施.PerformLayout()
        Me.panel提供内容評価.ResumeLayout(False)
        Me.panel提供内容評価.PerformLayout()
        Me.tlp提供内容評価メニューHeader.ResumeLayout(False)
        Me.tlp提供内容評価メニューHeader.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.grp実施後の変化.ResumeLayout(False)
        Me.grp実施後の変化.PerformLayout()
        Me.grp再評価日.ResumeLayout(False)
        Me.grp評価者.ResumeLayout(False)
        Me.grp共同評価者.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents My提供サービス_H27計画書ページ切り替えボタン1 As Abstract提供サービス_H27計画書ページ切り替えボタン
    Friend WithEvents My利用者パネル1 As My利用者パネル
    Friend WithEvents cmb通所介護計画書 As ComboBox
    Friend WithEvents btn保存 As Button
    Friend WithEvents tab通所介護計画書評価 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents grp短期目標 As GroupBox
    Friend WithEvents tb短期目標 As TextBox
    Friend WithEvents grp長期目標 As GroupBox
    Friend WithEvents tb長期目標 As TextBox
    Friend WithEvents rdo長期達成 As RadioButton
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents rdo短期未達成 As RadioButton
    Friend WithEvents rdo短期一部 As RadioButton
    Friend WithEvents rdo短期達成 As RadioButton
    Friend WithEvents grp長期目標達成度 As GroupBox
    Friend WithEvents rdo長期未達成 As RadioButton
    Friend WithEvents rdo長期一部 As RadioButton
    Friend WithEvents grp実施後の変化 As GroupBox
    Friend WithEvents tb実施後の変化 As TextBox
    Friend WithEvents grp再評価日 As GroupBox
    Friend WithEvents SMyDate再評価日 As MyDate
    Friend WithEvents tlp提供内容評価メニューHeader As TableLayoutPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents panel提供内容評価 As Panel
    Friend WithEvents tableLayoutH27方針評価 As TableLayoutPanel
    Friend WithEvents grp評価_実施 As GroupBox
    Friend WithEvents grp評価_達成 As GroupBox
    Friend WithEvents grpサービス提供内容評価 As GroupBox
    Friend WithEvents lbl提供内容件数 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents tb提供内容評価 As TextBox
    Friend WithEvents rdo未達成 As RadioButton
    Friend WithEvents rdo達成一部 As RadioButton
    Friend WithEvents rdo達成 As RadioButton
    Friend WithEvents rdo未実施 As RadioButton
    Friend WithEvents rdo実施一部 As RadioButton
    Friend WithEvents rdo実施 As RadioButton
    Friend WithEvents lbl通所介護計画書 As Label
    Friend WithEvents btn印刷 As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents grp評価者 As GroupBox
    Friend WithEvents cmb評価者 As ComboBox
    Friend WithEvents grp共同評価者 As GroupBox
    Friend WithEvents lbl評価説明 As Label
    Friend WithEvents MyHcmb通所介護共同評価者 As MyHistoryCombo
End Class
