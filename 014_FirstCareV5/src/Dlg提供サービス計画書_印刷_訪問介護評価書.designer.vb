<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Dlg提供サービス計画書_印刷_訪問介護評価書
    Inherits FirstCareV5.AbstractDlg印刷_計画書関連_基本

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
        Me.chk通所介護計画書 = New System.Windows.Forms.CheckBox()
        Me.chk機能訓練計画書 = New System.Windows.Forms.CheckBox()
        Me.grp訪問介護評価書 = New System.Windows.Forms.GroupBox()
        Me.lbl訪問介護評価書 = New System.Windows.Forms.Label()
        Me.grp評価書タイトル = New System.Windows.Forms.GroupBox()
        Me.txtその他タイトル = New System.Windows.Forms.TextBox()
        Me.lblタイトル_その他 = New System.Windows.Forms.Label()
        Me.rbタイトル_その他 = New System.Windows.Forms.RadioButton()
        Me.rbタイトル_訪問介護計画評価書 = New System.Windows.Forms.RadioButton()
        Me.grp評価説明欄項目 = New System.Windows.Forms.GroupBox()
        Me.grp説明者 = New System.Windows.Forms.GroupBox()
        Me.cmb説明者 = New System.Windows.Forms.ComboBox()
        Me.grp説明日 = New System.Windows.Forms.GroupBox()
        Me.date説明日 = New FirstCareV5.MyDate()
        Me.grp評価説明欄の文章 = New System.Windows.Forms.GroupBox()
        Me.txt評価説明欄文章 = New System.Windows.Forms.TextBox()
        Me.grp利用者確認欄の文章 = New System.Windows.Forms.GroupBox()
        Me.txt利用者欄文章 = New System.Windows.Forms.TextBox()
        Me.grp枠外作成年月日 = New System.Windows.Forms.GroupBox()
        Me.date枠外作成年月日 = New FirstCareV5.MyDate()
        Me.lbl枠外作成年月日 = New System.Windows.Forms.Label()
        Me.grp印刷時の事業所名称 = New System.Windows.Forms.GroupBox()
        Me.chk印出力 = New System.Windows.Forms.CheckBox()
        Me.MyComboBox自社事業所名称リスト = New FirstCareV5.MyComboBox自社事業所名称リスト()
        Me.grp訪問介護評価書.SuspendLayout()
        Me.grp評価書タイトル.SuspendLayout()
        Me.grp評価説明欄項目.SuspendLayout()
        Me.grp説明者.SuspendLayout()
        Me.grp説明日.SuspendLayout()
        Me.grp評価説明欄の文章.SuspendLayout()
        Me.grp利用者確認欄の文章.SuspendLayout()
        Me.grp枠外作成年月日.SuspendLayout()
        Me.grp印刷時の事業所名称.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(12, 436)
        Me.gb個人情報保護用印刷.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(401, 509)
        Me.btnCancel.TabIndex = 10
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(301, 509)
        Me.btnOK.TabIndex = 9
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(12, 495)
        Me.GroupBox6.TabIndex = 8
        '
        'chk通所介護計画書
        '
        Me.chk通所介護計画書.AutoSize = True
        Me.chk通所介護計画書.Location = New System.Drawing.Point(162, 21)
        Me.chk通所介護計画書.Name = "chk通所介護計画書"
        Me.chk通所介護計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk通所介護計画書.TabIndex = 2
        Me.chk通所介護計画書.Text = "通所介護計画書"
        Me.chk通所介護計画書.UseVisualStyleBackColor = True
        '
        'chk機能訓練計画書
        '
        Me.chk機能訓練計画書.AutoSize = True
        Me.chk機能訓練計画書.Location = New System.Drawing.Point(326, 21)
        Me.chk機能訓練計画書.Name = "chk機能訓練計画書"
        Me.chk機能訓練計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk機能訓練計画書.TabIndex = 3
        Me.chk機能訓練計画書.Text = "機能訓練計画書"
        Me.chk機能訓練計画書.UseVisualStyleBackColor = True
        '
        'grp訪問介護評価書
        '
        Me.grp訪問介護評価書.Controls.Add(Me.lbl訪問介護評価書)
        Me.grp訪問介護評価書.Location = New System.Drawing.Point(12, 85)
        Me.grp訪問介護評価書.Name = "grp訪問介護評価書"
        Me.grp訪問介護評価書.Size = New System.Drawing.Size(221, 40)
        Me.grp訪問介護評価書.TabIndex = 1
        Me.grp訪問介護評価書.TabStop = False
        Me.grp訪問介護評価書.Text = "印刷対象の訪問介護評価書"
        '
        'lbl訪問介護評価書
        '
        Me.lbl訪問介護評価書.AutoSize = True
        Me.lbl訪問介護評価書.Location = New System.Drawing.Point(14, 17)
        Me.lbl訪問介護評価書.Name = "lbl訪問介護評価書"
        Me.lbl訪問介護評価書.Size = New System.Drawing.Size(105, 12)
        Me.lbl訪問介護評価書.TabIndex = 0
        Me.lbl訪問介護評価書.Text = "00-01 令和02xxxxx"
        '
        'grp評価書タイトル
        '
        Me.grp評価書タイトル.Controls.Add(Me.txtその他タイトル)
        Me.grp評価書タイトル.Controls.Add(Me.lblタイトル_その他)
        Me.grp評価書タイトル.Controls.Add(Me.rbタイトル_その他)
        Me.grp評価書タイトル.Controls.Add(Me.rbタイトル_訪問介護計画評価書)
        Me.grp評価書タイトル.Location = New System.Drawing.Point(12, 131)
        Me.grp評価書タイトル.Name = "grp評価書タイトル"
        Me.grp評価書タイトル.Size = New System.Drawing.Size(455, 79)
        Me.grp評価書タイトル.TabIndex = 3
        Me.grp評価書タイトル.TabStop = False
        Me.grp評価書タイトル.Text = "評価書タイトル"
        '
        'txtその他タイトル
        '
        Me.txtその他タイトル.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtその他タイトル.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtその他タイトル.Location = New System.Drawing.Point(6, 51)
        Me.txtその他タイトル.MaxLength = 35
        Me.txtその他タイトル.Name = "txtその他タイトル"
        Me.txtその他タイトル.Size = New System.Drawing.Size(432, 19)
        Me.txtその他タイトル.TabIndex = 3
        '
        'lblタイトル_その他
        '
        Me.lblタイトル_その他.AutoSize = True
        Me.lblタイトル_その他.Location = New System.Drawing.Point(9, 36)
        Me.lblタイトル_その他.Name = "lblタイトル_その他"
        Me.lblタイトル_その他.Size = New System.Drawing.Size(222, 12)
        Me.lblタイトル_その他.TabIndex = 2
        Me.lblタイトル_その他.Text = "タイトル(その他選択の場合は入力してください)"
        '
        'rbタイトル_その他
        '
        Me.rbタイトル_その他.AutoSize = True
        Me.rbタイトル_その他.Location = New System.Drawing.Point(155, 16)
        Me.rbタイトル_その他.Name = "rbタイトル_その他"
        Me.rbタイトル_その他.Size = New System.Drawing.Size(54, 16)
        Me.rbタイトル_その他.TabIndex = 1
        Me.rbタイトル_その他.TabStop = True
        Me.rbタイトル_その他.Text = "その他"
        Me.rbタイトル_その他.UseVisualStyleBackColor = True
        '
        'rbタイトル_訪問介護計画評価書
        '
        Me.rbタイトル_訪問介護計画評価書.AutoSize = True
        Me.rbタイトル_訪問介護計画評価書.Location = New System.Drawing.Point(14, 16)
        Me.rbタイトル_訪問介護計画評価書.Name = "rbタイトル_訪問介護計画評価書"
        Me.rbタイトル_訪問介護計画評価書.Size = New System.Drawing.Size(131, 16)
        Me.rbタイトル_訪問介護計画評価書.TabIndex = 0
        Me.rbタイトル_訪問介護計画評価書.TabStop = True
        Me.rbタイトル_訪問介護計画評価書.Text = "訪問介護計画評価書"
        Me.rbタイトル_訪問介護計画評価書.UseVisualStyleBackColor = True
        '
        'grp評価説明欄項目
        '
        Me.grp評価説明欄項目.Controls.Add(Me.grp説明者)
        Me.grp評価説明欄項目.Controls.Add(Me.grp説明日)
        Me.grp評価説明欄項目.Controls.Add(Me.grp評価説明欄の文章)
        Me.grp評価説明欄項目.Location = New System.Drawing.Point(12, 216)
        Me.grp評価説明欄項目.Name = "grp評価説明欄項目"
        Me.grp評価説明欄項目.Size = New System.Drawing.Size(383, 106)
        Me.grp評価説明欄項目.TabIndex = 4
        Me.grp評価説明欄項目.TabStop = False
        Me.grp評価説明欄項目.Text = "評価説明欄項目"
        '
        'grp説明者
        '
        Me.grp説明者.Controls.Add(Me.cmb説明者)
        Me.grp説明者.Location = New System.Drawing.Point(152, 61)
        Me.grp説明者.Name = "grp説明者"
        Me.grp説明者.Size = New System.Drawing.Size(216, 38)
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
        Me.cmb説明者.Size = New System.Drawing.Size(200, 20)
        Me.cmb説明者.TabIndex = 0
        Me.cmb説明者.Tag = ""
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
        'grp評価説明欄の文章
        '
        Me.grp評価説明欄の文章.Controls.Add(Me.txt評価説明欄文章)
        Me.grp評価説明欄の文章.Location = New System.Drawing.Point(6, 15)
        Me.grp評価説明欄の文章.Name = "grp評価説明欄の文章"
        Me.grp評価説明欄の文章.Size = New System.Drawing.Size(362, 40)
        Me.grp評価説明欄の文章.TabIndex = 0
        Me.grp評価説明欄の文章.TabStop = False
        Me.grp評価説明欄の文章.Text = "評価説明欄の文章"
        '
        'txt評価説明欄文章
        '
        Me.txt評価説明欄文章.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt評価説明欄文章.Location = New System.Drawing.Point(11, 15)
        Me.txt評価説明欄文章.MaxLength = 35
        Me.txt評価説明欄文章.Name = "txt評価説明欄文章"
        Me.txt評価説明欄文章.Size = New System.Drawing.Size(321, 19)
        Me.txt評価説明欄文章.TabIndex = 0
        '
        'grp利用者確認欄の文章
        '
        Me.grp利用者確認欄の文章.Controls.Add(Me.txt利用者欄文章)
        Me.grp利用者確認欄の文章.Location = New System.Drawing.Point(12, 378)
        Me.grp利用者確認欄の文章.Name = "grp利用者確認欄の文章"
        Me.grp利用者確認欄の文章.Size = New System.Drawing.Size(455, 40)
        Me.grp利用者確認欄の文章.TabIndex = 6
        Me.grp利用者確認欄の文章.TabStop = False
        Me.grp利用者確認欄の文章.Text = "利用者確認欄の文章"
        '
        'txt利用者欄文章
        '
        Me.txt利用者欄文章.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt利用者欄文章.Location = New System.Drawing.Point(6, 15)
        Me.txt利用者欄文章.MaxLength = 35
        Me.txt利用者欄文章.Name = "txt利用者欄文章"
        Me.txt利用者欄文章.Size = New System.Drawing.Size(432, 19)
        Me.txt利用者欄文章.TabIndex = 0
        '
        'grp枠外作成年月日
        '
        Me.grp枠外作成年月日.Controls.Add(Me.date枠外作成年月日)
        Me.grp枠外作成年月日.Controls.Add(Me.lbl枠外作成年月日)
        Me.grp枠外作成年月日.Location = New System.Drawing.Point(246, 85)
        Me.grp枠外作成年月日.Name = "grp枠外作成年月日"
        Me.grp枠外作成年月日.Size = New System.Drawing.Size(249, 40)
        Me.grp枠外作成年月日.TabIndex = 2
        Me.grp枠外作成年月日.TabStop = False
        '
        'date枠外作成年月日
        '
        Me.date枠外作成年月日._MyIsReadOnly = False
        Me.date枠外作成年月日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.date枠外作成年月日._MyIsボタン表示 = True
        Me.date枠外作成年月日._My日付 = New Date(CType(0, Long))
        Me.date枠外作成年月日.BackColor = System.Drawing.Color.White
        Me.date枠外作成年月日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.date枠外作成年月日.Location = New System.Drawing.Point(102, 13)
        Me.date枠外作成年月日.Name = "date枠外作成年月日"
        Me.date枠外作成年月日.NotChanging = False
        Me.date枠外作成年月日.Size = New System.Drawing.Size(125, 19)
        Me.date枠外作成年月日.TabIndex = 1
        Me.date枠外作成年月日.Tag = ""
        '
        'lbl枠外作成年月日
        '
        Me.lbl枠外作成年月日.AutoSize = True
        Me.lbl枠外作成年月日.Location = New System.Drawing.Point(6, 17)
        Me.lbl枠外作成年月日.Name = "lbl枠外作成年月日"
        Me.lbl枠外作成年月日.Size = New System.Drawing.Size(95, 12)
        Me.lbl枠外作成年月日.TabIndex = 0
        Me.lbl枠外作成年月日.Text = "枠外作成年月日："
        '
        'grp印刷時の事業所名称
        '
        Me.grp印刷時の事業所名称.Controls.Add(Me.chk印出力)
        Me.grp印刷時の事業所名称.Controls.Add(Me.MyComboBox自社事業所名称リスト)
        Me.grp印刷時の事業所名称.Location = New System.Drawing.Point(12, 324)
        Me.grp印刷時の事業所名称.Name = "grp印刷時の事業所名称"
        Me.grp印刷時の事業所名称.Size = New System.Drawing.Size(437, 48)
        Me.grp印刷時の事業所名称.TabIndex = 5
        Me.grp印刷時の事業所名称.TabStop = False
        Me.grp印刷時の事業所名称.Text = "印刷時の事業所名称"
        '
        'chk印出力
        '
        Me.chk印出力.AutoSize = True
        Me.chk印出力.Checked = True
        Me.chk印出力.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk印出力.Location = New System.Drawing.Point(359, 21)
        Me.chk印出力.Name = "chk印出力"
        Me.chk印出力.Size = New System.Drawing.Size(72, 16)
        Me.chk印出力.TabIndex = 1
        Me.chk印出力.Text = "「印」出力"
        Me.chk印出力.UseVisualStyleBackColor = True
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
        'Dlg提供サービス計画書_印刷_訪問介護評価書
        '
        Me.ClientSize = New System.Drawing.Size(512, 557)
        Me.Controls.Add(Me.grp印刷時の事業所名称)
        Me.Controls.Add(Me.grp枠外作成年月日)
        Me.Controls.Add(Me.grp利用者確認欄の文章)
        Me.Controls.Add(Me.grp評価説明欄項目)
        Me.Controls.Add(Me.grp評価書タイトル)
        Me.Controls.Add(Me.grp訪問介護評価書)
        Me.Name = "Dlg提供サービス計画書_印刷_訪問介護評価書"
        Me.Controls.SetChildIndex(Me.grp訪問介護評価書, 0)
        Me.Controls.SetChildIndex(Me.grp評価書タイトル, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.grp評価説明欄項目, 0)
        Me.Controls.SetChildIndex(Me.grp利用者確認欄の文章, 0)
        Me.Controls.SetChildIndex(Me.grp枠外作成年月日, 0)
        Me.Controls.SetChildIndex(Me.grp印刷時の事業所名称, 0)
        Me.grp訪問介護評価書.ResumeLayout(False)
        Me.grp訪問介護評価書.PerformLayout()
        Me.grp評価書タイトル.ResumeLayout(False)
        Me.grp評価書タイトル.PerformLayout()
        Me.grp評価説明欄項目.ResumeLayout(False)
        Me.grp説明者.ResumeLayout(False)
        Me.grp説明日.ResumeLayout(False)
        Me.grp評価説明欄の文章.ResumeLayout(False)
        Me.grp評価説明欄の文章.PerformLayout()
        Me.grp利用者確認欄の文章.ResumeLayout(False)
        Me.grp利用者確認欄の文章.PerformLayout()
        Me.grp枠外作成年月日.ResumeLayout(False)
        Me.grp枠外作成年月日.PerformLayout()
        Me.grp印刷時の事業所名称.ResumeLayout(False)
        Me.grp印刷時の事業所名称.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chk通所介護計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents chk機能訓練計画書 As System.Windows.Forms.CheckBox
    Friend WithEvents grp訪問介護評価書 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl訪問介護評価書 As System.Windows.Forms.Label
    Friend WithEvents grp評価書タイトル As System.Windows.Forms.GroupBox
    Protected Friend WithEvents txtその他タイトル As System.Windows.Forms.TextBox
    Friend WithEvents lblタイトル_その他 As System.Windows.Forms.Label
    Friend WithEvents rbタイトル_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents rbタイトル_訪問介護計画評価書 As System.Windows.Forms.RadioButton
    Friend WithEvents grp評価説明欄項目 As System.Windows.Forms.GroupBox
    Friend WithEvents grp説明者 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb説明者 As System.Windows.Forms.ComboBox
    Friend WithEvents grp説明日 As System.Windows.Forms.GroupBox
    Friend WithEvents date説明日 As FirstCareV5.MyDate
    Friend WithEvents grp評価説明欄の文章 As System.Windows.Forms.GroupBox
    Friend WithEvents txt評価説明欄文章 As System.Windows.Forms.TextBox
    Friend WithEvents grp利用者確認欄の文章 As System.Windows.Forms.GroupBox
    Friend WithEvents txt利用者欄文章 As System.Windows.Forms.TextBox
    Friend WithEvents grp枠外作成年月日 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl枠外作成年月日 As System.Windows.Forms.Label
    Friend WithEvents date枠外作成年月日 As FirstCareV5.MyDate
    Friend WithEvents grp印刷時の事業所名称 As System.Windows.Forms.GroupBox
    Friend WithEvents chk印出力 As System.Windows.Forms.CheckBox
    Friend WithEvents MyComboBox自社事業所名称リスト As FirstCareV5.MyComboBox自社事業所名称リスト
End Class
