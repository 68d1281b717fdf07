<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_サービス担当者会議
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_サービス担当者会議: the user panel, the record list, the command buttons, the plan pages' buttons (My居宅_計画書PageButton, as 計画書1 has) and one input per field of cデータ_サービス担当者会議.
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
        Me.My居宅_計画書PageButton1 = New FirstCareV5.My居宅_計画書PageButton()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.cmb作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.date開催日 = New FirstCareV5.MyDate()
        Me.lbldate開催日 = New System.Windows.Forms.Label()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.lbldate開始時間 = New System.Windows.Forms.Label()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.lbldate終了時間 = New System.Windows.Forms.Label()
        Me.txt場所 = New System.Windows.Forms.TextBox()
        Me.lbltxt場所 = New System.Windows.Forms.Label()
        Me.txt出席者 = New System.Windows.Forms.TextBox()
        Me.lbltxt出席者 = New System.Windows.Forms.Label()
        Me.txt所属 = New System.Windows.Forms.TextBox()
        Me.lbltxt所属 = New System.Windows.Forms.Label()
        Me.txt検討した項目 = New System.Windows.Forms.TextBox()
        Me.lbltxt検討した項目 = New System.Windows.Forms.Label()
        Me.txt検討内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt検討内容 = New System.Windows.Forms.Label()
        Me.txt結論 = New System.Windows.Forms.TextBox()
        Me.lbltxt結論 = New System.Windows.Forms.Label()
        Me.txt残された課題 = New System.Windows.Forms.TextBox()
        Me.lbltxt残された課題 = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(760, 56)
        '
        'lbl作成日
        '
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.AutoSize = True
        Me.lbl作成日.Location = New System.Drawing.Point(8, 108)
        Me.lbl作成日.Text = "作成日"
        '
        'cmb作成日
        '
        Me.cmb作成日.Name = "cmb作成日"
        Me.cmb作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日.Location = New System.Drawing.Point(52, 105)
        Me.cmb作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb作成日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(238, 104)
        Me.btn新規.Size = New System.Drawing.Size(80, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(324, 104)
        Me.btn保存.Size = New System.Drawing.Size(80, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(410, 104)
        Me.btn削除.Size = New System.Drawing.Size(80, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(496, 104)
        Me.btn印刷.Size = New System.Drawing.Size(80, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 180)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 480)
        '
        'lbldate開催日
        '
        Me.lbldate開催日.AutoSize = True
        Me.lbldate開催日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate開催日.Name = "lbldate開催日"
        Me.lbldate開催日.Text = "開催日"
        '
        'date開催日
        '
        Me.date開催日.Name = "date開催日"
        Me.date開催日.Location = New System.Drawing.Point(180, 10)
        Me.date開催日.Size = New System.Drawing.Size(290, 19)
        Me.date開催日.Tag = "開催日,datetime"
        '
        'lbldate開始時間
        '
        Me.lbldate開始時間.AutoSize = True
        Me.lbldate開始時間.Location = New System.Drawing.Point(490, 13)
        Me.lbldate開始時間.Name = "lbldate開始時間"
        Me.lbldate開始時間.Text = "開始時間"
        '
        'time開始時間
        '
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Location = New System.Drawing.Point(660, 10)
        Me.time開始時間.Size = New System.Drawing.Size(38, 19)
        Me.time開始時間.Tag = "開始時間,datetime"
        '
        'lbldate終了時間
        '
        Me.lbldate終了時間.AutoSize = True
        Me.lbldate終了時間.Location = New System.Drawing.Point(10, 39)
        Me.lbldate終了時間.Name = "lbldate終了時間"
        Me.lbldate終了時間.Text = "終了時間"
        '
        'time終了時間
        '
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Location = New System.Drawing.Point(180, 36)
        Me.time終了時間.Size = New System.Drawing.Size(38, 19)
        Me.time終了時間.Tag = "終了時間,datetime"
        '
        'lbltxt場所
        '
        Me.lbltxt場所.AutoSize = True
        Me.lbltxt場所.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt場所.Name = "lbltxt場所"
        Me.lbltxt場所.Text = "場所"
        '
        'txt場所
        '
        Me.txt場所.Name = "txt場所"
        Me.txt場所.Location = New System.Drawing.Point(660, 36)
        Me.txt場所.Size = New System.Drawing.Size(290, 19)
        Me.txt場所.Tag = "場所,varchar"
        '
        'lbltxt出席者
        '
        Me.lbltxt出席者.AutoSize = True
        Me.lbltxt出席者.Location = New System.Drawing.Point(10, 65)
        Me.lbltxt出席者.Name = "lbltxt出席者"
        Me.lbltxt出席者.Text = "出席者"
        '
        'txt出席者
        '
        Me.txt出席者.Name = "txt出席者"
        Me.txt出席者.Location = New System.Drawing.Point(180, 62)
        Me.txt出席者.Size = New System.Drawing.Size(290, 60)
        Me.txt出席者.Tag = "出席者,varchar"
        Me.txt出席者.Multiline = True
        Me.txt出席者.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt所属
        '
        Me.lbltxt所属.AutoSize = True
        Me.lbltxt所属.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt所属.Name = "lbltxt所属"
        Me.lbltxt所属.Text = "所属"
        '
        'txt所属
        '
        Me.txt所属.Name = "txt所属"
        Me.txt所属.Location = New System.Drawing.Point(660, 62)
        Me.txt所属.Size = New System.Drawing.Size(290, 19)
        Me.txt所属.Tag = "所属,varchar"
        '
        'lbltxt検討した項目
        '
        Me.lbltxt検討した項目.AutoSize = True
        Me.lbltxt検討した項目.Location = New System.Drawing.Point(490, 91)
        Me.lbltxt検討した項目.Name = "lbltxt検討した項目"
        Me.lbltxt検討した項目.Text = "検討した項目"
        '
        'txt検討した項目
        '
        Me.txt検討した項目.Name = "txt検討した項目"
        Me.txt検討した項目.Location = New System.Drawing.Point(660, 88)
        Me.txt検討した項目.Size = New System.Drawing.Size(290, 60)
        Me.txt検討した項目.Tag = "検討した項目,varchar"
        Me.txt検討した項目.Multiline = True
        Me.txt検討した項目.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt検討内容
        '
        Me.lbltxt検討内容.AutoSize = True
        Me.lbltxt検討内容.Location = New System.Drawing.Point(10, 131)
        Me.lbltxt検討内容.Name = "lbltxt検討内容"
        Me.lbltxt検討内容.Text = "検討内容"
        '
        'txt検討内容
        '
        Me.txt検討内容.Name = "txt検討内容"
        Me.txt検討内容.Location = New System.Drawing.Point(180, 128)
        Me.txt検討内容.Size = New System.Drawing.Size(290, 60)
        Me.txt検討内容.Tag = "検討内容,varchar"
        Me.txt検討内容.Multiline = True
        Me.txt検討内容.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt結論
        '
        Me.lbltxt結論.AutoSize = True
        Me.lbltxt結論.Location = New System.Drawing.Point(490, 157)
        Me.lbltxt結論.Name = "lbltxt結論"
        Me.lbltxt結論.Text = "結論"
        '
        'txt結論
        '
        Me.txt結論.Name = "txt結論"
        Me.txt結論.Location = New System.Drawing.Point(660, 154)
        Me.txt結論.Size = New System.Drawing.Size(290, 60)
        Me.txt結論.Tag = "結論,varchar"
        Me.txt結論.Multiline = True
        Me.txt結論.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt残された課題
        '
        Me.lbltxt残された課題.AutoSize = True
        Me.lbltxt残された課題.Location = New System.Drawing.Point(10, 197)
        Me.lbltxt残された課題.Name = "lbltxt残された課題"
        Me.lbltxt残された課題.Text = "残された課題"
        '
        'txt残された課題
        '
        Me.txt残された課題.Name = "txt残された課題"
        Me.txt残された課題.Location = New System.Drawing.Point(180, 194)
        Me.txt残された課題.Size = New System.Drawing.Size(290, 60)
        Me.txt残された課題.Tag = "残された課題,varchar"
        Me.txt残された課題.Multiline = True
        Me.txt残された課題.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'My居宅_計画書PageButton1
        '
        Me.My居宅_計画書PageButton1.Location = New System.Drawing.Point(10, 132)
        Me.My居宅_計画書PageButton1.Size = New System.Drawing.Size(647, 42)
        Me.My居宅_計画書PageButton1.Name = "My居宅_計画書PageButton1"
        '
        'f計画書_サービス担当者会議
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My居宅_計画書PageButton1)
        Me.Controls.Add(Me.lbl作成日)
        Me.Controls.Add(Me.cmb作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbldate開催日)
        Me.pnl項目.Controls.Add(Me.date開催日)
        Me.pnl項目.Controls.Add(Me.lbldate開始時間)
        Me.pnl項目.Controls.Add(Me.time開始時間)
        Me.pnl項目.Controls.Add(Me.lbldate終了時間)
        Me.pnl項目.Controls.Add(Me.time終了時間)
        Me.pnl項目.Controls.Add(Me.lbltxt場所)
        Me.pnl項目.Controls.Add(Me.txt場所)
        Me.pnl項目.Controls.Add(Me.lbltxt出席者)
        Me.pnl項目.Controls.Add(Me.txt出席者)
        Me.pnl項目.Controls.Add(Me.lbltxt所属)
        Me.pnl項目.Controls.Add(Me.txt所属)
        Me.pnl項目.Controls.Add(Me.lbltxt検討した項目)
        Me.pnl項目.Controls.Add(Me.txt検討した項目)
        Me.pnl項目.Controls.Add(Me.lbltxt検討内容)
        Me.pnl項目.Controls.Add(Me.txt検討内容)
        Me.pnl項目.Controls.Add(Me.lbltxt結論)
        Me.pnl項目.Controls.Add(Me.txt結論)
        Me.pnl項目.Controls.Add(Me.lbltxt残された課題)
        Me.pnl項目.Controls.Add(Me.txt残された課題)
        Me.Name = "f計画書_サービス担当者会議"
        Me.Text = "サービス担当者会議の要点"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My居宅_計画書PageButton1 As FirstCareV5.My居宅_計画書PageButton
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents date開催日 As FirstCareV5.MyDate
    Friend WithEvents lbldate開催日 As System.Windows.Forms.Label
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents lbldate開始時間 As System.Windows.Forms.Label
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents lbldate終了時間 As System.Windows.Forms.Label
    Friend WithEvents txt場所 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt場所 As System.Windows.Forms.Label
    Friend WithEvents txt出席者 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt出席者 As System.Windows.Forms.Label
    Friend WithEvents txt所属 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt所属 As System.Windows.Forms.Label
    Friend WithEvents txt検討した項目 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt検討した項目 As System.Windows.Forms.Label
    Friend WithEvents txt検討内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt検討内容 As System.Windows.Forms.Label
    Friend WithEvents txt結論 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt結論 As System.Windows.Forms.Label
    Friend WithEvents txt残された課題 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt残された課題 As System.Windows.Forms.Label
End Class
