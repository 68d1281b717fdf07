<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg提供サービス計画_訪問介護_新規作成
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
        Me.grp選択リスト = New System.Windows.Forms.GroupBox()
        Me.cmb計画書 = New System.Windows.Forms.ComboBox()
        Me.rdo複写 = New System.Windows.Forms.RadioButton()
        Me.rdo新規作成 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbタイトル.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(307, 133)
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
        Me.gbタイトル.Controls.Add(Me.grp選択リスト)
        Me.gbタイトル.Controls.Add(Me.rdo複写)
        Me.gbタイトル.Controls.Add(Me.rdo新規作成)
        Me.gbタイトル.Location = New System.Drawing.Point(12, 12)
        Me.gbタイトル.Name = "gbタイトル"
        Me.gbタイトル.Size = New System.Drawing.Size(441, 113)
        Me.gbタイトル.TabIndex = 0
        Me.gbタイトル.TabStop = False
        Me.gbタイトル.Text = "新規作成時のオプション"
        '
        'grp選択リスト
        '
        Me.grp選択リスト.Controls.Add(Me.cmb計画書)
        Me.grp選択リスト.Location = New System.Drawing.Point(111, 18)
        Me.grp選択リスト.Name = "grp選択リスト"
        Me.grp選択リスト.Size = New System.Drawing.Size(315, 46)
        Me.grp選択リスト.TabIndex = 3
        Me.grp選択リスト.TabStop = False
        Me.grp選択リスト.Text = "対応する計画書を選択"
        '
        'cmb計画書
        '
        Me.cmb計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画書.FormattingEnabled = True
        Me.cmb計画書.Location = New System.Drawing.Point(12, 18)
        Me.cmb計画書.Name = "cmb計画書"
        Me.cmb計画書.Size = New System.Drawing.Size(294, 20)
        Me.cmb計画書.TabIndex = 0
        '
        'rdo複写
        '
        Me.rdo複写.AutoSize = True
        Me.rdo複写.Location = New System.Drawing.Point(6, 77)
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
        Me.rdo新規作成.Location = New System.Drawing.Point(6, 37)
        Me.rdo新規作成.Name = "rdo新規作成"
        Me.rdo新規作成.Size = New System.Drawing.Size(99, 16)
        Me.rdo新規作成.TabIndex = 0
        Me.rdo新規作成.TabStop = True
        Me.rdo新規作成.Text = "新規作成します"
        Me.rdo新規作成.UseVisualStyleBackColor = True
        '
        'Dlg提供サービス計画_訪問介護_新規作成
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(463, 171)
        Me.Controls.Add(Me.gbタイトル)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg提供サービス計画_訪問介護_新規作成"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "の新規作成…"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbタイトル.ResumeLayout(False)
        Me.gbタイトル.PerformLayout()
        Me.grp選択リスト.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbタイトル As System.Windows.Forms.GroupBox
    Friend WithEvents grp選択リスト As System.Windows.Forms.GroupBox
    Friend WithEvents cmb計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents rdo複写 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo新規作成 As System.Windows.Forms.RadioButton
End Class
