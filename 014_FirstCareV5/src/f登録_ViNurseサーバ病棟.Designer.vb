<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_ViNurseサーバ病棟
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ucViNurse病棟 = New FirstCareV5.MyViNurse病棟()
        Me.My登録情報_その他情報PageButton1 = New FirstCareV5.My登録情報_その他情報PageButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = Global.FirstCareV5.My.Resources.Resources.背景_8_登録
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 767)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ucViNurse病棟
        '
        Me.ucViNurse病棟.IsUpdate = False
        Me.ucViNurse病棟.Location = New System.Drawing.Point(21, 108)
        Me.ucViNurse病棟.Name = "ucViNurse病棟"
        Me.ucViNurse病棟.Size = New System.Drawing.Size(960, 510)
        Me.ucViNurse病棟.TabIndex = 2
        '
        'My登録情報_その他情報PageButton1
        '
        Me.My登録情報_その他情報PageButton1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My登録情報_その他情報PageButton1.Location = New System.Drawing.Point(35, 38)
        Me.My登録情報_その他情報PageButton1.Name = "My登録情報_その他情報PageButton1"
        Me.My登録情報_その他情報PageButton1.Size = New System.Drawing.Size(934, 42)
        Me.My登録情報_その他情報PageButton1.TabIndex = 409
        '
        'f登録_ViNurseサーバ病棟
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 767)
        Me.Controls.Add(Me.My登録情報_その他情報PageButton1)
        Me.Controls.Add(Me.ucViNurse病棟)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f登録_ViNurseサーバ病棟"
        Me.Text = "f登録_ViNurseサーバ病棟"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ucViNurse病棟 As MyViNurse病棟
    Friend WithEvents My登録情報_その他情報PageButton1 As My登録情報_その他情報PageButton
End Class
