<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class d新規作成_H27機能訓練評価Dlg
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.gbタイトル = New System.Windows.Forms.GroupBox()
        Me.gb評価日 = New System.Windows.Forms.GroupBox()
        Me.Date作成日 = New MyDate()
        Me.grp計画書 = New System.Windows.Forms.GroupBox()
        Me.cmb機能訓練計画書 = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbタイトル.SuspendLayout()
        Me.gb評価日.SuspendLayout()
        Me.grp計画書.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(236, 169)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'gbタイトル
        '
        Me.gbタイトル.Controls.Add(Me.gb評価日)
        Me.gbタイトル.Controls.Add(Me.grp計画書)
        Me.gbタイトル.Location = New System.Drawing.Point(15, 17)
        Me.gbタイトル.Name = "gbタイトル"
        Me.gbタイトル.Size = New System.Drawing.Size(362, 136)
        Me.gbタイトル.TabIndex = 1
        Me.gbタイトル.TabStop = False
        Me.gbタイトル.Text = "新規作成時のオプション"
        '
        'gb評価日
        '
        Me.gb評価日.Controls.Add(Me.Date作成日)
        Me.gb評価日.Location = New System.Drawing.Point(14, 76)
        Me.gb評価日.Name = "gb評価日"
        Me.gb評価日.Size = New System.Drawing.Size(150, 46)
        Me.gb評価日.TabIndex = 202
        Me.gb評価日.TabStop = False
        Me.gb評価日.Text = "評価日"
        '
        'Date作成日
        '
        Me.Date作成日._MyIsReadOnly = False
        Me.Date作成日._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = False
        Me.Date作成日._MyIsボタン表示 = True
        Me.Date作成日._My日付 = New Date(CType(0, Long))
        Me.Date作成日.BackColor = System.Drawing.Color.White
        Me.Date作成日.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Date作成日.Location = New System.Drawing.Point(12, 18)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.Size = New System.Drawing.Size(128, 20)
        Me.Date作成日.TabIndex = 2
        '
        'grp計画書
        '
        Me.grp計画書.Controls.Add(Me.cmb機能訓練計画書)
        Me.grp計画書.Location = New System.Drawing.Point(14, 21)
        Me.grp計画書.Name = "grp計画書"
        Me.grp計画書.Size = New System.Drawing.Size(335, 46)
        Me.grp計画書.TabIndex = 201
        Me.grp計画書.TabStop = False
        Me.grp計画書.Text = "評価する機能訓練計画書"
        '
        'cmb機能訓練計画書
        '
        Me.cmb機能訓練計画書.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb機能訓練計画書.FormattingEnabled = True
        Me.cmb機能訓練計画書.Location = New System.Drawing.Point(12, 18)
        Me.cmb機能訓練計画書.Name = "cmb機能訓練計画書"
        Me.cmb機能訓練計画書.Size = New System.Drawing.Size(310, 20)
        Me.cmb機能訓練計画書.TabIndex = 199
        '
        'd新規作成_H27機能訓練評価Dlg
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(394, 208)
        Me.Controls.Add(Me.gbタイトル)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d新規作成_H27機能訓練評価Dlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "新規作成します..."
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbタイトル.ResumeLayout(False)
        Me.gb評価日.ResumeLayout(False)
        Me.grp計画書.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbタイトル As System.Windows.Forms.GroupBox
    Friend WithEvents Date作成日 As MyDate
    Friend WithEvents cmb機能訓練計画書 As System.Windows.Forms.ComboBox
    Friend WithEvents gb評価日 As System.Windows.Forms.GroupBox
    Friend WithEvents grp計画書 As System.Windows.Forms.GroupBox
End Class
