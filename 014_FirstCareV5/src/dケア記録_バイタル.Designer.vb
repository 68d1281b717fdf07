' Designer part of dケア記録_バイタル, written from the controls its code uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dケア記録_バイタル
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
        Me.lbl体温 = New System.Windows.Forms.Label()
        Me.txt体温 = New System.Windows.Forms.TextBox()
        Me.lbl脈拍 = New System.Windows.Forms.Label()
        Me.txt脈拍 = New System.Windows.Forms.TextBox()
        Me.lbl呼吸 = New System.Windows.Forms.Label()
        Me.txt呼吸 = New System.Windows.Forms.TextBox()
        Me.lbl血圧_高 = New System.Windows.Forms.Label()
        Me.txt血圧_高 = New System.Windows.Forms.TextBox()
        Me.lbl血圧_低 = New System.Windows.Forms.Label()
        Me.txt血圧_低 = New System.Windows.Forms.TextBox()
        Me.lbl酸素 = New System.Windows.Forms.Label()
        Me.txt酸素 = New System.Windows.Forms.TextBox()
        Me.lbl体重 = New System.Windows.Forms.Label()
        Me.txt体重 = New System.Windows.Forms.TextBox()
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
        Me.lbl体温.Location = New System.Drawing.Point(12, 98)
        Me.lbl体温.Name = "lbl体温"
        Me.lbl体温.Size = New System.Drawing.Size(86, 18)
        Me.lbl体温.Text = "体温"
        Me.txt体温.Location = New System.Drawing.Point(100, 96)
        Me.txt体温.Name = "txt体温"
        Me.txt体温.Size = New System.Drawing.Size(200, 19)
        Me.lbl脈拍.Location = New System.Drawing.Point(12, 126)
        Me.lbl脈拍.Name = "lbl脈拍"
        Me.lbl脈拍.Size = New System.Drawing.Size(86, 18)
        Me.lbl脈拍.Text = "脈拍"
        Me.txt脈拍.Location = New System.Drawing.Point(100, 124)
        Me.txt脈拍.Name = "txt脈拍"
        Me.txt脈拍.Size = New System.Drawing.Size(200, 19)
        Me.lbl呼吸.Location = New System.Drawing.Point(12, 154)
        Me.lbl呼吸.Name = "lbl呼吸"
        Me.lbl呼吸.Size = New System.Drawing.Size(86, 18)
        Me.lbl呼吸.Text = "呼吸"
        Me.txt呼吸.Location = New System.Drawing.Point(100, 152)
        Me.txt呼吸.Name = "txt呼吸"
        Me.txt呼吸.Size = New System.Drawing.Size(200, 19)
        Me.lbl血圧_高.Location = New System.Drawing.Point(12, 182)
        Me.lbl血圧_高.Name = "lbl血圧_高"
        Me.lbl血圧_高.Size = New System.Drawing.Size(86, 18)
        Me.lbl血圧_高.Text = "血圧(高)"
        Me.txt血圧_高.Location = New System.Drawing.Point(100, 180)
        Me.txt血圧_高.Name = "txt血圧_高"
        Me.txt血圧_高.Size = New System.Drawing.Size(200, 19)
        Me.lbl血圧_低.Location = New System.Drawing.Point(12, 210)
        Me.lbl血圧_低.Name = "lbl血圧_低"
        Me.lbl血圧_低.Size = New System.Drawing.Size(86, 18)
        Me.lbl血圧_低.Text = "血圧(低)"
        Me.txt血圧_低.Location = New System.Drawing.Point(100, 208)
        Me.txt血圧_低.Name = "txt血圧_低"
        Me.txt血圧_低.Size = New System.Drawing.Size(200, 19)
        Me.lbl酸素.Location = New System.Drawing.Point(12, 238)
        Me.lbl酸素.Name = "lbl酸素"
        Me.lbl酸素.Size = New System.Drawing.Size(86, 18)
        Me.lbl酸素.Text = "SpO2"
        Me.txt酸素.Location = New System.Drawing.Point(100, 236)
        Me.txt酸素.Name = "txt酸素"
        Me.txt酸素.Size = New System.Drawing.Size(200, 19)
        Me.lbl体重.Location = New System.Drawing.Point(12, 266)
        Me.lbl体重.Name = "lbl体重"
        Me.lbl体重.Size = New System.Drawing.Size(86, 18)
        Me.lbl体重.Text = "体重"
        Me.txt体重.Location = New System.Drawing.Point(100, 264)
        Me.txt体重.Name = "txt体重"
        Me.txt体重.Size = New System.Drawing.Size(200, 19)
        Me.lblコメント.Location = New System.Drawing.Point(12, 294)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(86, 18)
        Me.lblコメント.Text = "コメント"
        Me.txtコメント.Location = New System.Drawing.Point(100, 292)
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Size = New System.Drawing.Size(300, 60)
        Me.txtコメント.Multiline = True
        Me.btn削除.Location = New System.Drawing.Point(12, 368)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(70, 26)
        Me.btn削除.Text = "削除"
        Me.btn続けて課金を登録.Location = New System.Drawing.Point(88, 368)
        Me.btn続けて課金を登録.Name = "btn続けて課金を登録"
        Me.btn続けて課金を登録.Size = New System.Drawing.Size(130, 26)
        Me.btn続けて課金を登録.Text = "続けて課金を登録"
        Me.btnOK.Location = New System.Drawing.Point(240, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(322, 368)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'dケア記録_バイタル
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 406)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.lbl記録日時)
        Me.Controls.Add(Me.dtp記録日時)
        Me.Controls.Add(Me.lbl職員)
        Me.Controls.Add(Me.cmb職員)
        Me.Controls.Add(Me.lbl体温)
        Me.Controls.Add(Me.txt体温)
        Me.Controls.Add(Me.lbl脈拍)
        Me.Controls.Add(Me.txt脈拍)
        Me.Controls.Add(Me.lbl呼吸)
        Me.Controls.Add(Me.txt呼吸)
        Me.Controls.Add(Me.lbl血圧_高)
        Me.Controls.Add(Me.txt血圧_高)
        Me.Controls.Add(Me.lbl血圧_低)
        Me.Controls.Add(Me.txt血圧_低)
        Me.Controls.Add(Me.lbl酸素)
        Me.Controls.Add(Me.txt酸素)
        Me.Controls.Add(Me.lbl体重)
        Me.Controls.Add(Me.txt体重)
        Me.Controls.Add(Me.lblコメント)
        Me.Controls.Add(Me.txtコメント)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn続けて課金を登録)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dケア記録_バイタル"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バイタル記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents dtp記録日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl体温 As System.Windows.Forms.Label
    Friend WithEvents txt体温 As System.Windows.Forms.TextBox
    Friend WithEvents lbl脈拍 As System.Windows.Forms.Label
    Friend WithEvents txt脈拍 As System.Windows.Forms.TextBox
    Friend WithEvents lbl呼吸 As System.Windows.Forms.Label
    Friend WithEvents txt呼吸 As System.Windows.Forms.TextBox
    Friend WithEvents lbl血圧_高 As System.Windows.Forms.Label
    Friend WithEvents txt血圧_高 As System.Windows.Forms.TextBox
    Friend WithEvents lbl血圧_低 As System.Windows.Forms.Label
    Friend WithEvents txt血圧_低 As System.Windows.Forms.TextBox
    Friend WithEvents lbl酸素 As System.Windows.Forms.Label
    Friend WithEvents txt酸素 As System.Windows.Forms.TextBox
    Friend WithEvents lbl体重 As System.Windows.Forms.Label
    Friend WithEvents txt体重 As System.Windows.Forms.TextBox
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn続けて課金を登録 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
