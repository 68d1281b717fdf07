' Designer part of fV4_日常生活_食事摂取_利用者, written from the controls cV4_日常業務_食事摂取_利用者 uses (its plainest layout).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fV4_日常生活_食事摂取_利用者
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
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.btn一覧設定 = New FirstCareV5.MyButton()
        Me.btn利用者別設定 = New FirstCareV5.MyButton()
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.btn食事_朝食 = New FirstCareV5.MyButton()
        Me.btn食事_amおやつ = New FirstCareV5.MyButton()
        Me.btn食事_昼食 = New FirstCareV5.MyButton()
        Me.btn食事_pmおやつ = New FirstCareV5.MyButton()
        Me.btn食事_夕食 = New FirstCareV5.MyButton()
        Me.btn食事_その他水分摂取 = New FirstCareV5.MyButton()
        Me.btn水分摂取の追加 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.zBase見出し = New System.Windows.Forms.Panel()
        Me.lst食事一覧 = New FirstCareV5.MyGradSelectList()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.zBase食事箋_連絡票情報 = New System.Windows.Forms.Panel()
        Me.zBase備考 = New System.Windows.Forms.Panel()
        Me.txtメモ = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.MyComboButton1 = New FirstCareV5.MyComboButton()
        Me.MyComboButton2 = New FirstCareV5.MyComboButton()
        Me.MyComboButton3 = New FirstCareV5.MyComboButton()
        Me.MyComboButton4 = New FirstCareV5.MyComboButton()
        Me.MyComboButton5 = New FirstCareV5.MyComboButton()
        Me.MyComboButton6 = New FirstCareV5.MyComboButton()
        Me.MyComboButton7 = New FirstCareV5.MyComboButton()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.MyTime2 = New FirstCareV5.MyTime()
        Me.histその他水分摂取_内容 = New FirstCareV5.MyHistoryCombo()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 40)
        Me.My利用者パネル1.Location = New System.Drawing.Point(8, 44)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(300, 60)
        Me.btn一覧設定.Location = New System.Drawing.Point(320, 44)
        Me.btn一覧設定.Name = "btn一覧設定"
        Me.btn一覧設定.Size = New System.Drawing.Size(100, 26)
        Me.btn利用者別設定.Location = New System.Drawing.Point(424, 44)
        Me.btn利用者別設定.Name = "btn利用者別設定"
        Me.btn利用者別設定.Size = New System.Drawing.Size(100, 26)
        Me.cmb基準年月.Location = New System.Drawing.Point(540, 46)
        Me.cmb基準年月.Name = "cmb基準年月"
        Me.cmb基準年月.Size = New System.Drawing.Size(140, 20)
        Me.cmb基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.btn食事_朝食.Location = New System.Drawing.Point(8, 110)
        Me.btn食事_朝食.Name = "btn食事_朝食"
        Me.btn食事_朝食.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_amおやつ.Location = New System.Drawing.Point(108, 110)
        Me.btn食事_amおやつ.Name = "btn食事_amおやつ"
        Me.btn食事_amおやつ.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_昼食.Location = New System.Drawing.Point(208, 110)
        Me.btn食事_昼食.Name = "btn食事_昼食"
        Me.btn食事_昼食.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_pmおやつ.Location = New System.Drawing.Point(308, 110)
        Me.btn食事_pmおやつ.Name = "btn食事_pmおやつ"
        Me.btn食事_pmおやつ.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_夕食.Location = New System.Drawing.Point(408, 110)
        Me.btn食事_夕食.Name = "btn食事_夕食"
        Me.btn食事_夕食.Size = New System.Drawing.Size(96, 26)
        Me.btn食事_その他水分摂取.Location = New System.Drawing.Point(508, 110)
        Me.btn食事_その他水分摂取.Name = "btn食事_その他水分摂取"
        Me.btn食事_その他水分摂取.Size = New System.Drawing.Size(96, 26)
        Me.btn水分摂取の追加.Location = New System.Drawing.Point(620, 110)
        Me.btn水分摂取の追加.Name = "btn水分摂取の追加"
        Me.btn水分摂取の追加.Size = New System.Drawing.Size(110, 26)
        Me.btn水分摂取の追加.Text = "水分摂取の追加"
        Me.CheckBox1.Location = New System.Drawing.Point(740, 110)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox1.Text = "CheckBox1"
        Me.CheckBox2.Location = New System.Drawing.Point(830, 110)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox2.Text = "CheckBox2"
        Me.CheckBox3.Location = New System.Drawing.Point(920, 110)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox3.Text = "CheckBox3"
        Me.CheckBox4.Location = New System.Drawing.Point(740, 132)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox4.Text = "CheckBox4"
        Me.CheckBox5.Location = New System.Drawing.Point(830, 132)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox5.Text = "CheckBox5"
        Me.CheckBox6.Location = New System.Drawing.Point(920, 132)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(86, 20)
        Me.CheckBox6.Text = "CheckBox6"
        Me.Button1.Location = New System.Drawing.Point(920, 44)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 26)
        Me.Button1.Text = "Button1"
        Me.zBase見出し.Location = New System.Drawing.Point(8, 150)
        Me.zBase見出し.Name = "zBase見出し"
        Me.zBase見出し.Size = New System.Drawing.Size(1004, 24)
        Me.lst食事一覧.Location = New System.Drawing.Point(8, 176)
        Me.lst食事一覧.Name = "lst食事一覧"
        Me.lst食事一覧.Size = New System.Drawing.Size(640, 420)
        Me.lbl表示件数.Location = New System.Drawing.Point(8, 600)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(200, 18)
        Me.zBase食事箋_連絡票情報.Location = New System.Drawing.Point(656, 176)
        Me.zBase食事箋_連絡票情報.Name = "zBase食事箋_連絡票情報"
        Me.zBase食事箋_連絡票情報.Size = New System.Drawing.Size(356, 120)
        Me.zBase備考.Location = New System.Drawing.Point(656, 300)
        Me.zBase備考.Name = "zBase備考"
        Me.zBase備考.Size = New System.Drawing.Size(356, 100)
        Me.txtメモ.Location = New System.Drawing.Point(660, 304)
        Me.txtメモ.Name = "txtメモ"
        Me.txtメモ.Size = New System.Drawing.Size(348, 90)
        Me.GroupBox1.Location = New System.Drawing.Point(656, 404)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(176, 90)
        Me.GroupBox1.Text = "GroupBox1"
        Me.GroupBox3.Location = New System.Drawing.Point(836, 404)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(176, 90)
        Me.GroupBox3.Text = "GroupBox3"
        Me.GroupBox5.Location = New System.Drawing.Point(656, 498)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(176, 90)
        Me.GroupBox5.Text = "GroupBox5"
        Me.GroupBox10.Location = New System.Drawing.Point(836, 498)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(176, 90)
        Me.GroupBox10.Text = "GroupBox10"
        Me.MyComboButton1.Location = New System.Drawing.Point(8, 630)
        Me.MyComboButton1.Name = "MyComboButton1"
        Me.MyComboButton1.Size = New System.Drawing.Size(86, 24)
        Me.MyComboButton2.Location = New System.Drawing.Point(98, 630)
        Me.MyComboButton2.Name = "MyComboButton2"
        Me.MyComboButton2.Size = New System.Drawing.Size(86, 24)
        Me.MyComboButton3.Location = New System.Drawing.Point(188, 630)
        Me.MyComboButton3.Name = "MyComboButton3"
        Me.MyComboButton3.Size = New System.Drawing.Size(86, 24)
        Me.MyComboButton4.Location = New System.Drawing.Point(278, 630)
        Me.MyComboButton4.Name = "MyComboButton4"
        Me.MyComboButton4.Size = New System.Drawing.Size(86, 24)
        Me.MyComboButton5.Location = New System.Drawing.Point(368, 630)
        Me.MyComboButton5.Name = "MyComboButton5"
        Me.MyComboButton5.Size = New System.Drawing.Size(86, 24)
        Me.MyComboButton6.Location = New System.Drawing.Point(458, 630)
        Me.MyComboButton6.Name = "MyComboButton6"
        Me.MyComboButton6.Size = New System.Drawing.Size(86, 24)
        Me.MyComboButton7.Location = New System.Drawing.Point(548, 630)
        Me.MyComboButton7.Name = "MyComboButton7"
        Me.MyComboButton7.Size = New System.Drawing.Size(86, 24)
        Me.MyDate1.Location = New System.Drawing.Point(700, 46)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(150, 22)
        Me.MyTime2.Location = New System.Drawing.Point(860, 46)
        Me.MyTime2.Name = "MyTime2"
        Me.MyTime2.Size = New System.Drawing.Size(60, 22)
        Me.histその他水分摂取_内容.Location = New System.Drawing.Point(660, 600)
        Me.histその他水分摂取_内容.Name = "histその他水分摂取_内容"
        Me.histその他水分摂取_内容.Size = New System.Drawing.Size(200, 22)
        Me.TextBox1.Location = New System.Drawing.Point(8, 660)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(300, 19)
        Me.TextBox2.Location = New System.Drawing.Point(320, 660)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(300, 19)
        Me.Label26.Location = New System.Drawing.Point(630, 660)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 18)
        Me.Label26.Text = "Label26"
        Me.Label27.Location = New System.Drawing.Point(726, 660)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(92, 18)
        Me.Label27.Text = "Label27"
        Me.Label28.Location = New System.Drawing.Point(822, 660)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(92, 18)
        Me.Label28.Text = "Label28"
        Me.Label29.Location = New System.Drawing.Point(918, 660)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(92, 18)
        Me.Label29.Text = "Label29"
        Me.Label30.Location = New System.Drawing.Point(630, 680)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(92, 18)
        Me.Label30.Text = "Label30"
        Me.Label38.Location = New System.Drawing.Point(726, 680)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(92, 18)
        Me.Label38.Text = "Label38"
        Me.Label39.Location = New System.Drawing.Point(822, 680)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 18)
        Me.Label39.Text = "Label39"
        Me.Label40.Location = New System.Drawing.Point(918, 680)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(92, 18)
        Me.Label40.Text = "Label40"
        Me.Label41.Location = New System.Drawing.Point(630, 700)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(92, 18)
        Me.Label41.Text = "Label41"
        Me.Label70.Location = New System.Drawing.Point(726, 700)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(92, 18)
        Me.Label70.Text = "Label70"
        Me.Label71.Location = New System.Drawing.Point(822, 700)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(92, 18)
        Me.Label71.Text = "Label71"
        Me.Label72.Location = New System.Drawing.Point(918, 700)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(92, 18)
        Me.Label72.Text = "Label72"
        '
        'fV4_日常生活_食事摂取_利用者
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 730)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn一覧設定)
        Me.Controls.Add(Me.btn利用者別設定)
        Me.Controls.Add(Me.cmb基準年月)
        Me.Controls.Add(Me.btn食事_朝食)
        Me.Controls.Add(Me.btn食事_amおやつ)
        Me.Controls.Add(Me.btn食事_昼食)
        Me.Controls.Add(Me.btn食事_pmおやつ)
        Me.Controls.Add(Me.btn食事_夕食)
        Me.Controls.Add(Me.btn食事_その他水分摂取)
        Me.Controls.Add(Me.btn水分摂取の追加)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.zBase見出し)
        Me.Controls.Add(Me.lst食事一覧)
        Me.Controls.Add(Me.lbl表示件数)
        Me.Controls.Add(Me.zBase食事箋_連絡票情報)
        Me.Controls.Add(Me.zBase備考)
        Me.Controls.Add(Me.txtメモ)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.MyComboButton1)
        Me.Controls.Add(Me.MyComboButton2)
        Me.Controls.Add(Me.MyComboButton3)
        Me.Controls.Add(Me.MyComboButton4)
        Me.Controls.Add(Me.MyComboButton5)
        Me.Controls.Add(Me.MyComboButton6)
        Me.Controls.Add(Me.MyComboButton7)
        Me.Controls.Add(Me.MyDate1)
        Me.Controls.Add(Me.MyTime2)
        Me.Controls.Add(Me.histその他水分摂取_内容)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label70)
        Me.Controls.Add(Me.Label71)
        Me.Controls.Add(Me.Label72)
        Me.Name = "fV4_日常生活_食事摂取_利用者"
        Me.Text = "食事摂取"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn一覧設定 As FirstCareV5.MyButton
    Friend WithEvents btn利用者別設定 As FirstCareV5.MyButton
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents btn食事_朝食 As FirstCareV5.MyButton
    Friend WithEvents btn食事_amおやつ As FirstCareV5.MyButton
    Friend WithEvents btn食事_昼食 As FirstCareV5.MyButton
    Friend WithEvents btn食事_pmおやつ As FirstCareV5.MyButton
    Friend WithEvents btn食事_夕食 As FirstCareV5.MyButton
    Friend WithEvents btn食事_その他水分摂取 As FirstCareV5.MyButton
    Friend WithEvents btn水分摂取の追加 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents zBase見出し As System.Windows.Forms.Panel
    Friend WithEvents lst食事一覧 As FirstCareV5.MyGradSelectList
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents zBase食事箋_連絡票情報 As System.Windows.Forms.Panel
    Friend WithEvents zBase備考 As System.Windows.Forms.Panel
    Friend WithEvents txtメモ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents MyComboButton1 As FirstCareV5.MyComboButton
    Friend WithEvents MyComboButton2 As FirstCareV5.MyComboButton
    Friend WithEvents MyComboButton3 As FirstCareV5.MyComboButton
    Friend WithEvents MyComboButton4 As FirstCareV5.MyComboButton
    Friend WithEvents MyComboButton5 As FirstCareV5.MyComboButton
    Friend WithEvents MyComboButton6 As FirstCareV5.MyComboButton
    Friend WithEvents MyComboButton7 As FirstCareV5.MyComboButton
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents MyTime2 As FirstCareV5.MyTime
    Friend WithEvents histその他水分摂取_内容 As FirstCareV5.MyHistoryCombo
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
End Class
