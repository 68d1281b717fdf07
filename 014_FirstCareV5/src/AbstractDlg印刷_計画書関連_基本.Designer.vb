<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AbstractDlg印刷_計画書関連_基本
    Inherits AbstractDlg印刷_ダイアログ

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
        Me.gb利用者 = New System.Windows.Forms.GroupBox()
        Me.lbl利用者 = New System.Windows.Forms.Label()
        Me.gb個人情報保護用印刷 = New System.Windows.Forms.GroupBox()
        Me.rb個人情報保護用_なし = New System.Windows.Forms.RadioButton()
        Me.rb個人情報保護用_塗り潰し = New System.Windows.Forms.RadioButton()
        Me.rb個人情報保護用_虫食い = New System.Windows.Forms.RadioButton()
        Me.gb利用者.SuspendLayout()
        Me.gb個人情報保護用印刷.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb利用者
        '
        Me.gb利用者.Controls.Add(Me.lbl利用者)
        Me.gb利用者.Location = New System.Drawing.Point(15, 12)
        Me.gb利用者.Name = "gb利用者"
        Me.gb利用者.Size = New System.Drawing.Size(393, 45)
        Me.gb利用者.TabIndex = 258
        Me.gb利用者.TabStop = False
        Me.gb利用者.Text = "利用者"
        '
        'lbl利用者
        '
        Me.lbl利用者.AutoSize = True
        Me.lbl利用者.Location = New System.Drawing.Point(10, 20)
        Me.lbl利用者.Name = "lbl利用者"
        Me.lbl利用者.Size = New System.Drawing.Size(0, 12)
        Me.lbl利用者.TabIndex = 0
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Controls.Add(Me.rb個人情報保護用_なし)
        Me.gb個人情報保護用印刷.Controls.Add(Me.rb個人情報保護用_塗り潰し)
        Me.gb個人情報保護用印刷.Controls.Add(Me.rb個人情報保護用_虫食い)
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(15, 90)
        Me.gb個人情報保護用印刷.Name = "gb個人情報保護用印刷"
        Me.gb個人情報保護用印刷.Size = New System.Drawing.Size(393, 45)
        Me.gb個人情報保護用印刷.TabIndex = 259
        Me.gb個人情報保護用印刷.TabStop = False
        Me.gb個人情報保護用印刷.Text = "個人情報保護用印刷（利用者氏名）"
        '
        'rb個人情報保護用_虫食い
        '
        Me.rb個人情報保護用_虫食い.AutoSize = True
        Me.rb個人情報保護用_虫食い.Location = New System.Drawing.Point(10, 19)
        Me.rb個人情報保護用_虫食い.Name = "rb個人情報保護用_虫食い"
        Me.rb個人情報保護用_虫食い.TabIndex = 0
        Me.rb個人情報保護用_虫食い.Text = "虫食い"
        Me.rb個人情報保護用_虫食い.UseVisualStyleBackColor = True
        '
        'rb個人情報保護用_塗り潰し
        '
        Me.rb個人情報保護用_塗り潰し.AutoSize = True
        Me.rb個人情報保護用_塗り潰し.Location = New System.Drawing.Point(110, 19)
        Me.rb個人情報保護用_塗り潰し.Name = "rb個人情報保護用_塗り潰し"
        Me.rb個人情報保護用_塗り潰し.TabIndex = 1
        Me.rb個人情報保護用_塗り潰し.Text = "塗り潰し"
        Me.rb個人情報保護用_塗り潰し.UseVisualStyleBackColor = True
        '
        'rb個人情報保護用_なし
        '
        Me.rb個人情報保護用_なし.AutoSize = True
        Me.rb個人情報保護用_なし.Checked = True
        Me.rb個人情報保護用_なし.Location = New System.Drawing.Point(210, 19)
        Me.rb個人情報保護用_なし.Name = "rb個人情報保護用_なし"
        Me.rb個人情報保護用_なし.TabIndex = 2
        Me.rb個人情報保護用_なし.TabStop = True
        Me.rb個人情報保護用_なし.Text = "なし"
        Me.rb個人情報保護用_なし.UseVisualStyleBackColor = True
        '
        'AbstractDlg印刷_計画書関連_基本
        '
        Me.ClientSize = New System.Drawing.Size(423, 212)
        Me.Controls.Add(Me.gb利用者)
        Me.Controls.Add(Me.gb個人情報保護用印刷)
        Me.Name = "AbstractDlg印刷_計画書関連_基本"
        Me.gb利用者.ResumeLayout(False)
        Me.gb利用者.PerformLayout()
        Me.gb個人情報保護用印刷.ResumeLayout(False)
        Me.gb個人情報保護用印刷.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Protected Friend WithEvents gb利用者 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents lbl利用者 As System.Windows.Forms.Label
    Protected Friend WithEvents gb個人情報保護用印刷 As System.Windows.Forms.GroupBox
    Protected Friend WithEvents rb個人情報保護用_虫食い As System.Windows.Forms.RadioButton
    Protected Friend WithEvents rb個人情報保護用_塗り潰し As System.Windows.Forms.RadioButton
    Protected Friend WithEvents rb個人情報保護用_なし As System.Windows.Forms.RadioButton
End Class
