Imports FirstCareV5
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dフリー版Honey_直前警告と終了のお知らせ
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.lbl利用期間_注記 = New System.Windows.Forms.Label()
        Me.lbl申込案内 = New System.Windows.Forms.Label()
        Me.lbl残り日付 = New System.Windows.Forms.Label()
        Me.lbl利用期間 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(495, 178)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(77, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(500, 180)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'lbl利用期間_注記
        '
        Me.lbl利用期間_注記.AutoSize = True
        Me.lbl利用期間_注記.Location = New System.Drawing.Point(100, 70)
        Me.lbl利用期間_注記.Name = "lbl利用期間_注記"
        Me.lbl利用期間_注記.Size = New System.Drawing.Size(199, 12)
        Me.lbl利用期間_注記.TabIndex = 8
        Me.lbl利用期間_注記.Text = "※令和03年3月サービス提供実績分まで"
        '
        'lbl申込案内
        '
        Me.lbl申込案内.AutoSize = True
        Me.lbl申込案内.Location = New System.Drawing.Point(31, 110)
        Me.lbl申込案内.Name = "lbl申込案内"
        Me.lbl申込案内.Size = New System.Drawing.Size(382, 12)
        Me.lbl申込案内.TabIndex = 6
        Me.lbl申込案内.Text = "令和03年4月以降の業務にご利用いただくには、継続のお申し込みが必要です。"
        '
        'lbl残り日付
        '
        Me.lbl残り日付.AutoSize = True
        Me.lbl残り日付.Location = New System.Drawing.Point(31, 130)
        Me.lbl残り日付.Name = "lbl残り日付"
        Me.lbl残り日付.Size = New System.Drawing.Size(593, 12)
        Me.lbl残り日付.TabIndex = 9
        Me.lbl残り日付.Text = "なお、ご利用期間経過後も、令和03年3月サービス提供分までの操作は可能です。返戻対応等完了するまで" &
    "ご利用ください。"
        '
        'lbl利用期間
        '
        Me.lbl利用期間.AutoSize = True
        Me.lbl利用期間.Location = New System.Drawing.Point(40, 50)
        Me.lbl利用期間.Name = "lbl利用期間"
        Me.lbl利用期間.Size = New System.Drawing.Size(177, 12)
        Me.lbl利用期間.TabIndex = 10
        Me.lbl利用期間.Text = "ご利用期間：令和03年4月30日まで"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(289, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "【ファーストケアHoney（フリー版）ご利用期間終了のお知らせ】"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(46, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(284, 12)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "■ファーストケア Honey（フリー版）継続のお申し込み詳細は"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Gray
        Me.PictureBox1.Location = New System.Drawing.Point(33, 100)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(580, 1)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(330, 160)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(30, 12)
        Me.LinkLabel1.TabIndex = 20
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "こちら"
        '
        'dフリー版Honey_直前警告と終了のお知らせ
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(637, 217)
        Me.ControlBox = False
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl利用期間)
        Me.Controls.Add(Me.lbl残り日付)
        Me.Controls.Add(Me.lbl利用期間_注記)
        Me.Controls.Add(Me.lbl申込案内)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dフリー版Honey_直前警告と終了のお知らせ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "【ファーストケアHoney（フリー版）ご利用期間終了のお知らせ】"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents lbl利用期間_注記 As Label
    Friend WithEvents lbl申込案内 As Label
    Friend WithEvents lbl残り日付 As Label
    Friend WithEvents lbl利用期間 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LinkLabel1 As LinkLabel
End Class
