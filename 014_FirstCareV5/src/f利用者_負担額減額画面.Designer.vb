<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者_負担額減額画面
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
        Me.btn新規作成 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.pnl一覧 = New System.Windows.Forms.Panel()
        Me.lst負担額減額 = New FirstCareV5.MyGradSelectList()
        Me.grp制度 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.txt制度_その他 = New System.Windows.Forms.TextBox()
        Me.grp期間 = New System.Windows.Forms.GroupBox()
        Me.date有効期間_開始 = New FirstCareV5.MyDate()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.date有効期間_終了 = New FirstCareV5.MyDate()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.date交付年月日 = New FirstCareV5.MyDate()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.pnl保険者番号 = New System.Windows.Forms.Panel()
        Me.cmb保険者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.pnl被保険者番号 = New System.Windows.Forms.Panel()
        Me.cmb被保険者番号 = New System.Windows.Forms.ComboBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.grp支給方法 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.grp割合 = New System.Windows.Forms.GroupBox()
        Me.lbl給付方法 = New System.Windows.Forms.Label()
        Me.txt割合_小数点付き = New System.Windows.Forms.TextBox()
        Me.lbl単位 = New System.Windows.Forms.Label()
        Me.lbl制度3のコメント2割負担関連 = New System.Windows.Forms.Label()
        Me.lbl給付率注意書き = New System.Windows.Forms.Label()
        Me.pnl社福 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.num社福_食費のみ_軽減率 = New FirstCareV5.MyNumeric()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.num社福_居住費のみ_軽減率 = New FirstCareV5.MyNumeric()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.rb元になる金額_費用総額から = New System.Windows.Forms.RadioButton()
        Me.rb元になる金額_利用者負担額から = New System.Windows.Forms.RadioButton()
        Me.chk公費本人負担額も軽減 = New System.Windows.Forms.CheckBox()
        Me.grp限度額 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.grp対象サービス = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.lbl備考 = New System.Windows.Forms.Label()
        Me.txt備考 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(10, 2)
        Me.My利用者パネル1.Size = New System.Drawing.Size(600, 36)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'btn新規作成
        '
        Me.btn新規作成.Location = New System.Drawing.Point(640, 8)
        Me.btn新規作成.Size = New System.Drawing.Size(110, 23)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Tag = "新規"
        Me.btn新規作成.Text = "新規作成"
        Me.btn新規作成.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn新規作成)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(760, 8)
        Me.btn保存.Size = New System.Drawing.Size(110, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(880, 8)
        Me.btn削除.Size = New System.Drawing.Size(110, 23)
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
        'lst負担額減額
        '
        Me.lst負担額減額.Location = New System.Drawing.Point(0, 0)
        Me.lst負担額減額.Size = New System.Drawing.Size(975, 115)
        Me.lst負担額減額.Name = "lst負担額減額"
        Me.pnl一覧.Controls.Add(Me.lst負担額減額)
        '
        'grp制度
        '
        Me.grp制度.Location = New System.Drawing.Point(10, 166)
        Me.grp制度.Size = New System.Drawing.Size(980, 76)
        Me.grp制度.Name = "grp制度"
        Me.grp制度.Text = "制度"
        Me.Controls.Add(Me.grp制度)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton1.Size = New System.Drawing.Size(220, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Tag = "制度,varchar,50,1.訪問介護利用者負担額減額"
        Me.RadioButton1.Text = "1.訪問介護利用者負担額減額"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton1)
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(240, 22)
        Me.RadioButton2.Size = New System.Drawing.Size(220, 23)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Tag = "制度,varchar,50,2.社会福祉法人等による軽減"
        Me.RadioButton2.Text = "2.社会福祉法人等による軽減"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton2)
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(470, 22)
        Me.RadioButton3.Size = New System.Drawing.Size(220, 23)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Tag = "制度,varchar,50,3.利用者負担額減額・免除等"
        Me.RadioButton3.Text = "3.利用者負担額減額・免除等"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton3)
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(700, 22)
        Me.RadioButton4.Size = New System.Drawing.Size(240, 23)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Tag = "制度,varchar,50,4.特定入所者介護サービス費等"
        Me.RadioButton4.Text = "4.特定入所者介護サービス費等"
        Me.RadioButton4.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton4)
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(10, 53)
        Me.RadioButton9.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Tag = "制度,varchar,50,9.その他"
        Me.RadioButton9.Text = "9.その他"
        Me.RadioButton9.UseVisualStyleBackColor = True
        Me.grp制度.Controls.Add(Me.RadioButton9)
        '
        'txt制度_その他
        '
        Me.txt制度_その他.Location = New System.Drawing.Point(120, 53)
        Me.txt制度_その他.Size = New System.Drawing.Size(300, 23)
        Me.txt制度_その他.Name = "txt制度_その他"
        Me.txt制度_その他.Tag = "制度_その他,varchar,50"
        Me.grp制度.Controls.Add(Me.txt制度_その他)
        '
        'grp期間
        '
        Me.grp期間.Location = New System.Drawing.Point(10, 246)
        Me.grp期間.Size = New System.Drawing.Size(980, 80)
        Me.grp期間.Name = "grp期間"
        Me.grp期間.Text = "有効期間"
        Me.Controls.Add(Me.grp期間)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "開始"
        Me.grp期間.Controls.Add(Me.lbl_1)
        '
        'date有効期間_開始
        '
        Me.date有効期間_開始.Location = New System.Drawing.Point(120, 22)
        Me.date有効期間_開始.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_開始.Name = "date有効期間_開始"
        Me.date有効期間_開始.Tag = "有効期間_開始,datetime"
        Me.grp期間.Controls.Add(Me.date有効期間_開始)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(260, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "終了"
        Me.grp期間.Controls.Add(Me.lbl_2)
        '
        'date有効期間_終了
        '
        Me.date有効期間_終了.Location = New System.Drawing.Point(370, 22)
        Me.date有効期間_終了.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_終了.Name = "date有効期間_終了"
        Me.date有効期間_終了.Tag = "有効期間_終了,datetime"
        Me.grp期間.Controls.Add(Me.date有効期間_終了)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(510, 26)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "交付年月日"
        Me.grp期間.Controls.Add(Me.lbl_3)
        '
        'date交付年月日
        '
        Me.date交付年月日.Location = New System.Drawing.Point(620, 22)
        Me.date交付年月日.Size = New System.Drawing.Size(130, 22)
        Me.date交付年月日.Name = "date交付年月日"
        Me.date交付年月日.Tag = "交付年月日,datetime"
        Me.grp期間.Controls.Add(Me.date交付年月日)
        '
        'pnl保険者番号
        '
        Me.pnl保険者番号.Location = New System.Drawing.Point(10, 48)
        Me.pnl保険者番号.Size = New System.Drawing.Size(330, 28)
        Me.pnl保険者番号.Name = "pnl保険者番号"
        Me.grp期間.Controls.Add(Me.pnl保険者番号)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(10, 26)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "保険者番号"
        Me.pnl保険者番号.Controls.Add(Me.lbl_4)
        '
        'cmb保険者番号
        '
        Me.cmb保険者番号.Location = New System.Drawing.Point(120, 22)
        Me.cmb保険者番号.Size = New System.Drawing.Size(200, 23)
        Me.cmb保険者番号.Name = "cmb保険者番号"
        Me.cmb保険者番号.Tag = "保険者番号,varchar,6"
        Me.cmb保険者番号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnl保険者番号.Controls.Add(Me.cmb保険者番号)
        '
        'pnl被保険者番号
        '
        Me.pnl被保険者番号.Location = New System.Drawing.Point(350, 48)
        Me.pnl被保険者番号.Size = New System.Drawing.Size(330, 28)
        Me.pnl被保険者番号.Name = "pnl被保険者番号"
        Me.grp期間.Controls.Add(Me.pnl被保険者番号)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(10, 26)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "被保険者番号"
        Me.pnl被保険者番号.Controls.Add(Me.lbl_5)
        '
        'cmb被保険者番号
        '
        Me.cmb被保険者番号.Location = New System.Drawing.Point(120, 22)
        Me.cmb被保険者番号.Size = New System.Drawing.Size(200, 23)
        Me.cmb被保険者番号.Name = "cmb被保険者番号"
        Me.cmb被保険者番号.Tag = "被保険者番号,varchar,10"
        Me.cmb被保険者番号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnl被保険者番号.Controls.Add(Me.cmb被保険者番号)
        '
        'grp支給方法
        '
        Me.grp支給方法.Location = New System.Drawing.Point(10, 330)
        Me.grp支給方法.Size = New System.Drawing.Size(480, 50)
        Me.grp支給方法.Name = "grp支給方法"
        Me.grp支給方法.Text = "助成費の支給方法"
        Me.Controls.Add(Me.grp支給方法)
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton5.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Tag = "助成費の支給方法,varchar,50,償還払い"
        Me.RadioButton5.Text = "償還払い"
        Me.RadioButton5.UseVisualStyleBackColor = True
        Me.grp支給方法.Controls.Add(Me.RadioButton5)
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(120, 22)
        Me.RadioButton6.Size = New System.Drawing.Size(160, 23)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Tag = "助成費の支給方法,varchar,50,受領委任払い (自社)"
        Me.RadioButton6.Text = "受領委任払い (自社)"
        Me.RadioButton6.UseVisualStyleBackColor = True
        Me.grp支給方法.Controls.Add(Me.RadioButton6)
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(290, 22)
        Me.RadioButton7.Size = New System.Drawing.Size(100, 23)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Tag = "助成費の支給方法,varchar,50,国保連"
        Me.RadioButton7.Text = "国保連"
        Me.RadioButton7.UseVisualStyleBackColor = True
        Me.grp支給方法.Controls.Add(Me.RadioButton7)
        '
        'grp割合
        '
        Me.grp割合.Location = New System.Drawing.Point(500, 330)
        Me.grp割合.Size = New System.Drawing.Size(490, 130)
        Me.grp割合.Name = "grp割合"
        Me.grp割合.Text = "割合"
        Me.Controls.Add(Me.grp割合)
        '
        'lbl給付方法
        '
        Me.lbl給付方法.Location = New System.Drawing.Point(10, 24)
        Me.lbl給付方法.Size = New System.Drawing.Size(110, 23)
        Me.lbl給付方法.Name = "lbl給付方法"
        Me.lbl給付方法.Text = "利用者負担割合"
        Me.grp割合.Controls.Add(Me.lbl給付方法)
        '
        'txt割合_小数点付き
        '
        Me.txt割合_小数点付き.Location = New System.Drawing.Point(120, 20)
        Me.txt割合_小数点付き.Size = New System.Drawing.Size(60, 23)
        Me.txt割合_小数点付き.Name = "txt割合_小数点付き"
        Me.txt割合_小数点付き.Tag = "利用者負担割合_小数点付き,varchar,5"
        Me.grp割合.Controls.Add(Me.txt割合_小数点付き)
        '
        'lbl単位
        '
        Me.lbl単位.Location = New System.Drawing.Point(185, 24)
        Me.lbl単位.Size = New System.Drawing.Size(120, 23)
        Me.lbl単位.Name = "lbl単位"
        Me.lbl単位.Text = "%"
        Me.lbl単位.AutoSize = True
        Me.grp割合.Controls.Add(Me.lbl単位)
        '
        'lbl制度3のコメント2割負担関連
        '
        Me.lbl制度3のコメント2割負担関連.Location = New System.Drawing.Point(10, 50)
        Me.lbl制度3のコメント2割負担関連.Size = New System.Drawing.Size(470, 23)
        Me.lbl制度3のコメント2割負担関連.Name = "lbl制度3のコメント2割負担関連"
        Me.lbl制度3のコメント2割負担関連.Text = "（２割負担の方は、給付率に注意してください）"
        Me.grp割合.Controls.Add(Me.lbl制度3のコメント2割負担関連)
        '
        'lbl給付率注意書き
        '
        Me.lbl給付率注意書き.Location = New System.Drawing.Point(10, 80)
        Me.lbl給付率注意書き.Size = New System.Drawing.Size(470, 23)
        Me.lbl給付率注意書き.Name = "lbl給付率注意書き"
        Me.lbl給付率注意書き.Text = "国保連へ請求する場合の給付率です"
        Me.grp割合.Controls.Add(Me.lbl給付率注意書き)
        '
        'pnl社福
        '
        Me.pnl社福.Location = New System.Drawing.Point(220, 14)
        Me.pnl社福.Size = New System.Drawing.Size(260, 60)
        Me.pnl社福.Name = "pnl社福"
        Me.grp割合.Controls.Add(Me.pnl社福)
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(0, 6)
        Me.Label7.Size = New System.Drawing.Size(150, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "食費のみの軽減率"
        Me.pnl社福.Controls.Add(Me.Label7)
        '
        'num社福_食費のみ_軽減率
        '
        Me.num社福_食費のみ_軽減率.Location = New System.Drawing.Point(155, 2)
        Me.num社福_食費のみ_軽減率.Size = New System.Drawing.Size(50, 22)
        Me.num社福_食費のみ_軽減率.Name = "num社福_食費のみ_軽減率"
        Me.num社福_食費のみ_軽減率.Tag = "社福_食費のみ_軽減率,int"
        Me.pnl社福.Controls.Add(Me.num社福_食費のみ_軽減率)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, 34)
        Me.Label6.Size = New System.Drawing.Size(150, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "居住費のみの軽減率"
        Me.pnl社福.Controls.Add(Me.Label6)
        '
        'num社福_居住費のみ_軽減率
        '
        Me.num社福_居住費のみ_軽減率.Location = New System.Drawing.Point(155, 30)
        Me.num社福_居住費のみ_軽減率.Size = New System.Drawing.Size(50, 22)
        Me.num社福_居住費のみ_軽減率.Name = "num社福_居住費のみ_軽減率"
        Me.num社福_居住費のみ_軽減率.Tag = "社福_居住費のみ_軽減率,int"
        Me.pnl社福.Controls.Add(Me.num社福_居住費のみ_軽減率)
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(10, 384)
        Me.GroupBox5.Size = New System.Drawing.Size(480, 50)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Text = "小数点以下の調整方法"
        Me.Controls.Add(Me.GroupBox5)
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton10.Size = New System.Drawing.Size(180, 23)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Tag = "小数点以下の調整方法,varchar,30,2.サービスごとの切り捨て"
        Me.RadioButton10.Text = "サービスごとの切り捨て"
        Me.RadioButton10.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.RadioButton10)
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(200, 22)
        Me.RadioButton11.Size = New System.Drawing.Size(180, 23)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Tag = "小数点以下の調整方法,varchar,30,3.不足分を第1項目に反映"
        Me.RadioButton11.Text = "不足分を第1項目に反映"
        Me.RadioButton11.UseVisualStyleBackColor = True
        Me.GroupBox5.Controls.Add(Me.RadioButton11)
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(10, 438)
        Me.GroupBox7.Size = New System.Drawing.Size(480, 76)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Text = "軽減額の算定方法"
        Me.Controls.Add(Me.GroupBox7)
        '
        'rb元になる金額_費用総額から
        '
        Me.rb元になる金額_費用総額から.Location = New System.Drawing.Point(10, 22)
        Me.rb元になる金額_費用総額から.Size = New System.Drawing.Size(140, 23)
        Me.rb元になる金額_費用総額から.Name = "rb元になる金額_費用総額から"
        Me.rb元になる金額_費用総額から.Tag = "軽減額の算定方法,varchar,30,1.費用総額から"
        Me.rb元になる金額_費用総額から.Text = "費用総額から"
        Me.rb元になる金額_費用総額から.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.rb元になる金額_費用総額から)
        '
        'rb元になる金額_利用者負担額から
        '
        Me.rb元になる金額_利用者負担額から.Location = New System.Drawing.Point(160, 22)
        Me.rb元になる金額_利用者負担額から.Size = New System.Drawing.Size(160, 23)
        Me.rb元になる金額_利用者負担額から.Name = "rb元になる金額_利用者負担額から"
        Me.rb元になる金額_利用者負担額から.Tag = "軽減額の算定方法,varchar,30,2.利用者負担額から"
        Me.rb元になる金額_利用者負担額から.Text = "利用者負担額から"
        Me.rb元になる金額_利用者負担額から.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.rb元になる金額_利用者負担額から)
        '
        'chk公費本人負担額も軽減
        '
        Me.chk公費本人負担額も軽減.Location = New System.Drawing.Point(10, 46)
        Me.chk公費本人負担額も軽減.Size = New System.Drawing.Size(300, 23)
        Me.chk公費本人負担額も軽減.Name = "chk公費本人負担額も軽減"
        Me.chk公費本人負担額も軽減.Tag = "公費本人負担額も軽減対象とする,varchar,1"
        Me.chk公費本人負担額も軽減.Text = "公費本人負担額も軽減対象とする"
        Me.chk公費本人負担額も軽減.UseVisualStyleBackColor = True
        Me.GroupBox7.Controls.Add(Me.chk公費本人負担額も軽減)
        '
        'grp限度額
        '
        Me.grp限度額.Location = New System.Drawing.Point(500, 464)
        Me.grp限度額.Size = New System.Drawing.Size(490, 80)
        Me.grp限度額.Name = "grp限度額"
        Me.grp限度額.Text = "特定負担限度額（日額）"
        Me.Controls.Add(Me.grp限度額)
        Me.lbl_6.AutoSize = True
        Me.lbl_6.Location = New System.Drawing.Point(10, 26)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Text = "食費"
        Me.grp限度額.Controls.Add(Me.lbl_6)
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(120, 22)
        Me.ComboBox2.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Tag = "特定負担限度額_食費,int"
        Me.grp限度額.Controls.Add(Me.ComboBox2)
        Me.lbl_7.AutoSize = True
        Me.lbl_7.Location = New System.Drawing.Point(190, 26)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Text = "ユニット型個室"
        Me.grp限度額.Controls.Add(Me.lbl_7)
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(300, 22)
        Me.ComboBox3.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Tag = "特定負担限度額_ユニット型個室,int"
        Me.grp限度額.Controls.Add(Me.ComboBox3)
        Me.lbl_8.AutoSize = True
        Me.lbl_8.Location = New System.Drawing.Point(10, 57)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Text = "ユニット型準個室"
        Me.grp限度額.Controls.Add(Me.lbl_8)
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(120, 53)
        Me.ComboBox4.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Tag = "特定負担限度額_ユニット型準個室,int"
        Me.grp限度額.Controls.Add(Me.ComboBox4)
        Me.lbl_9.AutoSize = True
        Me.lbl_9.Location = New System.Drawing.Point(190, 57)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Text = "従来型個室"
        Me.grp限度額.Controls.Add(Me.lbl_9)
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(300, 53)
        Me.ComboBox6.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Tag = "特定負担限度額_従来型個室,int"
        Me.grp限度額.Controls.Add(Me.ComboBox6)
        Me.lbl_10.AutoSize = True
        Me.lbl_10.Location = New System.Drawing.Point(10, 88)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Text = "多床室"
        Me.grp限度額.Controls.Add(Me.lbl_10)
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(120, 84)
        Me.ComboBox5.Size = New System.Drawing.Size(60, 23)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Tag = "特定負担限度額_多床室,int"
        Me.grp限度額.Controls.Add(Me.ComboBox5)
        '
        'grp対象サービス
        '
        Me.grp対象サービス.Location = New System.Drawing.Point(10, 548)
        Me.grp対象サービス.Size = New System.Drawing.Size(980, 150)
        Me.grp対象サービス.Name = "grp対象サービス"
        Me.grp対象サービス.Text = "減額対象サービス"
        Me.Controls.Add(Me.grp対象サービス)
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(10, 18)
        Me.CheckBox1.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Tag = "種類11_訪問介護,varchar,1"
        Me.CheckBox1.Text = "訪問介護"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox1)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(250, 18)
        Me.CheckBox2.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Tag = "種類12_訪問入浴,varchar,1"
        Me.CheckBox2.Text = "訪問入浴介護"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox2)
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(490, 18)
        Me.CheckBox3.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Tag = "種類13_訪問看護,varchar,1"
        Me.CheckBox3.Text = "訪問看護"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox3)
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(730, 18)
        Me.CheckBox4.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Tag = "種類14_訪問リハ,varchar,1"
        Me.CheckBox4.Text = "訪問リハビリテーション"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox4)
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(10, 37)
        Me.CheckBox5.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Tag = "種類15_通所介護,varchar,1"
        Me.CheckBox5.Text = "通所介護"
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox5)
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(250, 37)
        Me.CheckBox6.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Tag = "種類16_通所リハ,varchar,1"
        Me.CheckBox6.Text = "通所リハビリテーション"
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox6)
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(490, 37)
        Me.CheckBox7.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Tag = "種類17_用具貸与,varchar,1"
        Me.CheckBox7.Text = "福祉用具貸与"
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox7)
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(730, 37)
        Me.CheckBox8.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Tag = "種類21_短期生活,varchar,1"
        Me.CheckBox8.Text = "短期入所生活介護"
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox8)
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(10, 56)
        Me.CheckBox9.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Tag = "種類22_短期老健,varchar,1"
        Me.CheckBox9.Text = "短期入所療養介護（老健）"
        Me.CheckBox9.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox9)
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(250, 56)
        Me.CheckBox10.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Tag = "種類23_短期医療,varchar,1"
        Me.CheckBox10.Text = "短期入所療養介護（病院等）"
        Me.CheckBox10.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox10)
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(490, 56)
        Me.CheckBox11.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Tag = "種類31_療養指導,varchar,1"
        Me.CheckBox11.Text = "居宅療養管理指導"
        Me.CheckBox11.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox11)
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(730, 56)
        Me.CheckBox12.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Tag = "種類32_痴呆共同,varchar,1"
        Me.CheckBox12.Text = "認知症対応型共同生活介護"
        Me.CheckBox12.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox12)
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(10, 75)
        Me.CheckBox13.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Tag = "種類33_特定施設,varchar,1"
        Me.CheckBox13.Text = "特定施設入居者生活介護"
        Me.CheckBox13.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox13)
        '
        'CheckBox14
        '
        Me.CheckBox14.Location = New System.Drawing.Point(250, 75)
        Me.CheckBox14.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Tag = "種類43_サービス計画,varchar,1"
        Me.CheckBox14.Text = "居宅介護支援"
        Me.CheckBox14.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox14)
        '
        'CheckBox15
        '
        Me.CheckBox15.Location = New System.Drawing.Point(490, 75)
        Me.CheckBox15.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Tag = "種類51_老人福祉施設,varchar,1"
        Me.CheckBox15.Text = "介護老人福祉施設"
        Me.CheckBox15.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox15)
        '
        'CheckBox16
        '
        Me.CheckBox16.Location = New System.Drawing.Point(730, 75)
        Me.CheckBox16.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Tag = "種類52_老人保健施設,varchar,1"
        Me.CheckBox16.Text = "介護老人保健施設"
        Me.CheckBox16.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox16)
        '
        'CheckBox17
        '
        Me.CheckBox17.Location = New System.Drawing.Point(10, 94)
        Me.CheckBox17.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Tag = "種類53_療養医療施設,varchar,1"
        Me.CheckBox17.Text = "介護療養型医療施設"
        Me.CheckBox17.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox17)
        '
        'CheckBox18
        '
        Me.CheckBox18.Location = New System.Drawing.Point(250, 94)
        Me.CheckBox18.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Tag = "種類71_地域密着夜間対応訪問介護,varchar,1"
        Me.CheckBox18.Text = "夜間対応型訪問介護"
        Me.CheckBox18.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox18)
        '
        'CheckBox19
        '
        Me.CheckBox19.Location = New System.Drawing.Point(490, 94)
        Me.CheckBox19.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Tag = "種類72_地域密着通所介護,varchar,1"
        Me.CheckBox19.Text = "認知症対応型通所介護"
        Me.CheckBox19.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox19)
        '
        'CheckBox20
        '
        Me.CheckBox20.Location = New System.Drawing.Point(730, 94)
        Me.CheckBox20.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Tag = "種類73_小規模多機能,varchar,1"
        Me.CheckBox20.Text = "小規模多機能型居宅介護"
        Me.CheckBox20.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox20)
        '
        'CheckBox21
        '
        Me.CheckBox21.Location = New System.Drawing.Point(10, 113)
        Me.CheckBox21.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Tag = "種類38_短期痴呆共同,varchar,1"
        Me.CheckBox21.Text = "認知症対応型共同生活介護（短期）"
        Me.CheckBox21.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox21)
        '
        'CheckBox22
        '
        Me.CheckBox22.Location = New System.Drawing.Point(250, 113)
        Me.CheckBox22.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Tag = "種類76_定期巡回随時訪問介護看護,varchar,1"
        Me.CheckBox22.Text = "定期巡回・随時対応型訪問介護看護"
        Me.CheckBox22.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox22)
        '
        'CheckBox23
        '
        Me.CheckBox23.Location = New System.Drawing.Point(490, 113)
        Me.CheckBox23.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Tag = "種類77_複合型サービス,varchar,1"
        Me.CheckBox23.Text = "複合型サービス"
        Me.CheckBox23.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox23)
        '
        'CheckBox24
        '
        Me.CheckBox24.Location = New System.Drawing.Point(730, 113)
        Me.CheckBox24.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Tag = "種類78_地域密着型通所介護,varchar,1"
        Me.CheckBox24.Text = "地域密着型通所介護"
        Me.CheckBox24.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox24)
        '
        'CheckBox25
        '
        Me.CheckBox25.Location = New System.Drawing.Point(10, 132)
        Me.CheckBox25.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Tag = "種類27_特定施設短期利用,varchar,1"
        Me.CheckBox25.Text = "特定施設（短期利用）"
        Me.CheckBox25.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox25)
        '
        'CheckBox26
        '
        Me.CheckBox26.Location = New System.Drawing.Point(250, 132)
        Me.CheckBox26.Size = New System.Drawing.Size(235, 18)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Tag = "種類28_地域特定施設短期利用,varchar,1"
        Me.CheckBox26.Text = "地域密着型特定施設（短期利用）"
        Me.CheckBox26.UseVisualStyleBackColor = True
        Me.grp対象サービス.Controls.Add(Me.CheckBox26)
        '
        'lbl備考
        '
        Me.lbl備考.Location = New System.Drawing.Point(10, 706)
        Me.lbl備考.Size = New System.Drawing.Size(120, 23)
        Me.lbl備考.Name = "lbl備考"
        Me.lbl備考.Text = "備考"
        Me.lbl備考.AutoSize = True
        Me.Controls.Add(Me.lbl備考)
        '
        'txt備考
        '
        Me.txt備考.Location = New System.Drawing.Point(60, 702)
        Me.txt備考.Size = New System.Drawing.Size(930, 23)
        Me.txt備考.Name = "txt備考"
        Me.txt備考.Tag = "備考,varchar,200"
        Me.Controls.Add(Me.txt備考)
        '
        'f利用者_負担額減額画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 740)
        Me.Name = "f利用者_負担額減額画面"
        Me.Text = "負担額減額"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn新規作成 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents pnl一覧 As System.Windows.Forms.Panel
    Friend WithEvents lst負担額減額 As FirstCareV5.MyGradSelectList
    Friend WithEvents grp制度 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents txt制度_その他 As System.Windows.Forms.TextBox
    Friend WithEvents grp期間 As System.Windows.Forms.GroupBox
    Friend WithEvents date有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents date交付年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents pnl保険者番号 As System.Windows.Forms.Panel
    Friend WithEvents cmb保険者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents pnl被保険者番号 As System.Windows.Forms.Panel
    Friend WithEvents cmb被保険者番号 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents grp支給方法 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents grp割合 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl給付方法 As System.Windows.Forms.Label
    Friend WithEvents txt割合_小数点付き As System.Windows.Forms.TextBox
    Friend WithEvents lbl単位 As System.Windows.Forms.Label
    Friend WithEvents lbl制度3のコメント2割負担関連 As System.Windows.Forms.Label
    Friend WithEvents lbl給付率注意書き As System.Windows.Forms.Label
    Friend WithEvents pnl社福 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents num社福_食費のみ_軽減率 As FirstCareV5.MyNumeric
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents num社福_居住費のみ_軽減率 As FirstCareV5.MyNumeric
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rb元になる金額_費用総額から As System.Windows.Forms.RadioButton
    Friend WithEvents rb元になる金額_利用者負担額から As System.Windows.Forms.RadioButton
    Friend WithEvents chk公費本人負担額も軽減 As System.Windows.Forms.CheckBox
    Friend WithEvents grp限度額 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents grp対象サービス As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl備考 As System.Windows.Forms.Label
    Friend WithEvents txt備考 As System.Windows.Forms.TextBox
End Class
