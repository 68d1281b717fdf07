<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f介護支援経過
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My日常業務_検索パネル1 = New FirstCareV5.My記録系_検索パネル()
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
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.chk全表示 = New System.Windows.Forms.CheckBox()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.Panel追加行ベース = New System.Windows.Forms.Panel()
        Me.Panel追加行 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Size = New System.Drawing.Size(880, 40)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabIndex = 0
        Me.Controls.Add(Me.PictureBox1)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.TabIndex = 1
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'My日常業務_検索パネル1
        '
        Me.My日常業務_検索パネル1.Visible = False
        Me.My日常業務_検索パネル1.Location = New System.Drawing.Point(520, 45)
        Me.My日常業務_検索パネル1.Size = New System.Drawing.Size(200, 60)
        Me.My日常業務_検索パネル1.Name = "My日常業務_検索パネル1"
        Me.My日常業務_検索パネル1.TabIndex = 2
        Me.Controls.Add(Me.My日常業務_検索パネル1)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(730, 45)
        Me.btn保存.Size = New System.Drawing.Size(60, 28)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 3
        Me.Controls.Add(Me.btn保存)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(795, 45)
        Me.btn印刷.Size = New System.Drawing.Size(60, 28)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 4
        Me.Controls.Add(Me.btn印刷)
        '
        'btn先頭
        '
        Me.btn先頭.Text = "先頭"
        Me.btn先頭.Location = New System.Drawing.Point(10, 110)
        Me.btn先頭.Size = New System.Drawing.Size(60, 24)
        Me.btn先頭.Name = "btn先頭"
        Me.btn先頭.TabIndex = 5
        Me.Controls.Add(Me.btn先頭)
        '
        'btn前10件
        '
        Me.btn前10件.Text = "前の10件"
        Me.btn前10件.Location = New System.Drawing.Point(75, 110)
        Me.btn前10件.Size = New System.Drawing.Size(90, 24)
        Me.btn前10件.Name = "btn前10件"
        Me.btn前10件.TabIndex = 6
        Me.Controls.Add(Me.btn前10件)
        '
        'btn次10件
        '
        Me.btn次10件.Text = "次の10件"
        Me.btn次10件.Location = New System.Drawing.Point(170, 110)
        Me.btn次10件.Size = New System.Drawing.Size(90, 24)
        Me.btn次10件.Name = "btn次10件"
        Me.btn次10件.TabIndex = 7
        Me.Controls.Add(Me.btn次10件)
        '
        'btn末尾
        '
        Me.btn末尾.Text = "末尾"
        Me.btn末尾.Location = New System.Drawing.Point(265, 110)
        Me.btn末尾.Size = New System.Drawing.Size(60, 24)
        Me.btn末尾.Name = "btn末尾"
        Me.btn末尾.TabIndex = 8
        Me.Controls.Add(Me.btn末尾)
        '
        'lbl現在表示件数
        '
        Me.lbl現在表示件数.Text = ""
        Me.lbl現在表示件数.Location = New System.Drawing.Point(335, 115)
        Me.lbl現在表示件数.Size = New System.Drawing.Size(170, 18)
        Me.lbl現在表示件数.Name = "lbl現在表示件数"
        Me.lbl現在表示件数.TabIndex = 9
        Me.Controls.Add(Me.lbl現在表示件数)
        '
        'lbl登録件数
        '
        Me.lbl登録件数.Text = ""
        Me.lbl登録件数.Location = New System.Drawing.Point(510, 115)
        Me.lbl登録件数.Size = New System.Drawing.Size(130, 18)
        Me.lbl登録件数.Name = "lbl登録件数"
        Me.lbl登録件数.TabIndex = 10
        Me.Controls.Add(Me.lbl登録件数)
        '
        'Panel並び順
        '
        Me.Panel並び順.Location = New System.Drawing.Point(10, 138)
        Me.Panel並び順.Size = New System.Drawing.Size(150, 22)
        Me.Panel並び順.Name = "Panel並び順"
        Me.Panel並び順.TabIndex = 11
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
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.Location = New System.Drawing.Point(170, 139)
        Me.cmb対象年月.Size = New System.Drawing.Size(140, 20)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.TabIndex = 12
        Me.Controls.Add(Me.cmb対象年月)
        '
        'chk全表示
        '
        Me.chk全表示.Text = "全表示"
        Me.chk全表示.Location = New System.Drawing.Point(320, 140)
        Me.chk全表示.Size = New System.Drawing.Size(80, 18)
        Me.chk全表示.Name = "chk全表示"
        Me.chk全表示.TabIndex = 13
        Me.Controls.Add(Me.chk全表示)
        '
        'btn行追加
        '
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.Location = New System.Drawing.Point(520, 137)
        Me.btn行追加.Size = New System.Drawing.Size(60, 24)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.TabIndex = 14
        Me.Controls.Add(Me.btn行追加)
        '
        'btn行削除
        '
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.Location = New System.Drawing.Point(585, 137)
        Me.btn行削除.Size = New System.Drawing.Size(60, 24)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.TabIndex = 15
        Me.Controls.Add(Me.btn行削除)
        '
        'Panel追加行ベース
        '
        Me.Panel追加行ベース.AutoScroll = True
        Me.Panel追加行ベース.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel追加行ベース.Location = New System.Drawing.Point(10, 166)
        Me.Panel追加行ベース.Size = New System.Drawing.Size(850, 480)
        Me.Panel追加行ベース.Name = "Panel追加行ベース"
        Me.Panel追加行ベース.TabIndex = 16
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
        'f介護支援経過
        '
        Me.ClientSize = New System.Drawing.Size(880, 660)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "経過記録"
        Me.Name = "f介護支援経過"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My日常業務_検索パネル1 As FirstCareV5.My記録系_検索パネル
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
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents chk全表示 As System.Windows.Forms.CheckBox
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents Panel追加行ベース As System.Windows.Forms.Panel
    Friend WithEvents Panel追加行 As System.Windows.Forms.Panel
End Class
