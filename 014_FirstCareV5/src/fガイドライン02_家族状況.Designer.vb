<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン02_家族状況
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
        Me.lbl_家族図 = New System.Windows.Forms.Label()
        Me.ctl_家族図 = New System.Windows.Forms.TextBox()
        Me.lbl_家族構成 = New System.Windows.Forms.Label()
        Me.ctl_家族構成 = New System.Windows.Forms.TextBox()
        Me.lbl_氏名_0 = New System.Windows.Forms.Label()
        Me.ctl_氏名_0 = New System.Windows.Forms.TextBox()
        Me.lbl_氏名_1 = New System.Windows.Forms.Label()
        Me.ctl_氏名_1 = New System.Windows.Forms.TextBox()
        Me.lbl_氏名_2 = New System.Windows.Forms.Label()
        Me.ctl_氏名_2 = New System.Windows.Forms.TextBox()
        Me.lbl_氏名_3 = New System.Windows.Forms.Label()
        Me.ctl_氏名_3 = New System.Windows.Forms.TextBox()
        Me.lbl_氏名_4 = New System.Windows.Forms.Label()
        Me.ctl_氏名_4 = New System.Windows.Forms.TextBox()
        Me.lbl_介護者_0 = New System.Windows.Forms.Label()
        Me.ctl_介護者_0 = New System.Windows.Forms.TextBox()
        Me.lbl_介護者_1 = New System.Windows.Forms.Label()
        Me.ctl_介護者_1 = New System.Windows.Forms.TextBox()
        Me.lbl_介護者_2 = New System.Windows.Forms.Label()
        Me.ctl_介護者_2 = New System.Windows.Forms.TextBox()
        Me.lbl_介護者_3 = New System.Windows.Forms.Label()
        Me.ctl_介護者_3 = New System.Windows.Forms.TextBox()
        Me.lbl_介護者_4 = New System.Windows.Forms.Label()
        Me.ctl_介護者_4 = New System.Windows.Forms.TextBox()
        Me.lbl_性別_0 = New System.Windows.Forms.Label()
        Me.ctl_性別_0 = New System.Windows.Forms.TextBox()
        Me.lbl_性別_1 = New System.Windows.Forms.Label()
        Me.ctl_性別_1 = New System.Windows.Forms.TextBox()
        Me.lbl_性別_2 = New System.Windows.Forms.Label()
        Me.ctl_性別_2 = New System.Windows.Forms.TextBox()
        Me.lbl_性別_3 = New System.Windows.Forms.Label()
        Me.ctl_性別_3 = New System.Windows.Forms.TextBox()
        Me.lbl_性別_4 = New System.Windows.Forms.Label()
        Me.ctl_性別_4 = New System.Windows.Forms.TextBox()
        Me.lbl_続柄_0 = New System.Windows.Forms.Label()
        Me.ctl_続柄_0 = New System.Windows.Forms.TextBox()
        Me.lbl_続柄_1 = New System.Windows.Forms.Label()
        Me.ctl_続柄_1 = New System.Windows.Forms.TextBox()
        Me.lbl_続柄_2 = New System.Windows.Forms.Label()
        Me.ctl_続柄_2 = New System.Windows.Forms.TextBox()
        Me.lbl_続柄_3 = New System.Windows.Forms.Label()
        Me.ctl_続柄_3 = New System.Windows.Forms.TextBox()
        Me.lbl_続柄_4 = New System.Windows.Forms.Label()
        Me.ctl_続柄_4 = New System.Windows.Forms.TextBox()
        Me.lbl_同別居_0 = New System.Windows.Forms.Label()
        Me.ctl_同別居_0 = New System.Windows.Forms.TextBox()
        Me.lbl_同別居_1 = New System.Windows.Forms.Label()
        Me.ctl_同別居_1 = New System.Windows.Forms.TextBox()
        Me.lbl_同別居_2 = New System.Windows.Forms.Label()
        Me.ctl_同別居_2 = New System.Windows.Forms.TextBox()
        Me.lbl_同別居_3 = New System.Windows.Forms.Label()
        Me.ctl_同別居_3 = New System.Windows.Forms.TextBox()
        Me.lbl_同別居_4 = New System.Windows.Forms.Label()
        Me.ctl_同別居_4 = New System.Windows.Forms.TextBox()
        Me.lbl_職の有無_0 = New System.Windows.Forms.Label()
        Me.ctl_職の有無_0 = New System.Windows.Forms.TextBox()
        Me.lbl_職の有無_1 = New System.Windows.Forms.Label()
        Me.ctl_職の有無_1 = New System.Windows.Forms.TextBox()
        Me.lbl_職の有無_2 = New System.Windows.Forms.Label()
        Me.ctl_職の有無_2 = New System.Windows.Forms.TextBox()
        Me.lbl_職の有無_3 = New System.Windows.Forms.Label()
        Me.ctl_職の有無_3 = New System.Windows.Forms.TextBox()
        Me.lbl_職の有無_4 = New System.Windows.Forms.Label()
        Me.ctl_職の有無_4 = New System.Windows.Forms.TextBox()
        Me.lbl_健康状態等_0 = New System.Windows.Forms.Label()
        Me.ctl_健康状態等_0 = New System.Windows.Forms.TextBox()
        Me.lbl_健康状態等_1 = New System.Windows.Forms.Label()
        Me.ctl_健康状態等_1 = New System.Windows.Forms.TextBox()
        Me.lbl_健康状態等_2 = New System.Windows.Forms.Label()
        Me.ctl_健康状態等_2 = New System.Windows.Forms.TextBox()
        Me.lbl_健康状態等_3 = New System.Windows.Forms.Label()
        Me.ctl_健康状態等_3 = New System.Windows.Forms.TextBox()
        Me.lbl_健康状態等_4 = New System.Windows.Forms.Label()
        Me.ctl_健康状態等_4 = New System.Windows.Forms.TextBox()
        Me.lbl_特記事項_0 = New System.Windows.Forms.Label()
        Me.ctl_特記事項_0 = New System.Windows.Forms.TextBox()
        Me.lbl_特記事項_1 = New System.Windows.Forms.Label()
        Me.ctl_特記事項_1 = New System.Windows.Forms.TextBox()
        Me.lbl_特記事項_2 = New System.Windows.Forms.Label()
        Me.ctl_特記事項_2 = New System.Windows.Forms.TextBox()
        Me.lbl_特記事項_3 = New System.Windows.Forms.Label()
        Me.ctl_特記事項_3 = New System.Windows.Forms.TextBox()
        Me.lbl_特記事項_4 = New System.Windows.Forms.Label()
        Me.ctl_特記事項_4 = New System.Windows.Forms.TextBox()
        Me.lbl_支援提供者 = New System.Windows.Forms.Label()
        Me.ctl_支援提供者 = New System.Windows.Forms.TextBox()
        Me.lbl_活用 = New System.Windows.Forms.Label()
        Me.ctl_活用 = New System.Windows.Forms.TextBox()
        Me.lbl_受けたい = New System.Windows.Forms.Label()
        Me.ctl_受けたい = New System.Windows.Forms.TextBox()
        Me.lbl_インフォーマル特記 = New System.Windows.Forms.Label()
        Me.ctl_インフォーマル特記 = New System.Windows.Forms.TextBox()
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
        'lbl_家族図
        '
        Me.lbl_家族図.Text = "家族図"
        Me.lbl_家族図.Location = New System.Drawing.Point(5, 8)
        Me.lbl_家族図.Size = New System.Drawing.Size(180, 18)
        Me.lbl_家族図.Name = "lbl_家族図"
        Me.lbl_家族図.TabIndex = 0
        Me.Panel項目.Controls.Add(Me.lbl_家族図)
        '
        'ctl_家族図
        '
        Me.ctl_家族図.Tag = "家族図,varchar"
        Me.ctl_家族図.Location = New System.Drawing.Point(190, 5)
        Me.ctl_家族図.Size = New System.Drawing.Size(250, 20)
        Me.ctl_家族図.Name = "ctl_家族図"
        Me.ctl_家族図.TabIndex = 1
        Me.Panel項目.Controls.Add(Me.ctl_家族図)
        '
        'lbl_家族構成
        '
        Me.lbl_家族構成.Text = "家族構成"
        Me.lbl_家族構成.Location = New System.Drawing.Point(465, 8)
        Me.lbl_家族構成.Size = New System.Drawing.Size(180, 18)
        Me.lbl_家族構成.Name = "lbl_家族構成"
        Me.lbl_家族構成.TabIndex = 2
        Me.Panel項目.Controls.Add(Me.lbl_家族構成)
        '
        'ctl_家族構成
        '
        Me.ctl_家族構成.Tag = "家族構成,varchar"
        Me.ctl_家族構成.Location = New System.Drawing.Point(650, 5)
        Me.ctl_家族構成.Size = New System.Drawing.Size(250, 20)
        Me.ctl_家族構成.Name = "ctl_家族構成"
        Me.ctl_家族構成.TabIndex = 3
        Me.Panel項目.Controls.Add(Me.ctl_家族構成)
        '
        'lbl_氏名_0
        '
        Me.lbl_氏名_0.Text = "氏名_0"
        Me.lbl_氏名_0.Location = New System.Drawing.Point(5, 34)
        Me.lbl_氏名_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_氏名_0.Name = "lbl_氏名_0"
        Me.lbl_氏名_0.TabIndex = 4
        Me.Panel項目.Controls.Add(Me.lbl_氏名_0)
        '
        'ctl_氏名_0
        '
        Me.ctl_氏名_0.Tag = "氏名_0,varchar"
        Me.ctl_氏名_0.Location = New System.Drawing.Point(190, 31)
        Me.ctl_氏名_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_氏名_0.Name = "ctl_氏名_0"
        Me.ctl_氏名_0.TabIndex = 5
        Me.Panel項目.Controls.Add(Me.ctl_氏名_0)
        '
        'lbl_氏名_1
        '
        Me.lbl_氏名_1.Text = "氏名_1"
        Me.lbl_氏名_1.Location = New System.Drawing.Point(465, 34)
        Me.lbl_氏名_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_氏名_1.Name = "lbl_氏名_1"
        Me.lbl_氏名_1.TabIndex = 6
        Me.Panel項目.Controls.Add(Me.lbl_氏名_1)
        '
        'ctl_氏名_1
        '
        Me.ctl_氏名_1.Tag = "氏名_1,varchar"
        Me.ctl_氏名_1.Location = New System.Drawing.Point(650, 31)
        Me.ctl_氏名_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_氏名_1.Name = "ctl_氏名_1"
        Me.ctl_氏名_1.TabIndex = 7
        Me.Panel項目.Controls.Add(Me.ctl_氏名_1)
        '
        'lbl_氏名_2
        '
        Me.lbl_氏名_2.Text = "氏名_2"
        Me.lbl_氏名_2.Location = New System.Drawing.Point(5, 60)
        Me.lbl_氏名_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_氏名_2.Name = "lbl_氏名_2"
        Me.lbl_氏名_2.TabIndex = 8
        Me.Panel項目.Controls.Add(Me.lbl_氏名_2)
        '
        'ctl_氏名_2
        '
        Me.ctl_氏名_2.Tag = "氏名_2,varchar"
        Me.ctl_氏名_2.Location = New System.Drawing.Point(190, 57)
        Me.ctl_氏名_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_氏名_2.Name = "ctl_氏名_2"
        Me.ctl_氏名_2.TabIndex = 9
        Me.Panel項目.Controls.Add(Me.ctl_氏名_2)
        '
        'lbl_氏名_3
        '
        Me.lbl_氏名_3.Text = "氏名_3"
        Me.lbl_氏名_3.Location = New System.Drawing.Point(465, 60)
        Me.lbl_氏名_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_氏名_3.Name = "lbl_氏名_3"
        Me.lbl_氏名_3.TabIndex = 10
        Me.Panel項目.Controls.Add(Me.lbl_氏名_3)
        '
        'ctl_氏名_3
        '
        Me.ctl_氏名_3.Tag = "氏名_3,varchar"
        Me.ctl_氏名_3.Location = New System.Drawing.Point(650, 57)
        Me.ctl_氏名_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_氏名_3.Name = "ctl_氏名_3"
        Me.ctl_氏名_3.TabIndex = 11
        Me.Panel項目.Controls.Add(Me.ctl_氏名_3)
        '
        'lbl_氏名_4
        '
        Me.lbl_氏名_4.Text = "氏名_4"
        Me.lbl_氏名_4.Location = New System.Drawing.Point(5, 86)
        Me.lbl_氏名_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_氏名_4.Name = "lbl_氏名_4"
        Me.lbl_氏名_4.TabIndex = 12
        Me.Panel項目.Controls.Add(Me.lbl_氏名_4)
        '
        'ctl_氏名_4
        '
        Me.ctl_氏名_4.Tag = "氏名_4,varchar"
        Me.ctl_氏名_4.Location = New System.Drawing.Point(190, 83)
        Me.ctl_氏名_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_氏名_4.Name = "ctl_氏名_4"
        Me.ctl_氏名_4.TabIndex = 13
        Me.Panel項目.Controls.Add(Me.ctl_氏名_4)
        '
        'lbl_介護者_0
        '
        Me.lbl_介護者_0.Text = "介護者_0"
        Me.lbl_介護者_0.Location = New System.Drawing.Point(465, 86)
        Me.lbl_介護者_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護者_0.Name = "lbl_介護者_0"
        Me.lbl_介護者_0.TabIndex = 14
        Me.Panel項目.Controls.Add(Me.lbl_介護者_0)
        '
        'ctl_介護者_0
        '
        Me.ctl_介護者_0.Tag = "介護者_0,varchar"
        Me.ctl_介護者_0.Location = New System.Drawing.Point(650, 83)
        Me.ctl_介護者_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護者_0.Name = "ctl_介護者_0"
        Me.ctl_介護者_0.TabIndex = 15
        Me.Panel項目.Controls.Add(Me.ctl_介護者_0)
        '
        'lbl_介護者_1
        '
        Me.lbl_介護者_1.Text = "介護者_1"
        Me.lbl_介護者_1.Location = New System.Drawing.Point(5, 112)
        Me.lbl_介護者_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護者_1.Name = "lbl_介護者_1"
        Me.lbl_介護者_1.TabIndex = 16
        Me.Panel項目.Controls.Add(Me.lbl_介護者_1)
        '
        'ctl_介護者_1
        '
        Me.ctl_介護者_1.Tag = "介護者_1,varchar"
        Me.ctl_介護者_1.Location = New System.Drawing.Point(190, 109)
        Me.ctl_介護者_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護者_1.Name = "ctl_介護者_1"
        Me.ctl_介護者_1.TabIndex = 17
        Me.Panel項目.Controls.Add(Me.ctl_介護者_1)
        '
        'lbl_介護者_2
        '
        Me.lbl_介護者_2.Text = "介護者_2"
        Me.lbl_介護者_2.Location = New System.Drawing.Point(465, 112)
        Me.lbl_介護者_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護者_2.Name = "lbl_介護者_2"
        Me.lbl_介護者_2.TabIndex = 18
        Me.Panel項目.Controls.Add(Me.lbl_介護者_2)
        '
        'ctl_介護者_2
        '
        Me.ctl_介護者_2.Tag = "介護者_2,varchar"
        Me.ctl_介護者_2.Location = New System.Drawing.Point(650, 109)
        Me.ctl_介護者_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護者_2.Name = "ctl_介護者_2"
        Me.ctl_介護者_2.TabIndex = 19
        Me.Panel項目.Controls.Add(Me.ctl_介護者_2)
        '
        'lbl_介護者_3
        '
        Me.lbl_介護者_3.Text = "介護者_3"
        Me.lbl_介護者_3.Location = New System.Drawing.Point(5, 138)
        Me.lbl_介護者_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護者_3.Name = "lbl_介護者_3"
        Me.lbl_介護者_3.TabIndex = 20
        Me.Panel項目.Controls.Add(Me.lbl_介護者_3)
        '
        'ctl_介護者_3
        '
        Me.ctl_介護者_3.Tag = "介護者_3,varchar"
        Me.ctl_介護者_3.Location = New System.Drawing.Point(190, 135)
        Me.ctl_介護者_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護者_3.Name = "ctl_介護者_3"
        Me.ctl_介護者_3.TabIndex = 21
        Me.Panel項目.Controls.Add(Me.ctl_介護者_3)
        '
        'lbl_介護者_4
        '
        Me.lbl_介護者_4.Text = "介護者_4"
        Me.lbl_介護者_4.Location = New System.Drawing.Point(465, 138)
        Me.lbl_介護者_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_介護者_4.Name = "lbl_介護者_4"
        Me.lbl_介護者_4.TabIndex = 22
        Me.Panel項目.Controls.Add(Me.lbl_介護者_4)
        '
        'ctl_介護者_4
        '
        Me.ctl_介護者_4.Tag = "介護者_4,varchar"
        Me.ctl_介護者_4.Location = New System.Drawing.Point(650, 135)
        Me.ctl_介護者_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_介護者_4.Name = "ctl_介護者_4"
        Me.ctl_介護者_4.TabIndex = 23
        Me.Panel項目.Controls.Add(Me.ctl_介護者_4)
        '
        'lbl_性別_0
        '
        Me.lbl_性別_0.Text = "性別_0"
        Me.lbl_性別_0.Location = New System.Drawing.Point(5, 164)
        Me.lbl_性別_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_性別_0.Name = "lbl_性別_0"
        Me.lbl_性別_0.TabIndex = 24
        Me.Panel項目.Controls.Add(Me.lbl_性別_0)
        '
        'ctl_性別_0
        '
        Me.ctl_性別_0.Tag = "性別_0,varchar"
        Me.ctl_性別_0.Location = New System.Drawing.Point(190, 161)
        Me.ctl_性別_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_性別_0.Name = "ctl_性別_0"
        Me.ctl_性別_0.TabIndex = 25
        Me.Panel項目.Controls.Add(Me.ctl_性別_0)
        '
        'lbl_性別_1
        '
        Me.lbl_性別_1.Text = "性別_1"
        Me.lbl_性別_1.Location = New System.Drawing.Point(465, 164)
        Me.lbl_性別_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_性別_1.Name = "lbl_性別_1"
        Me.lbl_性別_1.TabIndex = 26
        Me.Panel項目.Controls.Add(Me.lbl_性別_1)
        '
        'ctl_性別_1
        '
        Me.ctl_性別_1.Tag = "性別_1,varchar"
        Me.ctl_性別_1.Location = New System.Drawing.Point(650, 161)
        Me.ctl_性別_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_性別_1.Name = "ctl_性別_1"
        Me.ctl_性別_1.TabIndex = 27
        Me.Panel項目.Controls.Add(Me.ctl_性別_1)
        '
        'lbl_性別_2
        '
        Me.lbl_性別_2.Text = "性別_2"
        Me.lbl_性別_2.Location = New System.Drawing.Point(5, 190)
        Me.lbl_性別_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_性別_2.Name = "lbl_性別_2"
        Me.lbl_性別_2.TabIndex = 28
        Me.Panel項目.Controls.Add(Me.lbl_性別_2)
        '
        'ctl_性別_2
        '
        Me.ctl_性別_2.Tag = "性別_2,varchar"
        Me.ctl_性別_2.Location = New System.Drawing.Point(190, 187)
        Me.ctl_性別_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_性別_2.Name = "ctl_性別_2"
        Me.ctl_性別_2.TabIndex = 29
        Me.Panel項目.Controls.Add(Me.ctl_性別_2)
        '
        'lbl_性別_3
        '
        Me.lbl_性別_3.Text = "性別_3"
        Me.lbl_性別_3.Location = New System.Drawing.Point(465, 190)
        Me.lbl_性別_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_性別_3.Name = "lbl_性別_3"
        Me.lbl_性別_3.TabIndex = 30
        Me.Panel項目.Controls.Add(Me.lbl_性別_3)
        '
        'ctl_性別_3
        '
        Me.ctl_性別_3.Tag = "性別_3,varchar"
        Me.ctl_性別_3.Location = New System.Drawing.Point(650, 187)
        Me.ctl_性別_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_性別_3.Name = "ctl_性別_3"
        Me.ctl_性別_3.TabIndex = 31
        Me.Panel項目.Controls.Add(Me.ctl_性別_3)
        '
        'lbl_性別_4
        '
        Me.lbl_性別_4.Text = "性別_4"
        Me.lbl_性別_4.Location = New System.Drawing.Point(5, 216)
        Me.lbl_性別_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_性別_4.Name = "lbl_性別_4"
        Me.lbl_性別_4.TabIndex = 32
        Me.Panel項目.Controls.Add(Me.lbl_性別_4)
        '
        'ctl_性別_4
        '
        Me.ctl_性別_4.Tag = "性別_4,varchar"
        Me.ctl_性別_4.Location = New System.Drawing.Point(190, 213)
        Me.ctl_性別_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_性別_4.Name = "ctl_性別_4"
        Me.ctl_性別_4.TabIndex = 33
        Me.Panel項目.Controls.Add(Me.ctl_性別_4)
        '
        'lbl_続柄_0
        '
        Me.lbl_続柄_0.Text = "続柄_0"
        Me.lbl_続柄_0.Location = New System.Drawing.Point(465, 216)
        Me.lbl_続柄_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_続柄_0.Name = "lbl_続柄_0"
        Me.lbl_続柄_0.TabIndex = 34
        Me.Panel項目.Controls.Add(Me.lbl_続柄_0)
        '
        'ctl_続柄_0
        '
        Me.ctl_続柄_0.Tag = "続柄_0,varchar"
        Me.ctl_続柄_0.Location = New System.Drawing.Point(650, 213)
        Me.ctl_続柄_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_続柄_0.Name = "ctl_続柄_0"
        Me.ctl_続柄_0.TabIndex = 35
        Me.Panel項目.Controls.Add(Me.ctl_続柄_0)
        '
        'lbl_続柄_1
        '
        Me.lbl_続柄_1.Text = "続柄_1"
        Me.lbl_続柄_1.Location = New System.Drawing.Point(5, 242)
        Me.lbl_続柄_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_続柄_1.Name = "lbl_続柄_1"
        Me.lbl_続柄_1.TabIndex = 36
        Me.Panel項目.Controls.Add(Me.lbl_続柄_1)
        '
        'ctl_続柄_1
        '
        Me.ctl_続柄_1.Tag = "続柄_1,varchar"
        Me.ctl_続柄_1.Location = New System.Drawing.Point(190, 239)
        Me.ctl_続柄_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_続柄_1.Name = "ctl_続柄_1"
        Me.ctl_続柄_1.TabIndex = 37
        Me.Panel項目.Controls.Add(Me.ctl_続柄_1)
        '
        'lbl_続柄_2
        '
        Me.lbl_続柄_2.Text = "続柄_2"
        Me.lbl_続柄_2.Location = New System.Drawing.Point(465, 242)
        Me.lbl_続柄_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_続柄_2.Name = "lbl_続柄_2"
        Me.lbl_続柄_2.TabIndex = 38
        Me.Panel項目.Controls.Add(Me.lbl_続柄_2)
        '
        'ctl_続柄_2
        '
        Me.ctl_続柄_2.Tag = "続柄_2,varchar"
        Me.ctl_続柄_2.Location = New System.Drawing.Point(650, 239)
        Me.ctl_続柄_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_続柄_2.Name = "ctl_続柄_2"
        Me.ctl_続柄_2.TabIndex = 39
        Me.Panel項目.Controls.Add(Me.ctl_続柄_2)
        '
        'lbl_続柄_3
        '
        Me.lbl_続柄_3.Text = "続柄_3"
        Me.lbl_続柄_3.Location = New System.Drawing.Point(5, 268)
        Me.lbl_続柄_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_続柄_3.Name = "lbl_続柄_3"
        Me.lbl_続柄_3.TabIndex = 40
        Me.Panel項目.Controls.Add(Me.lbl_続柄_3)
        '
        'ctl_続柄_3
        '
        Me.ctl_続柄_3.Tag = "続柄_3,varchar"
        Me.ctl_続柄_3.Location = New System.Drawing.Point(190, 265)
        Me.ctl_続柄_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_続柄_3.Name = "ctl_続柄_3"
        Me.ctl_続柄_3.TabIndex = 41
        Me.Panel項目.Controls.Add(Me.ctl_続柄_3)
        '
        'lbl_続柄_4
        '
        Me.lbl_続柄_4.Text = "続柄_4"
        Me.lbl_続柄_4.Location = New System.Drawing.Point(465, 268)
        Me.lbl_続柄_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_続柄_4.Name = "lbl_続柄_4"
        Me.lbl_続柄_4.TabIndex = 42
        Me.Panel項目.Controls.Add(Me.lbl_続柄_4)
        '
        'ctl_続柄_4
        '
        Me.ctl_続柄_4.Tag = "続柄_4,varchar"
        Me.ctl_続柄_4.Location = New System.Drawing.Point(650, 265)
        Me.ctl_続柄_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_続柄_4.Name = "ctl_続柄_4"
        Me.ctl_続柄_4.TabIndex = 43
        Me.Panel項目.Controls.Add(Me.ctl_続柄_4)
        '
        'lbl_同別居_0
        '
        Me.lbl_同別居_0.Text = "同別居_0"
        Me.lbl_同別居_0.Location = New System.Drawing.Point(5, 294)
        Me.lbl_同別居_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_同別居_0.Name = "lbl_同別居_0"
        Me.lbl_同別居_0.TabIndex = 44
        Me.Panel項目.Controls.Add(Me.lbl_同別居_0)
        '
        'ctl_同別居_0
        '
        Me.ctl_同別居_0.Tag = "同別居_0,varchar"
        Me.ctl_同別居_0.Location = New System.Drawing.Point(190, 291)
        Me.ctl_同別居_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_同別居_0.Name = "ctl_同別居_0"
        Me.ctl_同別居_0.TabIndex = 45
        Me.Panel項目.Controls.Add(Me.ctl_同別居_0)
        '
        'lbl_同別居_1
        '
        Me.lbl_同別居_1.Text = "同別居_1"
        Me.lbl_同別居_1.Location = New System.Drawing.Point(465, 294)
        Me.lbl_同別居_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_同別居_1.Name = "lbl_同別居_1"
        Me.lbl_同別居_1.TabIndex = 46
        Me.Panel項目.Controls.Add(Me.lbl_同別居_1)
        '
        'ctl_同別居_1
        '
        Me.ctl_同別居_1.Tag = "同別居_1,varchar"
        Me.ctl_同別居_1.Location = New System.Drawing.Point(650, 291)
        Me.ctl_同別居_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_同別居_1.Name = "ctl_同別居_1"
        Me.ctl_同別居_1.TabIndex = 47
        Me.Panel項目.Controls.Add(Me.ctl_同別居_1)
        '
        'lbl_同別居_2
        '
        Me.lbl_同別居_2.Text = "同別居_2"
        Me.lbl_同別居_2.Location = New System.Drawing.Point(5, 320)
        Me.lbl_同別居_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_同別居_2.Name = "lbl_同別居_2"
        Me.lbl_同別居_2.TabIndex = 48
        Me.Panel項目.Controls.Add(Me.lbl_同別居_2)
        '
        'ctl_同別居_2
        '
        Me.ctl_同別居_2.Tag = "同別居_2,varchar"
        Me.ctl_同別居_2.Location = New System.Drawing.Point(190, 317)
        Me.ctl_同別居_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_同別居_2.Name = "ctl_同別居_2"
        Me.ctl_同別居_2.TabIndex = 49
        Me.Panel項目.Controls.Add(Me.ctl_同別居_2)
        '
        'lbl_同別居_3
        '
        Me.lbl_同別居_3.Text = "同別居_3"
        Me.lbl_同別居_3.Location = New System.Drawing.Point(465, 320)
        Me.lbl_同別居_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_同別居_3.Name = "lbl_同別居_3"
        Me.lbl_同別居_3.TabIndex = 50
        Me.Panel項目.Controls.Add(Me.lbl_同別居_3)
        '
        'ctl_同別居_3
        '
        Me.ctl_同別居_3.Tag = "同別居_3,varchar"
        Me.ctl_同別居_3.Location = New System.Drawing.Point(650, 317)
        Me.ctl_同別居_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_同別居_3.Name = "ctl_同別居_3"
        Me.ctl_同別居_3.TabIndex = 51
        Me.Panel項目.Controls.Add(Me.ctl_同別居_3)
        '
        'lbl_同別居_4
        '
        Me.lbl_同別居_4.Text = "同別居_4"
        Me.lbl_同別居_4.Location = New System.Drawing.Point(5, 346)
        Me.lbl_同別居_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_同別居_4.Name = "lbl_同別居_4"
        Me.lbl_同別居_4.TabIndex = 52
        Me.Panel項目.Controls.Add(Me.lbl_同別居_4)
        '
        'ctl_同別居_4
        '
        Me.ctl_同別居_4.Tag = "同別居_4,varchar"
        Me.ctl_同別居_4.Location = New System.Drawing.Point(190, 343)
        Me.ctl_同別居_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_同別居_4.Name = "ctl_同別居_4"
        Me.ctl_同別居_4.TabIndex = 53
        Me.Panel項目.Controls.Add(Me.ctl_同別居_4)
        '
        'lbl_職の有無_0
        '
        Me.lbl_職の有無_0.Text = "職の有無_0"
        Me.lbl_職の有無_0.Location = New System.Drawing.Point(465, 346)
        Me.lbl_職の有無_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_職の有無_0.Name = "lbl_職の有無_0"
        Me.lbl_職の有無_0.TabIndex = 54
        Me.Panel項目.Controls.Add(Me.lbl_職の有無_0)
        '
        'ctl_職の有無_0
        '
        Me.ctl_職の有無_0.Tag = "職の有無_0,varchar"
        Me.ctl_職の有無_0.Location = New System.Drawing.Point(650, 343)
        Me.ctl_職の有無_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_職の有無_0.Name = "ctl_職の有無_0"
        Me.ctl_職の有無_0.TabIndex = 55
        Me.Panel項目.Controls.Add(Me.ctl_職の有無_0)
        '
        'lbl_職の有無_1
        '
        Me.lbl_職の有無_1.Text = "職の有無_1"
        Me.lbl_職の有無_1.Location = New System.Drawing.Point(5, 372)
        Me.lbl_職の有無_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_職の有無_1.Name = "lbl_職の有無_1"
        Me.lbl_職の有無_1.TabIndex = 56
        Me.Panel項目.Controls.Add(Me.lbl_職の有無_1)
        '
        'ctl_職の有無_1
        '
        Me.ctl_職の有無_1.Tag = "職の有無_1,varchar"
        Me.ctl_職の有無_1.Location = New System.Drawing.Point(190, 369)
        Me.ctl_職の有無_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_職の有無_1.Name = "ctl_職の有無_1"
        Me.ctl_職の有無_1.TabIndex = 57
        Me.Panel項目.Controls.Add(Me.ctl_職の有無_1)
        '
        'lbl_職の有無_2
        '
        Me.lbl_職の有無_2.Text = "職の有無_2"
        Me.lbl_職の有無_2.Location = New System.Drawing.Point(465, 372)
        Me.lbl_職の有無_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_職の有無_2.Name = "lbl_職の有無_2"
        Me.lbl_職の有無_2.TabIndex = 58
        Me.Panel項目.Controls.Add(Me.lbl_職の有無_2)
        '
        'ctl_職の有無_2
        '
        Me.ctl_職の有無_2.Tag = "職の有無_2,varchar"
        Me.ctl_職の有無_2.Location = New System.Drawing.Point(650, 369)
        Me.ctl_職の有無_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_職の有無_2.Name = "ctl_職の有無_2"
        Me.ctl_職の有無_2.TabIndex = 59
        Me.Panel項目.Controls.Add(Me.ctl_職の有無_2)
        '
        'lbl_職の有無_3
        '
        Me.lbl_職の有無_3.Text = "職の有無_3"
        Me.lbl_職の有無_3.Location = New System.Drawing.Point(5, 398)
        Me.lbl_職の有無_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_職の有無_3.Name = "lbl_職の有無_3"
        Me.lbl_職の有無_3.TabIndex = 60
        Me.Panel項目.Controls.Add(Me.lbl_職の有無_3)
        '
        'ctl_職の有無_3
        '
        Me.ctl_職の有無_3.Tag = "職の有無_3,varchar"
        Me.ctl_職の有無_3.Location = New System.Drawing.Point(190, 395)
        Me.ctl_職の有無_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_職の有無_3.Name = "ctl_職の有無_3"
        Me.ctl_職の有無_3.TabIndex = 61
        Me.Panel項目.Controls.Add(Me.ctl_職の有無_3)
        '
        'lbl_職の有無_4
        '
        Me.lbl_職の有無_4.Text = "職の有無_4"
        Me.lbl_職の有無_4.Location = New System.Drawing.Point(465, 398)
        Me.lbl_職の有無_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_職の有無_4.Name = "lbl_職の有無_4"
        Me.lbl_職の有無_4.TabIndex = 62
        Me.Panel項目.Controls.Add(Me.lbl_職の有無_4)
        '
        'ctl_職の有無_4
        '
        Me.ctl_職の有無_4.Tag = "職の有無_4,varchar"
        Me.ctl_職の有無_4.Location = New System.Drawing.Point(650, 395)
        Me.ctl_職の有無_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_職の有無_4.Name = "ctl_職の有無_4"
        Me.ctl_職の有無_4.TabIndex = 63
        Me.Panel項目.Controls.Add(Me.ctl_職の有無_4)
        '
        'lbl_健康状態等_0
        '
        Me.lbl_健康状態等_0.Text = "健康状態等_0"
        Me.lbl_健康状態等_0.Location = New System.Drawing.Point(5, 424)
        Me.lbl_健康状態等_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康状態等_0.Name = "lbl_健康状態等_0"
        Me.lbl_健康状態等_0.TabIndex = 64
        Me.Panel項目.Controls.Add(Me.lbl_健康状態等_0)
        '
        'ctl_健康状態等_0
        '
        Me.ctl_健康状態等_0.Tag = "健康状態等_0,varchar"
        Me.ctl_健康状態等_0.Location = New System.Drawing.Point(190, 421)
        Me.ctl_健康状態等_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康状態等_0.Name = "ctl_健康状態等_0"
        Me.ctl_健康状態等_0.TabIndex = 65
        Me.Panel項目.Controls.Add(Me.ctl_健康状態等_0)
        '
        'lbl_健康状態等_1
        '
        Me.lbl_健康状態等_1.Text = "健康状態等_1"
        Me.lbl_健康状態等_1.Location = New System.Drawing.Point(465, 424)
        Me.lbl_健康状態等_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康状態等_1.Name = "lbl_健康状態等_1"
        Me.lbl_健康状態等_1.TabIndex = 66
        Me.Panel項目.Controls.Add(Me.lbl_健康状態等_1)
        '
        'ctl_健康状態等_1
        '
        Me.ctl_健康状態等_1.Tag = "健康状態等_1,varchar"
        Me.ctl_健康状態等_1.Location = New System.Drawing.Point(650, 421)
        Me.ctl_健康状態等_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康状態等_1.Name = "ctl_健康状態等_1"
        Me.ctl_健康状態等_1.TabIndex = 67
        Me.Panel項目.Controls.Add(Me.ctl_健康状態等_1)
        '
        'lbl_健康状態等_2
        '
        Me.lbl_健康状態等_2.Text = "健康状態等_2"
        Me.lbl_健康状態等_2.Location = New System.Drawing.Point(5, 450)
        Me.lbl_健康状態等_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康状態等_2.Name = "lbl_健康状態等_2"
        Me.lbl_健康状態等_2.TabIndex = 68
        Me.Panel項目.Controls.Add(Me.lbl_健康状態等_2)
        '
        'ctl_健康状態等_2
        '
        Me.ctl_健康状態等_2.Tag = "健康状態等_2,varchar"
        Me.ctl_健康状態等_2.Location = New System.Drawing.Point(190, 447)
        Me.ctl_健康状態等_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康状態等_2.Name = "ctl_健康状態等_2"
        Me.ctl_健康状態等_2.TabIndex = 69
        Me.Panel項目.Controls.Add(Me.ctl_健康状態等_2)
        '
        'lbl_健康状態等_3
        '
        Me.lbl_健康状態等_3.Text = "健康状態等_3"
        Me.lbl_健康状態等_3.Location = New System.Drawing.Point(465, 450)
        Me.lbl_健康状態等_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康状態等_3.Name = "lbl_健康状態等_3"
        Me.lbl_健康状態等_3.TabIndex = 70
        Me.Panel項目.Controls.Add(Me.lbl_健康状態等_3)
        '
        'ctl_健康状態等_3
        '
        Me.ctl_健康状態等_3.Tag = "健康状態等_3,varchar"
        Me.ctl_健康状態等_3.Location = New System.Drawing.Point(650, 447)
        Me.ctl_健康状態等_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康状態等_3.Name = "ctl_健康状態等_3"
        Me.ctl_健康状態等_3.TabIndex = 71
        Me.Panel項目.Controls.Add(Me.ctl_健康状態等_3)
        '
        'lbl_健康状態等_4
        '
        Me.lbl_健康状態等_4.Text = "健康状態等_4"
        Me.lbl_健康状態等_4.Location = New System.Drawing.Point(5, 476)
        Me.lbl_健康状態等_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_健康状態等_4.Name = "lbl_健康状態等_4"
        Me.lbl_健康状態等_4.TabIndex = 72
        Me.Panel項目.Controls.Add(Me.lbl_健康状態等_4)
        '
        'ctl_健康状態等_4
        '
        Me.ctl_健康状態等_4.Tag = "健康状態等_4,varchar"
        Me.ctl_健康状態等_4.Location = New System.Drawing.Point(190, 473)
        Me.ctl_健康状態等_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_健康状態等_4.Name = "ctl_健康状態等_4"
        Me.ctl_健康状態等_4.TabIndex = 73
        Me.Panel項目.Controls.Add(Me.ctl_健康状態等_4)
        '
        'lbl_特記事項_0
        '
        Me.lbl_特記事項_0.Text = "特記事項_0"
        Me.lbl_特記事項_0.Location = New System.Drawing.Point(465, 476)
        Me.lbl_特記事項_0.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特記事項_0.Name = "lbl_特記事項_0"
        Me.lbl_特記事項_0.TabIndex = 74
        Me.Panel項目.Controls.Add(Me.lbl_特記事項_0)
        '
        'ctl_特記事項_0
        '
        Me.ctl_特記事項_0.Tag = "特記事項_0,varchar"
        Me.ctl_特記事項_0.Location = New System.Drawing.Point(650, 473)
        Me.ctl_特記事項_0.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特記事項_0.Name = "ctl_特記事項_0"
        Me.ctl_特記事項_0.TabIndex = 75
        Me.Panel項目.Controls.Add(Me.ctl_特記事項_0)
        '
        'lbl_特記事項_1
        '
        Me.lbl_特記事項_1.Text = "特記事項_1"
        Me.lbl_特記事項_1.Location = New System.Drawing.Point(5, 502)
        Me.lbl_特記事項_1.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特記事項_1.Name = "lbl_特記事項_1"
        Me.lbl_特記事項_1.TabIndex = 76
        Me.Panel項目.Controls.Add(Me.lbl_特記事項_1)
        '
        'ctl_特記事項_1
        '
        Me.ctl_特記事項_1.Tag = "特記事項_1,varchar"
        Me.ctl_特記事項_1.Location = New System.Drawing.Point(190, 499)
        Me.ctl_特記事項_1.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特記事項_1.Name = "ctl_特記事項_1"
        Me.ctl_特記事項_1.TabIndex = 77
        Me.Panel項目.Controls.Add(Me.ctl_特記事項_1)
        '
        'lbl_特記事項_2
        '
        Me.lbl_特記事項_2.Text = "特記事項_2"
        Me.lbl_特記事項_2.Location = New System.Drawing.Point(465, 502)
        Me.lbl_特記事項_2.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特記事項_2.Name = "lbl_特記事項_2"
        Me.lbl_特記事項_2.TabIndex = 78
        Me.Panel項目.Controls.Add(Me.lbl_特記事項_2)
        '
        'ctl_特記事項_2
        '
        Me.ctl_特記事項_2.Tag = "特記事項_2,varchar"
        Me.ctl_特記事項_2.Location = New System.Drawing.Point(650, 499)
        Me.ctl_特記事項_2.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特記事項_2.Name = "ctl_特記事項_2"
        Me.ctl_特記事項_2.TabIndex = 79
        Me.Panel項目.Controls.Add(Me.ctl_特記事項_2)
        '
        'lbl_特記事項_3
        '
        Me.lbl_特記事項_3.Text = "特記事項_3"
        Me.lbl_特記事項_3.Location = New System.Drawing.Point(5, 528)
        Me.lbl_特記事項_3.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特記事項_3.Name = "lbl_特記事項_3"
        Me.lbl_特記事項_3.TabIndex = 80
        Me.Panel項目.Controls.Add(Me.lbl_特記事項_3)
        '
        'ctl_特記事項_3
        '
        Me.ctl_特記事項_3.Tag = "特記事項_3,varchar"
        Me.ctl_特記事項_3.Location = New System.Drawing.Point(190, 525)
        Me.ctl_特記事項_3.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特記事項_3.Name = "ctl_特記事項_3"
        Me.ctl_特記事項_3.TabIndex = 81
        Me.Panel項目.Controls.Add(Me.ctl_特記事項_3)
        '
        'lbl_特記事項_4
        '
        Me.lbl_特記事項_4.Text = "特記事項_4"
        Me.lbl_特記事項_4.Location = New System.Drawing.Point(465, 528)
        Me.lbl_特記事項_4.Size = New System.Drawing.Size(180, 18)
        Me.lbl_特記事項_4.Name = "lbl_特記事項_4"
        Me.lbl_特記事項_4.TabIndex = 82
        Me.Panel項目.Controls.Add(Me.lbl_特記事項_4)
        '
        'ctl_特記事項_4
        '
        Me.ctl_特記事項_4.Tag = "特記事項_4,varchar"
        Me.ctl_特記事項_4.Location = New System.Drawing.Point(650, 525)
        Me.ctl_特記事項_4.Size = New System.Drawing.Size(250, 20)
        Me.ctl_特記事項_4.Name = "ctl_特記事項_4"
        Me.ctl_特記事項_4.TabIndex = 83
        Me.Panel項目.Controls.Add(Me.ctl_特記事項_4)
        '
        'lbl_支援提供者
        '
        Me.lbl_支援提供者.Text = "支援提供者"
        Me.lbl_支援提供者.Location = New System.Drawing.Point(5, 554)
        Me.lbl_支援提供者.Size = New System.Drawing.Size(180, 18)
        Me.lbl_支援提供者.Name = "lbl_支援提供者"
        Me.lbl_支援提供者.TabIndex = 84
        Me.Panel項目.Controls.Add(Me.lbl_支援提供者)
        '
        'ctl_支援提供者
        '
        Me.ctl_支援提供者.Tag = "支援提供者,varchar"
        Me.ctl_支援提供者.Location = New System.Drawing.Point(190, 551)
        Me.ctl_支援提供者.Size = New System.Drawing.Size(250, 20)
        Me.ctl_支援提供者.Name = "ctl_支援提供者"
        Me.ctl_支援提供者.TabIndex = 85
        Me.Panel項目.Controls.Add(Me.ctl_支援提供者)
        '
        'lbl_活用
        '
        Me.lbl_活用.Text = "活用"
        Me.lbl_活用.Location = New System.Drawing.Point(465, 554)
        Me.lbl_活用.Size = New System.Drawing.Size(180, 18)
        Me.lbl_活用.Name = "lbl_活用"
        Me.lbl_活用.TabIndex = 86
        Me.Panel項目.Controls.Add(Me.lbl_活用)
        '
        'ctl_活用
        '
        Me.ctl_活用.Tag = "活用,varchar"
        Me.ctl_活用.Location = New System.Drawing.Point(650, 551)
        Me.ctl_活用.Size = New System.Drawing.Size(250, 20)
        Me.ctl_活用.Name = "ctl_活用"
        Me.ctl_活用.TabIndex = 87
        Me.Panel項目.Controls.Add(Me.ctl_活用)
        '
        'lbl_受けたい
        '
        Me.lbl_受けたい.Text = "受けたい"
        Me.lbl_受けたい.Location = New System.Drawing.Point(5, 580)
        Me.lbl_受けたい.Size = New System.Drawing.Size(180, 18)
        Me.lbl_受けたい.Name = "lbl_受けたい"
        Me.lbl_受けたい.TabIndex = 88
        Me.Panel項目.Controls.Add(Me.lbl_受けたい)
        '
        'ctl_受けたい
        '
        Me.ctl_受けたい.Tag = "受けたい,varchar"
        Me.ctl_受けたい.Location = New System.Drawing.Point(190, 577)
        Me.ctl_受けたい.Size = New System.Drawing.Size(250, 20)
        Me.ctl_受けたい.Name = "ctl_受けたい"
        Me.ctl_受けたい.TabIndex = 89
        Me.Panel項目.Controls.Add(Me.ctl_受けたい)
        '
        'lbl_インフォーマル特記
        '
        Me.lbl_インフォーマル特記.Text = "インフォーマル特記"
        Me.lbl_インフォーマル特記.Location = New System.Drawing.Point(465, 580)
        Me.lbl_インフォーマル特記.Size = New System.Drawing.Size(180, 18)
        Me.lbl_インフォーマル特記.Name = "lbl_インフォーマル特記"
        Me.lbl_インフォーマル特記.TabIndex = 90
        Me.Panel項目.Controls.Add(Me.lbl_インフォーマル特記)
        '
        'ctl_インフォーマル特記
        '
        Me.ctl_インフォーマル特記.Tag = "インフォーマル特記,varchar"
        Me.ctl_インフォーマル特記.Location = New System.Drawing.Point(650, 577)
        Me.ctl_インフォーマル特記.Size = New System.Drawing.Size(250, 20)
        Me.ctl_インフォーマル特記.Name = "ctl_インフォーマル特記"
        Me.ctl_インフォーマル特記.TabIndex = 91
        Me.Panel項目.Controls.Add(Me.ctl_インフォーマル特記)
        '
        'fガイドライン02_家族状況
        '
        Me.ClientSize = New System.Drawing.Size(960, 615)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "ガイドライン02_家族状況"
        Me.Name = "fガイドライン02_家族状況"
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
    Friend WithEvents lbl_家族図 As System.Windows.Forms.Label
    Friend WithEvents ctl_家族図 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_家族構成 As System.Windows.Forms.Label
    Friend WithEvents ctl_家族構成 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_氏名_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_氏名_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_氏名_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_氏名_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_氏名_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_氏名_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_氏名_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_氏名_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_氏名_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_氏名_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護者_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護者_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護者_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護者_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護者_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護者_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護者_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護者_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_介護者_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_介護者_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_性別_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_性別_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_性別_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_性別_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_性別_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_性別_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_性別_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_性別_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_性別_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_性別_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_続柄_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_続柄_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_続柄_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_続柄_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_続柄_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_続柄_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_続柄_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_続柄_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_続柄_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_続柄_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_同別居_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_同別居_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_同別居_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_同別居_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_同別居_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_同別居_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_同別居_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_同別居_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_同別居_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_同別居_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_職の有無_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_職の有無_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_職の有無_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_職の有無_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_職の有無_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_職の有無_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_職の有無_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_職の有無_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_職の有無_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_職の有無_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康状態等_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康状態等_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康状態等_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康状態等_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康状態等_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康状態等_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康状態等_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康状態等_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_健康状態等_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_健康状態等_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特記事項_0 As System.Windows.Forms.Label
    Friend WithEvents ctl_特記事項_0 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特記事項_1 As System.Windows.Forms.Label
    Friend WithEvents ctl_特記事項_1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特記事項_2 As System.Windows.Forms.Label
    Friend WithEvents ctl_特記事項_2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特記事項_3 As System.Windows.Forms.Label
    Friend WithEvents ctl_特記事項_3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_特記事項_4 As System.Windows.Forms.Label
    Friend WithEvents ctl_特記事項_4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_支援提供者 As System.Windows.Forms.Label
    Friend WithEvents ctl_支援提供者 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_活用 As System.Windows.Forms.Label
    Friend WithEvents ctl_活用 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_受けたい As System.Windows.Forms.Label
    Friend WithEvents ctl_受けたい As System.Windows.Forms.TextBox
    Friend WithEvents lbl_インフォーマル特記 As System.Windows.Forms.Label
    Friend WithEvents ctl_インフォーマル特記 As System.Windows.Forms.TextBox
End Class
