<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f日常業務_FAX連絡票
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
        Me.lbl姓_かな = New System.Windows.Forms.Label()
        Me.lbl名_かな = New System.Windows.Forms.Label()
        Me.lbl姓 = New System.Windows.Forms.Label()
        Me.lbl名 = New System.Windows.Forms.Label()
        Me.lbl性別 = New System.Windows.Forms.Label()
        Me.lbl年齢 = New System.Windows.Forms.Label()
        Me.Labelロゴ = New System.Windows.Forms.Label()
        Me.lblロゴ設定 = New System.Windows.Forms.Label()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn先頭 = New System.Windows.Forms.Button()
        Me.btn前10件 = New System.Windows.Forms.Button()
        Me.btn次10件 = New System.Windows.Forms.Button()
        Me.btn末尾 = New System.Windows.Forms.Button()
        Me.lbl現在表示件数 = New System.Windows.Forms.Label()
        Me.lbl登録件数 = New System.Windows.Forms.Label()
        Me.Panel並び順 = New System.Windows.Forms.Panel()
        Me.rb昇順 = New System.Windows.Forms.RadioButton()
        Me.rb降順 = New System.Windows.Forms.RadioButton()
        Me.rb更新日降順 = New System.Windows.Forms.RadioButton()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.Panel追加行ベース = New System.Windows.Forms.Panel()
        Me.Panel追加行 = New System.Windows.Forms.Panel()
        Me.GroupBox検索 = New System.Windows.Forms.GroupBox()
        Me.Label検索_区分 = New System.Windows.Forms.Label()
        Me.cmb検索_区分 = New System.Windows.Forms.ComboBox()
        Me.Label検索_宛先 = New System.Windows.Forms.Label()
        Me.cmb検索_宛先 = New System.Windows.Forms.ComboBox()
        Me.Label検索_作成者 = New System.Windows.Forms.Label()
        Me.cmb検索_作成者 = New System.Windows.Forms.ComboBox()
        Me.Label検索_送信先 = New System.Windows.Forms.Label()
        Me.cmb検索_送信先 = New FirstCareV5.MyHistoryCombo()
        Me.rb検索_表題 = New System.Windows.Forms.RadioButton()
        Me.rb検索_本文 = New System.Windows.Forms.RadioButton()
        Me.cmb検索_文字列 = New FirstCareV5.MyHistoryCombo()
        Me.Date検索_開始日 = New FirstCareV5.MyDate()
        Me.Label検索_期間 = New System.Windows.Forms.Label()
        Me.Date検索_終了日 = New FirstCareV5.MyDate()
        Me.btn検索 = New System.Windows.Forms.Button()
        Me.lbl検索結果 = New System.Windows.Forms.Label()
        Me.Panel検索行 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'lbl姓_かな
        '
        Me.lbl姓_かな.Text = ""
        Me.lbl姓_かな.Location = New System.Drawing.Point(10, 8)
        Me.lbl姓_かな.Size = New System.Drawing.Size(80, 14)
        Me.lbl姓_かな.Name = "lbl姓_かな"
        Me.lbl姓_かな.TabIndex = 0
        Me.Controls.Add(Me.lbl姓_かな)
        '
        'lbl名_かな
        '
        Me.lbl名_かな.Text = ""
        Me.lbl名_かな.Location = New System.Drawing.Point(95, 8)
        Me.lbl名_かな.Size = New System.Drawing.Size(80, 14)
        Me.lbl名_かな.Name = "lbl名_かな"
        Me.lbl名_かな.TabIndex = 1
        Me.Controls.Add(Me.lbl名_かな)
        '
        'lbl姓
        '
        Me.lbl姓.Text = ""
        Me.lbl姓.Location = New System.Drawing.Point(10, 24)
        Me.lbl姓.Size = New System.Drawing.Size(80, 20)
        Me.lbl姓.Name = "lbl姓"
        Me.lbl姓.TabIndex = 2
        Me.Controls.Add(Me.lbl姓)
        '
        'lbl名
        '
        Me.lbl名.Text = ""
        Me.lbl名.Location = New System.Drawing.Point(95, 24)
        Me.lbl名.Size = New System.Drawing.Size(80, 20)
        Me.lbl名.Name = "lbl名"
        Me.lbl名.TabIndex = 3
        Me.Controls.Add(Me.lbl名)
        '
        'lbl性別
        '
        Me.lbl性別.Text = ""
        Me.lbl性別.Location = New System.Drawing.Point(180, 24)
        Me.lbl性別.Size = New System.Drawing.Size(40, 20)
        Me.lbl性別.Name = "lbl性別"
        Me.lbl性別.TabIndex = 4
        Me.Controls.Add(Me.lbl性別)
        '
        'lbl年齢
        '
        Me.lbl年齢.Text = ""
        Me.lbl年齢.Location = New System.Drawing.Point(225, 24)
        Me.lbl年齢.Size = New System.Drawing.Size(60, 20)
        Me.lbl年齢.Name = "lbl年齢"
        Me.lbl年齢.TabIndex = 5
        Me.Controls.Add(Me.lbl年齢)
        '
        'Labelロゴ
        '
        Me.Labelロゴ.Text = "ロゴ設定"
        Me.Labelロゴ.Location = New System.Drawing.Point(300, 12)
        Me.Labelロゴ.Size = New System.Drawing.Size(60, 18)
        Me.Labelロゴ.Name = "Labelロゴ"
        Me.Labelロゴ.TabIndex = 6
        Me.Controls.Add(Me.Labelロゴ)
        '
        'lblロゴ設定
        '
        Me.lblロゴ設定.Text = ""
        Me.lblロゴ設定.Location = New System.Drawing.Point(365, 12)
        Me.lblロゴ設定.Size = New System.Drawing.Size(60, 18)
        Me.lblロゴ設定.Name = "lblロゴ設定"
        Me.lblロゴ設定.TabIndex = 7
        Me.Controls.Add(Me.lblロゴ設定)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(730, 10)
        Me.btn保存.Size = New System.Drawing.Size(60, 28)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 8
        Me.Controls.Add(Me.btn保存)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(795, 10)
        Me.btn印刷.Size = New System.Drawing.Size(60, 28)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 9
        Me.Controls.Add(Me.btn印刷)
        '
        'btn先頭
        '
        Me.btn先頭.Text = "先頭"
        Me.btn先頭.Location = New System.Drawing.Point(10, 80)
        Me.btn先頭.Size = New System.Drawing.Size(60, 24)
        Me.btn先頭.Name = "btn先頭"
        Me.btn先頭.TabIndex = 10
        Me.Controls.Add(Me.btn先頭)
        '
        'btn前10件
        '
        Me.btn前10件.Text = "前の10件"
        Me.btn前10件.Location = New System.Drawing.Point(75, 80)
        Me.btn前10件.Size = New System.Drawing.Size(90, 24)
        Me.btn前10件.Name = "btn前10件"
        Me.btn前10件.TabIndex = 11
        Me.Controls.Add(Me.btn前10件)
        '
        'btn次10件
        '
        Me.btn次10件.Text = "次の10件"
        Me.btn次10件.Location = New System.Drawing.Point(170, 80)
        Me.btn次10件.Size = New System.Drawing.Size(90, 24)
        Me.btn次10件.Name = "btn次10件"
        Me.btn次10件.TabIndex = 12
        Me.Controls.Add(Me.btn次10件)
        '
        'btn末尾
        '
        Me.btn末尾.Text = "末尾"
        Me.btn末尾.Location = New System.Drawing.Point(265, 80)
        Me.btn末尾.Size = New System.Drawing.Size(60, 24)
        Me.btn末尾.Name = "btn末尾"
        Me.btn末尾.TabIndex = 13
        Me.Controls.Add(Me.btn末尾)
        '
        'lbl現在表示件数
        '
        Me.lbl現在表示件数.Text = ""
        Me.lbl現在表示件数.Location = New System.Drawing.Point(335, 85)
        Me.lbl現在表示件数.Size = New System.Drawing.Size(170, 18)
        Me.lbl現在表示件数.Name = "lbl現在表示件数"
        Me.lbl現在表示件数.TabIndex = 14
        Me.Controls.Add(Me.lbl現在表示件数)
        '
        'lbl登録件数
        '
        Me.lbl登録件数.Text = ""
        Me.lbl登録件数.Location = New System.Drawing.Point(510, 85)
        Me.lbl登録件数.Size = New System.Drawing.Size(130, 18)
        Me.lbl登録件数.Name = "lbl登録件数"
        Me.lbl登録件数.TabIndex = 15
        Me.Controls.Add(Me.lbl登録件数)
        '
        'Panel並び順
        '
        Me.Panel並び順.Location = New System.Drawing.Point(10, 108)
        Me.Panel並び順.Size = New System.Drawing.Size(260, 22)
        Me.Panel並び順.Name = "Panel並び順"
        Me.Panel並び順.TabIndex = 16
        Me.Controls.Add(Me.Panel並び順)
        '
        'rb昇順
        '
        Me.rb昇順.Text = "昇順"
        Me.rb昇順.Location = New System.Drawing.Point(0, 2)
        Me.rb昇順.Size = New System.Drawing.Size(70, 18)
        Me.rb昇順.Name = "rb昇順"
        Me.rb昇順.TabIndex = 0
        Me.Panel並び順.Controls.Add(Me.rb昇順)
        '
        'rb降順
        '
        Me.rb降順.Text = "降順"
        Me.rb降順.Location = New System.Drawing.Point(75, 2)
        Me.rb降順.Size = New System.Drawing.Size(70, 18)
        Me.rb降順.Name = "rb降順"
        Me.rb降順.TabIndex = 1
        Me.Panel並び順.Controls.Add(Me.rb降順)
        '
        'rb更新日降順
        '
        Me.rb更新日降順.Text = "更新日降順"
        Me.rb更新日降順.Location = New System.Drawing.Point(150, 2)
        Me.rb更新日降順.Size = New System.Drawing.Size(105, 18)
        Me.rb更新日降順.Name = "rb更新日降順"
        Me.rb更新日降順.TabIndex = 2
        Me.Panel並び順.Controls.Add(Me.rb更新日降順)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.Location = New System.Drawing.Point(280, 109)
        Me.cmb対象年月.Size = New System.Drawing.Size(140, 20)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.TabIndex = 17
        Me.Controls.Add(Me.cmb対象年月)
        '
        'btn行追加
        '
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.Location = New System.Drawing.Point(520, 107)
        Me.btn行追加.Size = New System.Drawing.Size(60, 24)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.TabIndex = 18
        Me.Controls.Add(Me.btn行追加)
        '
        'btn行削除
        '
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.Location = New System.Drawing.Point(585, 107)
        Me.btn行削除.Size = New System.Drawing.Size(60, 24)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.TabIndex = 19
        Me.Controls.Add(Me.btn行削除)
        '
        'Panel追加行ベース
        '
        Me.Panel追加行ベース.AutoScroll = True
        Me.Panel追加行ベース.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel追加行ベース.Location = New System.Drawing.Point(10, 136)
        Me.Panel追加行ベース.Size = New System.Drawing.Size(850, 480)
        Me.Panel追加行ベース.Name = "Panel追加行ベース"
        Me.Panel追加行ベース.TabIndex = 20
        Me.Controls.Add(Me.Panel追加行ベース)
        '
        'Panel追加行
        '
        Me.Panel追加行.Location = New System.Drawing.Point(0, 0)
        Me.Panel追加行.Size = New System.Drawing.Size(830, 100)
        Me.Panel追加行.Name = "Panel追加行"
        Me.Panel追加行.TabIndex = 0
        Me.Panel追加行ベース.Controls.Add(Me.Panel追加行)
        '
        'GroupBox検索
        '
        Me.GroupBox検索.Text = "検索"
        Me.GroupBox検索.Location = New System.Drawing.Point(870, 5)
        Me.GroupBox検索.Size = New System.Drawing.Size(400, 170)
        Me.GroupBox検索.Name = "GroupBox検索"
        Me.GroupBox検索.TabIndex = 21
        Me.Controls.Add(Me.GroupBox検索)
        '
        'Label検索_区分
        '
        Me.Label検索_区分.Text = "区分"
        Me.Label検索_区分.Location = New System.Drawing.Point(8, 20)
        Me.Label検索_区分.Size = New System.Drawing.Size(60, 18)
        Me.Label検索_区分.Name = "Label検索_区分"
        Me.Label検索_区分.TabIndex = 0
        Me.GroupBox検索.Controls.Add(Me.Label検索_区分)
        '
        'cmb検索_区分
        '
        Me.cmb検索_区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb検索_区分.Location = New System.Drawing.Point(70, 17)
        Me.cmb検索_区分.Size = New System.Drawing.Size(100, 20)
        Me.cmb検索_区分.Name = "cmb検索_区分"
        Me.cmb検索_区分.TabIndex = 1
        Me.GroupBox検索.Controls.Add(Me.cmb検索_区分)
        '
        'Label検索_宛先
        '
        Me.Label検索_宛先.Text = "宛先"
        Me.Label検索_宛先.Location = New System.Drawing.Point(180, 20)
        Me.Label検索_宛先.Size = New System.Drawing.Size(50, 18)
        Me.Label検索_宛先.Name = "Label検索_宛先"
        Me.Label検索_宛先.TabIndex = 2
        Me.GroupBox検索.Controls.Add(Me.Label検索_宛先)
        '
        'cmb検索_宛先
        '
        Me.cmb検索_宛先.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb検索_宛先.Location = New System.Drawing.Point(230, 17)
        Me.cmb検索_宛先.Size = New System.Drawing.Size(100, 20)
        Me.cmb検索_宛先.Name = "cmb検索_宛先"
        Me.cmb検索_宛先.TabIndex = 3
        Me.GroupBox検索.Controls.Add(Me.cmb検索_宛先)
        '
        'Label検索_作成者
        '
        Me.Label検索_作成者.Text = "作成者"
        Me.Label検索_作成者.Location = New System.Drawing.Point(8, 45)
        Me.Label検索_作成者.Size = New System.Drawing.Size(60, 18)
        Me.Label検索_作成者.Name = "Label検索_作成者"
        Me.Label検索_作成者.TabIndex = 4
        Me.GroupBox検索.Controls.Add(Me.Label検索_作成者)
        '
        'cmb検索_作成者
        '
        Me.cmb検索_作成者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb検索_作成者.Location = New System.Drawing.Point(70, 42)
        Me.cmb検索_作成者.Size = New System.Drawing.Size(160, 20)
        Me.cmb検索_作成者.Name = "cmb検索_作成者"
        Me.cmb検索_作成者.TabIndex = 5
        Me.GroupBox検索.Controls.Add(Me.cmb検索_作成者)
        '
        'Label検索_送信先
        '
        Me.Label検索_送信先.Text = "送信先"
        Me.Label検索_送信先.Location = New System.Drawing.Point(8, 70)
        Me.Label検索_送信先.Size = New System.Drawing.Size(60, 18)
        Me.Label検索_送信先.Name = "Label検索_送信先"
        Me.Label検索_送信先.TabIndex = 6
        Me.GroupBox検索.Controls.Add(Me.Label検索_送信先)
        '
        'cmb検索_送信先
        '
        Me.cmb検索_送信先.Location = New System.Drawing.Point(70, 67)
        Me.cmb検索_送信先.Size = New System.Drawing.Size(200, 22)
        Me.cmb検索_送信先.Name = "cmb検索_送信先"
        Me.cmb検索_送信先.TabIndex = 7
        Me.GroupBox検索.Controls.Add(Me.cmb検索_送信先)
        '
        'rb検索_表題
        '
        Me.rb検索_表題.Text = "表題"
        Me.rb検索_表題.Location = New System.Drawing.Point(8, 95)
        Me.rb検索_表題.Size = New System.Drawing.Size(60, 18)
        Me.rb検索_表題.Name = "rb検索_表題"
        Me.rb検索_表題.TabIndex = 8
        Me.GroupBox検索.Controls.Add(Me.rb検索_表題)
        '
        'rb検索_本文
        '
        Me.rb検索_本文.Text = "本文"
        Me.rb検索_本文.Location = New System.Drawing.Point(70, 95)
        Me.rb検索_本文.Size = New System.Drawing.Size(60, 18)
        Me.rb検索_本文.Name = "rb検索_本文"
        Me.rb検索_本文.TabIndex = 9
        Me.GroupBox検索.Controls.Add(Me.rb検索_本文)
        '
        'cmb検索_文字列
        '
        Me.cmb検索_文字列.Location = New System.Drawing.Point(135, 93)
        Me.cmb検索_文字列.Size = New System.Drawing.Size(200, 22)
        Me.cmb検索_文字列.Name = "cmb検索_文字列"
        Me.cmb検索_文字列.TabIndex = 10
        Me.GroupBox検索.Controls.Add(Me.cmb検索_文字列)
        '
        'Date検索_開始日
        '
        Me.Date検索_開始日.Location = New System.Drawing.Point(8, 120)
        Me.Date検索_開始日.Size = New System.Drawing.Size(126, 22)
        Me.Date検索_開始日.Name = "Date検索_開始日"
        Me.Date検索_開始日.TabIndex = 11
        Me.GroupBox検索.Controls.Add(Me.Date検索_開始日)
        '
        'Label検索_期間
        '
        Me.Label検索_期間.Text = "～"
        Me.Label検索_期間.Location = New System.Drawing.Point(138, 123)
        Me.Label検索_期間.Size = New System.Drawing.Size(20, 18)
        Me.Label検索_期間.Name = "Label検索_期間"
        Me.Label検索_期間.TabIndex = 12
        Me.GroupBox検索.Controls.Add(Me.Label検索_期間)
        '
        'Date検索_終了日
        '
        Me.Date検索_終了日.Location = New System.Drawing.Point(160, 120)
        Me.Date検索_終了日.Size = New System.Drawing.Size(126, 22)
        Me.Date検索_終了日.Name = "Date検索_終了日"
        Me.Date検索_終了日.TabIndex = 13
        Me.GroupBox検索.Controls.Add(Me.Date検索_終了日)
        '
        'btn検索
        '
        Me.btn検索.Text = "検索"
        Me.btn検索.Location = New System.Drawing.Point(300, 118)
        Me.btn検索.Size = New System.Drawing.Size(80, 26)
        Me.btn検索.Name = "btn検索"
        Me.btn検索.TabIndex = 14
        Me.GroupBox検索.Controls.Add(Me.btn検索)
        '
        'lbl検索結果
        '
        Me.lbl検索結果.Text = ""
        Me.lbl検索結果.Location = New System.Drawing.Point(870, 180)
        Me.lbl検索結果.Size = New System.Drawing.Size(200, 18)
        Me.lbl検索結果.Name = "lbl検索結果"
        Me.lbl検索結果.TabIndex = 22
        Me.Controls.Add(Me.lbl検索結果)
        '
        'Panel検索行
        '
        Me.Panel検索行.AutoScroll = True
        Me.Panel検索行.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel検索行.Location = New System.Drawing.Point(870, 200)
        Me.Panel検索行.Size = New System.Drawing.Size(400, 416)
        Me.Panel検索行.Name = "Panel検索行"
        Me.Panel検索行.TabIndex = 23
        Me.Controls.Add(Me.Panel検索行)
        '
        'f日常業務_FAX連絡票
        '
        Me.ClientSize = New System.Drawing.Size(1280, 630)
        Me.Text = "FAX連絡票"
        Me.Name = "f日常業務_FAX連絡票"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl姓_かな As System.Windows.Forms.Label
    Friend WithEvents lbl名_かな As System.Windows.Forms.Label
    Friend WithEvents lbl姓 As System.Windows.Forms.Label
    Friend WithEvents lbl名 As System.Windows.Forms.Label
    Friend WithEvents lbl性別 As System.Windows.Forms.Label
    Friend WithEvents lbl年齢 As System.Windows.Forms.Label
    Friend WithEvents Labelロゴ As System.Windows.Forms.Label
    Friend WithEvents lblロゴ設定 As System.Windows.Forms.Label
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn先頭 As System.Windows.Forms.Button
    Friend WithEvents btn前10件 As System.Windows.Forms.Button
    Friend WithEvents btn次10件 As System.Windows.Forms.Button
    Friend WithEvents btn末尾 As System.Windows.Forms.Button
    Friend WithEvents lbl現在表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl登録件数 As System.Windows.Forms.Label
    Friend WithEvents Panel並び順 As System.Windows.Forms.Panel
    Friend WithEvents rb昇順 As System.Windows.Forms.RadioButton
    Friend WithEvents rb降順 As System.Windows.Forms.RadioButton
    Friend WithEvents rb更新日降順 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents Panel追加行ベース As System.Windows.Forms.Panel
    Friend WithEvents Panel追加行 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox検索 As System.Windows.Forms.GroupBox
    Friend WithEvents Label検索_区分 As System.Windows.Forms.Label
    Friend WithEvents cmb検索_区分 As System.Windows.Forms.ComboBox
    Friend WithEvents Label検索_宛先 As System.Windows.Forms.Label
    Friend WithEvents cmb検索_宛先 As System.Windows.Forms.ComboBox
    Friend WithEvents Label検索_作成者 As System.Windows.Forms.Label
    Friend WithEvents cmb検索_作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents Label検索_送信先 As System.Windows.Forms.Label
    Friend WithEvents cmb検索_送信先 As FirstCareV5.MyHistoryCombo
    Friend WithEvents rb検索_表題 As System.Windows.Forms.RadioButton
    Friend WithEvents rb検索_本文 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb検索_文字列 As FirstCareV5.MyHistoryCombo
    Friend WithEvents Date検索_開始日 As FirstCareV5.MyDate
    Friend WithEvents Label検索_期間 As System.Windows.Forms.Label
    Friend WithEvents Date検索_終了日 As FirstCareV5.MyDate
    Friend WithEvents btn検索 As System.Windows.Forms.Button
    Friend WithEvents lbl検索結果 As System.Windows.Forms.Label
    Friend WithEvents Panel検索行 As System.Windows.Forms.Panel
End Class
