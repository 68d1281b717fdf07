<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myビュー_施設利用管理_対象日の部屋別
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
        Me.components = New System.ComponentModel.Container()
        Me.picゲージ = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picスケジュール1 = New System.Windows.Forms.PictureBox()
        Me.pic見出し1 = New System.Windows.Forms.PictureBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        CType(Me.picゲージ,System.ComponentModel.ISupportInitialize).BeginInit
        Me.Panel1.SuspendLayout
        CType(Me.picスケジュール1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pic見出し1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'picゲージ
        '
        Me.picゲージ.BackColor = System.Drawing.Color.FromArgb(CType(CType(215,Byte),Integer), CType(CType(215,Byte),Integer), CType(CType(215,Byte),Integer))
        Me.picゲージ.Location = New System.Drawing.Point(0, 0)
        Me.picゲージ.Name = "picゲージ"
        Me.picゲージ.Size = New System.Drawing.Size(700, 19)
        Me.picゲージ.TabIndex = 2
        Me.picゲージ.TabStop = false
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.picスケジュール1)
        Me.Panel1.Controls.Add(Me.pic見出し1)
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Location = New System.Drawing.Point(0, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 401)
        Me.Panel1.TabIndex = 3
        '
        'picスケジュール1
        '
        Me.picスケジュール1.Location = New System.Drawing.Point(145, 2)
        Me.picスケジュール1.Name = "picスケジュール1"
        Me.picスケジュール1.Size = New System.Drawing.Size(531, 396)
        Me.picスケジュール1.TabIndex = 12
        Me.picスケジュール1.TabStop = false
        '
        'pic見出し1
        '
        Me.pic見出し1.Location = New System.Drawing.Point(1, 2)
        Me.pic見出し1.Name = "pic見出し1"
        Me.pic見出し1.Size = New System.Drawing.Size(144, 396)
        Me.pic見出し1.TabIndex = 11
        Me.pic見出し1.TabStop = false
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(679, 2)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(18, 396)
        Me.VScrollBar1.TabIndex = 10
        '
        'Myビュー_施設利用管理_対象日の部屋別
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picゲージ)
        Me.Name = "Myビュー_施設利用管理_対象日の部屋別"
        Me.Size = New System.Drawing.Size(700, 417)
        CType(Me.picゲージ,System.ComponentModel.ISupportInitialize).EndInit
        Me.Panel1.ResumeLayout(false)
        CType(Me.picスケジュール1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pic見出し1,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents picゲージ As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picスケジュール1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し1 As System.Windows.Forms.PictureBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
