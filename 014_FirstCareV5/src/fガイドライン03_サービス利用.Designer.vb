<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン03_サービス利用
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
        Me.lbl_訪問介護 = New System.Windows.Forms.Label()
        Me.ctl_訪問介護 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問入浴介護 = New System.Windows.Forms.Label()
        Me.ctl_訪問入浴介護 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問看護 = New System.Windows.Forms.Label()
        Me.ctl_訪問看護 = New System.Windows.Forms.TextBox()
        Me.lbl_訪問リハビリ = New System.Windows.Forms.Label()
        Me.ctl_訪問リハビリ = New System.Windows.Forms.TextBox()
        Me.lbl_居宅療養 = New System.Windows.Forms.Label()
        Me.ctl_居宅療養 = New System.Windows.Forms.TextBox()
        Me.lbl_通所介護 = New System.Windows.Forms.Label()
        Me.ctl_通所介護 = New System.Windows.Forms.TextBox()
        Me.lbl_通所リハビリ = New System.Windows.Forms.Label()
        Me.ctl_通所リハビリ = New System.Windows.Forms.TextBox()
        Me.lbl_福祉用具貸与 = New System.Windows.Forms.Label()
        Me.ctl_福祉用具貸与 = New System.Windows.Forms.TextBox()
        Me.lbl_短期特養 = New System.Windows.Forms.Label()
        Me.ctl_短期特養 = New System.Windows.Forms.TextBox()
        Me.lbl_短期老健 = New System.Windows.Forms.Label()
        Me.ctl_短期老健 = New System.Windows.Forms.TextBox()
        Me.lbl_認知症対応 = New System.Windows.Forms.Label()
        Me.ctl_認知症対応 = New System.Windows.Forms.TextBox()
        Me.lbl_特定施設 = New System.Windows.Forms.Label()
        Me.ctl_特定施設 = New System.Windows.Forms.TextBox()
        Me.lbl_福祉用具購入 = New System.Windows.Forms.Label()
        Me.ctl_福祉用具購入 = New System.Windows.Forms.TextBox()
        Me.lbl_住宅改修 = New System.Windows.Forms.Label()
        Me.ctl_住宅改修 = New System.Windows.Forms.TextBox()
        Me.lbl_市町村特別給付 = New System.Windows.Forms.Label()
        Me.ctl_市町村特別給付 = New System.Windows.Forms.TextBox()
        Me.lbl_介護予防 = New System.Windows.Forms.Label()
        Me.ctl_介護予防 = New System.Windows.Forms.TextBox()
        Me.lbl_介護予防_回数 = New System.Windows.Forms.Label()
        Me.ctl_介護予防_回数 = New System.Windows.Forms.TextBox()
        Me.lbl_生活支援員 = New System.Windows.Forms.Label()
        Me.ctl_生活支援員 = New System.Windows.Forms.TextBox()
        Me.lbl_ふれあい = New System.Windows.Forms.Label()
        Me.ctl_ふれあい = New System.Windows.Forms.TextBox()
        Me.lbl_訪問食事 = New System.Windows.Forms.Label()
        Me.ctl_訪問食事 = New System.Windows.Forms.TextBox()
        Me.lbl_福祉用具販売 = New System.Windows.Forms.Label()
        Me.ctl_福祉用具販売 = New System.Windows.Forms.TextBox()
        Me.lbl_夜間対応型訪問介護 = New System.Windows.Forms.Label()
        Me.ctl_夜間対応型訪問介護 = New System.Windows.Forms.TextBox()
        Me.lbl_認知症対応型通所介護 = New System.Windows.Forms.Label()
        Me.ctl_認知症対応型通所介護 = New System.Windows.Forms.TextBox()
        Me.lbl_小規模多機能型居宅介護 = New System.Windows.Forms.Label()
        Me.ctl_小規模多機能型居宅介護 = New System.Windows.Forms.TextBox()
        Me.lbl_地域密着型特定施設入居者生活介護 = New System.Windows.Forms.Label()
        Me.ctl_地域密着型特定施設入居者生活介護 = New System.Windows.Forms.TextBox()
        Me.lbl_地域密着型介護老人福祉施設 = New System.Windows.Forms.Label()
        Me.ctl_地域密着型介護老人福祉施設 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_0 = New System.Windows.Forms.Label()
        Me.ctl_その他_0 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_1 = New System.Windows.Forms.Label()
        Me.ctl_その他_1 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_2 = New System.Windows.Forms.Label()
        Me.ctl_その他_2 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_3 = New System.Windows.Forms.Label()
        Me.ctl_その他_3 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_回数_0 = New System.Windows.Forms.Label()
        Me.ctl_その他_回数_0 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_回数_1 = New System.Windows.Forms.Label()
        Me.ctl_その他_回数_1 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_回数_2 = New System.Windows.Forms.Label()
        Me.ctl_その他_回数_2 = New System.Windows.Forms.TextBox()
        Me.lbl_その他_回数_3 = New System.Windows.Forms.Label()
        Me.ctl_その他_回数_3 = New System.Windows.Forms.TextBox()
        Me.lbl_洗濯 = New System.Windows.Forms.Label()
        Me.ctl_洗濯 = New System.Windows.Forms.TextBox()
        Me.lbl_移送 = New System.Windows.Forms.Label()
        Me.ctl_移送 = New System.Windows.Forms.TextBox()
        Me.lbl_友愛 = New System.Windows.Forms.Label()
        Me.ctl_友愛 = New System.Windows.Forms.TextBox()
        Me.lbl_老人福祉 = New System.Windows.Forms.Label()
        Me.ctl_老人福祉 = New System.Windows.Forms.TextBox()
        Me.lbl_憩いの家 = New System.Windows.Forms.Label()
        Me.ctl_憩いの家 = New System.Windows.Forms.TextBox()
        Me.lbl_ガイドヘルパー = New System.Windows.Forms.Label()
        Me.ctl_ガイドヘルパー = New System.Windows.Forms.TextBox()
        Me.lbl_身障 = New System.Windows.Forms.Label()
        Me.ctl_身障 = New System.Windows.Forms.TextBox()
        Me.lbl_老齢 = New System.Windows.Forms.Label()
        Me.ctl_老齢 = New System.Windows.Forms.TextBox()
        Me.lbl_障害 = New System.Windows.Forms.Label()
        Me.ctl_障害 = New System.Windows.Forms.TextBox()
        Me.lbl_遺族 = New System.Windows.Forms.Label()
        Me.ctl_遺族 = New System.Windows.Forms.TextBox()
        Me.lbl_恩給 = New System.Windows.Forms.Label()
        Me.ctl_恩給 = New System.Windows.Forms.CheckBox()
        Me.lbl_特別障害者手当 = New System.Windows.Forms.Label()
        Me.ctl_特別障害者手当 = New System.Windows.Forms.CheckBox()
        Me.lbl_生活保護 = New System.Windows.Forms.Label()
        Me.ctl_生活保護 = New System.Windows.Forms.CheckBox()
        Me.lbl_生活福祉資金貸付 = New System.Windows.Forms.Label()
        Me.ctl_生活福祉資金貸付 = New System.Windows.Forms.CheckBox()
        Me.lbl_高齢者住宅整備資金貸付 = New System.Windows.Forms.Label()
        Me.ctl_高齢者住宅整備資金貸付 = New System.Windows.Forms.CheckBox()
        Me.lbl_地域福祉権利擁護事業 = New System.Windows.Forms.Label()
        Me.ctl_地域福祉権利擁護事業 = New System.Windows.Forms.CheckBox()
        Me.lbl_成年後見人制度 = New System.Windows.Forms.Label()
        Me.ctl_成年後見人制度 = New System.Windows.Forms.TextBox()
        Me.lbl_後見人等 = New System.Windows.Forms.Label()
        Me.ctl_後見人等 = New System.Windows.Forms.TextBox()
        Me.lbl_健康保険_0 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_0 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_1 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_1 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_2 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_2 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_3 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_3 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_4 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_4 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_5 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_5 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_6 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_6 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_7 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_7 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康保険_8 = New System.Windows.Forms.Label()
        Me.ctl_健康保険_8 = New System.Windows.Forms.CheckBox()
        Me.lbl_労災保険 = New System.Windows.Forms.Label()
        Me.ctl_労災保険 = New System.Windows.Forms.TextBox()
        Me.lbl_健康手帳の交付 = New System.Windows.Forms.Label()
        Me.ctl_健康手帳の交付 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康診査 = New System.Windows.Forms.Label()
        Me.ctl_健康診査 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康教育 = New System.Windows.Forms.Label()
        Me.ctl_健康教育 = New System.Windows.Forms.CheckBox()
        Me.lbl_訪問指導 = New System.Windows.Forms.Label()
        Me.ctl_訪問指導 = New System.Windows.Forms.CheckBox()
        Me.lbl_健康相談 = New System.Windows.Forms.Label()
        Me.ctl_健康相談 = New System.Windows.Forms.CheckBox()
        Me.lbl_機能訓練 = New System.Windows.Forms.Label()
        Me.ctl_機能訓練 = New System.Windows.Forms.CheckBox()
        Me.lbl_直近の入所 = New System.Windows.Forms.Label()
        Me.ctl_直近の入所 = New System.Windows.Forms.TextBox()
        Me.lbl_施設名 = New System.Windows.Forms.Label()
        Me.cmb施設名 = New System.Windows.Forms.ComboBox()
        Me.lbl_所在地 = New System.Windows.Forms.Label()
        Me.zip施設 = New FirstCareV5.MyYubin()
        Me.lbl_住所 = New System.Windows.Forms.Label()
        Me.txt施設_住所 = New System.Windows.Forms.TextBox()
        Me.lbl_tel = New System.Windows.Forms.Label()
        Me.MyTel_施設 = New FirstCareV5.MyTel()
        Me.lbl_時点_年月日 = New System.Windows.Forms.Label()
        Me.ctl_時点_年月日 = New FirstCareV5.MyDate()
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
        'lbl_訪問介護
        '
        Me.lbl_訪問介護.Text = "訪問介護"
        Me.lbl_訪問介護.Location = New System.Drawing.Point(5, 8)
        Me.lbl_訪問介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_訪問介護.Name = "lbl_訪問介護"
        Me.lbl_訪問介護.TabIndex = 0
        Me.Panel項目.Controls.Add(Me.lbl_訪問介護)
        '
        'ctl_訪問介護
        '
        Me.ctl_訪問介護.Tag = "訪問介護,varchar"
        Me.ctl_訪問介護.Location = New System.Drawing.Point(190, 5)
        Me.ctl_訪問介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_訪問介護.Name = "ctl_訪問介護"
        Me.ctl_訪問介護.TabIndex = 1
        Me.Panel項目.Controls.Add(Me.ctl_訪問介護)
        '
        'lbl_訪問入浴介護
        '
        Me.lbl_訪問入浴介護.Text = "訪問入浴介護"
        Me.lbl_訪問入浴介護.Location = New System.Drawing.Point(465, 8)
        Me.lbl_訪問入浴介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_訪問入浴介護.Name = "lbl_訪問入浴介護"
        Me.lbl_訪問入浴介護.TabIndex = 2
        Me.Panel項目.Controls.Add(Me.lbl_訪問入浴介護)
        '
        'ctl_訪問入浴介護
        '
        Me.ctl_訪問入浴介護.Tag = "訪問入浴介護,varchar"
        Me.ctl_訪問入浴介護.Location = New System.Drawing.Point(650, 5)
        Me.ctl_訪問入浴介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_訪問入浴介護.Name = "ctl_訪問入浴介護"
        Me.ctl_訪問入浴介護.TabIndex = 3
        Me.Panel項目.Controls.Add(Me.ctl_訪問入浴介護)
        '
        'lbl_訪問看護
        '
        Me.lbl_訪問看護.Text = "訪問看護"
        Me.lbl_訪問看護.Location = New System.Drawing.Point(5, 34)
        Me.lbl_訪問看護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_訪問看護.Name = "lbl_訪問看護"
        Me.lbl_訪問看護.TabIndex = 4
        Me.Panel項目.Controls.Add(Me.lbl_訪問看護)
        '
        'ctl_訪問看護
        '
        Me.ctl_訪問看護.Tag = "訪問看護,varchar"
        Me.ctl_訪問看護.Location = New System.Drawing.Point(190, 31)
        Me.ctl_訪問看護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_訪問看護.Name = "ctl_訪問看護"
        Me.ctl_訪問看護.TabIndex = 5
        Me.Panel項目.Controls.Add(Me.ctl_訪問看護)
        '
        'lbl_訪問リハビリ
        '
        Me.lbl_訪問リハビリ.Text = "訪問リハビリ"
        Me.lbl_訪問リハビリ.Location = New System.Drawing.Point(465, 34)
        Me.lbl_訪問リハビリ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_訪問リハビリ.Name = "lbl_訪問リハビリ"
        Me.lbl_訪問リハビリ.TabIndex = 6
        Me.Panel項目.Controls.Add(Me.lbl_訪問リハビリ)
        '
        'ctl_訪問リハビリ
        '
        Me.ctl_訪問リハビリ.Tag = "訪問リハビリ,varchar"
        Me.ctl_訪問リハビリ.Location = New System.Drawing.Point(650, 31)
        Me.ctl_訪問リハビリ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_訪問リハビリ.Name = "ctl_訪問リハビリ"
        Me.ctl_訪問リハビリ.TabIndex = 7
        Me.Panel項目.Controls.Add(Me.ctl_訪問リハビリ)
        '
        'lbl_居宅療養
        '
        Me.lbl_居宅療養.Text = "居宅療養"
        Me.lbl_居宅療養.Location = New System.Drawing.Point(5, 60)
        Me.lbl_居宅療養.Size = New System.Drawing.Size(180, 18)
        Me.lbl_居宅療養.Name = "lbl_居宅療養"
        Me.lbl_居宅療養.TabIndex = 8
        Me.Panel項目.Controls.Add(Me.lbl_居宅療養)
        '
        'ctl_居宅療養
        '
        Me.ctl_居宅療養.Tag = "居宅療養,varchar"
        Me.ctl_居宅療養.Location = New System.Drawing.Point(190, 57)
        Me.ctl_居宅療養.Size = New System.Drawing.Size(250, 20)
        Me.ctl_居宅療養.Name = "ctl_居宅療養"
        Me.ctl_居宅療養.TabIndex = 9
        Me.Panel項目.Controls.Add(Me.ctl_居宅療養)
        '
        'lbl_通所介護
        '
        Me.lbl_通所介護.Text = "通所介護"
        Me.lbl_通所介護.Location = New System.Drawing.Point(465, 60)
        Me.lbl_通所介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_通所介護.Name = "lbl_通所介護"
        Me.lbl_通所介護.TabIndex = 10
        Me.Panel項目.Controls.Add(Me.lbl_通所介護)
        '
        'ctl_通所介護
        '
        Me.ctl_通所介護.Tag = "通所介護,varchar"
        Me.ctl_通所介護.Location = New System.Drawing.Point(650, 57)
        Me.ctl_通所介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_通所介護.Name = "ctl_通所介護"
        Me.ctl_通所介護.TabIndex = 11
        Me.Panel項目.Controls.Add(Me.ctl_通所介護)
        '
        'lbl_通所リハビリ
        '
        Me.lbl_通所リハビリ.Text = "通所リハビリ"
        Me.lbl_通所リハビリ.Location = New System.Drawing.Point(5, 86)
        Me.lbl_通所リハビリ.Size = New System.Drawing.Size(180, 18)
        Me.lbl_通所リハビリ.Name = "lbl_通所リハビリ"
        Me.lbl_通所リハビリ.TabIndex = 12
        Me.Panel項目.Controls.Add(Me.lbl_通所リハビリ)
        '
        'ctl_通所リハビリ
        '
        Me.ctl_通所リハビリ.Tag = "通所リハビリ,varchar"
        Me.ctl_通所リハビリ.Location = New System.Drawing.Point(190, 83)
        Me.ctl_通所リハビリ.Size = New System.Drawing.Size(250, 20)
        Me.ctl_通所リハビリ.Name = "ctl_通所リハビリ"
        Me.ctl_通所リハビリ.TabIndex = 13
        Me.Panel項目.Controls.Add(Me.ctl_通所リハビリ)
        '
        'lbl_福祉用具貸与
        '
        Me.lbl_福祉用具貸与.Text = "福祉用具貸与"
        Me.lbl_福祉用具貸与.Location = New System.Drawing.Point(465, 86)
        Me.lbl_福祉用具貸与.Size = New System.Drawing.Size(180, 18)
        Me.lbl_福祉用具貸与.Name = "lbl_福祉用具貸与"
        Me.lbl_福祉用具貸与.TabIndex = 14
        Me.Panel項目.Controls.Add(Me.lbl_福祉用具貸与)
        '
        'ctl_福祉用具貸与
        '
        Me.ctl_福祉用具貸与.Tag = "福祉用具貸与,varchar"
        Me.ctl_福祉用具貸与.Location = New System.Drawing.Point(650, 83)
        Me.ctl_福祉用具貸与.Size = New System.Drawing.Size(250, 20)
        Me.ctl_福祉用具貸与.Name = "ctl_福祉用具貸与"
        Me.ctl_福祉用具貸与.TabIndex = 15
        Me.Panel項目.Controls.Add(Me.ctl_福祉用具貸与)
        '
        'lbl_短期特養
        '
        Me.lbl_短期特養.Text = "短期特養"
        Me.lbl_短期特養.Location = New System.Drawing.Point(5, 112)
        Me.lbl_短期特養.Size = New System.Drawing.Size(180, 18)
        Me.lbl_短期特養.Name = "lbl_短期特養"
        Me.lbl_短期特養.TabIndex = 16
        Me.Panel項目.Controls.Add(Me.lbl_短期特養)
        '
        'ctl_短期特養
        '
        Me.ctl_短期特養.Tag = "短期特養,varchar"
        Me.ctl_短期特養.Location = New System.Drawing.Point(190, 109)
        Me.ctl_短期特養.Size = New System.Drawing.Size(250, 20)
        Me.ctl_短期特養.Name = "ctl_短期特養"
        Me.ctl_短期特養.TabIndex = 17
        Me.Panel項目.Controls.Add(Me.ctl_短期特養)
        '
        'lbl_短期老健
        '
        Me.lbl_短期老健.Text = "短期老健"
        Me.lbl_短期老健.Location = New System.Drawing.Point(465, 112)
        Me.lbl_短期老健.Size = New System.Drawing.Size(180, 18)
        Me.lbl_短期老健.Name = "lbl_短期老健"
        Me.lbl_短期老健.TabIndex = 18
        Me.Panel項目.Controls.Add(Me.lbl_短期老健)
        '
        'ctl_短期老健
        '
        Me.ctl_短期老健.Tag = "短期老健,varchar"
        Me.ctl_短期老健.Location = New System.Drawing.Point(650, 109)
        Me.ctl_短期老健.Size = New System.Drawing.Size(250, 20)
        Me.ctl_短期老健.Name = "ctl_短期老健"
        Me.ctl_短期老健.TabIndex = 19
        Me.Panel項目.Controls.Add(Me.ctl_短期老健)
        '
        'lbl_認知症対応
        '
        Me.lbl_認知症対応.Text = "認知症対応"
        Me.lbl_認知症対応.Location = New System.Drawing.Point(5, 138)
        Me.lbl_認知症対応.Size = New System.Drawing.Size(180, 18)
        Me.lbl_認知症対応.Name = "lbl_認知症対応"
        Me.lbl_認知症対応.TabIndex = 20
        Me.Panel項目.Controls.Add(Me.lbl_認知症対応)
        '
        'ctl_認知症対応
        '
        Me.ctl_認知症対応.Tag = "認知症対応,varchar"
        Me.ctl_認知症対応.Location = New System.Drawing.Point(190, 135)
        Me.ctl_認知症対応.Size = New System.Drawing.Size(250, 20)
        Me.ctl_認知症対応.Name = "ctl_認知症対応"
        Me.ctl_認知症対応.TabIndex = 21
        Me.Panel項目.Controls.Add(Me.ctl_認知症対応)
        '
        'lbl_特定施設
        '
        Me.lbl_特定施設.Text = "特定施設"
        Me.lbl_特定施設.Location = New System.Drawing.Point(465, 138)
        Me.lbl_特定施設.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特定施設.Name = "lbl_特定施設"
        Me.lbl_特定施設.TabIndex = 22
        Me.Panel項目.Controls.Add(Me.lbl_特定施設)
        '
        'ctl_特定施設
        '
        Me.ctl_特定施設.Tag = "特定施設,varchar"
        Me.ctl_特定施設.Location = New System.Drawing.Point(650, 135)
        Me.ctl_特定施設.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特定施設.Name = "ctl_特定施設"
        Me.ctl_特定施設.TabIndex = 23
        Me.Panel項目.Controls.Add(Me.ctl_特定施設)
        '
        'lbl_福祉用具購入
        '
        Me.lbl_福祉用具購入.Text = "福祉用具購入"
        Me.lbl_福祉用具購入.Location = New System.Drawing.Point(5, 164)
        Me.lbl_福祉用具購入.Size = New System.Drawing.Size(180, 18)
        Me.lbl_福祉用具購入.Name = "lbl_福祉用具購入"
        Me.lbl_福祉用具購入.TabIndex = 24
        Me.Panel項目.Controls.Add(Me.lbl_福祉用具購入)
        '
        'ctl_福祉用具購入
        '
        Me.ctl_福祉用具購入.Tag = "福祉用具購入,varchar"
        Me.ctl_福祉用具購入.Location = New System.Drawing.Point(190, 161)
        Me.ctl_福祉用具購入.Size = New System.Drawing.Size(250, 20)
        Me.ctl_福祉用具購入.Name = "ctl_福祉用具購入"
        Me.ctl_福祉用具購入.TabIndex = 25
        Me.Panel項目.Controls.Add(Me.ctl_福祉用具購入)
        '
        'lbl_住宅改修
        '
        Me.lbl_住宅改修.Text = "住宅改修"
        Me.lbl_住宅改修.Location = New System.Drawing.Point(465, 164)
        Me.lbl_住宅改修.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住宅改修.Name = "lbl_住宅改修"
        Me.lbl_住宅改修.TabIndex = 26
        Me.Panel項目.Controls.Add(Me.lbl_住宅改修)
        '
        'ctl_住宅改修
        '
        Me.ctl_住宅改修.Tag = "住宅改修,varchar"
        Me.ctl_住宅改修.Location = New System.Drawing.Point(650, 161)
        Me.ctl_住宅改修.Size = New System.Drawing.Size(250, 20)
        Me.ctl_住宅改修.Name = "ctl_住宅改修"
        Me.ctl_住宅改修.TabIndex = 27
        Me.Panel項目.Controls.Add(Me.ctl_住宅改修)
        '
        'lbl_市町村特別給付
        '
        Me.lbl_市町村特別給付.Text = "市町村特別給付"
        Me.lbl_市町村特別給付.Location = New System.Drawing.Point(5, 190)
        Me.lbl_市町村特別給付.Size = New System.Drawing.Size(180, 18)
        Me.lbl_市町村特別給付.Name = "lbl_市町村特別給付"
        Me.lbl_市町村特別給付.TabIndex = 28
        Me.Panel項目.Controls.Add(Me.lbl_市町村特別給付)
        '
        'ctl_市町村特別給付
        '
        Me.ctl_市町村特別給付.Tag = "市町村特別給付,varchar"
        Me.ctl_市町村特別給付.Location = New System.Drawing.Point(190, 187)
        Me.ctl_市町村特別給付.Size = New System.Drawing.Size(250, 20)
        Me.ctl_市町村特別給付.Name = "ctl_市町村特別給付"
        Me.ctl_市町村特別給付.TabIndex = 29
        Me.Panel項目.Controls.Add(Me.ctl_市町村特別給付)
        '
        'lbl_介護予防
        '
        Me.lbl_介護予防.Text = "介護予防"
        Me.lbl_介護予防.Location = New System.Drawing.Point(465, 190)
        Me.lbl_介護予防.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護予防.Name = "lbl_介護予防"
        Me.lbl_介護予防.TabIndex = 30
        Me.Panel項目.Controls.Add(Me.lbl_介護予防)
        '
        'ctl_介護予防
        '
        Me.ctl_介護予防.Tag = "介護予防,varchar"
        Me.ctl_介護予防.Location = New System.Drawing.Point(650, 187)
        Me.ctl_介護予防.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護予防.Name = "ctl_介護予防"
        Me.ctl_介護予防.TabIndex = 31
        Me.Panel項目.Controls.Add(Me.ctl_介護予防)
        '
        'lbl_介護予防_回数
        '
        Me.lbl_介護予防_回数.Text = "介護予防_回数"
        Me.lbl_介護予防_回数.Location = New System.Drawing.Point(5, 216)
        Me.lbl_介護予防_回数.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護予防_回数.Name = "lbl_介護予防_回数"
        Me.lbl_介護予防_回数.TabIndex = 32
        Me.Panel項目.Controls.Add(Me.lbl_介護予防_回数)
        '
        'ctl_介護予防_回数
        '
        Me.ctl_介護予防_回数.Tag = "介護予防_回数,varchar"
        Me.ctl_介護予防_回数.Location = New System.Drawing.Point(190, 213)
        Me.ctl_介護予防_回数.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護予防_回数.Name = "ctl_介護予防_回数"
        Me.ctl_介護予防_回数.TabIndex = 33
        Me.Panel項目.Controls.Add(Me.ctl_介護予防_回数)
        '
        'lbl_生活支援員
        '
        Me.lbl_生活支援員.Text = "生活支援員"
        Me.lbl_生活支援員.Location = New System.Drawing.Point(465, 216)
        Me.lbl_生活支援員.Size = New System.Drawing.Size(180, 18)
        Me.lbl_生活支援員.Name = "lbl_生活支援員"
        Me.lbl_生活支援員.TabIndex = 34
        Me.Panel項目.Controls.Add(Me.lbl_生活支援員)
        '
        'ctl_生活支援員
        '
        Me.ctl_生活支援員.Tag = "生活支援員,varchar"
        Me.ctl_生活支援員.Location = New System.Drawing.Point(650, 213)
        Me.ctl_生活支援員.Size = New System.Drawing.Size(250, 20)
        Me.ctl_生活支援員.Name = "ctl_生活支援員"
        Me.ctl_生活支援員.TabIndex = 35
        Me.Panel項目.Controls.Add(Me.ctl_生活支援員)
        '
        'lbl_ふれあい
        '
        Me.lbl_ふれあい.Text = "ふれあい"
        Me.lbl_ふれあい.Location = New System.Drawing.Point(5, 242)
        Me.lbl_ふれあい.Size = New System.Drawing.Size(180, 18)
        Me.lbl_ふれあい.Name = "lbl_ふれあい"
        Me.lbl_ふれあい.TabIndex = 36
        Me.Panel項目.Controls.Add(Me.lbl_ふれあい)
        '
        'ctl_ふれあい
        '
        Me.ctl_ふれあい.Tag = "ふれあい,varchar"
        Me.ctl_ふれあい.Location = New System.Drawing.Point(190, 239)
        Me.ctl_ふれあい.Size = New System.Drawing.Size(250, 20)
        Me.ctl_ふれあい.Name = "ctl_ふれあい"
        Me.ctl_ふれあい.TabIndex = 37
        Me.Panel項目.Controls.Add(Me.ctl_ふれあい)
        '
        'lbl_訪問食事
        '
        Me.lbl_訪問食事.Text = "訪問食事"
        Me.lbl_訪問食事.Location = New System.Drawing.Point(465, 242)
        Me.lbl_訪問食事.Size = New System.Drawing.Size(180, 18)
        Me.lbl_訪問食事.Name = "lbl_訪問食事"
        Me.lbl_訪問食事.TabIndex = 38
        Me.Panel項目.Controls.Add(Me.lbl_訪問食事)
        '
        'ctl_訪問食事
        '
        Me.ctl_訪問食事.Tag = "訪問食事,varchar"
        Me.ctl_訪問食事.Location = New System.Drawing.Point(650, 239)
        Me.ctl_訪問食事.Size = New System.Drawing.Size(250, 20)
        Me.ctl_訪問食事.Name = "ctl_訪問食事"
        Me.ctl_訪問食事.TabIndex = 39
        Me.Panel項目.Controls.Add(Me.ctl_訪問食事)
        '
        'lbl_福祉用具販売
        '
        Me.lbl_福祉用具販売.Text = "福祉用具販売"
        Me.lbl_福祉用具販売.Location = New System.Drawing.Point(5, 268)
        Me.lbl_福祉用具販売.Size = New System.Drawing.Size(180, 18)
        Me.lbl_福祉用具販売.Name = "lbl_福祉用具販売"
        Me.lbl_福祉用具販売.TabIndex = 40
        Me.Panel項目.Controls.Add(Me.lbl_福祉用具販売)
        '
        'ctl_福祉用具販売
        '
        Me.ctl_福祉用具販売.Tag = "福祉用具販売,varchar"
        Me.ctl_福祉用具販売.Location = New System.Drawing.Point(190, 265)
        Me.ctl_福祉用具販売.Size = New System.Drawing.Size(250, 20)
        Me.ctl_福祉用具販売.Name = "ctl_福祉用具販売"
        Me.ctl_福祉用具販売.TabIndex = 41
        Me.Panel項目.Controls.Add(Me.ctl_福祉用具販売)
        '
        'lbl_夜間対応型訪問介護
        '
        Me.lbl_夜間対応型訪問介護.Text = "夜間対応型訪問介護"
        Me.lbl_夜間対応型訪問介護.Location = New System.Drawing.Point(465, 268)
        Me.lbl_夜間対応型訪問介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_夜間対応型訪問介護.Name = "lbl_夜間対応型訪問介護"
        Me.lbl_夜間対応型訪問介護.TabIndex = 42
        Me.Panel項目.Controls.Add(Me.lbl_夜間対応型訪問介護)
        '
        'ctl_夜間対応型訪問介護
        '
        Me.ctl_夜間対応型訪問介護.Tag = "夜間対応型訪問介護,varchar"
        Me.ctl_夜間対応型訪問介護.Location = New System.Drawing.Point(650, 265)
        Me.ctl_夜間対応型訪問介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_夜間対応型訪問介護.Name = "ctl_夜間対応型訪問介護"
        Me.ctl_夜間対応型訪問介護.TabIndex = 43
        Me.Panel項目.Controls.Add(Me.ctl_夜間対応型訪問介護)
        '
        'lbl_認知症対応型通所介護
        '
        Me.lbl_認知症対応型通所介護.Text = "認知症対応型通所介護"
        Me.lbl_認知症対応型通所介護.Location = New System.Drawing.Point(5, 294)
        Me.lbl_認知症対応型通所介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_認知症対応型通所介護.Name = "lbl_認知症対応型通所介護"
        Me.lbl_認知症対応型通所介護.TabIndex = 44
        Me.Panel項目.Controls.Add(Me.lbl_認知症対応型通所介護)
        '
        'ctl_認知症対応型通所介護
        '
        Me.ctl_認知症対応型通所介護.Tag = "認知症対応型通所介護,varchar"
        Me.ctl_認知症対応型通所介護.Location = New System.Drawing.Point(190, 291)
        Me.ctl_認知症対応型通所介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_認知症対応型通所介護.Name = "ctl_認知症対応型通所介護"
        Me.ctl_認知症対応型通所介護.TabIndex = 45
        Me.Panel項目.Controls.Add(Me.ctl_認知症対応型通所介護)
        '
        'lbl_小規模多機能型居宅介護
        '
        Me.lbl_小規模多機能型居宅介護.Text = "小規模多機能型居宅介護"
        Me.lbl_小規模多機能型居宅介護.Location = New System.Drawing.Point(465, 294)
        Me.lbl_小規模多機能型居宅介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_小規模多機能型居宅介護.Name = "lbl_小規模多機能型居宅介護"
        Me.lbl_小規模多機能型居宅介護.TabIndex = 46
        Me.Panel項目.Controls.Add(Me.lbl_小規模多機能型居宅介護)
        '
        'ctl_小規模多機能型居宅介護
        '
        Me.ctl_小規模多機能型居宅介護.Tag = "小規模多機能型居宅介護,varchar"
        Me.ctl_小規模多機能型居宅介護.Location = New System.Drawing.Point(650, 291)
        Me.ctl_小規模多機能型居宅介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_小規模多機能型居宅介護.Name = "ctl_小規模多機能型居宅介護"
        Me.ctl_小規模多機能型居宅介護.TabIndex = 47
        Me.Panel項目.Controls.Add(Me.ctl_小規模多機能型居宅介護)
        '
        'lbl_地域密着型特定施設入居者生活介護
        '
        Me.lbl_地域密着型特定施設入居者生活介護.Text = "地域密着型特定施設入居者生活介護"
        Me.lbl_地域密着型特定施設入居者生活介護.Location = New System.Drawing.Point(5, 320)
        Me.lbl_地域密着型特定施設入居者生活介護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_地域密着型特定施設入居者生活介護.Name = "lbl_地域密着型特定施設入居者生活介護"
        Me.lbl_地域密着型特定施設入居者生活介護.TabIndex = 48
        Me.Panel項目.Controls.Add(Me.lbl_地域密着型特定施設入居者生活介護)
        '
        'ctl_地域密着型特定施設入居者生活介護
        '
        Me.ctl_地域密着型特定施設入居者生活介護.Tag = "地域密着型特定施設入居者生活介護,varchar"
        Me.ctl_地域密着型特定施設入居者生活介護.Location = New System.Drawing.Point(190, 317)
        Me.ctl_地域密着型特定施設入居者生活介護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_地域密着型特定施設入居者生活介護.Name = "ctl_地域密着型特定施設入居者生活介護"
        Me.ctl_地域密着型特定施設入居者生活介護.TabIndex = 49
        Me.Panel項目.Controls.Add(Me.ctl_地域密着型特定施設入居者生活介護)
        '
        'lbl_地域密着型介護老人福祉施設
        '
        Me.lbl_地域密着型介護老人福祉施設.Text = "地域密着型介護老人福祉施設"
        Me.lbl_地域密着型介護老人福祉施設.Location = New System.Drawing.Point(465, 320)
        Me.lbl_地域密着型介護老人福祉施設.Size = New System.Drawing.Size(180, 18)
        Me.lbl_地域密着型介護老人福祉施設.Name = "lbl_地域密着型介護老人福祉施設"
        Me.lbl_地域密着型介護老人福祉施設.TabIndex = 50
        Me.Panel項目.Controls.Add(Me.lbl_地域密着型介護老人福祉施設)
        '
        'ctl_地域密着型介護老人福祉施設
        '
        Me.ctl_地域密着型介護老人福祉施設.Tag = "地域密着型介護老人福祉施設,varchar"
        Me.ctl_地域密着型介護老人福祉施設.Location = New System.Drawing.Point(650, 317)
        Me.ctl_地域密着型介護老人福祉施設.Size = New System.Drawing.Size(250, 20)
        Me.ctl_地域密着型介護老人福祉施設.Name = "ctl_地域密着型介護老人福祉施設"
        Me.ctl_地域密着型介護老人福祉施設.TabIndex = 51
        Me.Panel項目.Controls.Add(Me.ctl_地域密着型介護老人福祉施設)
        '
        'lbl_その他_0
        '
        Me.lbl_その他_0.Text = "その他_0"
        Me.lbl_その他_0.Location = New System.Drawing.Point(5, 346)
        Me.lbl_その他_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_0.Name = "lbl_その他_0"
        Me.lbl_その他_0.TabIndex = 52
        Me.Panel項目.Controls.Add(Me.lbl_その他_0)
        '
        'ctl_その他_0
        '
        Me.ctl_その他_0.Tag = "その他_0,varchar"
        Me.ctl_その他_0.Location = New System.Drawing.Point(190, 343)
        Me.ctl_その他_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_0.Name = "ctl_その他_0"
        Me.ctl_その他_0.TabIndex = 53
        Me.Panel項目.Controls.Add(Me.ctl_その他_0)
        '
        'lbl_その他_1
        '
        Me.lbl_その他_1.Text = "その他_1"
        Me.lbl_その他_1.Location = New System.Drawing.Point(465, 346)
        Me.lbl_その他_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_1.Name = "lbl_その他_1"
        Me.lbl_その他_1.TabIndex = 54
        Me.Panel項目.Controls.Add(Me.lbl_その他_1)
        '
        'ctl_その他_1
        '
        Me.ctl_その他_1.Tag = "その他_1,varchar"
        Me.ctl_その他_1.Location = New System.Drawing.Point(650, 343)
        Me.ctl_その他_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_1.Name = "ctl_その他_1"
        Me.ctl_その他_1.TabIndex = 55
        Me.Panel項目.Controls.Add(Me.ctl_その他_1)
        '
        'lbl_その他_2
        '
        Me.lbl_その他_2.Text = "その他_2"
        Me.lbl_その他_2.Location = New System.Drawing.Point(5, 372)
        Me.lbl_その他_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_2.Name = "lbl_その他_2"
        Me.lbl_その他_2.TabIndex = 56
        Me.Panel項目.Controls.Add(Me.lbl_その他_2)
        '
        'ctl_その他_2
        '
        Me.ctl_その他_2.Tag = "その他_2,varchar"
        Me.ctl_その他_2.Location = New System.Drawing.Point(190, 369)
        Me.ctl_その他_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_2.Name = "ctl_その他_2"
        Me.ctl_その他_2.TabIndex = 57
        Me.Panel項目.Controls.Add(Me.ctl_その他_2)
        '
        'lbl_その他_3
        '
        Me.lbl_その他_3.Text = "その他_3"
        Me.lbl_その他_3.Location = New System.Drawing.Point(465, 372)
        Me.lbl_その他_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_3.Name = "lbl_その他_3"
        Me.lbl_その他_3.TabIndex = 58
        Me.Panel項目.Controls.Add(Me.lbl_その他_3)
        '
        'ctl_その他_3
        '
        Me.ctl_その他_3.Tag = "その他_3,varchar"
        Me.ctl_その他_3.Location = New System.Drawing.Point(650, 369)
        Me.ctl_その他_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_3.Name = "ctl_その他_3"
        Me.ctl_その他_3.TabIndex = 59
        Me.Panel項目.Controls.Add(Me.ctl_その他_3)
        '
        'lbl_その他_回数_0
        '
        Me.lbl_その他_回数_0.Text = "その他_回数_0"
        Me.lbl_その他_回数_0.Location = New System.Drawing.Point(5, 398)
        Me.lbl_その他_回数_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_回数_0.Name = "lbl_その他_回数_0"
        Me.lbl_その他_回数_0.TabIndex = 60
        Me.Panel項目.Controls.Add(Me.lbl_その他_回数_0)
        '
        'ctl_その他_回数_0
        '
        Me.ctl_その他_回数_0.Tag = "その他_回数_0,varchar"
        Me.ctl_その他_回数_0.Location = New System.Drawing.Point(190, 395)
        Me.ctl_その他_回数_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_回数_0.Name = "ctl_その他_回数_0"
        Me.ctl_その他_回数_0.TabIndex = 61
        Me.Panel項目.Controls.Add(Me.ctl_その他_回数_0)
        '
        'lbl_その他_回数_1
        '
        Me.lbl_その他_回数_1.Text = "その他_回数_1"
        Me.lbl_その他_回数_1.Location = New System.Drawing.Point(465, 398)
        Me.lbl_その他_回数_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_回数_1.Name = "lbl_その他_回数_1"
        Me.lbl_その他_回数_1.TabIndex = 62
        Me.Panel項目.Controls.Add(Me.lbl_その他_回数_1)
        '
        'ctl_その他_回数_1
        '
        Me.ctl_その他_回数_1.Tag = "その他_回数_1,varchar"
        Me.ctl_その他_回数_1.Location = New System.Drawing.Point(650, 395)
        Me.ctl_その他_回数_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_回数_1.Name = "ctl_その他_回数_1"
        Me.ctl_その他_回数_1.TabIndex = 63
        Me.Panel項目.Controls.Add(Me.ctl_その他_回数_1)
        '
        'lbl_その他_回数_2
        '
        Me.lbl_その他_回数_2.Text = "その他_回数_2"
        Me.lbl_その他_回数_2.Location = New System.Drawing.Point(5, 424)
        Me.lbl_その他_回数_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_回数_2.Name = "lbl_その他_回数_2"
        Me.lbl_その他_回数_2.TabIndex = 64
        Me.Panel項目.Controls.Add(Me.lbl_その他_回数_2)
        '
        'ctl_その他_回数_2
        '
        Me.ctl_その他_回数_2.Tag = "その他_回数_2,varchar"
        Me.ctl_その他_回数_2.Location = New System.Drawing.Point(190, 421)
        Me.ctl_その他_回数_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_回数_2.Name = "ctl_その他_回数_2"
        Me.ctl_その他_回数_2.TabIndex = 65
        Me.Panel項目.Controls.Add(Me.ctl_その他_回数_2)
        '
        'lbl_その他_回数_3
        '
        Me.lbl_その他_回数_3.Text = "その他_回数_3"
        Me.lbl_その他_回数_3.Location = New System.Drawing.Point(465, 424)
        Me.lbl_その他_回数_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_その他_回数_3.Name = "lbl_その他_回数_3"
        Me.lbl_その他_回数_3.TabIndex = 66
        Me.Panel項目.Controls.Add(Me.lbl_その他_回数_3)
        '
        'ctl_その他_回数_3
        '
        Me.ctl_その他_回数_3.Tag = "その他_回数_3,varchar"
        Me.ctl_その他_回数_3.Location = New System.Drawing.Point(650, 421)
        Me.ctl_その他_回数_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_その他_回数_3.Name = "ctl_その他_回数_3"
        Me.ctl_その他_回数_3.TabIndex = 67
        Me.Panel項目.Controls.Add(Me.ctl_その他_回数_3)
        '
        'lbl_洗濯
        '
        Me.lbl_洗濯.Text = "洗濯"
        Me.lbl_洗濯.Location = New System.Drawing.Point(5, 450)
        Me.lbl_洗濯.Size = New System.Drawing.Size(180, 18)
        Me.lbl_洗濯.Name = "lbl_洗濯"
        Me.lbl_洗濯.TabIndex = 68
        Me.Panel項目.Controls.Add(Me.lbl_洗濯)
        '
        'ctl_洗濯
        '
        Me.ctl_洗濯.Tag = "洗濯,varchar"
        Me.ctl_洗濯.Location = New System.Drawing.Point(190, 447)
        Me.ctl_洗濯.Size = New System.Drawing.Size(250, 20)
        Me.ctl_洗濯.Name = "ctl_洗濯"
        Me.ctl_洗濯.TabIndex = 69
        Me.Panel項目.Controls.Add(Me.ctl_洗濯)
        '
        'lbl_移送
        '
        Me.lbl_移送.Text = "移送"
        Me.lbl_移送.Location = New System.Drawing.Point(465, 450)
        Me.lbl_移送.Size = New System.Drawing.Size(180, 18)
        Me.lbl_移送.Name = "lbl_移送"
        Me.lbl_移送.TabIndex = 70
        Me.Panel項目.Controls.Add(Me.lbl_移送)
        '
        'ctl_移送
        '
        Me.ctl_移送.Tag = "移送,varchar"
        Me.ctl_移送.Location = New System.Drawing.Point(650, 447)
        Me.ctl_移送.Size = New System.Drawing.Size(250, 20)
        Me.ctl_移送.Name = "ctl_移送"
        Me.ctl_移送.TabIndex = 71
        Me.Panel項目.Controls.Add(Me.ctl_移送)
        '
        'lbl_友愛
        '
        Me.lbl_友愛.Text = "友愛"
        Me.lbl_友愛.Location = New System.Drawing.Point(5, 476)
        Me.lbl_友愛.Size = New System.Drawing.Size(180, 18)
        Me.lbl_友愛.Name = "lbl_友愛"
        Me.lbl_友愛.TabIndex = 72
        Me.Panel項目.Controls.Add(Me.lbl_友愛)
        '
        'ctl_友愛
        '
        Me.ctl_友愛.Tag = "友愛,varchar"
        Me.ctl_友愛.Location = New System.Drawing.Point(190, 473)
        Me.ctl_友愛.Size = New System.Drawing.Size(250, 20)
        Me.ctl_友愛.Name = "ctl_友愛"
        Me.ctl_友愛.TabIndex = 73
        Me.Panel項目.Controls.Add(Me.ctl_友愛)
        '
        'lbl_老人福祉
        '
        Me.lbl_老人福祉.Text = "老人福祉"
        Me.lbl_老人福祉.Location = New System.Drawing.Point(465, 476)
        Me.lbl_老人福祉.Size = New System.Drawing.Size(180, 18)
        Me.lbl_老人福祉.Name = "lbl_老人福祉"
        Me.lbl_老人福祉.TabIndex = 74
        Me.Panel項目.Controls.Add(Me.lbl_老人福祉)
        '
        'ctl_老人福祉
        '
        Me.ctl_老人福祉.Tag = "老人福祉,varchar"
        Me.ctl_老人福祉.Location = New System.Drawing.Point(650, 473)
        Me.ctl_老人福祉.Size = New System.Drawing.Size(250, 20)
        Me.ctl_老人福祉.Name = "ctl_老人福祉"
        Me.ctl_老人福祉.TabIndex = 75
        Me.Panel項目.Controls.Add(Me.ctl_老人福祉)
        '
        'lbl_憩いの家
        '
        Me.lbl_憩いの家.Text = "憩いの家"
        Me.lbl_憩いの家.Location = New System.Drawing.Point(5, 502)
        Me.lbl_憩いの家.Size = New System.Drawing.Size(180, 18)
        Me.lbl_憩いの家.Name = "lbl_憩いの家"
        Me.lbl_憩いの家.TabIndex = 76
        Me.Panel項目.Controls.Add(Me.lbl_憩いの家)
        '
        'ctl_憩いの家
        '
        Me.ctl_憩いの家.Tag = "憩いの家,varchar"
        Me.ctl_憩いの家.Location = New System.Drawing.Point(190, 499)
        Me.ctl_憩いの家.Size = New System.Drawing.Size(250, 20)
        Me.ctl_憩いの家.Name = "ctl_憩いの家"
        Me.ctl_憩いの家.TabIndex = 77
        Me.Panel項目.Controls.Add(Me.ctl_憩いの家)
        '
        'lbl_ガイドヘルパー
        '
        Me.lbl_ガイドヘルパー.Text = "ガイドヘルパー"
        Me.lbl_ガイドヘルパー.Location = New System.Drawing.Point(465, 502)
        Me.lbl_ガイドヘルパー.Size = New System.Drawing.Size(180, 18)
        Me.lbl_ガイドヘルパー.Name = "lbl_ガイドヘルパー"
        Me.lbl_ガイドヘルパー.TabIndex = 78
        Me.Panel項目.Controls.Add(Me.lbl_ガイドヘルパー)
        '
        'ctl_ガイドヘルパー
        '
        Me.ctl_ガイドヘルパー.Tag = "ガイドヘルパー,varchar"
        Me.ctl_ガイドヘルパー.Location = New System.Drawing.Point(650, 499)
        Me.ctl_ガイドヘルパー.Size = New System.Drawing.Size(250, 20)
        Me.ctl_ガイドヘルパー.Name = "ctl_ガイドヘルパー"
        Me.ctl_ガイドヘルパー.TabIndex = 79
        Me.Panel項目.Controls.Add(Me.ctl_ガイドヘルパー)
        '
        'lbl_身障
        '
        Me.lbl_身障.Text = "身障"
        Me.lbl_身障.Location = New System.Drawing.Point(5, 528)
        Me.lbl_身障.Size = New System.Drawing.Size(180, 18)
        Me.lbl_身障.Name = "lbl_身障"
        Me.lbl_身障.TabIndex = 80
        Me.Panel項目.Controls.Add(Me.lbl_身障)
        '
        'ctl_身障
        '
        Me.ctl_身障.Tag = "身障,varchar"
        Me.ctl_身障.Location = New System.Drawing.Point(190, 525)
        Me.ctl_身障.Size = New System.Drawing.Size(250, 20)
        Me.ctl_身障.Name = "ctl_身障"
        Me.ctl_身障.TabIndex = 81
        Me.Panel項目.Controls.Add(Me.ctl_身障)
        '
        'lbl_老齢
        '
        Me.lbl_老齢.Text = "老齢"
        Me.lbl_老齢.Location = New System.Drawing.Point(465, 528)
        Me.lbl_老齢.Size = New System.Drawing.Size(180, 18)
        Me.lbl_老齢.Name = "lbl_老齢"
        Me.lbl_老齢.TabIndex = 82
        Me.Panel項目.Controls.Add(Me.lbl_老齢)
        '
        'ctl_老齢
        '
        Me.ctl_老齢.Tag = "老齢,varchar"
        Me.ctl_老齢.Location = New System.Drawing.Point(650, 525)
        Me.ctl_老齢.Size = New System.Drawing.Size(250, 20)
        Me.ctl_老齢.Name = "ctl_老齢"
        Me.ctl_老齢.TabIndex = 83
        Me.Panel項目.Controls.Add(Me.ctl_老齢)
        '
        'lbl_障害
        '
        Me.lbl_障害.Text = "障害"
        Me.lbl_障害.Location = New System.Drawing.Point(5, 554)
        Me.lbl_障害.Size = New System.Drawing.Size(180, 18)
        Me.lbl_障害.Name = "lbl_障害"
        Me.lbl_障害.TabIndex = 84
        Me.Panel項目.Controls.Add(Me.lbl_障害)
        '
        'ctl_障害
        '
        Me.ctl_障害.Tag = "障害,varchar"
        Me.ctl_障害.Location = New System.Drawing.Point(190, 551)
        Me.ctl_障害.Size = New System.Drawing.Size(250, 20)
        Me.ctl_障害.Name = "ctl_障害"
        Me.ctl_障害.TabIndex = 85
        Me.Panel項目.Controls.Add(Me.ctl_障害)
        '
        'lbl_遺族
        '
        Me.lbl_遺族.Text = "遺族"
        Me.lbl_遺族.Location = New System.Drawing.Point(465, 554)
        Me.lbl_遺族.Size = New System.Drawing.Size(180, 18)
        Me.lbl_遺族.Name = "lbl_遺族"
        Me.lbl_遺族.TabIndex = 86
        Me.Panel項目.Controls.Add(Me.lbl_遺族)
        '
        'ctl_遺族
        '
        Me.ctl_遺族.Tag = "遺族,varchar"
        Me.ctl_遺族.Location = New System.Drawing.Point(650, 551)
        Me.ctl_遺族.Size = New System.Drawing.Size(250, 20)
        Me.ctl_遺族.Name = "ctl_遺族"
        Me.ctl_遺族.TabIndex = 87
        Me.Panel項目.Controls.Add(Me.ctl_遺族)
        '
        'lbl_恩給
        '
        Me.lbl_恩給.Text = "恩給"
        Me.lbl_恩給.Location = New System.Drawing.Point(5, 580)
        Me.lbl_恩給.Size = New System.Drawing.Size(180, 18)
        Me.lbl_恩給.Name = "lbl_恩給"
        Me.lbl_恩給.TabIndex = 88
        Me.Panel項目.Controls.Add(Me.lbl_恩給)
        '
        'ctl_恩給
        '
        Me.ctl_恩給.Tag = "恩給,bit"
        Me.ctl_恩給.Location = New System.Drawing.Point(190, 577)
        Me.ctl_恩給.Size = New System.Drawing.Size(250, 20)
        Me.ctl_恩給.Name = "ctl_恩給"
        Me.ctl_恩給.TabIndex = 89
        Me.Panel項目.Controls.Add(Me.ctl_恩給)
        '
        'lbl_特別障害者手当
        '
        Me.lbl_特別障害者手当.Text = "特別障害者手当"
        Me.lbl_特別障害者手当.Location = New System.Drawing.Point(465, 580)
        Me.lbl_特別障害者手当.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特別障害者手当.Name = "lbl_特別障害者手当"
        Me.lbl_特別障害者手当.TabIndex = 90
        Me.Panel項目.Controls.Add(Me.lbl_特別障害者手当)
        '
        'ctl_特別障害者手当
        '
        Me.ctl_特別障害者手当.Tag = "特別障害者手当,bit"
        Me.ctl_特別障害者手当.Location = New System.Drawing.Point(650, 577)
        Me.ctl_特別障害者手当.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特別障害者手当.Name = "ctl_特別障害者手当"
        Me.ctl_特別障害者手当.TabIndex = 91
        Me.Panel項目.Controls.Add(Me.ctl_特別障害者手当)
        '
        'lbl_生活保護
        '
        Me.lbl_生活保護.Text = "生活保護"
        Me.lbl_生活保護.Location = New System.Drawing.Point(5, 606)
        Me.lbl_生活保護.Size = New System.Drawing.Size(180, 18)
        Me.lbl_生活保護.Name = "lbl_生活保護"
        Me.lbl_生活保護.TabIndex = 92
        Me.Panel項目.Controls.Add(Me.lbl_生活保護)
        '
        'ctl_生活保護
        '
        Me.ctl_生活保護.Tag = "生活保護,bit"
        Me.ctl_生活保護.Location = New System.Drawing.Point(190, 603)
        Me.ctl_生活保護.Size = New System.Drawing.Size(250, 20)
        Me.ctl_生活保護.Name = "ctl_生活保護"
        Me.ctl_生活保護.TabIndex = 93
        Me.Panel項目.Controls.Add(Me.ctl_生活保護)
        '
        'lbl_生活福祉資金貸付
        '
        Me.lbl_生活福祉資金貸付.Text = "生活福祉資金貸付"
        Me.lbl_生活福祉資金貸付.Location = New System.Drawing.Point(465, 606)
        Me.lbl_生活福祉資金貸付.Size = New System.Drawing.Size(180, 18)
        Me.lbl_生活福祉資金貸付.Name = "lbl_生活福祉資金貸付"
        Me.lbl_生活福祉資金貸付.TabIndex = 94
        Me.Panel項目.Controls.Add(Me.lbl_生活福祉資金貸付)
        '
        'ctl_生活福祉資金貸付
        '
        Me.ctl_生活福祉資金貸付.Tag = "生活福祉資金貸付,bit"
        Me.ctl_生活福祉資金貸付.Location = New System.Drawing.Point(650, 603)
        Me.ctl_生活福祉資金貸付.Size = New System.Drawing.Size(250, 20)
        Me.ctl_生活福祉資金貸付.Name = "ctl_生活福祉資金貸付"
        Me.ctl_生活福祉資金貸付.TabIndex = 95
        Me.Panel項目.Controls.Add(Me.ctl_生活福祉資金貸付)
        '
        'lbl_高齢者住宅整備資金貸付
        '
        Me.lbl_高齢者住宅整備資金貸付.Text = "高齢者住宅整備資金貸付"
        Me.lbl_高齢者住宅整備資金貸付.Location = New System.Drawing.Point(5, 632)
        Me.lbl_高齢者住宅整備資金貸付.Size = New System.Drawing.Size(180, 18)
        Me.lbl_高齢者住宅整備資金貸付.Name = "lbl_高齢者住宅整備資金貸付"
        Me.lbl_高齢者住宅整備資金貸付.TabIndex = 96
        Me.Panel項目.Controls.Add(Me.lbl_高齢者住宅整備資金貸付)
        '
        'ctl_高齢者住宅整備資金貸付
        '
        Me.ctl_高齢者住宅整備資金貸付.Tag = "高齢者住宅整備資金貸付,bit"
        Me.ctl_高齢者住宅整備資金貸付.Location = New System.Drawing.Point(190, 629)
        Me.ctl_高齢者住宅整備資金貸付.Size = New System.Drawing.Size(250, 20)
        Me.ctl_高齢者住宅整備資金貸付.Name = "ctl_高齢者住宅整備資金貸付"
        Me.ctl_高齢者住宅整備資金貸付.TabIndex = 97
        Me.Panel項目.Controls.Add(Me.ctl_高齢者住宅整備資金貸付)
        '
        'lbl_地域福祉権利擁護事業
        '
        Me.lbl_地域福祉権利擁護事業.Text = "地域福祉権利擁護事業"
        Me.lbl_地域福祉権利擁護事業.Location = New System.Drawing.Point(465, 632)
        Me.lbl_地域福祉権利擁護事業.Size = New System.Drawing.Size(180, 18)
        Me.lbl_地域福祉権利擁護事業.Name = "lbl_地域福祉権利擁護事業"
        Me.lbl_地域福祉権利擁護事業.TabIndex = 98
        Me.Panel項目.Controls.Add(Me.lbl_地域福祉権利擁護事業)
        '
        'ctl_地域福祉権利擁護事業
        '
        Me.ctl_地域福祉権利擁護事業.Tag = "地域福祉権利擁護事業,bit"
        Me.ctl_地域福祉権利擁護事業.Location = New System.Drawing.Point(650, 629)
        Me.ctl_地域福祉権利擁護事業.Size = New System.Drawing.Size(250, 20)
        Me.ctl_地域福祉権利擁護事業.Name = "ctl_地域福祉権利擁護事業"
        Me.ctl_地域福祉権利擁護事業.TabIndex = 99
        Me.Panel項目.Controls.Add(Me.ctl_地域福祉権利擁護事業)
        '
        'lbl_成年後見人制度
        '
        Me.lbl_成年後見人制度.Text = "成年後見人制度"
        Me.lbl_成年後見人制度.Location = New System.Drawing.Point(5, 658)
        Me.lbl_成年後見人制度.Size = New System.Drawing.Size(180, 18)
        Me.lbl_成年後見人制度.Name = "lbl_成年後見人制度"
        Me.lbl_成年後見人制度.TabIndex = 100
        Me.Panel項目.Controls.Add(Me.lbl_成年後見人制度)
        '
        'ctl_成年後見人制度
        '
        Me.ctl_成年後見人制度.Tag = "成年後見人制度,varchar"
        Me.ctl_成年後見人制度.Location = New System.Drawing.Point(190, 655)
        Me.ctl_成年後見人制度.Size = New System.Drawing.Size(250, 20)
        Me.ctl_成年後見人制度.Name = "ctl_成年後見人制度"
        Me.ctl_成年後見人制度.TabIndex = 101
        Me.Panel項目.Controls.Add(Me.ctl_成年後見人制度)
        '
        'lbl_後見人等
        '
        Me.lbl_後見人等.Text = "後見人等"
        Me.lbl_後見人等.Location = New System.Drawing.Point(465, 658)
        Me.lbl_後見人等.Size = New System.Drawing.Size(180, 18)
        Me.lbl_後見人等.Name = "lbl_後見人等"
        Me.lbl_後見人等.TabIndex = 102
        Me.Panel項目.Controls.Add(Me.lbl_後見人等)
        '
        'ctl_後見人等
        '
        Me.ctl_後見人等.Tag = "後見人等,varchar"
        Me.ctl_後見人等.Location = New System.Drawing.Point(650, 655)
        Me.ctl_後見人等.Size = New System.Drawing.Size(250, 20)
        Me.ctl_後見人等.Name = "ctl_後見人等"
        Me.ctl_後見人等.TabIndex = 103
        Me.Panel項目.Controls.Add(Me.ctl_後見人等)
        '
        'lbl_健康保険_0
        '
        Me.lbl_健康保険_0.Text = "健康保険_0"
        Me.lbl_健康保険_0.Location = New System.Drawing.Point(5, 684)
        Me.lbl_健康保険_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_0.Name = "lbl_健康保険_0"
        Me.lbl_健康保険_0.TabIndex = 104
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_0)
        '
        'ctl_健康保険_0
        '
        Me.ctl_健康保険_0.Tag = "健康保険_0,bit"
        Me.ctl_健康保険_0.Location = New System.Drawing.Point(190, 681)
        Me.ctl_健康保険_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_0.Name = "ctl_健康保険_0"
        Me.ctl_健康保険_0.TabIndex = 105
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_0)
        '
        'lbl_健康保険_1
        '
        Me.lbl_健康保険_1.Text = "健康保険_1"
        Me.lbl_健康保険_1.Location = New System.Drawing.Point(465, 684)
        Me.lbl_健康保険_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_1.Name = "lbl_健康保険_1"
        Me.lbl_健康保険_1.TabIndex = 106
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_1)
        '
        'ctl_健康保険_1
        '
        Me.ctl_健康保険_1.Tag = "健康保険_1,bit"
        Me.ctl_健康保険_1.Location = New System.Drawing.Point(650, 681)
        Me.ctl_健康保険_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_1.Name = "ctl_健康保険_1"
        Me.ctl_健康保険_1.TabIndex = 107
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_1)
        '
        'lbl_健康保険_2
        '
        Me.lbl_健康保険_2.Text = "健康保険_2"
        Me.lbl_健康保険_2.Location = New System.Drawing.Point(5, 710)
        Me.lbl_健康保険_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_2.Name = "lbl_健康保険_2"
        Me.lbl_健康保険_2.TabIndex = 108
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_2)
        '
        'ctl_健康保険_2
        '
        Me.ctl_健康保険_2.Tag = "健康保険_2,bit"
        Me.ctl_健康保険_2.Location = New System.Drawing.Point(190, 707)
        Me.ctl_健康保険_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_2.Name = "ctl_健康保険_2"
        Me.ctl_健康保険_2.TabIndex = 109
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_2)
        '
        'lbl_健康保険_3
        '
        Me.lbl_健康保険_3.Text = "健康保険_3"
        Me.lbl_健康保険_3.Location = New System.Drawing.Point(465, 710)
        Me.lbl_健康保険_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_3.Name = "lbl_健康保険_3"
        Me.lbl_健康保険_3.TabIndex = 110
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_3)
        '
        'ctl_健康保険_3
        '
        Me.ctl_健康保険_3.Tag = "健康保険_3,bit"
        Me.ctl_健康保険_3.Location = New System.Drawing.Point(650, 707)
        Me.ctl_健康保険_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_3.Name = "ctl_健康保険_3"
        Me.ctl_健康保険_3.TabIndex = 111
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_3)
        '
        'lbl_健康保険_4
        '
        Me.lbl_健康保険_4.Text = "健康保険_4"
        Me.lbl_健康保険_4.Location = New System.Drawing.Point(5, 736)
        Me.lbl_健康保険_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_4.Name = "lbl_健康保険_4"
        Me.lbl_健康保険_4.TabIndex = 112
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_4)
        '
        'ctl_健康保険_4
        '
        Me.ctl_健康保険_4.Tag = "健康保険_4,bit"
        Me.ctl_健康保険_4.Location = New System.Drawing.Point(190, 733)
        Me.ctl_健康保険_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_4.Name = "ctl_健康保険_4"
        Me.ctl_健康保険_4.TabIndex = 113
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_4)
        '
        'lbl_健康保険_5
        '
        Me.lbl_健康保険_5.Text = "健康保険_5"
        Me.lbl_健康保険_5.Location = New System.Drawing.Point(465, 736)
        Me.lbl_健康保険_5.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_5.Name = "lbl_健康保険_5"
        Me.lbl_健康保険_5.TabIndex = 114
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_5)
        '
        'ctl_健康保険_5
        '
        Me.ctl_健康保険_5.Tag = "健康保険_5,bit"
        Me.ctl_健康保険_5.Location = New System.Drawing.Point(650, 733)
        Me.ctl_健康保険_5.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_5.Name = "ctl_健康保険_5"
        Me.ctl_健康保険_5.TabIndex = 115
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_5)
        '
        'lbl_健康保険_6
        '
        Me.lbl_健康保険_6.Text = "健康保険_6"
        Me.lbl_健康保険_6.Location = New System.Drawing.Point(5, 762)
        Me.lbl_健康保険_6.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_6.Name = "lbl_健康保険_6"
        Me.lbl_健康保険_6.TabIndex = 116
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_6)
        '
        'ctl_健康保険_6
        '
        Me.ctl_健康保険_6.Tag = "健康保険_6,bit"
        Me.ctl_健康保険_6.Location = New System.Drawing.Point(190, 759)
        Me.ctl_健康保険_6.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_6.Name = "ctl_健康保険_6"
        Me.ctl_健康保険_6.TabIndex = 117
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_6)
        '
        'lbl_健康保険_7
        '
        Me.lbl_健康保険_7.Text = "健康保険_7"
        Me.lbl_健康保険_7.Location = New System.Drawing.Point(465, 762)
        Me.lbl_健康保険_7.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_7.Name = "lbl_健康保険_7"
        Me.lbl_健康保険_7.TabIndex = 118
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_7)
        '
        'ctl_健康保険_7
        '
        Me.ctl_健康保険_7.Tag = "健康保険_7,bit"
        Me.ctl_健康保険_7.Location = New System.Drawing.Point(650, 759)
        Me.ctl_健康保険_7.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_7.Name = "ctl_健康保険_7"
        Me.ctl_健康保険_7.TabIndex = 119
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_7)
        '
        'lbl_健康保険_8
        '
        Me.lbl_健康保険_8.Text = "健康保険_8"
        Me.lbl_健康保険_8.Location = New System.Drawing.Point(5, 788)
        Me.lbl_健康保険_8.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康保険_8.Name = "lbl_健康保険_8"
        Me.lbl_健康保険_8.TabIndex = 120
        Me.Panel項目.Controls.Add(Me.lbl_健康保険_8)
        '
        'ctl_健康保険_8
        '
        Me.ctl_健康保険_8.Tag = "健康保険_8,bit"
        Me.ctl_健康保険_8.Location = New System.Drawing.Point(190, 785)
        Me.ctl_健康保険_8.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康保険_8.Name = "ctl_健康保険_8"
        Me.ctl_健康保険_8.TabIndex = 121
        Me.Panel項目.Controls.Add(Me.ctl_健康保険_8)
        '
        'lbl_労災保険
        '
        Me.lbl_労災保険.Text = "労災保険"
        Me.lbl_労災保険.Location = New System.Drawing.Point(465, 788)
        Me.lbl_労災保険.Size = New System.Drawing.Size(180, 18)
        Me.lbl_労災保険.Name = "lbl_労災保険"
        Me.lbl_労災保険.TabIndex = 122
        Me.Panel項目.Controls.Add(Me.lbl_労災保険)
        '
        'ctl_労災保険
        '
        Me.ctl_労災保険.Tag = "労災保険,varchar"
        Me.ctl_労災保険.Location = New System.Drawing.Point(650, 785)
        Me.ctl_労災保険.Size = New System.Drawing.Size(250, 20)
        Me.ctl_労災保険.Name = "ctl_労災保険"
        Me.ctl_労災保険.TabIndex = 123
        Me.Panel項目.Controls.Add(Me.ctl_労災保険)
        '
        'lbl_健康手帳の交付
        '
        Me.lbl_健康手帳の交付.Text = "健康手帳の交付"
        Me.lbl_健康手帳の交付.Location = New System.Drawing.Point(5, 814)
        Me.lbl_健康手帳の交付.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康手帳の交付.Name = "lbl_健康手帳の交付"
        Me.lbl_健康手帳の交付.TabIndex = 124
        Me.Panel項目.Controls.Add(Me.lbl_健康手帳の交付)
        '
        'ctl_健康手帳の交付
        '
        Me.ctl_健康手帳の交付.Tag = "健康手帳の交付,bit"
        Me.ctl_健康手帳の交付.Location = New System.Drawing.Point(190, 811)
        Me.ctl_健康手帳の交付.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康手帳の交付.Name = "ctl_健康手帳の交付"
        Me.ctl_健康手帳の交付.TabIndex = 125
        Me.Panel項目.Controls.Add(Me.ctl_健康手帳の交付)
        '
        'lbl_健康診査
        '
        Me.lbl_健康診査.Text = "健康診査"
        Me.lbl_健康診査.Location = New System.Drawing.Point(465, 814)
        Me.lbl_健康診査.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康診査.Name = "lbl_健康診査"
        Me.lbl_健康診査.TabIndex = 126
        Me.Panel項目.Controls.Add(Me.lbl_健康診査)
        '
        'ctl_健康診査
        '
        Me.ctl_健康診査.Tag = "健康診査,bit"
        Me.ctl_健康診査.Location = New System.Drawing.Point(650, 811)
        Me.ctl_健康診査.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康診査.Name = "ctl_健康診査"
        Me.ctl_健康診査.TabIndex = 127
        Me.Panel項目.Controls.Add(Me.ctl_健康診査)
        '
        'lbl_健康教育
        '
        Me.lbl_健康教育.Text = "健康教育"
        Me.lbl_健康教育.Location = New System.Drawing.Point(5, 840)
        Me.lbl_健康教育.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康教育.Name = "lbl_健康教育"
        Me.lbl_健康教育.TabIndex = 128
        Me.Panel項目.Controls.Add(Me.lbl_健康教育)
        '
        'ctl_健康教育
        '
        Me.ctl_健康教育.Tag = "健康教育,bit"
        Me.ctl_健康教育.Location = New System.Drawing.Point(190, 837)
        Me.ctl_健康教育.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康教育.Name = "ctl_健康教育"
        Me.ctl_健康教育.TabIndex = 129
        Me.Panel項目.Controls.Add(Me.ctl_健康教育)
        '
        'lbl_訪問指導
        '
        Me.lbl_訪問指導.Text = "訪問指導"
        Me.lbl_訪問指導.Location = New System.Drawing.Point(465, 840)
        Me.lbl_訪問指導.Size = New System.Drawing.Size(180, 18)
        Me.lbl_訪問指導.Name = "lbl_訪問指導"
        Me.lbl_訪問指導.TabIndex = 130
        Me.Panel項目.Controls.Add(Me.lbl_訪問指導)
        '
        'ctl_訪問指導
        '
        Me.ctl_訪問指導.Tag = "訪問指導,bit"
        Me.ctl_訪問指導.Location = New System.Drawing.Point(650, 837)
        Me.ctl_訪問指導.Size = New System.Drawing.Size(250, 20)
        Me.ctl_訪問指導.Name = "ctl_訪問指導"
        Me.ctl_訪問指導.TabIndex = 131
        Me.Panel項目.Controls.Add(Me.ctl_訪問指導)
        '
        'lbl_健康相談
        '
        Me.lbl_健康相談.Text = "健康相談"
        Me.lbl_健康相談.Location = New System.Drawing.Point(5, 866)
        Me.lbl_健康相談.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康相談.Name = "lbl_健康相談"
        Me.lbl_健康相談.TabIndex = 132
        Me.Panel項目.Controls.Add(Me.lbl_健康相談)
        '
        'ctl_健康相談
        '
        Me.ctl_健康相談.Tag = "健康相談,bit"
        Me.ctl_健康相談.Location = New System.Drawing.Point(190, 863)
        Me.ctl_健康相談.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康相談.Name = "ctl_健康相談"
        Me.ctl_健康相談.TabIndex = 133
        Me.Panel項目.Controls.Add(Me.ctl_健康相談)
        '
        'lbl_機能訓練
        '
        Me.lbl_機能訓練.Text = "機能訓練"
        Me.lbl_機能訓練.Location = New System.Drawing.Point(465, 866)
        Me.lbl_機能訓練.Size = New System.Drawing.Size(180, 18)
        Me.lbl_機能訓練.Name = "lbl_機能訓練"
        Me.lbl_機能訓練.TabIndex = 134
        Me.Panel項目.Controls.Add(Me.lbl_機能訓練)
        '
        'ctl_機能訓練
        '
        Me.ctl_機能訓練.Tag = "機能訓練,bit"
        Me.ctl_機能訓練.Location = New System.Drawing.Point(650, 863)
        Me.ctl_機能訓練.Size = New System.Drawing.Size(250, 20)
        Me.ctl_機能訓練.Name = "ctl_機能訓練"
        Me.ctl_機能訓練.TabIndex = 135
        Me.Panel項目.Controls.Add(Me.ctl_機能訓練)
        '
        'lbl_直近の入所
        '
        Me.lbl_直近の入所.Text = "直近の入所"
        Me.lbl_直近の入所.Location = New System.Drawing.Point(5, 892)
        Me.lbl_直近の入所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_直近の入所.Name = "lbl_直近の入所"
        Me.lbl_直近の入所.TabIndex = 136
        Me.Panel項目.Controls.Add(Me.lbl_直近の入所)
        '
        'ctl_直近の入所
        '
        Me.ctl_直近の入所.Tag = "直近の入所,varchar"
        Me.ctl_直近の入所.Location = New System.Drawing.Point(190, 889)
        Me.ctl_直近の入所.Size = New System.Drawing.Size(250, 20)
        Me.ctl_直近の入所.Name = "ctl_直近の入所"
        Me.ctl_直近の入所.TabIndex = 137
        Me.Panel項目.Controls.Add(Me.ctl_直近の入所)
        '
        'lbl_施設名
        '
        Me.lbl_施設名.Text = "施設名"
        Me.lbl_施設名.Location = New System.Drawing.Point(465, 892)
        Me.lbl_施設名.Size = New System.Drawing.Size(180, 18)
        Me.lbl_施設名.Name = "lbl_施設名"
        Me.lbl_施設名.TabIndex = 138
        Me.Panel項目.Controls.Add(Me.lbl_施設名)
        '
        'cmb施設名
        '
        Me.cmb施設名.Tag = "施設名,varchar"
        Me.cmb施設名.Location = New System.Drawing.Point(650, 889)
        Me.cmb施設名.Size = New System.Drawing.Size(250, 20)
        Me.cmb施設名.Name = "cmb施設名"
        Me.cmb施設名.TabIndex = 139
        Me.Panel項目.Controls.Add(Me.cmb施設名)
        '
        'lbl_所在地
        '
        Me.lbl_所在地.Text = "所在地"
        Me.lbl_所在地.Location = New System.Drawing.Point(5, 918)
        Me.lbl_所在地.Size = New System.Drawing.Size(180, 18)
        Me.lbl_所在地.Name = "lbl_所在地"
        Me.lbl_所在地.TabIndex = 140
        Me.Panel項目.Controls.Add(Me.lbl_所在地)
        '
        'zip施設
        '
        Me.zip施設.Tag = "所在地,varchar"
        Me.zip施設.Location = New System.Drawing.Point(190, 915)
        Me.zip施設.Size = New System.Drawing.Size(250, 20)
        Me.zip施設.Name = "zip施設"
        Me.zip施設.TabIndex = 141
        Me.Panel項目.Controls.Add(Me.zip施設)
        '
        'lbl_住所
        '
        Me.lbl_住所.Text = "住所"
        Me.lbl_住所.Location = New System.Drawing.Point(465, 918)
        Me.lbl_住所.Size = New System.Drawing.Size(180, 18)
        Me.lbl_住所.Name = "lbl_住所"
        Me.lbl_住所.TabIndex = 142
        Me.Panel項目.Controls.Add(Me.lbl_住所)
        '
        'txt施設_住所
        '
        Me.txt施設_住所.Tag = "住所,varchar"
        Me.txt施設_住所.Location = New System.Drawing.Point(650, 915)
        Me.txt施設_住所.Size = New System.Drawing.Size(250, 20)
        Me.txt施設_住所.Name = "txt施設_住所"
        Me.txt施設_住所.TabIndex = 143
        Me.Panel項目.Controls.Add(Me.txt施設_住所)
        '
        'lbl_tel
        '
        Me.lbl_tel.Text = "tel"
        Me.lbl_tel.Location = New System.Drawing.Point(5, 944)
        Me.lbl_tel.Size = New System.Drawing.Size(180, 18)
        Me.lbl_tel.Name = "lbl_tel"
        Me.lbl_tel.TabIndex = 144
        Me.Panel項目.Controls.Add(Me.lbl_tel)
        '
        'MyTel_施設
        '
        Me.MyTel_施設.Tag = "tel,varchar"
        Me.MyTel_施設.Location = New System.Drawing.Point(190, 941)
        Me.MyTel_施設.Size = New System.Drawing.Size(250, 20)
        Me.MyTel_施設.Name = "MyTel_施設"
        Me.MyTel_施設.TabIndex = 145
        Me.Panel項目.Controls.Add(Me.MyTel_施設)
        '
        'lbl_時点_年月日
        '
        Me.lbl_時点_年月日.Text = "時点_年月日"
        Me.lbl_時点_年月日.Location = New System.Drawing.Point(465, 944)
        Me.lbl_時点_年月日.Size = New System.Drawing.Size(180, 18)
        Me.lbl_時点_年月日.Name = "lbl_時点_年月日"
        Me.lbl_時点_年月日.TabIndex = 146
        Me.Panel項目.Controls.Add(Me.lbl_時点_年月日)
        '
        'ctl_時点_年月日
        '
        Me.ctl_時点_年月日.Tag = "時点_年月日,datetime"
        Me.ctl_時点_年月日.Location = New System.Drawing.Point(650, 941)
        Me.ctl_時点_年月日.Size = New System.Drawing.Size(126, 22)
        Me.ctl_時点_年月日.Name = "ctl_時点_年月日"
        Me.ctl_時点_年月日.TabIndex = 147
        Me.Panel項目.Controls.Add(Me.ctl_時点_年月日)
        '
        'fガイドライン03_サービス利用
        '
        Me.ClientSize = New System.Drawing.Size(960, 615)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "ガイドライン03_サービス利用"
        Me.Name = "fガイドライン03_サービス利用"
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
    Friend WithEvents lbl_訪問介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_訪問介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問入浴介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_訪問入浴介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問看護 As System.Windows.Forms.Label
    Friend WithEvents ctl_訪問看護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問リハビリ As System.Windows.Forms.Label
    Friend WithEvents ctl_訪問リハビリ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_居宅療養 As System.Windows.Forms.Label
    Friend WithEvents ctl_居宅療養 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_通所介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_通所介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_通所リハビリ As System.Windows.Forms.Label
    Friend WithEvents ctl_通所リハビリ As System.Windows.Forms.TextBox
    Friend WithEvents lbl_福祉用具貸与 As System.Windows.Forms.Label
    Friend WithEvents ctl_福祉用具貸与 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_短期特養 As System.Windows.Forms.Label
    Friend WithEvents ctl_短期特養 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_短期老健 As System.Windows.Forms.Label
    Friend WithEvents ctl_短期老健 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_認知症対応 As System.Windows.Forms.Label
    Friend WithEvents ctl_認知症対応 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特定施設 As System.Windows.Forms.Label
    Friend WithEvents ctl_特定施設 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_福祉用具購入 As System.Windows.Forms.Label
    Friend WithEvents ctl_福祉用具購入 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_住宅改修 As System.Windows.Forms.Label
    Friend WithEvents ctl_住宅改修 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_市町村特別給付 As System.Windows.Forms.Label
    Friend WithEvents ctl_市町村特別給付 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護予防 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護予防 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護予防_回数 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護予防_回数 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_生活支援員 As System.Windows.Forms.Label
    Friend WithEvents ctl_生活支援員 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ふれあい As System.Windows.Forms.Label
    Friend WithEvents ctl_ふれあい As System.Windows.Forms.TextBox
    Friend WithEvents lbl_訪問食事 As System.Windows.Forms.Label
    Friend WithEvents ctl_訪問食事 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_福祉用具販売 As System.Windows.Forms.Label
    Friend WithEvents ctl_福祉用具販売 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_夜間対応型訪問介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_夜間対応型訪問介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_認知症対応型通所介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_認知症対応型通所介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_小規模多機能型居宅介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_小規模多機能型居宅介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_地域密着型特定施設入居者生活介護 As System.Windows.Forms.Label
    Friend WithEvents ctl_地域密着型特定施設入居者生活介護 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_地域密着型介護老人福祉施設 As System.Windows.Forms.Label
    Friend WithEvents ctl_地域密着型介護老人福祉施設 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_回数_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_回数_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_回数_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_回数_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_回数_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_回数_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_その他_回数_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_その他_回数_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_洗濯 As System.Windows.Forms.Label
    Friend WithEvents ctl_洗濯 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_移送 As System.Windows.Forms.Label
    Friend WithEvents ctl_移送 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_友愛 As System.Windows.Forms.Label
    Friend WithEvents ctl_友愛 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_老人福祉 As System.Windows.Forms.Label
    Friend WithEvents ctl_老人福祉 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_憩いの家 As System.Windows.Forms.Label
    Friend WithEvents ctl_憩いの家 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ガイドヘルパー As System.Windows.Forms.Label
    Friend WithEvents ctl_ガイドヘルパー As System.Windows.Forms.TextBox
    Friend WithEvents lbl_身障 As System.Windows.Forms.Label
    Friend WithEvents ctl_身障 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_老齢 As System.Windows.Forms.Label
    Friend WithEvents ctl_老齢 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_障害 As System.Windows.Forms.Label
    Friend WithEvents ctl_障害 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_遺族 As System.Windows.Forms.Label
    Friend WithEvents ctl_遺族 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_恩給 As System.Windows.Forms.Label
    Friend WithEvents ctl_恩給 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_特別障害者手当 As System.Windows.Forms.Label
    Friend WithEvents ctl_特別障害者手当 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_生活保護 As System.Windows.Forms.Label
    Friend WithEvents ctl_生活保護 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_生活福祉資金貸付 As System.Windows.Forms.Label
    Friend WithEvents ctl_生活福祉資金貸付 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_高齢者住宅整備資金貸付 As System.Windows.Forms.Label
    Friend WithEvents ctl_高齢者住宅整備資金貸付 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_地域福祉権利擁護事業 As System.Windows.Forms.Label
    Friend WithEvents ctl_地域福祉権利擁護事業 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_成年後見人制度 As System.Windows.Forms.Label
    Friend WithEvents ctl_成年後見人制度 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_後見人等 As System.Windows.Forms.Label
    Friend WithEvents ctl_後見人等 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康保険_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_0 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_2 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_3 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_4 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_5 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_5 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_6 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_6 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_7 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_7 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康保険_8 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康保険_8 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_労災保険 As System.Windows.Forms.Label
    Friend WithEvents ctl_労災保険 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康手帳の交付 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康手帳の交付 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康診査 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康診査 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康教育 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康教育 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_訪問指導 As System.Windows.Forms.Label
    Friend WithEvents ctl_訪問指導 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_健康相談 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康相談 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_機能訓練 As System.Windows.Forms.Label
    Friend WithEvents ctl_機能訓練 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_直近の入所 As System.Windows.Forms.Label
    Friend WithEvents ctl_直近の入所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_施設名 As System.Windows.Forms.Label
    Friend WithEvents cmb施設名 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_所在地 As System.Windows.Forms.Label
    Friend WithEvents zip施設 As FirstCareV5.MyYubin
    Friend WithEvents lbl_住所 As System.Windows.Forms.Label
    Friend WithEvents txt施設_住所 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_tel As System.Windows.Forms.Label
    Friend WithEvents MyTel_施設 As FirstCareV5.MyTel
    Friend WithEvents lbl_時点_年月日 As System.Windows.Forms.Label
    Friend WithEvents ctl_時点_年月日 As FirstCareV5.MyDate
End Class
