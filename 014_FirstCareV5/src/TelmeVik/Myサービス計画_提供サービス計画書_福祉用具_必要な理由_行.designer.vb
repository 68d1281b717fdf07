Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.Pnl必要な理由 = New System.Windows.Forms.Panel()
        Me.Txt必要な理由No = New System.Windows.Forms.TextBox()
        Me.Txt必要な理由 = New System.Windows.Forms.TextBox()
        Me.Pnl必要な理由.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pnl必要な理由
        '
        Me.Pnl必要な理由.BackColor = System.Drawing.Color.Transparent
        Me.Pnl必要な理由.Controls.Add(Me.Txt必要な理由No)
        Me.Pnl必要な理由.Controls.Add(Me.Txt必要な理由)
        Me.Pnl必要な理由.Location = New System.Drawing.Point(1, 1)
        Me.Pnl必要な理由.Margin = New System.Windows.Forms.Padding(1)
        Me.Pnl必要な理由.Name = "Pnl必要な理由"
        Me.Pnl必要な理由.Size = New System.Drawing.Size(739, 50)
        Me.Pnl必要な理由.TabIndex = 0
        '
        'Txt必要な理由No
        '
        Me.Txt必要な理由No.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Txt必要な理由No.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt必要な理由No.Location = New System.Drawing.Point(2, 4)
        Me.Txt必要な理由No.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt必要な理由No.MaxLength = 5
        Me.Txt必要な理由No.Multiline = True
        Me.Txt必要な理由No.Name = "Txt必要な理由No"
        Me.Txt必要な理由No.Size = New System.Drawing.Size(46, 42)
        Me.Txt必要な理由No.TabIndex = 0
        Me.Txt必要な理由No.Tag = "福祉用具貸与計画書_必要な理由No,varchar"
        Me.Txt必要な理由No.Text = "１２３４５"
        '
        'Txt必要な理由
        '
        Me.Txt必要な理由.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt必要な理由.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Txt必要な理由.Location = New System.Drawing.Point(51, 4)
        Me.Txt必要な理由.Margin = New System.Windows.Forms.Padding(0)
        Me.Txt必要な理由.MaxLength = 168
        Me.Txt必要な理由.Multiline = True
        Me.Txt必要な理由.Name = "Txt必要な理由"
        Me.Txt必要な理由.Size = New System.Drawing.Size(682, 42)
        Me.Txt必要な理由.TabIndex = 1
        Me.Txt必要な理由.Tag = "福祉用具が必要な理由,varchar,500"
        Me.Txt必要な理由.Text = "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & vbCrLf & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６" & vbCrLf & "１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６７８９０１２３４５６"
        '
        'Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Pnl必要な理由)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Myサービス計画_提供サービス計画書_福祉用具_必要な理由_行"
        Me.Size = New System.Drawing.Size(746, 52)
        Me.Pnl必要な理由.ResumeLayout(False)
        Me.Pnl必要な理由.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pnl必要な理由 As System.Windows.Forms.Panel
    Friend WithEvents Txt必要な理由 As System.Windows.Forms.TextBox
    Friend WithEvents Txt必要な理由No As System.Windows.Forms.TextBox

End Class
