' Designer part of dケア記録_排泄, written from the controls its code uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dケア記録_排泄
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
        Me.lbl利用者 = New System.Windows.Forms.Label()
        Me.lbl記録日時 = New System.Windows.Forms.Label()
        Me.dtp記録日時 = New System.Windows.Forms.DateTimePicker()
        Me.lbl職員 = New System.Windows.Forms.Label()
        Me.cmb職員 = New System.Windows.Forms.ComboBox()
        Me.lbl排尿量 = New System.Windows.Forms.Label()
        Me.cmb排尿量 = New System.Windows.Forms.ComboBox()
        Me.lbl排尿形態 = New System.Windows.Forms.Label()
        Me.cmb排尿形態 = New System.Windows.Forms.ComboBox()
        Me.lbl排便量 = New System.Windows.Forms.Label()
        Me.cmb排便量 = New System.Windows.Forms.ComboBox()
        Me.lbl排便形態 = New System.Windows.Forms.Label()
        Me.cmb排便形態 = New System.Windows.Forms.ComboBox()
        Me.chk失禁 = New System.Windows.Forms.CheckBox()
        Me.lbl排泄用具 = New System.Windows.Forms.Label()
        Me.txt排泄用具 = New System.Windows.Forms.TextBox()
        Me.lblコメント = New System.Windows.Forms.Label()
        Me.txtコメント = New System.Windows.Forms.TextBox()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn続けて課金を登録 = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl利用者.Location = New System.Drawing.Point(12, 12)
        Me.lbl利用者.Name = "lbl利用者"
        Me.lbl利用者.Size = New System.Drawing.Size(380, 18)
        Me.lbl利用者.Text = "利用者："
        Me.lbl記録日時.Location = New System.Drawing.Point(12, 40)
        Me.lbl記録日時.Name = "lbl記録日時"
        Me.lbl記録日時.Size = New System.Drawing.Size(80, 18)
        Me.lbl記録日時.Text = "記録日時"
        Me.dtp記録日時.Location = New System.Drawing.Point(100, 38)
        Me.dtp記録日時.Name = "dtp記録日時"
        Me.dtp記録日時.Size = New System.Drawing.Size(170, 19)
        Me.dtp記録日時.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp記録日時.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.lbl職員.Location = New System.Drawing.Point(12, 68)
        Me.lbl職員.Name = "lbl職員"
        Me.lbl職員.Size = New System.Drawing.Size(80, 18)
        Me.lbl職員.Text = "記録者"
        Me.cmb職員.Location = New System.Drawing.Point(100, 66)
        Me.cmb職員.Name = "cmb職員"
        Me.cmb職員.Size = New System.Drawing.Size(200, 20)
        Me.cmb職員.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl排尿量.Location = New System.Drawing.Point(12, 98)
        Me.lbl排尿量.Name = "lbl排尿量"
        Me.lbl排尿量.Size = New System.Drawing.Size(86, 18)
        Me.lbl排尿量.Text = "排尿量"
        Me.cmb排尿量.Location = New System.Drawing.Point(100, 96)
        Me.cmb排尿量.Name = "cmb排尿量"
        Me.cmb排尿量.Size = New System.Drawing.Size(200, 20)
        Me.cmb排尿量.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.lbl排尿形態.Location = New System.Drawing.Point(12, 126)
        Me.lbl排尿形態.Name = "lbl排尿形態"
        Me.lbl排尿形態.Size = New System.Drawing.Size(86, 18)
        Me.lbl排尿形態.Text = "排尿形態"
        Me.cmb排尿形態.Location = New System.Drawing.Point(100, 124)
        Me.cmb排尿形態.Name = "cmb排尿形態"
        Me.cmb排尿形態.Size = New System.Drawing.Size(200, 20)
        Me.cmb排尿形態.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.lbl排便量.Location = New System.Drawing.Point(12, 154)
        Me.lbl排便量.Name = "lbl排便量"
        Me.lbl排便量.Size = New System.Drawing.Size(86, 18)
        Me.lbl排便量.Text = "排便量"
        Me.cmb排便量.Location = New System.Drawing.Point(100, 152)
        Me.cmb排便量.Name = "cmb排便量"
        Me.cmb排便量.Size = New System.Drawing.Size(200, 20)
        Me.cmb排便量.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.lbl排便形態.Location = New System.Drawing.Point(12, 182)
        Me.lbl排便形態.Name = "lbl排便形態"
        Me.lbl排便形態.Size = New System.Drawing.Size(86, 18)
        Me.lbl排便形態.Text = "排便形態"
        Me.cmb排便形態.Location = New System.Drawing.Point(100, 180)
        Me.cmb排便形態.Name = "cmb排便形態"
        Me.cmb排便形態.Size = New System.Drawing.Size(200, 20)
        Me.cmb排便形態.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.chk失禁.Location = New System.Drawing.Point(100, 208)
        Me.chk失禁.Name = "chk失禁"
        Me.chk失禁.Size = New System.Drawing.Size(200, 20)
        Me.chk失禁.Text = "失禁あり"
        Me.lbl排泄用具.Location = New System.Drawing.Point(12, 238)
        Me.lbl排泄用具.Name = "lbl排泄用具"
        Me.lbl排泄用具.Size = New System.Drawing.Size(86, 18)
        Me.lbl排泄用具.Text = "排泄用具"
        Me.txt排泄用具.Location = New System.Drawing.Point(100, 236)
        Me.txt排泄用具.Name = "txt排泄用具"
        Me.txt排泄用具.Size = New System.Drawing.Size(300, 60)
        Me.txt排泄用具.Multiline = True
        Me.lblコメント.Location = New System.Drawing.Point(12, 306)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(86, 18)
        Me.lblコメント.Text = "コメント"
        Me.txtコメント.Location = New System.Drawing.Point(100, 304)
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Size = New System.Drawing.Size(300, 60)
        Me.txtコメント.Multiline = True
        Me.btn削除.Location = New System.Drawing.Point(12, 380)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(70, 26)
        Me.btn削除.Text = "削除"
        Me.btn続けて課金を登録.Location = New System.Drawing.Point(88, 380)
        Me.btn続けて課金を登録.Name = "btn続けて課金を登録"
        Me.btn続けて課金を登録.Size = New System.Drawing.Size(130, 26)
        Me.btn続けて課金を登録.Text = "続けて課金を登録"
        Me.btnOK.Location = New System.Drawing.Point(240, 380)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(322, 380)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'dケア記録_排泄
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 418)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.lbl記録日時)
        Me.Controls.Add(Me.dtp記録日時)
        Me.Controls.Add(Me.lbl職員)
        Me.Controls.Add(Me.cmb職員)
        Me.Controls.Add(Me.lbl排尿量)
        Me.Controls.Add(Me.cmb排尿量)
        Me.Controls.Add(Me.lbl排尿形態)
        Me.Controls.Add(Me.cmb排尿形態)
        Me.Controls.Add(Me.lbl排便量)
        Me.Controls.Add(Me.cmb排便量)
        Me.Controls.Add(Me.lbl排便形態)
        Me.Controls.Add(Me.cmb排便形態)
        Me.Controls.Add(Me.chk失禁)
        Me.Controls.Add(Me.lbl排泄用具)
        Me.Controls.Add(Me.txt排泄用具)
        Me.Controls.Add(Me.lblコメント)
        Me.Controls.Add(Me.txtコメント)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn続けて課金を登録)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dケア記録_排泄"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "排泄記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents dtp記録日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl排尿量 As System.Windows.Forms.Label
    Friend WithEvents cmb排尿量 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl排尿形態 As System.Windows.Forms.Label
    Friend WithEvents cmb排尿形態 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl排便量 As System.Windows.Forms.Label
    Friend WithEvents cmb排便量 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl排便形態 As System.Windows.Forms.Label
    Friend WithEvents cmb排便形態 As System.Windows.Forms.ComboBox
    Friend WithEvents chk失禁 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl排泄用具 As System.Windows.Forms.Label
    Friend WithEvents txt排泄用具 As System.Windows.Forms.TextBox
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn続けて課金を登録 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
