<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _fプログラム開始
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
        Me.components = New System.ComponentModel.Container()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.zBaseタブボタン = New System.Windows.Forms.Panel()
        Me.zBaseステータス = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MIB_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.zBaseステータス.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.共通_背景
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1012, 666)
        Me.Panel1.TabIndex = 0
        '
        'zBaseタブボタン
        '
        Me.zBaseタブボタン.BackColor = System.Drawing.Color.Transparent
        Me.zBaseタブボタン.Location = New System.Drawing.Point(0, 0)
        Me.zBaseタブボタン.Name = "zBaseタブボタン"
        Me.zBaseタブボタン.Size = New System.Drawing.Size(1012, 38)
        Me.zBaseタブボタン.TabIndex = 1
        Me.zBaseタブボタン.Visible = False
        '
        'zBaseステータス
        '
        Me.zBaseステータス.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.zBaseステータス.Controls.Add(Me.WebBrowser1)
        Me.zBaseステータス.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.zBaseステータス.Location = New System.Drawing.Point(0, 704)
        Me.zBaseステータス.Name = "zBaseステータス"
        Me.zBaseステータス.Size = New System.Drawing.Size(1012, 24)
        Me.zBaseステータス.TabIndex = 2
        Me.zBaseステータス.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.AllowWebBrowserDrop = False
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.Margin = New System.Windows.Forms.Padding(0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScrollBarsEnabled = False
        Me.WebBrowser1.Size = New System.Drawing.Size(1012, 24)
        Me.WebBrowser1.TabIndex = 0
        Me.WebBrowser1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'MIB_Timer
        '
        Me.MIB_Timer.Interval = 1000
        '
        '_fプログラム開始
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1012, 728)
        Me.Controls.Add(Me.zBaseタブボタン)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.zBaseステータス)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "_fプログラム開始"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.zBaseステータス.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents zBaseタブボタン As System.Windows.Forms.Panel
    Friend WithEvents zBaseステータス As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MIB_Timer As System.Windows.Forms.Timer
End Class
