<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg新規作成_サービス計画_福祉用具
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gbタイトル = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.gb基準年月 = New System.Windows.Forms.GroupBox()
        Me.cmb福祉用具基準年月 = New System.Windows.Forms.ComboBox()
        Me.gb作成日 = New System.Windows.Forms.GroupBox()
        Me.rdo複写 = New System.Windows.Forms.RadioButton()
        Me.rdo新規作成 = New System.Windows.Forms.RadioButton()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbタイトル.SuspendLayout()
        Me.gb基準年月.SuspendLayout()
        Me.gb作成日.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(224, 192)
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
        'gbタイトル
        '
        Me.gbタイトル.Controls.Add(Me.Label2)
        Me.gbタイトル.Controls.Add(Me.Label1)
        Me.gbタイトル.Controls.Add(Me.lblTitle1)
        Me.gbタイトル.Controls.Add(Me.gb基準年月)
        Me.gbタイトル.Controls.Add(Me.gb作成日)
        Me.gbタイトル.Controls.Add(Me.rdo複写)
        Me.gbタイトル.Controls.Add(Me.rdo新規作成)
        Me.gbタイトル.Location = New System.Drawing.Point(12, 9)
        Me.gbタイトル.Name = "gbタイトル"
        Me.gbタイトル.Size = New System.Drawing.Size(352, 178)
        Me.gbタイトル.TabIndex = 1
        Me.gbタイトル.TabStop = False
        Me.gbタイトル.Text = "新規作成時のオプション"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(22, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 12)
        Me.Label2.TabIndex = 205
        Me.Label2.Text = "   （設定後の変更はできません。）"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(22, 137)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(317, 12)
        Me.Label1.TabIndex = 204
        Me.Label1.Text = "   基準年月を元に福祉用具貸与品情報を計画書に反映します。"
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle1.Location = New System.Drawing.Point(22, 120)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(157, 12)
        Me.lblTitle1.TabIndex = 23
        Me.lblTitle1.Text = "※基準年月を設定してください。"
        '
        'gb基準年月
        '
        Me.gb基準年月.Controls.Add(Me.cmb福祉用具基準年月)
        Me.gb基準年月.Location = New System.Drawing.Point(150, 16)
        Me.gb基準年月.Name = "gb基準年月"
        Me.gb基準年月.Size = New System.Drawing.Size(150, 46)
        Me.gb基準年月.TabIndex = 203
        Me.gb基準年月.TabStop = False
        Me.gb基準年月.Text = "基準年月"
        '
        'cmb福祉用具基準年月
        '
        Me.cmb福祉用具基準年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb福祉用具基準年月.FormattingEnabled = True
        Me.cmb福祉用具基準年月.IntegralHeight = False
        Me.cmb福祉用具基準年月.Location = New System.Drawing.Point(13, 18)
        Me.cmb福祉用具基準年月.MaxDropDownItems = 7
        Me.cmb福祉用具基準年月.Name = "cmb福祉用具基準年月"
        Me.cmb福祉用具基準年月.Size = New System.Drawing.Size(100, 20)
        Me.cmb福祉用具基準年月.TabIndex = 8
        '
        'gb作成日
        '
        Me.gb作成日.Controls.Add(Me.Date作成日)
        Me.gb作成日.Location = New System.Drawing.Point(150, 68)
        Me.gb作成日.Name = "gb作成日"
        Me.gb作成日.Size = New System.Drawing.Size(150, 46)
        Me.gb作成日.TabIndex = 202
        Me.gb作成日.TabStop = False
        Me.gb作成日.Text = "作成日"
        '
        'rdo複写
        '
        Me.rdo複写.AutoSize = True
        Me.rdo複写.Location = New System.Drawing.Point(24, 77)
        Me.rdo複写.Name = "rdo複写"
        Me.rdo複写.Size = New System.Drawing.Size(75, 16)
        Me.rdo複写.TabIndex = 1
        Me.rdo複写.Text = "複写します"
        Me.rdo複写.UseVisualStyleBackColor = True
        '
        'rdo新規作成
        '
        Me.rdo新規作成.AutoSize = True
        Me.rdo新規作成.Checked = True
        Me.rdo新規作成.Location = New System.Drawing.Point(24, 37)
        Me.rdo新規作成.Name = "rdo新規作成"
        Me.rdo新規作成.Size = New System.Drawing.Size(99, 16)
        Me.rdo新規作成.TabIndex = 0
        Me.rdo新規作成.TabStop = True
        Me.rdo新規作成.Text = "新規作成します"
        Me.rdo新規作成.UseVisualStyleBackColor = True
        '
        'Date作成日
        '
        Me.Date作成日._MyIsReadOnly = False
        Me.Date作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date作成日._MyIsボタン表示 = True
        Me.Date作成日._My日付 = New Date(CType(0, Long))
        Me.Date作成日.BackColor = System.Drawing.Color.White
        Me.Date作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date作成日.Location = New System.Drawing.Point(13, 18)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.NotChanging = False
        Me.Date作成日.Size = New System.Drawing.Size(128, 20)
        Me.Date作成日.TabIndex = 2
        '
        'Dlg新規作成_サービス計画_福祉用具
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(382, 227)
        Me.Controls.Add(Me.gbタイトル)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg新規作成_サービス計画_福祉用具"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "新規作成します..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbタイトル.ResumeLayout(False)
        Me.gbタイトル.PerformLayout()
        Me.gb基準年月.ResumeLayout(False)
        Me.gb作成日.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbタイトル As System.Windows.Forms.GroupBox
    Friend WithEvents rdo複写 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo新規作成 As System.Windows.Forms.RadioButton
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents gb作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents gb基準年月 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb福祉用具基準年月 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle1 As System.Windows.Forms.Label

End Class
