<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者_医療保険_公費画面
    Inherits System.Windows.Forms.Form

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn切替_被保 = New FirstCareV5.MyButton()
        Me.btn切替_公費 = New FirstCareV5.MyButton()
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.pnl一覧 = New System.Windows.Forms.Panel()
        Me.lst公費 = New FirstCareV5.MyGradSelectList()
        Me.btn優先度設定 = New System.Windows.Forms.Button()
        Me.grp制度 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.txt法別番号 = New System.Windows.Forms.TextBox()
        Me.hist医療公費_その他 = New FirstCareV5.MyHistoryCombo()
        Me.grp公費 = New System.Windows.Forms.GroupBox()
        Me.cmb負担者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.cmb受給者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt公費の給付率 = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.cmb支払い額 = New System.Windows.Forms.ComboBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.date交付年月日 = New FirstCareV5.MyDate()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.date認定年月日 = New FirstCareV5.MyDate()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.date有効期間_開始 = New FirstCareV5.MyDate()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.date有効期間_終了 = New FirstCareV5.MyDate()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.grp優先 = New System.Windows.Forms.GroupBox()
        Me.rdo医療保険優先 = New System.Windows.Forms.RadioButton()
        Me.rdo公費優先 = New System.Windows.Forms.RadioButton()
        Me.chkIs第二公費時0円でも明細書出力 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(10, 2)
        Me.My利用者パネル1.Size = New System.Drawing.Size(520, 36)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'btn切替_被保
        '
        Me.btn切替_被保.Location = New System.Drawing.Point(540, 6)
        Me.btn切替_被保.Size = New System.Drawing.Size(110, 26)
        Me.btn切替_被保.Name = "btn切替_被保"
        Me.btn切替_被保._My文字列 = "被保険者証"
        Me.Controls.Add(Me.btn切替_被保)
        '
        'btn切替_公費
        '
        Me.btn切替_公費.Location = New System.Drawing.Point(655, 6)
        Me.btn切替_公費.Size = New System.Drawing.Size(110, 26)
        Me.btn切替_公費.Name = "btn切替_公費"
        Me.btn切替_公費._My文字列 = "公費"
        Me.Controls.Add(Me.btn切替_公費)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(770, 8)
        Me.btn新規作成.Size = New System.Drawing.Size(70, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(845, 8)
        Me.btn保存.Size = New System.Drawing.Size(70, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(920, 8)
        Me.btn削除.Size = New System.Drawing.Size(70, 23)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn削除)
        '
        'pnl一覧
        '
        Me.pnl一覧.Location = New System.Drawing.Point(10, 42)
        Me.pnl一覧.Size = New System.Drawing.Size(980, 120)
        Me.pnl一覧.Name = "pnl一覧"
        Me.Controls.Add(Me.pnl一覧)
        '
        'lst公費
        '
        Me.lst公費.Location = New System.Drawing.Point(0, 0)
        Me.lst公費.Size = New System.Drawing.Size(975, 115)
        Me.lst公費.Name = "lst公費"
        Me.pnl一覧.Controls.Add(Me.lst公費)
        '
        'btn優先度設定
        '
        Me.btn優先度設定.Location = New System.Drawing.Point(870, 166)
        Me.btn優先度設定.Size = New System.Drawing.Size(120, 23)
        Me.btn優先度設定.Name = "btn優先度設定"
        Me.btn優先度設定.Text = "優先度設定"
        Me.btn優先度設定.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn優先度設定)
        '
        'grp制度
        '
        Me.grp制度.Location = New System.Drawing.Point(10, 190)
        Me.grp制度.Size = New System.Drawing.Size(980, 150)
        Me.grp制度.Name = "grp制度"
        Me.grp制度.Text = "制度（番号は公費一覧の順）"
        Me.Controls.Add(Me.grp制度)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton1.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Text = "1.戦傷病者 療養給付"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton1)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(170, 20)
        Me.RadioButton2.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Text = "2.戦傷病者 更生医療"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton2)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(330, 20)
        Me.RadioButton3.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Text = "3.原爆 認定疾病"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton3)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(490, 20)
        Me.RadioButton4.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Text = "4.医療観察法"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton4)
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(650, 20)
        Me.RadioButton5.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Text = "5.結核 入院"
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton5)
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(810, 20)
        Me.RadioButton6.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Text = "6.精神通院医療"
        Me.RadioButton6.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton6)
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(10, 48)
        Me.RadioButton7.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Text = "7.更生医療"
        Me.RadioButton7.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton7)
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(170, 48)
        Me.RadioButton8.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Text = "8.育成医療"
        Me.RadioButton8.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton8)
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(330, 48)
        Me.RadioButton9.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Text = "9.療養介護医療"
        Me.RadioButton9.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton9)
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(490, 48)
        Me.RadioButton10.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Text = "10.原爆 一般疾病"
        Me.RadioButton10.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton10)
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(650, 48)
        Me.RadioButton11.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Text = "11.難病法 特定医療"
        Me.RadioButton11.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton11)
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(810, 48)
        Me.RadioButton12.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Text = "12.特定疾患治療"
        Me.RadioButton12.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton12)
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(10, 76)
        Me.RadioButton13.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Text = "13.小児慢性特定疾病"
        Me.RadioButton13.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton13)
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(170, 76)
        Me.RadioButton14.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Text = "14.肝炎治療"
        Me.RadioButton14.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton14)
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(330, 76)
        Me.RadioButton15.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Text = "15.児童福祉法措置"
        Me.RadioButton15.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton15)
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(490, 76)
        Me.RadioButton16.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Text = "16.石綿健康被害"
        Me.RadioButton16.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton16)
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(650, 76)
        Me.RadioButton17.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Text = "17.中国残留邦人等"
        Me.RadioButton17.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton17)
        '
        'RadioButton19
        '
        Me.RadioButton19.Location = New System.Drawing.Point(810, 76)
        Me.RadioButton19.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Text = "18.生活保護"
        Me.RadioButton19.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton19)
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(10, 104)
        Me.RadioButton18.Size = New System.Drawing.Size(150, 23)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Text = "19.その他"
        Me.RadioButton18.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton18)
        '
        'txt法別番号
        '
        Me.txt法別番号.Location = New System.Drawing.Point(10, 112)
        Me.txt法別番号.Size = New System.Drawing.Size(40, 23)
        Me.txt法別番号.Name = "txt法別番号"
        Me.txt法別番号.Tag = "制度,varchar,2"
        Me.txt法別番号.MaxLength = 2
        Me.grp制度.Controls.Add(Me.txt法別番号)
        '
        'hist医療公費_その他
        '
        Me.hist医療公費_その他.Location = New System.Drawing.Point(60, 112)
        Me.hist医療公費_その他.Size = New System.Drawing.Size(300, 22)
        Me.hist医療公費_その他.Name = "hist医療公費_その他"
        Me.grp制度.Controls.Add(Me.hist医療公費_その他)
        '
        'grp公費
        '
        Me.grp公費.Location = New System.Drawing.Point(10, 344)
        Me.grp公費.Size = New System.Drawing.Size(980, 140)
        Me.grp公費.Name = "grp公費"
        Me.grp公費.Text = "公費"
        Me.Controls.Add(Me.grp公費)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "負担者番号"
        Me.grp公費.Controls.Add(Me.lbl_1)
        '
        'cmb負担者番号
        '
        Me.cmb負担者番号.Location = New System.Drawing.Point(120, 22)
        Me.cmb負担者番号.Size = New System.Drawing.Size(150, 23)
        Me.cmb負担者番号.Name = "cmb負担者番号"
        Me.cmb負担者番号.Tag = "公費負担者番号,varchar,8"
        Me.grp公費.Controls.Add(Me.cmb負担者番号)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(280, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "受給者番号"
        Me.grp公費.Controls.Add(Me.lbl_2)
        '
        'cmb受給者番号
        '
        Me.cmb受給者番号.Location = New System.Drawing.Point(390, 22)
        Me.cmb受給者番号.Size = New System.Drawing.Size(150, 23)
        Me.cmb受給者番号.Name = "cmb受給者番号"
        Me.cmb受給者番号.Tag = "公費受給者番号,varchar,7"
        Me.grp公費.Controls.Add(Me.cmb受給者番号)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(550, 26)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "給付率"
        Me.grp公費.Controls.Add(Me.lbl_3)
        '
        'txt公費の給付率
        '
        Me.txt公費の給付率.Location = New System.Drawing.Point(660, 22)
        Me.txt公費の給付率.Size = New System.Drawing.Size(50, 23)
        Me.txt公費の給付率.Name = "txt公費の給付率"
        Me.txt公費の給付率.Tag = "給付率,int"
        Me.grp公費.Controls.Add(Me.txt公費の給付率)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(720, 26)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "利用者負担額"
        Me.grp公費.Controls.Add(Me.lbl_4)
        '
        'cmb支払い額
        '
        Me.cmb支払い額.Location = New System.Drawing.Point(830, 22)
        Me.cmb支払い額.Size = New System.Drawing.Size(100, 23)
        Me.cmb支払い額.Name = "cmb支払い額"
        Me.cmb支払い額.Tag = "利用者負担額,int"
        Me.grp公費.Controls.Add(Me.cmb支払い額)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(10, 57)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "交付年月日"
        Me.grp公費.Controls.Add(Me.lbl_5)
        '
        'date交付年月日
        '
        Me.date交付年月日.Location = New System.Drawing.Point(120, 53)
        Me.date交付年月日.Size = New System.Drawing.Size(130, 22)
        Me.date交付年月日.Name = "date交付年月日"
        Me.date交付年月日.Tag = "交付年月日,datetime"
        Me.grp公費.Controls.Add(Me.date交付年月日)
        Me.lbl_6.AutoSize = True
        Me.lbl_6.Location = New System.Drawing.Point(260, 57)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Text = "認定年月日"
        Me.grp公費.Controls.Add(Me.lbl_6)
        '
        'date認定年月日
        '
        Me.date認定年月日.Location = New System.Drawing.Point(370, 53)
        Me.date認定年月日.Size = New System.Drawing.Size(130, 22)
        Me.date認定年月日.Name = "date認定年月日"
        Me.date認定年月日.Tag = "認定年月日,datetime"
        Me.grp公費.Controls.Add(Me.date認定年月日)
        Me.lbl_7.AutoSize = True
        Me.lbl_7.Location = New System.Drawing.Point(510, 57)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Text = "有効期間 開始"
        Me.grp公費.Controls.Add(Me.lbl_7)
        '
        'date有効期間_開始
        '
        Me.date有効期間_開始.Location = New System.Drawing.Point(620, 53)
        Me.date有効期間_開始.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_開始.Name = "date有効期間_開始"
        Me.date有効期間_開始.Tag = "有効期間_開始,datetime"
        Me.grp公費.Controls.Add(Me.date有効期間_開始)
        Me.lbl_8.AutoSize = True
        Me.lbl_8.Location = New System.Drawing.Point(10, 87)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Text = "終了"
        Me.grp公費.Controls.Add(Me.lbl_8)
        '
        'date有効期間_終了
        '
        Me.date有効期間_終了.Location = New System.Drawing.Point(120, 83)
        Me.date有効期間_終了.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_終了.Name = "date有効期間_終了"
        Me.date有効期間_終了.Tag = "有効期間_終了,datetime"
        Me.grp公費.Controls.Add(Me.date有効期間_終了)
        '
        'grp優先
        '
        Me.grp優先.Location = New System.Drawing.Point(10, 488)
        Me.grp優先.Size = New System.Drawing.Size(480, 50)
        Me.grp優先.Name = "grp優先"
        Me.grp優先.Text = "優先"
        Me.Controls.Add(Me.grp優先)
        '
        'rdo医療保険優先
        '
        Me.rdo医療保険優先.Location = New System.Drawing.Point(10, 22)
        Me.rdo医療保険優先.Size = New System.Drawing.Size(130, 23)
        Me.rdo医療保険優先.Name = "rdo医療保険優先"
        Me.rdo医療保険優先.Tag = "優先_公費or医療保険,varchar,10,医療保険"
        Me.rdo医療保険優先.Text = "医療保険優先"
        Me.rdo医療保険優先.UseVisualStyleBackColor = True
        Me.grp優先.Controls.Add(Me.rdo医療保険優先)
        '
        'rdo公費優先
        '
        Me.rdo公費優先.Location = New System.Drawing.Point(150, 22)
        Me.rdo公費優先.Size = New System.Drawing.Size(130, 23)
        Me.rdo公費優先.Name = "rdo公費優先"
        Me.rdo公費優先.Tag = "優先_公費or医療保険,varchar,10,公費"
        Me.rdo公費優先.Text = "公費優先"
        Me.rdo公費優先.UseVisualStyleBackColor = True
        Me.grp優先.Controls.Add(Me.rdo公費優先)
        '
        'chkIs第二公費時0円でも明細書出力
        '
        Me.chkIs第二公費時0円でも明細書出力.Location = New System.Drawing.Point(500, 505)
        Me.chkIs第二公費時0円でも明細書出力.Size = New System.Drawing.Size(300, 23)
        Me.chkIs第二公費時0円でも明細書出力.Name = "chkIs第二公費時0円でも明細書出力"
        Me.chkIs第二公費時0円でも明細書出力.Tag = "Is第二公費時0円でも明細書出力,varchar,1"
        Me.chkIs第二公費時0円でも明細書出力.Text = "第二公費が0円でも明細書に出力する"
        Me.chkIs第二公費時0円でも明細書出力.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.chkIs第二公費時0円でも明細書出力)
        '
        'f利用者_医療保険_公費画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "f利用者_医療保険_公費画面"
        Me.Text = "医療保険 公費"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn切替_被保 As FirstCareV5.MyButton
    Friend WithEvents btn切替_公費 As FirstCareV5.MyButton
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents pnl一覧 As System.Windows.Forms.Panel
    Friend WithEvents lst公費 As FirstCareV5.MyGradSelectList
    Friend WithEvents btn優先度設定 As System.Windows.Forms.Button
    Friend WithEvents grp制度 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents txt法別番号 As System.Windows.Forms.TextBox
    Friend WithEvents hist医療公費_その他 As FirstCareV5.MyHistoryCombo
    Friend WithEvents grp公費 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb負担者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents cmb受給者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt公費の給付率 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents cmb支払い額 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents date交付年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents date認定年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents grp優先 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo医療保険優先 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo公費優先 As System.Windows.Forms.RadioButton
    Friend WithEvents chkIs第二公費時0円でも明細書出力 As System.Windows.Forms.CheckBox
End Class
