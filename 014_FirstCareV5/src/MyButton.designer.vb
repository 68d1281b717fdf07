<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyButton
        Inherits System.Windows.Forms.UserControl

        'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
                If disposing AndAlso components IsNot Nothing Then
                        components.Dispose()
                End If
                MyBase.Dispose(disposing)
        End Sub

        'Windows フォーム デザイナーで必要です。
        Private components As System.ComponentModel.IContainer

        'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        'Windows フォーム デザイナーを使用して変更できます。  
        'コード エディターを使って変更しないでください。
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
                Me.components = New System.ComponentModel.Container()
                Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
                Me.PictureBox1 = New System.Windows.Forms.PictureBox()
                CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
                Me.SuspendLayout()
                '
                'ToolTip1
                '
                Me.ToolTip1.AutomaticDelay = 0
                Me.ToolTip1.AutoPopDelay = 50000000
                Me.ToolTip1.InitialDelay = 0
                Me.ToolTip1.IsBalloon = True
                Me.ToolTip1.ReshowDelay = 0
                Me.ToolTip1.ShowAlways = True
                '
                'PictureBox1
                '
                Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
                Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
                Me.PictureBox1.Name = "PictureBox1"
                Me.PictureBox1.Size = New System.Drawing.Size(150, 150)
                Me.PictureBox1.TabIndex = 0
                Me.PictureBox1.TabStop = False
                '
                'MyButton
                '
                Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
                Me.Controls.Add(Me.PictureBox1)
                Me.Name = "MyButton"
                CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
                Me.ResumeLayout(False)

        End Sub
        Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
        Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
