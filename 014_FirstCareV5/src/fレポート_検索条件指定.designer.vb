<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fレポート_検索条件指定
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
        Me.lbl分類 = New System.Windows.Forms.Label()
        Me.lbl検索_報告者 = New System.Windows.Forms.Label()
        Me.lbl検索_キーワード = New System.Windows.Forms.Label()
        Me.txtキーワード = New System.Windows.Forms.TextBox()
        Me.pnl分類 = New System.Windows.Forms.Panel()
        Me.pnl分類_サブ = New System.Windows.Forms.Panel()
        Me.lbl掲載期間 = New System.Windows.Forms.Label()
        Me.pnl掲載期間 = New System.Windows.Forms.Panel()
        Me.lbl掲載期間3 = New System.Windows.Forms.Label()
        Me.lbl掲載期間2 = New System.Windows.Forms.Label()
        Me.lbl掲載期間1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.chk掲載期間3 = New System.Windows.Forms.CheckBox()
        Me.chk掲載期間2 = New System.Windows.Forms.CheckBox()
        Me.chk掲載期間1 = New System.Windows.Forms.CheckBox()
        Me.grp記録期間 = New System.Windows.Forms.GroupBox()
        Me.rb期間指定有 = New System.Windows.Forms.RadioButton()
        Me.rb期間指定無 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Date開始日 = New MyDate()
        Me.Date終了日 = New MyDate()
        Me.lbl記録期間 = New System.Windows.Forms.Label()
        Me.chkサービス種類ALL = New System.Windows.Forms.CheckBox()
        Me.lstサービス種類 = New System.Windows.Forms.ListBox()
        Me.lbl検索_サービス = New System.Windows.Forms.Label()
        Me.MyCombo職員情報1 = New MyCombo職員情報_検索()
        Me.grp経過記録.SuspendLayout()
        Me.pnl分類.SuspendLayout()
        Me.pnl掲載期間.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp記録期間.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnキャンセル
        '
        Me.btnキャンセル.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnキャンセル.Location = New System.Drawing.Point(554, 645)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(73, 21)
        Me.btnキャンセル.TabIndex = 10
        Me.btnキャンセル.Text = "キャンセル"
        '
        'btn検索
        '
        Me.btn検索.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn検索.Location = New System.Drawing.Point(475, 645)
        Me.btn検索.Name = "btn検索"
        Me.btn検索.Size = New System.Drawing.Size(73, 21)
        Me.btn検索.TabIndex = 9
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
        Me.grp経過記録.Location = New System.Drawing.Point(10, 0)
        Me.grp経過記録.Name = "grp経過記録"
        Me.grp経過記録.Size = New System.Drawing.Size(493, 137)
        Me.grp経過記録.TabIndex = 5
        Me.grp経過記録.TabStop = False
        '
        'lst経過記録_場所
        '
        Me.lst経過記録_場所.BackColor = System.Drawing.Color.White
        Me.lst経過記録_場所.FormattingEnabled = True
        Me.lst経過記録_場所.ItemHeight = 12
        Me.lst経過記録_場所.Location = New System.Drawing.Point(332, 54)
        Me.lst経過記録_場所.Name = "lst経過記録_場所"
        Me.lst経過記録_場所.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst経過記録_場所.Size = New System.Drawing.Size(152, 76)
        Me.lst経過記録_場所.TabIndex = 6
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
        Me.lst経過記録_分類.TabIndex = 4
        '
        'chk経過記録場所ALL
        '
        Me.chk経過記録場所ALL.AutoSize = True
        Me.chk経過記録場所ALL.Location = New System.Drawing.Point(365, 35)
        Me.chk経過記録場所ALL.Name = "chk経過記録場所ALL"
        Me.chk経過記録場所ALL.Size = New System.Drawing.Size(60, 16)
        Me.chk経過記録場所ALL.TabIndex = 5
        Me.chk経過記録場所ALL.Text = "(全て)"
        Me.chk経過記録場所ALL.UseVisualStyleBackColor = True
        '
        'chk経過記録分類ALL
        '
        Me.chk経過記録分類ALL.AutoSize = True
        Me.chk経過記録分類ALL.Location = New System.Drawing.Point(204, 35)
        Me.chk経過記録分類ALL.Name = "chk経過記録分類ALL"
        Me.chk経過記録分類ALL.Size = New System.Drawing.Size(60, 16)
        Me.chk経過記録分類ALL.TabIndex = 3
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
        Me.rb経過記録表示.Location = New System.Drawing.Point(159, 10)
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
        Me.rb経過記録非表示.Location = New System.Drawing.Point(304, 10)
        Me.rb経過記録非表示.Name = "rb経過記録非表示"
        Me.rb経過記録非表示.Size = New System.Drawing.Size(59, 16)
        Me.rb経過記録非表示.TabIndex = 2
        Me.rb経過記録非表示.Text = "非表示"
        Me.rb経過記録非表示.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "経過記録"
        '
        'lbl分類
        '
        Me.lbl分類.AutoSize = True
        Me.lbl分類.Location = New System.Drawing.Point(12, 265)
        Me.lbl分類.Name = "lbl分類"
        Me.lbl分類.Size = New System.Drawing.Size(29, 12)
        Me.lbl分類.TabIndex = 2
        Me.lbl分類.Text = "分類"
        '
        'lbl検索_報告者
        '
        Me.lbl検索_報告者.AutoSize = True
        Me.lbl検索_報告者.Location = New System.Drawing.Point(12, 592)
        Me.lbl検索_報告者.Name = "lbl検索_報告者"
        Me.lbl検索_報告者.Size = New System.Drawing.Size(41, 12)
        Me.lbl検索_報告者.TabIndex = 6
        Me.lbl検索_報告者.Text = "報告者"
        '
        'lbl検索_キーワード
        '
        Me.lbl検索_キーワード.AutoSize = True
        Me.lbl検索_キーワード.Location = New System.Drawing.Point(12, 621)
        Me.lbl検索_キーワード.Name = "lbl検索_キーワード"
        Me.lbl検索_キーワード.Size = New System.Drawing.Size(65, 12)
        Me.lbl検索_キーワード.TabIndex = 8
        Me.lbl検索_キーワード.Text = "キーワード"
        '
        'txtキーワード
        '
        Me.txtキーワード.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtキーワード.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtキーワード.Location = New System.Drawing.Point(99, 616)
        Me.txtキーワード.MaxLength = 20
        Me.txtキーワード.Name = "txtキーワード"
        Me.txtキーワード.Size = New System.Drawing.Size(249, 19)
        Me.txtキーワード.TabIndex = 8
        '
        'pnl分類
        '
        Me.pnl分類.AutoScroll = True
        Me.pnl分類.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl分類.Controls.Add(Me.pnl分類_サブ)
        Me.pnl分類.Controls.Add(Me.grp経過記録)
        Me.pnl分類.Location = New System.Drawing.Point(99, 250)
        Me.pnl分類.Name = "pnl分類"
        Me.pnl分類.Size = New System.Drawing.Size(524, 325)
        Me.pnl分類.TabIndex = 4
        '
        'pnl分類_サブ
        '
        Me.pnl分類_サブ.Location = New System.Drawing.Point(10, 143)
        Me.pnl分類_サブ.Name = "pnl分類_サブ"
        Me.pnl分類_サブ.Size = New System.Drawing.Size(390, 100)
        Me.pnl分類_サブ.TabIndex = 6
        '
        'lbl掲載期間
        '
        Me.lbl掲載期間.AutoSize = True
        Me.lbl掲載期間.Location = New System.Drawing.Point(12, 98)
        Me.lbl掲載期間.Name = "lbl掲載期間"
        Me.lbl掲載期間.Size = New System.Drawing.Size(53, 12)
        Me.lbl掲載期間.TabIndex = 13
        Me.lbl掲載期間.Text = "掲載期間"
        '
        'pnl掲載期間
        '
        Me.pnl掲載期間.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnl掲載期間.Controls.Add(Me.lbl掲載期間3)
        Me.pnl掲載期間.Controls.Add(Me.lbl掲載期間2)
        Me.pnl掲載期間.Controls.Add(Me.lbl掲載期間1)
        Me.pnl掲載期間.Controls.Add(Me.PictureBox3)
        Me.pnl掲載期間.Controls.Add(Me.PictureBox2)
        Me.pnl掲載期間.Controls.Add(Me.PictureBox1)
        Me.pnl掲載期間.Controls.Add(Me.chk掲載期間3)
        Me.pnl掲載期間.Controls.Add(Me.chk掲載期間2)
        Me.pnl掲載期間.Controls.Add(Me.chk掲載期間1)
        Me.pnl掲載期間.Location = New System.Drawing.Point(98, 95)
        Me.pnl掲載期間.Name = "pnl掲載期間"
        Me.pnl掲載期間.Size = New System.Drawing.Size(423, 35)
        Me.pnl掲載期間.TabIndex = 1
        '
        'lbl掲載期間3
        '
        Me.lbl掲載期間3.AutoSize = True
        Me.lbl掲載期間3.Location = New System.Drawing.Point(358, 12)
        Me.lbl掲載期間3.Name = "lbl掲載期間3"
        Me.lbl掲載期間3.Size = New System.Drawing.Size(41, 12)
        Me.lbl掲載期間3.TabIndex = 18
        Me.lbl掲載期間3.Text = "30日間"
        '
        'lbl掲載期間2
        '
        Me.lbl掲載期間2.AutoSize = True
        Me.lbl掲載期間2.Location = New System.Drawing.Point(207, 12)
        Me.lbl掲載期間2.Name = "lbl掲載期間2"
        Me.lbl掲載期間2.Size = New System.Drawing.Size(35, 12)
        Me.lbl掲載期間2.TabIndex = 17
        Me.lbl掲載期間2.Text = "7日間"
        '
        'lbl掲載期間1
        '
        Me.lbl掲載期間1.AutoSize = True
        Me.lbl掲載期間1.Location = New System.Drawing.Point(58, 12)
        Me.lbl掲載期間1.Name = "lbl掲載期間1"
        Me.lbl掲載期間1.Size = New System.Drawing.Size(35, 12)
        Me.lbl掲載期間1.TabIndex = 16
        Me.lbl掲載期間1.Text = "3日間"
        '
        'PictureBox3
        '
        Me.PictureBox3.ErrorImage = Nothing
        Me.PictureBox3.Image = Global.FirstCareV5.My.Resources.Resources.レポート_month_a
        Me.PictureBox3.Location = New System.Drawing.Point(322, 2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox3.TabIndex = 12
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.Image = Global.FirstCareV5.My.Resources.Resources.レポート_week_a
        Me.PictureBox2.Location = New System.Drawing.Point(169, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.TabIndex = 11
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = Global.FirstCareV5.My.Resources.Resources.レポート_day_a
        Me.PictureBox1.Location = New System.Drawing.Point(25, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'chk掲載期間3
        '
        Me.chk掲載期間3.AutoSize = True
        Me.chk掲載期間3.Location = New System.Drawing.Point(301, 12)
        Me.chk掲載期間3.Name = "chk掲載期間3"
        Me.chk掲載期間3.Size = New System.Drawing.Size(15, 14)
        Me.chk掲載期間3.TabIndex = 4
        Me.chk掲載期間3.UseVisualStyleBackColor = True
        '
        'chk掲載期間2
        '
        Me.chk掲載期間2.AutoSize = True
        Me.chk掲載期間2.Location = New System.Drawing.Point(151, 12)
        Me.chk掲載期間2.Name = "chk掲載期間2"
        Me.chk掲載期間2.Size = New System.Drawing.Size(15, 14)
        Me.chk掲載期間2.TabIndex = 3
        Me.chk掲載期間2.UseVisualStyleBackColor = True
        '
        'chk掲載期間1
        '
        Me.chk掲載期間1.AutoSize = True
        Me.chk掲載期間1.Location = New System.Drawing.Point(10, 12)
        Me.chk掲載期間1.Name = "chk掲載期間1"
        Me.chk掲載期間1.Size = New System.Drawing.Size(15, 14)
        Me.chk掲載期間1.TabIndex = 2
        Me.chk掲載期間1.UseVisualStyleBackColor = True
        '
        'grp記録期間
        '
        Me.grp記録期間.Controls.Add(Me.rb期間指定有)
        Me.grp記録期間.Controls.Add(Me.rb期間指定無)
        Me.grp記録期間.Controls.Add(Me.Label7)
        Me.grp記録期間.Controls.Add(Me.Date開始日)
        Me.grp記録期間.Controls.Add(Me.Date終了日)
        Me.grp記録期間.Location = New System.Drawing.Point(98, 12)
        Me.grp記録期間.Name = "grp記録期間"
        Me.grp記録期間.Size = New System.Drawing.Size(423, 71)
        Me.grp記録期間.TabIndex = 0
        Me.grp記録期間.TabStop = False
        '
        'rb期間指定有
        '
        Me.rb期間指定有.AutoSize = True
        Me.rb期間指定有.Checked = True
        Me.rb期間指定有.Location = New System.Drawing.Point(19, 18)
        Me.rb期間指定有.Name = "rb期間指定有"
        Me.rb期間指定有.Size = New System.Drawing.Size(71, 16)
        Me.rb期間指定有.TabIndex = 0
        Me.rb期間指定有.TabStop = True
        Me.rb期間指定有.Text = "指定あり"
        Me.rb期間指定有.UseVisualStyleBackColor = True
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(223, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "～"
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
        Me.Date終了日.Location = New System.Drawing.Point(244, 19)
        Me.Date終了日.Name = "Date終了日"
        Me.Date終了日.Size = New System.Drawing.Size(126, 19)
        Me.Date終了日.TabIndex = 3
        '
        'lbl記録期間
        '
        Me.lbl記録期間.AutoSize = True
        Me.lbl記録期間.Location = New System.Drawing.Point(12, 21)
        Me.lbl記録期間.Name = "lbl記録期間"
        Me.lbl記録期間.Size = New System.Drawing.Size(53, 12)
        Me.lbl記録期間.TabIndex = 21
        Me.lbl記録期間.Text = "記録期間"
        '
        'chkサービス種類ALL
        '
        Me.chkサービス種類ALL.AutoSize = True
        Me.chkサービス種類ALL.Location = New System.Drawing.Point(96, 146)
        Me.chkサービス種類ALL.Name = "chkサービス種類ALL"
        Me.chkサービス種類ALL.Size = New System.Drawing.Size(60, 16)
        Me.chkサービス種類ALL.TabIndex = 2
        Me.chkサービス種類ALL.Text = "(全て)"
        Me.chkサービス種類ALL.UseVisualStyleBackColor = True
        '
        'lstサービス種類
        '
        Me.lstサービス種類.BackColor = System.Drawing.Color.White
        Me.lstサービス種類.FormattingEnabled = True
        Me.lstサービス種類.ItemHeight = 12
        Me.lstサービス種類.Location = New System.Drawing.Point(159, 146)
        Me.lstサービス種類.Name = "lstサービス種類"
        Me.lstサービス種類.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstサービス種類.Size = New System.Drawing.Size(264, 88)
        Me.lstサービス種類.TabIndex = 3
        '
        'lbl検索_サービス
        '
        Me.lbl検索_サービス.AutoSize = True
        Me.lbl検索_サービス.Location = New System.Drawing.Point(10, 146)
        Me.lbl検索_サービス.Name = "lbl検索_サービス"
        Me.lbl検索_サービス.Size = New System.Drawing.Size(77, 12)
        Me.lbl検索_サービス.TabIndex = 23
        Me.lbl検索_サービス.Text = "サービス種類"
        '
        'MyCombo職員情報1
        '
        Me.MyCombo職員情報1._Isリスト先頭に空行あり = True
        Me.MyCombo職員情報1._Selected職員Key = ""
        Me.MyCombo職員情報1._指定サービス種類 = FirstCareV5.MyCombo職員情報_検索._指定サービス種類列挙体.未設定
        Me.MyCombo職員情報1._空行のキャプション = ""
        Me.MyCombo職員情報1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MyCombo職員情報1.FormattingEnabled = True
        Me.MyCombo職員情報1.Location = New System.Drawing.Point(99, 587)
        Me.MyCombo職員情報1.Name = "MyCombo職員情報1"
        Me.MyCombo職員情報1.Size = New System.Drawing.Size(131, 20)
        Me.MyCombo職員情報1.TabIndex = 7
        '
        'fレポート_検索条件指定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(648, 678)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkサービス種類ALL)
        Me.Controls.Add(Me.lstサービス種類)
        Me.Controls.Add(Me.lbl検索_サービス)
        Me.Controls.Add(Me.grp記録期間)
        Me.Controls.Add(Me.lbl記録期間)
        Me.Controls.Add(Me.pnl掲載期間)
        Me.Controls.Add(Me.lbl掲載期間)
        Me.Controls.Add(Me.MyCombo職員情報1)
        Me.Controls.Add(Me.lbl分類)
        Me.Controls.Add(Me.txtキーワード)
        Me.Controls.Add(Me.lbl検索_キーワード)
        Me.Controls.Add(Me.btn検索)
        Me.Controls.Add(Me.lbl検索_報告者)
        Me.Controls.Add(Me.btnキャンセル)
        Me.Controls.Add(Me.pnl分類)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fレポート_検索条件指定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "レポート一覧 検索条件指定"
        Me.grp経過記録.ResumeLayout(False)
        Me.grp経過記録.PerformLayout()
        Me.pnl分類.ResumeLayout(False)
        Me.pnl掲載期間.ResumeLayout(False)
        Me.pnl掲載期間.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp記録期間.ResumeLayout(False)
        Me.grp記録期間.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents btn検索 As System.Windows.Forms.Button
    Friend WithEvents grp経過記録 As System.Windows.Forms.GroupBox
    Friend WithEvents MyCombo職員情報1 As MyCombo職員情報_検索
    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Friend WithEvents lbl検索_報告者 As System.Windows.Forms.Label
    Friend WithEvents lbl検索_キーワード As System.Windows.Forms.Label
    Friend WithEvents txtキーワード As System.Windows.Forms.TextBox
    Friend WithEvents rb経過記録表示 As System.Windows.Forms.RadioButton
    Friend WithEvents rb経過記録非表示 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnl分類 As System.Windows.Forms.Panel
    Friend WithEvents pnl分類_サブ As System.Windows.Forms.Panel
    Friend WithEvents lbl掲載期間 As System.Windows.Forms.Label
    Friend WithEvents pnl掲載期間 As System.Windows.Forms.Panel
    Friend WithEvents chk掲載期間3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk掲載期間2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk掲載期間1 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl掲載期間2 As System.Windows.Forms.Label
    Friend WithEvents lbl掲載期間1 As System.Windows.Forms.Label
    Friend WithEvents lbl掲載期間3 As System.Windows.Forms.Label
    Friend WithEvents grp記録期間 As System.Windows.Forms.GroupBox
    Friend WithEvents rb期間指定有 As System.Windows.Forms.RadioButton
    Friend WithEvents rb期間指定無 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Date開始日 As MyDate
    Friend WithEvents Date終了日 As MyDate
    Friend WithEvents lbl記録期間 As System.Windows.Forms.Label
    Friend WithEvents lst経過記録_場所 As System.Windows.Forms.ListBox
    Friend WithEvents lst経過記録_分類 As System.Windows.Forms.ListBox
    Friend WithEvents chk経過記録場所ALL As System.Windows.Forms.CheckBox
    Friend WithEvents chk経過記録分類ALL As System.Windows.Forms.CheckBox
    Friend WithEvents lbl経過_場所 As System.Windows.Forms.Label
    Friend WithEvents lbl経過_分類 As System.Windows.Forms.Label
    Friend WithEvents chkサービス種類ALL As System.Windows.Forms.CheckBox
    Friend WithEvents lstサービス種類 As System.Windows.Forms.ListBox
    Friend WithEvents lbl検索_サービス As System.Windows.Forms.Label
End Class
