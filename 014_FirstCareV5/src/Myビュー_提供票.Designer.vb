<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myビュー_提供票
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
        Me.base提供票 = New System.Windows.Forms.Panel()
        Me.pic回数7 = New System.Windows.Forms.PictureBox()
        Me.pic日付7 = New System.Windows.Forms.PictureBox()
        Me.pic単位数7 = New System.Windows.Forms.PictureBox()
        Me.pic見出し7 = New System.Windows.Forms.PictureBox()
        Me.pic回数6 = New System.Windows.Forms.PictureBox()
        Me.pic日付6 = New System.Windows.Forms.PictureBox()
        Me.pic単位数6 = New System.Windows.Forms.PictureBox()
        Me.pic見出し6 = New System.Windows.Forms.PictureBox()
        Me.pic回数5 = New System.Windows.Forms.PictureBox()
        Me.pic日付5 = New System.Windows.Forms.PictureBox()
        Me.pic単位数5 = New System.Windows.Forms.PictureBox()
        Me.pic見出し5 = New System.Windows.Forms.PictureBox()
        Me.pic回数4 = New System.Windows.Forms.PictureBox()
        Me.pic日付4 = New System.Windows.Forms.PictureBox()
        Me.pic単位数4 = New System.Windows.Forms.PictureBox()
        Me.pic見出し4 = New System.Windows.Forms.PictureBox()
        Me.pic回数3 = New System.Windows.Forms.PictureBox()
        Me.pic日付3 = New System.Windows.Forms.PictureBox()
        Me.pic単位数3 = New System.Windows.Forms.PictureBox()
        Me.pic見出し3 = New System.Windows.Forms.PictureBox()
        Me.pic回数2 = New System.Windows.Forms.PictureBox()
        Me.pic日付2 = New System.Windows.Forms.PictureBox()
        Me.pic単位数2 = New System.Windows.Forms.PictureBox()
        Me.pic見出し2 = New System.Windows.Forms.PictureBox()
        Me.pic回数1 = New System.Windows.Forms.PictureBox()
        Me.pic日付1 = New System.Windows.Forms.PictureBox()
        Me.pic単位数1 = New System.Windows.Forms.PictureBox()
        Me.pic見出し1 = New System.Windows.Forms.PictureBox()
        Me.scrl提供票 = New System.Windows.Forms.VScrollBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.スケジュールを削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.base提供票.SuspendLayout()
        CType(Me.pic回数7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic回数6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic回数5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic回数4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic回数3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic回数2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic回数1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic日付1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic単位数1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic見出し1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'base提供票
        '
        Me.base提供票.Controls.Add(Me.pic回数7)
        Me.base提供票.Controls.Add(Me.pic日付7)
        Me.base提供票.Controls.Add(Me.pic単位数7)
        Me.base提供票.Controls.Add(Me.pic見出し7)
        Me.base提供票.Controls.Add(Me.pic回数6)
        Me.base提供票.Controls.Add(Me.pic日付6)
        Me.base提供票.Controls.Add(Me.pic単位数6)
        Me.base提供票.Controls.Add(Me.pic見出し6)
        Me.base提供票.Controls.Add(Me.pic回数5)
        Me.base提供票.Controls.Add(Me.pic日付5)
        Me.base提供票.Controls.Add(Me.pic単位数5)
        Me.base提供票.Controls.Add(Me.pic見出し5)
        Me.base提供票.Controls.Add(Me.pic回数4)
        Me.base提供票.Controls.Add(Me.pic日付4)
        Me.base提供票.Controls.Add(Me.pic単位数4)
        Me.base提供票.Controls.Add(Me.pic見出し4)
        Me.base提供票.Controls.Add(Me.pic回数3)
        Me.base提供票.Controls.Add(Me.pic日付3)
        Me.base提供票.Controls.Add(Me.pic単位数3)
        Me.base提供票.Controls.Add(Me.pic見出し3)
        Me.base提供票.Controls.Add(Me.pic回数2)
        Me.base提供票.Controls.Add(Me.pic日付2)
        Me.base提供票.Controls.Add(Me.pic単位数2)
        Me.base提供票.Controls.Add(Me.pic見出し2)
        Me.base提供票.Controls.Add(Me.pic回数1)
        Me.base提供票.Controls.Add(Me.pic日付1)
        Me.base提供票.Controls.Add(Me.pic単位数1)
        Me.base提供票.Controls.Add(Me.pic見出し1)
        Me.base提供票.Controls.Add(Me.scrl提供票)
        Me.base提供票.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base提供票.Location = New System.Drawing.Point(0, 0)
        Me.base提供票.Name = "base提供票"
        Me.base提供票.Size = New System.Drawing.Size(930, 290)
        Me.base提供票.TabIndex = 0
        '
        'pic回数7
        '
        Me.pic回数7.Location = New System.Drawing.Point(885, 221)
        Me.pic回数7.Name = "pic回数7"
        Me.pic回数7.Size = New System.Drawing.Size(29, 38)
        Me.pic回数7.TabIndex = 28
        Me.pic回数7.TabStop = False
        '
        'pic日付7
        '
        Me.pic日付7.Location = New System.Drawing.Point(229, 221)
        Me.pic日付7.Name = "pic日付7"
        Me.pic日付7.Size = New System.Drawing.Size(656, 38)
        Me.pic日付7.TabIndex = 27
        Me.pic日付7.TabStop = False
        '
        'pic単位数7
        '
        Me.pic単位数7.Location = New System.Drawing.Point(167, 221)
        Me.pic単位数7.Name = "pic単位数7"
        Me.pic単位数7.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数7.TabIndex = 26
        Me.pic単位数7.TabStop = False
        '
        'pic見出し7
        '
        Me.pic見出し7.Location = New System.Drawing.Point(0, 221)
        Me.pic見出し7.Name = "pic見出し7"
        Me.pic見出し7.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し7.TabIndex = 25
        Me.pic見出し7.TabStop = False
        '
        'pic回数6
        '
        Me.pic回数6.Location = New System.Drawing.Point(885, 184)
        Me.pic回数6.Name = "pic回数6"
        Me.pic回数6.Size = New System.Drawing.Size(29, 38)
        Me.pic回数6.TabIndex = 24
        Me.pic回数6.TabStop = False
        '
        'pic日付6
        '
        Me.pic日付6.Location = New System.Drawing.Point(229, 184)
        Me.pic日付6.Name = "pic日付6"
        Me.pic日付6.Size = New System.Drawing.Size(656, 38)
        Me.pic日付6.TabIndex = 23
        Me.pic日付6.TabStop = False
        '
        'pic単位数6
        '
        Me.pic単位数6.Location = New System.Drawing.Point(167, 184)
        Me.pic単位数6.Name = "pic単位数6"
        Me.pic単位数6.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数6.TabIndex = 22
        Me.pic単位数6.TabStop = False
        '
        'pic見出し6
        '
        Me.pic見出し6.Location = New System.Drawing.Point(0, 184)
        Me.pic見出し6.Name = "pic見出し6"
        Me.pic見出し6.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し6.TabIndex = 21
        Me.pic見出し6.TabStop = False
        '
        'pic回数5
        '
        Me.pic回数5.Location = New System.Drawing.Point(885, 147)
        Me.pic回数5.Name = "pic回数5"
        Me.pic回数5.Size = New System.Drawing.Size(29, 38)
        Me.pic回数5.TabIndex = 20
        Me.pic回数5.TabStop = False
        '
        'pic日付5
        '
        Me.pic日付5.Location = New System.Drawing.Point(229, 147)
        Me.pic日付5.Name = "pic日付5"
        Me.pic日付5.Size = New System.Drawing.Size(656, 38)
        Me.pic日付5.TabIndex = 19
        Me.pic日付5.TabStop = False
        '
        'pic単位数5
        '
        Me.pic単位数5.Location = New System.Drawing.Point(167, 147)
        Me.pic単位数5.Name = "pic単位数5"
        Me.pic単位数5.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数5.TabIndex = 18
        Me.pic単位数5.TabStop = False
        '
        'pic見出し5
        '
        Me.pic見出し5.Location = New System.Drawing.Point(0, 147)
        Me.pic見出し5.Name = "pic見出し5"
        Me.pic見出し5.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し5.TabIndex = 17
        Me.pic見出し5.TabStop = False
        '
        'pic回数4
        '
        Me.pic回数4.Location = New System.Drawing.Point(885, 110)
        Me.pic回数4.Name = "pic回数4"
        Me.pic回数4.Size = New System.Drawing.Size(29, 38)
        Me.pic回数4.TabIndex = 16
        Me.pic回数4.TabStop = False
        '
        'pic日付4
        '
        Me.pic日付4.Location = New System.Drawing.Point(229, 110)
        Me.pic日付4.Name = "pic日付4"
        Me.pic日付4.Size = New System.Drawing.Size(656, 38)
        Me.pic日付4.TabIndex = 15
        Me.pic日付4.TabStop = False
        '
        'pic単位数4
        '
        Me.pic単位数4.Location = New System.Drawing.Point(167, 110)
        Me.pic単位数4.Name = "pic単位数4"
        Me.pic単位数4.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数4.TabIndex = 14
        Me.pic単位数4.TabStop = False
        '
        'pic見出し4
        '
        Me.pic見出し4.Location = New System.Drawing.Point(0, 110)
        Me.pic見出し4.Name = "pic見出し4"
        Me.pic見出し4.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し4.TabIndex = 13
        Me.pic見出し4.TabStop = False
        '
        'pic回数3
        '
        Me.pic回数3.Location = New System.Drawing.Point(885, 73)
        Me.pic回数3.Name = "pic回数3"
        Me.pic回数3.Size = New System.Drawing.Size(29, 38)
        Me.pic回数3.TabIndex = 12
        Me.pic回数3.TabStop = False
        '
        'pic日付3
        '
        Me.pic日付3.Location = New System.Drawing.Point(229, 73)
        Me.pic日付3.Name = "pic日付3"
        Me.pic日付3.Size = New System.Drawing.Size(656, 38)
        Me.pic日付3.TabIndex = 11
        Me.pic日付3.TabStop = False
        '
        'pic単位数3
        '
        Me.pic単位数3.Location = New System.Drawing.Point(167, 73)
        Me.pic単位数3.Name = "pic単位数3"
        Me.pic単位数3.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数3.TabIndex = 10
        Me.pic単位数3.TabStop = False
        '
        'pic見出し3
        '
        Me.pic見出し3.Location = New System.Drawing.Point(0, 73)
        Me.pic見出し3.Name = "pic見出し3"
        Me.pic見出し3.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し3.TabIndex = 9
        Me.pic見出し3.TabStop = False
        '
        'pic回数2
        '
        Me.pic回数2.Location = New System.Drawing.Point(885, 38)
        Me.pic回数2.Name = "pic回数2"
        Me.pic回数2.Size = New System.Drawing.Size(29, 38)
        Me.pic回数2.TabIndex = 8
        Me.pic回数2.TabStop = False
        '
        'pic日付2
        '
        Me.pic日付2.Location = New System.Drawing.Point(229, 38)
        Me.pic日付2.Name = "pic日付2"
        Me.pic日付2.Size = New System.Drawing.Size(656, 38)
        Me.pic日付2.TabIndex = 7
        Me.pic日付2.TabStop = False
        '
        'pic単位数2
        '
        Me.pic単位数2.Location = New System.Drawing.Point(167, 38)
        Me.pic単位数2.Name = "pic単位数2"
        Me.pic単位数2.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数2.TabIndex = 6
        Me.pic単位数2.TabStop = False
        '
        'pic見出し2
        '
        Me.pic見出し2.Location = New System.Drawing.Point(0, 38)
        Me.pic見出し2.Name = "pic見出し2"
        Me.pic見出し2.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し2.TabIndex = 5
        Me.pic見出し2.TabStop = False
        '
        'pic回数1
        '
        Me.pic回数1.Location = New System.Drawing.Point(884, 0)
        Me.pic回数1.Name = "pic回数1"
        Me.pic回数1.Size = New System.Drawing.Size(29, 38)
        Me.pic回数1.TabIndex = 4
        Me.pic回数1.TabStop = False
        '
        'pic日付1
        '
        Me.pic日付1.Location = New System.Drawing.Point(229, 0)
        Me.pic日付1.Name = "pic日付1"
        Me.pic日付1.Size = New System.Drawing.Size(656, 38)
        Me.pic日付1.TabIndex = 3
        Me.pic日付1.TabStop = False
        '
        'pic単位数1
        '
        Me.pic単位数1.Location = New System.Drawing.Point(167, 0)
        Me.pic単位数1.Name = "pic単位数1"
        Me.pic単位数1.Size = New System.Drawing.Size(62, 38)
        Me.pic単位数1.TabIndex = 2
        Me.pic単位数1.TabStop = False
        '
        'pic見出し1
        '
        Me.pic見出し1.Location = New System.Drawing.Point(0, 0)
        Me.pic見出し1.Name = "pic見出し1"
        Me.pic見出し1.Size = New System.Drawing.Size(167, 38)
        Me.pic見出し1.TabIndex = 1
        Me.pic見出し1.TabStop = False
        '
        'scrl提供票
        '
        Me.scrl提供票.Dock = System.Windows.Forms.DockStyle.Right
        Me.scrl提供票.Location = New System.Drawing.Point(914, 0)
        Me.scrl提供票.Name = "scrl提供票"
        Me.scrl提供票.Size = New System.Drawing.Size(16, 290)
        Me.scrl提供票.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.スケジュールを削除ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(185, 26)
        '
        'スケジュールを削除ToolStripMenuItem
        '
        Me.スケジュールを削除ToolStripMenuItem.Name = "スケジュールを削除ToolStripMenuItem"
        Me.スケジュールを削除ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.スケジュールを削除ToolStripMenuItem.Text = "スケジュールを削除"
        '
        'Myビュー_提供票
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.base提供票)
        Me.Name = "Myビュー_提供票"
        Me.Size = New System.Drawing.Size(930, 290)
        Me.base提供票.ResumeLayout(False)
        CType(Me.pic回数7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic回数6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic回数5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic回数4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic回数3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic回数2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic回数1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic日付1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic単位数1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic見出し1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents base提供票 As System.Windows.Forms.Panel
    Friend WithEvents pic単位数1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し1 As System.Windows.Forms.PictureBox
    Friend WithEvents scrl提供票 As System.Windows.Forms.VScrollBar
    Friend WithEvents pic回数1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic回数7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic単位数7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic回数6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic単位数6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic回数5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic単位数5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic回数4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic単位数4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic回数3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic単位数3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic回数2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic日付2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic単位数2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic見出し2 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents スケジュールを削除ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
