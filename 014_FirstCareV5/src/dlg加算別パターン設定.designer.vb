<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg加算別パターン設定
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel172 = New System.Windows.Forms.Panel()
        Me.radioパターン5 = New System.Windows.Forms.RadioButton()
        Me.radioパターン4 = New System.Windows.Forms.RadioButton()
        Me.Label267 = New System.Windows.Forms.Label()
        Me.radioパターン3 = New System.Windows.Forms.RadioButton()
        Me.radioパターン2 = New System.Windows.Forms.RadioButton()
        Me.radioパターン1 = New System.Windows.Forms.RadioButton()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_ボタン = New System.Windows.Forms.Button()
        Me.Cancel_ボタン = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.Panel172.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel172)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 48)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        '
        'Panel172
        '
        Me.Panel172.Controls.Add(Me.radioパターン5)
        Me.Panel172.Controls.Add(Me.radioパターン4)
        Me.Panel172.Controls.Add(Me.Label267)
        Me.Panel172.Controls.Add(Me.radioパターン3)
        Me.Panel172.Controls.Add(Me.radioパターン2)
        Me.Panel172.Controls.Add(Me.radioパターン1)
        Me.Panel172.Location = New System.Drawing.Point(6, 18)
        Me.Panel172.Name = "Panel172"
        Me.Panel172.Size = New System.Drawing.Size(359, 20)
        Me.Panel172.TabIndex = 2
        '
        'radioパターン5
        '
        Me.radioパターン5.AutoSize = True
        Me.radioパターン5.Location = New System.Drawing.Point(305, 3)
        Me.radioパターン5.Name = "radioパターン5"
        Me.radioパターン5.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン5.TabIndex = 5
        Me.radioパターン5.TabStop = True
        Me.radioパターン5.Text = "5"
        Me.radioパターン5.UseVisualStyleBackColor = True
        '
        'radioパターン4
        '
        Me.radioパターン4.AutoSize = True
        Me.radioパターン4.Location = New System.Drawing.Point(252, 3)
        Me.radioパターン4.Name = "radioパターン4"
        Me.radioパターン4.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン4.TabIndex = 4
        Me.radioパターン4.TabStop = True
        Me.radioパターン4.Text = "4"
        Me.radioパターン4.UseVisualStyleBackColor = True
        '
        'Label267
        '
        Me.Label267.AutoSize = True
        Me.Label267.Location = New System.Drawing.Point(3, 5)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(42, 12)
        Me.Label267.TabIndex = 0
        Me.Label267.Text = "パターン"
        '
        'radioパターン3
        '
        Me.radioパターン3.AutoSize = True
        Me.radioパターン3.Location = New System.Drawing.Point(199, 3)
        Me.radioパターン3.Name = "radioパターン3"
        Me.radioパターン3.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン3.TabIndex = 3
        Me.radioパターン3.TabStop = True
        Me.radioパターン3.Tag = ""
        Me.radioパターン3.Text = "3"
        Me.radioパターン3.UseVisualStyleBackColor = True
        '
        'radioパターン2
        '
        Me.radioパターン2.AutoSize = True
        Me.radioパターン2.Location = New System.Drawing.Point(146, 3)
        Me.radioパターン2.Name = "radioパターン2"
        Me.radioパターン2.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン2.TabIndex = 2
        Me.radioパターン2.TabStop = True
        Me.radioパターン2.Tag = ""
        Me.radioパターン2.Text = "2"
        Me.radioパターン2.UseVisualStyleBackColor = True
        '
        'radioパターン1
        '
        Me.radioパターン1.AutoSize = True
        Me.radioパターン1.Location = New System.Drawing.Point(93, 3)
        Me.radioパターン1.Name = "radioパターン1"
        Me.radioパターン1.Size = New System.Drawing.Size(29, 16)
        Me.radioパターン1.TabIndex = 1
        Me.radioパターン1.TabStop = True
        Me.radioパターン1.Tag = ""
        Me.radioパターン1.Text = "1"
        Me.radioパターン1.UseVisualStyleBackColor = True
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblMsg.Location = New System.Drawing.Point(12, 63)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(134, 12)
        Me.lblMsg.TabIndex = 333
        Me.lblMsg.Text = "パターンを選択してください。"
        '
        'lbl単位数
        '
        Me.lbl単位数.AutoSize = True
        Me.lbl単位数.Location = New System.Drawing.Point(12, 80)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(95, 12)
        Me.lbl単位数.TabIndex = 334
        Me.lbl単位数.Text = "単位数 1,234単位"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_ボタン, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_ボタン, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(246, 98)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 335
        '
        'OK_ボタン
        '
        Me.OK_ボタン.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_ボタン.Location = New System.Drawing.Point(3, 3)
        Me.OK_ボタン.Name = "OK_ボタン"
        Me.OK_ボタン.Size = New System.Drawing.Size(67, 21)
        Me.OK_ボタン.TabIndex = 0
        Me.OK_ボタン.Text = "OK"
        '
        'Cancel_ボタン
        '
        Me.Cancel_ボタン.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_ボタン.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_ボタン.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_ボタン.Name = "Cancel_ボタン"
        Me.Cancel_ボタン.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_ボタン.TabIndex = 1
        Me.Cancel_ボタン.Text = "キャンセル"
        '
        'dlg加算別パターン設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(402, 137)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg加算別パターン設定"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "パターンの設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel172.ResumeLayout(False)
        Me.Panel172.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel172 As System.Windows.Forms.Panel
    Friend WithEvents radioパターン4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label267 As System.Windows.Forms.Label
    Friend WithEvents radioパターン3 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン2 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン1 As System.Windows.Forms.RadioButton
    Friend WithEvents radioパターン5 As System.Windows.Forms.RadioButton
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_ボタン As System.Windows.Forms.Button
    Friend WithEvents Cancel_ボタン As System.Windows.Forms.Button
End Class
