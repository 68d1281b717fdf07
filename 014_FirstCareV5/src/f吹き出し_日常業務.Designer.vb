' The plainest form of f吹き出し_日常業務: the controls c日常業務吹き出し_報告と連絡.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_日常業務
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk注意事項にも反映 = New System.Windows.Forms.CheckBox()
        Me.chk経過記録にも反映 = New System.Windows.Forms.CheckBox()
        Me.cmbMyサービス種別 = New FirstCareV5.Myサービス種別ComboBox()
        Me.date登録日 = New FirstCareV5.MyDate()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl姓名 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.time登録時間 = New FirstCareV5.MyTime()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 8)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(150, 22)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(166, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(324, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(482, 8)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk注意事項にも反映
        '
        Me.chk注意事項にも反映.Location = New System.Drawing.Point(640, 8)
        Me.chk注意事項にも反映.Name = "chk注意事項にも反映"
        Me.chk注意事項にも反映.Size = New System.Drawing.Size(200, 22)
        Me.chk注意事項にも反映.Text = "注意事項にも反映"
        '
        'chk経過記録にも反映
        '
        Me.chk経過記録にも反映.Location = New System.Drawing.Point(8, 42)
        Me.chk経過記録にも反映.Name = "chk経過記録にも反映"
        Me.chk経過記録にも反映.Size = New System.Drawing.Size(200, 22)
        Me.chk経過記録にも反映.Text = "経過記録にも反映"
        '
        'cmbMyサービス種別
        '
        Me.cmbMyサービス種別.Location = New System.Drawing.Point(216, 42)
        Me.cmbMyサービス種別.Name = "cmbMyサービス種別"
        Me.cmbMyサービス種別.Size = New System.Drawing.Size(300, 120)
        '
        'date登録日
        '
        Me.date登録日.Location = New System.Drawing.Point(524, 42)
        Me.date登録日.Name = "date登録日"
        Me.date登録日.Size = New System.Drawing.Size(150, 22)
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(682, 42)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl姓名
        '
        Me.lbl姓名.Location = New System.Drawing.Point(840, 42)
        Me.lbl姓名.Name = "lbl姓名"
        Me.lbl姓名.Size = New System.Drawing.Size(150, 20)
        Me.lbl姓名.Text = "姓名"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(8, 168)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'time登録時間
        '
        Me.time登録時間.Location = New System.Drawing.Point(116, 168)
        Me.time登録時間.Name = "time登録時間"
        Me.time登録時間.Size = New System.Drawing.Size(100, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_日常業務
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 300)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk注意事項にも反映)
        Me.Controls.Add(Me.chk経過記録にも反映)
        Me.Controls.Add(Me.cmbMyサービス種別)
        Me.Controls.Add(Me.date登録日)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.lbl姓名)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.time登録時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_日常業務"
        Me.Text = "f吹き出し_日常業務"
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk注意事項にも反映 As System.Windows.Forms.CheckBox
    Friend WithEvents chk経過記録にも反映 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbMyサービス種別 As FirstCareV5.Myサービス種別ComboBox
    Friend WithEvents date登録日 As FirstCareV5.MyDate
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl姓名 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents time登録時間 As FirstCareV5.MyTime
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
