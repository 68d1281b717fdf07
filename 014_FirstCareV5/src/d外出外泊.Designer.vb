' Designer part of d外出外泊, written from the controls its code uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d外出外泊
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
        Me.lbl開始日時 = New System.Windows.Forms.Label()
        Me.dtp開始日時 = New System.Windows.Forms.DateTimePicker()
        Me.chk開始_確認済み = New System.Windows.Forms.CheckBox()
        Me.lbl終了日時 = New System.Windows.Forms.Label()
        Me.dtp終了日時 = New System.Windows.Forms.DateTimePicker()
        Me.chk終了_確認済み = New System.Windows.Forms.CheckBox()
        Me.lbl外出外泊先 = New System.Windows.Forms.Label()
        Me.txt外出外泊先 = New System.Windows.Forms.TextBox()
        Me.lbl受診料 = New System.Windows.Forms.Label()
        Me.txt受診料 = New System.Windows.Forms.TextBox()
        Me.chk受診料_払い済み = New System.Windows.Forms.CheckBox()
        Me.lblコメント = New System.Windows.Forms.Label()
        Me.txtコメント = New System.Windows.Forms.TextBox()
        Me.lbl職員 = New System.Windows.Forms.Label()
        Me.cmb職員 = New System.Windows.Forms.ComboBox()
        Me.chk支援経過にも登録 = New System.Windows.Forms.CheckBox()
        Me.chk連絡メールで通知 = New System.Windows.Forms.CheckBox()
        Me.cmb連絡メール_グループ = New System.Windows.Forms.ComboBox()
        Me.lbl報告連絡内容 = New System.Windows.Forms.Label()
        Me.txt報告連絡内容 = New System.Windows.Forms.TextBox()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl利用者.Location = New System.Drawing.Point(12, 12)
        Me.lbl利用者.Name = "lbl利用者"
        Me.lbl利用者.Size = New System.Drawing.Size(420, 18)
        Me.lbl利用者.Text = "利用者："
        Me.lbl開始日時.Location = New System.Drawing.Point(12, 42)
        Me.lbl開始日時.Name = "lbl開始日時"
        Me.lbl開始日時.Size = New System.Drawing.Size(70, 18)
        Me.lbl開始日時.Text = "開始日時"
        Me.dtp開始日時.Location = New System.Drawing.Point(90, 40)
        Me.dtp開始日時.Name = "dtp開始日時"
        Me.dtp開始日時.Size = New System.Drawing.Size(170, 19)
        Me.dtp開始日時.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp開始日時.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.chk開始_確認済み.Location = New System.Drawing.Point(270, 40)
        Me.chk開始_確認済み.Name = "chk開始_確認済み"
        Me.chk開始_確認済み.Size = New System.Drawing.Size(100, 20)
        Me.chk開始_確認済み.Text = "確認済み"
        Me.lbl終了日時.Location = New System.Drawing.Point(12, 70)
        Me.lbl終了日時.Name = "lbl終了日時"
        Me.lbl終了日時.Size = New System.Drawing.Size(70, 18)
        Me.lbl終了日時.Text = "終了日時"
        Me.dtp終了日時.Location = New System.Drawing.Point(90, 68)
        Me.dtp終了日時.Name = "dtp終了日時"
        Me.dtp終了日時.Size = New System.Drawing.Size(170, 19)
        Me.dtp終了日時.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp終了日時.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.chk終了_確認済み.Location = New System.Drawing.Point(270, 68)
        Me.chk終了_確認済み.Name = "chk終了_確認済み"
        Me.chk終了_確認済み.Size = New System.Drawing.Size(100, 20)
        Me.chk終了_確認済み.Text = "確認済み"
        Me.lbl外出外泊先.Location = New System.Drawing.Point(12, 98)
        Me.lbl外出外泊先.Name = "lbl外出外泊先"
        Me.lbl外出外泊先.Size = New System.Drawing.Size(70, 18)
        Me.lbl外出外泊先.Text = "行き先"
        Me.txt外出外泊先.Location = New System.Drawing.Point(90, 96)
        Me.txt外出外泊先.Name = "txt外出外泊先"
        Me.txt外出外泊先.Size = New System.Drawing.Size(340, 19)
        Me.lbl受診料.Location = New System.Drawing.Point(12, 126)
        Me.lbl受診料.Name = "lbl受診料"
        Me.lbl受診料.Size = New System.Drawing.Size(70, 18)
        Me.lbl受診料.Text = "受診料"
        Me.txt受診料.Location = New System.Drawing.Point(90, 124)
        Me.txt受診料.Name = "txt受診料"
        Me.txt受診料.Size = New System.Drawing.Size(100, 19)
        Me.chk受診料_払い済み.Location = New System.Drawing.Point(200, 124)
        Me.chk受診料_払い済み.Name = "chk受診料_払い済み"
        Me.chk受診料_払い済み.Size = New System.Drawing.Size(100, 20)
        Me.chk受診料_払い済み.Text = "払い済み"
        Me.lblコメント.Location = New System.Drawing.Point(12, 154)
        Me.lblコメント.Name = "lblコメント"
        Me.lblコメント.Size = New System.Drawing.Size(70, 18)
        Me.lblコメント.Text = "コメント"
        Me.txtコメント.Location = New System.Drawing.Point(90, 152)
        Me.txtコメント.Name = "txtコメント"
        Me.txtコメント.Size = New System.Drawing.Size(340, 60)
        Me.txtコメント.Multiline = True
        Me.lbl職員.Location = New System.Drawing.Point(12, 222)
        Me.lbl職員.Name = "lbl職員"
        Me.lbl職員.Size = New System.Drawing.Size(70, 18)
        Me.lbl職員.Text = "報告者"
        Me.cmb職員.Location = New System.Drawing.Point(90, 220)
        Me.cmb職員.Name = "cmb職員"
        Me.cmb職員.Size = New System.Drawing.Size(200, 20)
        Me.cmb職員.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk支援経過にも登録.Location = New System.Drawing.Point(12, 250)
        Me.chk支援経過にも登録.Name = "chk支援経過にも登録"
        Me.chk支援経過にも登録.Size = New System.Drawing.Size(200, 20)
        Me.chk支援経過にも登録.Text = "支援経過にも登録"
        Me.chk連絡メールで通知.Location = New System.Drawing.Point(12, 276)
        Me.chk連絡メールで通知.Name = "chk連絡メールで通知"
        Me.chk連絡メールで通知.Size = New System.Drawing.Size(160, 20)
        Me.chk連絡メールで通知.Text = "連絡メールで通知"
        Me.cmb連絡メール_グループ.Location = New System.Drawing.Point(180, 276)
        Me.cmb連絡メール_グループ.Name = "cmb連絡メール_グループ"
        Me.cmb連絡メール_グループ.Size = New System.Drawing.Size(250, 20)
        Me.cmb連絡メール_グループ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl報告連絡内容.Location = New System.Drawing.Point(12, 306)
        Me.lbl報告連絡内容.Name = "lbl報告連絡内容"
        Me.lbl報告連絡内容.Size = New System.Drawing.Size(80, 18)
        Me.lbl報告連絡内容.Text = "報告連絡内容"
        Me.txt報告連絡内容.Location = New System.Drawing.Point(90, 304)
        Me.txt報告連絡内容.Name = "txt報告連絡内容"
        Me.txt報告連絡内容.Size = New System.Drawing.Size(340, 60)
        Me.txt報告連絡内容.Multiline = True
        Me.btn削除.Location = New System.Drawing.Point(12, 378)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(80, 26)
        Me.btn削除.Text = "削除"
        Me.btnOK.Location = New System.Drawing.Point(260, 378)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(350, 378)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'd外出外泊
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 416)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.lbl開始日時)
        Me.Controls.Add(Me.dtp開始日時)
        Me.Controls.Add(Me.chk開始_確認済み)
        Me.Controls.Add(Me.lbl終了日時)
        Me.Controls.Add(Me.dtp終了日時)
        Me.Controls.Add(Me.chk終了_確認済み)
        Me.Controls.Add(Me.lbl外出外泊先)
        Me.Controls.Add(Me.txt外出外泊先)
        Me.Controls.Add(Me.lbl受診料)
        Me.Controls.Add(Me.txt受診料)
        Me.Controls.Add(Me.chk受診料_払い済み)
        Me.Controls.Add(Me.lblコメント)
        Me.Controls.Add(Me.txtコメント)
        Me.Controls.Add(Me.lbl職員)
        Me.Controls.Add(Me.cmb職員)
        Me.Controls.Add(Me.chk支援経過にも登録)
        Me.Controls.Add(Me.chk連絡メールで通知)
        Me.Controls.Add(Me.cmb連絡メール_グループ)
        Me.Controls.Add(Me.lbl報告連絡内容)
        Me.Controls.Add(Me.txt報告連絡内容)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d外出外泊"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "外出外泊"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl開始日時 As System.Windows.Forms.Label
    Friend WithEvents dtp開始日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk開始_確認済み As System.Windows.Forms.CheckBox
    Friend WithEvents lbl終了日時 As System.Windows.Forms.Label
    Friend WithEvents dtp終了日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk終了_確認済み As System.Windows.Forms.CheckBox
    Friend WithEvents lbl外出外泊先 As System.Windows.Forms.Label
    Friend WithEvents txt外出外泊先 As System.Windows.Forms.TextBox
    Friend WithEvents lbl受診料 As System.Windows.Forms.Label
    Friend WithEvents txt受診料 As System.Windows.Forms.TextBox
    Friend WithEvents chk受診料_払い済み As System.Windows.Forms.CheckBox
    Friend WithEvents lblコメント As System.Windows.Forms.Label
    Friend WithEvents txtコメント As System.Windows.Forms.TextBox
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents chk支援経過にも登録 As System.Windows.Forms.CheckBox
    Friend WithEvents chk連絡メールで通知 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb連絡メール_グループ As System.Windows.Forms.ComboBox
    Friend WithEvents lbl報告連絡内容 As System.Windows.Forms.Label
    Friend WithEvents txt報告連絡内容 As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
