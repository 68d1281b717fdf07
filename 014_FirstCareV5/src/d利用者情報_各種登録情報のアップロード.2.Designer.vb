<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d利用者情報_各種登録情報のアップロード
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblタイトル = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblタイトル
        '
        Me.lblタイトル.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblタイトル.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblタイトル.Font = New System.Drawing.Font("MS UI Gothic", 14.0!)
        Me.lblタイトル.Location = New System.Drawing.Point(0, 0)
        Me.lblタイトル.Name = "lblタイトル"
        Me.lblタイトル.Size = New System.Drawing.Size(824, 27)
        Me.lblタイトル.TabIndex = 10
        Me.lblタイトル.Text = "各種登録情報のアップロード"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 11.0!)
        Me.Button1.Location = New System.Drawing.Point(336, 206)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 41)
        Me.Button1.TabIndex = 42
        Me.Button1.Text = "アップロード"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'd利用者情報_各種登録情報のアップロード
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 255)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblタイトル)
        Me.Name = "d利用者情報_各種登録情報のアップロード"
        Me.Text = "各種登録情報"
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents lblタイトル As Label
    Public WithEvents Button1 As Button
End Class
