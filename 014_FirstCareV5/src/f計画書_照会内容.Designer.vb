<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_照会内容
    Inherits System.Windows.Forms.Form

    ' Plain form of c計画書_照会内容: the user panel, the record list, the command buttons, the plan pages' buttons (My居宅_計画書PageButton, as 計画書1 has), one input per field of cデータ_照会内容, and the three detail rows cデータ_照会内容 holds (照会先 … 回答内容 of cデータ_照会内容_詳細, read and written by the screen).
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
        Me.date作成年月日 = New FirstCareV5.MyDate()
        Me.lbldate作成年月日 = New System.Windows.Forms.Label()
        Me.txt計画書4回数 = New System.Windows.Forms.TextBox()
        Me.lbltxt計画書4回数 = New System.Windows.Forms.Label()
        Me.date計画書4開催日 = New FirstCareV5.MyDate()
        Me.lbldate計画書4開催日 = New System.Windows.Forms.Label()
        Me.txt計画書4場所 = New System.Windows.Forms.TextBox()
        Me.lbltxt計画書4場所 = New System.Windows.Forms.Label()
        Me.date計画書4開始時間 = New FirstCareV5.MyDate()
        Me.lbldate計画書4開始時間 = New System.Windows.Forms.Label()
        Me.date計画書4終了時間 = New FirstCareV5.MyDate()
        Me.lbldate計画書4終了時間 = New System.Windows.Forms.Label()
        Me.txt理由 = New System.Windows.Forms.TextBox()
        Me.lbltxt理由 = New System.Windows.Forms.Label()
        Me.lbl行_照会先 = New System.Windows.Forms.Label()
        Me.lbl行_照会年月日 = New System.Windows.Forms.Label()
        Me.lbl行_照会内容 = New System.Windows.Forms.Label()
        Me.lbl行_回答者氏名 = New System.Windows.Forms.Label()
        Me.lbl行_回答年月日 = New System.Windows.Forms.Label()
        Me.lbl行_回答内容 = New System.Windows.Forms.Label()
        Me.txt照会先1 = New System.Windows.Forms.TextBox()
        Me.txt照会年月日1 = New System.Windows.Forms.TextBox()
        Me.txt照会内容1 = New System.Windows.Forms.TextBox()
        Me.txt回答者氏名1 = New System.Windows.Forms.TextBox()
        Me.txt回答年月日1 = New System.Windows.Forms.TextBox()
        Me.txt回答内容1 = New System.Windows.Forms.TextBox()
        Me.txt照会先2 = New System.Windows.Forms.TextBox()
        Me.txt照会年月日2 = New System.Windows.Forms.TextBox()
        Me.txt照会内容2 = New System.Windows.Forms.TextBox()
        Me.txt回答者氏名2 = New System.Windows.Forms.TextBox()
        Me.txt回答年月日2 = New System.Windows.Forms.TextBox()
        Me.txt回答内容2 = New System.Windows.Forms.TextBox()
        Me.txt照会先3 = New System.Windows.Forms.TextBox()
        Me.txt照会年月日3 = New System.Windows.Forms.TextBox()
        Me.txt照会内容3 = New System.Windows.Forms.TextBox()
        Me.txt回答者氏名3 = New System.Windows.Forms.TextBox()
        Me.txt回答年月日3 = New System.Windows.Forms.TextBox()
        Me.txt回答内容3 = New System.Windows.Forms.TextBox()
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
        'lbldate作成年月日
        '
        Me.lbldate作成年月日.AutoSize = True
        Me.lbldate作成年月日.Location = New System.Drawing.Point(10, 13)
        Me.lbldate作成年月日.Name = "lbldate作成年月日"
        Me.lbldate作成年月日.Text = "作成年月日"
        '
        'date作成年月日
        '
        Me.date作成年月日.Name = "date作成年月日"
        Me.date作成年月日.Location = New System.Drawing.Point(180, 10)
        Me.date作成年月日.Size = New System.Drawing.Size(290, 19)
        Me.date作成年月日.Tag = "作成年月日,datetime"
        '
        'lbltxt計画書4回数
        '
        Me.lbltxt計画書4回数.AutoSize = True
        Me.lbltxt計画書4回数.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt計画書4回数.Name = "lbltxt計画書4回数"
        Me.lbltxt計画書4回数.Text = "計画書4回数"
        '
        'txt計画書4回数
        '
        Me.txt計画書4回数.Name = "txt計画書4回数"
        Me.txt計画書4回数.Location = New System.Drawing.Point(660, 10)
        Me.txt計画書4回数.Size = New System.Drawing.Size(290, 19)
        Me.txt計画書4回数.Tag = "計画書4回数,int"
        '
        'lbldate計画書4開催日
        '
        Me.lbldate計画書4開催日.AutoSize = True
        Me.lbldate計画書4開催日.Location = New System.Drawing.Point(10, 39)
        Me.lbldate計画書4開催日.Name = "lbldate計画書4開催日"
        Me.lbldate計画書4開催日.Text = "計画書4開催日"
        '
        'date計画書4開催日
        '
        Me.date計画書4開催日.Name = "date計画書4開催日"
        Me.date計画書4開催日.Location = New System.Drawing.Point(180, 36)
        Me.date計画書4開催日.Size = New System.Drawing.Size(290, 19)
        Me.date計画書4開催日.Tag = "計画書4開催日,datetime"
        '
        'lbltxt計画書4場所
        '
        Me.lbltxt計画書4場所.AutoSize = True
        Me.lbltxt計画書4場所.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt計画書4場所.Name = "lbltxt計画書4場所"
        Me.lbltxt計画書4場所.Text = "計画書4場所"
        '
        'txt計画書4場所
        '
        Me.txt計画書4場所.Name = "txt計画書4場所"
        Me.txt計画書4場所.Location = New System.Drawing.Point(660, 36)
        Me.txt計画書4場所.Size = New System.Drawing.Size(290, 19)
        Me.txt計画書4場所.Tag = "計画書4場所,varchar"
        '
        'lbldate計画書4開始時間
        '
        Me.lbldate計画書4開始時間.AutoSize = True
        Me.lbldate計画書4開始時間.Location = New System.Drawing.Point(10, 65)
        Me.lbldate計画書4開始時間.Name = "lbldate計画書4開始時間"
        Me.lbldate計画書4開始時間.Text = "計画書4開始時間"
        '
        'date計画書4開始時間
        '
        Me.date計画書4開始時間.Name = "date計画書4開始時間"
        Me.date計画書4開始時間.Location = New System.Drawing.Point(180, 62)
        Me.date計画書4開始時間.Size = New System.Drawing.Size(290, 19)
        Me.date計画書4開始時間.Tag = "計画書4開始時間,datetime"
        '
        'lbldate計画書4終了時間
        '
        Me.lbldate計画書4終了時間.AutoSize = True
        Me.lbldate計画書4終了時間.Location = New System.Drawing.Point(490, 65)
        Me.lbldate計画書4終了時間.Name = "lbldate計画書4終了時間"
        Me.lbldate計画書4終了時間.Text = "計画書4終了時間"
        '
        'date計画書4終了時間
        '
        Me.date計画書4終了時間.Name = "date計画書4終了時間"
        Me.date計画書4終了時間.Location = New System.Drawing.Point(660, 62)
        Me.date計画書4終了時間.Size = New System.Drawing.Size(290, 19)
        Me.date計画書4終了時間.Tag = "計画書4終了時間,datetime"
        '
        'lbltxt理由
        '
        Me.lbltxt理由.AutoSize = True
        Me.lbltxt理由.Location = New System.Drawing.Point(10, 91)
        Me.lbltxt理由.Name = "lbltxt理由"
        Me.lbltxt理由.Text = "理由"
        '
        'txt理由
        '
        Me.txt理由.Name = "txt理由"
        Me.txt理由.Location = New System.Drawing.Point(180, 88)
        Me.txt理由.Size = New System.Drawing.Size(290, 60)
        Me.txt理由.Tag = "理由,varchar"
        Me.txt理由.Multiline = True
        Me.txt理由.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbl行_照会先
        '
        Me.lbl行_照会先.AutoSize = True
        Me.lbl行_照会先.Location = New System.Drawing.Point(10, 160)
        Me.lbl行_照会先.Name = "lbl行_照会先"
        Me.lbl行_照会先.Text = "照会先"
        '
        'lbl行_照会年月日
        '
        Me.lbl行_照会年月日.AutoSize = True
        Me.lbl行_照会年月日.Location = New System.Drawing.Point(135, 160)
        Me.lbl行_照会年月日.Name = "lbl行_照会年月日"
        Me.lbl行_照会年月日.Text = "照会年月日"
        '
        'lbl行_照会内容
        '
        Me.lbl行_照会内容.AutoSize = True
        Me.lbl行_照会内容.Location = New System.Drawing.Point(230, 160)
        Me.lbl行_照会内容.Name = "lbl行_照会内容"
        Me.lbl行_照会内容.Text = "照会内容"
        '
        'lbl行_回答者氏名
        '
        Me.lbl行_回答者氏名.AutoSize = True
        Me.lbl行_回答者氏名.Location = New System.Drawing.Point(485, 160)
        Me.lbl行_回答者氏名.Name = "lbl行_回答者氏名"
        Me.lbl行_回答者氏名.Text = "回答者氏名"
        '
        'lbl行_回答年月日
        '
        Me.lbl行_回答年月日.AutoSize = True
        Me.lbl行_回答年月日.Location = New System.Drawing.Point(590, 160)
        Me.lbl行_回答年月日.Name = "lbl行_回答年月日"
        Me.lbl行_回答年月日.Text = "回答年月日"
        '
        'lbl行_回答内容
        '
        Me.lbl行_回答内容.AutoSize = True
        Me.lbl行_回答内容.Location = New System.Drawing.Point(685, 160)
        Me.lbl行_回答内容.Name = "lbl行_回答内容"
        Me.lbl行_回答内容.Text = "回答内容"
        '
        'txt照会先1
        '
        Me.txt照会先1.Location = New System.Drawing.Point(10, 178)
        Me.txt照会先1.Name = "txt照会先1"
        Me.txt照会先1.Size = New System.Drawing.Size(120, 19)
        '
        'txt照会年月日1
        '
        Me.txt照会年月日1.Location = New System.Drawing.Point(135, 178)
        Me.txt照会年月日1.Name = "txt照会年月日1"
        Me.txt照会年月日1.Size = New System.Drawing.Size(90, 19)
        '
        'txt照会内容1
        '
        Me.txt照会内容1.Location = New System.Drawing.Point(230, 178)
        Me.txt照会内容1.Name = "txt照会内容1"
        Me.txt照会内容1.Size = New System.Drawing.Size(250, 64)
        Me.txt照会内容1.Multiline = True
        Me.txt照会内容1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'txt回答者氏名1
        '
        Me.txt回答者氏名1.Location = New System.Drawing.Point(485, 178)
        Me.txt回答者氏名1.Name = "txt回答者氏名1"
        Me.txt回答者氏名1.Size = New System.Drawing.Size(100, 19)
        '
        'txt回答年月日1
        '
        Me.txt回答年月日1.Location = New System.Drawing.Point(590, 178)
        Me.txt回答年月日1.Name = "txt回答年月日1"
        Me.txt回答年月日1.Size = New System.Drawing.Size(90, 19)
        '
        'txt回答内容1
        '
        Me.txt回答内容1.Location = New System.Drawing.Point(685, 178)
        Me.txt回答内容1.Name = "txt回答内容1"
        Me.txt回答内容1.Size = New System.Drawing.Size(250, 64)
        Me.txt回答内容1.Multiline = True
        Me.txt回答内容1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'txt照会先2
        '
        Me.txt照会先2.Location = New System.Drawing.Point(10, 246)
        Me.txt照会先2.Name = "txt照会先2"
        Me.txt照会先2.Size = New System.Drawing.Size(120, 19)
        '
        'txt照会年月日2
        '
        Me.txt照会年月日2.Location = New System.Drawing.Point(135, 246)
        Me.txt照会年月日2.Name = "txt照会年月日2"
        Me.txt照会年月日2.Size = New System.Drawing.Size(90, 19)
        '
        'txt照会内容2
        '
        Me.txt照会内容2.Location = New System.Drawing.Point(230, 246)
        Me.txt照会内容2.Name = "txt照会内容2"
        Me.txt照会内容2.Size = New System.Drawing.Size(250, 64)
        Me.txt照会内容2.Multiline = True
        Me.txt照会内容2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'txt回答者氏名2
        '
        Me.txt回答者氏名2.Location = New System.Drawing.Point(485, 246)
        Me.txt回答者氏名2.Name = "txt回答者氏名2"
        Me.txt回答者氏名2.Size = New System.Drawing.Size(100, 19)
        '
        'txt回答年月日2
        '
        Me.txt回答年月日2.Location = New System.Drawing.Point(590, 246)
        Me.txt回答年月日2.Name = "txt回答年月日2"
        Me.txt回答年月日2.Size = New System.Drawing.Size(90, 19)
        '
        'txt回答内容2
        '
        Me.txt回答内容2.Location = New System.Drawing.Point(685, 246)
        Me.txt回答内容2.Name = "txt回答内容2"
        Me.txt回答内容2.Size = New System.Drawing.Size(250, 64)
        Me.txt回答内容2.Multiline = True
        Me.txt回答内容2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'txt照会先3
        '
        Me.txt照会先3.Location = New System.Drawing.Point(10, 314)
        Me.txt照会先3.Name = "txt照会先3"
        Me.txt照会先3.Size = New System.Drawing.Size(120, 19)
        '
        'txt照会年月日3
        '
        Me.txt照会年月日3.Location = New System.Drawing.Point(135, 314)
        Me.txt照会年月日3.Name = "txt照会年月日3"
        Me.txt照会年月日3.Size = New System.Drawing.Size(90, 19)
        '
        'txt照会内容3
        '
        Me.txt照会内容3.Location = New System.Drawing.Point(230, 314)
        Me.txt照会内容3.Name = "txt照会内容3"
        Me.txt照会内容3.Size = New System.Drawing.Size(250, 64)
        Me.txt照会内容3.Multiline = True
        Me.txt照会内容3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'txt回答者氏名3
        '
        Me.txt回答者氏名3.Location = New System.Drawing.Point(485, 314)
        Me.txt回答者氏名3.Name = "txt回答者氏名3"
        Me.txt回答者氏名3.Size = New System.Drawing.Size(100, 19)
        '
        'txt回答年月日3
        '
        Me.txt回答年月日3.Location = New System.Drawing.Point(590, 314)
        Me.txt回答年月日3.Name = "txt回答年月日3"
        Me.txt回答年月日3.Size = New System.Drawing.Size(90, 19)
        '
        'txt回答内容3
        '
        Me.txt回答内容3.Location = New System.Drawing.Point(685, 314)
        Me.txt回答内容3.Name = "txt回答内容3"
        Me.txt回答内容3.Size = New System.Drawing.Size(250, 64)
        Me.txt回答内容3.Multiline = True
        Me.txt回答内容3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'My居宅_計画書PageButton1
        '
        Me.My居宅_計画書PageButton1.Location = New System.Drawing.Point(10, 132)
        Me.My居宅_計画書PageButton1.Size = New System.Drawing.Size(647, 42)
        Me.My居宅_計画書PageButton1.Name = "My居宅_計画書PageButton1"
        '
        'f計画書_照会内容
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
        Me.pnl項目.Controls.Add(Me.lbldate作成年月日)
        Me.pnl項目.Controls.Add(Me.date作成年月日)
        Me.pnl項目.Controls.Add(Me.lbltxt計画書4回数)
        Me.pnl項目.Controls.Add(Me.txt計画書4回数)
        Me.pnl項目.Controls.Add(Me.lbldate計画書4開催日)
        Me.pnl項目.Controls.Add(Me.date計画書4開催日)
        Me.pnl項目.Controls.Add(Me.lbltxt計画書4場所)
        Me.pnl項目.Controls.Add(Me.txt計画書4場所)
        Me.pnl項目.Controls.Add(Me.lbldate計画書4開始時間)
        Me.pnl項目.Controls.Add(Me.date計画書4開始時間)
        Me.pnl項目.Controls.Add(Me.lbldate計画書4終了時間)
        Me.pnl項目.Controls.Add(Me.date計画書4終了時間)
        Me.pnl項目.Controls.Add(Me.lbltxt理由)
        Me.pnl項目.Controls.Add(Me.txt理由)
        Me.pnl項目.Controls.Add(Me.lbl行_照会先)
        Me.pnl項目.Controls.Add(Me.lbl行_照会年月日)
        Me.pnl項目.Controls.Add(Me.lbl行_照会内容)
        Me.pnl項目.Controls.Add(Me.lbl行_回答者氏名)
        Me.pnl項目.Controls.Add(Me.lbl行_回答年月日)
        Me.pnl項目.Controls.Add(Me.lbl行_回答内容)
        Me.pnl項目.Controls.Add(Me.txt照会先1)
        Me.pnl項目.Controls.Add(Me.txt照会年月日1)
        Me.pnl項目.Controls.Add(Me.txt照会内容1)
        Me.pnl項目.Controls.Add(Me.txt回答者氏名1)
        Me.pnl項目.Controls.Add(Me.txt回答年月日1)
        Me.pnl項目.Controls.Add(Me.txt回答内容1)
        Me.pnl項目.Controls.Add(Me.txt照会先2)
        Me.pnl項目.Controls.Add(Me.txt照会年月日2)
        Me.pnl項目.Controls.Add(Me.txt照会内容2)
        Me.pnl項目.Controls.Add(Me.txt回答者氏名2)
        Me.pnl項目.Controls.Add(Me.txt回答年月日2)
        Me.pnl項目.Controls.Add(Me.txt回答内容2)
        Me.pnl項目.Controls.Add(Me.txt照会先3)
        Me.pnl項目.Controls.Add(Me.txt照会年月日3)
        Me.pnl項目.Controls.Add(Me.txt照会内容3)
        Me.pnl項目.Controls.Add(Me.txt回答者氏名3)
        Me.pnl項目.Controls.Add(Me.txt回答年月日3)
        Me.pnl項目.Controls.Add(Me.txt回答内容3)
        Me.Name = "f計画書_照会内容"
        Me.Text = "照会内容"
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
    Friend WithEvents date作成年月日 As FirstCareV5.MyDate
    Friend WithEvents lbldate作成年月日 As System.Windows.Forms.Label
    Friend WithEvents txt計画書4回数 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt計画書4回数 As System.Windows.Forms.Label
    Friend WithEvents date計画書4開催日 As FirstCareV5.MyDate
    Friend WithEvents lbldate計画書4開催日 As System.Windows.Forms.Label
    Friend WithEvents txt計画書4場所 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt計画書4場所 As System.Windows.Forms.Label
    Friend WithEvents date計画書4開始時間 As FirstCareV5.MyDate
    Friend WithEvents lbldate計画書4開始時間 As System.Windows.Forms.Label
    Friend WithEvents date計画書4終了時間 As FirstCareV5.MyDate
    Friend WithEvents lbldate計画書4終了時間 As System.Windows.Forms.Label
    Friend WithEvents txt理由 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt理由 As System.Windows.Forms.Label
    Friend WithEvents lbl行_照会先 As System.Windows.Forms.Label
    Friend WithEvents lbl行_照会年月日 As System.Windows.Forms.Label
    Friend WithEvents lbl行_照会内容 As System.Windows.Forms.Label
    Friend WithEvents lbl行_回答者氏名 As System.Windows.Forms.Label
    Friend WithEvents lbl行_回答年月日 As System.Windows.Forms.Label
    Friend WithEvents lbl行_回答内容 As System.Windows.Forms.Label
    Friend WithEvents txt照会先1 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会年月日1 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会内容1 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答者氏名1 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答年月日1 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答内容1 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会先2 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会年月日2 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会内容2 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答者氏名2 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答年月日2 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答内容2 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会先3 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会年月日3 As System.Windows.Forms.TextBox
    Friend WithEvents txt照会内容3 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答者氏名3 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答年月日3 As System.Windows.Forms.TextBox
    Friend WithEvents txt回答内容3 As System.Windows.Forms.TextBox
End Class
