<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f付帯サービス設定と表示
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lbl対象日 = New System.Windows.Forms.Label()
        Me.date対象年月日 = New FirstCareV5.MyDate()
        Me.lbl基準年月 = New System.Windows.Forms.Label()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmb分類 = New System.Windows.Forms.ComboBox()
        Me.cmb付帯サービス一覧 = New System.Windows.Forms.ComboBox()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.btn日付別設定_全利用者 = New FirstCareV5.MyButton()
        Me.btn利用者別設定_基準年月 = New FirstCareV5.MyButton()
        Me.btn月別表示_日付毎 = New FirstCareV5.MyButton()
        Me.btn月別表示_利用者毎 = New FirstCareV5.MyButton()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl利用者名_月日 = New System.Windows.Forms.Label()
        Me.lbl開始時間 = New System.Windows.Forms.Label()
        Me.lbl介護保険サービス名称 = New System.Windows.Forms.Label()
        Me.lblサービス種類数 = New System.Windows.Forms.Label()
        Me.cmb介護保険サービス名称1 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称2 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称5 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称6 = New System.Windows.Forms.ComboBox()
        Me.My一覧SelectList_日常業務_付帯1 = New FirstCareV5.My一覧SelectList_日常業務_付帯()
        Me.zBase一括設定 = New System.Windows.Forms.Panel()
        Me.radio一括設定 = New System.Windows.Forms.RadioButton()
        Me.radio一括解除 = New System.Windows.Forms.RadioButton()
        Me.btn一括設定1 = New System.Windows.Forms.Button()
        Me.btn一括設定2 = New System.Windows.Forms.Button()
        Me.btn一括設定3 = New System.Windows.Forms.Button()
        Me.btn一括設定4 = New System.Windows.Forms.Button()
        Me.btn一括設定5 = New System.Windows.Forms.Button()
        Me.btn一括設定6 = New System.Windows.Forms.Button()
        Me.zBase合計 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.lbl合計額税込 = New System.Windows.Forms.Label()
        Me.lbl画面別_対象XX件数 = New System.Windows.Forms.Label()
        Me.lbl画面別_対象XX合計 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 164)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 0
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My日付表示パネル1.TabIndex = 1
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(166, 8)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My利用者パネル1.TabIndex = 2
        '
        'lbl対象日
        '
        Me.lbl対象日.Location = New System.Drawing.Point(324, 8)
        Me.lbl対象日.Name = "lbl対象日"
        Me.lbl対象日.Size = New System.Drawing.Size(150, 20)
        Me.lbl対象日.TabIndex = 3
        Me.lbl対象日.Text = "対象日"
        '
        'date対象年月日
        '
        Me.date対象年月日.Location = New System.Drawing.Point(482, 8)
        Me.date対象年月日.Name = "date対象年月日"
        Me.date対象年月日.Size = New System.Drawing.Size(150, 20)
        Me.date対象年月日.TabIndex = 4
        '
        'lbl基準年月
        '
        Me.lbl基準年月.Location = New System.Drawing.Point(640, 8)
        Me.lbl基準年月.Name = "lbl基準年月"
        Me.lbl基準年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl基準年月.TabIndex = 5
        Me.lbl基準年月.Text = "基準年月"
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Location = New System.Drawing.Point(798, 8)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(150, 20)
        Me.cmb基準年月.TabIndex = 6
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(8, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(150, 20)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "分類"
        '
        'cmb分類
        '
        Me.cmb分類.Location = New System.Drawing.Point(166, 34)
        Me.cmb分類.Name = "cmb分類"
        Me.cmb分類.Size = New System.Drawing.Size(150, 20)
        Me.cmb分類.TabIndex = 8
        Me.cmb分類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb付帯サービス一覧
        '
        Me.cmb付帯サービス一覧.Location = New System.Drawing.Point(324, 34)
        Me.cmb付帯サービス一覧.Name = "cmb付帯サービス一覧"
        Me.cmb付帯サービス一覧.Size = New System.Drawing.Size(150, 20)
        Me.cmb付帯サービス一覧.TabIndex = 9
        Me.cmb付帯サービス一覧.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(482, 34)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(150, 20)
        Me.Myサービス種類ボタン1.TabIndex = 10
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅.Location = New System.Drawing.Point(640, 34)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn居宅.TabIndex = 11
        '
        'MyBtn予防
        '
        Me.MyBtn予防.Location = New System.Drawing.Point(798, 34)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn予防.TabIndex = 12
        '
        'btn日付別設定_全利用者
        '
        Me.btn日付別設定_全利用者.Location = New System.Drawing.Point(8, 60)
        Me.btn日付別設定_全利用者.Name = "btn日付別設定_全利用者"
        Me.btn日付別設定_全利用者.Size = New System.Drawing.Size(150, 20)
        Me.btn日付別設定_全利用者.TabIndex = 13
        '
        'btn利用者別設定_基準年月
        '
        Me.btn利用者別設定_基準年月.Location = New System.Drawing.Point(166, 60)
        Me.btn利用者別設定_基準年月.Name = "btn利用者別設定_基準年月"
        Me.btn利用者別設定_基準年月.Size = New System.Drawing.Size(150, 20)
        Me.btn利用者別設定_基準年月.TabIndex = 14
        '
        'btn月別表示_日付毎
        '
        Me.btn月別表示_日付毎.Location = New System.Drawing.Point(324, 60)
        Me.btn月別表示_日付毎.Name = "btn月別表示_日付毎"
        Me.btn月別表示_日付毎.Size = New System.Drawing.Size(150, 20)
        Me.btn月別表示_日付毎.TabIndex = 15
        '
        'btn月別表示_利用者毎
        '
        Me.btn月別表示_利用者毎.Location = New System.Drawing.Point(482, 60)
        Me.btn月別表示_利用者毎.Name = "btn月別表示_利用者毎"
        Me.btn月別表示_利用者毎.Size = New System.Drawing.Size(150, 20)
        Me.btn月別表示_利用者毎.TabIndex = 16
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(640, 60)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(150, 20)
        Me.btn保存.TabIndex = 17
        Me.btn保存.Text = "保存"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(798, 60)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(150, 20)
        Me.btn印刷.TabIndex = 18
        Me.btn印刷.Text = "印刷"
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(8, 190)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(150, 20)
        Me.Panel2.TabIndex = 19
        '
        'lbl利用者名_月日
        '
        Me.lbl利用者名_月日.Location = New System.Drawing.Point(8, 86)
        Me.lbl利用者名_月日.Name = "lbl利用者名_月日"
        Me.lbl利用者名_月日.Size = New System.Drawing.Size(150, 20)
        Me.lbl利用者名_月日.TabIndex = 20
        Me.lbl利用者名_月日.Text = "利用者名"
        '
        'lbl開始時間
        '
        Me.lbl開始時間.Location = New System.Drawing.Point(166, 86)
        Me.lbl開始時間.Name = "lbl開始時間"
        Me.lbl開始時間.Size = New System.Drawing.Size(150, 20)
        Me.lbl開始時間.TabIndex = 21
        Me.lbl開始時間.Text = "開始時間"
        '
        'lbl介護保険サービス名称
        '
        Me.lbl介護保険サービス名称.Location = New System.Drawing.Point(324, 86)
        Me.lbl介護保険サービス名称.Name = "lbl介護保険サービス名称"
        Me.lbl介護保険サービス名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl介護保険サービス名称.TabIndex = 22
        Me.lbl介護保険サービス名称.Text = "サービス名称"
        '
        'lblサービス種類数
        '
        Me.lblサービス種類数.Location = New System.Drawing.Point(482, 86)
        Me.lblサービス種類数.Name = "lblサービス種類数"
        Me.lblサービス種類数.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類数.TabIndex = 23
        Me.lblサービス種類数.Text = ""
        '
        'cmb介護保険サービス名称1
        '
        Me.cmb介護保険サービス名称1.Location = New System.Drawing.Point(640, 86)
        Me.cmb介護保険サービス名称1.Name = "cmb介護保険サービス名称1"
        Me.cmb介護保険サービス名称1.Size = New System.Drawing.Size(150, 20)
        Me.cmb介護保険サービス名称1.TabIndex = 24
        Me.cmb介護保険サービス名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb介護保険サービス名称2
        '
        Me.cmb介護保険サービス名称2.Location = New System.Drawing.Point(798, 86)
        Me.cmb介護保険サービス名称2.Name = "cmb介護保険サービス名称2"
        Me.cmb介護保険サービス名称2.Size = New System.Drawing.Size(150, 20)
        Me.cmb介護保険サービス名称2.TabIndex = 25
        Me.cmb介護保険サービス名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb介護保険サービス名称3
        '
        Me.cmb介護保険サービス名称3.Location = New System.Drawing.Point(8, 112)
        Me.cmb介護保険サービス名称3.Name = "cmb介護保険サービス名称3"
        Me.cmb介護保険サービス名称3.Size = New System.Drawing.Size(150, 20)
        Me.cmb介護保険サービス名称3.TabIndex = 26
        Me.cmb介護保険サービス名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb介護保険サービス名称4
        '
        Me.cmb介護保険サービス名称4.Location = New System.Drawing.Point(166, 112)
        Me.cmb介護保険サービス名称4.Name = "cmb介護保険サービス名称4"
        Me.cmb介護保険サービス名称4.Size = New System.Drawing.Size(150, 20)
        Me.cmb介護保険サービス名称4.TabIndex = 27
        Me.cmb介護保険サービス名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb介護保険サービス名称5
        '
        Me.cmb介護保険サービス名称5.Location = New System.Drawing.Point(324, 112)
        Me.cmb介護保険サービス名称5.Name = "cmb介護保険サービス名称5"
        Me.cmb介護保険サービス名称5.Size = New System.Drawing.Size(150, 20)
        Me.cmb介護保険サービス名称5.TabIndex = 28
        Me.cmb介護保険サービス名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb介護保険サービス名称6
        '
        Me.cmb介護保険サービス名称6.Location = New System.Drawing.Point(482, 112)
        Me.cmb介護保険サービス名称6.Name = "cmb介護保険サービス名称6"
        Me.cmb介護保険サービス名称6.Size = New System.Drawing.Size(150, 20)
        Me.cmb介護保険サービス名称6.TabIndex = 29
        Me.cmb介護保険サービス名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'My一覧SelectList_日常業務_付帯1
        '
        Me.My一覧SelectList_日常業務_付帯1.Location = New System.Drawing.Point(8, 216)
        Me.My一覧SelectList_日常業務_付帯1.Name = "My一覧SelectList_日常業務_付帯1"
        Me.My一覧SelectList_日常業務_付帯1.Size = New System.Drawing.Size(940, 360)
        Me.My一覧SelectList_日常業務_付帯1.TabIndex = 30
        '
        'zBase一括設定
        '
        Me.zBase一括設定.Controls.Add(Me.radio一括設定)
        Me.zBase一括設定.Controls.Add(Me.radio一括解除)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定1)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定2)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定3)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定4)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定5)
        Me.zBase一括設定.Controls.Add(Me.btn一括設定6)
        Me.zBase一括設定.Location = New System.Drawing.Point(8, 582)
        Me.zBase一括設定.Name = "zBase一括設定"
        Me.zBase一括設定.Size = New System.Drawing.Size(940, 80)
        Me.zBase一括設定.TabIndex = 31
        '
        'radio一括設定
        '
        Me.radio一括設定.Location = New System.Drawing.Point(8, 16)
        Me.radio一括設定.Name = "radio一括設定"
        Me.radio一括設定.Size = New System.Drawing.Size(150, 20)
        Me.radio一括設定.TabIndex = 32
        Me.radio一括設定.Text = "一括設定"
        Me.radio一括設定.Checked = True
        '
        'radio一括解除
        '
        Me.radio一括解除.Location = New System.Drawing.Point(166, 16)
        Me.radio一括解除.Name = "radio一括解除"
        Me.radio一括解除.Size = New System.Drawing.Size(150, 20)
        Me.radio一括解除.TabIndex = 33
        Me.radio一括解除.Text = "一括解除"
        '
        'btn一括設定1
        '
        Me.btn一括設定1.Location = New System.Drawing.Point(324, 16)
        Me.btn一括設定1.Name = "btn一括設定1"
        Me.btn一括設定1.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定1.TabIndex = 34
        Me.btn一括設定1.Text = "一括"
        '
        'btn一括設定2
        '
        Me.btn一括設定2.Location = New System.Drawing.Point(482, 16)
        Me.btn一括設定2.Name = "btn一括設定2"
        Me.btn一括設定2.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定2.TabIndex = 35
        Me.btn一括設定2.Text = "一括"
        '
        'btn一括設定3
        '
        Me.btn一括設定3.Location = New System.Drawing.Point(8, 42)
        Me.btn一括設定3.Name = "btn一括設定3"
        Me.btn一括設定3.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定3.TabIndex = 36
        Me.btn一括設定3.Text = "一括"
        '
        'btn一括設定4
        '
        Me.btn一括設定4.Location = New System.Drawing.Point(166, 42)
        Me.btn一括設定4.Name = "btn一括設定4"
        Me.btn一括設定4.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定4.TabIndex = 37
        Me.btn一括設定4.Text = "一括"
        '
        'btn一括設定5
        '
        Me.btn一括設定5.Location = New System.Drawing.Point(324, 42)
        Me.btn一括設定5.Name = "btn一括設定5"
        Me.btn一括設定5.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定5.TabIndex = 38
        Me.btn一括設定5.Text = "一括"
        '
        'btn一括設定6
        '
        Me.btn一括設定6.Location = New System.Drawing.Point(482, 42)
        Me.btn一括設定6.Name = "btn一括設定6"
        Me.btn一括設定6.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定6.TabIndex = 39
        Me.btn一括設定6.Text = "一括"
        '
        'zBase合計
        '
        Me.zBase合計.Controls.Add(Me.Label1)
        Me.zBase合計.Controls.Add(Me.Label3)
        Me.zBase合計.Controls.Add(Me.Label6)
        Me.zBase合計.Controls.Add(Me.Label10)
        Me.zBase合計.Controls.Add(Me.Label11)
        Me.zBase合計.Controls.Add(Me.Label14)
        Me.zBase合計.Controls.Add(Me.Label23)
        Me.zBase合計.Controls.Add(Me.Label22)
        Me.zBase合計.Controls.Add(Me.Label21)
        Me.zBase合計.Controls.Add(Me.Label18)
        Me.zBase合計.Controls.Add(Me.Label16)
        Me.zBase合計.Controls.Add(Me.Label15)
        Me.zBase合計.Location = New System.Drawing.Point(8, 668)
        Me.zBase合計.Name = "zBase合計"
        Me.zBase合計.Size = New System.Drawing.Size(940, 110)
        Me.zBase合計.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(166, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(324, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(482, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = ""
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(166, 42)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 20)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = ""
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(324, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 20)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(482, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 20)
        Me.Label22.TabIndex = 48
        Me.Label22.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 68)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 20)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(166, 68)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 20)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(324, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = ""
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(482, 68)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = ""
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(640, 112)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示件数.TabIndex = 53
        Me.lbl表示件数.Text = ""
        '
        'lbl合計額税込
        '
        Me.lbl合計額税込.Location = New System.Drawing.Point(798, 112)
        Me.lbl合計額税込.Name = "lbl合計額税込"
        Me.lbl合計額税込.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計額税込.TabIndex = 54
        Me.lbl合計額税込.Text = ""
        '
        'lbl画面別_対象XX件数
        '
        Me.lbl画面別_対象XX件数.Location = New System.Drawing.Point(8, 138)
        Me.lbl画面別_対象XX件数.Name = "lbl画面別_対象XX件数"
        Me.lbl画面別_対象XX件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl画面別_対象XX件数.TabIndex = 55
        Me.lbl画面別_対象XX件数.Text = ""
        '
        'lbl画面別_対象XX合計
        '
        Me.lbl画面別_対象XX合計.Location = New System.Drawing.Point(166, 138)
        Me.lbl画面別_対象XX合計.Name = "lbl画面別_対象XX合計"
        Me.lbl画面別_対象XX合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl画面別_対象XX合計.TabIndex = 56
        Me.lbl画面別_対象XX合計.Text = ""
        '
        'f付帯サービス設定と表示
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 700)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lbl対象日)
        Me.Controls.Add(Me.date対象年月日)
        Me.Controls.Add(Me.lbl基準年月)
        Me.Controls.Add(Me.cmb基準年月)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cmb分類)
        Me.Controls.Add(Me.cmb付帯サービス一覧)
        Me.Controls.Add(Me.Myサービス種類ボタン1)
        Me.Controls.Add(Me.MyBtn居宅)
        Me.Controls.Add(Me.MyBtn予防)
        Me.Controls.Add(Me.btn日付別設定_全利用者)
        Me.Controls.Add(Me.btn利用者別設定_基準年月)
        Me.Controls.Add(Me.btn月別表示_日付毎)
        Me.Controls.Add(Me.btn月別表示_利用者毎)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lbl利用者名_月日)
        Me.Controls.Add(Me.lbl開始時間)
        Me.Controls.Add(Me.lbl介護保険サービス名称)
        Me.Controls.Add(Me.lblサービス種類数)
        Me.Controls.Add(Me.cmb介護保険サービス名称1)
        Me.Controls.Add(Me.cmb介護保険サービス名称2)
        Me.Controls.Add(Me.cmb介護保険サービス名称3)
        Me.Controls.Add(Me.cmb介護保険サービス名称4)
        Me.Controls.Add(Me.cmb介護保険サービス名称5)
        Me.Controls.Add(Me.cmb介護保険サービス名称6)
        Me.Controls.Add(Me.My一覧SelectList_日常業務_付帯1)
        Me.Controls.Add(Me.zBase一括設定)
        Me.Controls.Add(Me.zBase合計)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Controls.Add(Me.lbl合計額税込)
        Me.Controls.Add(Me.lbl画面別_対象XX件数)
        Me.Controls.Add(Me.lbl画面別_対象XX合計)
        Me.Name = "f付帯サービス設定と表示"
        Me.Text = "付帯サービス設定と表示"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lbl対象日 As System.Windows.Forms.Label
    Friend WithEvents date対象年月日 As FirstCareV5.MyDate
    Friend WithEvents lbl基準年月 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmb分類 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb付帯サービス一覧 As System.Windows.Forms.ComboBox
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents btn日付別設定_全利用者 As FirstCareV5.MyButton
    Friend WithEvents btn利用者別設定_基準年月 As FirstCareV5.MyButton
    Friend WithEvents btn月別表示_日付毎 As FirstCareV5.MyButton
    Friend WithEvents btn月別表示_利用者毎 As FirstCareV5.MyButton
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lbl利用者名_月日 As System.Windows.Forms.Label
    Friend WithEvents lbl開始時間 As System.Windows.Forms.Label
    Friend WithEvents lbl介護保険サービス名称 As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類数 As System.Windows.Forms.Label
    Friend WithEvents cmb介護保険サービス名称1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称6 As System.Windows.Forms.ComboBox
    Friend WithEvents My一覧SelectList_日常業務_付帯1 As FirstCareV5.My一覧SelectList_日常業務_付帯
    Friend WithEvents zBase一括設定 As System.Windows.Forms.Panel
    Friend WithEvents radio一括設定 As System.Windows.Forms.RadioButton
    Friend WithEvents radio一括解除 As System.Windows.Forms.RadioButton
    Friend WithEvents btn一括設定1 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定2 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定3 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定4 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定5 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定6 As System.Windows.Forms.Button
    Friend WithEvents zBase合計 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl合計額税込 As System.Windows.Forms.Label
    Friend WithEvents lbl画面別_対象XX件数 As System.Windows.Forms.Label
    Friend WithEvents lbl画面別_対象XX合計 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
