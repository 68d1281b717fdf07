<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f日常業務_報告連絡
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
        Me.lbl元号 = New System.Windows.Forms.Label()
        Me.lbl年月_年 = New System.Windows.Forms.Label()
        Me.Label年 = New System.Windows.Forms.Label()
        Me.lbl年月_月 = New System.Windows.Forms.Label()
        Me.Label月 = New System.Windows.Forms.Label()
        Me.lbl年月_日 = New System.Windows.Forms.Label()
        Me.Label日 = New System.Windows.Forms.Label()
        Me.lbl年月_曜日 = New System.Windows.Forms.Label()
        Me.Date対象年月日 = New FirstCareV5.MyDate()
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
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.Panel追加行ベース = New System.Windows.Forms.Panel()
        Me.Panel追加行 = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'lbl元号
        '
        Me.lbl元号.Text = ""
        Me.lbl元号.Location = New System.Drawing.Point(10, 14)
        Me.lbl元号.Size = New System.Drawing.Size(40, 18)
        Me.lbl元号.Name = "lbl元号"
        Me.lbl元号.TabIndex = 0
        Me.Controls.Add(Me.lbl元号)
        '
        'lbl年月_年
        '
        Me.lbl年月_年.Text = ""
        Me.lbl年月_年.Location = New System.Drawing.Point(50, 14)
        Me.lbl年月_年.Size = New System.Drawing.Size(30, 18)
        Me.lbl年月_年.Name = "lbl年月_年"
        Me.lbl年月_年.TabIndex = 1
        Me.Controls.Add(Me.lbl年月_年)
        '
        'Label年
        '
        Me.Label年.Text = "年"
        Me.Label年.Location = New System.Drawing.Point(80, 14)
        Me.Label年.Size = New System.Drawing.Size(20, 18)
        Me.Label年.Name = "Label年"
        Me.Label年.TabIndex = 2
        Me.Controls.Add(Me.Label年)
        '
        'lbl年月_月
        '
        Me.lbl年月_月.Text = ""
        Me.lbl年月_月.Location = New System.Drawing.Point(100, 14)
        Me.lbl年月_月.Size = New System.Drawing.Size(25, 18)
        Me.lbl年月_月.Name = "lbl年月_月"
        Me.lbl年月_月.TabIndex = 3
        Me.Controls.Add(Me.lbl年月_月)
        '
        'Label月
        '
        Me.Label月.Text = "月"
        Me.Label月.Location = New System.Drawing.Point(125, 14)
        Me.Label月.Size = New System.Drawing.Size(20, 18)
        Me.Label月.Name = "Label月"
        Me.Label月.TabIndex = 4
        Me.Controls.Add(Me.Label月)
        '
        'lbl年月_日
        '
        Me.lbl年月_日.Text = ""
        Me.lbl年月_日.Location = New System.Drawing.Point(145, 14)
        Me.lbl年月_日.Size = New System.Drawing.Size(25, 18)
        Me.lbl年月_日.Name = "lbl年月_日"
        Me.lbl年月_日.TabIndex = 5
        Me.Controls.Add(Me.lbl年月_日)
        '
        'Label日
        '
        Me.Label日.Text = "日"
        Me.Label日.Location = New System.Drawing.Point(170, 14)
        Me.Label日.Size = New System.Drawing.Size(20, 18)
        Me.Label日.Name = "Label日"
        Me.Label日.TabIndex = 6
        Me.Controls.Add(Me.Label日)
        '
        'lbl年月_曜日
        '
        Me.lbl年月_曜日.Text = ""
        Me.lbl年月_曜日.Location = New System.Drawing.Point(195, 14)
        Me.lbl年月_曜日.Size = New System.Drawing.Size(50, 18)
        Me.lbl年月_曜日.Name = "lbl年月_曜日"
        Me.lbl年月_曜日.TabIndex = 7
        Me.Controls.Add(Me.lbl年月_曜日)
        '
        'Date対象年月日
        '
        Me.Date対象年月日.Location = New System.Drawing.Point(255, 10)
        Me.Date対象年月日.Size = New System.Drawing.Size(126, 22)
        Me.Date対象年月日.Name = "Date対象年月日"
        Me.Date対象年月日.TabIndex = 8
        Me.Controls.Add(Me.Date対象年月日)
        '
        'My日常業務_検索パネル1
        '
        Me.My日常業務_検索パネル1.Visible = False
        Me.My日常業務_検索パネル1.Location = New System.Drawing.Point(390, 10)
        Me.My日常業務_検索パネル1.Size = New System.Drawing.Size(200, 40)
        Me.My日常業務_検索パネル1.Name = "My日常業務_検索パネル1"
        Me.My日常業務_検索パネル1.TabIndex = 9
        Me.Controls.Add(Me.My日常業務_検索パネル1)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(730, 10)
        Me.btn保存.Size = New System.Drawing.Size(60, 28)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 10
        Me.Controls.Add(Me.btn保存)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(795, 10)
        Me.btn印刷.Size = New System.Drawing.Size(60, 28)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 11
        Me.Controls.Add(Me.btn印刷)
        '
        'btn先頭
        '
        Me.btn先頭.Text = "先頭"
        Me.btn先頭.Location = New System.Drawing.Point(10, 50)
        Me.btn先頭.Size = New System.Drawing.Size(60, 24)
        Me.btn先頭.Name = "btn先頭"
        Me.btn先頭.TabIndex = 12
        Me.Controls.Add(Me.btn先頭)
        '
        'btn前10件
        '
        Me.btn前10件.Text = "前の10件"
        Me.btn前10件.Location = New System.Drawing.Point(75, 50)
        Me.btn前10件.Size = New System.Drawing.Size(90, 24)
        Me.btn前10件.Name = "btn前10件"
        Me.btn前10件.TabIndex = 13
        Me.Controls.Add(Me.btn前10件)
        '
        'btn次10件
        '
        Me.btn次10件.Text = "次の10件"
        Me.btn次10件.Location = New System.Drawing.Point(170, 50)
        Me.btn次10件.Size = New System.Drawing.Size(90, 24)
        Me.btn次10件.Name = "btn次10件"
        Me.btn次10件.TabIndex = 14
        Me.Controls.Add(Me.btn次10件)
        '
        'btn末尾
        '
        Me.btn末尾.Text = "末尾"
        Me.btn末尾.Location = New System.Drawing.Point(265, 50)
        Me.btn末尾.Size = New System.Drawing.Size(60, 24)
        Me.btn末尾.Name = "btn末尾"
        Me.btn末尾.TabIndex = 15
        Me.Controls.Add(Me.btn末尾)
        '
        'lbl現在表示件数
        '
        Me.lbl現在表示件数.Text = ""
        Me.lbl現在表示件数.Location = New System.Drawing.Point(335, 55)
        Me.lbl現在表示件数.Size = New System.Drawing.Size(170, 18)
        Me.lbl現在表示件数.Name = "lbl現在表示件数"
        Me.lbl現在表示件数.TabIndex = 16
        Me.Controls.Add(Me.lbl現在表示件数)
        '
        'lbl登録件数
        '
        Me.lbl登録件数.Text = ""
        Me.lbl登録件数.Location = New System.Drawing.Point(510, 55)
        Me.lbl登録件数.Size = New System.Drawing.Size(130, 18)
        Me.lbl登録件数.Name = "lbl登録件数"
        Me.lbl登録件数.TabIndex = 17
        Me.Controls.Add(Me.lbl登録件数)
        '
        'Panel並び順
        '
        Me.Panel並び順.Location = New System.Drawing.Point(10, 78)
        Me.Panel並び順.Size = New System.Drawing.Size(150, 22)
        Me.Panel並び順.Name = "Panel並び順"
        Me.Panel並び順.TabIndex = 18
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
        'btn行追加
        '
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.Location = New System.Drawing.Point(520, 77)
        Me.btn行追加.Size = New System.Drawing.Size(60, 24)
        Me.btn行追加.Name = "btn行追加"
        Me.btn行追加.TabIndex = 19
        Me.Controls.Add(Me.btn行追加)
        '
        'btn行削除
        '
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.Location = New System.Drawing.Point(585, 77)
        Me.btn行削除.Size = New System.Drawing.Size(60, 24)
        Me.btn行削除.Name = "btn行削除"
        Me.btn行削除.TabIndex = 20
        Me.Controls.Add(Me.btn行削除)
        '
        'Panel追加行ベース
        '
        Me.Panel追加行ベース.AutoScroll = True
        Me.Panel追加行ベース.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel追加行ベース.Location = New System.Drawing.Point(10, 106)
        Me.Panel追加行ベース.Size = New System.Drawing.Size(850, 480)
        Me.Panel追加行ベース.Name = "Panel追加行ベース"
        Me.Panel追加行ベース.TabIndex = 21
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
        'f日常業務_報告連絡
        '
        Me.ClientSize = New System.Drawing.Size(880, 600)
        Me.Text = "報告・連絡"
        Me.Name = "f日常業務_報告連絡"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl元号 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_年 As System.Windows.Forms.Label
    Friend WithEvents Label年 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_月 As System.Windows.Forms.Label
    Friend WithEvents Label月 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_日 As System.Windows.Forms.Label
    Friend WithEvents Label日 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_曜日 As System.Windows.Forms.Label
    Friend WithEvents Date対象年月日 As FirstCareV5.MyDate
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
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents Panel追加行ベース As System.Windows.Forms.Panel
    Friend WithEvents Panel追加行 As System.Windows.Forms.Panel
End Class
