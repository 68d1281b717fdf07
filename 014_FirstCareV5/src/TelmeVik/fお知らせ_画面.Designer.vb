Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fお知らせ_画面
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fお知らせ_画面))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.MyImageボタン2 = New FirstCareV5.MyImageボタン()
        Me.MyImageボタン1 = New FirstCareV5.MyImageボタン()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(71, 115)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(863, 481)
        Me.WebBrowser1.TabIndex = 3
        Me.WebBrowser1.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(67, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(867, 481)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "ご利用いただいているパソコンがインターネットに接続されている場合は、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ミライソフトからのお知らせを随時、表示しております。　　　　　　　　　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "インターネッ" &
    "トに接続しているパソコンで下記アドレスを入力し、　　　　　" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "お知らせをご確認ください。                                                           "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label2.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(270, 437)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(425, 21)
        Me.LinkLabel1.TabIndex = 6
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://news.example/category/service-info/"
        Me.LinkLabel1.Visible = False
        '
        'MyImageボタン2
        '
        Me.MyImageボタン2._MyIs選択状態 = False
        Me.MyImageボタン2._MyToolTip = Nothing
        Me.MyImageボタン2._Myイメージ_クリック = CType(resources.GetObject("MyImageボタン2._Myイメージ_クリック"), System.Drawing.Image)
        Me.MyImageボタン2._Myイメージ_フォーカス = CType(resources.GetObject("MyImageボタン2._Myイメージ_フォーカス"), System.Drawing.Image)
        Me.MyImageボタン2._Myイメージ_無効 = Nothing
        Me.MyImageボタン2._Myイメージ_通常 = CType(resources.GetObject("MyImageボタン2._Myイメージ_通常"), System.Drawing.Image)
        Me.MyImageボタン2._Myイメージ_選択 = Nothing
        Me.MyImageボタン2._Myボタンタイプ = CType(0, FCLib.en.ButtonType)
        Me.MyImageボタン2._Myボタン現在状態 = CType(0, FCLib.en.ボタン_表示状態)
        Me.MyImageボタン2._My文字列 = Nothing
        Me.MyImageボタン2.BackColor = System.Drawing.Color.Transparent
        Me.MyImageボタン2.Location = New System.Drawing.Point(627, 68)
        Me.MyImageボタン2.Name = "MyImageボタン2"
        Me.MyImageボタン2.Size = New System.Drawing.Size(153, 24)
        Me.MyImageボタン2.TabIndex = 7
        '
        'MyImageボタン1
        '
        Me.MyImageボタン1._MyIs選択状態 = False
        Me.MyImageボタン1._MyToolTip = Nothing
        Me.MyImageボタン1._Myイメージ_クリック = CType(resources.GetObject("MyImageボタン1._Myイメージ_クリック"), System.Drawing.Image)
        Me.MyImageボタン1._Myイメージ_フォーカス = CType(resources.GetObject("MyImageボタン1._Myイメージ_フォーカス"), System.Drawing.Image)
        Me.MyImageボタン1._Myイメージ_無効 = Nothing
        Me.MyImageボタン1._Myイメージ_通常 = CType(resources.GetObject("MyImageボタン1._Myイメージ_通常"), System.Drawing.Image)
        Me.MyImageボタン1._Myイメージ_選択 = Nothing
        Me.MyImageボタン1._Myボタンタイプ = CType(0, FCLib.en.ButtonType)
        Me.MyImageボタン1._Myボタン現在状態 = CType(0, FCLib.en.ボタン_表示状態)
        Me.MyImageボタン1._My文字列 = Nothing
        Me.MyImageボタン1.BackColor = System.Drawing.Color.Transparent
        Me.MyImageボタン1.Location = New System.Drawing.Point(786, 68)
        Me.MyImageボタン1.Name = "MyImageボタン1"
        Me.MyImageボタン1.Size = New System.Drawing.Size(153, 24)
        Me.MyImageボタン1.TabIndex = 5
        '
        'fお知らせ_画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackgroundImage = Global.FirstCareV5.My.Resources.Resources.BK_支援_0_お知らせ_背景1
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.MyImageボタン2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.MyImageボタン1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.WebBrowser1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fお知らせ_画面"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents Label2 As Label
    Friend WithEvents MyImageボタン1 As MyImageボタン
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents MyImageボタン2 As MyImageボタン
End Class
