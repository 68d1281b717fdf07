<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f施設利用管理_問い合わせ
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
        Me.components = New System.ComponentModel.Container()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lst問合せ = New FirstCareV5.MyGradSelectList()
        Me.chk全表示 = New System.Windows.Forms.CheckBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.lbl受付 = New System.Windows.Forms.Label()
        Me.MyDate2 = New FirstCareV5.MyDate()
        Me.MyTime2 = New FirstCareV5.MyTime()
        Me.lbl受付担当 = New System.Windows.Forms.Label()
        Me.cmb受付担当 = New System.Windows.Forms.ComboBox()
        Me.radio連絡区分_電話 = New System.Windows.Forms.RadioButton()
        Me.radio連絡区分_来所 = New System.Windows.Forms.RadioButton()
        Me.radio連絡区分_その他 = New System.Windows.Forms.RadioButton()
        Me.lbl相談者 = New System.Windows.Forms.Label()
        Me.txt相談者氏名 = New System.Windows.Forms.TextBox()
        Me.txt相談者フリガナ = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.txt相談者TEL = New FirstCareV5.MyTel()
        Me.MyTel3 = New FirstCareV5.MyTel()
        Me.MyHistoryCombo2 = New FirstCareV5.MyHistoryCombo()
        Me.zip住所 = New FirstCareV5.MyYubin()
        Me.hist都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.hist市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.txt住所１ = New System.Windows.Forms.TextBox()
        Me.lbl本人 = New System.Windows.Forms.Label()
        Me.txt本人氏名 = New System.Windows.Forms.TextBox()
        Me.txt本人氏名フリガナ = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.date生年月日 = New FirstCareV5.MyDate()
        Me.cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.MyTel1 = New FirstCareV5.MyTel()
        Me.MyTel2 = New FirstCareV5.MyTel()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.MyYubin1 = New FirstCareV5.MyYubin()
        Me.MyHistoryCombo4 = New FirstCareV5.MyHistoryCombo()
        Me.MyHistoryCombo1 = New FirstCareV5.MyHistoryCombo()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btn利用者基本情報に登録 = New System.Windows.Forms.Button()
        Me.lbl見出し_サービス種類 = New System.Windows.Forms.Label()
        Me.lbl問合せ区分 = New System.Windows.Forms.Label()
        Me.txt問合せ区分 = New System.Windows.Forms.TextBox()
        Me.chk要回答 = New System.Windows.Forms.CheckBox()
        Me.chk処理済み = New System.Windows.Forms.CheckBox()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.chk非表示 = New System.Windows.Forms.CheckBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblサービス種類 = New System.Windows.Forms.Label()
        Me.baseサービス種類 = New System.Windows.Forms.Panel()
        Me.base居住用_サービス種類 = New System.Windows.Forms.Panel()
        Me.chk種類_11 = New System.Windows.Forms.CheckBox()
        Me.chk種類_12 = New System.Windows.Forms.CheckBox()
        Me.chk種類_13 = New System.Windows.Forms.CheckBox()
        Me.chk種類_14 = New System.Windows.Forms.CheckBox()
        Me.chk種類_15 = New System.Windows.Forms.CheckBox()
        Me.chk種類_16 = New System.Windows.Forms.CheckBox()
        Me.chk種類_17 = New System.Windows.Forms.CheckBox()
        Me.chk種類_21 = New System.Windows.Forms.CheckBox()
        Me.chk種類_22 = New System.Windows.Forms.CheckBox()
        Me.chk種類_31 = New System.Windows.Forms.CheckBox()
        Me.chk種類_32 = New System.Windows.Forms.CheckBox()
        Me.chk種類_33 = New System.Windows.Forms.CheckBox()
        Me.chk種類_51 = New System.Windows.Forms.CheckBox()
        Me.chk種類_52 = New System.Windows.Forms.CheckBox()
        Me.chk種類_71 = New System.Windows.Forms.CheckBox()
        Me.chk種類_72 = New System.Windows.Forms.CheckBox()
        Me.chk種類_73 = New System.Windows.Forms.CheckBox()
        Me.cmb苦情対象サービス種類 = New System.Windows.Forms.ComboBox()
        Me.txt問合せ_内容 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(8, 242)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(300, 40)
        Me.My利用者パネル1.TabIndex = 0
        '
        'lst問合せ
        '
        Me.lst問合せ.Location = New System.Drawing.Point(8, 288)
        Me.lst問合せ.Name = "lst問合せ"
        Me.lst問合せ.Size = New System.Drawing.Size(940, 80)
        Me.lst問合せ.TabIndex = 1
        '
        'chk全表示
        '
        Me.chk全表示.Location = New System.Drawing.Point(8, 34)
        Me.chk全表示.Name = "chk全表示"
        Me.chk全表示.Size = New System.Drawing.Size(150, 20)
        Me.chk全表示.TabIndex = 2
        Me.chk全表示.Text = "全表示"
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(8, 372)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(940, 24)
        Me.PictureBox5.TabIndex = 3
        '
        'lbl受付
        '
        Me.lbl受付.Location = New System.Drawing.Point(166, 34)
        Me.lbl受付.Name = "lbl受付"
        Me.lbl受付.Size = New System.Drawing.Size(150, 20)
        Me.lbl受付.TabIndex = 4
        Me.lbl受付.Text = "受付日時"
        '
        'MyDate2
        '
        Me.MyDate2.Location = New System.Drawing.Point(324, 34)
        Me.MyDate2.Name = "MyDate2"
        Me.MyDate2.Size = New System.Drawing.Size(150, 20)
        Me.MyDate2.TabIndex = 5
        Me.MyDate2.Tag = "受付_日付,datetime"
        '
        'MyTime2
        '
        Me.MyTime2.Location = New System.Drawing.Point(482, 34)
        Me.MyTime2.Name = "MyTime2"
        Me.MyTime2.Size = New System.Drawing.Size(150, 20)
        Me.MyTime2.TabIndex = 6
        Me.MyTime2.Tag = "受付_時刻,datetime"
        '
        'lbl受付担当
        '
        Me.lbl受付担当.Location = New System.Drawing.Point(640, 34)
        Me.lbl受付担当.Name = "lbl受付担当"
        Me.lbl受付担当.Size = New System.Drawing.Size(150, 20)
        Me.lbl受付担当.TabIndex = 7
        Me.lbl受付担当.Text = "受付担当"
        '
        'cmb受付担当
        '
        Me.cmb受付担当.Location = New System.Drawing.Point(798, 34)
        Me.cmb受付担当.Name = "cmb受付担当"
        Me.cmb受付担当.Size = New System.Drawing.Size(150, 20)
        Me.cmb受付担当.TabIndex = 8
        Me.cmb受付担当.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb受付担当.Tag = "受付_担当者ID,varchar,20"
        '
        'radio連絡区分_電話
        '
        Me.radio連絡区分_電話.Location = New System.Drawing.Point(8, 60)
        Me.radio連絡区分_電話.Name = "radio連絡区分_電話"
        Me.radio連絡区分_電話.Size = New System.Drawing.Size(150, 20)
        Me.radio連絡区分_電話.TabIndex = 9
        Me.radio連絡区分_電話.Text = "電話"
        Me.radio連絡区分_電話.Tag = "連絡区分,varchar,20,電話"
        '
        'radio連絡区分_来所
        '
        Me.radio連絡区分_来所.Location = New System.Drawing.Point(166, 60)
        Me.radio連絡区分_来所.Name = "radio連絡区分_来所"
        Me.radio連絡区分_来所.Size = New System.Drawing.Size(150, 20)
        Me.radio連絡区分_来所.TabIndex = 10
        Me.radio連絡区分_来所.Text = "来所"
        Me.radio連絡区分_来所.Tag = "連絡区分,varchar,20,来所"
        '
        'radio連絡区分_その他
        '
        Me.radio連絡区分_その他.Location = New System.Drawing.Point(324, 60)
        Me.radio連絡区分_その他.Name = "radio連絡区分_その他"
        Me.radio連絡区分_その他.Size = New System.Drawing.Size(150, 20)
        Me.radio連絡区分_その他.TabIndex = 11
        Me.radio連絡区分_その他.Text = "その他"
        Me.radio連絡区分_その他.Tag = "連絡区分,varchar,20,その他"
        '
        'lbl相談者
        '
        Me.lbl相談者.Location = New System.Drawing.Point(482, 60)
        Me.lbl相談者.Name = "lbl相談者"
        Me.lbl相談者.Size = New System.Drawing.Size(150, 20)
        Me.lbl相談者.TabIndex = 12
        Me.lbl相談者.Text = "相談者"
        '
        'txt相談者氏名
        '
        Me.txt相談者氏名.Location = New System.Drawing.Point(640, 60)
        Me.txt相談者氏名.Name = "txt相談者氏名"
        Me.txt相談者氏名.Size = New System.Drawing.Size(150, 20)
        Me.txt相談者氏名.TabIndex = 13
        Me.txt相談者氏名.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txt相談者氏名.Tag = "相談者_氏名,varchar,50"
        '
        'txt相談者フリガナ
        '
        Me.txt相談者フリガナ.Location = New System.Drawing.Point(798, 60)
        Me.txt相談者フリガナ.Name = "txt相談者フリガナ"
        Me.txt相談者フリガナ.Size = New System.Drawing.Size(150, 20)
        Me.txt相談者フリガナ.TabIndex = 14
        Me.txt相談者フリガナ.Tag = "相談者_フリガナ,varchar,50"
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(8, 86)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox2.TabIndex = 15
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Tag = "相談者_性別,varchar,10"
        '
        'txt相談者TEL
        '
        Me.txt相談者TEL.Location = New System.Drawing.Point(166, 86)
        Me.txt相談者TEL.Name = "txt相談者TEL"
        Me.txt相談者TEL.Size = New System.Drawing.Size(150, 20)
        Me.txt相談者TEL.TabIndex = 16
        Me.txt相談者TEL.Tag = "相談者_TEL,varchar,18"
        '
        'MyTel3
        '
        Me.MyTel3.Location = New System.Drawing.Point(324, 86)
        Me.MyTel3.Name = "MyTel3"
        Me.MyTel3.Size = New System.Drawing.Size(150, 20)
        Me.MyTel3.TabIndex = 17
        Me.MyTel3.Tag = "相談者_携帯,varchar,18"
        '
        'MyHistoryCombo2
        '
        Me.MyHistoryCombo2.Location = New System.Drawing.Point(482, 86)
        Me.MyHistoryCombo2.Name = "MyHistoryCombo2"
        Me.MyHistoryCombo2.Size = New System.Drawing.Size(150, 20)
        Me.MyHistoryCombo2.TabIndex = 18
        Me.MyHistoryCombo2._Myヒストリ項目名 = "本人との関係"
        Me.MyHistoryCombo2.Tag = "相談者_本人との関係,varchar,50"
        '
        'zip住所
        '
        Me.zip住所.Location = New System.Drawing.Point(640, 86)
        Me.zip住所.Name = "zip住所"
        Me.zip住所.Size = New System.Drawing.Size(150, 20)
        Me.zip住所.TabIndex = 19
        Me.zip住所.Tag = "相談者_郵便番号,varchar,8"
        '
        'hist都道府県
        '
        Me.hist都道府県.Location = New System.Drawing.Point(798, 86)
        Me.hist都道府県.Name = "hist都道府県"
        Me.hist都道府県.Size = New System.Drawing.Size(150, 20)
        Me.hist都道府県.TabIndex = 20
        Me.hist都道府県._Myヒストリ項目名 = "都道府県"
        Me.hist都道府県.Tag = "相談者_都道府県,varchar,20"
        '
        'hist市区町村
        '
        Me.hist市区町村.Location = New System.Drawing.Point(8, 112)
        Me.hist市区町村.Name = "hist市区町村"
        Me.hist市区町村.Size = New System.Drawing.Size(150, 20)
        Me.hist市区町村.TabIndex = 21
        Me.hist市区町村._Myヒストリ項目名 = "市区町村"
        Me.hist市区町村.Tag = "相談者_市区町村,varchar,50"
        '
        'txt住所１
        '
        Me.txt住所１.Location = New System.Drawing.Point(166, 112)
        Me.txt住所１.Name = "txt住所１"
        Me.txt住所１.Size = New System.Drawing.Size(150, 20)
        Me.txt住所１.TabIndex = 22
        Me.txt住所１.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txt住所１.Tag = "相談者_住所,varchar,200"
        '
        'lbl本人
        '
        Me.lbl本人.Location = New System.Drawing.Point(324, 112)
        Me.lbl本人.Name = "lbl本人"
        Me.lbl本人.Size = New System.Drawing.Size(150, 20)
        Me.lbl本人.TabIndex = 23
        Me.lbl本人.Text = "本人"
        '
        'txt本人氏名
        '
        Me.txt本人氏名.Location = New System.Drawing.Point(482, 112)
        Me.txt本人氏名.Name = "txt本人氏名"
        Me.txt本人氏名.Size = New System.Drawing.Size(150, 20)
        Me.txt本人氏名.TabIndex = 24
        Me.txt本人氏名.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txt本人氏名.Tag = "本人_氏名,varchar,50"
        '
        'txt本人氏名フリガナ
        '
        Me.txt本人氏名フリガナ.Location = New System.Drawing.Point(640, 112)
        Me.txt本人氏名フリガナ.Name = "txt本人氏名フリガナ"
        Me.txt本人氏名フリガナ.Size = New System.Drawing.Size(150, 20)
        Me.txt本人氏名フリガナ.TabIndex = 25
        Me.txt本人氏名フリガナ.Tag = "本人_フリガナ,varchar,50"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(798, 112)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 20)
        Me.ComboBox1.TabIndex = 26
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Tag = "本人_性別,varchar,10"
        '
        'date生年月日
        '
        Me.date生年月日.Location = New System.Drawing.Point(8, 138)
        Me.date生年月日.Name = "date生年月日"
        Me.date生年月日.Size = New System.Drawing.Size(150, 20)
        Me.date生年月日.TabIndex = 27
        Me.date生年月日.Tag = "本人_生年月日,datetime"
        '
        'cmb要介護度
        '
        Me.cmb要介護度.Location = New System.Drawing.Point(166, 138)
        Me.cmb要介護度.Name = "cmb要介護度"
        Me.cmb要介護度.Size = New System.Drawing.Size(150, 20)
        Me.cmb要介護度.TabIndex = 28
        Me.cmb要介護度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb要介護度.Tag = "本人_要介護度,varchar,20"
        '
        'MyTel1
        '
        Me.MyTel1.Location = New System.Drawing.Point(324, 138)
        Me.MyTel1.Name = "MyTel1"
        Me.MyTel1.Size = New System.Drawing.Size(150, 20)
        Me.MyTel1.TabIndex = 29
        Me.MyTel1.Tag = "本人_TEL,varchar,18"
        '
        'MyTel2
        '
        Me.MyTel2.Location = New System.Drawing.Point(482, 138)
        Me.MyTel2.Name = "MyTel2"
        Me.MyTel2.Size = New System.Drawing.Size(150, 20)
        Me.MyTel2.TabIndex = 30
        Me.MyTel2.Tag = "本人_携帯,varchar,18"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(640, 138)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(150, 20)
        Me.CheckBox4.TabIndex = 31
        Me.CheckBox4.Text = "申立者と同居"
        Me.CheckBox4.Tag = "申立者と同居,bit"
        '
        'MyYubin1
        '
        Me.MyYubin1.Location = New System.Drawing.Point(798, 138)
        Me.MyYubin1.Name = "MyYubin1"
        Me.MyYubin1.Size = New System.Drawing.Size(150, 20)
        Me.MyYubin1.TabIndex = 32
        Me.MyYubin1.Tag = "本人_郵便番号,varchar,8"
        '
        'MyHistoryCombo4
        '
        Me.MyHistoryCombo4.Location = New System.Drawing.Point(8, 164)
        Me.MyHistoryCombo4.Name = "MyHistoryCombo4"
        Me.MyHistoryCombo4.Size = New System.Drawing.Size(150, 20)
        Me.MyHistoryCombo4.TabIndex = 33
        Me.MyHistoryCombo4._Myヒストリ項目名 = "都道府県"
        Me.MyHistoryCombo4.Tag = "本人_都道府県,varchar,20"
        '
        'MyHistoryCombo1
        '
        Me.MyHistoryCombo1.Location = New System.Drawing.Point(166, 164)
        Me.MyHistoryCombo1.Name = "MyHistoryCombo1"
        Me.MyHistoryCombo1.Size = New System.Drawing.Size(150, 20)
        Me.MyHistoryCombo1.TabIndex = 34
        Me.MyHistoryCombo1._Myヒストリ項目名 = "市区町村"
        Me.MyHistoryCombo1.Tag = "本人_市区町村,varchar,50"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(324, 164)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(150, 20)
        Me.TextBox1.TabIndex = 35
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TextBox1.Tag = "本人_住所,varchar,200"
        '
        'btn利用者基本情報に登録
        '
        Me.btn利用者基本情報に登録.Location = New System.Drawing.Point(482, 164)
        Me.btn利用者基本情報に登録.Name = "btn利用者基本情報に登録"
        Me.btn利用者基本情報に登録.Size = New System.Drawing.Size(150, 20)
        Me.btn利用者基本情報に登録.TabIndex = 36
        Me.btn利用者基本情報に登録.Text = "利用者基本情報に登録"
        '
        'lbl見出し_サービス種類
        '
        Me.lbl見出し_サービス種類.Location = New System.Drawing.Point(8, 374)
        Me.lbl見出し_サービス種類.Name = "lbl見出し_サービス種類"
        Me.lbl見出し_サービス種類.Size = New System.Drawing.Size(150, 20)
        Me.lbl見出し_サービス種類.TabIndex = 37
        Me.lbl見出し_サービス種類.Text = "サービス種類"
        '
        'lbl問合せ区分
        '
        Me.lbl問合せ区分.Location = New System.Drawing.Point(640, 164)
        Me.lbl問合せ区分.Name = "lbl問合せ区分"
        Me.lbl問合せ区分.Size = New System.Drawing.Size(150, 20)
        Me.lbl問合せ区分.TabIndex = 38
        Me.lbl問合せ区分.Text = "問合せ区分"
        '
        'txt問合せ区分
        '
        Me.txt問合せ区分.Location = New System.Drawing.Point(798, 164)
        Me.txt問合せ区分.Name = "txt問合せ区分"
        Me.txt問合せ区分.Size = New System.Drawing.Size(150, 20)
        Me.txt問合せ区分.TabIndex = 39
        Me.txt問合せ区分.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txt問合せ区分.Tag = "問合せ_区分,varchar,50"
        '
        'chk要回答
        '
        Me.chk要回答.Location = New System.Drawing.Point(166, 190)
        Me.chk要回答.Name = "chk要回答"
        Me.chk要回答.Size = New System.Drawing.Size(150, 20)
        Me.chk要回答.TabIndex = 40
        Me.chk要回答.Text = "要回答"
        Me.chk要回答.Tag = "要回答,bit"
        '
        'chk処理済み
        '
        Me.chk処理済み.Location = New System.Drawing.Point(324, 190)
        Me.chk処理済み.Name = "chk処理済み"
        Me.chk処理済み.Size = New System.Drawing.Size(150, 20)
        Me.chk処理済み.TabIndex = 41
        Me.chk処理済み.Text = "処理済み"
        Me.chk処理済み.Tag = "処理済,bit"
        '
        'MyDate1
        '
        Me.MyDate1.Location = New System.Drawing.Point(482, 190)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(150, 20)
        Me.MyDate1.TabIndex = 42
        Me.MyDate1.Tag = "処理済_年月日,datetime"
        '
        'chk非表示
        '
        Me.chk非表示.Location = New System.Drawing.Point(640, 190)
        Me.chk非表示.Name = "chk非表示"
        Me.chk非表示.Size = New System.Drawing.Size(150, 20)
        Me.chk非表示.TabIndex = 43
        Me.chk非表示.Text = "非表示"
        Me.chk非表示.Tag = "非表示,bit"
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(798, 190)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(150, 20)
        Me.btn新規.TabIndex = 44
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(8, 216)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(150, 20)
        Me.btn保存.TabIndex = 45
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(166, 216)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 20)
        Me.btn削除.TabIndex = 46
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(324, 216)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(150, 20)
        Me.btn印刷.TabIndex = 47
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblサービス種類)
        Me.Panel1.Controls.Add(Me.baseサービス種類)
        Me.Panel1.Controls.Add(Me.base居住用_サービス種類)
        Me.Panel1.Location = New System.Drawing.Point(8, 400)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(940, 150)
        Me.Panel1.TabIndex = 48
        '
        'lblサービス種類
        '
        Me.lblサービス種類.Location = New System.Drawing.Point(8, 4)
        Me.lblサービス種類.Name = "lblサービス種類"
        Me.lblサービス種類.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類.TabIndex = 49
        Me.lblサービス種類.Text = "苦情対象サービス"
        '
        'baseサービス種類
        '
        Me.baseサービス種類.Controls.Add(Me.chk種類_11)
        Me.baseサービス種類.Controls.Add(Me.chk種類_12)
        Me.baseサービス種類.Controls.Add(Me.chk種類_13)
        Me.baseサービス種類.Controls.Add(Me.chk種類_14)
        Me.baseサービス種類.Controls.Add(Me.chk種類_15)
        Me.baseサービス種類.Controls.Add(Me.chk種類_16)
        Me.baseサービス種類.Controls.Add(Me.chk種類_17)
        Me.baseサービス種類.Controls.Add(Me.chk種類_21)
        Me.baseサービス種類.Controls.Add(Me.chk種類_22)
        Me.baseサービス種類.Controls.Add(Me.chk種類_31)
        Me.baseサービス種類.Controls.Add(Me.chk種類_32)
        Me.baseサービス種類.Controls.Add(Me.chk種類_33)
        Me.baseサービス種類.Controls.Add(Me.chk種類_51)
        Me.baseサービス種類.Controls.Add(Me.chk種類_52)
        Me.baseサービス種類.Controls.Add(Me.chk種類_71)
        Me.baseサービス種類.Controls.Add(Me.chk種類_72)
        Me.baseサービス種類.Controls.Add(Me.chk種類_73)
        Me.baseサービス種類.Location = New System.Drawing.Point(166, 4)
        Me.baseサービス種類.Name = "baseサービス種類"
        Me.baseサービス種類.Size = New System.Drawing.Size(640, 145)
        Me.baseサービス種類.TabIndex = 50
        '
        'base居住用_サービス種類
        '
        Me.base居住用_サービス種類.Controls.Add(Me.cmb苦情対象サービス種類)
        Me.base居住用_サービス種類.Location = New System.Drawing.Point(324, 4)
        Me.base居住用_サービス種類.Name = "base居住用_サービス種類"
        Me.base居住用_サービス種類.Size = New System.Drawing.Size(600, 145)
        Me.base居住用_サービス種類.TabIndex = 51
        '
        'chk種類_11
        '
        Me.chk種類_11.Location = New System.Drawing.Point(8, 16)
        Me.chk種類_11.Name = "chk種類_11"
        Me.chk種類_11.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_11.TabIndex = 52
        Me.chk種類_11.Text = "訪問介護"
        Me.chk種類_11.Tag = "種類_11,bit"
        '
        'chk種類_12
        '
        Me.chk種類_12.Location = New System.Drawing.Point(166, 16)
        Me.chk種類_12.Name = "chk種類_12"
        Me.chk種類_12.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_12.TabIndex = 53
        Me.chk種類_12.Text = "訪問入浴"
        Me.chk種類_12.Tag = "種類_12,bit"
        '
        'chk種類_13
        '
        Me.chk種類_13.Location = New System.Drawing.Point(324, 16)
        Me.chk種類_13.Name = "chk種類_13"
        Me.chk種類_13.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_13.TabIndex = 54
        Me.chk種類_13.Text = "訪問看護"
        Me.chk種類_13.Tag = "種類_13,bit"
        '
        'chk種類_14
        '
        Me.chk種類_14.Location = New System.Drawing.Point(482, 16)
        Me.chk種類_14.Name = "chk種類_14"
        Me.chk種類_14.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_14.TabIndex = 55
        Me.chk種類_14.Text = "訪問リハ"
        Me.chk種類_14.Tag = "種類_14,bit"
        '
        'chk種類_15
        '
        Me.chk種類_15.Location = New System.Drawing.Point(8, 42)
        Me.chk種類_15.Name = "chk種類_15"
        Me.chk種類_15.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_15.TabIndex = 56
        Me.chk種類_15.Text = "通所介護"
        Me.chk種類_15.Tag = "種類_15,bit"
        '
        'chk種類_16
        '
        Me.chk種類_16.Location = New System.Drawing.Point(166, 42)
        Me.chk種類_16.Name = "chk種類_16"
        Me.chk種類_16.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_16.TabIndex = 57
        Me.chk種類_16.Text = "通所リハ"
        Me.chk種類_16.Tag = "種類_16,bit"
        '
        'chk種類_17
        '
        Me.chk種類_17.Location = New System.Drawing.Point(324, 42)
        Me.chk種類_17.Name = "chk種類_17"
        Me.chk種類_17.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_17.TabIndex = 58
        Me.chk種類_17.Text = "福祉用具貸与"
        Me.chk種類_17.Tag = "種類_17,bit"
        '
        'chk種類_21
        '
        Me.chk種類_21.Location = New System.Drawing.Point(482, 42)
        Me.chk種類_21.Name = "chk種類_21"
        Me.chk種類_21.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_21.TabIndex = 59
        Me.chk種類_21.Text = "短期入所生活"
        Me.chk種類_21.Tag = "種類_21,bit"
        '
        'chk種類_22
        '
        Me.chk種類_22.Location = New System.Drawing.Point(8, 68)
        Me.chk種類_22.Name = "chk種類_22"
        Me.chk種類_22.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_22.TabIndex = 60
        Me.chk種類_22.Text = "短期入所療養"
        Me.chk種類_22.Tag = "種類_22,bit"
        '
        'chk種類_31
        '
        Me.chk種類_31.Location = New System.Drawing.Point(166, 68)
        Me.chk種類_31.Name = "chk種類_31"
        Me.chk種類_31.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_31.TabIndex = 61
        Me.chk種類_31.Text = "居宅療養管理指導"
        Me.chk種類_31.Tag = "種類_31,bit"
        '
        'chk種類_32
        '
        Me.chk種類_32.Location = New System.Drawing.Point(324, 68)
        Me.chk種類_32.Name = "chk種類_32"
        Me.chk種類_32.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_32.TabIndex = 62
        Me.chk種類_32.Text = "認知症対応型共同生活"
        Me.chk種類_32.Tag = "種類_32,bit"
        '
        'chk種類_33
        '
        Me.chk種類_33.Location = New System.Drawing.Point(482, 68)
        Me.chk種類_33.Name = "chk種類_33"
        Me.chk種類_33.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_33.TabIndex = 63
        Me.chk種類_33.Text = "特定施設"
        Me.chk種類_33.Tag = "種類_33,bit"
        '
        'chk種類_51
        '
        Me.chk種類_51.Location = New System.Drawing.Point(8, 94)
        Me.chk種類_51.Name = "chk種類_51"
        Me.chk種類_51.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_51.TabIndex = 64
        Me.chk種類_51.Text = "介護老人福祉施設"
        Me.chk種類_51.Tag = "種類_51,bit"
        '
        'chk種類_52
        '
        Me.chk種類_52.Location = New System.Drawing.Point(166, 94)
        Me.chk種類_52.Name = "chk種類_52"
        Me.chk種類_52.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_52.TabIndex = 65
        Me.chk種類_52.Text = "介護老人保健施設"
        Me.chk種類_52.Tag = "種類_52,bit"
        '
        'chk種類_71
        '
        Me.chk種類_71.Location = New System.Drawing.Point(324, 94)
        Me.chk種類_71.Name = "chk種類_71"
        Me.chk種類_71.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_71.TabIndex = 66
        Me.chk種類_71.Text = "夜間対応型訪問介護"
        Me.chk種類_71.Tag = "種類_71,bit"
        '
        'chk種類_72
        '
        Me.chk種類_72.Location = New System.Drawing.Point(482, 94)
        Me.chk種類_72.Name = "chk種類_72"
        Me.chk種類_72.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_72.TabIndex = 67
        Me.chk種類_72.Text = "認知症対応型通所介護"
        Me.chk種類_72.Tag = "種類_72,bit"
        '
        'chk種類_73
        '
        Me.chk種類_73.Location = New System.Drawing.Point(8, 120)
        Me.chk種類_73.Name = "chk種類_73"
        Me.chk種類_73.Size = New System.Drawing.Size(150, 20)
        Me.chk種類_73.TabIndex = 68
        Me.chk種類_73.Text = "小規模多機能型居宅介護"
        Me.chk種類_73.Tag = "種類_73,bit"
        '
        'cmb苦情対象サービス種類
        '
        Me.cmb苦情対象サービス種類.Location = New System.Drawing.Point(8, 16)
        Me.cmb苦情対象サービス種類.Name = "cmb苦情対象サービス種類"
        Me.cmb苦情対象サービス種類.Size = New System.Drawing.Size(150, 20)
        Me.cmb苦情対象サービス種類.TabIndex = 69
        Me.cmb苦情対象サービス種類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb苦情対象サービス種類.Tag = "苦情対象サービス種類,varchar,10"
        '
        'txt問合せ_内容
        '
        Me.txt問合せ_内容.Location = New System.Drawing.Point(8, 554)
        Me.txt問合せ_内容.Name = "txt問合せ_内容"
        Me.txt問合せ_内容.Size = New System.Drawing.Size(940, 72)
        Me.txt問合せ_内容.TabIndex = 70
        Me.txt問合せ_内容.Multiline = True
        Me.txt問合せ_内容.ImeMode = System.Windows.Forms.ImeMode.On
        Me.txt問合せ_内容.Tag = "問合せ_内容,varchar,4000"
        '
        'f施設利用管理_問い合わせ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 700)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lst問合せ)
        Me.Controls.Add(Me.chk全表示)
        Me.Controls.Add(Me.lbl見出し_サービス種類)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.lbl受付)
        Me.Controls.Add(Me.MyDate2)
        Me.Controls.Add(Me.MyTime2)
        Me.Controls.Add(Me.lbl受付担当)
        Me.Controls.Add(Me.cmb受付担当)
        Me.Controls.Add(Me.radio連絡区分_電話)
        Me.Controls.Add(Me.radio連絡区分_来所)
        Me.Controls.Add(Me.radio連絡区分_その他)
        Me.Controls.Add(Me.lbl相談者)
        Me.Controls.Add(Me.txt相談者氏名)
        Me.Controls.Add(Me.txt相談者フリガナ)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.txt相談者TEL)
        Me.Controls.Add(Me.MyTel3)
        Me.Controls.Add(Me.MyHistoryCombo2)
        Me.Controls.Add(Me.zip住所)
        Me.Controls.Add(Me.hist都道府県)
        Me.Controls.Add(Me.hist市区町村)
        Me.Controls.Add(Me.txt住所１)
        Me.Controls.Add(Me.lbl本人)
        Me.Controls.Add(Me.txt本人氏名)
        Me.Controls.Add(Me.txt本人氏名フリガナ)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.date生年月日)
        Me.Controls.Add(Me.cmb要介護度)
        Me.Controls.Add(Me.MyTel1)
        Me.Controls.Add(Me.MyTel2)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.MyYubin1)
        Me.Controls.Add(Me.MyHistoryCombo4)
        Me.Controls.Add(Me.MyHistoryCombo1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.btn利用者基本情報に登録)
        Me.Controls.Add(Me.lbl問合せ区分)
        Me.Controls.Add(Me.txt問合せ区分)
        Me.Controls.Add(Me.chk要回答)
        Me.Controls.Add(Me.chk処理済み)
        Me.Controls.Add(Me.MyDate1)
        Me.Controls.Add(Me.chk非表示)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txt問合せ_内容)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f施設利用管理_問い合わせ"
        Me.Text = "問い合わせ・苦情受付"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lst問合せ As FirstCareV5.MyGradSelectList
    Friend WithEvents chk全表示 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl受付 As System.Windows.Forms.Label
    Friend WithEvents MyDate2 As FirstCareV5.MyDate
    Friend WithEvents MyTime2 As FirstCareV5.MyTime
    Friend WithEvents lbl受付担当 As System.Windows.Forms.Label
    Friend WithEvents cmb受付担当 As System.Windows.Forms.ComboBox
    Friend WithEvents radio連絡区分_電話 As System.Windows.Forms.RadioButton
    Friend WithEvents radio連絡区分_来所 As System.Windows.Forms.RadioButton
    Friend WithEvents radio連絡区分_その他 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl相談者 As System.Windows.Forms.Label
    Friend WithEvents txt相談者氏名 As System.Windows.Forms.TextBox
    Friend WithEvents txt相談者フリガナ As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents txt相談者TEL As FirstCareV5.MyTel
    Friend WithEvents MyTel3 As FirstCareV5.MyTel
    Friend WithEvents MyHistoryCombo2 As FirstCareV5.MyHistoryCombo
    Friend WithEvents zip住所 As FirstCareV5.MyYubin
    Friend WithEvents hist都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents hist市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents txt住所１ As System.Windows.Forms.TextBox
    Friend WithEvents lbl本人 As System.Windows.Forms.Label
    Friend WithEvents txt本人氏名 As System.Windows.Forms.TextBox
    Friend WithEvents txt本人氏名フリガナ As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents date生年月日 As FirstCareV5.MyDate
    Friend WithEvents cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents MyTel1 As FirstCareV5.MyTel
    Friend WithEvents MyTel2 As FirstCareV5.MyTel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents MyYubin1 As FirstCareV5.MyYubin
    Friend WithEvents MyHistoryCombo4 As FirstCareV5.MyHistoryCombo
    Friend WithEvents MyHistoryCombo1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btn利用者基本情報に登録 As System.Windows.Forms.Button
    Friend WithEvents lbl見出し_サービス種類 As System.Windows.Forms.Label
    Friend WithEvents lbl問合せ区分 As System.Windows.Forms.Label
    Friend WithEvents txt問合せ区分 As System.Windows.Forms.TextBox
    Friend WithEvents chk要回答 As System.Windows.Forms.CheckBox
    Friend WithEvents chk処理済み As System.Windows.Forms.CheckBox
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents chk非表示 As System.Windows.Forms.CheckBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblサービス種類 As System.Windows.Forms.Label
    Friend WithEvents baseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents base居住用_サービス種類 As System.Windows.Forms.Panel
    Friend WithEvents chk種類_11 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_12 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_13 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_14 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_15 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_16 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_17 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_21 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_22 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_31 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_32 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_33 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_51 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_52 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_71 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_72 As System.Windows.Forms.CheckBox
    Friend WithEvents chk種類_73 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb苦情対象サービス種類 As System.Windows.Forms.ComboBox
    Friend WithEvents txt問合せ_内容 As System.Windows.Forms.TextBox
End Class
