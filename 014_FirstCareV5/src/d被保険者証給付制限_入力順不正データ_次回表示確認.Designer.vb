<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d被保険者証給付制限_入力順不正データ_次回表示確認
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.btn表示しない = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn表示する = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMessageFile = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn表示しない
        '
        Me.btn表示しない.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn表示しない.Location = New System.Drawing.Point(374, 197)
        Me.btn表示しない.Name = "btn表示しない"
        Me.btn表示しない.Size = New System.Drawing.Size(150, 23)
        Me.btn表示しない.TabIndex = 0
        Me.btn表示しない.Text = "表示しない"
        Me.btn表示しない.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(394, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ご利用者様の被保険者証の確認と修正は終わりましたでしょうか。"
        '
        'btn表示する
        '
        Me.btn表示する.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn表示する.Location = New System.Drawing.Point(215, 197)
        Me.btn表示する.Name = "btn表示する"
        Me.btn表示する.Size = New System.Drawing.Size(150, 23)
        Me.btn表示する.TabIndex = 0
        Me.btn表示する.Text = "表示する"
        Me.btn表示する.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(323, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "対象となった利用者様のお名前、内容はデスクトップに"
        '
        'lblMessageFile
        '
        Me.lblMessageFile.AutoSize = True
        Me.lblMessageFile.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessageFile.Location = New System.Drawing.Point(13, 75)
        Me.lblMessageFile.Name = "lblMessageFile"
        Me.lblMessageFile.Size = New System.Drawing.Size(249, 15)
        Me.lblMessageFile.TabIndex = 3
        Me.lblMessageFile.Text = "「{0}」というファイル名で保存されています。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(490, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "次回ログイン時も当メッセージを表示する場合は、「表示する」をクリックしてください。"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(515, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "次回ログイン時に当メッセージを表示しない場合は、「表示しない」をクリックしてください。"
        '
        'd被保険者証給付制限_入力順不正データ_次回表示確認
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(536, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblMessageFile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn表示する)
        Me.Controls.Add(Me.btn表示しない)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d被保険者証給付制限_入力順不正データ_次回表示確認"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "給付制限・負担割合証　有効期間・入力順確認データ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn表示しない As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn表示する As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblMessageFile As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
End Class
