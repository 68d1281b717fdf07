<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg詳細_情報提供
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
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt情報提供先の市区町村の名称 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt提供した情報の概要 = New System.Windows.Forms.TextBox()
        Me.hist情報提供先の名称 = New FirstCareV5.MyHistoryCombo()
        Me.rb区分1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb区分2 = New System.Windows.Forms.RadioButton()
        Me.rb区分3 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(288, 189)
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 136)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(99, 12)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "情報提供先の名称"
        '
        'txt情報提供先の市区町村の名称
        '
        Me.txt情報提供先の市区町村の名称.Enabled = False
        Me.txt情報提供先の市区町村の名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt情報提供先の市区町村の名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt情報提供先の市区町村の名称.Location = New System.Drawing.Point(1, 249)
        Me.txt情報提供先の市区町村の名称.MaxLength = 29
        Me.txt情報提供先の市区町村の名称.Name = "txt情報提供先の市区町村の名称"
        Me.txt情報提供先の市区町村の名称.Size = New System.Drawing.Size(357, 19)
        Me.txt情報提供先の市区町村の名称.TabIndex = 9
        Me.txt情報提供先の市区町村の名称.TabStop = False
        Me.txt情報提供先の市区町村の名称.Tag = "情報提供先の市区町村の名称,varchar,200"
        Me.txt情報提供先の市区町村の名称.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "提供した情報の概要"
        '
        'txt提供した情報の概要
        '
        Me.txt提供した情報の概要.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt提供した情報の概要.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt提供した情報の概要.Location = New System.Drawing.Point(12, 82)
        Me.txt提供した情報の概要.MaxLength = 102
        Me.txt提供した情報の概要.Multiline = True
        Me.txt提供した情報の概要.Name = "txt提供した情報の概要"
        Me.txt提供した情報の概要.Size = New System.Drawing.Size(417, 42)
        Me.txt提供した情報の概要.TabIndex = 8
        Me.txt提供した情報の概要.Tag = "提供した情報の概要,varchar,500"
        '
        'hist情報提供先の名称
        '
        Me.hist情報提供先の名称._MyMax漢字文字数 = 29
        Me.hist情報提供先の名称._Myかな漢字モード = True
        Me.hist情報提供先の名称._Myかな漢字モード_半角カタカナ固定 = False
        Me.hist情報提供先の名称._Myツールチップ = Nothing
        Me.hist情報提供先の名称._Myデータ取得または設定 = ""
        Me.hist情報提供先の名称._Myヒストリ項目名 = "情報提供先の市区町村の名称"
        Me.hist情報提供先の名称.BackColor = System.Drawing.Color.White
        Me.hist情報提供先の名称.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.hist情報提供先の名称.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.hist情報提供先の名称.Location = New System.Drawing.Point(12, 151)
        Me.hist情報提供先の名称.Name = "hist情報提供先の市区町村の名称"
        Me.hist情報提供先の名称.Size = New System.Drawing.Size(357, 20)
        Me.hist情報提供先の名称.TabIndex = 9
        Me.hist情報提供先の名称.Tag = "情報提供先の市区町村の名称,varchar,200"
        '
        'rb区分1
        '
        Me.rb区分1.AutoSize = True
        Me.rb区分1.Location = New System.Drawing.Point(11, 18)
        Me.rb区分1.Name = "rb区分1"
        Me.rb区分1.Size = New System.Drawing.Size(109, 16)
        Me.rb区分1.TabIndex = 12
        Me.rb区分1.TabStop = True
        Me.rb区分1.Text = "１：市（区）町村等"
        Me.rb区分1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rb区分3)
        Me.GroupBox1.Controls.Add(Me.rb区分2)
        Me.GroupBox1.Controls.Add(Me.rb区分1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(417, 42)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "区分"
        '
        'rb区分2
        '
        Me.rb区分2.AutoSize = True
        Me.rb区分2.Location = New System.Drawing.Point(181, 18)
        Me.rb区分2.Name = "rb区分2"
        Me.rb区分2.Size = New System.Drawing.Size(61, 16)
        Me.rb区分2.TabIndex = 13
        Me.rb区分2.TabStop = True
        Me.rb区分2.Text = "２：学校"
        Me.rb区分2.UseVisualStyleBackColor = True
        '
        'rb区分3
        '
        Me.rb区分3.AutoSize = True
        Me.rb区分3.Location = New System.Drawing.Point(303, 18)
        Me.rb区分3.Name = "rb区分3"
        Me.rb区分3.Size = New System.Drawing.Size(85, 16)
        Me.rb区分3.TabIndex = 14
        Me.rb区分3.TabStop = True
        Me.rb区分3.Text = "３：医療機関"
        Me.rb区分3.UseVisualStyleBackColor = True
        '
        'dlg詳細_情報提供
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(445, 228)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.hist情報提供先の名称)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt情報提供先の市区町村の名称)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt提供した情報の概要)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg詳細_情報提供"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "情報提供"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt情報提供先の市区町村の名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt提供した情報の概要 As System.Windows.Forms.TextBox
    Friend WithEvents hist情報提供先の名称 As MyHistoryCombo
    Friend WithEvents rb区分1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb区分3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb区分2 As System.Windows.Forms.RadioButton
End Class
