<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f2アセスメント_一覧表示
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
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.Label担当者 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.Label対象年月 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.chk無効 = New System.Windows.Forms.CheckBox()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.標準アセスメント = New System.Windows.Forms.Label()
        Me.ガイドライン = New System.Windows.Forms.Label()
        Me.包括的自立支援 = New System.Windows.Forms.Label()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.btn簡易アセスメント = New System.Windows.Forms.Button()
        Me.btnガイドライン = New System.Windows.Forms.Button()
        Me.btn包括的自立支援 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅._My文字列 = "居宅"
        Me.MyBtn居宅.Location = New System.Drawing.Point(10, 38)
        Me.MyBtn居宅.Size = New System.Drawing.Size(80, 26)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.TabIndex = 0
        Me.Controls.Add(Me.MyBtn居宅)
        '
        'MyBtn予防
        '
        Me.MyBtn予防._My文字列 = "予防"
        Me.MyBtn予防.Location = New System.Drawing.Point(95, 38)
        Me.MyBtn予防.Size = New System.Drawing.Size(80, 26)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.TabIndex = 1
        Me.Controls.Add(Me.MyBtn予防)
        '
        'Label担当者
        '
        Me.Label担当者.Text = "担当者"
        Me.Label担当者.Location = New System.Drawing.Point(185, 43)
        Me.Label担当者.Size = New System.Drawing.Size(50, 18)
        Me.Label担当者.Name = "Label担当者"
        Me.Label担当者.TabIndex = 2
        Me.Controls.Add(Me.Label担当者)
        '
        'cmb担当者
        '
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb担当者.Location = New System.Drawing.Point(240, 40)
        Me.cmb担当者.Size = New System.Drawing.Size(150, 20)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.TabIndex = 3
        Me.Controls.Add(Me.cmb担当者)
        '
        'Label対象年月
        '
        Me.Label対象年月.Text = "対象年月"
        Me.Label対象年月.Location = New System.Drawing.Point(400, 43)
        Me.Label対象年月.Size = New System.Drawing.Size(60, 18)
        Me.Label対象年月.Name = "Label対象年月"
        Me.Label対象年月.TabIndex = 4
        Me.Controls.Add(Me.Label対象年月)
        '
        'cmb対象年月
        '
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.Location = New System.Drawing.Point(465, 40)
        Me.cmb対象年月.Size = New System.Drawing.Size(130, 20)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.TabIndex = 5
        Me.Controls.Add(Me.cmb対象年月)
        '
        'chk無効
        '
        Me.chk無効.Text = "無効も表示"
        Me.chk無効.Location = New System.Drawing.Point(605, 42)
        Me.chk無効.Size = New System.Drawing.Size(90, 18)
        Me.chk無効.Name = "chk無効"
        Me.chk無効.TabIndex = 6
        Me.Controls.Add(Me.chk無効)
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Text = ""
        Me.lbl表示件数.Location = New System.Drawing.Point(700, 43)
        Me.lbl表示件数.Size = New System.Drawing.Size(120, 18)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.TabIndex = 7
        Me.Controls.Add(Me.lbl表示件数)
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(10, 70)
        Me.MySelectYomi1.Size = New System.Drawing.Size(30, 520)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.TabIndex = 8
        Me.Controls.Add(Me.MySelectYomi1)
        '
        '標準アセスメント
        '
        Me.標準アセスメント.Text = "標準アセスメント"
        Me.標準アセスメント.Location = New System.Drawing.Point(359, 75)
        Me.標準アセスメント.Size = New System.Drawing.Size(100, 18)
        Me.標準アセスメント.Name = "標準アセスメント"
        Me.標準アセスメント.TabIndex = 9
        Me.Controls.Add(Me.標準アセスメント)
        '
        'ガイドライン
        '
        Me.ガイドライン.Text = "ガイドライン"
        Me.ガイドライン.Location = New System.Drawing.Point(459, 75)
        Me.ガイドライン.Size = New System.Drawing.Size(100, 18)
        Me.ガイドライン.Name = "ガイドライン"
        Me.ガイドライン.TabIndex = 10
        Me.Controls.Add(Me.ガイドライン)
        '
        '包括的自立支援
        '
        Me.包括的自立支援.Text = "包括的自立支援"
        Me.包括的自立支援.Location = New System.Drawing.Point(659, 75)
        Me.包括的自立支援.Size = New System.Drawing.Size(100, 18)
        Me.包括的自立支援.Name = "包括的自立支援"
        Me.包括的自立支援.TabIndex = 11
        Me.Controls.Add(Me.包括的自立支援)
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1.Location = New System.Drawing.Point(45, 95)
        Me.My一覧SelectList1.Size = New System.Drawing.Size(850, 495)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.TabIndex = 12
        Me.Controls.Add(Me.My一覧SelectList1)
        '
        'btn簡易アセスメント
        '
        Me.btn簡易アセスメント.Text = "標準アセスメント印刷"
        Me.btn簡易アセスメント.Location = New System.Drawing.Point(45, 600)
        Me.btn簡易アセスメント.Size = New System.Drawing.Size(150, 28)
        Me.btn簡易アセスメント.Name = "btn簡易アセスメント"
        Me.btn簡易アセスメント.TabIndex = 13
        Me.Controls.Add(Me.btn簡易アセスメント)
        '
        'btnガイドライン
        '
        Me.btnガイドライン.Text = "ガイドライン印刷"
        Me.btnガイドライン.Location = New System.Drawing.Point(200, 600)
        Me.btnガイドライン.Size = New System.Drawing.Size(150, 28)
        Me.btnガイドライン.Name = "btnガイドライン"
        Me.btnガイドライン.TabIndex = 14
        Me.Controls.Add(Me.btnガイドライン)
        '
        'btn包括的自立支援
        '
        Me.btn包括的自立支援.Text = "包括的自立支援印刷"
        Me.btn包括的自立支援.Location = New System.Drawing.Point(355, 600)
        Me.btn包括的自立支援.Size = New System.Drawing.Size(150, 28)
        Me.btn包括的自立支援.Name = "btn包括的自立支援"
        Me.btn包括的自立支援.TabIndex = 15
        Me.Controls.Add(Me.btn包括的自立支援)
        '
        'f2アセスメント_一覧表示
        '
        Me.ClientSize = New System.Drawing.Size(910, 610)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "アセスメント一覧"
        Me.Name = "f2アセスメント_一覧表示"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents Label担当者 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents Label対象年月 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents chk無効 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents 標準アセスメント As System.Windows.Forms.Label
    Friend WithEvents ガイドライン As System.Windows.Forms.Label
    Friend WithEvents 包括的自立支援 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents btn簡易アセスメント As System.Windows.Forms.Button
    Friend WithEvents btnガイドライン As System.Windows.Forms.Button
    Friend WithEvents btn包括的自立支援 As System.Windows.Forms.Button
End Class
