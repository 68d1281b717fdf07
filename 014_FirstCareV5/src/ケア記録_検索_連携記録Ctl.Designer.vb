<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ケア記録_検索_連携記録Ctl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gb = New System.Windows.Forms.GroupBox()
        Me.lstシステム名 = New System.Windows.Forms.ListBox()
        Me.chk全て = New System.Windows.Forms.CheckBox()
        Me.lblシステム名 = New System.Windows.Forms.Label()
        Me.rb表示 = New System.Windows.Forms.RadioButton()
        Me.rb非表示 = New System.Windows.Forms.RadioButton()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.gb.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb
        '
        Me.gb.Controls.Add(Me.lstシステム名)
        Me.gb.Controls.Add(Me.chk全て)
        Me.gb.Controls.Add(Me.lblシステム名)
        Me.gb.Controls.Add(Me.rb表示)
        Me.gb.Controls.Add(Me.rb非表示)
        Me.gb.Controls.Add(Me.lbl名称)
        Me.gb.Location = New System.Drawing.Point(0, 0)
        Me.gb.Name = "gb"
        Me.gb.Size = New System.Drawing.Size(390, 119)
        Me.gb.TabIndex = 20
        Me.gb.TabStop = False
        '
        'lstシステム名
        '
        Me.lstシステム名.BackColor = System.Drawing.Color.White
        Me.lstシステム名.FormattingEnabled = True
        Me.lstシステム名.ItemHeight = 12
        Me.lstシステム名.Location = New System.Drawing.Point(123, 66)
        Me.lstシステム名.Name = "lstシステム名"
        Me.lstシステム名.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstシステム名.Size = New System.Drawing.Size(152, 40)
        Me.lstシステム名.TabIndex = 24
        '
        'chk全て
        '
        Me.chk全て.AutoSize = True
        Me.chk全て.Location = New System.Drawing.Point(184, 47)
        Me.chk全て.Name = "chk全て"
        Me.chk全て.Size = New System.Drawing.Size(53, 16)
        Me.chk全て.TabIndex = 23
        Me.chk全て.Text = "(全て)"
        Me.chk全て.UseVisualStyleBackColor = True
        '
        'lblシステム名
        '
        Me.lblシステム名.AutoSize = True
        Me.lblシステム名.Location = New System.Drawing.Point(121, 48)
        Me.lblシステム名.Name = "lblシステム名"
        Me.lblシステム名.Size = New System.Drawing.Size(55, 12)
        Me.lblシステム名.TabIndex = 25
        Me.lblシステム名.Text = "システム名"
        '
        'rb表示
        '
        Me.rb表示.AutoSize = True
        Me.rb表示.Checked = True
        Me.rb表示.Location = New System.Drawing.Point(104, 19)
        Me.rb表示.Name = "rb表示"
        Me.rb表示.Size = New System.Drawing.Size(47, 16)
        Me.rb表示.TabIndex = 21
        Me.rb表示.TabStop = True
        Me.rb表示.Text = "表示"
        Me.rb表示.UseVisualStyleBackColor = True
        '
        'rb非表示
        '
        Me.rb非表示.AutoSize = True
        Me.rb非表示.Location = New System.Drawing.Point(166, 19)
        Me.rb非表示.Name = "rb非表示"
        Me.rb非表示.Size = New System.Drawing.Size(59, 16)
        Me.rb非表示.TabIndex = 22
        Me.rb非表示.Text = "非表示"
        Me.rb非表示.UseVisualStyleBackColor = True
        '
        'lbl名称
        '
        Me.lbl名称.AutoSize = True
        Me.lbl名称.Location = New System.Drawing.Point(16, 21)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(53, 12)
        Me.lbl名称.TabIndex = 20
        Me.lbl名称.Text = "連携記録"
        '
        'ケア記録_検索_連携記録Ctl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.gb)
        Me.Name = "ケア記録_検索_連携記録Ctl"
        Me.Size = New System.Drawing.Size(400, 125)
        Me.gb.ResumeLayout(False)
        Me.gb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gb As System.Windows.Forms.GroupBox
    Friend WithEvents lstシステム名 As System.Windows.Forms.ListBox
    Friend WithEvents chk全て As System.Windows.Forms.CheckBox
    Friend WithEvents lblシステム名 As System.Windows.Forms.Label
    Friend WithEvents rb表示 As System.Windows.Forms.RadioButton
    Friend WithEvents rb非表示 As System.Windows.Forms.RadioButton
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
End Class
