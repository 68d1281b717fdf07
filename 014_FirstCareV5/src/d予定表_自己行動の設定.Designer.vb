<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d予定表_自己行動の設定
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmbグループ指定 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radio非公開 = New System.Windows.Forms.RadioButton()
        Me.radio指定グループ限定 = New System.Windows.Forms.RadioButton()
        Me.radio公開する = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.radio赤色 = New System.Windows.Forms.RadioButton()
        Me.radio黒色 = New System.Windows.Forms.RadioButton()
        Me.radio青色 = New System.Windows.Forms.RadioButton()
        Me.radio緑色 = New System.Windows.Forms.RadioButton()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(381, 234)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Panel9)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(497, 187)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmbグループ指定)
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Location = New System.Drawing.Point(134, 99)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(330, 62)
        Me.Panel2.TabIndex = 586
        '
        'cmbグループ指定
        '
        Me.cmbグループ指定.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbグループ指定.FormattingEnabled = True
        Me.cmbグループ指定.Location = New System.Drawing.Point(81, 30)
        Me.cmbグループ指定.Name = "cmbグループ指定"
        Me.cmbグループ指定.Size = New System.Drawing.Size(233, 20)
        Me.cmbグループ指定.TabIndex = 583
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel1.Controls.Add(Me.radio非公開)
        Me.Panel1.Controls.Add(Me.radio指定グループ限定)
        Me.Panel1.Controls.Add(Me.radio公開する)
        Me.Panel1.Location = New System.Drawing.Point(10, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(288, 21)
        Me.Panel1.TabIndex = 584
        '
        'radio非公開
        '
        Me.radio非公開.AutoSize = True
        Me.radio非公開.ForeColor = System.Drawing.Color.Black
        Me.radio非公開.Location = New System.Drawing.Point(218, 3)
        Me.radio非公開.Name = "radio非公開"
        Me.radio非公開.Size = New System.Drawing.Size(59, 16)
        Me.radio非公開.TabIndex = 328
        Me.radio非公開.TabStop = True
        Me.radio非公開.Text = "非公開"
        Me.radio非公開.UseVisualStyleBackColor = True
        '
        'radio指定グループ限定
        '
        Me.radio指定グループ限定.AutoSize = True
        Me.radio指定グループ限定.ForeColor = System.Drawing.Color.Black
        Me.radio指定グループ限定.Location = New System.Drawing.Point(88, 2)
        Me.radio指定グループ限定.Name = "radio指定グループ限定"
        Me.radio指定グループ限定.Size = New System.Drawing.Size(109, 16)
        Me.radio指定グループ限定.TabIndex = 327
        Me.radio指定グループ限定.TabStop = True
        Me.radio指定グループ限定.Text = "指定グループ限定"
        Me.radio指定グループ限定.UseVisualStyleBackColor = True
        '
        'radio公開する
        '
        Me.radio公開する.AutoSize = True
        Me.radio公開する.ForeColor = System.Drawing.Color.Black
        Me.radio公開する.Location = New System.Drawing.Point(2, 2)
        Me.radio公開する.Name = "radio公開する"
        Me.radio公開する.Size = New System.Drawing.Size(66, 16)
        Me.radio公開する.TabIndex = 326
        Me.radio公開する.TabStop = True
        Me.radio公開する.Text = "公開する"
        Me.radio公開する.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(8, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 12)
        Me.Label4.TabIndex = 585
        Me.Label4.Text = "グループ指定："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(69, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 12)
        Me.Label3.TabIndex = 582
        Me.Label3.Text = "公開指定："
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TextBox1.Location = New System.Drawing.Point(134, 36)
        Me.TextBox1.MaxLength = 100
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(342, 19)
        Me.TextBox1.TabIndex = 581
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Panel9.Controls.Add(Me.radio赤色)
        Me.Panel9.Controls.Add(Me.radio黒色)
        Me.Panel9.Controls.Add(Me.radio青色)
        Me.Panel9.Controls.Add(Me.radio緑色)
        Me.Panel9.Location = New System.Drawing.Point(134, 68)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(143, 21)
        Me.Panel9.TabIndex = 580
        '
        'radio赤色
        '
        Me.radio赤色.AutoSize = True
        Me.radio赤色.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.radio赤色.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.radio赤色.Location = New System.Drawing.Point(107, 2)
        Me.radio赤色.Name = "radio赤色"
        Me.radio赤色.Size = New System.Drawing.Size(35, 16)
        Me.radio赤色.TabIndex = 329
        Me.radio赤色.TabStop = True
        Me.radio赤色.Text = "赤"
        Me.radio赤色.UseVisualStyleBackColor = False
        '
        'radio黒色
        '
        Me.radio黒色.AutoSize = True
        Me.radio黒色.ForeColor = System.Drawing.Color.Black
        Me.radio黒色.Location = New System.Drawing.Point(2, 2)
        Me.radio黒色.Name = "radio黒色"
        Me.radio黒色.Size = New System.Drawing.Size(35, 16)
        Me.radio黒色.TabIndex = 326
        Me.radio黒色.TabStop = True
        Me.radio黒色.Text = "黒"
        Me.radio黒色.UseVisualStyleBackColor = True
        '
        'radio青色
        '
        Me.radio青色.AutoSize = True
        Me.radio青色.ForeColor = System.Drawing.Color.Blue
        Me.radio青色.Location = New System.Drawing.Point(37, 2)
        Me.radio青色.Name = "radio青色"
        Me.radio青色.Size = New System.Drawing.Size(35, 16)
        Me.radio青色.TabIndex = 327
        Me.radio青色.TabStop = True
        Me.radio青色.Text = "青"
        Me.radio青色.UseVisualStyleBackColor = True
        '
        'radio緑色
        '
        Me.radio緑色.AutoSize = True
        Me.radio緑色.ForeColor = System.Drawing.Color.Green
        Me.radio緑色.Location = New System.Drawing.Point(72, 2)
        Me.radio緑色.Name = "radio緑色"
        Me.radio緑色.Size = New System.Drawing.Size(35, 16)
        Me.radio緑色.TabIndex = 328
        Me.radio緑色.TabStop = True
        Me.radio緑色.Text = "緑"
        Me.radio緑色.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label70.Location = New System.Drawing.Point(82, 73)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(47, 12)
        Me.Label70.TabIndex = 579
        Me.Label70.Text = "表示色："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "自己行動予定内容："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'd予定表_自己行動の設定
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(539, 272)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d予定表_自己行動の設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "自己行動予定表の設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents radio赤色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio黒色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio青色 As System.Windows.Forms.RadioButton
    Friend WithEvents radio緑色 As System.Windows.Forms.RadioButton
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents cmbグループ指定 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents radio非公開 As System.Windows.Forms.RadioButton
    Friend WithEvents radio指定グループ限定 As System.Windows.Forms.RadioButton
    Friend WithEvents radio公開する As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
