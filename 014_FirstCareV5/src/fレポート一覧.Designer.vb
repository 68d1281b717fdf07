<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fレポート一覧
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.myTimer = New System.Windows.Forms.Timer(Me.components)
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.lbl期限 = New System.Windows.Forms.Label()
        Me.lbl時間帯 = New System.Windows.Forms.Label()
        Me.btn検索条件設定 = New System.Windows.Forms.Button()
        Me.btnクリア = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn設定 = New System.Windows.Forms.Button()
        Me.btn発行 = New System.Windows.Forms.Button()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.LinkLbl最初へ = New System.Windows.Forms.LinkLabel()
        Me.LinkLbl前へ = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLblページ遷移5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLbl次へ = New System.Windows.Forms.LinkLabel()
        Me.LinkLbl最後へ = New System.Windows.Forms.LinkLabel()
        Me.dgvHeader = New FirstCareV5.MyReportDataGridView()
        Me.pnl申し送り = New System.Windows.Forms.Panel()
        Me.dgv申し送り = New FirstCareV5.MyReportDataGridView()
        Me.SuspendLayout()
        '
        'myTimer
        '
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(10, 5)
        Me.My日付表示パネル1.Size = New System.Drawing.Size(200, 30)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.Controls.Add(Me.My日付表示パネル1)
        '
        'lbl期限
        '
        Me.lbl期限.Location = New System.Drawing.Point(220, 12)
        Me.lbl期限.Size = New System.Drawing.Size(150, 23)
        Me.lbl期限.Name = "lbl期限"
        Me.lbl期限.Text = ""
        Me.Controls.Add(Me.lbl期限)
        '
        'lbl時間帯
        '
        Me.lbl時間帯.Location = New System.Drawing.Point(380, 12)
        Me.lbl時間帯.Size = New System.Drawing.Size(400, 23)
        Me.lbl時間帯.Name = "lbl時間帯"
        Me.lbl時間帯.Text = ""
        Me.Controls.Add(Me.lbl時間帯)
        '
        'btn検索条件設定
        '
        Me.btn検索条件設定.Location = New System.Drawing.Point(10, 40)
        Me.btn検索条件設定.Size = New System.Drawing.Size(110, 23)
        Me.btn検索条件設定.Name = "btn検索条件設定"
        Me.btn検索条件設定.Text = "検索条件設定"
        Me.btn検索条件設定.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn検索条件設定)
        '
        'btnクリア
        '
        Me.btnクリア.Location = New System.Drawing.Point(125, 40)
        Me.btnクリア.Size = New System.Drawing.Size(80, 23)
        Me.btnクリア.Name = "btnクリア"
        Me.btnクリア.Text = "クリア"
        Me.btnクリア.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btnクリア)
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(210, 40)
        Me.btn印刷.Size = New System.Drawing.Size(80, 23)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn印刷)
        '
        'btn設定
        '
        Me.btn設定.Location = New System.Drawing.Point(295, 40)
        Me.btn設定.Size = New System.Drawing.Size(80, 23)
        Me.btn設定.Name = "btn設定"
        Me.btn設定.Text = "設定"
        Me.btn設定.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn設定)
        '
        'btn発行
        '
        Me.btn発行.Location = New System.Drawing.Point(380, 40)
        Me.btn発行.Size = New System.Drawing.Size(80, 23)
        Me.btn発行.Name = "btn発行"
        Me.btn発行.Text = "発行"
        Me.btn発行.UseVisualStyleBackColor = True
        Me.Controls.Add(Me.btn発行)
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(470, 45)
        Me.lbl表示件数.Size = New System.Drawing.Size(260, 23)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Text = ""
        Me.Controls.Add(Me.lbl表示件数)
        '
        'LinkLbl最初へ
        '
        Me.LinkLbl最初へ.Location = New System.Drawing.Point(735, 45)
        Me.LinkLbl最初へ.Size = New System.Drawing.Size(30, 23)
        Me.LinkLbl最初へ.Name = "LinkLbl最初へ"
        Me.LinkLbl最初へ.Text = "<<"
        Me.Controls.Add(Me.LinkLbl最初へ)
        '
        'LinkLbl前へ
        '
        Me.LinkLbl前へ.Location = New System.Drawing.Point(765, 45)
        Me.LinkLbl前へ.Size = New System.Drawing.Size(25, 23)
        Me.LinkLbl前へ.Name = "LinkLbl前へ"
        Me.LinkLbl前へ.Text = "<"
        Me.Controls.Add(Me.LinkLbl前へ)
        '
        'LinkLblページ遷移1
        '
        Me.LinkLblページ遷移1.Location = New System.Drawing.Point(790, 45)
        Me.LinkLblページ遷移1.Size = New System.Drawing.Size(26, 23)
        Me.LinkLblページ遷移1.Name = "LinkLblページ遷移1"
        Me.LinkLblページ遷移1.Text = "1"
        Me.Controls.Add(Me.LinkLblページ遷移1)
        '
        'LinkLblページ遷移2
        '
        Me.LinkLblページ遷移2.Location = New System.Drawing.Point(818, 45)
        Me.LinkLblページ遷移2.Size = New System.Drawing.Size(26, 23)
        Me.LinkLblページ遷移2.Name = "LinkLblページ遷移2"
        Me.LinkLblページ遷移2.Text = "2"
        Me.Controls.Add(Me.LinkLblページ遷移2)
        '
        'LinkLblページ遷移3
        '
        Me.LinkLblページ遷移3.Location = New System.Drawing.Point(846, 45)
        Me.LinkLblページ遷移3.Size = New System.Drawing.Size(26, 23)
        Me.LinkLblページ遷移3.Name = "LinkLblページ遷移3"
        Me.LinkLblページ遷移3.Text = "3"
        Me.Controls.Add(Me.LinkLblページ遷移3)
        '
        'LinkLblページ遷移4
        '
        Me.LinkLblページ遷移4.Location = New System.Drawing.Point(874, 45)
        Me.LinkLblページ遷移4.Size = New System.Drawing.Size(26, 23)
        Me.LinkLblページ遷移4.Name = "LinkLblページ遷移4"
        Me.LinkLblページ遷移4.Text = "4"
        Me.Controls.Add(Me.LinkLblページ遷移4)
        '
        'LinkLblページ遷移5
        '
        Me.LinkLblページ遷移5.Location = New System.Drawing.Point(902, 45)
        Me.LinkLblページ遷移5.Size = New System.Drawing.Size(26, 23)
        Me.LinkLblページ遷移5.Name = "LinkLblページ遷移5"
        Me.LinkLblページ遷移5.Text = "5"
        Me.Controls.Add(Me.LinkLblページ遷移5)
        '
        'LinkLbl次へ
        '
        Me.LinkLbl次へ.Location = New System.Drawing.Point(930, 45)
        Me.LinkLbl次へ.Size = New System.Drawing.Size(25, 23)
        Me.LinkLbl次へ.Name = "LinkLbl次へ"
        Me.LinkLbl次へ.Text = ">"
        Me.Controls.Add(Me.LinkLbl次へ)
        '
        'LinkLbl最後へ
        '
        Me.LinkLbl最後へ.Location = New System.Drawing.Point(955, 45)
        Me.LinkLbl最後へ.Size = New System.Drawing.Size(30, 23)
        Me.LinkLbl最後へ.Name = "LinkLbl最後へ"
        Me.LinkLbl最後へ.Text = ">>"
        Me.Controls.Add(Me.LinkLbl最後へ)
        '
        'dgvHeader
        '
        Me.dgvHeader.Location = New System.Drawing.Point(10, 70)
        Me.dgvHeader.Size = New System.Drawing.Size(960, 28)
        Me.dgvHeader.Name = "dgvHeader"
        Me.dgvHeader.AllowUserToAddRows = False
        Me.dgvHeader.RowHeadersVisible = False
        Me.dgvHeader.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.Controls.Add(Me.dgvHeader)
        '
        'pnl申し送り
        '
        Me.pnl申し送り.Location = New System.Drawing.Point(10, 98)
        Me.pnl申し送り.Size = New System.Drawing.Size(980, 595)
        Me.pnl申し送り.Name = "pnl申し送り"
        Me.pnl申し送り.AutoScroll = True
        Me.Controls.Add(Me.pnl申し送り)
        '
        'dgv申し送り
        '
        Me.dgv申し送り.Location = New System.Drawing.Point(0, 0)
        Me.dgv申し送り.Size = New System.Drawing.Size(960, 0)
        Me.dgv申し送り.Name = "dgv申し送り"
        Me.dgv申し送り.AllowUserToAddRows = False
        Me.dgv申し送り.RowHeadersVisible = False
        Me.dgv申し送り.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgv申し送り.AutoGenerateColumns = False
        Me.pnl申し送り.Controls.Add(Me.dgv申し送り)
        '
        'fレポート一覧
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Name = "fレポート一覧"
        Me.Text = "レポート一覧"
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents myTimer As System.Windows.Forms.Timer
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents lbl期限 As System.Windows.Forms.Label
    Friend WithEvents lbl時間帯 As System.Windows.Forms.Label
    Friend WithEvents btn検索条件設定 As System.Windows.Forms.Button
    Friend WithEvents btnクリア As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn設定 As System.Windows.Forms.Button
    Friend WithEvents btn発行 As System.Windows.Forms.Button
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents LinkLbl最初へ As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLbl前へ As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLblページ遷移5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLbl次へ As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLbl最後へ As System.Windows.Forms.LinkLabel
    Friend WithEvents dgvHeader As FirstCareV5.MyReportDataGridView
    Friend WithEvents pnl申し送り As System.Windows.Forms.Panel
    Friend WithEvents dgv申し送り As FirstCareV5.MyReportDataGridView
End Class
