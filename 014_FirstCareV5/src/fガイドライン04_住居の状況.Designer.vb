<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン04_住居の状況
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.Label作成日 = New System.Windows.Forms.Label()
        Me.cmbアセスメント作成日 = New System.Windows.Forms.ComboBox()
        Me.Label認定調査 = New System.Windows.Forms.Label()
        Me.cmb認定調査実施日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Myガイドラインボタン1 = New FirstCareV5.Myガイドラインボタン()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl_住居 = New System.Windows.Forms.Label()
        Me.ctl_住居 = New System.Windows.Forms.TextBox()
        Me.lbl_住居分類 = New System.Windows.Forms.Label()
        Me.ctl_住居分類 = New System.Windows.Forms.TextBox()
        Me.lbl_住居その他 = New System.Windows.Forms.Label()
        Me.ctl_住居その他 = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_ア = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_ア = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_イ = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_イ = New System.Windows.Forms.TextBox()
        Me.lbl_c04居室等の状況_イ_コンボ = New System.Windows.Forms.Label()
        Me.ctl_c04居室等の状況_イ_コンボ = New System.Windows.Forms.ComboBox()
        Me.lbl_居室等の状況_イ_エレベーター = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_イ_エレベーター = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_ウ = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_ウ = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_ウ_他 = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_ウ_他 = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_ウ_テキスト = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_ウ_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_エ = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_エ = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_オ = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_オ = New System.Windows.Forms.TextBox()
        Me.lbl_居室等の状況_カ = New System.Windows.Forms.Label()
        Me.ctl_居室等の状況_カ = New System.Windows.Forms.TextBox()
        Me.lbl_トイレ_ア = New System.Windows.Forms.Label()
        Me.ctl_トイレ_ア = New System.Windows.Forms.TextBox()
        Me.lbl_トイレ_ア_テキスト = New System.Windows.Forms.Label()
        Me.ctl_トイレ_ア_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_トイレ_イ = New System.Windows.Forms.Label()
        Me.ctl_トイレ_イ = New System.Windows.Forms.TextBox()
        Me.lbl_トイレ_ウ = New System.Windows.Forms.Label()
        Me.ctl_トイレ_ウ = New System.Windows.Forms.TextBox()
        Me.lbl_浴室_ア = New System.Windows.Forms.Label()
        Me.ctl_浴室_ア = New System.Windows.Forms.TextBox()
        Me.lbl_浴室_イ = New System.Windows.Forms.Label()
        Me.ctl_浴室_イ = New System.Windows.Forms.TextBox()
        Me.lbl_浴室_ウ = New System.Windows.Forms.Label()
        Me.ctl_浴室_ウ = New System.Windows.Forms.TextBox()
        Me.lbl_室外_車いす = New System.Windows.Forms.Label()
        Me.ctl_室外_車いす = New System.Windows.Forms.CheckBox()
        Me.lbl_室外_電動車いす = New System.Windows.Forms.Label()
        Me.ctl_室外_電動車いす = New System.Windows.Forms.CheckBox()
        Me.lbl_室外_杖 = New System.Windows.Forms.Label()
        Me.ctl_室外_杖 = New System.Windows.Forms.CheckBox()
        Me.lbl_室外_歩行器 = New System.Windows.Forms.Label()
        Me.ctl_室外_歩行器 = New System.Windows.Forms.CheckBox()
        Me.lbl_室外_その他 = New System.Windows.Forms.Label()
        Me.ctl_室外_その他 = New System.Windows.Forms.CheckBox()
        Me.lbl_c04室外_その他_テキスト = New System.Windows.Forms.Label()
        Me.ctl_c04室外_その他_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_室内_車いす = New System.Windows.Forms.Label()
        Me.ctl_室内_車いす = New System.Windows.Forms.CheckBox()
        Me.lbl_室内_電動車いす = New System.Windows.Forms.Label()
        Me.ctl_室内_電動車いす = New System.Windows.Forms.CheckBox()
        Me.lbl_室内_杖 = New System.Windows.Forms.Label()
        Me.ctl_室内_杖 = New System.Windows.Forms.CheckBox()
        Me.lbl_室内_歩行器 = New System.Windows.Forms.Label()
        Me.ctl_室内_歩行器 = New System.Windows.Forms.CheckBox()
        Me.lbl_室内_その他 = New System.Windows.Forms.Label()
        Me.ctl_室内_その他 = New System.Windows.Forms.CheckBox()
        Me.lbl_c04室内_その他_テキスト = New System.Windows.Forms.Label()
        Me.ctl_c04室内_その他_テキスト = New System.Windows.Forms.TextBox()
        Me.lbl_洗濯機 = New System.Windows.Forms.Label()
        Me.ctl_洗濯機 = New System.Windows.Forms.TextBox()
        Me.lbl_湯沸器 = New System.Windows.Forms.Label()
        Me.ctl_湯沸器 = New System.Windows.Forms.TextBox()
        Me.lbl_冷蔵庫 = New System.Windows.Forms.Label()
        Me.ctl_冷蔵庫 = New System.Windows.Forms.TextBox()
        Me.lbl_周辺環境 = New System.Windows.Forms.Label()
        Me.ctl_周辺環境 = New System.Windows.Forms.TextBox()
        Me.lbl_室外_福祉機器使用 = New System.Windows.Forms.Label()
        Me.ctl_室外_福祉機器使用 = New System.Windows.Forms.TextBox()
        Me.lbl_室内_福祉機器使用 = New System.Windows.Forms.Label()
        Me.ctl_室内_福祉機器使用 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.TabIndex = 0
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'Label作成日
        '
        Me.Label作成日.Text = "アセスメント作成日"
        Me.Label作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label作成日.Name = "Label作成日"
        Me.Label作成日.TabIndex = 1
        Me.Controls.Add(Me.Label作成日)
        '
        'cmbアセスメント作成日
        '
        Me.cmbアセスメント作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアセスメント作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmbアセスメント作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmbアセスメント作成日.Name = "cmbアセスメント作成日"
        Me.cmbアセスメント作成日.TabIndex = 2
        Me.Controls.Add(Me.cmbアセスメント作成日)
        '
        'Label認定調査
        '
        Me.Label認定調査.Text = "認定調査実施日"
        Me.Label認定調査.Location = New System.Drawing.Point(520, 68)
        Me.Label認定調査.Size = New System.Drawing.Size(100, 18)
        Me.Label認定調査.Name = "Label認定調査"
        Me.Label認定調査.TabIndex = 3
        Me.Controls.Add(Me.Label認定調査)
        '
        'cmb認定調査実施日
        '
        Me.cmb認定調査実施日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb認定調査実施日.Location = New System.Drawing.Point(625, 65)
        Me.cmb認定調査実施日.Size = New System.Drawing.Size(180, 20)
        Me.cmb認定調査実施日.Name = "cmb認定調査実施日"
        Me.cmb認定調査実施日.TabIndex = 4
        Me.Controls.Add(Me.cmb認定調査実施日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 5
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 6
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 7
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 8
        Me.Controls.Add(Me.btn印刷)
        '
        'Myガイドラインボタン1
        '
        Me.Myガイドラインボタン1.Location = New System.Drawing.Point(10, 108)
        Me.Myガイドラインボタン1.Size = New System.Drawing.Size(940, 25)
        Me.Myガイドラインボタン1.Name = "Myガイドラインボタン1"
        Me.Myガイドラインボタン1.TabIndex = 9
        Me.Controls.Add(Me.Myガイドラインボタン1)
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel項目.Location = New System.Drawing.Point(10, 143)
        Me.Panel項目.Size = New System.Drawing.Size(940, 500)
        Me.Panel項目.Name = "Panel項目"
        Me.Panel項目.TabIndex = 10
        Me.Controls.Add(Me.Panel項目)
        '
        'lbl_住居
        '
        Me.lbl_住居.Text = "住居"
        Me.lbl_住居.Location = New System.Drawing.Point(5, 8)
        Me.lbl_住居.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住居.Name = "lbl_住居"
        Me.lbl_住居.TabIndex = 0
        Me.Panel項目.Controls.Add(Me.lbl_住居)
        '
        'ctl_住居
        '
        Me.ctl_住居.Tag = "住居,varchar"
        Me.ctl_住居.Location = New System.Drawing.Point(190, 5)
        Me.ctl_住居.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住居.Name = "ctl_住居"
        Me.ctl_住居.TabIndex = 1
        Me.Panel項目.Controls.Add(Me.ctl_住居)
        '
        'lbl_住居分類
        '
        Me.lbl_住居分類.Text = "住居分類"
        Me.lbl_住居分類.Location = New System.Drawing.Point(465, 8)
        Me.lbl_住居分類.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住居分類.Name = "lbl_住居分類"
        Me.lbl_住居分類.TabIndex = 2
        Me.Panel項目.Controls.Add(Me.lbl_住居分類)
        '
        'ctl_住居分類
        '
        Me.ctl_住居分類.Tag = "住居分類,varchar"
        Me.ctl_住居分類.Location = New System.Drawing.Point(650, 5)
        Me.ctl_住居分類.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住居分類.Name = "ctl_住居分類"
        Me.ctl_住居分類.TabIndex = 3
        Me.Panel項目.Controls.Add(Me.ctl_住居分類)
        '
        'lbl_住居その他
        '
        Me.lbl_住居その他.Text = "住居その他"
        Me.lbl_住居その他.Location = New System.Drawing.Point(5, 34)
        Me.lbl_住居その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住居その他.Name = "lbl_住居その他"
        Me.lbl_住居その他.TabIndex = 4
        Me.Panel項目.Controls.Add(Me.lbl_住居その他)
        '
        'ctl_住居その他
        '
        Me.ctl_住居その他.Tag = "住居その他,varchar"
        Me.ctl_住居その他.Location = New System.Drawing.Point(190, 31)
        Me.ctl_住居その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住居その他.Name = "ctl_住居その他"
        Me.ctl_住居その他.TabIndex = 5
        Me.Panel項目.Controls.Add(Me.ctl_住居その他)
        '
        'lbl_居室等の状況_ア
        '
        Me.lbl_居室等の状況_ア.Text = "居室等の状況_ア"
        Me.lbl_居室等の状況_ア.Location = New System.Drawing.Point(465, 34)
        Me.lbl_居室等の状況_ア.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_ア.Name = "lbl_居室等の状況_ア"
        Me.lbl_居室等の状況_ア.TabIndex = 6
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_ア)
        '
        'ctl_居室等の状況_ア
        '
        Me.ctl_居室等の状況_ア.Tag = "居室等の状況_ア,varchar"
        Me.ctl_居室等の状況_ア.Location = New System.Drawing.Point(650, 31)
        Me.ctl_居室等の状況_ア.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_ア.Name = "ctl_居室等の状況_ア"
        Me.ctl_居室等の状況_ア.TabIndex = 7
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_ア)
        '
        'lbl_居室等の状況_イ
        '
        Me.lbl_居室等の状況_イ.Text = "居室等の状況_イ"
        Me.lbl_居室等の状況_イ.Location = New System.Drawing.Point(5, 60)
        Me.lbl_居室等の状況_イ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_イ.Name = "lbl_居室等の状況_イ"
        Me.lbl_居室等の状況_イ.TabIndex = 8
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_イ)
        '
        'ctl_居室等の状況_イ
        '
        Me.ctl_居室等の状況_イ.Tag = "居室等の状況_イ,varchar"
        Me.ctl_居室等の状況_イ.Location = New System.Drawing.Point(190, 57)
        Me.ctl_居室等の状況_イ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_イ.Name = "ctl_居室等の状況_イ"
        Me.ctl_居室等の状況_イ.TabIndex = 9
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_イ)
        '
        'lbl_c04居室等の状況_イ_コンボ
        '
        Me.lbl_c04居室等の状況_イ_コンボ.Text = "c04居室等の状況_イ_コンボ"
        Me.lbl_c04居室等の状況_イ_コンボ.Location = New System.Drawing.Point(465, 60)
        Me.lbl_c04居室等の状況_イ_コンボ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_c04居室等の状況_イ_コンボ.Name = "lbl_c04居室等の状況_イ_コンボ"
        Me.lbl_c04居室等の状況_イ_コンボ.TabIndex = 10
        Me.Panel項目.Controls.Add(Me.lbl_c04居室等の状況_イ_コンボ)
        '
        'ctl_c04居室等の状況_イ_コンボ
        '
        Me.ctl_c04居室等の状況_イ_コンボ.Tag = "c04居室等の状況_イ_コンボ,varchar"
        Me.ctl_c04居室等の状況_イ_コンボ.Location = New System.Drawing.Point(650, 57)
        Me.ctl_c04居室等の状況_イ_コンボ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_c04居室等の状況_イ_コンボ.Name = "ctl_c04居室等の状況_イ_コンボ"
        Me.ctl_c04居室等の状況_イ_コンボ.TabIndex = 11
        Me.Panel項目.Controls.Add(Me.ctl_c04居室等の状況_イ_コンボ)
        '
        'lbl_居室等の状況_イ_エレベーター
        '
        Me.lbl_居室等の状況_イ_エレベーター.Text = "居室等の状況_イ_エレベーター"
        Me.lbl_居室等の状況_イ_エレベーター.Location = New System.Drawing.Point(5, 86)
        Me.lbl_居室等の状況_イ_エレベーター.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_イ_エレベーター.Name = "lbl_居室等の状況_イ_エレベーター"
        Me.lbl_居室等の状況_イ_エレベーター.TabIndex = 12
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_イ_エレベーター)
        '
        'ctl_居室等の状況_イ_エレベーター
        '
        Me.ctl_居室等の状況_イ_エレベーター.Tag = "居室等の状況_イ_エレベーター,varchar"
        Me.ctl_居室等の状況_イ_エレベーター.Location = New System.Drawing.Point(190, 83)
        Me.ctl_居室等の状況_イ_エレベーター.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_イ_エレベーター.Name = "ctl_居室等の状況_イ_エレベーター"
        Me.ctl_居室等の状況_イ_エレベーター.TabIndex = 13
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_イ_エレベーター)
        '
        'lbl_居室等の状況_ウ
        '
        Me.lbl_居室等の状況_ウ.Text = "居室等の状況_ウ"
        Me.lbl_居室等の状況_ウ.Location = New System.Drawing.Point(465, 86)
        Me.lbl_居室等の状況_ウ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_ウ.Name = "lbl_居室等の状況_ウ"
        Me.lbl_居室等の状況_ウ.TabIndex = 14
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_ウ)
        '
        'ctl_居室等の状況_ウ
        '
        Me.ctl_居室等の状況_ウ.Tag = "居室等の状況_ウ,varchar"
        Me.ctl_居室等の状況_ウ.Location = New System.Drawing.Point(650, 83)
        Me.ctl_居室等の状況_ウ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_ウ.Name = "ctl_居室等の状況_ウ"
        Me.ctl_居室等の状況_ウ.TabIndex = 15
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_ウ)
        '
        'lbl_居室等の状況_ウ_他
        '
        Me.lbl_居室等の状況_ウ_他.Text = "居室等の状況_ウ_他"
        Me.lbl_居室等の状況_ウ_他.Location = New System.Drawing.Point(5, 112)
        Me.lbl_居室等の状況_ウ_他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_ウ_他.Name = "lbl_居室等の状況_ウ_他"
        Me.lbl_居室等の状況_ウ_他.TabIndex = 16
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_ウ_他)
        '
        'ctl_居室等の状況_ウ_他
        '
        Me.ctl_居室等の状況_ウ_他.Tag = "居室等の状況_ウ_他,varchar"
        Me.ctl_居室等の状況_ウ_他.Location = New System.Drawing.Point(190, 109)
        Me.ctl_居室等の状況_ウ_他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_ウ_他.Name = "ctl_居室等の状況_ウ_他"
        Me.ctl_居室等の状況_ウ_他.TabIndex = 17
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_ウ_他)
        '
        'lbl_居室等の状況_ウ_テキスト
        '
        Me.lbl_居室等の状況_ウ_テキスト.Text = "居室等の状況_ウ_テキスト"
        Me.lbl_居室等の状況_ウ_テキスト.Location = New System.Drawing.Point(465, 112)
        Me.lbl_居室等の状況_ウ_テキスト.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_ウ_テキスト.Name = "lbl_居室等の状況_ウ_テキスト"
        Me.lbl_居室等の状況_ウ_テキスト.TabIndex = 18
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_ウ_テキスト)
        '
        'ctl_居室等の状況_ウ_テキスト
        '
        Me.ctl_居室等の状況_ウ_テキスト.Tag = "居室等の状況_ウ_テキスト,varchar"
        Me.ctl_居室等の状況_ウ_テキスト.Location = New System.Drawing.Point(650, 109)
        Me.ctl_居室等の状況_ウ_テキスト.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_ウ_テキスト.Name = "ctl_居室等の状況_ウ_テキスト"
        Me.ctl_居室等の状況_ウ_テキスト.TabIndex = 19
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_ウ_テキスト)
        '
        'lbl_居室等の状況_エ
        '
        Me.lbl_居室等の状況_エ.Text = "居室等の状況_エ"
        Me.lbl_居室等の状況_エ.Location = New System.Drawing.Point(5, 138)
        Me.lbl_居室等の状況_エ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_エ.Name = "lbl_居室等の状況_エ"
        Me.lbl_居室等の状況_エ.TabIndex = 20
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_エ)
        '
        'ctl_居室等の状況_エ
        '
        Me.ctl_居室等の状況_エ.Tag = "居室等の状況_エ,varchar"
        Me.ctl_居室等の状況_エ.Location = New System.Drawing.Point(190, 135)
        Me.ctl_居室等の状況_エ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_エ.Name = "ctl_居室等の状況_エ"
        Me.ctl_居室等の状況_エ.TabIndex = 21
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_エ)
        '
        'lbl_居室等の状況_オ
        '
        Me.lbl_居室等の状況_オ.Text = "居室等の状況_オ"
        Me.lbl_居室等の状況_オ.Location = New System.Drawing.Point(465, 138)
        Me.lbl_居室等の状況_オ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_オ.Name = "lbl_居室等の状況_オ"
        Me.lbl_居室等の状況_オ.TabIndex = 22
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_オ)
        '
        'ctl_居室等の状況_オ
        '
        Me.ctl_居室等の状況_オ.Tag = "居室等の状況_オ,varchar"
        Me.ctl_居室等の状況_オ.Location = New System.Drawing.Point(650, 135)
        Me.ctl_居室等の状況_オ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_オ.Name = "ctl_居室等の状況_オ"
        Me.ctl_居室等の状況_オ.TabIndex = 23
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_オ)
        '
        'lbl_居室等の状況_カ
        '
        Me.lbl_居室等の状況_カ.Text = "居室等の状況_カ"
        Me.lbl_居室等の状況_カ.Location = New System.Drawing.Point(5, 164)
        Me.lbl_居室等の状況_カ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居室等の状況_カ.Name = "lbl_居室等の状況_カ"
        Me.lbl_居室等の状況_カ.TabIndex = 24
        Me.Panel項目.Controls.Add(Me.lbl_居室等の状況_カ)
        '
        'ctl_居室等の状況_カ
        '
        Me.ctl_居室等の状況_カ.Tag = "居室等の状況_カ,varchar"
        Me.ctl_居室等の状況_カ.Location = New System.Drawing.Point(190, 161)
        Me.ctl_居室等の状況_カ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居室等の状況_カ.Name = "ctl_居室等の状況_カ"
        Me.ctl_居室等の状況_カ.TabIndex = 25
        Me.Panel項目.Controls.Add(Me.ctl_居室等の状況_カ)
        '
        'lbl_トイレ_ア
        '
        Me.lbl_トイレ_ア.Text = "トイレ_ア"
        Me.lbl_トイレ_ア.Location = New System.Drawing.Point(465, 164)
        Me.lbl_トイレ_ア.Size = New System.Drawing.Size(180, 18)
        Me.lbl_トイレ_ア.Name = "lbl_トイレ_ア"
        Me.lbl_トイレ_ア.TabIndex = 26
        Me.Panel項目.Controls.Add(Me.lbl_トイレ_ア)
        '
        'ctl_トイレ_ア
        '
        Me.ctl_トイレ_ア.Tag = "トイレ_ア,varchar"
        Me.ctl_トイレ_ア.Location = New System.Drawing.Point(650, 161)
        Me.ctl_トイレ_ア.Size = New System.Drawing.Size(250, 20)
        Me.ctl_トイレ_ア.Name = "ctl_トイレ_ア"
        Me.ctl_トイレ_ア.TabIndex = 27
        Me.Panel項目.Controls.Add(Me.ctl_トイレ_ア)
        '
        'lbl_トイレ_ア_テキスト
        '
        Me.lbl_トイレ_ア_テキスト.Text = "トイレ_ア_テキスト"
        Me.lbl_トイレ_ア_テキスト.Location = New System.Drawing.Point(5, 190)
        Me.lbl_トイレ_ア_テキスト.Size = New System.Drawing.Size(180, 18)
        Me.lbl_トイレ_ア_テキスト.Name = "lbl_トイレ_ア_テキスト"
        Me.lbl_トイレ_ア_テキスト.TabIndex = 28
        Me.Panel項目.Controls.Add(Me.lbl_トイレ_ア_テキスト)
        '
        'ctl_トイレ_ア_テキスト
        '
        Me.ctl_トイレ_ア_テキスト.Tag = "トイレ_ア_テキスト,varchar"
        Me.ctl_トイレ_ア_テキスト.Location = New System.Drawing.Point(190, 187)
        Me.ctl_トイレ_ア_テキスト.Size = New System.Drawing.Size(250, 20)
        Me.ctl_トイレ_ア_テキスト.Name = "ctl_トイレ_ア_テキスト"
        Me.ctl_トイレ_ア_テキスト.TabIndex = 29
        Me.Panel項目.Controls.Add(Me.ctl_トイレ_ア_テキスト)
        '
        'lbl_トイレ_イ
        '
        Me.lbl_トイレ_イ.Text = "トイレ_イ"
        Me.lbl_トイレ_イ.Location = New System.Drawing.Point(465, 190)
        Me.lbl_トイレ_イ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_トイレ_イ.Name = "lbl_トイレ_イ"
        Me.lbl_トイレ_イ.TabIndex = 30
        Me.Panel項目.Controls.Add(Me.lbl_トイレ_イ)
        '
        'ctl_トイレ_イ
        '
        Me.ctl_トイレ_イ.Tag = "トイレ_イ,varchar"
        Me.ctl_トイレ_イ.Location = New System.Drawing.Point(650, 187)
        Me.ctl_トイレ_イ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_トイレ_イ.Name = "ctl_トイレ_イ"
        Me.ctl_トイレ_イ.TabIndex = 31
        Me.Panel項目.Controls.Add(Me.ctl_トイレ_イ)
        '
        'lbl_トイレ_ウ
        '
        Me.lbl_トイレ_ウ.Text = "トイレ_ウ"
        Me.lbl_トイレ_ウ.Location = New System.Drawing.Point(5, 216)
        Me.lbl_トイレ_ウ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_トイレ_ウ.Name = "lbl_トイレ_ウ"
        Me.lbl_トイレ_ウ.TabIndex = 32
        Me.Panel項目.Controls.Add(Me.lbl_トイレ_ウ)
        '
        'ctl_トイレ_ウ
        '
        Me.ctl_トイレ_ウ.Tag = "トイレ_ウ,varchar"
        Me.ctl_トイレ_ウ.Location = New System.Drawing.Point(190, 213)
        Me.ctl_トイレ_ウ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_トイレ_ウ.Name = "ctl_トイレ_ウ"
        Me.ctl_トイレ_ウ.TabIndex = 33
        Me.Panel項目.Controls.Add(Me.ctl_トイレ_ウ)
        '
        'lbl_浴室_ア
        '
        Me.lbl_浴室_ア.Text = "浴室_ア"
        Me.lbl_浴室_ア.Location = New System.Drawing.Point(465, 216)
        Me.lbl_浴室_ア.Size = New System.Drawing.Size(180, 18)
        Me.lbl_浴室_ア.Name = "lbl_浴室_ア"
        Me.lbl_浴室_ア.TabIndex = 34
        Me.Panel項目.Controls.Add(Me.lbl_浴室_ア)
        '
        'ctl_浴室_ア
        '
        Me.ctl_浴室_ア.Tag = "浴室_ア,varchar"
        Me.ctl_浴室_ア.Location = New System.Drawing.Point(650, 213)
        Me.ctl_浴室_ア.Size = New System.Drawing.Size(250, 20)
        Me.ctl_浴室_ア.Name = "ctl_浴室_ア"
        Me.ctl_浴室_ア.TabIndex = 35
        Me.Panel項目.Controls.Add(Me.ctl_浴室_ア)
        '
        'lbl_浴室_イ
        '
        Me.lbl_浴室_イ.Text = "浴室_イ"
        Me.lbl_浴室_イ.Location = New System.Drawing.Point(5, 242)
        Me.lbl_浴室_イ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_浴室_イ.Name = "lbl_浴室_イ"
        Me.lbl_浴室_イ.TabIndex = 36
        Me.Panel項目.Controls.Add(Me.lbl_浴室_イ)
        '
        'ctl_浴室_イ
        '
        Me.ctl_浴室_イ.Tag = "浴室_イ,varchar"
        Me.ctl_浴室_イ.Location = New System.Drawing.Point(190, 239)
        Me.ctl_浴室_イ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_浴室_イ.Name = "ctl_浴室_イ"
        Me.ctl_浴室_イ.TabIndex = 37
        Me.Panel項目.Controls.Add(Me.ctl_浴室_イ)
        '
        'lbl_浴室_ウ
        '
        Me.lbl_浴室_ウ.Text = "浴室_ウ"
        Me.lbl_浴室_ウ.Location = New System.Drawing.Point(465, 242)
        Me.lbl_浴室_ウ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_浴室_ウ.Name = "lbl_浴室_ウ"
        Me.lbl_浴室_ウ.TabIndex = 38
        Me.Panel項目.Controls.Add(Me.lbl_浴室_ウ)
        '
        'ctl_浴室_ウ
        '
        Me.ctl_浴室_ウ.Tag = "浴室_ウ,varchar"
        Me.ctl_浴室_ウ.Location = New System.Drawing.Point(650, 239)
        Me.ctl_浴室_ウ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_浴室_ウ.Name = "ctl_浴室_ウ"
        Me.ctl_浴室_ウ.TabIndex = 39
        Me.Panel項目.Controls.Add(Me.ctl_浴室_ウ)
        '
        'lbl_室外_車いす
        '
        Me.lbl_室外_車いす.Text = "室外_車いす"
        Me.lbl_室外_車いす.Location = New System.Drawing.Point(5, 268)
        Me.lbl_室外_車いす.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室外_車いす.Name = "lbl_室外_車いす"
        Me.lbl_室外_車いす.TabIndex = 40
        Me.Panel項目.Controls.Add(Me.lbl_室外_車いす)
        '
        'ctl_室外_車いす
        '
        Me.ctl_室外_車いす.Tag = "室外_車いす,bit"
        Me.ctl_室外_車いす.Location = New System.Drawing.Point(190, 265)
        Me.ctl_室外_車いす.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室外_車いす.Name = "ctl_室外_車いす"
        Me.ctl_室外_車いす.TabIndex = 41
        Me.Panel項目.Controls.Add(Me.ctl_室外_車いす)
        '
        'lbl_室外_電動車いす
        '
        Me.lbl_室外_電動車いす.Text = "室外_電動車いす"
        Me.lbl_室外_電動車いす.Location = New System.Drawing.Point(465, 268)
        Me.lbl_室外_電動車いす.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室外_電動車いす.Name = "lbl_室外_電動車いす"
        Me.lbl_室外_電動車いす.TabIndex = 42
        Me.Panel項目.Controls.Add(Me.lbl_室外_電動車いす)
        '
        'ctl_室外_電動車いす
        '
        Me.ctl_室外_電動車いす.Tag = "室外_電動車いす,bit"
        Me.ctl_室外_電動車いす.Location = New System.Drawing.Point(650, 265)
        Me.ctl_室外_電動車いす.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室外_電動車いす.Name = "ctl_室外_電動車いす"
        Me.ctl_室外_電動車いす.TabIndex = 43
        Me.Panel項目.Controls.Add(Me.ctl_室外_電動車いす)
        '
        'lbl_室外_杖
        '
        Me.lbl_室外_杖.Text = "室外_杖"
        Me.lbl_室外_杖.Location = New System.Drawing.Point(5, 294)
        Me.lbl_室外_杖.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室外_杖.Name = "lbl_室外_杖"
        Me.lbl_室外_杖.TabIndex = 44
        Me.Panel項目.Controls.Add(Me.lbl_室外_杖)
        '
        'ctl_室外_杖
        '
        Me.ctl_室外_杖.Tag = "室外_杖,bit"
        Me.ctl_室外_杖.Location = New System.Drawing.Point(190, 291)
        Me.ctl_室外_杖.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室外_杖.Name = "ctl_室外_杖"
        Me.ctl_室外_杖.TabIndex = 45
        Me.Panel項目.Controls.Add(Me.ctl_室外_杖)
        '
        'lbl_室外_歩行器
        '
        Me.lbl_室外_歩行器.Text = "室外_歩行器"
        Me.lbl_室外_歩行器.Location = New System.Drawing.Point(465, 294)
        Me.lbl_室外_歩行器.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室外_歩行器.Name = "lbl_室外_歩行器"
        Me.lbl_室外_歩行器.TabIndex = 46
        Me.Panel項目.Controls.Add(Me.lbl_室外_歩行器)
        '
        'ctl_室外_歩行器
        '
        Me.ctl_室外_歩行器.Tag = "室外_歩行器,bit"
        Me.ctl_室外_歩行器.Location = New System.Drawing.Point(650, 291)
        Me.ctl_室外_歩行器.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室外_歩行器.Name = "ctl_室外_歩行器"
        Me.ctl_室外_歩行器.TabIndex = 47
        Me.Panel項目.Controls.Add(Me.ctl_室外_歩行器)
        '
        'lbl_室外_その他
        '
        Me.lbl_室外_その他.Text = "室外_その他"
        Me.lbl_室外_その他.Location = New System.Drawing.Point(5, 320)
        Me.lbl_室外_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室外_その他.Name = "lbl_室外_その他"
        Me.lbl_室外_その他.TabIndex = 48
        Me.Panel項目.Controls.Add(Me.lbl_室外_その他)
        '
        'ctl_室外_その他
        '
        Me.ctl_室外_その他.Tag = "室外_その他,bit"
        Me.ctl_室外_その他.Location = New System.Drawing.Point(190, 317)
        Me.ctl_室外_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室外_その他.Name = "ctl_室外_その他"
        Me.ctl_室外_その他.TabIndex = 49
        Me.Panel項目.Controls.Add(Me.ctl_室外_その他)
        '
        'lbl_c04室外_その他_テキスト
        '
        Me.lbl_c04室外_その他_テキスト.Text = "c04室外_その他_テキスト"
        Me.lbl_c04室外_その他_テキスト.Location = New System.Drawing.Point(465, 320)
        Me.lbl_c04室外_その他_テキスト.Size = New System.Drawing.Size(180, 18)
        Me.lbl_c04室外_その他_テキスト.Name = "lbl_c04室外_その他_テキスト"
        Me.lbl_c04室外_その他_テキスト.TabIndex = 50
        Me.Panel項目.Controls.Add(Me.lbl_c04室外_その他_テキスト)
        '
        'ctl_c04室外_その他_テキスト
        '
        Me.ctl_c04室外_その他_テキスト.Tag = "c04室外_その他_テキスト,varchar"
        Me.ctl_c04室外_その他_テキスト.Location = New System.Drawing.Point(650, 317)
        Me.ctl_c04室外_その他_テキスト.Size = New System.Drawing.Size(250, 20)
        Me.ctl_c04室外_その他_テキスト.Name = "ctl_c04室外_その他_テキスト"
        Me.ctl_c04室外_その他_テキスト.TabIndex = 51
        Me.Panel項目.Controls.Add(Me.ctl_c04室外_その他_テキスト)
        '
        'lbl_室内_車いす
        '
        Me.lbl_室内_車いす.Text = "室内_車いす"
        Me.lbl_室内_車いす.Location = New System.Drawing.Point(5, 346)
        Me.lbl_室内_車いす.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室内_車いす.Name = "lbl_室内_車いす"
        Me.lbl_室内_車いす.TabIndex = 52
        Me.Panel項目.Controls.Add(Me.lbl_室内_車いす)
        '
        'ctl_室内_車いす
        '
        Me.ctl_室内_車いす.Tag = "室内_車いす,bit"
        Me.ctl_室内_車いす.Location = New System.Drawing.Point(190, 343)
        Me.ctl_室内_車いす.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室内_車いす.Name = "ctl_室内_車いす"
        Me.ctl_室内_車いす.TabIndex = 53
        Me.Panel項目.Controls.Add(Me.ctl_室内_車いす)
        '
        'lbl_室内_電動車いす
        '
        Me.lbl_室内_電動車いす.Text = "室内_電動車いす"
        Me.lbl_室内_電動車いす.Location = New System.Drawing.Point(465, 346)
        Me.lbl_室内_電動車いす.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室内_電動車いす.Name = "lbl_室内_電動車いす"
        Me.lbl_室内_電動車いす.TabIndex = 54
        Me.Panel項目.Controls.Add(Me.lbl_室内_電動車いす)
        '
        'ctl_室内_電動車いす
        '
        Me.ctl_室内_電動車いす.Tag = "室内_電動車いす,bit"
        Me.ctl_室内_電動車いす.Location = New System.Drawing.Point(650, 343)
        Me.ctl_室内_電動車いす.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室内_電動車いす.Name = "ctl_室内_電動車いす"
        Me.ctl_室内_電動車いす.TabIndex = 55
        Me.Panel項目.Controls.Add(Me.ctl_室内_電動車いす)
        '
        'lbl_室内_杖
        '
        Me.lbl_室内_杖.Text = "室内_杖"
        Me.lbl_室内_杖.Location = New System.Drawing.Point(5, 372)
        Me.lbl_室内_杖.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室内_杖.Name = "lbl_室内_杖"
        Me.lbl_室内_杖.TabIndex = 56
        Me.Panel項目.Controls.Add(Me.lbl_室内_杖)
        '
        'ctl_室内_杖
        '
        Me.ctl_室内_杖.Tag = "室内_杖,bit"
        Me.ctl_室内_杖.Location = New System.Drawing.Point(190, 369)
        Me.ctl_室内_杖.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室内_杖.Name = "ctl_室内_杖"
        Me.ctl_室内_杖.TabIndex = 57
        Me.Panel項目.Controls.Add(Me.ctl_室内_杖)
        '
        'lbl_室内_歩行器
        '
        Me.lbl_室内_歩行器.Text = "室内_歩行器"
        Me.lbl_室内_歩行器.Location = New System.Drawing.Point(465, 372)
        Me.lbl_室内_歩行器.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室内_歩行器.Name = "lbl_室内_歩行器"
        Me.lbl_室内_歩行器.TabIndex = 58
        Me.Panel項目.Controls.Add(Me.lbl_室内_歩行器)
        '
        'ctl_室内_歩行器
        '
        Me.ctl_室内_歩行器.Tag = "室内_歩行器,bit"
        Me.ctl_室内_歩行器.Location = New System.Drawing.Point(650, 369)
        Me.ctl_室内_歩行器.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室内_歩行器.Name = "ctl_室内_歩行器"
        Me.ctl_室内_歩行器.TabIndex = 59
        Me.Panel項目.Controls.Add(Me.ctl_室内_歩行器)
        '
        'lbl_室内_その他
        '
        Me.lbl_室内_その他.Text = "室内_その他"
        Me.lbl_室内_その他.Location = New System.Drawing.Point(5, 398)
        Me.lbl_室内_その他.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室内_その他.Name = "lbl_室内_その他"
        Me.lbl_室内_その他.TabIndex = 60
        Me.Panel項目.Controls.Add(Me.lbl_室内_その他)
        '
        'ctl_室内_その他
        '
        Me.ctl_室内_その他.Tag = "室内_その他,bit"
        Me.ctl_室内_その他.Location = New System.Drawing.Point(190, 395)
        Me.ctl_室内_その他.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室内_その他.Name = "ctl_室内_その他"
        Me.ctl_室内_その他.TabIndex = 61
        Me.Panel項目.Controls.Add(Me.ctl_室内_その他)
        '
        'lbl_c04室内_その他_テキスト
        '
        Me.lbl_c04室内_その他_テキスト.Text = "c04室内_その他_テキスト"
        Me.lbl_c04室内_その他_テキスト.Location = New System.Drawing.Point(465, 398)
        Me.lbl_c04室内_その他_テキスト.Size = New System.Drawing.Size(180, 18)
        Me.lbl_c04室内_その他_テキスト.Name = "lbl_c04室内_その他_テキスト"
        Me.lbl_c04室内_その他_テキスト.TabIndex = 62
        Me.Panel項目.Controls.Add(Me.lbl_c04室内_その他_テキスト)
        '
        'ctl_c04室内_その他_テキスト
        '
        Me.ctl_c04室内_その他_テキスト.Tag = "c04室内_その他_テキスト,varchar"
        Me.ctl_c04室内_その他_テキスト.Location = New System.Drawing.Point(650, 395)
        Me.ctl_c04室内_その他_テキスト.Size = New System.Drawing.Size(250, 20)
        Me.ctl_c04室内_その他_テキスト.Name = "ctl_c04室内_その他_テキスト"
        Me.ctl_c04室内_その他_テキスト.TabIndex = 63
        Me.Panel項目.Controls.Add(Me.ctl_c04室内_その他_テキスト)
        '
        'lbl_洗濯機
        '
        Me.lbl_洗濯機.Text = "洗濯機"
        Me.lbl_洗濯機.Location = New System.Drawing.Point(5, 424)
        Me.lbl_洗濯機.Size = New System.Drawing.Size(180, 18)
        Me.lbl_洗濯機.Name = "lbl_洗濯機"
        Me.lbl_洗濯機.TabIndex = 64
        Me.Panel項目.Controls.Add(Me.lbl_洗濯機)
        '
        'ctl_洗濯機
        '
        Me.ctl_洗濯機.Tag = "洗濯機,varchar"
        Me.ctl_洗濯機.Location = New System.Drawing.Point(190, 421)
        Me.ctl_洗濯機.Size = New System.Drawing.Size(250, 20)
        Me.ctl_洗濯機.Name = "ctl_洗濯機"
        Me.ctl_洗濯機.TabIndex = 65
        Me.Panel項目.Controls.Add(Me.ctl_洗濯機)
        '
        'lbl_湯沸器
        '
        Me.lbl_湯沸器.Text = "湯沸器"
        Me.lbl_湯沸器.Location = New System.Drawing.Point(465, 424)
        Me.lbl_湯沸器.Size = New System.Drawing.Size(180, 18)
        Me.lbl_湯沸器.Name = "lbl_湯沸器"
        Me.lbl_湯沸器.TabIndex = 66
        Me.Panel項目.Controls.Add(Me.lbl_湯沸器)
        '
        'ctl_湯沸器
        '
        Me.ctl_湯沸器.Tag = "湯沸器,varchar"
        Me.ctl_湯沸器.Location = New System.Drawing.Point(650, 421)
        Me.ctl_湯沸器.Size = New System.Drawing.Size(250, 20)
        Me.ctl_湯沸器.Name = "ctl_湯沸器"
        Me.ctl_湯沸器.TabIndex = 67
        Me.Panel項目.Controls.Add(Me.ctl_湯沸器)
        '
        'lbl_冷蔵庫
        '
        Me.lbl_冷蔵庫.Text = "冷蔵庫"
        Me.lbl_冷蔵庫.Location = New System.Drawing.Point(5, 450)
        Me.lbl_冷蔵庫.Size = New System.Drawing.Size(180, 18)
        Me.lbl_冷蔵庫.Name = "lbl_冷蔵庫"
        Me.lbl_冷蔵庫.TabIndex = 68
        Me.Panel項目.Controls.Add(Me.lbl_冷蔵庫)
        '
        'ctl_冷蔵庫
        '
        Me.ctl_冷蔵庫.Tag = "冷蔵庫,varchar"
        Me.ctl_冷蔵庫.Location = New System.Drawing.Point(190, 447)
        Me.ctl_冷蔵庫.Size = New System.Drawing.Size(250, 20)
        Me.ctl_冷蔵庫.Name = "ctl_冷蔵庫"
        Me.ctl_冷蔵庫.TabIndex = 69
        Me.Panel項目.Controls.Add(Me.ctl_冷蔵庫)
        '
        'lbl_周辺環境
        '
        Me.lbl_周辺環境.Text = "周辺環境"
        Me.lbl_周辺環境.Location = New System.Drawing.Point(465, 450)
        Me.lbl_周辺環境.Size = New System.Drawing.Size(180, 18)
        Me.lbl_周辺環境.Name = "lbl_周辺環境"
        Me.lbl_周辺環境.TabIndex = 70
        Me.Panel項目.Controls.Add(Me.lbl_周辺環境)
        '
        'ctl_周辺環境
        '
        Me.ctl_周辺環境.Tag = "周辺環境,varchar"
        Me.ctl_周辺環境.Location = New System.Drawing.Point(650, 447)
        Me.ctl_周辺環境.Size = New System.Drawing.Size(250, 20)
        Me.ctl_周辺環境.Name = "ctl_周辺環境"
        Me.ctl_周辺環境.TabIndex = 71
        Me.Panel項目.Controls.Add(Me.ctl_周辺環境)
        '
        'lbl_室外_福祉機器使用
        '
        Me.lbl_室外_福祉機器使用.Text = "室外_福祉機器使用"
        Me.lbl_室外_福祉機器使用.Location = New System.Drawing.Point(5, 476)
        Me.lbl_室外_福祉機器使用.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室外_福祉機器使用.Name = "lbl_室外_福祉機器使用"
        Me.lbl_室外_福祉機器使用.TabIndex = 72
        Me.Panel項目.Controls.Add(Me.lbl_室外_福祉機器使用)
        '
        'ctl_室外_福祉機器使用
        '
        Me.ctl_室外_福祉機器使用.Tag = "室外_福祉機器使用,varchar"
        Me.ctl_室外_福祉機器使用.Location = New System.Drawing.Point(190, 473)
        Me.ctl_室外_福祉機器使用.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室外_福祉機器使用.Name = "ctl_室外_福祉機器使用"
        Me.ctl_室外_福祉機器使用.TabIndex = 73
        Me.Panel項目.Controls.Add(Me.ctl_室外_福祉機器使用)
        '
        'lbl_室内_福祉機器使用
        '
        Me.lbl_室内_福祉機器使用.Text = "室内_福祉機器使用"
        Me.lbl_室内_福祉機器使用.Location = New System.Drawing.Point(465, 476)
        Me.lbl_室内_福祉機器使用.Size = New System.Drawing.Size(180, 18)
        Me.lbl_室内_福祉機器使用.Name = "lbl_室内_福祉機器使用"
        Me.lbl_室内_福祉機器使用.TabIndex = 74
        Me.Panel項目.Controls.Add(Me.lbl_室内_福祉機器使用)
        '
        'ctl_室内_福祉機器使用
        '
        Me.ctl_室内_福祉機器使用.Tag = "室内_福祉機器使用,varchar"
        Me.ctl_室内_福祉機器使用.Location = New System.Drawing.Point(650, 473)
        Me.ctl_室内_福祉機器使用.Size = New System.Drawing.Size(250, 20)
        Me.ctl_室内_福祉機器使用.Name = "ctl_室内_福祉機器使用"
        Me.ctl_室内_福祉機器使用.TabIndex = 75
        Me.Panel項目.Controls.Add(Me.ctl_室内_福祉機器使用)
        '
        'fガイドライン04_住居の状況
        '
        Me.ClientSize = New System.Drawing.Size(960, 615)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "ガイドライン04_住居の状況"
        Me.Name = "fガイドライン04_住居の状況"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label作成日 As System.Windows.Forms.Label
    Friend WithEvents cmbアセスメント作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents Label認定調査 As System.Windows.Forms.Label
    Friend WithEvents cmb認定調査実施日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Myガイドラインボタン1 As FirstCareV5.Myガイドラインボタン
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl_住居 As System.Windows.Forms.Label
    Friend WithEvents ctl_住居 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_住居分類 As System.Windows.Forms.Label
    Friend WithEvents ctl_住居分類 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_住居その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_住居その他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_ア As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_ア As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_イ As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_イ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_c04居室等の状況_イ_コンボ As System.Windows.Forms.Label
    Friend WithEvents ctl_c04居室等の状況_イ_コンボ As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_居室等の状況_イ_エレベーター As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_イ_エレベーター As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_ウ As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_ウ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_ウ_他 As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_ウ_他 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_ウ_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_ウ_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_エ As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_エ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_オ As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_オ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居室等の状況_カ As System.Windows.Forms.Label
    Friend WithEvents ctl_居室等の状況_カ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_トイレ_ア As System.Windows.Forms.Label
    Friend WithEvents ctl_トイレ_ア As System.Windows.Forms.TextBox
    Friend WithEvents lbl_トイレ_ア_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_トイレ_ア_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_トイレ_イ As System.Windows.Forms.Label
    Friend WithEvents ctl_トイレ_イ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_トイレ_ウ As System.Windows.Forms.Label
    Friend WithEvents ctl_トイレ_ウ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_浴室_ア As System.Windows.Forms.Label
    Friend WithEvents ctl_浴室_ア As System.Windows.Forms.TextBox
    Friend WithEvents lbl_浴室_イ As System.Windows.Forms.Label
    Friend WithEvents ctl_浴室_イ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_浴室_ウ As System.Windows.Forms.Label
    Friend WithEvents ctl_浴室_ウ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_室外_車いす As System.Windows.Forms.Label
    Friend WithEvents ctl_室外_車いす As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室外_電動車いす As System.Windows.Forms.Label
    Friend WithEvents ctl_室外_電動車いす As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室外_杖 As System.Windows.Forms.Label
    Friend WithEvents ctl_室外_杖 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室外_歩行器 As System.Windows.Forms.Label
    Friend WithEvents ctl_室外_歩行器 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室外_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_室外_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_c04室外_その他_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_c04室外_その他_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_室内_車いす As System.Windows.Forms.Label
    Friend WithEvents ctl_室内_車いす As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室内_電動車いす As System.Windows.Forms.Label
    Friend WithEvents ctl_室内_電動車いす As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室内_杖 As System.Windows.Forms.Label
    Friend WithEvents ctl_室内_杖 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室内_歩行器 As System.Windows.Forms.Label
    Friend WithEvents ctl_室内_歩行器 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_室内_その他 As System.Windows.Forms.Label
    Friend WithEvents ctl_室内_その他 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_c04室内_その他_テキスト As System.Windows.Forms.Label
    Friend WithEvents ctl_c04室内_その他_テキスト As System.Windows.Forms.TextBox
    Friend WithEvents lbl_洗濯機 As System.Windows.Forms.Label
    Friend WithEvents ctl_洗濯機 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_湯沸器 As System.Windows.Forms.Label
    Friend WithEvents ctl_湯沸器 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_冷蔵庫 As System.Windows.Forms.Label
    Friend WithEvents ctl_冷蔵庫 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_周辺環境 As System.Windows.Forms.Label
    Friend WithEvents ctl_周辺環境 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_室外_福祉機器使用 As System.Windows.Forms.Label
    Friend WithEvents ctl_室外_福祉機器使用 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_室内_福祉機器使用 As System.Windows.Forms.Label
    Friend WithEvents ctl_室内_福祉機器使用 As System.Windows.Forms.TextBox
End Class
