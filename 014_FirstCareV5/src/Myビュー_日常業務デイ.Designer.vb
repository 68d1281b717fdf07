<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myビュー_日常業務デイ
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pic時間軸 = New System.Windows.Forms.PictureBox()
        Me.picスケジュール1 = New System.Windows.Forms.PictureBox()
        Me.pic氏名1 = New System.Windows.Forms.PictureBox()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.picゲージ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.pic時間軸, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picスケジュール1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic氏名1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picゲージ
        '
        Me.picゲージ.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.picゲージ.Dock = System.Windows.Forms.DockStyle.Top
        Me.picゲージ.Location = New System.Drawing.Point(0, 0)
        Me.picゲージ.Name = "picゲージ"
        Me.picゲージ.Size = New System.Drawing.Size(788, 19)
        Me.picゲージ.TabIndex = 2
        Me.picゲージ.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.Panel1.Controls.Add(Me.pic時間軸)
        Me.Panel1.Controls.Add(Me.picスケジュール1)
        Me.Panel1.Controls.Add(Me.pic氏名1)
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 460)
        Me.Panel1.TabIndex = 3
        '
        'pic時間軸
        '
        Me.pic時間軸.Location = New System.Drawing.Point(742, 0)
        Me.pic時間軸.Name = "pic時間軸"
        Me.pic時間軸.Size = New System.Drawing.Size(3, 459)
        Me.pic時間軸.TabIndex = 6
        Me.pic時間軸.TabStop = False
        Me.pic時間軸.Visible = False
        '
        'picスケジュール1
        '
        Me.picスケジュール1.Location = New System.Drawing.Point(97, 0)
        Me.picスケジュール1.Name = "picスケジュール1"
        Me.picスケジュール1.Size = New System.Drawing.Size(672, 459)
        Me.picスケジュール1.TabIndex = 5
        Me.picスケジュール1.TabStop = False
        '
        'pic氏名1
        '
        Me.pic氏名1.Location = New System.Drawing.Point(4, 0)
        Me.pic氏名1.Name = "pic氏名1"
        Me.pic氏名1.Size = New System.Drawing.Size(89, 459)
        Me.pic氏名1.TabIndex = 4
        Me.pic氏名1.TabStop = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Dock = System.Windows.Forms.DockStyle.Right
        Me.VScrollBar1.Location = New System.Drawing.Point(770, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(18, 460)
        Me.VScrollBar1.TabIndex = 3
        '
        'Myビュー_日常業務デイ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picゲージ)
        Me.Name = "Myビュー_日常業務デイ"
        Me.Size = New System.Drawing.Size(788, 479)
        CType(Me.picゲージ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.pic時間軸, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picスケジュール1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic氏名1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents picゲージ As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents picスケジュール1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic氏名1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pic時間軸 As System.Windows.Forms.PictureBox

End Class
