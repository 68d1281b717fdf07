' The choice of the non-insurance service CSV output in its plainest form, written from its caller c登録_TOP画面: which table set is written (one group of radios: the services from 2019-10: RadioButton1 the services, 2 those of one insurance service alone, 3 the residential ones (its Tag: the set other than 訪問介護用), 10 all of them; before 2019-10: 7, 8, 9, 11 the same), whose Text (and RadioButton3/9's Tag) the caller takes as file base names; the order (RadioButton4 表示順SEQ番号, 5 課金コード, 6 名称カナ); CheckBox1 leaves out the stopped services. The texts follow the caller's comments on each set.
Public Class dlg保険外サービスCSV出力オプション
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 148)
        Me.GroupBox1.Text = "出力する保険外サービス"
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 18)
        Me.Label1.Text = "2019年10月以降"
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.Label2.Location = New System.Drawing.Point(340, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 18)
        Me.Label2.Text = "2019年9月以前"
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(12, 40)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton1.Text = "保険外サービス"
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.RadioButton2.Location = New System.Drawing.Point(12, 66)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton2.Text = "保険外サービス(保険内単独)"
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.RadioButton3.Location = New System.Drawing.Point(12, 92)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton3.Tag = "居住保険外サービス"
        Me.RadioButton3.Text = "居住保険外サービス(訪問介護用)"
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.RadioButton10.Location = New System.Drawing.Point(12, 118)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton10.Text = "すべて"
        Me.GroupBox1.Controls.Add(Me.RadioButton10)
        Me.RadioButton7.Location = New System.Drawing.Point(340, 40)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton7.Text = "保険外サービス"
        Me.GroupBox1.Controls.Add(Me.RadioButton7)
        Me.RadioButton8.Location = New System.Drawing.Point(340, 66)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton8.Text = "保険外サービス(保険内単独)"
        Me.GroupBox1.Controls.Add(Me.RadioButton8)
        Me.RadioButton9.Location = New System.Drawing.Point(340, 92)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton9.Tag = "居住保険外サービス"
        Me.RadioButton9.Text = "居住保険外サービス(訪問介護用)"
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.RadioButton11.Location = New System.Drawing.Point(340, 118)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton11.Text = "すべて"
        Me.GroupBox1.Controls.Add(Me.RadioButton11)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 168)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(672, 50)
        Me.GroupBox3.Text = "出力順"
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton4.Text = "表示順"
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.RadioButton5.Location = New System.Drawing.Point(232, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton5.Text = "課金コード順"
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.RadioButton6.Location = New System.Drawing.Point(452, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "名称カナ順"
        Me.GroupBox3.Controls.Add(Me.RadioButton6)
        Me.CheckBox1.Checked = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 228)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(400, 22)
        Me.CheckBox1.Text = "使用停止の保険外サービスは出力しない"
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OK_Button.Location = New System.Drawing.Point(496, 260)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(92, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = True
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(592, 260)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(92, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(696, 300)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg保険外サービスCSV出力オプション"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "保険外サービスCSV出力"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
