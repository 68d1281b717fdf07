<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f担当職員管理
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
        Me.lbl姓_かな = New System.Windows.Forms.Label()
        Me.lbl名_かな = New System.Windows.Forms.Label()
        Me.lbl姓 = New System.Windows.Forms.Label()
        Me.lbl名 = New System.Windows.Forms.Label()
        Me.lbl基準年月 = New System.Windows.Forms.Label()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.cmb担当職員一覧 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.radio一括設定 = New System.Windows.Forms.RadioButton()
        Me.radio一括解除 = New System.Windows.Forms.RadioButton()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.Panel担当職員 = New System.Windows.Forms.Panel()
        Me.cmb介護保険サービス名称1 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称2 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称3 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称4 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称5 = New System.Windows.Forms.ComboBox()
        Me.cmb介護保険サービス名称6 = New System.Windows.Forms.ComboBox()
        Me.btn一括設定1 = New System.Windows.Forms.Button()
        Me.btn一括設定2 = New System.Windows.Forms.Button()
        Me.btn一括設定3 = New System.Windows.Forms.Button()
        Me.btn一括設定4 = New System.Windows.Forms.Button()
        Me.btn一括設定5 = New System.Windows.Forms.Button()
        Me.btn一括設定6 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.My一覧SelectList_日常業務_付帯1 = New FirstCareV5.My一覧SelectList_日常業務_付帯()
        Me.SuspendLayout()
        '
        'lbl姓_かな
        '
        Me.lbl姓_かな.Location = New System.Drawing.Point(10, 5)
        Me.lbl姓_かな.Size = New System.Drawing.Size(120, 23)
        Me.lbl姓_かな.Name = "lbl姓_かな"
        Me.lbl姓_かな.Text = ""
        Me.lbl姓_かな.AutoSize = True
        Me.Controls.Add(Me.lbl姓_かな)
        '
        'lbl名_かな
        '
        Me.lbl名_かな.Location = New System.Drawing.Point(120, 5)
        Me.lbl名_かな.Size = New System.Drawing.Size(120, 23)
        Me.lbl名_かな.Name = "lbl名_かな"
        Me.lbl名_かな.Text = ""
        Me.lbl名_かな.AutoSize = True
        Me.Controls.Add(Me.lbl名_かな)
        '
        'lbl姓
        '
        Me.lbl姓.Location = New System.Drawing.Point(10, 22)
        Me.lbl姓.Size = New System.Drawing.Size(120, 23)
        Me.lbl姓.Name = "lbl姓"
        Me.lbl姓.Text = ""
        Me.lbl姓.AutoSize = True
        Me.Controls.Add(Me.lbl姓)
        '
        'lbl名
        '
        Me.lbl名.Location = New System.Drawing.Point(120, 22)
        Me.lbl名.Size = New System.Drawing.Size(120, 23)
        Me.lbl名.Name = "lbl名"
        Me.lbl名.Text = ""
        Me.lbl名.AutoSize = True
        Me.Controls.Add(Me.lbl名)
        '
        'lbl基準年月
        '
        Me.lbl基準年月.Location = New System.Drawing.Point(250, 14)
        Me.lbl基準年月.Size = New System.Drawing.Size(120, 23)
        Me.lbl基準年月.Name = "lbl基準年月"
        Me.lbl基準年月.Text = "基準年月"
        Me.lbl基準年月.AutoSize = True
        Me.Controls.Add(Me.lbl基準年月)
        '
        'cmb基準年月
        '
        Me.cmb基準年月.Location = New System.Drawing.Point(320, 10)
        Me.cmb基準年月.Size = New System.Drawing.Size(130, 23)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmb基準年月)
        '
        'cmb担当職員一覧
        '
        Me.cmb担当職員一覧.Location = New System.Drawing.Point(460, 10)
        Me.cmb担当職員一覧.Size = New System.Drawing.Size(150, 23)
        Me.cmb担当職員一覧.Name = "cmb担当職員一覧"
        Me.cmb担当職員一覧.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Controls.Add(Me.cmb担当職員一覧)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(780, 10)
        Me.btn保存.Size = New System.Drawing.Size(100, 23)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn保存)
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(890, 10)
        Me.btn印刷.Size = New System.Drawing.Size(100, 23)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn印刷)
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(10, 45)
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(600, 30)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Controls.Add(Me.Myサービス種類ボタン1)
        '
        'radio一括設定
        '
        Me.radio一括設定.Location = New System.Drawing.Point(620, 50)
        Me.radio一括設定.Size = New System.Drawing.Size(100, 23)
        Me.radio一括設定.Name = "radio一括設定"
        Me.radio一括設定.Text = "一括設定"
        Me.radio一括設定.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.radio一括設定)
        '
        'radio一括解除
        '
        Me.radio一括解除.Location = New System.Drawing.Point(730, 50)
        Me.radio一括解除.Size = New System.Drawing.Size(100, 23)
        Me.radio一括解除.Name = "radio一括解除"
        Me.radio一括解除.Text = "一括解除"
        Me.radio一括解除.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.radio一括解除)
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(870, 54)
        Me.lbl表示件数.Size = New System.Drawing.Size(120, 23)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Text = "0件"
        Me.lbl表示件数.AutoSize = True
        Me.Controls.Add(Me.lbl表示件数)
        '
        'Panel担当職員
        '
        Me.Panel担当職員.Location = New System.Drawing.Point(10, 80)
        Me.Panel担当職員.Size = New System.Drawing.Size(980, 80)
        Me.Panel担当職員.Name = "Panel担当職員"
        Me.Controls.Add(Me.Panel担当職員)
        '
        'cmb介護保険サービス名称1
        '
        Me.cmb介護保険サービス名称1.Location = New System.Drawing.Point(330, 5)
        Me.cmb介護保険サービス名称1.Size = New System.Drawing.Size(100, 23)
        Me.cmb介護保険サービス名称1.Name = "cmb介護保険サービス名称1"
        Me.cmb介護保険サービス名称1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel担当職員.Controls.Add(Me.cmb介護保険サービス名称1)
        '
        'cmb介護保険サービス名称2
        '
        Me.cmb介護保険サービス名称2.Location = New System.Drawing.Point(435, 5)
        Me.cmb介護保険サービス名称2.Size = New System.Drawing.Size(100, 23)
        Me.cmb介護保険サービス名称2.Name = "cmb介護保険サービス名称2"
        Me.cmb介護保険サービス名称2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel担当職員.Controls.Add(Me.cmb介護保険サービス名称2)
        '
        'cmb介護保険サービス名称3
        '
        Me.cmb介護保険サービス名称3.Location = New System.Drawing.Point(540, 5)
        Me.cmb介護保険サービス名称3.Size = New System.Drawing.Size(100, 23)
        Me.cmb介護保険サービス名称3.Name = "cmb介護保険サービス名称3"
        Me.cmb介護保険サービス名称3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel担当職員.Controls.Add(Me.cmb介護保険サービス名称3)
        '
        'cmb介護保険サービス名称4
        '
        Me.cmb介護保険サービス名称4.Location = New System.Drawing.Point(645, 5)
        Me.cmb介護保険サービス名称4.Size = New System.Drawing.Size(100, 23)
        Me.cmb介護保険サービス名称4.Name = "cmb介護保険サービス名称4"
        Me.cmb介護保険サービス名称4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel担当職員.Controls.Add(Me.cmb介護保険サービス名称4)
        '
        'cmb介護保険サービス名称5
        '
        Me.cmb介護保険サービス名称5.Location = New System.Drawing.Point(750, 5)
        Me.cmb介護保険サービス名称5.Size = New System.Drawing.Size(100, 23)
        Me.cmb介護保険サービス名称5.Name = "cmb介護保険サービス名称5"
        Me.cmb介護保険サービス名称5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel担当職員.Controls.Add(Me.cmb介護保険サービス名称5)
        '
        'cmb介護保険サービス名称6
        '
        Me.cmb介護保険サービス名称6.Location = New System.Drawing.Point(855, 5)
        Me.cmb介護保険サービス名称6.Size = New System.Drawing.Size(100, 23)
        Me.cmb介護保険サービス名称6.Name = "cmb介護保険サービス名称6"
        Me.cmb介護保険サービス名称6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Panel担当職員.Controls.Add(Me.cmb介護保険サービス名称6)
        '
        'btn一括設定1
        '
        Me.btn一括設定1.Location = New System.Drawing.Point(330, 30)
        Me.btn一括設定1.Size = New System.Drawing.Size(100, 23)
        Me.btn一括設定1.Name = "btn一括設定1"
        Me.btn一括設定1.Text = "一括"
        Me.btn一括設定1.UseVisualStyleBackColor = True
        Me.Panel担当職員.Controls.Add(Me.btn一括設定1)
        '
        'btn一括設定2
        '
        Me.btn一括設定2.Location = New System.Drawing.Point(435, 30)
        Me.btn一括設定2.Size = New System.Drawing.Size(100, 23)
        Me.btn一括設定2.Name = "btn一括設定2"
        Me.btn一括設定2.Text = "一括"
        Me.btn一括設定2.UseVisualStyleBackColor = True
        Me.Panel担当職員.Controls.Add(Me.btn一括設定2)
        '
        'btn一括設定3
        '
        Me.btn一括設定3.Location = New System.Drawing.Point(540, 30)
        Me.btn一括設定3.Size = New System.Drawing.Size(100, 23)
        Me.btn一括設定3.Name = "btn一括設定3"
        Me.btn一括設定3.Text = "一括"
        Me.btn一括設定3.UseVisualStyleBackColor = True
        Me.Panel担当職員.Controls.Add(Me.btn一括設定3)
        '
        'btn一括設定4
        '
        Me.btn一括設定4.Location = New System.Drawing.Point(645, 30)
        Me.btn一括設定4.Size = New System.Drawing.Size(100, 23)
        Me.btn一括設定4.Name = "btn一括設定4"
        Me.btn一括設定4.Text = "一括"
        Me.btn一括設定4.UseVisualStyleBackColor = True
        Me.Panel担当職員.Controls.Add(Me.btn一括設定4)
        '
        'btn一括設定5
        '
        Me.btn一括設定5.Location = New System.Drawing.Point(750, 30)
        Me.btn一括設定5.Size = New System.Drawing.Size(100, 23)
        Me.btn一括設定5.Name = "btn一括設定5"
        Me.btn一括設定5.Text = "一括"
        Me.btn一括設定5.UseVisualStyleBackColor = True
        Me.Panel担当職員.Controls.Add(Me.btn一括設定5)
        '
        'btn一括設定6
        '
        Me.btn一括設定6.Location = New System.Drawing.Point(855, 30)
        Me.btn一括設定6.Size = New System.Drawing.Size(100, 23)
        Me.btn一括設定6.Name = "btn一括設定6"
        Me.btn一括設定6.Text = "一括"
        Me.btn一括設定6.UseVisualStyleBackColor = True
        Me.Panel担当職員.Controls.Add(Me.btn一括設定6)
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(330, 58)
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "0 件"
        Me.Panel担当職員.Controls.Add(Me.Label1)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(435, 58)
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "0 件"
        Me.Panel担当職員.Controls.Add(Me.Label3)
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(540, 58)
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "0 件"
        Me.Panel担当職員.Controls.Add(Me.Label6)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(645, 58)
        Me.Label10.Size = New System.Drawing.Size(100, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "0 件"
        Me.Panel担当職員.Controls.Add(Me.Label10)
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(750, 58)
        Me.Label11.Size = New System.Drawing.Size(100, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "0 件"
        Me.Panel担当職員.Controls.Add(Me.Label11)
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(855, 58)
        Me.Label14.Size = New System.Drawing.Size(100, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "0 件"
        Me.Panel担当職員.Controls.Add(Me.Label14)
        '
        'My一覧SelectList_日常業務_付帯1
        '
        Me.My一覧SelectList_日常業務_付帯1.Location = New System.Drawing.Point(10, 165)
        Me.My一覧SelectList_日常業務_付帯1.Size = New System.Drawing.Size(980, 505)
        Me.My一覧SelectList_日常業務_付帯1.Name = "My一覧SelectList_日常業務_付帯1"
        Me.Controls.Add(Me.My一覧SelectList_日常業務_付帯1)
        '
        'f担当職員管理
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Name = "f担当職員管理"
        Me.Text = "担当職員管理"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl姓_かな As System.Windows.Forms.Label
    Friend WithEvents lbl名_かな As System.Windows.Forms.Label
    Friend WithEvents lbl姓 As System.Windows.Forms.Label
    Friend WithEvents lbl名 As System.Windows.Forms.Label
    Friend WithEvents lbl基準年月 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb担当職員一覧 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents radio一括設定 As System.Windows.Forms.RadioButton
    Friend WithEvents radio一括解除 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents Panel担当職員 As System.Windows.Forms.Panel
    Friend WithEvents cmb介護保険サービス名称1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb介護保険サービス名称6 As System.Windows.Forms.ComboBox
    Friend WithEvents btn一括設定1 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定2 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定3 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定4 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定5 As System.Windows.Forms.Button
    Friend WithEvents btn一括設定6 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectList_日常業務_付帯1 As FirstCareV5.My一覧SelectList_日常業務_付帯
End Class
