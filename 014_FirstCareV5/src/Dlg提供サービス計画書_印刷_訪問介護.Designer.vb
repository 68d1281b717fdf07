<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画書_印刷_訪問介護
    Inherits FirstCareV5.AbstractDlg印刷_サービス計画_提供サービス計画書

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
        Me.chk訪問介護計画書 = New System.Windows.Forms.CheckBox()
        Me.grp交付欄文章 = New System.Windows.Forms.GroupBox()
        Me.txt交付欄文章 = New System.Windows.Forms.TextBox()
        Me.rbタイトル_訪問介護計画書 = New System.Windows.Forms.RadioButton()
        Me.rbタイトル_その他 = New System.Windows.Forms.RadioButton()
        Me.lblタイトル_その他 = New System.Windows.Forms.Label()
        Me.txtその他タイトル = New System.Windows.Forms.TextBox()
        Me.rbタイトル_介護予防訪問介護計画書 = New System.Windows.Forms.RadioButton()
        Me.grp出力設定 = New System.Windows.Forms.GroupBox()
        Me.chk交付欄 = New System.Windows.Forms.CheckBox()
        Me.chk利用者同意欄 = New System.Windows.Forms.CheckBox()
        Me.grpサービス提供案内項目 = New System.Windows.Forms.GroupBox()
        Me.grp説明者 = New System.Windows.Forms.GroupBox()
        Me.cmb説明者 = New System.Windows.Forms.ComboBox()
        Me.grpサービス提供案内の文章 = New System.Windows.Forms.GroupBox()
        Me.txtサービス提供案内欄文章 = New System.Windows.Forms.TextBox()
        Me.grp説明日 = New System.Windows.Forms.GroupBox()
        Me.date説明日 = New MyDate()
        Me.grp印刷時の事業所名称 = New System.Windows.Forms.GroupBox()
        Me.chk事業所_印出力 = New System.Windows.Forms.CheckBox()
        Me.MyComboBox自社事業所名称リスト = New MyComboBox自社事業所名称リスト()
        Me.grp交付欄項目 = New System.Windows.Forms.GroupBox()
        Me.chk交付欄_印出力 = New System.Windows.Forms.CheckBox()
        Me.grp交付者 = New System.Windows.Forms.GroupBox()
        Me.cmb交付者 = New System.Windows.Forms.ComboBox()
        Me.grp交付日 = New System.Windows.Forms.GroupBox()
        Me.date交付日 = New MyDate()
        Me.chk同意欄_印出力 = New System.Windows.Forms.CheckBox()
        Me.lbl個別印刷文言 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.gb介護予防.SuspendLayout()
        Me.gb利用者同意欄文章.SuspendLayout()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.grp交付欄文章.SuspendLayout()
        Me.grp出力設定.SuspendLayout()
        Me.grpサービス提供案内項目.SuspendLayout()
        Me.grp説明者.SuspendLayout()
        Me.grpサービス提供案内の文章.SuspendLayout()
        Me.grp説明日.SuspendLayout()
        Me.grp印刷時の事業所名称.SuspendLayout()
        Me.grp交付欄項目.SuspendLayout()
        Me.grp交付者.SuspendLayout()
        Me.grp交付日.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbl個別印刷文言)
        Me.GroupBox1.Controls.Add(Me.chk訪問介護計画書)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 132)
        Me.GroupBox1.Size = New System.Drawing.Size(533, 52)
        Me.GroupBox1.TabIndex = 262
        Me.GroupBox1.Controls.SetChildIndex(Me.chk訪問介護計画書, 0)
        Me.GroupBox1.Controls.SetChildIndex(Me.lbl個別印刷文言, 0)
        '
        'chk介護予防
        '
        Me.chk介護予防.Location = New System.Drawing.Point(144, 12)
        Me.chk介護予防.Visible = False
        '
        'gb介護予防
        '
        Me.gb介護予防.Controls.Add(Me.rbタイトル_介護予防訪問介護計画書)
        Me.gb介護予防.Controls.Add(Me.txtその他タイトル)
        Me.gb介護予防.Controls.Add(Me.lblタイトル_その他)
        Me.gb介護予防.Controls.Add(Me.rbタイトル_その他)
        Me.gb介護予防.Controls.Add(Me.rbタイトル_訪問介護計画書)
        Me.gb介護予防.Location = New System.Drawing.Point(12, 200)
        Me.gb介護予防.Size = New System.Drawing.Size(533, 79)
        Me.gb介護予防.TabIndex = 263
        Me.gb介護予防.Controls.SetChildIndex(Me.rbタイトル_訪問介護計画書, 0)
        Me.gb介護予防.Controls.SetChildIndex(Me.rbタイトル_その他, 0)
        Me.gb介護予防.Controls.SetChildIndex(Me.lblタイトル_その他, 0)
        Me.gb介護予防.Controls.SetChildIndex(Me.txtその他タイトル, 0)
        Me.gb介護予防.Controls.SetChildIndex(Me.rbタイトル_介護予防訪問介護計画書, 0)
        Me.gb介護予防.Controls.SetChildIndex(Me.chk介護予防, 0)
        '
        'gb利用者同意欄文章
        '
        Me.gb利用者同意欄文章.Controls.Add(Me.chk同意欄_印出力)
        Me.gb利用者同意欄文章.Location = New System.Drawing.Point(12, 329)
        Me.gb利用者同意欄文章.Size = New System.Drawing.Size(533, 40)
        Me.gb利用者同意欄文章.TabIndex = 265
        Me.gb利用者同意欄文章.Controls.SetChildIndex(Me.txt同意欄文章, 0)
        Me.gb利用者同意欄文章.Controls.SetChildIndex(Me.chk同意欄_印出力, 0)
        '
        'txt同意欄文章
        '
        Me.txt同意欄文章.Location = New System.Drawing.Point(11, 15)
        Me.txt同意欄文章.MaxLength = 35
        Me.txt同意欄文章.Size = New System.Drawing.Size(432, 19)
        '
        'gb枠外作成年月日
        '
        Me.gb枠外作成年月日.Location = New System.Drawing.Point(319, 81)
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(12, 494)
        Me.gb個人情報保護用印刷.TabIndex = 268
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(699, 576)
        Me.btnCancel.TabIndex = 272
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(599, 576)
        Me.btnOK.TabIndex = 271
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 559)
        Me.GroupBox6.TabIndex = 270
        '
        'chk訪問介護計画書
        '
        Me.chk訪問介護計画書.AutoSize = True
        Me.chk訪問介護計画書.Location = New System.Drawing.Point(144, 21)
        Me.chk訪問介護計画書.Name = "chk訪問介護計画書"
        Me.chk訪問介護計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk訪問介護計画書.TabIndex = 1
        Me.chk訪問介護計画書.Text = "訪問介護計画書"
        Me.chk訪問介護計画書.UseVisualStyleBackColor = True
        '
        'grp交付欄文章
        '
        Me.grp交付欄文章.Controls.Add(Me.txt交付欄文章)
        Me.grp交付欄文章.Location = New System.Drawing.Point(6, 15)
        Me.grp交付欄文章.Name = "grp交付欄文章"
        Me.grp交付欄文章.Size = New System.Drawing.Size(362, 40)
        Me.grp交付欄文章.TabIndex = 0
        Me.grp交付欄文章.TabStop = False
        Me.grp交付欄文章.Text = "交付欄の文章"
        '
        'txt交付欄文章
        '
        Me.txt交付欄文章.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt交付欄文章.Location = New System.Drawing.Point(11, 15)
        Me.txt交付欄文章.MaxLength = 35
        Me.txt交付欄文章.Name = "txt交付欄文章"
        Me.txt交付欄文章.Size = New System.Drawing.Size(321, 19)
        Me.txt交付欄文章.TabIndex = 0
        '
        'rbタイトル_訪問介護計画書
        '
        Me.rbタイトル_訪問介護計画書.AutoSize = True
        Me.rbタイトル_訪問介護計画書.Location = New System.Drawing.Point(15, 18)
        Me.rbタイトル_訪問介護計画書.Name = "rbタイトル_訪問介護計画書"
        Me.rbタイトル_訪問介護計画書.Size = New System.Drawing.Size(107, 16)
        Me.rbタイトル_訪問介護計画書.TabIndex = 6
        Me.rbタイトル_訪問介護計画書.TabStop = True
        Me.rbタイトル_訪問介護計画書.Text = "訪問介護計画書"
        Me.rbタイトル_訪問介護計画書.UseVisualStyleBackColor = True
        '
        'rbタイトル_その他
        '
        Me.rbタイトル_その他.AutoSize = True
        Me.rbタイトル_その他.Location = New System.Drawing.Point(307, 18)
        Me.rbタイトル_その他.Name = "rbタイトル_その他"
        Me.rbタイトル_その他.Size = New System.Drawing.Size(171, 16)
        Me.rbタイトル_その他.TabIndex = 8
        Me.rbタイトル_その他.TabStop = True
        Me.rbタイトル_その他.Text = "その他(第一号訪問サービス等)"
        Me.rbタイトル_その他.UseVisualStyleBackColor = True
        '
        'lblタイトル_その他
        '
        Me.lblタイトル_その他.AutoSize = True
        Me.lblタイトル_その他.Location = New System.Drawing.Point(13, 38)
        Me.lblタイトル_その他.Name = "lblタイトル_その他"
        Me.lblタイトル_その他.Size = New System.Drawing.Size(222, 12)
        Me.lblタイトル_その他.TabIndex = 9
        Me.lblタイトル_その他.Text = "タイトル(その他選択の場合は入力してください)"
        '
        'txtその他タイトル
        '
        Me.txtその他タイトル.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtその他タイトル.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtその他タイトル.Location = New System.Drawing.Point(14, 54)
        Me.txtその他タイトル.MaxLength = 35
        Me.txtその他タイトル.Name = "txtその他タイトル"
        Me.txtその他タイトル.Size = New System.Drawing.Size(429, 19)
        Me.txtその他タイトル.TabIndex = 10
        '
        'rbタイトル_介護予防訪問介護計画書
        '
        Me.rbタイトル_介護予防訪問介護計画書.AutoSize = True
        Me.rbタイトル_介護予防訪問介護計画書.Location = New System.Drawing.Point(144, 18)
        Me.rbタイトル_介護予防訪問介護計画書.Name = "rbタイトル_介護予防訪問介護計画書"
        Me.rbタイトル_介護予防訪問介護計画書.Size = New System.Drawing.Size(155, 16)
        Me.rbタイトル_介護予防訪問介護計画書.TabIndex = 7
        Me.rbタイトル_介護予防訪問介護計画書.TabStop = True
        Me.rbタイトル_介護予防訪問介護計画書.Text = "介護予防訪問介護計画書"
        Me.rbタイトル_介護予防訪問介護計画書.UseVisualStyleBackColor = True
        '
        'grp出力設定
        '
        Me.grp出力設定.Controls.Add(Me.chk交付欄)
        Me.grp出力設定.Controls.Add(Me.chk利用者同意欄)
        Me.grp出力設定.Location = New System.Drawing.Point(12, 285)
        Me.grp出力設定.Name = "grp出力設定"
        Me.grp出力設定.Size = New System.Drawing.Size(533, 38)
        Me.grp出力設定.TabIndex = 264
        Me.grp出力設定.TabStop = False
        Me.grp出力設定.Text = "出力設定"
        '
        'chk交付欄
        '
        Me.chk交付欄.AutoSize = True
        Me.chk交付欄.Checked = True
        Me.chk交付欄.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk交付欄.Location = New System.Drawing.Point(144, 16)
        Me.chk交付欄.Name = "chk交付欄"
        Me.chk交付欄.Size = New System.Drawing.Size(60, 16)
        Me.chk交付欄.TabIndex = 1
        Me.chk交付欄.Text = "交付欄"
        Me.chk交付欄.UseVisualStyleBackColor = True
        '
        'chk利用者同意欄
        '
        Me.chk利用者同意欄.AutoSize = True
        Me.chk利用者同意欄.Checked = True
        Me.chk利用者同意欄.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk利用者同意欄.Location = New System.Drawing.Point(11, 16)
        Me.chk利用者同意欄.Name = "chk利用者同意欄"
        Me.chk利用者同意欄.Size = New System.Drawing.Size(96, 16)
        Me.chk利用者同意欄.TabIndex = 0
        Me.chk利用者同意欄.Text = "利用者同意欄"
        Me.chk利用者同意欄.UseVisualStyleBackColor = True
        '
        'grpサービス提供案内項目
        '
        Me.grpサービス提供案内項目.Controls.Add(Me.grp説明者)
        Me.grpサービス提供案内項目.Controls.Add(Me.grpサービス提供案内の文章)
        Me.grpサービス提供案内項目.Controls.Add(Me.grp説明日)
        Me.grpサービス提供案内項目.Location = New System.Drawing.Point(407, 375)
        Me.grpサービス提供案内項目.Name = "grpサービス提供案内項目"
        Me.grpサービス提供案内項目.Size = New System.Drawing.Size(386, 106)
        Me.grpサービス提供案内項目.TabIndex = 267
        Me.grpサービス提供案内項目.TabStop = False
        Me.grpサービス提供案内項目.Text = "サービス提供案内項目"
        '
        'grp説明者
        '
        Me.grp説明者.Controls.Add(Me.cmb説明者)
        Me.grp説明者.Location = New System.Drawing.Point(152, 61)
        Me.grp説明者.Name = "grp説明者"
        Me.grp説明者.Size = New System.Drawing.Size(150, 38)
        Me.grp説明者.TabIndex = 2
        Me.grp説明者.TabStop = False
        Me.grp説明者.Text = "説明者"
        '
        'cmb説明者
        '
        Me.cmb説明者.FormattingEnabled = True
        Me.cmb説明者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb説明者.Location = New System.Drawing.Point(7, 13)
        Me.cmb説明者.MaxLength = 25
        Me.cmb説明者.Name = "cmb説明者"
        Me.cmb説明者.Size = New System.Drawing.Size(134, 20)
        Me.cmb説明者.TabIndex = 0
        Me.cmb説明者.Tag = ""
        '
        'grpサービス提供案内の文章
        '
        Me.grpサービス提供案内の文章.Controls.Add(Me.txtサービス提供案内欄文章)
        Me.grpサービス提供案内の文章.Location = New System.Drawing.Point(6, 15)
        Me.grpサービス提供案内の文章.Name = "grpサービス提供案内の文章"
        Me.grpサービス提供案内の文章.Size = New System.Drawing.Size(362, 40)
        Me.grpサービス提供案内の文章.TabIndex = 0
        Me.grpサービス提供案内の文章.TabStop = False
        Me.grpサービス提供案内の文章.Text = "サービス提供案内の文章"
        '
        'txtサービス提供案内欄文章
        '
        Me.txtサービス提供案内欄文章.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtサービス提供案内欄文章.Location = New System.Drawing.Point(11, 15)
        Me.txtサービス提供案内欄文章.MaxLength = 35
        Me.txtサービス提供案内欄文章.Name = "txtサービス提供案内欄文章"
        Me.txtサービス提供案内欄文章.Size = New System.Drawing.Size(321, 19)
        Me.txtサービス提供案内欄文章.TabIndex = 0
        '
        'grp説明日
        '
        Me.grp説明日.Controls.Add(Me.date説明日)
        Me.grp説明日.Location = New System.Drawing.Point(6, 61)
        Me.grp説明日.Name = "grp説明日"
        Me.grp説明日.Size = New System.Drawing.Size(140, 40)
        Me.grp説明日.TabIndex = 1
        Me.grp説明日.TabStop = False
        Me.grp説明日.Text = "説明日"
        '
        'date説明日
        '
        Me.date説明日._MyIsReadOnly = False
        Me.date説明日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date説明日._MyIsボタン表示 = True
        Me.date説明日._My日付 = New Date(CType(0, Long))
        Me.date説明日.BackColor = System.Drawing.Color.White
        Me.date説明日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date説明日.Location = New System.Drawing.Point(7, 13)
        Me.date説明日.Name = "date説明日"
        Me.date説明日.NotChanging = False
        Me.date説明日.Size = New System.Drawing.Size(125, 19)
        Me.date説明日.TabIndex = 0
        Me.date説明日.Tag = ""
        '
        'grp印刷時の事業所名称
        '
        Me.grp印刷時の事業所名称.Controls.Add(Me.chk事業所_印出力)
        Me.grp印刷時の事業所名称.Controls.Add(Me.MyComboBox自社事業所名称リスト)
        Me.grp印刷時の事業所名称.Location = New System.Drawing.Point(284, 494)
        Me.grp印刷時の事業所名称.Name = "grp印刷時の事業所名称"
        Me.grp印刷時の事業所名称.Size = New System.Drawing.Size(437, 48)
        Me.grp印刷時の事業所名称.TabIndex = 269
        Me.grp印刷時の事業所名称.TabStop = False
        Me.grp印刷時の事業所名称.Text = "印刷時の事業所名称"
        '
        'chk事業所_印出力
        '
        Me.chk事業所_印出力.AutoSize = True
        Me.chk事業所_印出力.Checked = True
        Me.chk事業所_印出力.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk事業所_印出力.Location = New System.Drawing.Point(359, 21)
        Me.chk事業所_印出力.Name = "chk事業所_印出力"
        Me.chk事業所_印出力.Size = New System.Drawing.Size(72, 16)
        Me.chk事業所_印出力.TabIndex = 1
        Me.chk事業所_印出力.Text = "「印」出力"
        Me.chk事業所_印出力.UseVisualStyleBackColor = True
        '
        'MyComboBox自社事業所名称リスト
        '
        Me.MyComboBox自社事業所名称リスト.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyComboBox自社事業所名称リスト.FormattingEnabled = True
        Me.MyComboBox自社事業所名称リスト.Location = New System.Drawing.Point(6, 20)
        Me.MyComboBox自社事業所名称リスト.Name = "MyComboBox自社事業所名称リスト"
        Me.MyComboBox自社事業所名称リスト.Size = New System.Drawing.Size(343, 20)
        Me.MyComboBox自社事業所名称リスト.TabIndex = 0
        '
        'grp交付欄項目
        '
        Me.grp交付欄項目.Controls.Add(Me.chk交付欄_印出力)
        Me.grp交付欄項目.Controls.Add(Me.grp交付者)
        Me.grp交付欄項目.Controls.Add(Me.grp交付日)
        Me.grp交付欄項目.Controls.Add(Me.grp交付欄文章)
        Me.grp交付欄項目.Location = New System.Drawing.Point(12, 375)
        Me.grp交付欄項目.Name = "grp交付欄項目"
        Me.grp交付欄項目.Size = New System.Drawing.Size(386, 106)
        Me.grp交付欄項目.TabIndex = 266
        Me.grp交付欄項目.TabStop = False
        Me.grp交付欄項目.Text = "交付欄項目"
        '
        'chk交付欄_印出力
        '
        Me.chk交付欄_印出力.AutoSize = True
        Me.chk交付欄_印出力.Checked = True
        Me.chk交付欄_印出力.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk交付欄_印出力.Location = New System.Drawing.Point(308, 74)
        Me.chk交付欄_印出力.Name = "chk交付欄_印出力"
        Me.chk交付欄_印出力.Size = New System.Drawing.Size(72, 16)
        Me.chk交付欄_印出力.TabIndex = 3
        Me.chk交付欄_印出力.Text = "「印」出力"
        Me.chk交付欄_印出力.UseVisualStyleBackColor = True
        '
        'grp交付者
        '
        Me.grp交付者.Controls.Add(Me.cmb交付者)
        Me.grp交付者.Location = New System.Drawing.Point(152, 61)
        Me.grp交付者.Name = "grp交付者"
        Me.grp交付者.Size = New System.Drawing.Size(150, 38)
        Me.grp交付者.TabIndex = 2
        Me.grp交付者.TabStop = False
        Me.grp交付者.Text = "交付者"
        '
        'cmb交付者
        '
        Me.cmb交付者.FormattingEnabled = True
        Me.cmb交付者.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmb交付者.Location = New System.Drawing.Point(7, 13)
        Me.cmb交付者.MaxLength = 25
        Me.cmb交付者.Name = "cmb交付者"
        Me.cmb交付者.Size = New System.Drawing.Size(134, 20)
        Me.cmb交付者.TabIndex = 0
        Me.cmb交付者.Tag = ""
        '
        'grp交付日
        '
        Me.grp交付日.Controls.Add(Me.date交付日)
        Me.grp交付日.Location = New System.Drawing.Point(6, 61)
        Me.grp交付日.Name = "grp交付日"
        Me.grp交付日.Size = New System.Drawing.Size(140, 40)
        Me.grp交付日.TabIndex = 1
        Me.grp交付日.TabStop = False
        Me.grp交付日.Text = "交付日"
        '
        'date交付日
        '
        Me.date交付日._MyIsReadOnly = False
        Me.date交付日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date交付日._MyIsボタン表示 = True
        Me.date交付日._My日付 = New Date(CType(0, Long))
        Me.date交付日.BackColor = System.Drawing.Color.White
        Me.date交付日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date交付日.Location = New System.Drawing.Point(7, 13)
        Me.date交付日.Name = "date交付日"
        Me.date交付日.NotChanging = False
        Me.date交付日.Size = New System.Drawing.Size(125, 19)
        Me.date交付日.TabIndex = 0
        Me.date交付日.Tag = ""
        '
        'chk同意欄_印出力
        '
        Me.chk同意欄_印出力.AutoSize = True
        Me.chk同意欄_印出力.Checked = True
        Me.chk同意欄_印出力.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk同意欄_印出力.Location = New System.Drawing.Point(449, 15)
        Me.chk同意欄_印出力.Name = "chk同意欄_印出力"
        Me.chk同意欄_印出力.Size = New System.Drawing.Size(72, 16)
        Me.chk同意欄_印出力.TabIndex = 1
        Me.chk同意欄_印出力.Text = "「印」出力"
        Me.chk同意欄_印出力.UseVisualStyleBackColor = True
        '
        'lbl個別印刷文言
        '
        Me.lbl個別印刷文言.AutoSize = True
        Me.lbl個別印刷文言.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl個別印刷文言.Location = New System.Drawing.Point(259, 22)
        Me.lbl個別印刷文言.Name = "lbl個別印刷文言"
        Me.lbl個別印刷文言.Size = New System.Drawing.Size(266, 12)
        Me.lbl個別印刷文言.TabIndex = 2
        Me.lbl個別印刷文言.Text = "※指示書、評価書は個別の画面から印刷してください。"
        Me.lbl個別印刷文言.Visible = False
        '
        'Dlg提供サービス計画書_印刷_訪問介護
        '
        Me.ClientSize = New System.Drawing.Size(806, 611)
        Me.Controls.Add(Me.grp交付欄項目)
        Me.Controls.Add(Me.grp印刷時の事業所名称)
        Me.Controls.Add(Me.grpサービス提供案内項目)
        Me.Controls.Add(Me.grp出力設定)
        Me.Name = "Dlg提供サービス計画書_印刷_訪問介護"
        Me.Controls.SetChildIndex(Me.grp出力設定, 0)
        Me.Controls.SetChildIndex(Me.grpサービス提供案内項目, 0)
        Me.Controls.SetChildIndex(Me.grp印刷時の事業所名称, 0)
        Me.Controls.SetChildIndex(Me.grp交付欄項目, 0)
        Me.Controls.SetChildIndex(Me.gb介護予防, 0)
        Me.Controls.SetChildIndex(Me.gb利用者同意欄文章, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.gb枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb介護予防.ResumeLayout(False)
        Me.gb介護予防.PerformLayout()
        Me.gb利用者同意欄文章.ResumeLayout(False)
        Me.gb利用者同意欄文章.PerformLayout()
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.grp交付欄文章.ResumeLayout(False)
        Me.grp交付欄文章.PerformLayout()
        Me.grp出力設定.ResumeLayout(False)
        Me.grp出力設定.PerformLayout()
        Me.grpサービス提供案内項目.ResumeLayout(False)
        Me.grp説明者.ResumeLayout(False)
        Me.grpサービス提供案内の文章.ResumeLayout(False)
        Me.grpサービス提供案内の文章.PerformLayout()
        Me.grp説明日.ResumeLayout(False)
        Me.grp印刷時の事業所名称.ResumeLayout(False)
        Me.grp印刷時の事業所名称.PerformLayout()
        Me.grp交付欄項目.ResumeLayout(False)
        Me.grp交付欄項目.PerformLayout()
        Me.grp交付者.ResumeLayout(False)
        Me.grp交付日.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chk訪問介護計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents grp交付欄文章 As System.Windows.Forms.GroupBox
    Friend WithEvents txt交付欄文章 As System.Windows.Forms.TextBox
    Friend WithEvents lblタイトル_その他 As System.Windows.Forms.Label
    Protected Friend WithEvents txtその他タイトル As System.Windows.Forms.TextBox
    Friend WithEvents rbタイトル_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents rbタイトル_訪問介護計画書 As System.Windows.Forms.RadioButton
    Friend WithEvents rbタイトル_介護予防訪問介護計画書 As System.Windows.Forms.RadioButton
    Friend WithEvents grp出力設定 As System.Windows.Forms.GroupBox
    Friend WithEvents grpサービス提供案内項目 As System.Windows.Forms.GroupBox
    Friend WithEvents grp説明者 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb説明者 As System.Windows.Forms.ComboBox
    Friend WithEvents grpサービス提供案内の文章 As System.Windows.Forms.GroupBox
    Friend WithEvents txtサービス提供案内欄文章 As System.Windows.Forms.TextBox
    Friend WithEvents grp説明日 As System.Windows.Forms.GroupBox
    Friend WithEvents date説明日 As MyDate
    Friend WithEvents chk交付欄 As System.Windows.Forms.CheckBox
    Friend WithEvents chk利用者同意欄 As System.Windows.Forms.CheckBox
    Friend WithEvents chk事業所_印出力 As System.Windows.Forms.CheckBox
    Friend WithEvents MyComboBox自社事業所名称リスト As MyComboBox自社事業所名称リスト
    Friend WithEvents grp交付欄項目 As System.Windows.Forms.GroupBox
    Friend WithEvents grp交付者 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb交付者 As System.Windows.Forms.ComboBox
    Friend WithEvents grp交付日 As System.Windows.Forms.GroupBox
    Friend WithEvents date交付日 As MyDate
    Friend WithEvents grp印刷時の事業所名称 As System.Windows.Forms.GroupBox
    Friend WithEvents chk同意欄_印出力 As System.Windows.Forms.CheckBox
    Friend WithEvents chk交付欄_印出力 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl個別印刷文言 As System.Windows.Forms.Label
End Class
