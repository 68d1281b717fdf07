<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用者_医療保険_被保画面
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
        Me.lst被保険者証 = New FirstCareV5.MyGradSelectList()
        Me.grp保険種類 = New System.Windows.Forms.GroupBox()
        Me.rdo社保 = New System.Windows.Forms.RadioButton()
        Me.rdo国保 = New System.Windows.Forms.RadioButton()
        Me.rdo後期 = New System.Windows.Forms.RadioButton()
        Me.rdo退職者 = New System.Windows.Forms.RadioButton()
        Me.grp本人_家族 = New System.Windows.Forms.GroupBox()
        Me.rdo本人 = New System.Windows.Forms.RadioButton()
        Me.rdo家族 = New System.Windows.Forms.RadioButton()
        Me.rdo６歳 = New System.Windows.Forms.RadioButton()
        Me.rdo高齢一 = New System.Windows.Forms.RadioButton()
        Me.rdo高齢７ = New System.Windows.Forms.RadioButton()
        Me.grp証 = New System.Windows.Forms.GroupBox()
        Me.txt保険者番号 = New System.Windows.Forms.TextBox()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.txt保険者名 = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt記号_番号 = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt枝番 = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt給付割合 = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.date交付年月日 = New FirstCareV5.MyDate()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.date資格取得年月日 = New FirstCareV5.MyDate()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.date有効期限 = New FirstCareV5.MyDate()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.grp有効期間 = New System.Windows.Forms.GroupBox()
        Me.date有効期間_開始 = New FirstCareV5.MyDate()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.date有効期間_終了 = New FirstCareV5.MyDate()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.grp住所 = New System.Windows.Forms.GroupBox()
        Me.zip住所 = New FirstCareV5.MyYubin()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.hist都道府県 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.hist市区町村 = New FirstCareV5.MyHistoryCombo()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.txt住所１ = New System.Windows.Forms.TextBox()
        Me.lbl_14 = New System.Windows.Forms.Label()
        Me.txt住所2 = New System.Windows.Forms.TextBox()
        Me.lbl_15 = New System.Windows.Forms.Label()
        Me.grp負担金減免 = New System.Windows.Forms.GroupBox()
        Me.rdo減免なし = New System.Windows.Forms.RadioButton()
        Me.rdo減免あり = New System.Windows.Forms.RadioButton()
        Me.pnl負担金減免_割合or金額 = New System.Windows.Forms.Panel()
        Me.txt減免金額割合 = New System.Windows.Forms.TextBox()
        Me.rdo減免_割 = New System.Windows.Forms.RadioButton()
        Me.rdo減免_円 = New System.Windows.Forms.RadioButton()
        Me.pnl負担金減免_免除or支払猶予 = New System.Windows.Forms.Panel()
        Me.rdo減免_免除 = New System.Windows.Forms.RadioButton()
        Me.rdo減免_支払猶予 = New System.Windows.Forms.RadioButton()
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
        'lst被保険者証
        '
        Me.lst被保険者証.Location = New System.Drawing.Point(0, 0)
        Me.lst被保険者証.Size = New System.Drawing.Size(975, 115)
        Me.lst被保険者証.Name = "lst被保険者証"
        Me.pnl一覧.Controls.Add(Me.lst被保険者証)
        '
        'grp保険種類
        '
        Me.grp保険種類.Location = New System.Drawing.Point(10, 166)
        Me.grp保険種類.Size = New System.Drawing.Size(480, 50)
        Me.grp保険種類.Name = "grp保険種類"
        Me.grp保険種類.Text = "保険種類"
        Me.Controls.Add(Me.grp保険種類)
        '
        'rdo社保
        '
        Me.rdo社保.Location = New System.Drawing.Point(10, 22)
        Me.rdo社保.Size = New System.Drawing.Size(70, 23)
        Me.rdo社保.Name = "rdo社保"
        Me.rdo社保.Tag = "保険種類,varchar,10,社保"
        Me.rdo社保.Text = "社保"
        Me.rdo社保.UseVisualStyleBackColor = True
        Me.grp保険種類.Controls.Add(Me.rdo社保)
        '
        'rdo国保
        '
        Me.rdo国保.Location = New System.Drawing.Point(90, 22)
        Me.rdo国保.Size = New System.Drawing.Size(70, 23)
        Me.rdo国保.Name = "rdo国保"
        Me.rdo国保.Tag = "保険種類,varchar,10,国保"
        Me.rdo国保.Text = "国保"
        Me.rdo国保.UseVisualStyleBackColor = True
        Me.grp保険種類.Controls.Add(Me.rdo国保)
        '
        'rdo後期
        '
        Me.rdo後期.Location = New System.Drawing.Point(170, 22)
        Me.rdo後期.Size = New System.Drawing.Size(90, 23)
        Me.rdo後期.Name = "rdo後期"
        Me.rdo後期.Tag = "保険種類,varchar,10,後期"
        Me.rdo後期.Text = "後期高齢"
        Me.rdo後期.UseVisualStyleBackColor = True
        Me.grp保険種類.Controls.Add(Me.rdo後期)
        '
        'rdo退職者
        '
        Me.rdo退職者.Location = New System.Drawing.Point(270, 22)
        Me.rdo退職者.Size = New System.Drawing.Size(80, 23)
        Me.rdo退職者.Name = "rdo退職者"
        Me.rdo退職者.Tag = "保険種類,varchar,10,退職者"
        Me.rdo退職者.Text = "退職者"
        Me.rdo退職者.UseVisualStyleBackColor = True
        Me.grp保険種類.Controls.Add(Me.rdo退職者)
        '
        'grp本人_家族
        '
        Me.grp本人_家族.Location = New System.Drawing.Point(500, 166)
        Me.grp本人_家族.Size = New System.Drawing.Size(490, 50)
        Me.grp本人_家族.Name = "grp本人_家族"
        Me.grp本人_家族.Text = "本人・家族"
        Me.Controls.Add(Me.grp本人_家族)
        '
        'rdo本人
        '
        Me.rdo本人.Location = New System.Drawing.Point(10, 22)
        Me.rdo本人.Size = New System.Drawing.Size(60, 23)
        Me.rdo本人.Name = "rdo本人"
        Me.rdo本人.Tag = "本人_家族,varchar,10,本人"
        Me.rdo本人.Text = "本人"
        Me.rdo本人.UseVisualStyleBackColor = True
        Me.grp本人_家族.Controls.Add(Me.rdo本人)
        '
        'rdo家族
        '
        Me.rdo家族.Location = New System.Drawing.Point(80, 22)
        Me.rdo家族.Size = New System.Drawing.Size(60, 23)
        Me.rdo家族.Name = "rdo家族"
        Me.rdo家族.Tag = "本人_家族,varchar,10,家族"
        Me.rdo家族.Text = "家族"
        Me.rdo家族.UseVisualStyleBackColor = True
        Me.grp本人_家族.Controls.Add(Me.rdo家族)
        '
        'rdo６歳
        '
        Me.rdo６歳.Location = New System.Drawing.Point(150, 22)
        Me.rdo６歳.Size = New System.Drawing.Size(60, 23)
        Me.rdo６歳.Name = "rdo６歳"
        Me.rdo６歳.Tag = "本人_家族,varchar,10,６歳"
        Me.rdo６歳.Text = "６歳"
        Me.rdo６歳.UseVisualStyleBackColor = True
        Me.grp本人_家族.Controls.Add(Me.rdo６歳)
        '
        'rdo高齢一
        '
        Me.rdo高齢一.Location = New System.Drawing.Point(220, 22)
        Me.rdo高齢一.Size = New System.Drawing.Size(90, 23)
        Me.rdo高齢一.Name = "rdo高齢一"
        Me.rdo高齢一.Tag = "本人_家族,varchar,10,高齢"
        Me.rdo高齢一.Text = "高齢一般"
        Me.rdo高齢一.UseVisualStyleBackColor = True
        Me.grp本人_家族.Controls.Add(Me.rdo高齢一)
        '
        'rdo高齢７
        '
        Me.rdo高齢７.Location = New System.Drawing.Point(320, 22)
        Me.rdo高齢７.Size = New System.Drawing.Size(90, 23)
        Me.rdo高齢７.Name = "rdo高齢７"
        Me.rdo高齢７.Tag = "本人_家族,varchar,10,高齢７"
        Me.rdo高齢７.Text = "高齢７割"
        Me.rdo高齢７.UseVisualStyleBackColor = True
        Me.grp本人_家族.Controls.Add(Me.rdo高齢７)
        '
        'grp証
        '
        Me.grp証.Location = New System.Drawing.Point(10, 220)
        Me.grp証.Size = New System.Drawing.Size(980, 110)
        Me.grp証.Name = "grp証"
        Me.grp証.Text = "被保険者証"
        Me.Controls.Add(Me.grp証)
        Me.lbl_1.AutoSize = True
        Me.lbl_1.Location = New System.Drawing.Point(10, 26)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Text = "保険者番号"
        Me.grp証.Controls.Add(Me.lbl_1)
        '
        'txt保険者番号
        '
        Me.txt保険者番号.Location = New System.Drawing.Point(120, 22)
        Me.txt保険者番号.Size = New System.Drawing.Size(100, 23)
        Me.txt保険者番号.Name = "txt保険者番号"
        Me.txt保険者番号.Tag = "保険者番号,varchar,8"
        Me.txt保険者番号.MaxLength = 8
        Me.grp証.Controls.Add(Me.txt保険者番号)
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Location = New System.Drawing.Point(230, 26)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Text = "保険者名"
        Me.grp証.Controls.Add(Me.lbl_2)
        '
        'txt保険者名
        '
        Me.txt保険者名.Location = New System.Drawing.Point(340, 22)
        Me.txt保険者名.Size = New System.Drawing.Size(300, 23)
        Me.txt保険者名.Name = "txt保険者名"
        Me.txt保険者名.Tag = "保険者名,varchar,50"
        Me.grp証.Controls.Add(Me.txt保険者名)
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Location = New System.Drawing.Point(650, 26)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Text = "記号・番号"
        Me.grp証.Controls.Add(Me.lbl_3)
        '
        'txt記号_番号
        '
        Me.txt記号_番号.Location = New System.Drawing.Point(760, 22)
        Me.txt記号_番号.Size = New System.Drawing.Size(200, 23)
        Me.txt記号_番号.Name = "txt記号_番号"
        Me.txt記号_番号.Tag = "記号_番号,varchar,40"
        Me.grp証.Controls.Add(Me.txt記号_番号)
        Me.lbl_4.AutoSize = True
        Me.lbl_4.Location = New System.Drawing.Point(10, 57)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Text = "枝番"
        Me.grp証.Controls.Add(Me.lbl_4)
        '
        'txt枝番
        '
        Me.txt枝番.Location = New System.Drawing.Point(120, 53)
        Me.txt枝番.Size = New System.Drawing.Size(40, 23)
        Me.txt枝番.Name = "txt枝番"
        Me.txt枝番.Tag = "枝番,varchar,2"
        Me.grp証.Controls.Add(Me.txt枝番)
        Me.lbl_5.AutoSize = True
        Me.lbl_5.Location = New System.Drawing.Point(170, 57)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Text = "給付割合"
        Me.grp証.Controls.Add(Me.lbl_5)
        '
        'txt給付割合
        '
        Me.txt給付割合.Location = New System.Drawing.Point(280, 53)
        Me.txt給付割合.Size = New System.Drawing.Size(40, 23)
        Me.txt給付割合.Name = "txt給付割合"
        Me.txt給付割合.Tag = "給付割合,int"
        Me.grp証.Controls.Add(Me.txt給付割合)
        Me.lbl_6.AutoSize = True
        Me.lbl_6.Location = New System.Drawing.Point(330, 57)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Text = "交付年月日"
        Me.grp証.Controls.Add(Me.lbl_6)
        '
        'date交付年月日
        '
        Me.date交付年月日.Location = New System.Drawing.Point(440, 53)
        Me.date交付年月日.Size = New System.Drawing.Size(130, 22)
        Me.date交付年月日.Name = "date交付年月日"
        Me.date交付年月日.Tag = "交付年月日,datetime"
        Me.grp証.Controls.Add(Me.date交付年月日)
        Me.lbl_7.AutoSize = True
        Me.lbl_7.Location = New System.Drawing.Point(580, 57)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Text = "資格取得年月日"
        Me.grp証.Controls.Add(Me.lbl_7)
        '
        'date資格取得年月日
        '
        Me.date資格取得年月日.Location = New System.Drawing.Point(690, 53)
        Me.date資格取得年月日.Size = New System.Drawing.Size(130, 22)
        Me.date資格取得年月日.Name = "date資格取得年月日"
        Me.date資格取得年月日.Tag = "資格取得年月日,datetime"
        Me.grp証.Controls.Add(Me.date資格取得年月日)
        Me.lbl_8.AutoSize = True
        Me.lbl_8.Location = New System.Drawing.Point(10, 88)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Text = "有効期限"
        Me.grp証.Controls.Add(Me.lbl_8)
        '
        'date有効期限
        '
        Me.date有効期限.Location = New System.Drawing.Point(120, 84)
        Me.date有効期限.Size = New System.Drawing.Size(130, 22)
        Me.date有効期限.Name = "date有効期限"
        Me.date有効期限.Tag = "有効期限,datetime"
        Me.grp証.Controls.Add(Me.date有効期限)
        '
        'grp有効期間
        '
        Me.grp有効期間.Location = New System.Drawing.Point(10, 334)
        Me.grp有効期間.Size = New System.Drawing.Size(980, 50)
        Me.grp有効期間.Name = "grp有効期間"
        Me.grp有効期間.Text = "有効期間"
        Me.Controls.Add(Me.grp有効期間)
        Me.lbl_9.AutoSize = True
        Me.lbl_9.Location = New System.Drawing.Point(10, 26)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Text = "開始"
        Me.grp有効期間.Controls.Add(Me.lbl_9)
        '
        'date有効期間_開始
        '
        Me.date有効期間_開始.Location = New System.Drawing.Point(120, 22)
        Me.date有効期間_開始.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_開始.Name = "date有効期間_開始"
        Me.date有効期間_開始.Tag = "有効期間_開始,datetime"
        Me.grp有効期間.Controls.Add(Me.date有効期間_開始)
        Me.lbl_10.AutoSize = True
        Me.lbl_10.Location = New System.Drawing.Point(260, 26)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Text = "終了"
        Me.grp有効期間.Controls.Add(Me.lbl_10)
        '
        'date有効期間_終了
        '
        Me.date有効期間_終了.Location = New System.Drawing.Point(370, 22)
        Me.date有効期間_終了.Size = New System.Drawing.Size(130, 22)
        Me.date有効期間_終了.Name = "date有効期間_終了"
        Me.date有効期間_終了.Tag = "有効期間_終了,datetime"
        Me.grp有効期間.Controls.Add(Me.date有効期間_終了)
        '
        'grp住所
        '
        Me.grp住所.Location = New System.Drawing.Point(10, 388)
        Me.grp住所.Size = New System.Drawing.Size(980, 80)
        Me.grp住所.Name = "grp住所"
        Me.grp住所.Text = "住所"
        Me.Controls.Add(Me.grp住所)
        Me.lbl_11.AutoSize = True
        Me.lbl_11.Location = New System.Drawing.Point(10, 26)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Text = "郵便番号"
        Me.grp住所.Controls.Add(Me.lbl_11)
        '
        'zip住所
        '
        Me.zip住所.Location = New System.Drawing.Point(120, 22)
        Me.zip住所.Size = New System.Drawing.Size(100, 22)
        Me.zip住所.Name = "zip住所"
        Me.zip住所.Tag = "住所_郵便番号,varchar,8"
        Me.grp住所.Controls.Add(Me.zip住所)
        Me.lbl_12.AutoSize = True
        Me.lbl_12.Location = New System.Drawing.Point(230, 26)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Text = "都道府県"
        Me.grp住所.Controls.Add(Me.lbl_12)
        '
        'hist都道府県
        '
        Me.hist都道府県.Location = New System.Drawing.Point(340, 22)
        Me.hist都道府県.Size = New System.Drawing.Size(120, 22)
        Me.hist都道府県.Name = "hist都道府県"
        Me.hist都道府県.Tag = "住所_都道府県,varchar,10"
        Me.grp住所.Controls.Add(Me.hist都道府県)
        Me.lbl_13.AutoSize = True
        Me.lbl_13.Location = New System.Drawing.Point(470, 26)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Text = "市区町村"
        Me.grp住所.Controls.Add(Me.lbl_13)
        '
        'hist市区町村
        '
        Me.hist市区町村.Location = New System.Drawing.Point(580, 22)
        Me.hist市区町村.Size = New System.Drawing.Size(200, 22)
        Me.hist市区町村.Name = "hist市区町村"
        Me.hist市区町村.Tag = "住所_市区町村,varchar,30"
        Me.grp住所.Controls.Add(Me.hist市区町村)
        Me.lbl_14.AutoSize = True
        Me.lbl_14.Location = New System.Drawing.Point(10, 56)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.Text = "番地"
        Me.grp住所.Controls.Add(Me.lbl_14)
        '
        'txt住所１
        '
        Me.txt住所１.Location = New System.Drawing.Point(120, 52)
        Me.txt住所１.Size = New System.Drawing.Size(340, 23)
        Me.txt住所１.Name = "txt住所１"
        Me.txt住所１.Tag = "住所_その他,varchar,50"
        Me.grp住所.Controls.Add(Me.txt住所１)
        Me.lbl_15.AutoSize = True
        Me.lbl_15.Location = New System.Drawing.Point(470, 56)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.Text = "建物"
        Me.grp住所.Controls.Add(Me.lbl_15)
        '
        'txt住所2
        '
        Me.txt住所2.Location = New System.Drawing.Point(580, 52)
        Me.txt住所2.Size = New System.Drawing.Size(340, 23)
        Me.txt住所2.Name = "txt住所2"
        Me.txt住所2.Tag = "住所_その他2,varchar,50"
        Me.grp住所.Controls.Add(Me.txt住所2)
        '
        'grp負担金減免
        '
        Me.grp負担金減免.Location = New System.Drawing.Point(10, 472)
        Me.grp負担金減免.Size = New System.Drawing.Size(980, 80)
        Me.grp負担金減免.Name = "grp負担金減免"
        Me.grp負担金減免.Text = "一部負担金の減免"
        Me.Controls.Add(Me.grp負担金減免)
        '
        'rdo減免なし
        '
        Me.rdo減免なし.Location = New System.Drawing.Point(10, 20)
        Me.rdo減免なし.Size = New System.Drawing.Size(90, 23)
        Me.rdo減免なし.Name = "rdo減免なし"
        Me.rdo減免なし.Tag = "減免_有無,varchar,10,減免なし"
        Me.rdo減免なし.Text = "減免なし"
        Me.rdo減免なし.UseVisualStyleBackColor = True
        Me.grp負担金減免.Controls.Add(Me.rdo減免なし)
        '
        'rdo減免あり
        '
        Me.rdo減免あり.Location = New System.Drawing.Point(10, 48)
        Me.rdo減免あり.Size = New System.Drawing.Size(90, 23)
        Me.rdo減免あり.Name = "rdo減免あり"
        Me.rdo減免あり.Tag = "減免_有無,varchar,10,減額"
        Me.rdo減免あり.Text = "減額"
        Me.rdo減免あり.UseVisualStyleBackColor = True
        Me.grp負担金減免.Controls.Add(Me.rdo減免あり)
        '
        'pnl負担金減免_割合or金額
        '
        Me.pnl負担金減免_割合or金額.Location = New System.Drawing.Point(110, 40)
        Me.pnl負担金減免_割合or金額.Size = New System.Drawing.Size(280, 30)
        Me.pnl負担金減免_割合or金額.Name = "pnl負担金減免_割合or金額"
        Me.grp負担金減免.Controls.Add(Me.pnl負担金減免_割合or金額)
        '
        'txt減免金額割合
        '
        Me.txt減免金額割合.Location = New System.Drawing.Point(0, 4)
        Me.txt減免金額割合.Size = New System.Drawing.Size(80, 23)
        Me.txt減免金額割合.Name = "txt減免金額割合"
        Me.txt減免金額割合.Tag = "減免_金額or割合,int"
        Me.pnl負担金減免_割合or金額.Controls.Add(Me.txt減免金額割合)
        '
        'rdo減免_割
        '
        Me.rdo減免_割.Location = New System.Drawing.Point(90, 4)
        Me.rdo減免_割.Size = New System.Drawing.Size(50, 23)
        Me.rdo減免_割.Name = "rdo減免_割"
        Me.rdo減免_割.Tag = "減免_割or円,varchar,2,割"
        Me.rdo減免_割.Text = "割"
        Me.rdo減免_割.UseVisualStyleBackColor = True
        Me.pnl負担金減免_割合or金額.Controls.Add(Me.rdo減免_割)
        '
        'rdo減免_円
        '
        Me.rdo減免_円.Location = New System.Drawing.Point(145, 4)
        Me.rdo減免_円.Size = New System.Drawing.Size(50, 23)
        Me.rdo減免_円.Name = "rdo減免_円"
        Me.rdo減免_円.Tag = "減免_割or円,varchar,2,円"
        Me.rdo減免_円.Text = "円"
        Me.rdo減免_円.UseVisualStyleBackColor = True
        Me.pnl負担金減免_割合or金額.Controls.Add(Me.rdo減免_円)
        '
        'pnl負担金減免_免除or支払猶予
        '
        Me.pnl負担金減免_免除or支払猶予.Location = New System.Drawing.Point(400, 40)
        Me.pnl負担金減免_免除or支払猶予.Size = New System.Drawing.Size(280, 30)
        Me.pnl負担金減免_免除or支払猶予.Name = "pnl負担金減免_免除or支払猶予"
        Me.grp負担金減免.Controls.Add(Me.pnl負担金減免_免除or支払猶予)
        '
        'rdo減免_免除
        '
        Me.rdo減免_免除.Location = New System.Drawing.Point(0, 4)
        Me.rdo減免_免除.Size = New System.Drawing.Size(70, 23)
        Me.rdo減免_免除.Name = "rdo減免_免除"
        Me.rdo減免_免除.Tag = "減免_免除or猶予,varchar,10,免除"
        Me.rdo減免_免除.Text = "免除"
        Me.rdo減免_免除.UseVisualStyleBackColor = True
        Me.pnl負担金減免_免除or支払猶予.Controls.Add(Me.rdo減免_免除)
        '
        'rdo減免_支払猶予
        '
        Me.rdo減免_支払猶予.Location = New System.Drawing.Point(80, 4)
        Me.rdo減免_支払猶予.Size = New System.Drawing.Size(90, 23)
        Me.rdo減免_支払猶予.Name = "rdo減免_支払猶予"
        Me.rdo減免_支払猶予.Tag = "減免_免除or猶予,varchar,10,支払猶予"
        Me.rdo減免_支払猶予.Text = "支払猶予"
        Me.rdo減免_支払猶予.UseVisualStyleBackColor = True
        Me.pnl負担金減免_免除or支払猶予.Controls.Add(Me.rdo減免_支払猶予)
        '
        'f利用者_医療保険_被保画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "f利用者_医療保険_被保画面"
        Me.Text = "医療保険 被保険者証"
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
    Friend WithEvents lst被保険者証 As FirstCareV5.MyGradSelectList
    Friend WithEvents grp保険種類 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo社保 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo国保 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo後期 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo退職者 As System.Windows.Forms.RadioButton
    Friend WithEvents grp本人_家族 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo本人 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo家族 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo６歳 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo高齢一 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo高齢７ As System.Windows.Forms.RadioButton
    Friend WithEvents grp証 As System.Windows.Forms.GroupBox
    Friend WithEvents txt保険者番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents txt保険者名 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt記号_番号 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt枝番 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt給付割合 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents date交付年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents date資格取得年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents date有効期限 As FirstCareV5.MyDate
    Friend WithEvents lbl_8 As System.Windows.Forms.Label
    Friend WithEvents grp有効期間 As System.Windows.Forms.GroupBox
    Friend WithEvents date有効期間_開始 As FirstCareV5.MyDate
    Friend WithEvents lbl_9 As System.Windows.Forms.Label
    Friend WithEvents date有効期間_終了 As FirstCareV5.MyDate
    Friend WithEvents lbl_10 As System.Windows.Forms.Label
    Friend WithEvents grp住所 As System.Windows.Forms.GroupBox
    Friend WithEvents zip住所 As FirstCareV5.MyYubin
    Friend WithEvents lbl_11 As System.Windows.Forms.Label
    Friend WithEvents hist都道府県 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_12 As System.Windows.Forms.Label
    Friend WithEvents hist市区町村 As FirstCareV5.MyHistoryCombo
    Friend WithEvents lbl_13 As System.Windows.Forms.Label
    Friend WithEvents txt住所１ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_14 As System.Windows.Forms.Label
    Friend WithEvents txt住所2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_15 As System.Windows.Forms.Label
    Friend WithEvents grp負担金減免 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo減免なし As System.Windows.Forms.RadioButton
    Friend WithEvents rdo減免あり As System.Windows.Forms.RadioButton
    Friend WithEvents pnl負担金減免_割合or金額 As System.Windows.Forms.Panel
    Friend WithEvents txt減免金額割合 As System.Windows.Forms.TextBox
    Friend WithEvents rdo減免_割 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo減免_円 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl負担金減免_免除or支払猶予 As System.Windows.Forms.Panel
    Friend WithEvents rdo減免_免除 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo減免_支払猶予 As System.Windows.Forms.RadioButton
End Class
