<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f利用管理_居住利用_個人別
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
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn飲食品軽減税率累計を反映 = New System.Windows.Forms.Button()
        Me.lbl凡例_軽減税率_色 = New System.Windows.Forms.Label()
        Me.lbl凡例_軽減税率 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblタイトル部屋情報 = New System.Windows.Forms.Label()
        Me.lbl姓_かな = New System.Windows.Forms.Label()
        Me.lbl名_かな = New System.Windows.Forms.Label()
        Me.lbl姓 = New System.Windows.Forms.Label()
        Me.lbl名 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl外出_外泊状況 = New System.Windows.Forms.Label()
        Me.radio一括設定 = New System.Windows.Forms.RadioButton()
        Me.radio一括解除 = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.btn一括設定1 = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btn一括設定2 = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btn一括設定3 = New System.Windows.Forms.Button()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.btn一括設定4 = New System.Windows.Forms.Button()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.btn一括設定5 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btn一括設定0 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.My一覧SelectListコントロール付き1 = New FirstCareV5.My一覧SelectListコントロール付き()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My日付表示パネル1.TabIndex = 0
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Location = New System.Drawing.Point(166, 8)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(150, 20)
        Me.cmb基準年月.TabIndex = 1
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(324, 8)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(150, 20)
        Me.Myサービス種類ボタン1.TabIndex = 2
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(482, 8)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(150, 20)
        Me.btn保存.TabIndex = 3
        Me.btn保存.Text = "保存"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(640, 8)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(150, 20)
        Me.btn印刷.TabIndex = 4
        Me.btn印刷.Text = "印刷"
        '
        'btn飲食品軽減税率累計を反映
        '
        Me.btn飲食品軽減税率累計を反映.Location = New System.Drawing.Point(798, 8)
        Me.btn飲食品軽減税率累計を反映.Name = "btn飲食品軽減税率累計を反映"
        Me.btn飲食品軽減税率累計を反映.Size = New System.Drawing.Size(150, 20)
        Me.btn飲食品軽減税率累計を反映.TabIndex = 5
        Me.btn飲食品軽減税率累計を反映.Text = "飲食品軽減税率累計を反映"
        '
        'lbl凡例_軽減税率_色
        '
        Me.lbl凡例_軽減税率_色.Location = New System.Drawing.Point(8, 34)
        Me.lbl凡例_軽減税率_色.Name = "lbl凡例_軽減税率_色"
        Me.lbl凡例_軽減税率_色.Size = New System.Drawing.Size(150, 20)
        Me.lbl凡例_軽減税率_色.TabIndex = 6
        Me.lbl凡例_軽減税率_色.Text = "■"
        Me.lbl凡例_軽減税率_色.ForeColor = System.Drawing.Color.Orange
        '
        'lbl凡例_軽減税率
        '
        Me.lbl凡例_軽減税率.Location = New System.Drawing.Point(166, 34)
        Me.lbl凡例_軽減税率.Name = "lbl凡例_軽減税率"
        Me.lbl凡例_軽減税率.Size = New System.Drawing.Size(150, 20)
        Me.lbl凡例_軽減税率.TabIndex = 7
        Me.lbl凡例_軽減税率.Text = "軽減税率対象"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 216)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 8
        '
        'lblタイトル部屋情報
        '
        Me.lblタイトル部屋情報.Location = New System.Drawing.Point(324, 34)
        Me.lblタイトル部屋情報.Name = "lblタイトル部屋情報"
        Me.lblタイトル部屋情報.Size = New System.Drawing.Size(150, 20)
        Me.lblタイトル部屋情報.TabIndex = 9
        Me.lblタイトル部屋情報.Text = ""
        '
        'lbl姓_かな
        '
        Me.lbl姓_かな.Location = New System.Drawing.Point(482, 34)
        Me.lbl姓_かな.Name = "lbl姓_かな"
        Me.lbl姓_かな.Size = New System.Drawing.Size(150, 20)
        Me.lbl姓_かな.TabIndex = 10
        Me.lbl姓_かな.Text = ""
        '
        'lbl名_かな
        '
        Me.lbl名_かな.Location = New System.Drawing.Point(640, 34)
        Me.lbl名_かな.Name = "lbl名_かな"
        Me.lbl名_かな.Size = New System.Drawing.Size(150, 20)
        Me.lbl名_かな.TabIndex = 11
        Me.lbl名_かな.Text = ""
        '
        'lbl姓
        '
        Me.lbl姓.Location = New System.Drawing.Point(798, 34)
        Me.lbl姓.Name = "lbl姓"
        Me.lbl姓.Size = New System.Drawing.Size(150, 20)
        Me.lbl姓.TabIndex = 12
        Me.lbl姓.Text = ""
        '
        'lbl名
        '
        Me.lbl名.Location = New System.Drawing.Point(8, 60)
        Me.lbl名.Name = "lbl名"
        Me.lbl名.Size = New System.Drawing.Size(150, 20)
        Me.lbl名.TabIndex = 13
        Me.lbl名.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(166, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "外出・外泊状況"
        '
        'lbl外出_外泊状況
        '
        Me.lbl外出_外泊状況.Location = New System.Drawing.Point(324, 60)
        Me.lbl外出_外泊状況.Name = "lbl外出_外泊状況"
        Me.lbl外出_外泊状況.Size = New System.Drawing.Size(150, 20)
        Me.lbl外出_外泊状況.TabIndex = 15
        Me.lbl外出_外泊状況.Text = "外出・外泊状況"
        '
        'radio一括設定
        '
        Me.radio一括設定.Location = New System.Drawing.Point(482, 60)
        Me.radio一括設定.Name = "radio一括設定"
        Me.radio一括設定.Size = New System.Drawing.Size(150, 20)
        Me.radio一括設定.TabIndex = 16
        Me.radio一括設定.Text = "一括設定"
        Me.radio一括設定.Checked = True
        '
        'radio一括解除
        '
        Me.radio一括解除.Location = New System.Drawing.Point(640, 60)
        Me.radio一括解除.Name = "radio一括解除"
        Me.radio一括解除.Size = New System.Drawing.Size(150, 20)
        Me.radio一括解除.TabIndex = 17
        Me.radio一括解除.Text = "一括解除"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(798, 60)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 20)
        Me.Button1.TabIndex = 18
        Me.Button1.Text = "前へ"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(8, 86)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(150, 20)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = "次へ"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(166, 86)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 20)
        Me.Label28.TabIndex = 20
        Me.Label28.Text = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(324, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = ""
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(482, 86)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(150, 20)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = ""
        '
        'btn一括設定1
        '
        Me.btn一括設定1.Location = New System.Drawing.Point(640, 86)
        Me.btn一括設定1.Name = "btn一括設定1"
        Me.btn一括設定1.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定1.TabIndex = 23
        Me.btn一括設定1.Text = "一括"
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(798, 86)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(150, 20)
        Me.Label29.TabIndex = 24
        Me.Label29.Text = ""
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(166, 112)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(150, 20)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = ""
        '
        'btn一括設定2
        '
        Me.btn一括設定2.Location = New System.Drawing.Point(324, 112)
        Me.btn一括設定2.Name = "btn一括設定2"
        Me.btn一括設定2.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定2.TabIndex = 27
        Me.btn一括設定2.Text = "一括"
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(482, 112)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(150, 20)
        Me.Label32.TabIndex = 28
        Me.Label32.Text = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(640, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = ""
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(798, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(150, 20)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = ""
        '
        'btn一括設定3
        '
        Me.btn一括設定3.Location = New System.Drawing.Point(8, 138)
        Me.btn一括設定3.Name = "btn一括設定3"
        Me.btn一括設定3.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定3.TabIndex = 31
        Me.btn一括設定3.Text = "一括"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(166, 138)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(150, 20)
        Me.Label34.TabIndex = 32
        Me.Label34.Text = ""
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(324, 138)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(150, 20)
        Me.Label40.TabIndex = 33
        Me.Label40.Text = ""
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(482, 138)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(150, 20)
        Me.Label38.TabIndex = 34
        Me.Label38.Text = ""
        '
        'btn一括設定4
        '
        Me.btn一括設定4.Location = New System.Drawing.Point(640, 138)
        Me.btn一括設定4.Name = "btn一括設定4"
        Me.btn一括設定4.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定4.TabIndex = 35
        Me.btn一括設定4.Text = "一括"
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(798, 138)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(150, 20)
        Me.Label33.TabIndex = 36
        Me.Label33.Text = ""
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(8, 164)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(150, 20)
        Me.Label42.TabIndex = 37
        Me.Label42.Text = ""
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(166, 164)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(150, 20)
        Me.Label41.TabIndex = 38
        Me.Label41.Text = ""
        '
        'btn一括設定5
        '
        Me.btn一括設定5.Location = New System.Drawing.Point(324, 164)
        Me.btn一括設定5.Name = "btn一括設定5"
        Me.btn一括設定5.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定5.TabIndex = 39
        Me.btn一括設定5.Text = "一括"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(482, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = ""
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(640, 164)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = ""
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(798, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = ""
        '
        'btn一括設定0
        '
        Me.btn一括設定0.Location = New System.Drawing.Point(8, 190)
        Me.btn一括設定0.Name = "btn一括設定0"
        Me.btn一括設定0.Size = New System.Drawing.Size(150, 20)
        Me.btn一括設定0.TabIndex = 43
        Me.btn一括設定0.Text = "一括"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(166, 190)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = ""
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(324, 190)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示件数.TabIndex = 45
        Me.lbl表示件数.Text = ""
        '
        'My一覧SelectListコントロール付き1
        '
        Me.My一覧SelectListコントロール付き1.Location = New System.Drawing.Point(8, 242)
        Me.My一覧SelectListコントロール付き1.Name = "My一覧SelectListコントロール付き1"
        Me.My一覧SelectListコントロール付き1.Size = New System.Drawing.Size(940, 400)
        Me.My一覧SelectListコントロール付き1.TabIndex = 46
        '
        'f利用管理_居住利用_個人別
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 656)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.cmb基準年月)
        Me.Controls.Add(Me.Myサービス種類ボタン1)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn飲食品軽減税率累計を反映)
        Me.Controls.Add(Me.lbl凡例_軽減税率_色)
        Me.Controls.Add(Me.lbl凡例_軽減税率)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblタイトル部屋情報)
        Me.Controls.Add(Me.lbl姓_かな)
        Me.Controls.Add(Me.lbl名_かな)
        Me.Controls.Add(Me.lbl姓)
        Me.Controls.Add(Me.lbl名)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl外出_外泊状況)
        Me.Controls.Add(Me.radio一括設定)
        Me.Controls.Add(Me.radio一括解除)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.btn一括設定1)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btn一括設定2)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.btn一括設定3)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.btn一括設定4)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.btn一括設定5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btn一括設定0)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Controls.Add(Me.My一覧SelectListコントロール付き1)
        Me.Name = "f利用管理_居住利用_個人別"
        Me.Text = "居住利用 個人別"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn飲食品軽減税率累計を反映 As System.Windows.Forms.Button
    Friend WithEvents lbl凡例_軽減税率_色 As System.Windows.Forms.Label
    Friend WithEvents lbl凡例_軽減税率 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblタイトル部屋情報 As System.Windows.Forms.Label
    Friend WithEvents lbl姓_かな As System.Windows.Forms.Label
    Friend WithEvents lbl名_かな As System.Windows.Forms.Label
    Friend WithEvents lbl姓 As System.Windows.Forms.Label
    Friend WithEvents lbl名 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl外出_外泊状況 As System.Windows.Forms.Label
    Friend WithEvents radio一括設定 As System.Windows.Forms.RadioButton
    Friend WithEvents radio一括解除 As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents btn一括設定1 As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btn一括設定2 As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btn一括設定3 As System.Windows.Forms.Button
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents btn一括設定4 As System.Windows.Forms.Button
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents btn一括設定5 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btn一括設定0 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectListコントロール付き1 As FirstCareV5.My一覧SelectListコントロール付き
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
