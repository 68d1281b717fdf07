<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d島村_新規作成_基本Dlg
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
        Me.gbタイトル = New System.Windows.Forms.GroupBox()
        Me.chkサービス評価表 = New System.Windows.Forms.CheckBox()
        Me.gb作成日 = New System.Windows.Forms.GroupBox()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.gbリスト = New System.Windows.Forms.GroupBox()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.rdo複写 = New System.Windows.Forms.RadioButton()
        Me.rdo新規作成 = New System.Windows.Forms.RadioButton()
        Me.chk福祉用具様式 = New System.Windows.Forms.CheckBox()
        Me.lbl平成24年度版の旧様式で作成する = New System.Windows.Forms.Label()
        Me.chk計画書2旧形式 = New System.Windows.Forms.CheckBox()
        Me.chkヘルパーアサインから引継ぎ = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1.SuspendLayout
        Me.gbタイトル.SuspendLayout
        Me.gb作成日.SuspendLayout
        Me.gbリスト.SuspendLayout
        Me.SuspendLayout
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(224, 151)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50!))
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
        Me.gbタイトル.Controls.Add(Me.chkサービス評価表)
        Me.gbタイトル.Controls.Add(Me.gb作成日)
        Me.gbタイトル.Controls.Add(Me.gbリスト)
        Me.gbタイトル.Controls.Add(Me.rdo複写)
        Me.gbタイトル.Controls.Add(Me.rdo新規作成)
        Me.gbタイトル.Location = New System.Drawing.Point(15, 17)
        Me.gbタイトル.Name = "gbタイトル"
        Me.gbタイトル.Size = New System.Drawing.Size(352, 125)
        Me.gbタイトル.TabIndex = 1
        Me.gbタイトル.TabStop = false
        Me.gbタイトル.Text = "新規作成時のオプション"
        '
        'chkサービス評価表
        '
        Me.chkサービス評価表.AutoSize = true
        Me.chkサービス評価表.Location = New System.Drawing.Point(41, 99)
        Me.chkサービス評価表.Name = "chkサービス評価表"
        Me.chkサービス評価表.Size = New System.Drawing.Size(159, 16)
        Me.chkサービス評価表.TabIndex = 2
        Me.chkサービス評価表.Text = "サービス評価表を複写しない"
        Me.chkサービス評価表.UseVisualStyleBackColor = true
        '
        'gb作成日
        '
        Me.gb作成日.Controls.Add(Me.Date作成日)
        Me.gb作成日.Location = New System.Drawing.Point(129, 70)
        Me.gb作成日.Name = "gb作成日"
        Me.gb作成日.Size = New System.Drawing.Size(150, 46)
        Me.gb作成日.TabIndex = 202
        Me.gb作成日.TabStop = false
        Me.gb作成日.Text = "作成日"
        '
        'Date作成日
        '
        Me.Date作成日._MyIsReadOnly = false
        Me.Date作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = false
        Me.Date作成日._MyIsボタン表示 = true
        Me.Date作成日._My日付 = New Date(0L)
        Me.Date作成日.BackColor = System.Drawing.Color.White
        Me.Date作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date作成日.Location = New System.Drawing.Point(13, 18)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.NotChanging = false
        Me.Date作成日.Size = New System.Drawing.Size(128, 20)
        Me.Date作成日.TabIndex = 2
        '
        'gbリスト
        '
        Me.gbリスト.Controls.Add(Me.cmb計画作成日)
        Me.gbリスト.Location = New System.Drawing.Point(129, 18)
        Me.gbリスト.Name = "gbリスト"
        Me.gbリスト.Size = New System.Drawing.Size(205, 46)
        Me.gbリスト.TabIndex = 201
        Me.gbリスト.TabStop = false
        Me.gbリスト.Text = "計画書(1)作成日"
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.FormattingEnabled = true
        Me.cmb計画作成日.Location = New System.Drawing.Point(12, 18)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(183, 20)
        Me.cmb計画作成日.TabIndex = 199
        '
        'rdo複写
        '
        Me.rdo複写.AutoSize = true
        Me.rdo複写.Location = New System.Drawing.Point(24, 77)
        Me.rdo複写.Name = "rdo複写"
        Me.rdo複写.Size = New System.Drawing.Size(75, 16)
        Me.rdo複写.TabIndex = 1
        Me.rdo複写.Text = "複写します"
        Me.rdo複写.UseVisualStyleBackColor = true
        '
        'rdo新規作成
        '
        Me.rdo新規作成.AutoSize = true
        Me.rdo新規作成.Checked = true
        Me.rdo新規作成.Location = New System.Drawing.Point(24, 37)
        Me.rdo新規作成.Name = "rdo新規作成"
        Me.rdo新規作成.Size = New System.Drawing.Size(99, 16)
        Me.rdo新規作成.TabIndex = 0
        Me.rdo新規作成.TabStop = true
        Me.rdo新規作成.Text = "新規作成します"
        Me.rdo新規作成.UseVisualStyleBackColor = true
        '
        'chk福祉用具様式
        '
        Me.chk福祉用具様式.AutoSize = true
        Me.chk福祉用具様式.Enabled = false
        Me.chk福祉用具様式.ForeColor = System.Drawing.Color.Maroon
        Me.chk福祉用具様式.Location = New System.Drawing.Point(39, 154)
        Me.chk福祉用具様式.Name = "chk福祉用具様式"
        Me.chk福祉用具様式.Size = New System.Drawing.Size(152, 16)
        Me.chk福祉用具様式.TabIndex = 2
        Me.chk福祉用具様式.Text = "平成24年度の様式で作成"
        Me.chk福祉用具様式.UseVisualStyleBackColor = true
        Me.chk福祉用具様式.Visible = false
        '
        'lbl平成24年度版の旧様式で作成する
        '
        Me.lbl平成24年度版の旧様式で作成する.AutoSize = true
        Me.lbl平成24年度版の旧様式で作成する.ForeColor = System.Drawing.Color.FromArgb(CType(CType(118,Byte),Integer), CType(CType(113,Byte),Integer), CType(CType(113,Byte),Integer))
        Me.lbl平成24年度版の旧様式で作成する.Location = New System.Drawing.Point(37, 173)
        Me.lbl平成24年度版の旧様式で作成する.Name = "lbl平成24年度版の旧様式で作成する"
        Me.lbl平成24年度版の旧様式で作成する.Size = New System.Drawing.Size(375, 12)
        Me.lbl平成24年度版の旧様式で作成する.TabIndex = 206
        Me.lbl平成24年度版の旧様式で作成する.Text = "平成26年度様式から平成24年度様式への複写はできません。ご注意ください。"
        Me.lbl平成24年度版の旧様式で作成する.Visible = false
        '
        'chk計画書2旧形式
        '
        Me.chk計画書2旧形式.AutoSize = true
        Me.chk計画書2旧形式.Location = New System.Drawing.Point(39, 141)
        Me.chk計画書2旧形式.Name = "chk計画書2旧形式"
        Me.chk計画書2旧形式.Size = New System.Drawing.Size(172, 16)
        Me.chk計画書2旧形式.TabIndex = 207
        Me.chk計画書2旧形式.Text = "「計画書（２）」は旧形式で作成"
        Me.chk計画書2旧形式.UseVisualStyleBackColor = true
        Me.chk計画書2旧形式.Visible = false
        '
        'chkヘルパーアサインから引継ぎ
        '
        Me.chkヘルパーアサインから引継ぎ.AutoSize = true
        Me.chkヘルパーアサインから引継ぎ.Location = New System.Drawing.Point(12, 154)
        Me.chkヘルパーアサインから引継ぎ.Name = "chkヘルパーアサインから引継ぎ"
        Me.chkヘルパーアサインから引継ぎ.Size = New System.Drawing.Size(146, 28)
        Me.chkヘルパーアサインから引継ぎ.TabIndex = 203
        Me.chkヘルパーアサインから引継ぎ.Text = "ヘルパーアサインの"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"最新の計画書から引継ぎ"
        Me.chkヘルパーアサインから引継ぎ.UseVisualStyleBackColor = true
        Me.chkヘルパーアサインから引継ぎ.Visible = false
        '
        'd島村_新規作成_基本Dlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(382, 189)
        Me.Controls.Add(Me.chk計画書2旧形式)
        Me.Controls.Add(Me.lbl平成24年度版の旧様式で作成する)
        Me.Controls.Add(Me.chk福祉用具様式)
        Me.Controls.Add(Me.gbタイトル)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.chkヘルパーアサインから引継ぎ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "d島村_新規作成_基本Dlg"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "新規作成します..."
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.gbタイトル.ResumeLayout(false)
        Me.gbタイトル.PerformLayout
        Me.gb作成日.ResumeLayout(false)
        Me.gbリスト.ResumeLayout(false)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbタイトル As System.Windows.Forms.GroupBox
    Friend WithEvents rdo複写 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo新規作成 As System.Windows.Forms.RadioButton
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents gb作成日 As System.Windows.Forms.GroupBox
    Friend WithEvents gbリスト As System.Windows.Forms.GroupBox
    Friend WithEvents chkサービス評価表 As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具様式 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl平成24年度版の旧様式で作成する As System.Windows.Forms.Label
    Friend WithEvents chk計画書2旧形式 As System.Windows.Forms.CheckBox
    Friend WithEvents chkヘルパーアサインから引継ぎ As System.Windows.Forms.CheckBox
End Class
