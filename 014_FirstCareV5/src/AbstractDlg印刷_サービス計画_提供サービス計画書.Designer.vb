<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_サービス計画_提供サービス計画書
    Inherits AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chk利用者状況 = New System.Windows.Forms.CheckBox()
        Me.gb介護予防 = New System.Windows.Forms.GroupBox()
        Me.chk介護予防 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk利用者状況)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(393, 60)
        Me.GroupBox1.TabIndex = 263
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "印刷する帳票"
        Me.Controls.Add(Me.GroupBox1)
        '
        'chk利用者状況
        '
        Me.chk利用者状況.Location = New System.Drawing.Point(10, 20)
        Me.chk利用者状況.Name = "chk利用者状況"
        Me.chk利用者状況.Size = New System.Drawing.Size(120, 16)
        Me.chk利用者状況.TabIndex = 0
        Me.chk利用者状況.AutoSize = True
        Me.chk利用者状況.Text = "利用者状況記録"
        Me.chk利用者状況.UseVisualStyleBackColor = True
        '
        'gb介護予防
        '
        Me.gb介護予防.Controls.Add(Me.chk介護予防)
        Me.gb介護予防.Location = New System.Drawing.Point(230, 270)
        Me.gb介護予防.Name = "gb介護予防"
        Me.gb介護予防.Size = New System.Drawing.Size(178, 48)
        Me.gb介護予防.TabIndex = 264
        Me.gb介護予防.TabStop = False
        Me.gb介護予防.Text = "題名"
        Me.Controls.Add(Me.gb介護予防)
        '
        'chk介護予防
        '
        Me.chk介護予防.Location = New System.Drawing.Point(10, 20)
        Me.chk介護予防.Name = "chk介護予防"
        Me.chk介護予防.Size = New System.Drawing.Size(160, 16)
        Me.chk介護予防.TabIndex = 0
        Me.chk介護予防.AutoSize = True
        Me.chk介護予防.Text = "題名に介護予防をつける"
        Me.chk介護予防.UseVisualStyleBackColor = True
        Me.ClientSize = New System.Drawing.Size(423, 458)
        Me.Name = "AbstractDlg印刷_サービス計画_提供サービス計画書"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents chk利用者状況 As System.Windows.Forms.CheckBox
    Protected Friend WithEvents gb介護予防 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents chk介護予防 As System.Windows.Forms.CheckBox
End Class
