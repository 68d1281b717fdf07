' Designer part of dケア記録_入浴, written from the controls its code uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dケア記録_入浴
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
        Me.lbl時間帯 = New System.Windows.Forms.Label()
        Me.txt時間帯 = New System.Windows.Forms.TextBox()
        Me.lbl入浴方法 = New System.Windows.Forms.Label()
        Me.txt入浴方法 = New System.Windows.Forms.TextBox()
        Me.lbl入浴実施 = New System.Windows.Forms.Label()
        Me.txt入浴実施 = New System.Windows.Forms.TextBox()
        Me.lblメモ = New System.Windows.Forms.Label()
        Me.txtメモ = New System.Windows.Forms.TextBox()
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
        Me.lbl時間帯.Location = New System.Drawing.Point(12, 98)
        Me.lbl時間帯.Name = "lbl時間帯"
        Me.lbl時間帯.Size = New System.Drawing.Size(86, 18)
        Me.lbl時間帯.Text = "時間帯"
        Me.txt時間帯.Location = New System.Drawing.Point(100, 96)
        Me.txt時間帯.Name = "txt時間帯"
        Me.txt時間帯.Size = New System.Drawing.Size(200, 19)
        Me.lbl入浴方法.Location = New System.Drawing.Point(12, 126)
        Me.lbl入浴方法.Name = "lbl入浴方法"
        Me.lbl入浴方法.Size = New System.Drawing.Size(86, 18)
        Me.lbl入浴方法.Text = "入浴方法"
        Me.txt入浴方法.Location = New System.Drawing.Point(100, 124)
        Me.txt入浴方法.Name = "txt入浴方法"
        Me.txt入浴方法.Size = New System.Drawing.Size(200, 19)
        Me.lbl入浴実施.Location = New System.Drawing.Point(12, 154)
        Me.lbl入浴実施.Name = "lbl入浴実施"
        Me.lbl入浴実施.Size = New System.Drawing.Size(86, 18)
        Me.lbl入浴実施.Text = "入浴実施"
        Me.txt入浴実施.Location = New System.Drawing.Point(100, 152)
        Me.txt入浴実施.Name = "txt入浴実施"
        Me.txt入浴実施.Size = New System.Drawing.Size(200, 19)
        Me.lblメモ.Location = New System.Drawing.Point(12, 182)
        Me.lblメモ.Name = "lblメモ"
        Me.lblメモ.Size = New System.Drawing.Size(86, 18)
        Me.lblメモ.Text = "メモ"
        Me.txtメモ.Location = New System.Drawing.Point(100, 180)
        Me.txtメモ.Name = "txtメモ"
        Me.txtメモ.Size = New System.Drawing.Size(300, 60)
        Me.txtメモ.Multiline = True
        Me.btn削除.Location = New System.Drawing.Point(12, 256)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(70, 26)
        Me.btn削除.Text = "削除"
        Me.btn続けて課金を登録.Location = New System.Drawing.Point(88, 256)
        Me.btn続けて課金を登録.Name = "btn続けて課金を登録"
        Me.btn続けて課金を登録.Size = New System.Drawing.Size(130, 26)
        Me.btn続けて課金を登録.Text = "続けて課金を登録"
        Me.btnOK.Location = New System.Drawing.Point(240, 256)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(322, 256)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'dケア記録_入浴
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 294)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.lbl記録日時)
        Me.Controls.Add(Me.dtp記録日時)
        Me.Controls.Add(Me.lbl職員)
        Me.Controls.Add(Me.cmb職員)
        Me.Controls.Add(Me.lbl時間帯)
        Me.Controls.Add(Me.txt時間帯)
        Me.Controls.Add(Me.lbl入浴方法)
        Me.Controls.Add(Me.txt入浴方法)
        Me.Controls.Add(Me.lbl入浴実施)
        Me.Controls.Add(Me.txt入浴実施)
        Me.Controls.Add(Me.lblメモ)
        Me.Controls.Add(Me.txtメモ)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn続けて課金を登録)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dケア記録_入浴"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "入浴記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents dtp記録日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl時間帯 As System.Windows.Forms.Label
    Friend WithEvents txt時間帯 As System.Windows.Forms.TextBox
    Friend WithEvents lbl入浴方法 As System.Windows.Forms.Label
    Friend WithEvents txt入浴方法 As System.Windows.Forms.TextBox
    Friend WithEvents lbl入浴実施 As System.Windows.Forms.Label
    Friend WithEvents txt入浴実施 As System.Windows.Forms.TextBox
    Friend WithEvents lblメモ As System.Windows.Forms.Label
    Friend WithEvents txtメモ As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn続けて課金を登録 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
