' Designer part of fV4_日常生活_食事摂取_一覧設定, written from the controls cV4_日常業務_食事摂取_一覧設定 uses (its plainest layout).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fV4_日常生活_食事摂取_一覧設定
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.date対象年月日 = New FirstCareV5.MyDate()
        Me.btn一覧設定 = New FirstCareV5.MyButton()
        Me.btn利用者別設定 = New FirstCareV5.MyButton()
        Me.cmb建物区分 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn完食一括設定 = New System.Windows.Forms.Button()
        Me.btn食事_朝食 = New FirstCareV5.MyButton()
        Me.btn食事_amおやつ = New FirstCareV5.MyButton()
        Me.btn食事_昼食 = New FirstCareV5.MyButton()
        Me.btn食事_pmおやつ = New FirstCareV5.MyButton()
        Me.btn食事_夕食 = New FirstCareV5.MyButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.zBaseスケジュール区分 = New System.Windows.Forms.Panel()
        Me.zBase見出し = New System.Windows.Forms.Panel()
        Me.lbl主食 = New System.Windows.Forms.Label()
        Me.lbl主食_喫食率 = New System.Windows.Forms.Label()
        Me.lbl副食 = New System.Windows.Forms.Label()
        Me.lbl副食_喫食率 = New System.Windows.Forms.Label()
        Me.lbl汁物 = New System.Windows.Forms.Label()
        Me.lbl汁物_喫飲量 = New System.Windows.Forms.Label()
        Me.lblお茶等 = New System.Windows.Forms.Label()
        Me.lblお茶等_喫飲量 = New System.Windows.Forms.Label()
        Me.lbl目安 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.My一覧SelectListコントロール付き1 = New FirstCareV5.My一覧SelectListコントロール付き()
        Me.zBase合計 = New System.Windows.Forms.Panel()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 40)
        Me.My日付表示パネル1.Location = New System.Drawing.Point(8, 44)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 22)
        Me.date対象年月日.Location = New System.Drawing.Point(166, 44)
        Me.date対象年月日.Name = "date対象年月日"
        Me.date対象年月日.Size = New System.Drawing.Size(150, 22)
        Me.btn一覧設定.Location = New System.Drawing.Point(324, 44)
        Me.btn一覧設定.Name = "btn一覧設定"
        Me.btn一覧設定.Size = New System.Drawing.Size(100, 26)
        Me.btn利用者別設定.Location = New System.Drawing.Point(428, 44)
        Me.btn利用者別設定.Name = "btn利用者別設定"
        Me.btn利用者別設定.Size = New System.Drawing.Size(100, 26)
        Me.cmb建物区分.Location = New System.Drawing.Point(540, 46)
        Me.cmb建物区分.Name = "cmb建物区分"
        Me.cmb建物区分.Size = New System.Drawing.Size(160, 20)
        Me.cmb建物区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.btn保存.Location = New System.Drawing.Point(710, 44)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(80, 26)
        Me.btn保存.Text = "保存"
        Me.btn印刷.Location = New System.Drawing.Point(796, 44)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(80, 26)
        Me.btn印刷.Text = "印刷"
        Me.btn完食一括設定.Location = New System.Drawing.Point(882, 44)
        Me.btn完食一括設定.Name = "btn完食一括設定"
        Me.btn完食一括設定.Size = New System.Drawing.Size(120, 26)
        Me.btn完食一括設定.Text = "完食一括設定"
        Me.btn食事_朝食.Location = New System.Drawing.Point(8, 76)
        Me.btn食事_朝食.Name = "btn食事_朝食"
        Me.btn食事_朝食.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_amおやつ.Location = New System.Drawing.Point(108, 76)
        Me.btn食事_amおやつ.Name = "btn食事_amおやつ"
        Me.btn食事_amおやつ.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_昼食.Location = New System.Drawing.Point(208, 76)
        Me.btn食事_昼食.Name = "btn食事_昼食"
        Me.btn食事_昼食.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_pmおやつ.Location = New System.Drawing.Point(308, 76)
        Me.btn食事_pmおやつ.Name = "btn食事_pmおやつ"
        Me.btn食事_pmおやつ.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_夕食.Location = New System.Drawing.Point(408, 76)
        Me.btn食事_夕食.Name = "btn食事_夕食"
        Me.btn食事_夕食.Size = New System.Drawing.Size(96, 26)
        Me.CheckBox1.Location = New System.Drawing.Point(520, 78)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox2.Location = New System.Drawing.Point(610, 78)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox3.Location = New System.Drawing.Point(700, 78)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox4.Location = New System.Drawing.Point(790, 78)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox4.Text = "CheckBox4"
        Me.zBaseスケジュール区分.Location = New System.Drawing.Point(8, 106)
        Me.zBaseスケジュール区分.Name = "zBaseスケジュール区分"
        Me.zBaseスケジュール区分.Size = New System.Drawing.Size(1004, 24)
        Me.zBase見出し.Location = New System.Drawing.Point(8, 132)
        Me.zBase見出し.Name = "zBase見出し"
        Me.zBase見出し.Size = New System.Drawing.Size(1004, 40)
        Me.lbl主食.Location = New System.Drawing.Point(8, 136)
        Me.lbl主食.Name = "lbl主食"
        Me.lbl主食.Size = New System.Drawing.Size(106, 16)
        Me.lbl主食_喫食率.Location = New System.Drawing.Point(118, 136)
        Me.lbl主食_喫食率.Name = "lbl主食_喫食率"
        Me.lbl主食_喫食率.Size = New System.Drawing.Size(106, 16)
        Me.lbl副食.Location = New System.Drawing.Point(228, 136)
        Me.lbl副食.Name = "lbl副食"
        Me.lbl副食.Size = New System.Drawing.Size(106, 16)
        Me.lbl副食_喫食率.Location = New System.Drawing.Point(338, 136)
        Me.lbl副食_喫食率.Name = "lbl副食_喫食率"
        Me.lbl副食_喫食率.Size = New System.Drawing.Size(106, 16)
        Me.lbl汁物.Location = New System.Drawing.Point(448, 136)
        Me.lbl汁物.Name = "lbl汁物"
        Me.lbl汁物.Size = New System.Drawing.Size(106, 16)
        Me.lbl汁物_喫飲量.Location = New System.Drawing.Point(558, 136)
        Me.lbl汁物_喫飲量.Name = "lbl汁物_喫飲量"
        Me.lbl汁物_喫飲量.Size = New System.Drawing.Size(106, 16)
        Me.lblお茶等.Location = New System.Drawing.Point(668, 136)
        Me.lblお茶等.Name = "lblお茶等"
        Me.lblお茶等.Size = New System.Drawing.Size(106, 16)
        Me.lblお茶等_喫飲量.Location = New System.Drawing.Point(778, 136)
        Me.lblお茶等_喫飲量.Name = "lblお茶等_喫飲量"
        Me.lblお茶等_喫飲量.Size = New System.Drawing.Size(106, 16)
        Me.lbl目安.Location = New System.Drawing.Point(888, 136)
        Me.lbl目安.Name = "lbl目安"
        Me.lbl目安.Size = New System.Drawing.Size(106, 16)
        Me.Label8.Location = New System.Drawing.Point(8, 154)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(106, 16)
        Me.Label8.Text = "Label8"
        Me.Label9.Location = New System.Drawing.Point(118, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(106, 16)
        Me.Label9.Text = "Label9"
        Me.Label12.Location = New System.Drawing.Point(228, 154)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(106, 16)
        Me.Label12.Text = "Label12"
        Me.Label13.Location = New System.Drawing.Point(338, 154)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 16)
        Me.Label13.Text = "Label13"
        Me.Label20.Location = New System.Drawing.Point(448, 154)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(106, 16)
        Me.Label20.Text = "Label20"
        Me.Label29.Location = New System.Drawing.Point(558, 154)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(106, 16)
        Me.Label29.Text = "Label29"
        Me.Label36.Location = New System.Drawing.Point(668, 154)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(106, 16)
        Me.Label36.Text = "Label36"
        Me.My一覧SelectListコントロール付き1.Location = New System.Drawing.Point(8, 176)
        Me.My一覧SelectListコントロール付き1.Name = "My一覧SelectListコントロール付き1"
        Me.My一覧SelectListコントロール付き1.Size = New System.Drawing.Size(1004, 440)
        Me.zBase合計.Location = New System.Drawing.Point(8, 620)
        Me.zBase合計.Name = "zBase合計"
        Me.zBase合計.Size = New System.Drawing.Size(1004, 30)
        Me.lbl表示件数.Location = New System.Drawing.Point(8, 656)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(200, 18)
        '
        'fV4_日常生活_食事摂取_一覧設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 690)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.date対象年月日)
        Me.Controls.Add(Me.btn一覧設定)
        Me.Controls.Add(Me.btn利用者別設定)
        Me.Controls.Add(Me.cmb建物区分)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btn完食一括設定)
        Me.Controls.Add(Me.btn食事_朝食)
        Me.Controls.Add(Me.btn食事_amおやつ)
        Me.Controls.Add(Me.btn食事_昼食)
        Me.Controls.Add(Me.btn食事_pmおやつ)
        Me.Controls.Add(Me.btn食事_夕食)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.zBaseスケジュール区分)
        Me.Controls.Add(Me.zBase見出し)
        Me.Controls.Add(Me.lbl主食)
        Me.Controls.Add(Me.lbl主食_喫食率)
        Me.Controls.Add(Me.lbl副食)
        Me.Controls.Add(Me.lbl副食_喫食率)
        Me.Controls.Add(Me.lbl汁物)
        Me.Controls.Add(Me.lbl汁物_喫飲量)
        Me.Controls.Add(Me.lblお茶等)
        Me.Controls.Add(Me.lblお茶等_喫飲量)
        Me.Controls.Add(Me.lbl目安)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.My一覧SelectListコントロール付き1)
        Me.Controls.Add(Me.zBase合計)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Name = "fV4_日常生活_食事摂取_一覧設定"
        Me.Text = "食事摂取 一覧設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents date対象年月日 As FirstCareV5.MyDate
    Friend WithEvents btn一覧設定 As FirstCareV5.MyButton
    Friend WithEvents btn利用者別設定 As FirstCareV5.MyButton
    Friend WithEvents cmb建物区分 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn完食一括設定 As System.Windows.Forms.Button
    Friend WithEvents btn食事_朝食 As FirstCareV5.MyButton
    Friend WithEvents btn食事_amおやつ As FirstCareV5.MyButton
    Friend WithEvents btn食事_昼食 As FirstCareV5.MyButton
    Friend WithEvents btn食事_pmおやつ As FirstCareV5.MyButton
    Friend WithEvents btn食事_夕食 As FirstCareV5.MyButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents zBaseスケジュール区分 As System.Windows.Forms.Panel
    Friend WithEvents zBase見出し As System.Windows.Forms.Panel
    Friend WithEvents lbl主食 As System.Windows.Forms.Label
    Friend WithEvents lbl主食_喫食率 As System.Windows.Forms.Label
    Friend WithEvents lbl副食 As System.Windows.Forms.Label
    Friend WithEvents lbl副食_喫食率 As System.Windows.Forms.Label
    Friend WithEvents lbl汁物 As System.Windows.Forms.Label
    Friend WithEvents lbl汁物_喫飲量 As System.Windows.Forms.Label
    Friend WithEvents lblお茶等 As System.Windows.Forms.Label
    Friend WithEvents lblお茶等_喫飲量 As System.Windows.Forms.Label
    Friend WithEvents lbl目安 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectListコントロール付き1 As FirstCareV5.My一覧SelectListコントロール付き
    Friend WithEvents zBase合計 As System.Windows.Forms.Panel
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
End Class
