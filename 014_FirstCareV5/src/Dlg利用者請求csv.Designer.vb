<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg利用者請求csv
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.btn個別 = New System.Windows.Forms.Button()
        Me.btn一覧 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn個別
        '
        Me.btn個別.Location = New System.Drawing.Point(12, 12)
        Me.btn個別.Name = "btn個別"
        Me.btn個別.Size = New System.Drawing.Size(112, 23)
        Me.btn個別.TabIndex = 0
        Me.btn個別.Text = "個別出力"
        Me.btn個別.UseVisualStyleBackColor = True
        '
        'btn一覧
        '
        Me.btn一覧.Location = New System.Drawing.Point(130, 12)
        Me.btn一覧.Name = "btn一覧"
        Me.btn一覧.Size = New System.Drawing.Size(112, 23)
        Me.btn一覧.TabIndex = 1
        Me.btn一覧.Text = "一覧出力"
        Me.btn一覧.UseVisualStyleBackColor = True
        '
        'Dlg利用者請求csv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(264, 51)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn一覧)
        Me.Controls.Add(Me.btn個別)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dlg利用者請求csv"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "利用者請求CSV出力"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn個別 As System.Windows.Forms.Button
    Friend WithEvents btn一覧 As System.Windows.Forms.Button
End Class
