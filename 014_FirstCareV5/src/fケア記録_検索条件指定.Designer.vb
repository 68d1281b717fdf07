<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fケア記録_検索条件指定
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
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.btn検索 = New System.Windows.Forms.Button()
        Me.grp経過記録 = New System.Windows.Forms.GroupBox()
        Me.lst経過記録_場所 = New System.Windows.Forms.ListBox()
        Me.lst経過記録_分類 = New System.Windows.Forms.ListBox()
        Me.chk経過記録場所ALL = New System.Windows.Forms.CheckBox()
        Me.chk経過記録分類ALL = New System.Windows.Forms.CheckBox()
        Me.lbl経過_場所 = New System.Windows.Forms.Label()
        Me.lbl経過_分類 = New System.Windows.Forms.Label()
        Me.rb経過記録表示 = New System.Windows.Forms.RadioButton()
        Me.rb経過記録非表示 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl検索_分類 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lbl検索_サービス = New System.Windows.Forms.Label()
        Me.lbl検索_報告者 = New System.Windows.Forms.Label()
        Me.rb期間指定無 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtキーワード = New System.Windows.Forms.TextBox()
        Me.rb期間指定有 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Date開始日 = New FirstCareV5.MyDate()
        Me.Date終了日 = New FirstCareV5.MyDate()
        Me.pnl分類 = New System.Windows.Forms.Panel()
        Me.pnlサブ = New System.Windows.Forms.Panel()
        Me.MyCombo職員情報1 = New FirstCareV5.MyCombo職員情報_検索()
        Me.lstサービス種類 = New System.Windows.Forms.ListBox()
        Me.chkサービス種類ALL = New System.Windows.Forms.CheckBox()
        Me.pnl連携記録 = New System.Windows.Forms.Panel()
        Me.grp経過記録.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pnl分類.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnキャンセル.Location = New System.Drawing.Point(569, 646)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(73, 21)
        Me.btnキャンセル.TabIndex = 11
        Me.btnキャンセル.Text = "キャンセル"
        '
        'btn検索
        '
        Me.btn検索.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn検索.Location = New System.Drawing.Point(489, 646)
        Me.btn検索.Name = "btn検索"
        Me.btn検索.Size = New System.Drawing.Size(73, 21)
        Me.btn検索.TabIndex = 10
        Me.btn検索.Text = "検索"
        '
        'grp経過記録
        '
        Me.grp経過記録.Controls.Add(Me.lst経過記録_場所)
        Me.grp経過記録.Controls.Add(Me.lst経過記録_分類)
        Me.grp経過記録.Controls.Add(Me.chk経過記録場所ALL)
        Me.grp経過記録.Controls.Add(Me.chk経過記録分類ALL)
        Me.grp経過記録.Controls.Add(Me.lbl経過_場所)
        Me.grp経過記録.Controls.Add(Me.lbl経過_分類)
        Me.grp経過記録.Controls.Add(Me.rb経過記録表示)
        Me.grp経過記録.Controls.Add(Me.rb経過記録非表示)
        Me.grp経過記録.Controls.Add(Me.Label1)
        Me.grp経過記録.Location = New System.Drawing.Point(8, 3)
        Me.grp経過記録.Name = "grp経過記録"
        Me.grp経過記録.Size = New System.Drawing.Size(493, 137)
        Me.grp経過記録.TabIndex = 0
        Me.grp経過記録.TabStop = False
        '
        'lst経過記録_場所
        '
        Me.lst経過記録_場所.BackColor = System.Drawing.Color.White
        Me.lst経過記録_場所.FormattingEnabled = True
        Me.lst経過記録_場所.ItemHeight = 12
        Me.lst経過記録_場所.Location = New System.Drawing.Point(332, 55)
        Me.lst経過記録_場所.Name = "lst経過記録_場所"
        Me.lst経過記録_場所.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst経過記録_場所.Size = New System.Drawing.Size(152, 76)
        Me.lst経過記録_場所.TabIndex = 11
        '
        'lst経過記録_分類
        '
        Me.lst経過記録_分類.BackColor = System.Drawing.Color.White
        Me.lst経過記録_分類.FormattingEnabled = True
        Me.lst経過記録_分類.ItemHeight = 12
        Me.lst経過記録_分類.Location = New System.Drawing.Point(171, 55)
        Me.lst経過記録_分類.Name = "lst経過記録_分類"
        Me.lst経過記録_分類.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst経過記録_分類.Size = New System.Drawing.Size(152, 76)
        Me.lst経過記録_分類.TabIndex = 9
        '
        'chk経過記録場所ALL
        '
        Me.chk経過記録場所ALL.AutoSize = True
        Me.chk経過記録場所ALL.Location = New System.Drawing.Point(365, 35)
        Me.chk経過記録場所ALL.Name = "chk経過記録場所ALL"
        Me.chk経過記録場所ALL.Size = New System.Drawing.Size(60, 16)
        Me.chk経過記録場所ALL.TabIndex = 10
        Me.chk経過記録場所ALL.Text = "(全て)"
        Me.chk経過記録場所ALL.UseVisualStyleBackColor = True
        '
        'chk経過記録分類ALL
        '
        Me.chk経過記録分類ALL.AutoSize = True
        Me.chk経過記録分類ALL.Location = New System.Drawing.Point(204, 35)
        Me.chk経過記録分類ALL.Name = "chk経過記録分類ALL"
        Me.chk経過記録分類ALL.Size = New System.Drawing.Size(60, 16)
        Me.chk経過記録分類ALL.TabIndex = 7
        Me.chk経過記録分類ALL.Text = "(全て)"
        Me.chk経過記録分類ALL.UseVisualStyleBackColor = True
        '
        'lbl経過_場所
        '
        Me.lbl経過_場所.AutoSize = True
        Me.lbl経過_場所.Location = New System.Drawing.Point(330, 36)
        Me.lbl経過_場所.Name = "lbl経過_場所"
        Me.lbl経過_場所.Size = New System.Drawing.Size(29, 12)
        Me.lbl経過_場所.TabIndex = 12
        Me.lbl経過_場所.Text = "場所"
        '
        'lbl経過_分類
        '
        Me.lbl経過_分類.AutoSize = True
        Me.lbl経過_分類.Location = New System.Drawing.Point(169, 36)
        Me.lbl経過_分類.Name = "lbl経過_分類"
        Me.lbl経過_分類.Size = New System.Drawing.Size(29, 12)
        Me.lbl経過_分類.TabIndex = 8
        Me.lbl経過_分類.Text = "分類"
        '
        'rb経過記録表示
        '
        Me.rb経過記録表示.AutoSize = True
        Me.rb経過記録表示.Checked = True
        Me.rb経過記録表示.Location = New System.Drawing.Point(159, 13)
        Me.rb経過記録表示.Name = "rb経過記録表示"
        Me.rb経過記録表示.Size = New System.Drawing.Size(47, 16)
        Me.rb経過記録表示.TabIndex = 1
        Me.rb経過記録表示.TabStop = True
        Me.rb経過記録表示.Text = "表示"
        Me.rb経過記録表示.UseVisualStyleBackColor = True
        '
        'rb経過記録非表示
        '
        Me.rb経過記録非表示.AutoSize = True
        Me.rb経過記録非表示.Location = New System.Drawing.Point(305, 13)
        Me.rb経過記録非表示.Name = "rb経過記録非表示"
        Me.rb経過記録非表示.Size = New System.Drawing.Size(59, 16)
        Me.rb経過記録非表示.TabIndex = 2
        Me.rb経過記録非表示.Text = "非表示"
        Me.rb経過記録非表示.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "経過記録"
        '
        'lbl検索_分類
        '
        Me.lbl検索_分類.AutoSize = True
        Me.lbl検索_分類.Location = New System.Drawing.Point(32, 202)
        Me.lbl検索_分類.Name = "lbl検索_分類"
        Me.lbl検索_分類.Size = New System.Drawing.Size(29, 12)
        Me.lbl検索_分類.TabIndex = 4
        Me.lbl検索_分類.Text = "分類"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(220, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "～"
        '
        'lbl検索_サービス
        '
        Me.lbl検索_サービス.AutoSize = True
        Me.lbl検索_サービス.Location = New System.Drawing.Point(33, 85)
        Me.lbl検索_サービス.Name = "lbl検索_サービス"
        Me.lbl検索_サービス.Size = New System.Drawing.Size(77, 12)
        Me.lbl検索_サービス.TabIndex = 2
        Me.lbl検索_サービス.Text = "サービス種類"
        '
        'lbl検索_報告者
        '
        Me.lbl検索_報告者.AutoSize = True
        Me.lbl検索_報告者.Location = New System.Drawing.Point(33, 616)
        Me.lbl検索_報告者.Name = "lbl検索_報告者"
        Me.lbl検索_報告者.Size = New System.Drawing.Size(41, 12)
        Me.lbl検索_報告者.TabIndex = 6
        Me.lbl検索_報告者.Text = "報告者"
        '
        'rb期間指定無
        '
        Me.rb期間指定無.AutoSize = True
        Me.rb期間指定無.Location = New System.Drawing.Point(19, 44)
        Me.rb期間指定無.Name = "rb期間指定無"
        Me.rb期間指定無.Size = New System.Drawing.Size(71, 16)
        Me.rb期間指定無.TabIndex = 4
        Me.rb期間指定無.Text = "指定なし"
        Me.rb期間指定無.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(33, 651)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "キーワード"
        '
        'txtキーワード
        '
        Me.txtキーワード.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtキーワード.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtキーワード.Location = New System.Drawing.Point(115, 646)
        Me.txtキーワード.MaxLength = 20
        Me.txtキーワード.Name = "txtキーワード"
        Me.txtキーワード.Size = New System.Drawing.Size(249, 19)
        Me.txtキーワード.TabIndex = 9
        '
        'rb期間指定有
        '
        Me.rb期間指定有.AutoSize = True
        Me.rb期間指定有.Checked = True
        Me.rb期間指定有.Location = New System.Drawing.Point(19, 21)
        Me.rb期間指定有.Name = "rb期間指定有"
        Me.rb期間指定有.Size = New System.Drawing.Size(71, 16)
        Me.rb期間指定有.TabIndex = 0
        Me.rb期間指定有.TabStop = True
        Me.rb期間指定有.Text = "指定あり"
        Me.rb期間指定有.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(32, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "期間"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb期間指定有)
        Me.GroupBox1.Controls.Add(Me.rb期間指定無)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Date開始日)
        Me.GroupBox1.Controls.Add(Me.Date終了日)
        Me.GroupBox1.Location = New System.Drawing.Point(115, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(409, 71)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Date開始日
        '
        Me.Date開始日._MyIsReadOnly = False
        Me.Date開始日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date開始日._MyIsボタン表示 = True
        Me.Date開始日._My日付 = New Date(CType(0, Long))
        Me.Date開始日.BackColor = System.Drawing.Color.White
        Me.Date開始日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date開始日.Location = New System.Drawing.Point(91, 19)
        Me.Date開始日.Name = "Date開始日"
        Me.Date開始日.Size = New System.Drawing.Size(126, 19)
        Me.Date開始日.TabIndex = 1
        '
        'Date終了日
        '
        Me.Date終了日._MyIsReadOnly = False
        Me.Date終了日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date終了日._MyIsボタン表示 = True
        Me.Date終了日._My日付 = New Date(CType(0, Long))
        Me.Date終了日.BackColor = System.Drawing.Color.White
        Me.Date終了日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date終了日.Location = New System.Drawing.Point(241, 19)
        Me.Date終了日.Name = "Date終了日"
        Me.Date終了日.Size = New System.Drawing.Size(126, 19)
        Me.Date終了日.TabIndex = 3
        '
        'pnl分類
        '
        Me.pnl分類.AutoScroll = True
        Me.pnl分類.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl分類.Controls.Add(Me.pnl連携記録)
        Me.pnl分類.Controls.Add(Me.pnlサブ)
        Me.pnl分類.Controls.Add(Me.grp経過記録)
        Me.pnl分類.Location = New System.Drawing.Point(115, 187)
        Me.pnl分類.Name = "pnl分類"
        Me.pnl分類.Size = New System.Drawing.Size(524, 405)
        Me.pnl分類.TabIndex = 5
        '
        'pnlサブ
        '
        Me.pnlサブ.Location = New System.Drawing.Point(8, 146)
        Me.pnlサブ.Name = "pnlサブ"
        Me.pnlサブ.Size = New System.Drawing.Size(390, 100)
        Me.pnlサブ.TabIndex = 1
        '
        'MyCombo職員情報1
        '
        Me.MyCombo職員情報1._Isリスト先頭に空行あり = True
        Me.MyCombo職員情報1._Selected職員Key = ""
        Me.MyCombo職員情報1._指定サービス種類 = FirstCareV5.MyCombo職員情報_検索._指定サービス種類列挙体.未設定
        Me.MyCombo職員情報1._空行のキャプション = ""
        Me.MyCombo職員情報1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyCombo職員情報1.FormattingEnabled = True
        Me.MyCombo職員情報1.Location = New System.Drawing.Point(115, 611)
        Me.MyCombo職員情報1.Name = "MyCombo職員情報1"
        Me.MyCombo職員情報1.Size = New System.Drawing.Size(131, 20)
        Me.MyCombo職員情報1.TabIndex = 7
        '
        'lstサービス種類
        '
        Me.lstサービス種類.BackColor = System.Drawing.Color.White
        Me.lstサービス種類.FormattingEnabled = True
        Me.lstサービス種類.ItemHeight = 12
        Me.lstサービス種類.Location = New System.Drawing.Point(181, 85)
        Me.lstサービス種類.Name = "lstサービス種類"
        Me.lstサービス種類.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstサービス種類.Size = New System.Drawing.Size(264, 88)
        Me.lstサービス種類.TabIndex = 4
        '
        'chkサービス種類ALL
        '
        Me.chkサービス種類ALL.AutoSize = True
        Me.chkサービス種類ALL.Location = New System.Drawing.Point(115, 85)
        Me.chkサービス種類ALL.Name = "chkサービス種類ALL"
        Me.chkサービス種類ALL.Size = New System.Drawing.Size(60, 16)
        Me.chkサービス種類ALL.TabIndex = 3
        Me.chkサービス種類ALL.Text = "(全て)"
        Me.chkサービス種類ALL.UseVisualStyleBackColor = True
        '
        'pnl連携記録
        '
        Me.pnl連携記録.Location = New System.Drawing.Point(8, 261)
        Me.pnl連携記録.Name = "pnl連携記録"
        Me.pnl連携記録.Size = New System.Drawing.Size(390, 100)
        Me.pnl連携記録.TabIndex = 2
        '
        'fケア記録_検索条件指定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(671, 685)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkサービス種類ALL)
        Me.Controls.Add(Me.lstサービス種類)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MyCombo職員情報1)
        Me.Controls.Add(Me.lbl検索_分類)
        Me.Controls.Add(Me.txtキーワード)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btn検索)
        Me.Controls.Add(Me.lbl検索_報告者)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbl検索_サービス)
        Me.Controls.Add(Me.pnl分類)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fケア記録_検索条件指定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ケア記録 検索条件指定"
        Me.grp経過記録.ResumeLayout(False)
        Me.grp経過記録.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnl分類.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn検索 As System.Windows.Forms.Button
    Friend WithEvents grp経過記録 As System.Windows.Forms.GroupBox
    Friend WithEvents MyCombo職員情報1 As FirstCareV5.MyCombo職員情報_検索
    Friend WithEvents Date終了日 As FirstCareV5.MyDate
    Friend WithEvents lbl検索_分類 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl検索_サービス As System.Windows.Forms.Label
    Friend WithEvents Date開始日 As FirstCareV5.MyDate
    Friend WithEvents lbl検索_報告者 As System.Windows.Forms.Label
    Friend WithEvents rb期間指定無 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtキーワード As System.Windows.Forms.TextBox
    Friend WithEvents rb期間指定有 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb経過記録表示 As System.Windows.Forms.RadioButton
    Friend WithEvents rb経過記録非表示 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl分類 As System.Windows.Forms.Panel
    Friend WithEvents pnlサブ As System.Windows.Forms.Panel
    Friend WithEvents lst経過記録_場所 As System.Windows.Forms.ListBox
    Friend WithEvents lst経過記録_分類 As System.Windows.Forms.ListBox
    Friend WithEvents chk経過記録場所ALL As System.Windows.Forms.CheckBox
    Friend WithEvents chk経過記録分類ALL As System.Windows.Forms.CheckBox
    Friend WithEvents lbl経過_場所 As System.Windows.Forms.Label
    Friend WithEvents lbl経過_分類 As System.Windows.Forms.Label
    Friend WithEvents lstサービス種類 As System.Windows.Forms.ListBox
    Friend WithEvents chkサービス種類ALL As System.Windows.Forms.CheckBox
    Friend WithEvents pnl連携記録 As System.Windows.Forms.Panel
End Class
