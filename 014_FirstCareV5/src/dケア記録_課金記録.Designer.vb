' Designer part of dケア記録_課金記録, written from the controls its code uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dケア記録_課金記録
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
        Me.lblケア記録分類 = New System.Windows.Forms.Label()
        Me.lbl記録日時 = New System.Windows.Forms.Label()
        Me.dtp記録日時 = New System.Windows.Forms.DateTimePicker()
        Me.lbl職員 = New System.Windows.Forms.Label()
        Me.cmb職員 = New System.Windows.Forms.ComboBox()
        Me.lbl課金 = New System.Windows.Forms.Label()
        Me.cmb課金 = New System.Windows.Forms.ComboBox()
        Me.lbl単価 = New System.Windows.Forms.Label()
        Me.txt単価 = New System.Windows.Forms.TextBox()
        Me.lbl個数 = New System.Windows.Forms.Label()
        Me.num個数 = New System.Windows.Forms.NumericUpDown()
        Me.lbl金額 = New System.Windows.Forms.Label()
        Me.lblコメント = New System.Windows.Forms.Label()
        Me.txtコメント = New System.Windows.Forms.TextBox()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl利用者.Location = New System.Drawing.Point(12, 12)
        Me.lbl利用者.Name = "lbl利用者"
        Me.lbl利用者.Size = New System.Drawing.Size(360, 18)
        Me.lbl利用者.Text = "利用者："
        Me.lblケア記録分類.Location = New System.Drawing.Point(12, 34)
        Me.lblケア記録分類.Name = "lblケア記録分類"
        Me.lblケア記録分類.Size = New System.Drawing.Size(360, 18)
        Me.lblケア記録分類.Text = "記録分類："
        Me.lbl記録日時.Location = New System.Drawing.Point(12, 60)
        Me.lbl記録日時.Name = "lbl記録日時"
        Me.lbl記録日時.Size = New System.Drawing.Size(70, 18)
        Me.lbl記録日時.Text = "記録日時"
        Me.dtp記録日時.Location = New System.Drawing.Point(90, 58)
        Me.dtp記録日時.Name = "dtp記録日時"
        Me.dtp記録日時.Size = New System.Drawing.Size(170, 19)
        Me.dtp記録日時.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp記録日時.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.lbl職員.Location = New System.Drawing.Point(12, 88)
        Me.lbl職員.Name = "lbl職員"
        Me.lbl職員.Size = New System.Drawing.Size(70, 18)
        Me.lbl職員.Text = "記録者"
        Me.cmb職員.Location = New System.Drawing.Point(90, 86)
        Me.cmb職員.Name = "cmb職員"
        Me.cmb職員.Size = New System.Drawing.Size(200, 20)
        Me.cmb職員.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl課金.Location = New System.Drawing.Point(12, 116)
        Me.lbl課金.Name = "lbl課金"
        Me.lbl課金.Size = New System.Drawing.Size(70, 18)
        Me.lbl課金.Text = "課金項目"
        Me.cmb課金.Location = New System.Drawing.Point(90, 114)
        Me.cmb課金.Name = "cmb課金"
        Me.cmb課金.Size = New System.Drawing.Size(300, 20)
        Me.cmb課金.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl単価.Location = New System.Drawing.Point(12, 144)
        Me.lbl単価.Name = "lbl単価"
        Me.lbl単価.Size = New System.Drawing.Size(70, 18)
        Me.lbl単価.Text = "単価"
        Me.txt単価.Location = New System.Drawing.Point(90, 142)
        Me.txt単価.Name = "txt単価"
        Me.txt単価.Size = New System.Drawing.Size(100, 19)
        Me.lbl個数.Location = New System.Drawing.Point(200, 144)
        Me.lbl個数.Name = "lbl個数"
        Me.lbl個数.Size = New System.Drawing.Size(40, 18)
        Me.lbl個数.Text = "個数"
        Me.num個数.Location = New System.Drawing.Point(240, 142)
        Me.num個数.Name = "num個数"
        Me.num個数.Size = New System.Drawing.Size(60, 19)
        Me.num個数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num個数.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.lbl金額.Location = New System.Drawing.Point(90, 170)
        Me.lbl金額.Name = "lbl金額"
        Me.lbl金額.Size = New System.Drawing.Size(300, 18)
        Me.lbl金額.Text = "金額："
        Me.lblコメント.Location = New System.Drawing.Point(12, 196)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(70, 18)
        Me.lblコメント.Text = "コメント"
        Me.txtコメント.Location = New System.Drawing.Point(90, 194)
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Size = New System.Drawing.Size(300, 70)
        Me.txtコメント.Multiline = True
        Me.btn削除.Location = New System.Drawing.Point(12, 280)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(80, 26)
        Me.btn削除.Text = "削除"
        Me.btnOK.Location = New System.Drawing.Point(220, 280)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(310, 280)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'dケア記録_課金記録
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 318)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.lblケア記録分類)
        Me.Controls.Add(Me.lbl記録日時)
        Me.Controls.Add(Me.dtp記録日時)
        Me.Controls.Add(Me.lbl職員)
        Me.Controls.Add(Me.cmb職員)
        Me.Controls.Add(Me.lbl課金)
        Me.Controls.Add(Me.cmb課金)
        Me.Controls.Add(Me.lbl単価)
        Me.Controls.Add(Me.txt単価)
        Me.Controls.Add(Me.lbl個数)
        Me.Controls.Add(Me.num個数)
        Me.Controls.Add(Me.lbl金額)
        Me.Controls.Add(Me.lblコメント)
        Me.Controls.Add(Me.txtコメント)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dケア記録_課金記録"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "課金記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lblケア記録分類 As System.Windows.Forms.Label
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents dtp記録日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl課金 As System.Windows.Forms.Label
    Friend WithEvents cmb課金 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl単価 As System.Windows.Forms.Label
    Friend WithEvents txt単価 As System.Windows.Forms.TextBox
    Friend WithEvents lbl個数 As System.Windows.Forms.Label
    Friend WithEvents num個数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl金額 As System.Windows.Forms.Label
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
