' Designer part of dNew利用者一覧印刷, written from its users cNew印刷_利用者一覧 and cNew印刷ダイアログ_利用者一覧 (sort radios 1/2/5, MyDate1, ComboBox1 copies, OK/Cancel) and the filters Cls一覧_絞り込み条件やソート順 carries, laid out like d利用者一覧印刷.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dNew利用者一覧印刷
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBoxソート = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.Label対象年月 = New System.Windows.Forms.Label()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.Label担当者 = New System.Windows.Forms.Label()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.Label要介護度 = New System.Windows.Forms.Label()
        Me.cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.Label認定証 = New System.Windows.Forms.Label()
        Me.cmb認定証段階 = New System.Windows.Forms.ComboBox()
        Me.Labelフロア = New System.Windows.Forms.Label()
        Me.txtフロア = New System.Windows.Forms.TextBox()
        Me.chk無効も含む = New System.Windows.Forms.CheckBox()
        Me.chk誕生月の利用者のみ = New System.Windows.Forms.CheckBox()
        Me.chk対象月入所中 = New System.Windows.Forms.CheckBox()
        Me.Label印刷日 = New System.Windows.Forms.Label()
        Me.MyDate1 = New FirstCareV5.MyDate()
        Me.Label部数 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBoxソート.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxソート
        '
        Me.GroupBoxソート.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxソート.Name = "GroupBoxソート"
        Me.GroupBoxソート.Size = New System.Drawing.Size(430, 100)
        Me.GroupBoxソート.Text = "印刷順"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(12, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton1.Text = "氏名順"
        Me.RadioButton1.Checked = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(12, 44)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton2.Text = "保険者番号・被保険者番号順"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(12, 68)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(300, 22)
        Me.RadioButton5.Text = "担当者・要介護度順"
        '
        'Label対象年月
        '
        Me.Label対象年月.Location = New System.Drawing.Point(12, 124)
        Me.Label対象年月.Name = "Label対象年月"
        Me.Label対象年月.Size = New System.Drawing.Size(120, 20)
        Me.Label対象年月.Text = "対象年月"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(140, 120)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(180, 20)
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label担当者
        '
        Me.Label担当者.Location = New System.Drawing.Point(12, 152)
        Me.Label担当者.Name = "Label担当者"
        Me.Label担当者.Size = New System.Drawing.Size(120, 20)
        Me.Label担当者.Text = "担当者"
        '
        'cmb担当者
        '
        Me.cmb担当者.Location = New System.Drawing.Point(140, 148)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(180, 20)
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label要介護度
        '
        Me.Label要介護度.Location = New System.Drawing.Point(12, 180)
        Me.Label要介護度.Name = "Label要介護度"
        Me.Label要介護度.Size = New System.Drawing.Size(120, 20)
        Me.Label要介護度.Text = "要介護度"
        '
        'cmb要介護度
        '
        Me.cmb要介護度.Location = New System.Drawing.Point(140, 176)
        Me.cmb要介護度.Name = "cmb要介護度"
        Me.cmb要介護度.Size = New System.Drawing.Size(180, 20)
        Me.cmb要介護度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label認定証
        '
        Me.Label認定証.Location = New System.Drawing.Point(12, 208)
        Me.Label認定証.Name = "Label認定証"
        Me.Label認定証.Size = New System.Drawing.Size(120, 20)
        Me.Label認定証.Text = "負担限度額認定"
        '
        'cmb認定証段階
        '
        Me.cmb認定証段階.Location = New System.Drawing.Point(140, 204)
        Me.cmb認定証段階.Name = "cmb認定証段階"
        Me.cmb認定証段階.Size = New System.Drawing.Size(180, 20)
        Me.cmb認定証段階.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Labelフロア
        '
        Me.Labelフロア.Location = New System.Drawing.Point(12, 236)
        Me.Labelフロア.Name = "Labelフロア"
        Me.Labelフロア.Size = New System.Drawing.Size(120, 20)
        Me.Labelフロア.Text = "フロア"
        '
        'txtフロア
        '
        Me.txtフロア.Location = New System.Drawing.Point(140, 232)
        Me.txtフロア.Name = "txtフロア"
        Me.txtフロア.Size = New System.Drawing.Size(300, 20)
        '
        'chk無効も含む
        '
        Me.chk無効も含む.Location = New System.Drawing.Point(12, 262)
        Me.chk無効も含む.Name = "chk無効も含む"
        Me.chk無効も含む.Size = New System.Drawing.Size(420, 22)
        Me.chk無効も含む.Text = "無効の利用者も印刷する"
        '
        'chk誕生月の利用者のみ
        '
        Me.chk誕生月の利用者のみ.Location = New System.Drawing.Point(12, 286)
        Me.chk誕生月の利用者のみ.Name = "chk誕生月の利用者のみ"
        Me.chk誕生月の利用者のみ.Size = New System.Drawing.Size(420, 22)
        Me.chk誕生月の利用者のみ.Text = "対象月が誕生月の利用者のみ印刷する"
        '
        'chk対象月入所中
        '
        Me.chk対象月入所中.Location = New System.Drawing.Point(12, 310)
        Me.chk対象月入所中.Name = "chk対象月入所中"
        Me.chk対象月入所中.Size = New System.Drawing.Size(420, 22)
        Me.chk対象月入所中.Text = "対象月に入所中の利用者のみ印刷する"
        '
        'Label印刷日
        '
        Me.Label印刷日.Location = New System.Drawing.Point(12, 344)
        Me.Label印刷日.Name = "Label印刷日"
        Me.Label印刷日.Size = New System.Drawing.Size(120, 20)
        Me.Label印刷日.Text = "印刷日"
        '
        'MyDate1
        '
        Me.MyDate1.Location = New System.Drawing.Point(140, 340)
        Me.MyDate1.Name = "MyDate1"
        Me.MyDate1.Size = New System.Drawing.Size(180, 24)
        '
        'Label部数
        '
        Me.Label部数.Location = New System.Drawing.Point(12, 376)
        Me.Label部数.Name = "Label部数"
        Me.Label部数.Size = New System.Drawing.Size(120, 20)
        Me.Label部数.Text = "部数"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(140, 372)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(80, 20)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(256, 410)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(90, 28)
        Me.OK_Button.Text = "OK"
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.OK
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(352, 410)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(90, 28)
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GroupBoxソート.Controls.Add(Me.RadioButton1)
        Me.GroupBoxソート.Controls.Add(Me.RadioButton2)
        Me.GroupBoxソート.Controls.Add(Me.RadioButton5)
        '
        'dNew利用者一覧印刷
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(456, 450)
        Me.Controls.Add(Me.GroupBoxソート)
        Me.Controls.Add(Me.Label対象年月)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.Label担当者)
        Me.Controls.Add(Me.cmb担当者)
        Me.Controls.Add(Me.Label要介護度)
        Me.Controls.Add(Me.cmb要介護度)
        Me.Controls.Add(Me.Label認定証)
        Me.Controls.Add(Me.cmb認定証段階)
        Me.Controls.Add(Me.Labelフロア)
        Me.Controls.Add(Me.txtフロア)
        Me.Controls.Add(Me.chk無効も含む)
        Me.Controls.Add(Me.chk誕生月の利用者のみ)
        Me.Controls.Add(Me.chk対象月入所中)
        Me.Controls.Add(Me.Label印刷日)
        Me.Controls.Add(Me.MyDate1)
        Me.Controls.Add(Me.Label部数)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dNew利用者一覧印刷"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "利用者一覧印刷"
        Me.GroupBoxソート.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents GroupBoxソート As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents Label対象年月 As System.Windows.Forms.Label
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label担当者 As System.Windows.Forms.Label
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents Label要介護度 As System.Windows.Forms.Label
    Friend WithEvents cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents Label認定証 As System.Windows.Forms.Label
    Friend WithEvents cmb認定証段階 As System.Windows.Forms.ComboBox
    Friend WithEvents Labelフロア As System.Windows.Forms.Label
    Friend WithEvents txtフロア As System.Windows.Forms.TextBox
    Friend WithEvents chk無効も含む As System.Windows.Forms.CheckBox
    Friend WithEvents chk誕生月の利用者のみ As System.Windows.Forms.CheckBox
    Friend WithEvents chk対象月入所中 As System.Windows.Forms.CheckBox
    Friend WithEvents Label印刷日 As System.Windows.Forms.Label
    Friend WithEvents MyDate1 As FirstCareV5.MyDate
    Friend WithEvents Label部数 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
