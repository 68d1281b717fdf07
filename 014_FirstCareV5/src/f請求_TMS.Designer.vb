<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f請求_TMS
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lbl保険外分 = New System.Windows.Forms.Label()
        Me.lblその他 = New System.Windows.Forms.Label()
        Me.lbl介護保険分 = New System.Windows.Forms.Label()
        Me.lbl利用者分 = New System.Windows.Forms.Label()
        Me.lbl国保連分 = New System.Windows.Forms.Label()
        Me.lbl費用総額 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl一覧出力日時 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lbl一覧実行結果 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.btnアップロード売上 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.cmb開始年月 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.My一覧SelectListコントロール付き1 = New FirstCareV5.My一覧SelectListコントロール付き()
        Me.btnアップロード利用者職員 = New System.Windows.Forms.Button()
        Me.btn売上情報作成 = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_7_請求
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 319
        Me.PictureBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lbl保険外分)
        Me.Panel2.Controls.Add(Me.lblその他)
        Me.Panel2.Controls.Add(Me.lbl介護保険分)
        Me.Panel2.Controls.Add(Me.lbl利用者分)
        Me.Panel2.Controls.Add(Me.lbl国保連分)
        Me.Panel2.Controls.Add(Me.lbl費用総額)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lbl一覧出力日時)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.lbl一覧実行結果)
        Me.Panel2.Location = New System.Drawing.Point(26, 171)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(950, 22)
        Me.Panel2.TabIndex = 3
        '
        'lbl保険外分
        '
        Me.lbl保険外分.AutoSize = True
        Me.lbl保険外分.BackColor = System.Drawing.Color.Transparent
        Me.lbl保険外分.Location = New System.Drawing.Point(701, 4)
        Me.lbl保険外分.Name = "lbl保険外分"
        Me.lbl保険外分.Size = New System.Drawing.Size(97, 12)
        Me.lbl保険外分.TabIndex = 8
        Me.lbl保険外分.Text = "・　　　保険外分　）"
        '
        'lblその他
        '
        Me.lblその他.AutoSize = True
        Me.lblその他.BackColor = System.Drawing.Color.Transparent
        Me.lblその他.Location = New System.Drawing.Point(791, 4)
        Me.lblその他.Name = "lblその他"
        Me.lblその他.Size = New System.Drawing.Size(84, 12)
        Me.lblその他.TabIndex = 9
        Me.lblその他.Text = "　　　　その他　　"
        '
        'lbl介護保険分
        '
        Me.lbl介護保険分.AutoSize = True
        Me.lbl介護保険分.BackColor = System.Drawing.Color.Transparent
        Me.lbl介護保険分.Location = New System.Drawing.Point(603, 4)
        Me.lbl介護保険分.Name = "lbl介護保険分"
        Me.lbl介護保険分.Size = New System.Drawing.Size(87, 12)
        Me.lbl介護保険分.TabIndex = 7
        Me.lbl介護保険分.Text = "　　（　　　保険分"
        '
        'lbl利用者分
        '
        Me.lbl利用者分.AutoSize = True
        Me.lbl利用者分.BackColor = System.Drawing.Color.Transparent
        Me.lbl利用者分.Location = New System.Drawing.Point(518, 4)
        Me.lbl利用者分.Name = "lbl利用者分"
        Me.lbl利用者分.Size = New System.Drawing.Size(53, 12)
        Me.lbl利用者分.TabIndex = 6
        Me.lbl利用者分.Text = "利用者分"
        '
        'lbl国保連分
        '
        Me.lbl国保連分.AutoSize = True
        Me.lbl国保連分.BackColor = System.Drawing.Color.Transparent
        Me.lbl国保連分.Location = New System.Drawing.Point(439, 4)
        Me.lbl国保連分.Name = "lbl国保連分"
        Me.lbl国保連分.Size = New System.Drawing.Size(53, 12)
        Me.lbl国保連分.TabIndex = 5
        Me.lbl国保連分.Text = "国保連分"
        '
        'lbl費用総額
        '
        Me.lbl費用総額.AutoSize = True
        Me.lbl費用総額.BackColor = System.Drawing.Color.Transparent
        Me.lbl費用総額.Location = New System.Drawing.Point(352, 4)
        Me.lbl費用総額.Name = "lbl費用総額"
        Me.lbl費用総額.Size = New System.Drawing.Size(53, 12)
        Me.lbl費用総額.TabIndex = 4
        Me.lbl費用総額.Text = "費用総額"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(293, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "人数"
        '
        'lbl一覧出力日時
        '
        Me.lbl一覧出力日時.AutoSize = True
        Me.lbl一覧出力日時.BackColor = System.Drawing.Color.Transparent
        Me.lbl一覧出力日時.Location = New System.Drawing.Point(95, 4)
        Me.lbl一覧出力日時.Name = "lbl一覧出力日時"
        Me.lbl一覧出力日時.Size = New System.Drawing.Size(82, 12)
        Me.lbl一覧出力日時.TabIndex = 1
        Me.lbl一覧出力日時.Text = "アップロード日時"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(3, 4)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 12)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "請求対象年月"
        '
        'lbl一覧実行結果
        '
        Me.lbl一覧実行結果.AutoSize = True
        Me.lbl一覧実行結果.BackColor = System.Drawing.Color.Transparent
        Me.lbl一覧実行結果.Location = New System.Drawing.Point(217, 4)
        Me.lbl一覧実行結果.Name = "lbl一覧実行結果"
        Me.lbl一覧実行結果.Size = New System.Drawing.Size(53, 12)
        Me.lbl一覧実行結果.TabIndex = 2
        Me.lbl一覧実行結果.Text = "実行結果"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(185, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lbl表示件数)
        Me.Panel1.Location = New System.Drawing.Point(26, 548)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(950, 22)
        Me.Panel1.TabIndex = 5
        '
        'lbl表示件数
        '
        Me.lbl表示件数.AutoSize = True
        Me.lbl表示件数.Location = New System.Drawing.Point(3, 2)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(93, 12)
        Me.lbl表示件数.TabIndex = 0
        Me.lbl表示件数.Text = "表示件数：xxx 件"
        '
        'btnアップロード売上
        '
        Me.btnアップロード売上.Location = New System.Drawing.Point(821, 576)
        Me.btnアップロード売上.Name = "btnアップロード売上"
        Me.btnアップロード売上.Size = New System.Drawing.Size(155, 33)
        Me.btnアップロード売上.TabIndex = 6
        Me.btnアップロード売上.Text = "売上情報をアップロード"
        Me.btnアップロード売上.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(33, 149)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(151, 16)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "対象年月で最新のみ表示"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'cmb開始年月
        '
        Me.cmb開始年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb開始年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb開始年月.FormattingEnabled = True
        Me.cmb開始年月.Location = New System.Drawing.Point(218, 145)
        Me.cmb開始年月.Name = "cmb開始年月"
        Me.cmb開始年月.Size = New System.Drawing.Size(107, 21)
        Me.cmb開始年月.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(331, 150)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "から一年間"
        '
        'My一覧SelectListコントロール付き1
        '
        Me.My一覧SelectListコントロール付き1._Button_X = 0
        Me.My一覧SelectListコントロール付き1.Location = New System.Drawing.Point(27, 192)
        Me.My一覧SelectListコントロール付き1.Name = "My一覧SelectListコントロール付き1"
        Me.My一覧SelectListコントロール付き1.Size = New System.Drawing.Size(949, 357)
        Me.My一覧SelectListコントロール付き1.TabIndex = 4
        '
        'btnアップロード利用者職員
        '
        Me.btnアップロード利用者職員.Location = New System.Drawing.Point(753, 615)
        Me.btnアップロード利用者職員.Name = "btnアップロード利用者職員"
        Me.btnアップロード利用者職員.Size = New System.Drawing.Size(223, 33)
        Me.btnアップロード利用者職員.TabIndex = 7
        Me.btnアップロード利用者職員.Text = "利用者情報・職員情報のみアップロード"
        Me.btnアップロード利用者職員.UseVisualStyleBackColor = True
        '
        'btn売上情報作成
        '
        Me.btn売上情報作成.Location = New System.Drawing.Point(821, 591)
        Me.btn売上情報作成.Name = "btn売上情報作成"
        Me.btn売上情報作成.Size = New System.Drawing.Size(155, 33)
        Me.btn売上情報作成.TabIndex = 320
        Me.btn売上情報作成.Text = "売上データCSV出力"
        Me.btn売上情報作成.UseVisualStyleBackColor = True
        '
        'f請求_TMS
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn売上情報作成)
        Me.Controls.Add(Me.btnアップロード利用者職員)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmb開始年月)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.My一覧SelectListコントロール付き1)
        Me.Controls.Add(Me.btnアップロード売上)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f請求_TMS"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "f請求_一覧"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbl一覧実行結果 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl一覧出力日時 As System.Windows.Forms.Label
    Friend WithEvents btnアップロード売上 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbl費用総額 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl国保連分 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectListコントロール付き1 As FirstCareV5.My一覧SelectListコントロール付き
    Friend WithEvents lbl介護保険分 As System.Windows.Forms.Label
    Friend WithEvents lbl利用者分 As System.Windows.Forms.Label
    Friend WithEvents lbl保険外分 As System.Windows.Forms.Label
    Friend WithEvents lblその他 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb開始年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnアップロード利用者職員 As System.Windows.Forms.Button
    Friend WithEvents btn売上情報作成 As System.Windows.Forms.Button
End Class
