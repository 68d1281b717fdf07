<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dアサインPro予定情報アップロード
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

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dアサインPro予定情報アップロード))
        Me.btn実行 = New System.Windows.Forms.Button()
        Me.btn閉じる = New System.Windows.Forms.Button()
        Me.btn参照 = New System.Windows.Forms.Button()
        Me.txtデータファイル = New FirstCareV5.cLabelextender()
        Me.SuspendLayout()
        '
        'btn実行
        '
        Me.btn実行.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn実行.Location = New System.Drawing.Point(79, 364)
        Me.btn実行.Name = "btn実行"
        Me.btn実行.Size = New System.Drawing.Size(225, 92)
        Me.btn実行.TabIndex = 6
        Me.btn実行.Text = "実行"
        Me.btn実行.UseVisualStyleBackColor = True
        '
        'btn閉じる
        '
        Me.btn閉じる.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold)
        Me.btn閉じる.Location = New System.Drawing.Point(380, 364)
        Me.btn閉じる.Name = "btn閉じる"
        Me.btn閉じる.Size = New System.Drawing.Size(225, 92)
        Me.btn閉じる.TabIndex = 7
        Me.btn閉じる.Text = "キャンセル"
        Me.btn閉じる.UseVisualStyleBackColor = True
        '
        'btn参照
        '
        Me.btn参照.Font = New System.Drawing.Font("メイリオ", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn参照.Location = New System.Drawing.Point(478, 38)
        Me.btn参照.Name = "btn参照"
        Me.btn参照.Size = New System.Drawing.Size(56, 83)
        Me.btn参照.TabIndex = 5
        Me.btn参照.Text = "…"
        Me.btn参照.UseVisualStyleBackColor = True
        Me.btn参照.Visible = False
        '
        'txtデータファイル
        '
        Me.txtデータファイル.BackColor = System.Drawing.Color.Black
        Me.txtデータファイル.CornerRadius = 4
        Me.txtデータファイル.Depth = 10
        Me.txtデータファイル.Font = New System.Drawing.Font("メイリオ", 18.0!)
        Me.txtデータファイル.GradientEndColor = System.Drawing.Color.Black
        Me.txtデータファイル.HilightColor = System.Drawing.Color.White
        Me.txtデータファイル.LeftImageOff = True
        Me.txtデータファイル.Location = New System.Drawing.Point(12, 52)
        Me.txtデータファイル.Name = "txtデータファイル"
        Me.txtデータファイル.Radius = 10
        Me.txtデータファイル.ResizeRootFont = False
        Me.txtデータファイル.RootFontSize = 12
        Me.txtデータファイル.Size = New System.Drawing.Size(547, 55)
        Me.txtデータファイル.TabIndex = 3
        Me.txtデータファイル.TailLength = 7
        '
        'dアサインPro予定情報アップロード
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 495)
        Me.Controls.Add(Me.btn参照)
        Me.Controls.Add(Me.txtデータファイル)
        Me.Controls.Add(Me.btn閉じる)
        Me.Controls.Add(Me.btn実行)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dアサインPro予定情報アップロード"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "予定情報アップロード"
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents btn実行 As Button
    Private WithEvents btn閉じる As Button
    Private WithEvents btn参照 As Button
    Private WithEvents txtデータファイル As cLabelextender
End Class
