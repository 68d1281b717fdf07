' Written from the controls c登録_NewType_部屋情報画面 uses, in the form of the holiday screen's designer (f登録_祝祭日画面).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f登録_NewType_部屋情報画面
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.My登録情報_その他情報PageButton1 = New FirstCareV5.My登録情報_その他情報PageButton()
        Me.dgv部屋 = New System.Windows.Forms.DataGridView()
        Me.SuspendLayout()
        Me.btn保存.Location = New System.Drawing.Point(10, 46)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(90, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.My登録情報_その他情報PageButton1.Location = New System.Drawing.Point(106, 38)
        Me.My登録情報_その他情報PageButton1.Name = "My登録情報_その他情報PageButton1"
        Me.My登録情報_その他情報PageButton1.Size = New System.Drawing.Size(600, 42)
        Me.dgv部屋.Location = New System.Drawing.Point(10, 80)
        Me.dgv部屋.Name = "dgv部屋"
        Me.dgv部屋.Size = New System.Drawing.Size(960, 500)
        '
        'f登録_NewType_部屋情報画面
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ClientSize = New System.Drawing.Size(980, 400)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.My登録情報_その他情報PageButton1)
        Me.Controls.Add(Me.dgv部屋)
        Me.Name = "f登録_NewType_部屋情報画面"
        Me.Text = "部屋情報"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents My登録情報_その他情報PageButton1 As FirstCareV5.My登録情報_その他情報PageButton
    Friend WithEvents dgv部屋 As System.Windows.Forms.DataGridView
End Class
