<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dNew業務切替_支援提供住居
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pic現在のモード_支援 = New System.Windows.Forms.PictureBox()
        Me.pic現在のモード_提供 = New System.Windows.Forms.PictureBox()
        Me.pic現在のモード_居住 = New System.Windows.Forms.PictureBox()
        Me.MyImgボタン_支援 = New FirstCareV5.MyImageボタン()
        Me.MyImgボタン_提供 = New FirstCareV5.MyImageボタン()
        Me.MyImgボタン_居住 = New FirstCareV5.MyImageボタン()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic現在のモード_支援, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic現在のモード_提供, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic現在のモード_居住, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.高齢者住宅版_画面切替ダイアログ
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(499, 298)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'pic現在のモード_支援
        '
        Me.pic現在のモード_支援.Image = My.Resources.Resources.現在の業務モード_支援
        Me.pic現在のモード_支援.Location = New System.Drawing.Point(62, 131)
        Me.pic現在のモード_支援.Name = "pic現在のモード_支援"
        Me.pic現在のモード_支援.Size = New System.Drawing.Size(80, 80)
        Me.pic現在のモード_支援.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic現在のモード_支援.TabIndex = 2
        Me.pic現在のモード_支援.TabStop = False
        '
        'pic現在のモード_提供
        '
        Me.pic現在のモード_提供.Image = My.Resources.Resources.現在の業務モード_提供
        Me.pic現在のモード_提供.Location = New System.Drawing.Point(62, 131)
        Me.pic現在のモード_提供.Name = "pic現在のモード_提供"
        Me.pic現在のモード_提供.Size = New System.Drawing.Size(80, 80)
        Me.pic現在のモード_提供.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic現在のモード_提供.TabIndex = 3
        Me.pic現在のモード_提供.TabStop = False
        '
        'pic現在のモード_居住
        '
        Me.pic現在のモード_居住.Image = My.Resources.Resources.現在の業務モード_居住
        Me.pic現在のモード_居住.Location = New System.Drawing.Point(62, 131)
        Me.pic現在のモード_居住.Name = "pic現在のモード_居住"
        Me.pic現在のモード_居住.Size = New System.Drawing.Size(80, 80)
        Me.pic現在のモード_居住.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic現在のモード_居住.TabIndex = 4
        Me.pic現在のモード_居住.TabStop = False
        '
        'MyImgボタン_支援
        '
        Me.MyImgボタン_支援._MyIs選択状態 = False
        Me.MyImgボタン_支援._MyToolTip = Nothing
        Me.MyImgボタン_支援._Myイメージ_クリック = My.Resources.Resources.切替アイコン_支援モード_クリック
        Me.MyImgボタン_支援._Myイメージ_フォーカス = My.Resources.Resources.切替アイコン_支援モード_MO
        Me.MyImgボタン_支援._Myイメージ_無効 = My.Resources.Resources.切替アイコン_支援モード_無効
        Me.MyImgボタン_支援._Myイメージ_通常 = My.Resources.Resources.切替アイコン_支援モード
        Me.MyImgボタン_支援._Myイメージ_選択 = My.Resources.Resources.切替アイコン_支援モード_クリック
        Me.MyImgボタン_支援._Myボタンタイプ = FCLib.en.ButtonType.Button
        Me.MyImgボタン_支援._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.MyImgボタン_支援._My文字列 = Nothing
        Me.MyImgボタン_支援.Location = New System.Drawing.Point(372, 171)
        Me.MyImgボタン_支援.Name = "MyImgボタン_支援"
        Me.MyImgボタン_支援.Size = New System.Drawing.Size(80, 85)
        Me.MyImgボタン_支援.TabIndex = 8
        '
        'MyImgボタン_提供
        '
        Me.MyImgボタン_提供._MyIs選択状態 = False
        Me.MyImgボタン_提供._MyToolTip = Nothing
        Me.MyImgボタン_提供._Myイメージ_クリック = My.Resources.Resources.切替アイコン_提供モード_クリック
        Me.MyImgボタン_提供._Myイメージ_フォーカス = My.Resources.Resources.切替アイコン_提供モード_MO
        Me.MyImgボタン_提供._Myイメージ_無効 = My.Resources.Resources.切替アイコン_提供モード_無効
        Me.MyImgボタン_提供._Myイメージ_通常 = My.Resources.Resources.切替アイコン_提供モード
        Me.MyImgボタン_提供._Myイメージ_選択 = My.Resources.Resources.切替アイコン_提供モード_クリック
        Me.MyImgボタン_提供._Myボタンタイプ = FCLib.en.ButtonType.Button
        Me.MyImgボタン_提供._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.MyImgボタン_提供._My文字列 = Nothing
        Me.MyImgボタン_提供.Location = New System.Drawing.Point(279, 171)
        Me.MyImgボタン_提供.Name = "MyImgボタン_提供"
        Me.MyImgボタン_提供.Size = New System.Drawing.Size(80, 85)
        Me.MyImgボタン_提供.TabIndex = 9
        '
        'MyImgボタン_居住
        '
        Me.MyImgボタン_居住._MyIs選択状態 = False
        Me.MyImgボタン_居住._MyToolTip = Nothing
        Me.MyImgボタン_居住._Myイメージ_クリック = My.Resources.Resources.切替アイコン_居住モード_クリック
        Me.MyImgボタン_居住._Myイメージ_フォーカス = My.Resources.Resources.切替アイコン_居住モード_MO
        Me.MyImgボタン_居住._Myイメージ_無効 = My.Resources.Resources.切替アイコン_居住モード_無効
        Me.MyImgボタン_居住._Myイメージ_通常 = My.Resources.Resources.切替アイコン_居住モード
        Me.MyImgボタン_居住._Myイメージ_選択 = My.Resources.Resources.切替アイコン_居住モード_クリック
        Me.MyImgボタン_居住._Myボタンタイプ = FCLib.en.ButtonType.Button
        Me.MyImgボタン_居住._Myボタン現在状態 = FCLib.en.ボタン_表示状態.通常
        Me.MyImgボタン_居住._My文字列 = Nothing
        Me.MyImgボタン_居住.Location = New System.Drawing.Point(324, 82)
        Me.MyImgボタン_居住.Name = "MyImgボタン_居住"
        Me.MyImgボタン_居住.Size = New System.Drawing.Size(80, 85)
        Me.MyImgボタン_居住.TabIndex = 10
        '
        'dNew業務切替_支援提供住居
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(499, 298)
        Me.Controls.Add(Me.MyImgボタン_居住)
        Me.Controls.Add(Me.MyImgボタン_提供)
        Me.Controls.Add(Me.MyImgボタン_支援)
        Me.Controls.Add(Me.pic現在のモード_居住)
        Me.Controls.Add(Me.pic現在のモード_提供)
        Me.Controls.Add(Me.pic現在のモード_支援)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dNew業務切替_支援提供住居"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "業務切替"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic現在のモード_支援, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic現在のモード_提供, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic現在のモード_居住, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic現在のモード_支援 As System.Windows.Forms.PictureBox
    Friend WithEvents pic現在のモード_提供 As System.Windows.Forms.PictureBox
    Friend WithEvents pic現在のモード_居住 As System.Windows.Forms.PictureBox
    Friend WithEvents MyImgボタン_支援 As FirstCareV5.MyImageボタン
    Friend WithEvents MyImgボタン_提供 As FirstCareV5.MyImageボタン
    Friend WithEvents MyImgボタン_居住 As FirstCareV5.MyImageボタン
End Class
