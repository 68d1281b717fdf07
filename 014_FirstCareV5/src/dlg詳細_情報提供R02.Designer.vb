<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg詳細_情報提供R02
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
        Me.pnlボタン = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt情報提供先の市区町村の名称 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt提供した情報の概要 = New System.Windows.Forms.TextBox()
        Me.rb区分1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rb区分3 = New System.Windows.Forms.RadioButton()
        Me.rb区分2 = New System.Windows.Forms.RadioButton()
        Me.grp学校等_入転出区分 = New System.Windows.Forms.GroupBox()
        Me.cmb前回算定年月 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn実績取得 = New System.Windows.Forms.Button()
        Me.txt学校等_転園転学回数 = New System.Windows.Forms.TextBox()
        Me.chk学校等_転園転学 = New System.Windows.Forms.CheckBox()
        Me.chk学校等_入園入学 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.hist情報提供先の名称 = New FirstCareV5.MyHistoryCombo()
        Me.pnlボタン.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp学校等_入転出区分.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlボタン
        '
        Me.pnlボタン.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlボタン.ColumnCount = 2
        Me.pnlボタン.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlボタン.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlボタン.Controls.Add(Me.OK_Button, 0, 0)
        Me.pnlボタン.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.pnlボタン.Location = New System.Drawing.Point(288, 261)
        Me.pnlボタン.Name = "pnlボタン"
        Me.pnlボタン.RowCount = 1
        Me.pnlボタン.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlボタン.Size = New System.Drawing.Size(146, 27)
        Me.pnlボタン.TabIndex = 0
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
        Me.txt情報提供先の市区町村の名称.Location = New System.Drawing.Point(-8, 300)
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
        'rb区分2
        '
        Me.rb区分2.AutoSize = True
        Me.rb区分2.Location = New System.Drawing.Point(171, 18)
        Me.rb区分2.Name = "rb区分2"
        Me.rb区分2.Size = New System.Drawing.Size(73, 16)
        Me.rb区分2.TabIndex = 13
        Me.rb区分2.TabStop = True
        Me.rb区分2.Text = "２：学校等"
        Me.rb区分2.UseVisualStyleBackColor = True
        '
        'grp学校等_入転出区分
        '
        Me.grp学校等_入転出区分.Controls.Add(Me.cmb前回算定年月)
        Me.grp学校等_入転出区分.Controls.Add(Me.Label1)
        Me.grp学校等_入転出区分.Controls.Add(Me.btn実績取得)
        Me.grp学校等_入転出区分.Controls.Add(Me.txt学校等_転園転学回数)
        Me.grp学校等_入転出区分.Controls.Add(Me.chk学校等_転園転学)
        Me.grp学校等_入転出区分.Controls.Add(Me.chk学校等_入園入学)
        Me.grp学校等_入転出区分.Controls.Add(Me.Label16)
        Me.grp学校等_入転出区分.Location = New System.Drawing.Point(12, 186)
        Me.grp学校等_入転出区分.Name = "grp学校等_入転出区分"
        Me.grp学校等_入転出区分.Size = New System.Drawing.Size(422, 69)
        Me.grp学校等_入転出区分.TabIndex = 15
        Me.grp学校等_入転出区分.TabStop = False
        '
        'cmb前回算定年月
        '
        Me.cmb前回算定年月.DropDownHeight = 62
        Me.cmb前回算定年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb前回算定年月.FormattingEnabled = True
        Me.cmb前回算定年月.IntegralHeight = False
        Me.cmb前回算定年月.ItemHeight = 12
        Me.cmb前回算定年月.Location = New System.Drawing.Point(94, 15)
        Me.cmb前回算定年月.Name = "cmb前回算定年月"
        Me.cmb前回算定年月.Size = New System.Drawing.Size(100, 20)
        Me.cmb前回算定年月.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(229, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "回"
        '
        'btn実績取得
        '
        Me.btn実績取得.Location = New System.Drawing.Point(200, 15)
        Me.btn実績取得.Name = "btn実績取得"
        Me.btn実績取得.Size = New System.Drawing.Size(63, 20)
        Me.btn実績取得.TabIndex = 19
        Me.btn実績取得.Text = "実績取得"
        Me.btn実績取得.UseVisualStyleBackColor = True
        '
        'txt学校等_転園転学回数
        '
        Me.txt学校等_転園転学回数.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt学校等_転園転学回数.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txt学校等_転園転学回数.Location = New System.Drawing.Point(200, 43)
        Me.txt学校等_転園転学回数.MaxLength = 3
        Me.txt学校等_転園転学回数.Name = "txt学校等_転園転学回数"
        Me.txt学校等_転園転学回数.Size = New System.Drawing.Size(23, 19)
        Me.txt学校等_転園転学回数.TabIndex = 3
        Me.txt学校等_転園転学回数.Tag = "情報提供療養費2_転園転学回数,varchar,50"
        '
        'chk学校等_転園転学
        '
        Me.chk学校等_転園転学.AutoSize = True
        Me.chk学校等_転園転学.Location = New System.Drawing.Point(107, 45)
        Me.chk学校等_転園転学.Name = "chk学校等_転園転学"
        Me.chk学校等_転園転学.Size = New System.Drawing.Size(78, 16)
        Me.chk学校等_転園転学.TabIndex = 2
        Me.chk学校等_転園転学.Text = "転園・転学"
        Me.chk学校等_転園転学.UseVisualStyleBackColor = True
        '
        'chk学校等_入園入学
        '
        Me.chk学校等_入園入学.AutoSize = True
        Me.chk学校等_入園入学.Location = New System.Drawing.Point(11, 45)
        Me.chk学校等_入園入学.Name = "chk学校等_入園入学"
        Me.chk学校等_入園入学.Size = New System.Drawing.Size(78, 16)
        Me.chk学校等_入園入学.TabIndex = 1
        Me.chk学校等_入園入学.Text = "入園・入学"
        Me.chk学校等_入園入学.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 12)
        Me.Label16.TabIndex = 5
        Me.Label16.Text = "前回算定年月："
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
        Me.hist情報提供先の名称.Name = "hist情報提供先の名称"
        Me.hist情報提供先の名称.Size = New System.Drawing.Size(357, 20)
        Me.hist情報提供先の名称.TabIndex = 9
        Me.hist情報提供先の名称.Tag = "情報提供先の市区町村の名称,varchar,200"
        '
        'dlg詳細_情報提供R02
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(445, 300)
        Me.Controls.Add(Me.grp学校等_入転出区分)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.hist情報提供先の名称)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt情報提供先の市区町村の名称)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt提供した情報の概要)
        Me.Controls.Add(Me.pnlボタン)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg詳細_情報提供R02"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "情報提供"
        Me.pnlボタン.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp学校等_入転出区分.ResumeLayout(False)
        Me.grp学校等_入転出区分.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlボタン As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt情報提供先の市区町村の名称 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt提供した情報の概要 As System.Windows.Forms.TextBox
    Friend WithEvents hist情報提供先の名称 As FirstCareV5.MyHistoryCombo
    Friend WithEvents rb区分1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rb区分3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb区分2 As System.Windows.Forms.RadioButton
    Friend WithEvents grp学校等_入転出区分 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chk学校等_転園転学 As System.Windows.Forms.CheckBox
    Friend WithEvents chk学校等_入園入学 As System.Windows.Forms.CheckBox
    Friend WithEvents txt学校等_転園転学回数 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btn実績取得 As Button
    Friend WithEvents cmb前回算定年月 As ComboBox
End Class
