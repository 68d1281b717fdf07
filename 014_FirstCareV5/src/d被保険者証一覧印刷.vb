' The print dialog of the insurance-card list in its plainest form, written from its controller c印刷ダイアログ_被保険者証一覧 (sort radio, copies and month combos, period radios, exclusion check boxes, print date, OK and Cancel).
Public Class d被保険者証一覧印刷
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radio開始年月 = New System.Windows.Forms.RadioButton()
        Me.radio終了年月 = New System.Windows.Forms.RadioButton()
        Me.radio3ヶ月後以内に終了する利用者のみ印刷する = New System.Windows.Forms.RadioButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.chk無効利用者を印刷しない = New System.Windows.Forms.CheckBox()
        Me.chk死亡した利用者を印刷しない = New System.Windows.Forms.CheckBox()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 76)
        Me.GroupBox1.Text = "印刷順"
        Me.RadioButton1.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(360, 22)
        Me.RadioButton1.Text = "氏名順"
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.Location = New System.Drawing.Point(12, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(360, 22)
        Me.RadioButton2.Text = "保険者番号・被保険者番号順"
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(396, 102)
        Me.GroupBox2.Text = "対象"
        Me.radio開始年月.Location = New System.Drawing.Point(12, 20)
        Me.radio開始年月.Name = "radio開始年月"
        Me.radio開始年月.Size = New System.Drawing.Size(360, 22)
        Me.radio開始年月.Text = "開始年月で指定する"
        Me.GroupBox2.Controls.Add(Me.radio開始年月)
        Me.radio終了年月.Location = New System.Drawing.Point(12, 46)
        Me.radio終了年月.Name = "radio終了年月"
        Me.radio終了年月.Size = New System.Drawing.Size(360, 22)
        Me.radio終了年月.Text = "終了年月で指定する"
        Me.GroupBox2.Controls.Add(Me.radio終了年月)
        Me.radio3ヶ月後以内に終了する利用者のみ印刷する.Location = New System.Drawing.Point(12, 72)
        Me.radio3ヶ月後以内に終了する利用者のみ印刷する.Name = "radio3ヶ月後以内に終了する利用者のみ印刷する"
        Me.radio3ヶ月後以内に終了する利用者のみ印刷する.Size = New System.Drawing.Size(360, 22)
        Me.radio3ヶ月後以内に終了する利用者のみ印刷する.Text = "3ヶ月後以内に終了する利用者のみ印刷する"
        Me.GroupBox2.Controls.Add(Me.radio3ヶ月後以内に終了する利用者のみ印刷する)
        Me.ComboBox2.Location = New System.Drawing.Point(12, 206)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(396, 22)
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk無効利用者を印刷しない.Location = New System.Drawing.Point(12, 234)
        Me.chk無効利用者を印刷しない.Name = "chk無効利用者を印刷しない"
        Me.chk無効利用者を印刷しない.Size = New System.Drawing.Size(396, 22)
        Me.chk無効利用者を印刷しない.Text = "無効利用者を印刷しない"
        Me.chk死亡した利用者を印刷しない.Location = New System.Drawing.Point(12, 262)
        Me.chk死亡した利用者を印刷しない.Name = "chk死亡した利用者を印刷しない"
        Me.chk死亡した利用者を印刷しない.Size = New System.Drawing.Size(396, 22)
        Me.chk死亡した利用者を印刷しない.Text = "死亡した利用者を印刷しない"
        Me.MyDate1.Location = New System.Drawing.Point(12, 290)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(396, 22)
        Me.ComboBox1.Location = New System.Drawing.Point(12, 318)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(396, 22)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"1 部", "2 部", "3 部", "4 部", "5 部", "6 部", "7 部", "8 部", "9 部", "10 部"})
        Me.OK_Button.Location = New System.Drawing.Point(220, 352)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.Location = New System.Drawing.Point(316, 352)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.ClientSize = New System.Drawing.Size(420, 392)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.chk無効利用者を印刷しない)
        Me.Controls.Add(Me.chk死亡した利用者を印刷しない)
        Me.Controls.Add(Me.MyDate1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d被保険者証一覧印刷"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "被保険者証一覧印刷"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radio開始年月 As System.Windows.Forms.RadioButton
    Friend WithEvents radio終了年月 As System.Windows.Forms.RadioButton
    Friend WithEvents radio3ヶ月後以内に終了する利用者のみ印刷する As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents chk無効利用者を印刷しない As System.Windows.Forms.CheckBox
    Friend WithEvents chk死亡した利用者を印刷しない As System.Windows.Forms.CheckBox
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
