<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg療養費明細書_疾病コード選択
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
        Me.components = New System.ComponentModel.Container()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Add_Button = New System.Windows.Forms.Button()
        Me.OK_Update_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.zBase見出し = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lst別表7 = New System.Windows.Forms.ListBox()
        Me.lst別表8 = New System.Windows.Forms.ListBox()
        Me.lst他 = New System.Windows.Forms.ListBox()
        Me.rdo別表8 = New System.Windows.Forms.RadioButton()
        Me.rdo他 = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rdo別表7 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.zBase見出し.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Add_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Update_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(443, 341)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(219, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Add_Button
        '
        Me.OK_Add_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Add_Button.Location = New System.Drawing.Point(76, 3)
        Me.OK_Add_Button.Name = "OK_Add_Button"
        Me.OK_Add_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Add_Button.TabIndex = 2
        Me.OK_Add_Button.Text = "追加"
        '
        'OK_Update_Button
        '
        Me.OK_Update_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Update_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Update_Button.Name = "OK_Update_Button"
        Me.OK_Update_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Update_Button.TabIndex = 0
        Me.OK_Update_Button.Text = "上書き"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(149, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(0, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 12)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = " コード　　疾病名"
        '
        'zBase見出し
        '
        Me.zBase見出し.BackColor = System.Drawing.SystemColors.Control
        Me.zBase見出し.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zBase見出し.Controls.Add(Me.Label6)
        Me.zBase見出し.Location = New System.Drawing.Point(12, 45)
        Me.zBase見出し.Name = "zBase見出し"
        Me.zBase見出し.Size = New System.Drawing.Size(650, 23)
        Me.zBase見出し.TabIndex = 26
        '
        'lst別表7
        '
        Me.lst別表7.BackColor = System.Drawing.Color.White
        Me.lst別表7.FormattingEnabled = True
        Me.lst別表7.ItemHeight = 12
        Me.lst別表7.Location = New System.Drawing.Point(12, 66)
        Me.lst別表7.Name = "lst別表7"
        Me.lst別表7.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst別表7.Size = New System.Drawing.Size(650, 268)
        Me.lst別表7.TabIndex = 27
        '
        'lst別表8
        '
        Me.lst別表8.BackColor = System.Drawing.Color.White
        Me.lst別表8.FormattingEnabled = True
        Me.lst別表8.ItemHeight = 12
        Me.lst別表8.Location = New System.Drawing.Point(12, 66)
        Me.lst別表8.Name = "lst別表8"
        Me.lst別表8.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst別表8.Size = New System.Drawing.Size(650, 268)
        Me.lst別表8.TabIndex = 28
        '
        'lst他
        '
        Me.lst他.BackColor = System.Drawing.Color.White
        Me.lst他.FormattingEnabled = True
        Me.lst他.ItemHeight = 12
        Me.lst他.Location = New System.Drawing.Point(12, 66)
        Me.lst他.Name = "lst他"
        Me.lst他.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lst他.Size = New System.Drawing.Size(650, 268)
        Me.lst他.TabIndex = 29
        '
        'rdo別表8
        '
        Me.rdo別表8.AutoSize = True
        Me.rdo別表8.Location = New System.Drawing.Point(272, 17)
        Me.rdo別表8.Name = "rdo別表8"
        Me.rdo別表8.Size = New System.Drawing.Size(53, 16)
        Me.rdo別表8.TabIndex = 30
        Me.rdo別表8.TabStop = True
        Me.rdo別表8.Tag = ""
        Me.rdo別表8.Text = "別表8"
        Me.rdo別表8.UseVisualStyleBackColor = True
        '
        'rdo他
        '
        Me.rdo他.AutoSize = True
        Me.rdo他.Location = New System.Drawing.Point(339, 17)
        Me.rdo他.Name = "rdo他"
        Me.rdo他.Size = New System.Drawing.Size(35, 16)
        Me.rdo他.TabIndex = 33
        Me.rdo他.TabStop = True
        Me.rdo他.Text = "他"
        Me.rdo他.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(14, 18)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(185, 12)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "基準告示第２の１に規定する疾病等："
        '
        'rdo別表7
        '
        Me.rdo別表7.AutoSize = True
        Me.rdo別表7.Location = New System.Drawing.Point(205, 17)
        Me.rdo別表7.Name = "rdo別表7"
        Me.rdo別表7.Size = New System.Drawing.Size(53, 16)
        Me.rdo別表7.TabIndex = 31
        Me.rdo別表7.Tag = ""
        Me.rdo別表7.Text = "別表7"
        Me.rdo別表7.UseVisualStyleBackColor = True
        '
        'dlg療養費明細書_疾病コード選択
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(676, 380)
        Me.Controls.Add(Me.rdo別表8)
        Me.Controls.Add(Me.rdo他)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.rdo別表7)
        Me.Controls.Add(Me.lst他)
        Me.Controls.Add(Me.lst別表8)
        Me.Controls.Add(Me.lst別表7)
        Me.Controls.Add(Me.zBase見出し)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg療養費明細書_疾病コード選択"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "疾病コード一覧"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.zBase見出し.ResumeLayout(False)
        Me.zBase見出し.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Update_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents zBase見出し As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents OK_Add_Button As System.Windows.Forms.Button
    Friend WithEvents lst別表7 As System.Windows.Forms.ListBox
    Friend WithEvents lst別表8 As System.Windows.Forms.ListBox
    Friend WithEvents lst他 As System.Windows.Forms.ListBox
    Protected WithEvents rdo別表8 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo他 As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Protected WithEvents rdo別表7 As System.Windows.Forms.RadioButton

End Class
