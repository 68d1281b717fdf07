<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予防計画書_基本情報2
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My予防_計画書PageButton1 = New FirstCareV5.My予防_計画書PageButton()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl_今までの生活 = New System.Windows.Forms.Label()
        Me.ctl_今までの生活 = New System.Windows.Forms.TextBox()
        Me.lbl_一日の生活 = New System.Windows.Forms.Label()
        Me.ctl_一日の生活 = New System.Windows.Forms.TextBox()
        Me.lbl_趣味 = New System.Windows.Forms.Label()
        Me.ctl_趣味 = New System.Windows.Forms.TextBox()
        Me.lbl_友人地域との関係 = New System.Windows.Forms.Label()
        Me.ctl_友人地域との関係 = New System.Windows.Forms.TextBox()
        Me.lbl_時間 = New System.Windows.Forms.Label()
        Me.ctl_時間 = New System.Windows.Forms.TextBox()
        Me.lbl_本人 = New System.Windows.Forms.Label()
        Me.ctl_本人 = New System.Windows.Forms.TextBox()
        Me.lbl_介護者家族 = New System.Windows.Forms.Label()
        Me.ctl_介護者家族 = New System.Windows.Forms.TextBox()
        Me.lbl_新_年月日_1 = New System.Windows.Forms.Label()
        Me.ctl_新_年月日_1 = New System.Windows.Forms.TextBox()
        Me.lbl_新_年月日_2 = New System.Windows.Forms.Label()
        Me.ctl_新_年月日_2 = New System.Windows.Forms.TextBox()
        Me.lbl_新_年月日_3 = New System.Windows.Forms.Label()
        Me.ctl_新_年月日_3 = New System.Windows.Forms.TextBox()
        Me.lbl_新_年月日_4 = New System.Windows.Forms.Label()
        Me.ctl_新_年月日_4 = New System.Windows.Forms.TextBox()
        Me.lbl_病名_1 = New System.Windows.Forms.Label()
        Me.ctl_病名_1 = New System.Windows.Forms.TextBox()
        Me.lbl_病名_2 = New System.Windows.Forms.Label()
        Me.ctl_病名_2 = New System.Windows.Forms.TextBox()
        Me.lbl_病名_3 = New System.Windows.Forms.Label()
        Me.ctl_病名_3 = New System.Windows.Forms.TextBox()
        Me.lbl_病名_4 = New System.Windows.Forms.Label()
        Me.ctl_病名_4 = New System.Windows.Forms.TextBox()
        Me.lbl_医療機関_1 = New System.Windows.Forms.Label()
        Me.ctl_医療機関_1 = New System.Windows.Forms.TextBox()
        Me.lbl_医療機関_2 = New System.Windows.Forms.Label()
        Me.ctl_医療機関_2 = New System.Windows.Forms.TextBox()
        Me.lbl_医療機関_3 = New System.Windows.Forms.Label()
        Me.ctl_医療機関_3 = New System.Windows.Forms.TextBox()
        Me.lbl_医療機関_4 = New System.Windows.Forms.Label()
        Me.ctl_医療機関_4 = New System.Windows.Forms.TextBox()
        Me.lbl_主治医_1 = New System.Windows.Forms.Label()
        Me.ctl_主治医_1 = New System.Windows.Forms.CheckBox()
        Me.lbl_主治医_2 = New System.Windows.Forms.Label()
        Me.ctl_主治医_2 = New System.Windows.Forms.CheckBox()
        Me.lbl_主治医_3 = New System.Windows.Forms.Label()
        Me.ctl_主治医_3 = New System.Windows.Forms.CheckBox()
        Me.lbl_主治医_4 = New System.Windows.Forms.Label()
        Me.ctl_主治医_4 = New System.Windows.Forms.CheckBox()
        Me.lbl_tel_1 = New System.Windows.Forms.Label()
        Me.ctl_tel_1 = New System.Windows.Forms.TextBox()
        Me.lbl_tel_2 = New System.Windows.Forms.Label()
        Me.ctl_tel_2 = New System.Windows.Forms.TextBox()
        Me.lbl_tel_3 = New System.Windows.Forms.Label()
        Me.ctl_tel_3 = New System.Windows.Forms.TextBox()
        Me.lbl_tel_4 = New System.Windows.Forms.Label()
        Me.ctl_tel_4 = New System.Windows.Forms.TextBox()
        Me.lbl_経過_1 = New System.Windows.Forms.Label()
        Me.ctl_経過_1 = New System.Windows.Forms.TextBox()
        Me.lbl_経過_2 = New System.Windows.Forms.Label()
        Me.ctl_経過_2 = New System.Windows.Forms.TextBox()
        Me.lbl_経過_3 = New System.Windows.Forms.Label()
        Me.ctl_経過_3 = New System.Windows.Forms.TextBox()
        Me.lbl_経過_4 = New System.Windows.Forms.Label()
        Me.ctl_経過_4 = New System.Windows.Forms.TextBox()
        Me.lbl_治療内容_1 = New System.Windows.Forms.Label()
        Me.ctl_治療内容_1 = New System.Windows.Forms.TextBox()
        Me.lbl_治療内容_2 = New System.Windows.Forms.Label()
        Me.ctl_治療内容_2 = New System.Windows.Forms.TextBox()
        Me.lbl_治療内容_3 = New System.Windows.Forms.Label()
        Me.ctl_治療内容_3 = New System.Windows.Forms.TextBox()
        Me.lbl_治療内容_4 = New System.Windows.Forms.Label()
        Me.ctl_治療内容_4 = New System.Windows.Forms.TextBox()
        Me.lbl_公的サービス = New System.Windows.Forms.Label()
        Me.ctl_公的サービス = New System.Windows.Forms.TextBox()
        Me.lbl_非公的サービス = New System.Windows.Forms.Label()
        Me.ctl_非公的サービス = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.TabIndex = 0
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'Label計画作成日
        '
        Me.Label計画作成日.Text = "計画作成日"
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Name = "Label計画作成日"
        Me.Label計画作成日.TabIndex = 1
        Me.Controls.Add(Me.Label計画作成日)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.TabIndex = 2
        Me.Controls.Add(Me.cmb計画作成日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 3
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 4
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 5
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 6
        Me.Controls.Add(Me.btn印刷)
        '
        'My予防_計画書PageButton1
        '
        Me.My予防_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My予防_計画書PageButton1.Size = New System.Drawing.Size(620, 42)
        Me.My予防_計画書PageButton1.Name = "My予防_計画書PageButton1"
        Me.My予防_計画書PageButton1.TabIndex = 7
        Me.Controls.Add(Me.My予防_計画書PageButton1)
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel項目.Location = New System.Drawing.Point(10, 160)
        Me.Panel項目.Size = New System.Drawing.Size(940, 500)
        Me.Panel項目.Name = "Panel項目"
        Me.Panel項目.TabIndex = 8
        Me.Controls.Add(Me.Panel項目)
        '
        'lbl_今までの生活
        '
        Me.lbl_今までの生活.Text = "今までの生活"
        Me.lbl_今までの生活.Location = New System.Drawing.Point(5, 8)
        Me.lbl_今までの生活.Size = New System.Drawing.Size(180, 18)
        Me.lbl_今までの生活.Name = "lbl_今までの生活"
        Me.lbl_今までの生活.TabIndex = 0
        Me.Panel項目.Controls.Add(Me.lbl_今までの生活)
        '
        'ctl_今までの生活
        '
        Me.ctl_今までの生活.Tag = "今までの生活,varchar"
        Me.ctl_今までの生活.Location = New System.Drawing.Point(190, 5)
        Me.ctl_今までの生活.Size = New System.Drawing.Size(250, 20)
        Me.ctl_今までの生活.Name = "ctl_今までの生活"
        Me.ctl_今までの生活.TabIndex = 1
        Me.Panel項目.Controls.Add(Me.ctl_今までの生活)
        '
        'lbl_一日の生活
        '
        Me.lbl_一日の生活.Text = "一日の生活"
        Me.lbl_一日の生活.Location = New System.Drawing.Point(465, 8)
        Me.lbl_一日の生活.Size = New System.Drawing.Size(180, 18)
        Me.lbl_一日の生活.Name = "lbl_一日の生活"
        Me.lbl_一日の生活.TabIndex = 2
        Me.Panel項目.Controls.Add(Me.lbl_一日の生活)
        '
        'ctl_一日の生活
        '
        Me.ctl_一日の生活.Tag = "一日の生活,varchar"
        Me.ctl_一日の生活.Location = New System.Drawing.Point(650, 5)
        Me.ctl_一日の生活.Size = New System.Drawing.Size(250, 20)
        Me.ctl_一日の生活.Name = "ctl_一日の生活"
        Me.ctl_一日の生活.TabIndex = 3
        Me.Panel項目.Controls.Add(Me.ctl_一日の生活)
        '
        'lbl_趣味
        '
        Me.lbl_趣味.Text = "趣味"
        Me.lbl_趣味.Location = New System.Drawing.Point(5, 34)
        Me.lbl_趣味.Size = New System.Drawing.Size(180, 18)
        Me.lbl_趣味.Name = "lbl_趣味"
        Me.lbl_趣味.TabIndex = 4
        Me.Panel項目.Controls.Add(Me.lbl_趣味)
        '
        'ctl_趣味
        '
        Me.ctl_趣味.Tag = "趣味,varchar"
        Me.ctl_趣味.Location = New System.Drawing.Point(190, 31)
        Me.ctl_趣味.Size = New System.Drawing.Size(250, 20)
        Me.ctl_趣味.Name = "ctl_趣味"
        Me.ctl_趣味.TabIndex = 5
        Me.Panel項目.Controls.Add(Me.ctl_趣味)
        '
        'lbl_友人地域との関係
        '
        Me.lbl_友人地域との関係.Text = "友人地域との関係"
        Me.lbl_友人地域との関係.Location = New System.Drawing.Point(465, 34)
        Me.lbl_友人地域との関係.Size = New System.Drawing.Size(180, 18)
        Me.lbl_友人地域との関係.Name = "lbl_友人地域との関係"
        Me.lbl_友人地域との関係.TabIndex = 6
        Me.Panel項目.Controls.Add(Me.lbl_友人地域との関係)
        '
        'ctl_友人地域との関係
        '
        Me.ctl_友人地域との関係.Tag = "友人地域との関係,varchar"
        Me.ctl_友人地域との関係.Location = New System.Drawing.Point(650, 31)
        Me.ctl_友人地域との関係.Size = New System.Drawing.Size(250, 20)
        Me.ctl_友人地域との関係.Name = "ctl_友人地域との関係"
        Me.ctl_友人地域との関係.TabIndex = 7
        Me.Panel項目.Controls.Add(Me.ctl_友人地域との関係)
        '
        'lbl_時間
        '
        Me.lbl_時間.Text = "時間"
        Me.lbl_時間.Location = New System.Drawing.Point(5, 60)
        Me.lbl_時間.Size = New System.Drawing.Size(180, 18)
        Me.lbl_時間.Name = "lbl_時間"
        Me.lbl_時間.TabIndex = 8
        Me.Panel項目.Controls.Add(Me.lbl_時間)
        '
        'ctl_時間
        '
        Me.ctl_時間.Tag = "時間,varchar"
        Me.ctl_時間.Location = New System.Drawing.Point(190, 57)
        Me.ctl_時間.Size = New System.Drawing.Size(250, 20)
        Me.ctl_時間.Name = "ctl_時間"
        Me.ctl_時間.TabIndex = 9
        Me.Panel項目.Controls.Add(Me.ctl_時間)
        '
        'lbl_本人
        '
        Me.lbl_本人.Text = "本人"
        Me.lbl_本人.Location = New System.Drawing.Point(465, 60)
        Me.lbl_本人.Size = New System.Drawing.Size(180, 18)
        Me.lbl_本人.Name = "lbl_本人"
        Me.lbl_本人.TabIndex = 10
        Me.Panel項目.Controls.Add(Me.lbl_本人)
        '
        'ctl_本人
        '
        Me.ctl_本人.Tag = "本人,varchar"
        Me.ctl_本人.Location = New System.Drawing.Point(650, 57)
        Me.ctl_本人.Size = New System.Drawing.Size(250, 20)
        Me.ctl_本人.Name = "ctl_本人"
        Me.ctl_本人.TabIndex = 11
        Me.Panel項目.Controls.Add(Me.ctl_本人)
        '
        'lbl_介護者家族
        '
        Me.lbl_介護者家族.Text = "介護者家族"
        Me.lbl_介護者家族.Location = New System.Drawing.Point(5, 86)
        Me.lbl_介護者家族.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護者家族.Name = "lbl_介護者家族"
        Me.lbl_介護者家族.TabIndex = 12
        Me.Panel項目.Controls.Add(Me.lbl_介護者家族)
        '
        'ctl_介護者家族
        '
        Me.ctl_介護者家族.Tag = "介護者家族,varchar"
        Me.ctl_介護者家族.Location = New System.Drawing.Point(190, 83)
        Me.ctl_介護者家族.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護者家族.Name = "ctl_介護者家族"
        Me.ctl_介護者家族.TabIndex = 13
        Me.Panel項目.Controls.Add(Me.ctl_介護者家族)
        '
        'lbl_新_年月日_1
        '
        Me.lbl_新_年月日_1.Text = "新_年月日_1"
        Me.lbl_新_年月日_1.Location = New System.Drawing.Point(465, 86)
        Me.lbl_新_年月日_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_新_年月日_1.Name = "lbl_新_年月日_1"
        Me.lbl_新_年月日_1.TabIndex = 14
        Me.Panel項目.Controls.Add(Me.lbl_新_年月日_1)
        '
        'ctl_新_年月日_1
        '
        Me.ctl_新_年月日_1.Tag = "新_年月日_1,varchar"
        Me.ctl_新_年月日_1.Location = New System.Drawing.Point(650, 83)
        Me.ctl_新_年月日_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_新_年月日_1.Name = "ctl_新_年月日_1"
        Me.ctl_新_年月日_1.TabIndex = 15
        Me.Panel項目.Controls.Add(Me.ctl_新_年月日_1)
        '
        'lbl_新_年月日_2
        '
        Me.lbl_新_年月日_2.Text = "新_年月日_2"
        Me.lbl_新_年月日_2.Location = New System.Drawing.Point(5, 112)
        Me.lbl_新_年月日_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_新_年月日_2.Name = "lbl_新_年月日_2"
        Me.lbl_新_年月日_2.TabIndex = 16
        Me.Panel項目.Controls.Add(Me.lbl_新_年月日_2)
        '
        'ctl_新_年月日_2
        '
        Me.ctl_新_年月日_2.Tag = "新_年月日_2,varchar"
        Me.ctl_新_年月日_2.Location = New System.Drawing.Point(190, 109)
        Me.ctl_新_年月日_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_新_年月日_2.Name = "ctl_新_年月日_2"
        Me.ctl_新_年月日_2.TabIndex = 17
        Me.Panel項目.Controls.Add(Me.ctl_新_年月日_2)
        '
        'lbl_新_年月日_3
        '
        Me.lbl_新_年月日_3.Text = "新_年月日_3"
        Me.lbl_新_年月日_3.Location = New System.Drawing.Point(465, 112)
        Me.lbl_新_年月日_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_新_年月日_3.Name = "lbl_新_年月日_3"
        Me.lbl_新_年月日_3.TabIndex = 18
        Me.Panel項目.Controls.Add(Me.lbl_新_年月日_3)
        '
        'ctl_新_年月日_3
        '
        Me.ctl_新_年月日_3.Tag = "新_年月日_3,varchar"
        Me.ctl_新_年月日_3.Location = New System.Drawing.Point(650, 109)
        Me.ctl_新_年月日_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_新_年月日_3.Name = "ctl_新_年月日_3"
        Me.ctl_新_年月日_3.TabIndex = 19
        Me.Panel項目.Controls.Add(Me.ctl_新_年月日_3)
        '
        'lbl_新_年月日_4
        '
        Me.lbl_新_年月日_4.Text = "新_年月日_4"
        Me.lbl_新_年月日_4.Location = New System.Drawing.Point(5, 138)
        Me.lbl_新_年月日_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_新_年月日_4.Name = "lbl_新_年月日_4"
        Me.lbl_新_年月日_4.TabIndex = 20
        Me.Panel項目.Controls.Add(Me.lbl_新_年月日_4)
        '
        'ctl_新_年月日_4
        '
        Me.ctl_新_年月日_4.Tag = "新_年月日_4,varchar"
        Me.ctl_新_年月日_4.Location = New System.Drawing.Point(190, 135)
        Me.ctl_新_年月日_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_新_年月日_4.Name = "ctl_新_年月日_4"
        Me.ctl_新_年月日_4.TabIndex = 21
        Me.Panel項目.Controls.Add(Me.ctl_新_年月日_4)
        '
        'lbl_病名_1
        '
        Me.lbl_病名_1.Text = "病名_1"
        Me.lbl_病名_1.Location = New System.Drawing.Point(465, 138)
        Me.lbl_病名_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_病名_1.Name = "lbl_病名_1"
        Me.lbl_病名_1.TabIndex = 22
        Me.Panel項目.Controls.Add(Me.lbl_病名_1)
        '
        'ctl_病名_1
        '
        Me.ctl_病名_1.Tag = "病名_1,varchar"
        Me.ctl_病名_1.Location = New System.Drawing.Point(650, 135)
        Me.ctl_病名_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_病名_1.Name = "ctl_病名_1"
        Me.ctl_病名_1.TabIndex = 23
        Me.Panel項目.Controls.Add(Me.ctl_病名_1)
        '
        'lbl_病名_2
        '
        Me.lbl_病名_2.Text = "病名_2"
        Me.lbl_病名_2.Location = New System.Drawing.Point(5, 164)
        Me.lbl_病名_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_病名_2.Name = "lbl_病名_2"
        Me.lbl_病名_2.TabIndex = 24
        Me.Panel項目.Controls.Add(Me.lbl_病名_2)
        '
        'ctl_病名_2
        '
        Me.ctl_病名_2.Tag = "病名_2,varchar"
        Me.ctl_病名_2.Location = New System.Drawing.Point(190, 161)
        Me.ctl_病名_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_病名_2.Name = "ctl_病名_2"
        Me.ctl_病名_2.TabIndex = 25
        Me.Panel項目.Controls.Add(Me.ctl_病名_2)
        '
        'lbl_病名_3
        '
        Me.lbl_病名_3.Text = "病名_3"
        Me.lbl_病名_3.Location = New System.Drawing.Point(465, 164)
        Me.lbl_病名_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_病名_3.Name = "lbl_病名_3"
        Me.lbl_病名_3.TabIndex = 26
        Me.Panel項目.Controls.Add(Me.lbl_病名_3)
        '
        'ctl_病名_3
        '
        Me.ctl_病名_3.Tag = "病名_3,varchar"
        Me.ctl_病名_3.Location = New System.Drawing.Point(650, 161)
        Me.ctl_病名_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_病名_3.Name = "ctl_病名_3"
        Me.ctl_病名_3.TabIndex = 27
        Me.Panel項目.Controls.Add(Me.ctl_病名_3)
        '
        'lbl_病名_4
        '
        Me.lbl_病名_4.Text = "病名_4"
        Me.lbl_病名_4.Location = New System.Drawing.Point(5, 190)
        Me.lbl_病名_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_病名_4.Name = "lbl_病名_4"
        Me.lbl_病名_4.TabIndex = 28
        Me.Panel項目.Controls.Add(Me.lbl_病名_4)
        '
        'ctl_病名_4
        '
        Me.ctl_病名_4.Tag = "病名_4,varchar"
        Me.ctl_病名_4.Location = New System.Drawing.Point(190, 187)
        Me.ctl_病名_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_病名_4.Name = "ctl_病名_4"
        Me.ctl_病名_4.TabIndex = 29
        Me.Panel項目.Controls.Add(Me.ctl_病名_4)
        '
        'lbl_医療機関_1
        '
        Me.lbl_医療機関_1.Text = "医療機関_1"
        Me.lbl_医療機関_1.Location = New System.Drawing.Point(465, 190)
        Me.lbl_医療機関_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_医療機関_1.Name = "lbl_医療機関_1"
        Me.lbl_医療機関_1.TabIndex = 30
        Me.Panel項目.Controls.Add(Me.lbl_医療機関_1)
        '
        'ctl_医療機関_1
        '
        Me.ctl_医療機関_1.Tag = "医療機関_1,varchar"
        Me.ctl_医療機関_1.Location = New System.Drawing.Point(650, 187)
        Me.ctl_医療機関_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_医療機関_1.Name = "ctl_医療機関_1"
        Me.ctl_医療機関_1.TabIndex = 31
        Me.Panel項目.Controls.Add(Me.ctl_医療機関_1)
        '
        'lbl_医療機関_2
        '
        Me.lbl_医療機関_2.Text = "医療機関_2"
        Me.lbl_医療機関_2.Location = New System.Drawing.Point(5, 216)
        Me.lbl_医療機関_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_医療機関_2.Name = "lbl_医療機関_2"
        Me.lbl_医療機関_2.TabIndex = 32
        Me.Panel項目.Controls.Add(Me.lbl_医療機関_2)
        '
        'ctl_医療機関_2
        '
        Me.ctl_医療機関_2.Tag = "医療機関_2,varchar"
        Me.ctl_医療機関_2.Location = New System.Drawing.Point(190, 213)
        Me.ctl_医療機関_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_医療機関_2.Name = "ctl_医療機関_2"
        Me.ctl_医療機関_2.TabIndex = 33
        Me.Panel項目.Controls.Add(Me.ctl_医療機関_2)
        '
        'lbl_医療機関_3
        '
        Me.lbl_医療機関_3.Text = "医療機関_3"
        Me.lbl_医療機関_3.Location = New System.Drawing.Point(465, 216)
        Me.lbl_医療機関_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_医療機関_3.Name = "lbl_医療機関_3"
        Me.lbl_医療機関_3.TabIndex = 34
        Me.Panel項目.Controls.Add(Me.lbl_医療機関_3)
        '
        'ctl_医療機関_3
        '
        Me.ctl_医療機関_3.Tag = "医療機関_3,varchar"
        Me.ctl_医療機関_3.Location = New System.Drawing.Point(650, 213)
        Me.ctl_医療機関_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_医療機関_3.Name = "ctl_医療機関_3"
        Me.ctl_医療機関_3.TabIndex = 35
        Me.Panel項目.Controls.Add(Me.ctl_医療機関_3)
        '
        'lbl_医療機関_4
        '
        Me.lbl_医療機関_4.Text = "医療機関_4"
        Me.lbl_医療機関_4.Location = New System.Drawing.Point(5, 242)
        Me.lbl_医療機関_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_医療機関_4.Name = "lbl_医療機関_4"
        Me.lbl_医療機関_4.TabIndex = 36
        Me.Panel項目.Controls.Add(Me.lbl_医療機関_4)
        '
        'ctl_医療機関_4
        '
        Me.ctl_医療機関_4.Tag = "医療機関_4,varchar"
        Me.ctl_医療機関_4.Location = New System.Drawing.Point(190, 239)
        Me.ctl_医療機関_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_医療機関_4.Name = "ctl_医療機関_4"
        Me.ctl_医療機関_4.TabIndex = 37
        Me.Panel項目.Controls.Add(Me.ctl_医療機関_4)
        '
        'lbl_主治医_1
        '
        Me.lbl_主治医_1.Text = "主治医_1"
        Me.lbl_主治医_1.Location = New System.Drawing.Point(465, 242)
        Me.lbl_主治医_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_主治医_1.Name = "lbl_主治医_1"
        Me.lbl_主治医_1.TabIndex = 38
        Me.Panel項目.Controls.Add(Me.lbl_主治医_1)
        '
        'ctl_主治医_1
        '
        Me.ctl_主治医_1.Tag = "主治医_1,bit"
        Me.ctl_主治医_1.Location = New System.Drawing.Point(650, 239)
        Me.ctl_主治医_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_主治医_1.Name = "ctl_主治医_1"
        Me.ctl_主治医_1.TabIndex = 39
        Me.Panel項目.Controls.Add(Me.ctl_主治医_1)
        '
        'lbl_主治医_2
        '
        Me.lbl_主治医_2.Text = "主治医_2"
        Me.lbl_主治医_2.Location = New System.Drawing.Point(5, 268)
        Me.lbl_主治医_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_主治医_2.Name = "lbl_主治医_2"
        Me.lbl_主治医_2.TabIndex = 40
        Me.Panel項目.Controls.Add(Me.lbl_主治医_2)
        '
        'ctl_主治医_2
        '
        Me.ctl_主治医_2.Tag = "主治医_2,bit"
        Me.ctl_主治医_2.Location = New System.Drawing.Point(190, 265)
        Me.ctl_主治医_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_主治医_2.Name = "ctl_主治医_2"
        Me.ctl_主治医_2.TabIndex = 41
        Me.Panel項目.Controls.Add(Me.ctl_主治医_2)
        '
        'lbl_主治医_3
        '
        Me.lbl_主治医_3.Text = "主治医_3"
        Me.lbl_主治医_3.Location = New System.Drawing.Point(465, 268)
        Me.lbl_主治医_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_主治医_3.Name = "lbl_主治医_3"
        Me.lbl_主治医_3.TabIndex = 42
        Me.Panel項目.Controls.Add(Me.lbl_主治医_3)
        '
        'ctl_主治医_3
        '
        Me.ctl_主治医_3.Tag = "主治医_3,bit"
        Me.ctl_主治医_3.Location = New System.Drawing.Point(650, 265)
        Me.ctl_主治医_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_主治医_3.Name = "ctl_主治医_3"
        Me.ctl_主治医_3.TabIndex = 43
        Me.Panel項目.Controls.Add(Me.ctl_主治医_3)
        '
        'lbl_主治医_4
        '
        Me.lbl_主治医_4.Text = "主治医_4"
        Me.lbl_主治医_4.Location = New System.Drawing.Point(5, 294)
        Me.lbl_主治医_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_主治医_4.Name = "lbl_主治医_4"
        Me.lbl_主治医_4.TabIndex = 44
        Me.Panel項目.Controls.Add(Me.lbl_主治医_4)
        '
        'ctl_主治医_4
        '
        Me.ctl_主治医_4.Tag = "主治医_4,bit"
        Me.ctl_主治医_4.Location = New System.Drawing.Point(190, 291)
        Me.ctl_主治医_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_主治医_4.Name = "ctl_主治医_4"
        Me.ctl_主治医_4.TabIndex = 45
        Me.Panel項目.Controls.Add(Me.ctl_主治医_4)
        '
        'lbl_tel_1
        '
        Me.lbl_tel_1.Text = "tel_1"
        Me.lbl_tel_1.Location = New System.Drawing.Point(465, 294)
        Me.lbl_tel_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel_1.Name = "lbl_tel_1"
        Me.lbl_tel_1.TabIndex = 46
        Me.Panel項目.Controls.Add(Me.lbl_tel_1)
        '
        'ctl_tel_1
        '
        Me.ctl_tel_1.Tag = "tel_1,varchar"
        Me.ctl_tel_1.Location = New System.Drawing.Point(650, 291)
        Me.ctl_tel_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_tel_1.Name = "ctl_tel_1"
        Me.ctl_tel_1.TabIndex = 47
        Me.Panel項目.Controls.Add(Me.ctl_tel_1)
        '
        'lbl_tel_2
        '
        Me.lbl_tel_2.Text = "tel_2"
        Me.lbl_tel_2.Location = New System.Drawing.Point(5, 320)
        Me.lbl_tel_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel_2.Name = "lbl_tel_2"
        Me.lbl_tel_2.TabIndex = 48
        Me.Panel項目.Controls.Add(Me.lbl_tel_2)
        '
        'ctl_tel_2
        '
        Me.ctl_tel_2.Tag = "tel_2,varchar"
        Me.ctl_tel_2.Location = New System.Drawing.Point(190, 317)
        Me.ctl_tel_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_tel_2.Name = "ctl_tel_2"
        Me.ctl_tel_2.TabIndex = 49
        Me.Panel項目.Controls.Add(Me.ctl_tel_2)
        '
        'lbl_tel_3
        '
        Me.lbl_tel_3.Text = "tel_3"
        Me.lbl_tel_3.Location = New System.Drawing.Point(465, 320)
        Me.lbl_tel_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel_3.Name = "lbl_tel_3"
        Me.lbl_tel_3.TabIndex = 50
        Me.Panel項目.Controls.Add(Me.lbl_tel_3)
        '
        'ctl_tel_3
        '
        Me.ctl_tel_3.Tag = "tel_3,varchar"
        Me.ctl_tel_3.Location = New System.Drawing.Point(650, 317)
        Me.ctl_tel_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_tel_3.Name = "ctl_tel_3"
        Me.ctl_tel_3.TabIndex = 51
        Me.Panel項目.Controls.Add(Me.ctl_tel_3)
        '
        'lbl_tel_4
        '
        Me.lbl_tel_4.Text = "tel_4"
        Me.lbl_tel_4.Location = New System.Drawing.Point(5, 346)
        Me.lbl_tel_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel_4.Name = "lbl_tel_4"
        Me.lbl_tel_4.TabIndex = 52
        Me.Panel項目.Controls.Add(Me.lbl_tel_4)
        '
        'ctl_tel_4
        '
        Me.ctl_tel_4.Tag = "tel_4,varchar"
        Me.ctl_tel_4.Location = New System.Drawing.Point(190, 343)
        Me.ctl_tel_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_tel_4.Name = "ctl_tel_4"
        Me.ctl_tel_4.TabIndex = 53
        Me.Panel項目.Controls.Add(Me.ctl_tel_4)
        '
        'lbl_経過_1
        '
        Me.lbl_経過_1.Text = "経過_1"
        Me.lbl_経過_1.Location = New System.Drawing.Point(465, 346)
        Me.lbl_経過_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_経過_1.Name = "lbl_経過_1"
        Me.lbl_経過_1.TabIndex = 54
        Me.Panel項目.Controls.Add(Me.lbl_経過_1)
        '
        'ctl_経過_1
        '
        Me.ctl_経過_1.Tag = "経過_1,varchar"
        Me.ctl_経過_1.Location = New System.Drawing.Point(650, 343)
        Me.ctl_経過_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_経過_1.Name = "ctl_経過_1"
        Me.ctl_経過_1.TabIndex = 55
        Me.Panel項目.Controls.Add(Me.ctl_経過_1)
        '
        'lbl_経過_2
        '
        Me.lbl_経過_2.Text = "経過_2"
        Me.lbl_経過_2.Location = New System.Drawing.Point(5, 372)
        Me.lbl_経過_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_経過_2.Name = "lbl_経過_2"
        Me.lbl_経過_2.TabIndex = 56
        Me.Panel項目.Controls.Add(Me.lbl_経過_2)
        '
        'ctl_経過_2
        '
        Me.ctl_経過_2.Tag = "経過_2,varchar"
        Me.ctl_経過_2.Location = New System.Drawing.Point(190, 369)
        Me.ctl_経過_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_経過_2.Name = "ctl_経過_2"
        Me.ctl_経過_2.TabIndex = 57
        Me.Panel項目.Controls.Add(Me.ctl_経過_2)
        '
        'lbl_経過_3
        '
        Me.lbl_経過_3.Text = "経過_3"
        Me.lbl_経過_3.Location = New System.Drawing.Point(465, 372)
        Me.lbl_経過_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_経過_3.Name = "lbl_経過_3"
        Me.lbl_経過_3.TabIndex = 58
        Me.Panel項目.Controls.Add(Me.lbl_経過_3)
        '
        'ctl_経過_3
        '
        Me.ctl_経過_3.Tag = "経過_3,varchar"
        Me.ctl_経過_3.Location = New System.Drawing.Point(650, 369)
        Me.ctl_経過_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_経過_3.Name = "ctl_経過_3"
        Me.ctl_経過_3.TabIndex = 59
        Me.Panel項目.Controls.Add(Me.ctl_経過_3)
        '
        'lbl_経過_4
        '
        Me.lbl_経過_4.Text = "経過_4"
        Me.lbl_経過_4.Location = New System.Drawing.Point(5, 398)
        Me.lbl_経過_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_経過_4.Name = "lbl_経過_4"
        Me.lbl_経過_4.TabIndex = 60
        Me.Panel項目.Controls.Add(Me.lbl_経過_4)
        '
        'ctl_経過_4
        '
        Me.ctl_経過_4.Tag = "経過_4,varchar"
        Me.ctl_経過_4.Location = New System.Drawing.Point(190, 395)
        Me.ctl_経過_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_経過_4.Name = "ctl_経過_4"
        Me.ctl_経過_4.TabIndex = 61
        Me.Panel項目.Controls.Add(Me.ctl_経過_4)
        '
        'lbl_治療内容_1
        '
        Me.lbl_治療内容_1.Text = "治療内容_1"
        Me.lbl_治療内容_1.Location = New System.Drawing.Point(465, 398)
        Me.lbl_治療内容_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_治療内容_1.Name = "lbl_治療内容_1"
        Me.lbl_治療内容_1.TabIndex = 62
        Me.Panel項目.Controls.Add(Me.lbl_治療内容_1)
        '
        'ctl_治療内容_1
        '
        Me.ctl_治療内容_1.Tag = "治療内容_1,varchar"
        Me.ctl_治療内容_1.Location = New System.Drawing.Point(650, 395)
        Me.ctl_治療内容_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_治療内容_1.Name = "ctl_治療内容_1"
        Me.ctl_治療内容_1.TabIndex = 63
        Me.Panel項目.Controls.Add(Me.ctl_治療内容_1)
        '
        'lbl_治療内容_2
        '
        Me.lbl_治療内容_2.Text = "治療内容_2"
        Me.lbl_治療内容_2.Location = New System.Drawing.Point(5, 424)
        Me.lbl_治療内容_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_治療内容_2.Name = "lbl_治療内容_2"
        Me.lbl_治療内容_2.TabIndex = 64
        Me.Panel項目.Controls.Add(Me.lbl_治療内容_2)
        '
        'ctl_治療内容_2
        '
        Me.ctl_治療内容_2.Tag = "治療内容_2,varchar"
        Me.ctl_治療内容_2.Location = New System.Drawing.Point(190, 421)
        Me.ctl_治療内容_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_治療内容_2.Name = "ctl_治療内容_2"
        Me.ctl_治療内容_2.TabIndex = 65
        Me.Panel項目.Controls.Add(Me.ctl_治療内容_2)
        '
        'lbl_治療内容_3
        '
        Me.lbl_治療内容_3.Text = "治療内容_3"
        Me.lbl_治療内容_3.Location = New System.Drawing.Point(465, 424)
        Me.lbl_治療内容_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_治療内容_3.Name = "lbl_治療内容_3"
        Me.lbl_治療内容_3.TabIndex = 66
        Me.Panel項目.Controls.Add(Me.lbl_治療内容_3)
        '
        'ctl_治療内容_3
        '
        Me.ctl_治療内容_3.Tag = "治療内容_3,varchar"
        Me.ctl_治療内容_3.Location = New System.Drawing.Point(650, 421)
        Me.ctl_治療内容_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_治療内容_3.Name = "ctl_治療内容_3"
        Me.ctl_治療内容_3.TabIndex = 67
        Me.Panel項目.Controls.Add(Me.ctl_治療内容_3)
        '
        'lbl_治療内容_4
        '
        Me.lbl_治療内容_4.Text = "治療内容_4"
        Me.lbl_治療内容_4.Location = New System.Drawing.Point(5, 450)
        Me.lbl_治療内容_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_治療内容_4.Name = "lbl_治療内容_4"
        Me.lbl_治療内容_4.TabIndex = 68
        Me.Panel項目.Controls.Add(Me.lbl_治療内容_4)
        '
        'ctl_治療内容_4
        '
        Me.ctl_治療内容_4.Tag = "治療内容_4,varchar"
        Me.ctl_治療内容_4.Location = New System.Drawing.Point(190, 447)
        Me.ctl_治療内容_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_治療内容_4.Name = "ctl_治療内容_4"
        Me.ctl_治療内容_4.TabIndex = 69
        Me.Panel項目.Controls.Add(Me.ctl_治療内容_4)
        '
        'lbl_公的サービス
        '
        Me.lbl_公的サービス.Text = "公的サービス"
        Me.lbl_公的サービス.Location = New System.Drawing.Point(465, 450)
        Me.lbl_公的サービス.Size = New System.Drawing.Size(180, 18)
        Me.lbl_公的サービス.Name = "lbl_公的サービス"
        Me.lbl_公的サービス.TabIndex = 70
        Me.Panel項目.Controls.Add(Me.lbl_公的サービス)
        '
        'ctl_公的サービス
        '
        Me.ctl_公的サービス.Tag = "公的サービス,varchar"
        Me.ctl_公的サービス.Location = New System.Drawing.Point(650, 447)
        Me.ctl_公的サービス.Size = New System.Drawing.Size(250, 20)
        Me.ctl_公的サービス.Name = "ctl_公的サービス"
        Me.ctl_公的サービス.TabIndex = 71
        Me.Panel項目.Controls.Add(Me.ctl_公的サービス)
        '
        'lbl_非公的サービス
        '
        Me.lbl_非公的サービス.Text = "非公的サービス"
        Me.lbl_非公的サービス.Location = New System.Drawing.Point(5, 476)
        Me.lbl_非公的サービス.Size = New System.Drawing.Size(180, 18)
        Me.lbl_非公的サービス.Name = "lbl_非公的サービス"
        Me.lbl_非公的サービス.TabIndex = 72
        Me.Panel項目.Controls.Add(Me.lbl_非公的サービス)
        '
        'ctl_非公的サービス
        '
        Me.ctl_非公的サービス.Tag = "非公的サービス,varchar"
        Me.ctl_非公的サービス.Location = New System.Drawing.Point(190, 473)
        Me.ctl_非公的サービス.Size = New System.Drawing.Size(250, 20)
        Me.ctl_非公的サービス.Name = "ctl_非公的サービス"
        Me.ctl_非公的サービス.TabIndex = 73
        Me.Panel項目.Controls.Add(Me.ctl_非公的サービス)
        '
        'f予防計画書_基本情報2
        '
        Me.ClientSize = New System.Drawing.Size(960, 615)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "予防計画書_基本情報2"
        Me.Name = "f予防計画書_基本情報2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My予防_計画書PageButton1 As FirstCareV5.My予防_計画書PageButton
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl_今までの生活 As System.Windows.Forms.Label
    Friend WithEvents ctl_今までの生活 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_一日の生活 As System.Windows.Forms.Label
    Friend WithEvents ctl_一日の生活 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_趣味 As System.Windows.Forms.Label
    Friend WithEvents ctl_趣味 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_友人地域との関係 As System.Windows.Forms.Label
    Friend WithEvents ctl_友人地域との関係 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_時間 As System.Windows.Forms.Label
    Friend WithEvents ctl_時間 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_本人 As System.Windows.Forms.Label
    Friend WithEvents ctl_本人 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護者家族 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護者家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_新_年月日_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_新_年月日_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_新_年月日_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_新_年月日_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_新_年月日_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_新_年月日_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_新_年月日_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_新_年月日_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病名_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_病名_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病名_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_病名_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病名_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_病名_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_病名_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_病名_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_医療機関_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_医療機関_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_医療機関_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_医療機関_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_医療機関_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_医療機関_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_医療機関_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_医療機関_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_主治医_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_主治医_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_主治医_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_主治医_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_主治医_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_主治医_3 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_主治医_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_主治医_4 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_tel_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_tel_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tel_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_tel_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tel_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_tel_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tel_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_tel_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_経過_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_経過_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_経過_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_経過_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_経過_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_経過_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_経過_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_経過_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_治療内容_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_治療内容_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_治療内容_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_治療内容_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_治療内容_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_治療内容_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_治療内容_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_治療内容_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_公的サービス As System.Windows.Forms.Label
    Friend WithEvents ctl_公的サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbl_非公的サービス As System.Windows.Forms.Label
    Friend WithEvents ctl_非公的サービス As System.Windows.Forms.TextBox
End Class
