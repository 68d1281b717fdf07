<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class d住所地特例_仕様変更通知ダイアログ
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chk再表示しない = New System.Windows.Forms.CheckBox()
        Me.lbl保存場所 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(433, 113)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "被保険者証に住所地特例の利用者が登録されています。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ファーストケアでは住所地特例の解釈と仕様を変更しました。" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "お手数ですが、<<利用者情報>><住所地特例>画面で" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "施設所在保険者を設定してください。" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "「ＯＫ」で、住所地特例の利用者をテキスト出力します。"
        '
        'chk再表示しない
        '
        Me.chk再表示しない.AutoSize = True
        Me.chk再表示しない.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk再表示しない.Location = New System.Drawing.Point(15, 229)
        Me.chk再表示しない.Name = "chk再表示しない"
        Me.chk再表示しない.Size = New System.Drawing.Size(210, 19)
        Me.chk再表示しない.TabIndex = 1
        Me.chk再表示しない.Text = "今後このメッセージを出力しない"
        Me.chk再表示しない.UseVisualStyleBackColor = True
        '
        'lbl保存場所
        '
        Me.lbl保存場所.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl保存場所.Location = New System.Drawing.Point(12, 138)
        Me.lbl保存場所.Name = "lbl保存場所"
        Me.lbl保存場所.Size = New System.Drawing.Size(433, 69)
        Me.lbl保存場所.TabIndex = 2
        Me.lbl保存場所.Text = "保存場所"
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Location = New System.Drawing.Point(347, 222)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(98, 31)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'd住所地特例_仕様変更通知ダイアログ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 264)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lbl保存場所)
        Me.Controls.Add(Me.chk再表示しない)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "d住所地特例_仕様変更通知ダイアログ"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "FirstcareV6"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents chk再表示しない As CheckBox
    Friend WithEvents lbl保存場所 As Label
    Friend WithEvents btnOK As Button
End Class
