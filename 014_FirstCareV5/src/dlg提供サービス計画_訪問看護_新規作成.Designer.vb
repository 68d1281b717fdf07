<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg提供サービス計画_訪問看護_新規作成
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
        Me.grp区分選択 = New System.Windows.Forms.GroupBox()
        Me.cmb区分選択 = New System.Windows.Forms.ComboBox()
        Me.grp作成日 = New System.Windows.Forms.GroupBox()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.grp選択リスト = New System.Windows.Forms.GroupBox()
        Me.cmb作成日1 = New System.Windows.Forms.ComboBox()
        Me.btn複写 = New System.Windows.Forms.RadioButton()
        Me.btn新規作成 = New System.Windows.Forms.RadioButton()
        Me.chk平成24年度版の旧様式で作成する = New System.Windows.Forms.CheckBox()
        Me.lbl平成24年度版の旧様式で作成する = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbタイトル.SuspendLayout()
        Me.grp区分選択.SuspendLayout()
        Me.grp作成日.SuspendLayout()
        Me.grp選択リスト.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(307, 222)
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
        Me.gbタイトル.Controls.Add(Me.grp区分選択)
        Me.gbタイトル.Controls.Add(Me.grp作成日)
        Me.gbタイトル.Controls.Add(Me.grp選択リスト)
        Me.gbタイトル.Controls.Add(Me.btn複写)
        Me.gbタイトル.Controls.Add(Me.btn新規作成)
        Me.gbタイトル.Location = New System.Drawing.Point(12, 12)
        Me.gbタイトル.Name = "gbタイトル"
        Me.gbタイトル.Size = New System.Drawing.Size(441, 148)
        Me.gbタイトル.TabIndex = 2
        Me.gbタイトル.TabStop = False
        Me.gbタイトル.Text = "新規作成時のオプション"
        '
        'grp区分選択
        '
        Me.grp区分選択.Controls.Add(Me.cmb区分選択)
        Me.grp区分選択.Location = New System.Drawing.Point(111, 70)
        Me.grp区分選択.Name = "grp区分選択"
        Me.grp区分選択.Size = New System.Drawing.Size(315, 46)
        Me.grp区分選択.TabIndex = 203
        Me.grp区分選択.TabStop = False
        Me.grp区分選択.Text = "種類を選択"
        '
        'cmb区分選択
        '
        Me.cmb区分選択.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb区分選択.FormattingEnabled = True
        Me.cmb区分選択.Location = New System.Drawing.Point(12, 18)
        Me.cmb区分選択.Name = "cmb区分選択"
        Me.cmb区分選択.Size = New System.Drawing.Size(294, 20)
        Me.cmb区分選択.TabIndex = 199
        '
        'grp作成日
        '
        Me.grp作成日.Controls.Add(Me.Date作成日)
        Me.grp作成日.Location = New System.Drawing.Point(129, 70)
        Me.grp作成日.Name = "grp作成日"
        Me.grp作成日.Size = New System.Drawing.Size(150, 46)
        Me.grp作成日.TabIndex = 202
        Me.grp作成日.TabStop = False
        Me.grp作成日.Text = "作成日"
        '
        'Date作成日
        '
        Me.Date作成日._MyIsReadOnly = False
        Me.Date作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date作成日._MyIsボタン表示 = True
        Me.Date作成日._My日付 = New Date(0L)
        Me.Date作成日.BackColor = System.Drawing.Color.White
        Me.Date作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date作成日.Location = New System.Drawing.Point(13, 18)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.Size = New System.Drawing.Size(128, 20)
        Me.Date作成日.TabIndex = 2
        '
        'grp選択リスト
        '
        Me.grp選択リスト.Controls.Add(Me.cmb作成日1)
        Me.grp選択リスト.Location = New System.Drawing.Point(111, 18)
        Me.grp選択リスト.Name = "grp選択リスト"
        Me.grp選択リスト.Size = New System.Drawing.Size(315, 46)
        Me.grp選択リスト.TabIndex = 201
        Me.grp選択リスト.TabStop = False
        Me.grp選択リスト.Text = "対応する計画書の作成日"
        '
        'cmb作成日1
        '
        Me.cmb作成日1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb作成日1.FormattingEnabled = True
        Me.cmb作成日1.Location = New System.Drawing.Point(12, 18)
        Me.cmb作成日1.Name = "cmb作成日1"
        Me.cmb作成日1.Size = New System.Drawing.Size(294, 20)
        Me.cmb作成日1.TabIndex = 199
        '
        'btn複写
        '
        Me.btn複写.AutoSize = True
        Me.btn複写.Location = New System.Drawing.Point(6, 77)
        Me.btn複写.Name = "btn複写"
        Me.btn複写.Size = New System.Drawing.Size(75, 16)
        Me.btn複写.TabIndex = 1
        Me.btn複写.Text = "複写します"
        Me.btn複写.UseVisualStyleBackColor = True
        '
        'btn新規作成
        '
        Me.btn新規作成.AutoSize = True
        Me.btn新規作成.Checked = True
        Me.btn新規作成.Location = New System.Drawing.Point(6, 37)
        Me.btn新規作成.Name = "btn新規作成"
        Me.btn新規作成.Size = New System.Drawing.Size(99, 16)
        Me.btn新規作成.TabIndex = 0
        Me.btn新規作成.TabStop = True
        Me.btn新規作成.Text = "新規作成します"
        Me.btn新規作成.UseVisualStyleBackColor = True
        '
        'chk平成24年度版の旧様式で作成する
        '
        Me.chk平成24年度版の旧様式で作成する.AutoSize = True
        Me.chk平成24年度版の旧様式で作成する.ForeColor = System.Drawing.Color.Maroon
        Me.chk平成24年度版の旧様式で作成する.Location = New System.Drawing.Point(37, 173)
        Me.chk平成24年度版の旧様式で作成する.Name = "chk平成24年度版の旧様式で作成する"
        Me.chk平成24年度版の旧様式で作成する.Size = New System.Drawing.Size(152, 16)
        Me.chk平成24年度版の旧様式で作成する.TabIndex = 204
        Me.chk平成24年度版の旧様式で作成する.Text = "平成24年度の様式で作成"
        Me.chk平成24年度版の旧様式で作成する.UseVisualStyleBackColor = True
        '
        'lbl平成24年度版の旧様式で作成する
        '
        Me.lbl平成24年度版の旧様式で作成する.AutoSize = True
        Me.lbl平成24年度版の旧様式で作成する.ForeColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(113, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.lbl平成24年度版の旧様式で作成する.Location = New System.Drawing.Point(37, 197)
        Me.lbl平成24年度版の旧様式で作成する.Name = "lbl平成24年度版の旧様式で作成する"
        Me.lbl平成24年度版の旧様式で作成する.Size = New System.Drawing.Size(375, 12)
        Me.lbl平成24年度版の旧様式で作成する.TabIndex = 205
        Me.lbl平成24年度版の旧様式で作成する.Text = "平成26年度様式から平成24年度様式への複写はできません。ご注意ください。"
        '
        'dlg提供サービス計画_訪問看護_新規作成
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(463, 260)
        Me.Controls.Add(Me.lbl平成24年度版の旧様式で作成する)
        Me.Controls.Add(Me.chk平成24年度版の旧様式で作成する)
        Me.Controls.Add(Me.gbタイトル)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg提供サービス計画_訪問看護_新規作成"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "の新規作成…"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbタイトル.ResumeLayout(False)
        Me.gbタイトル.PerformLayout()
        Me.grp区分選択.ResumeLayout(False)
        Me.grp作成日.ResumeLayout(False)
        Me.grp選択リスト.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
    Friend WithEvents gbタイトル As GroupBox
    Friend WithEvents grp作成日 As GroupBox
    Friend WithEvents Date作成日 As MyDate
    Friend WithEvents grp選択リスト As GroupBox
    Friend WithEvents cmb作成日1 As ComboBox
    Friend WithEvents btn複写 As RadioButton
    Friend WithEvents btn新規作成 As RadioButton
    Friend WithEvents grp区分選択 As GroupBox
    Friend WithEvents cmb区分選択 As ComboBox
    Friend WithEvents chk平成24年度版の旧様式で作成する As System.Windows.Forms.CheckBox
    Friend WithEvents lbl平成24年度版の旧様式で作成する As Label
End Class
