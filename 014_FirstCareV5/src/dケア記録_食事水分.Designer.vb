' Designer part of dケア記録_食事水分, written from the controls its code uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dケア記録_食事水分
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
        Me.lbl食事摂取_区分 = New System.Windows.Forms.Label()
        Me.cmb食事摂取_区分 = New System.Windows.Forms.ComboBox()
        Me.lbl食事_主食 = New System.Windows.Forms.Label()
        Me.cmb食事_主食 = New System.Windows.Forms.ComboBox()
        Me.lbl食事_副食 = New System.Windows.Forms.Label()
        Me.cmb食事_副食 = New System.Windows.Forms.ComboBox()
        Me.lbl食事_汁物 = New System.Windows.Forms.Label()
        Me.cmb食事_汁物 = New System.Windows.Forms.ComboBox()
        Me.lbl食事_お茶類 = New System.Windows.Forms.Label()
        Me.cmb食事_お茶類 = New System.Windows.Forms.ComboBox()
        Me.lblおやつ_おやつ = New System.Windows.Forms.Label()
        Me.txtおやつ_おやつ = New System.Windows.Forms.TextBox()
        Me.lblおやつ_飲み物 = New System.Windows.Forms.Label()
        Me.txtおやつ_飲み物 = New System.Windows.Forms.TextBox()
        Me.lblその他水分摂取_水分 = New System.Windows.Forms.Label()
        Me.txtその他水分摂取_水分 = New System.Windows.Forms.TextBox()
        Me.lblその他水分摂取_内容 = New System.Windows.Forms.Label()
        Me.txtその他水分摂取_内容 = New System.Windows.Forms.TextBox()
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
        Me.lbl食事摂取_区分.Location = New System.Drawing.Point(12, 98)
        Me.lbl食事摂取_区分.Name = "lbl食事摂取_区分"
        Me.lbl食事摂取_区分.Size = New System.Drawing.Size(86, 18)
        Me.lbl食事摂取_区分.Text = "区分"
        Me.cmb食事摂取_区分.Location = New System.Drawing.Point(100, 96)
        Me.cmb食事摂取_区分.Name = "cmb食事摂取_区分"
        Me.cmb食事摂取_区分.Size = New System.Drawing.Size(200, 20)
        Me.cmb食事摂取_区分.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.lbl食事_主食.Location = New System.Drawing.Point(12, 126)
        Me.lbl食事_主食.Name = "lbl食事_主食"
        Me.lbl食事_主食.Size = New System.Drawing.Size(86, 18)
        Me.lbl食事_主食.Text = "主食"
        Me.cmb食事_主食.Location = New System.Drawing.Point(100, 124)
        Me.cmb食事_主食.Name = "cmb食事_主食"
        Me.cmb食事_主食.Size = New System.Drawing.Size(200, 20)
        Me.cmb食事_主食.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl食事_副食.Location = New System.Drawing.Point(12, 154)
        Me.lbl食事_副食.Name = "lbl食事_副食"
        Me.lbl食事_副食.Size = New System.Drawing.Size(86, 18)
        Me.lbl食事_副食.Text = "副食"
        Me.cmb食事_副食.Location = New System.Drawing.Point(100, 152)
        Me.cmb食事_副食.Name = "cmb食事_副食"
        Me.cmb食事_副食.Size = New System.Drawing.Size(200, 20)
        Me.cmb食事_副食.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl食事_汁物.Location = New System.Drawing.Point(12, 182)
        Me.lbl食事_汁物.Name = "lbl食事_汁物"
        Me.lbl食事_汁物.Size = New System.Drawing.Size(86, 18)
        Me.lbl食事_汁物.Text = "汁物"
        Me.cmb食事_汁物.Location = New System.Drawing.Point(100, 180)
        Me.cmb食事_汁物.Name = "cmb食事_汁物"
        Me.cmb食事_汁物.Size = New System.Drawing.Size(200, 20)
        Me.cmb食事_汁物.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl食事_お茶類.Location = New System.Drawing.Point(12, 210)
        Me.lbl食事_お茶類.Name = "lbl食事_お茶類"
        Me.lbl食事_お茶類.Size = New System.Drawing.Size(86, 18)
        Me.lbl食事_お茶類.Text = "お茶類"
        Me.cmb食事_お茶類.Location = New System.Drawing.Point(100, 208)
        Me.cmb食事_お茶類.Name = "cmb食事_お茶類"
        Me.cmb食事_お茶類.Size = New System.Drawing.Size(200, 20)
        Me.cmb食事_お茶類.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblおやつ_おやつ.Location = New System.Drawing.Point(12, 238)
        Me.lblおやつ_おやつ.Name = "lblおやつ_おやつ"
        Me.lblおやつ_おやつ.Size = New System.Drawing.Size(86, 18)
        Me.lblおやつ_おやつ.Text = "おやつ"
        Me.txtおやつ_おやつ.Location = New System.Drawing.Point(100, 236)
        Me.txtおやつ_おやつ.Name = "txtおやつ_おやつ"
        Me.txtおやつ_おやつ.Size = New System.Drawing.Size(200, 19)
        Me.lblおやつ_飲み物.Location = New System.Drawing.Point(12, 266)
        Me.lblおやつ_飲み物.Name = "lblおやつ_飲み物"
        Me.lblおやつ_飲み物.Size = New System.Drawing.Size(86, 18)
        Me.lblおやつ_飲み物.Text = "飲み物"
        Me.txtおやつ_飲み物.Location = New System.Drawing.Point(100, 264)
        Me.txtおやつ_飲み物.Name = "txtおやつ_飲み物"
        Me.txtおやつ_飲み物.Size = New System.Drawing.Size(200, 19)
        Me.lblその他水分摂取_水分.Location = New System.Drawing.Point(12, 294)
        Me.lblその他水分摂取_水分.Name = "lblその他水分摂取_水分"
        Me.lblその他水分摂取_水分.Size = New System.Drawing.Size(86, 18)
        Me.lblその他水分摂取_水分.Text = "水分"
        Me.txtその他水分摂取_水分.Location = New System.Drawing.Point(100, 292)
        Me.txtその他水分摂取_水分.Name = "txtその他水分摂取_水分"
        Me.txtその他水分摂取_水分.Size = New System.Drawing.Size(200, 19)
        Me.lblその他水分摂取_内容.Location = New System.Drawing.Point(12, 322)
        Me.lblその他水分摂取_内容.Name = "lblその他水分摂取_内容"
        Me.lblその他水分摂取_内容.Size = New System.Drawing.Size(86, 18)
        Me.lblその他水分摂取_内容.Text = "水分の内容"
        Me.txtその他水分摂取_内容.Location = New System.Drawing.Point(100, 320)
        Me.txtその他水分摂取_内容.Name = "txtその他水分摂取_内容"
        Me.txtその他水分摂取_内容.Size = New System.Drawing.Size(200, 19)
        Me.lblメモ.Location = New System.Drawing.Point(12, 350)
        Me.lblメモ.Name = "lblメモ"
        Me.lblメモ.Size = New System.Drawing.Size(86, 18)
        Me.lblメモ.Text = "メモ"
        Me.txtメモ.Location = New System.Drawing.Point(100, 348)
        Me.txtメモ.Name = "txtメモ"
        Me.txtメモ.Size = New System.Drawing.Size(300, 60)
        Me.txtメモ.Multiline = True
        Me.btn削除.Location = New System.Drawing.Point(12, 424)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(70, 26)
        Me.btn削除.Text = "削除"
        Me.btn続けて課金を登録.Location = New System.Drawing.Point(88, 424)
        Me.btn続けて課金を登録.Name = "btn続けて課金を登録"
        Me.btn続けて課金を登録.Size = New System.Drawing.Size(130, 26)
        Me.btn続けて課金を登録.Text = "続けて課金を登録"
        Me.btnOK.Location = New System.Drawing.Point(240, 424)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(76, 26)
        Me.btnOK.Text = "OK"
        Me.btnキャンセル.Location = New System.Drawing.Point(322, 424)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(80, 26)
        Me.btnキャンセル.Text = "キャンセル"
        '
        'dケア記録_食事水分
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(416, 462)
        Me.Controls.Add(Me.lbl利用者)
        Me.Controls.Add(Me.lbl記録日時)
        Me.Controls.Add(Me.dtp記録日時)
        Me.Controls.Add(Me.lbl職員)
        Me.Controls.Add(Me.cmb職員)
        Me.Controls.Add(Me.lbl食事摂取_区分)
        Me.Controls.Add(Me.cmb食事摂取_区分)
        Me.Controls.Add(Me.lbl食事_主食)
        Me.Controls.Add(Me.cmb食事_主食)
        Me.Controls.Add(Me.lbl食事_副食)
        Me.Controls.Add(Me.cmb食事_副食)
        Me.Controls.Add(Me.lbl食事_汁物)
        Me.Controls.Add(Me.cmb食事_汁物)
        Me.Controls.Add(Me.lbl食事_お茶類)
        Me.Controls.Add(Me.cmb食事_お茶類)
        Me.Controls.Add(Me.lblおやつ_おやつ)
        Me.Controls.Add(Me.txtおやつ_おやつ)
        Me.Controls.Add(Me.lblおやつ_飲み物)
        Me.Controls.Add(Me.txtおやつ_飲み物)
        Me.Controls.Add(Me.lblその他水分摂取_水分)
        Me.Controls.Add(Me.txtその他水分摂取_水分)
        Me.Controls.Add(Me.lblその他水分摂取_内容)
        Me.Controls.Add(Me.txtその他水分摂取_内容)
        Me.Controls.Add(Me.lblメモ)
        Me.Controls.Add(Me.txtメモ)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn続けて課金を登録)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dケア記録_食事水分"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "食事水分記録"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents dtp記録日時 As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents cmb職員 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl食事摂取_区分 As System.Windows.Forms.Label
    Friend WithEvents cmb食事摂取_区分 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl食事_主食 As System.Windows.Forms.Label
    Friend WithEvents cmb食事_主食 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl食事_副食 As System.Windows.Forms.Label
    Friend WithEvents cmb食事_副食 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl食事_汁物 As System.Windows.Forms.Label
    Friend WithEvents cmb食事_汁物 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl食事_お茶類 As System.Windows.Forms.Label
    Friend WithEvents cmb食事_お茶類 As System.Windows.Forms.ComboBox
    Friend WithEvents lblおやつ_おやつ As System.Windows.Forms.Label
    Friend WithEvents txtおやつ_おやつ As System.Windows.Forms.TextBox
    Friend WithEvents lblおやつ_飲み物 As System.Windows.Forms.Label
    Friend WithEvents txtおやつ_飲み物 As System.Windows.Forms.TextBox
    Friend WithEvents lblその他水分摂取_水分 As System.Windows.Forms.Label
    Friend WithEvents txtその他水分摂取_水分 As System.Windows.Forms.TextBox
    Friend WithEvents lblその他水分摂取_内容 As System.Windows.Forms.Label
    Friend WithEvents txtその他水分摂取_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lblメモ As System.Windows.Forms.Label
    Friend WithEvents txtメモ As System.Windows.Forms.TextBox
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn続けて課金を登録 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
End Class
