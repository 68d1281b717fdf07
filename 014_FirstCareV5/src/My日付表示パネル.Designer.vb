<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class My日付表示パネル
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.pic背景 = New System.Windows.Forms.PictureBox()
        Me.pic表示枠 = New System.Windows.Forms.PictureBox()
        Me.lbl年月_年 = New System.Windows.Forms.Label()
        Me.lbl年月_曜日 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_年 = New System.Windows.Forms.Label()
        Me.lbl年月_月 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_月 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_日 = New System.Windows.Forms.Label()
        Me.lbl年月_日 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_年号 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_秒 = New System.Windows.Forms.Label()
        Me.lbl年月_分 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_分 = New System.Windows.Forms.Label()
        Me.lbl年月_タイトル_時 = New System.Windows.Forms.Label()
        Me.lbl年月_秒 = New System.Windows.Forms.Label()
        Me.lbl年月_時 = New System.Windows.Forms.Label()
        CType(Me.pic背景, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic表示枠, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic背景
        '
        Me.pic背景.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pic背景.Image = My.Resources.ネームプレート_3_プラン
        Me.pic背景.Location = New System.Drawing.Point(0, 0)
        Me.pic背景.Name = "pic背景"
        Me.pic背景.Size = New System.Drawing.Size(712, 57)
        Me.pic背景.TabIndex = 61
        Me.pic背景.TabStop = False
        '
        'pic表示枠
        '
        Me.pic表示枠.Image = My.Resources.名前欄_3予定_長バー
        Me.pic表示枠.Location = New System.Drawing.Point(3, 5)
        Me.pic表示枠.Name = "pic表示枠"
        Me.pic表示枠.Size = New System.Drawing.Size(393, 37)
        Me.pic表示枠.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic表示枠.TabIndex = 454
        Me.pic表示枠.TabStop = False
        '
        'lbl年月_年
        '
        Me.lbl年月_年.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_年.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_年.Location = New System.Drawing.Point(52, 17)
        Me.lbl年月_年.Name = "lbl年月_年"
        Me.lbl年月_年.Size = New System.Drawing.Size(34, 21)
        Me.lbl年月_年.TabIndex = 473
        Me.lbl年月_年.Text = "19"
        Me.lbl年月_年.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl年月_曜日
        '
        Me.lbl年月_曜日.AutoSize = True
        Me.lbl年月_曜日.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_曜日.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_曜日.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl年月_曜日.Location = New System.Drawing.Point(203, 25)
        Me.lbl年月_曜日.Name = "lbl年月_曜日"
        Me.lbl年月_曜日.Size = New System.Drawing.Size(52, 13)
        Me.lbl年月_曜日.TabIndex = 474
        Me.lbl年月_曜日.Text = "土曜日"
        '
        'lbl年月_タイトル_年
        '
        Me.lbl年月_タイトル_年.AutoSize = True
        Me.lbl年月_タイトル_年.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_タイトル_年.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_年.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_タイトル_年.Location = New System.Drawing.Point(83, 23)
        Me.lbl年月_タイトル_年.Name = "lbl年月_タイトル_年"
        Me.lbl年月_タイトル_年.Size = New System.Drawing.Size(24, 15)
        Me.lbl年月_タイトル_年.TabIndex = 475
        Me.lbl年月_タイトル_年.Text = "年"
        '
        'lbl年月_月
        '
        Me.lbl年月_月.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_月.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_月.Location = New System.Drawing.Point(102, 17)
        Me.lbl年月_月.Name = "lbl年月_月"
        Me.lbl年月_月.Size = New System.Drawing.Size(34, 21)
        Me.lbl年月_月.TabIndex = 476
        Me.lbl年月_月.Text = "11"
        Me.lbl年月_月.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl年月_タイトル_月
        '
        Me.lbl年月_タイトル_月.AutoSize = True
        Me.lbl年月_タイトル_月.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_タイトル_月.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_月.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_タイトル_月.Location = New System.Drawing.Point(130, 23)
        Me.lbl年月_タイトル_月.Name = "lbl年月_タイトル_月"
        Me.lbl年月_タイトル_月.Size = New System.Drawing.Size(24, 15)
        Me.lbl年月_タイトル_月.TabIndex = 477
        Me.lbl年月_タイトル_月.Text = "月"
        '
        'lbl年月_タイトル_日
        '
        Me.lbl年月_タイトル_日.AutoSize = True
        Me.lbl年月_タイトル_日.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_タイトル_日.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_日.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_タイトル_日.Location = New System.Drawing.Point(177, 23)
        Me.lbl年月_タイトル_日.Name = "lbl年月_タイトル_日"
        Me.lbl年月_タイトル_日.Size = New System.Drawing.Size(24, 15)
        Me.lbl年月_タイトル_日.TabIndex = 478
        Me.lbl年月_タイトル_日.Text = "日"
        '
        'lbl年月_日
        '
        Me.lbl年月_日.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_日.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_日.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_日.Location = New System.Drawing.Point(149, 17)
        Me.lbl年月_日.Name = "lbl年月_日"
        Me.lbl年月_日.Size = New System.Drawing.Size(34, 21)
        Me.lbl年月_日.TabIndex = 479
        Me.lbl年月_日.Text = "24"
        Me.lbl年月_日.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl年月_タイトル_年号
        '
        Me.lbl年月_タイトル_年号.AutoSize = True
        Me.lbl年月_タイトル_年号.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl年月_タイトル_年号.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_年号.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_タイトル_年号.Location = New System.Drawing.Point(14, 22)
        Me.lbl年月_タイトル_年号.Name = "lbl年月_タイトル_年号"
        Me.lbl年月_タイトル_年号.Size = New System.Drawing.Size(41, 15)
        Me.lbl年月_タイトル_年号.TabIndex = 480
        Me.lbl年月_タイトル_年号.Text = "平成"
        '
        'lbl年月_タイトル_秒
        '
        Me.lbl年月_タイトル_秒.AutoSize = True
        Me.lbl年月_タイトル_秒.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_秒.ForeColor = System.Drawing.Color.Silver
        Me.lbl年月_タイトル_秒.Location = New System.Drawing.Point(374, 26)
        Me.lbl年月_タイトル_秒.Name = "lbl年月_タイトル_秒"
        Me.lbl年月_タイトル_秒.Size = New System.Drawing.Size(18, 12)
        Me.lbl年月_タイトル_秒.TabIndex = 572
        Me.lbl年月_タイトル_秒.Text = "秒"
        '
        'lbl年月_分
        '
        Me.lbl年月_分.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_分.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_分.Location = New System.Drawing.Point(300, 17)
        Me.lbl年月_分.Name = "lbl年月_分"
        Me.lbl年月_分.Size = New System.Drawing.Size(34, 21)
        Me.lbl年月_分.TabIndex = 571
        Me.lbl年月_分.Text = "11"
        Me.lbl年月_分.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl年月_タイトル_分
        '
        Me.lbl年月_タイトル_分.AutoSize = True
        Me.lbl年月_タイトル_分.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_分.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_タイトル_分.Location = New System.Drawing.Point(330, 22)
        Me.lbl年月_タイトル_分.Name = "lbl年月_タイトル_分"
        Me.lbl年月_タイトル_分.Size = New System.Drawing.Size(24, 15)
        Me.lbl年月_タイトル_分.TabIndex = 570
        Me.lbl年月_タイトル_分.Text = "分"
        '
        'lbl年月_タイトル_時
        '
        Me.lbl年月_タイトル_時.AutoSize = True
        Me.lbl年月_タイトル_時.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_タイトル_時.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_タイトル_時.Location = New System.Drawing.Point(280, 23)
        Me.lbl年月_タイトル_時.Name = "lbl年月_タイトル_時"
        Me.lbl年月_タイトル_時.Size = New System.Drawing.Size(24, 15)
        Me.lbl年月_タイトル_時.TabIndex = 569
        Me.lbl年月_タイトル_時.Text = "時"
        '
        'lbl年月_秒
        '
        Me.lbl年月_秒.AutoSize = True
        Me.lbl年月_秒.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_秒.ForeColor = System.Drawing.Color.Silver
        Me.lbl年月_秒.Location = New System.Drawing.Point(353, 22)
        Me.lbl年月_秒.Name = "lbl年月_秒"
        Me.lbl年月_秒.Size = New System.Drawing.Size(26, 16)
        Me.lbl年月_秒.TabIndex = 568
        Me.lbl年月_秒.Text = "00"
        '
        'lbl年月_時
        '
        Me.lbl年月_時.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl年月_時.ForeColor = System.Drawing.Color.Gray
        Me.lbl年月_時.Location = New System.Drawing.Point(251, 17)
        Me.lbl年月_時.Name = "lbl年月_時"
        Me.lbl年月_時.Size = New System.Drawing.Size(34, 21)
        Me.lbl年月_時.TabIndex = 567
        Me.lbl年月_時.Text = "11"
        Me.lbl年月_時.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'My日付表示パネル
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lbl年月_タイトル_秒)
        Me.Controls.Add(Me.lbl年月_分)
        Me.Controls.Add(Me.lbl年月_タイトル_分)
        Me.Controls.Add(Me.lbl年月_タイトル_時)
        Me.Controls.Add(Me.lbl年月_秒)
        Me.Controls.Add(Me.lbl年月_時)
        Me.Controls.Add(Me.lbl年月_年)
        Me.Controls.Add(Me.lbl年月_曜日)
        Me.Controls.Add(Me.lbl年月_タイトル_年)
        Me.Controls.Add(Me.lbl年月_月)
        Me.Controls.Add(Me.lbl年月_タイトル_月)
        Me.Controls.Add(Me.lbl年月_タイトル_日)
        Me.Controls.Add(Me.lbl年月_日)
        Me.Controls.Add(Me.lbl年月_タイトル_年号)
        Me.Controls.Add(Me.pic表示枠)
        Me.Controls.Add(Me.pic背景)
        Me.Name = "My日付表示パネル"
        Me.Size = New System.Drawing.Size(712, 56)
        CType(Me.pic背景, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic表示枠, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pic背景 As System.Windows.Forms.PictureBox
    Friend WithEvents pic表示枠 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl年月_年 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_曜日 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_年 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_月 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_月 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_日 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_日 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_年号 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_秒 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_分 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_分 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_タイトル_時 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_秒 As System.Windows.Forms.Label
    Friend WithEvents lbl年月_時 As System.Windows.Forms.Label

End Class
