<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgサテライト_本部ST併用スケジュール登録警告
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgサテライト_本部ST併用スケジュール登録警告))
    Me.OK_Button = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.lblターミナル加算の記述 = New System.Windows.Forms.Label()
    Me.SuspendLayout()
    '
    'OK_Button
    '
    Me.OK_Button.Location = New System.Drawing.Point(229, 189)
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.Size = New System.Drawing.Size(81, 36)
    Me.OK_Button.TabIndex = 0
    Me.OK_Button.Text = "OK"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.Label1.Location = New System.Drawing.Point(9, 18)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(525, 156)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = resources.GetString("Label1.Text")
    '
    'lblターミナル加算の記述
    '
    Me.lblターミナル加算の記述.AutoSize = True
    Me.lblターミナル加算の記述.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
    Me.lblターミナル加算の記述.Location = New System.Drawing.Point(12, 62)
    Me.lblターミナル加算の記述.Name = "lblターミナル加算の記述"
    Me.lblターミナル加算の記述.Size = New System.Drawing.Size(441, 13)
    Me.lblターミナル加算の記述.TabIndex = 2
    Me.lblターミナル加算の記述.Text = "（ターミナルケア加算は死亡日または死亡前の最後の利用日で算定）"
    '
    'dlgサテライト_本部ST併用スケジュール登録警告
    '
    Me.AcceptButton = Me.OK_Button
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.ClientSize = New System.Drawing.Size(539, 237)
    Me.Controls.Add(Me.lblターミナル加算の記述)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.OK_Button)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "dlgサテライト_本部ST併用スケジュール登録警告"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents OK_Button As System.Windows.Forms.Button
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents lblターミナル加算の記述 As System.Windows.Forms.Label

End Class
