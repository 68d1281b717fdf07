<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン08_一日の予定
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドライン08_一日の予定: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドライン08_１日の予定.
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.lblアセスメント作成日 = New System.Windows.Forms.Label()
        Me.cmbアセスメント作成日 = New System.Windows.Forms.ComboBox()
        Me.lbl認定調査実施日 = New System.Windows.Forms.Label()
        Me.cmb認定調査実施日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.Myガイドラインボタン1 = New FirstCareV5.Myガイドラインボタン()
        Me.pnl項目 = New System.Windows.Forms.Panel()
        Me.txt本人の生活リズム = New System.Windows.Forms.TextBox()
        Me.lbltxt本人の生活リズム = New System.Windows.Forms.Label()
        Me.txt一日の予定_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxt一日の予定_希望 = New System.Windows.Forms.Label()
        Me.txt一日の予定_家族実施 = New System.Windows.Forms.TextBox()
        Me.lbltxt一日の予定_家族実施 = New System.Windows.Forms.Label()
        Me.txt一日の予定_サービス実施 = New System.Windows.Forms.TextBox()
        Me.lbltxt一日の予定_サービス実施 = New System.Windows.Forms.Label()
        Me.txt一日の予定_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxt一日の予定_要援助 = New System.Windows.Forms.Label()
        Me.txtサービスリスト = New System.Windows.Forms.TextBox()
        Me.lbltxtサービスリスト = New System.Windows.Forms.Label()
        Me.pnl項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'lblアセスメント作成日
        '
        Me.lblアセスメント作成日.Name = "lblアセスメント作成日"
        Me.lblアセスメント作成日.AutoSize = True
        Me.lblアセスメント作成日.Location = New System.Drawing.Point(520, 43)
        Me.lblアセスメント作成日.Text = "作成日"
        '
        'cmbアセスメント作成日
        '
        Me.cmbアセスメント作成日.Name = "cmbアセスメント作成日"
        Me.cmbアセスメント作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbアセスメント作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmbアセスメント作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmbアセスメント作成日.Tag = ""
        '
        'lbl認定調査実施日
        '
        Me.lbl認定調査実施日.Name = "lbl認定調査実施日"
        Me.lbl認定調査実施日.AutoSize = True
        Me.lbl認定調査実施日.Location = New System.Drawing.Point(520, 68)
        Me.lbl認定調査実施日.Text = "認定調査"
        '
        'cmb認定調査実施日
        '
        Me.cmb認定調査実施日.Name = "cmb認定調査実施日"
        Me.cmb認定調査実施日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb認定調査実施日.Location = New System.Drawing.Point(625, 65)
        Me.cmb認定調査実施日.Size = New System.Drawing.Size(180, 20)
        Me.cmb認定調査実施日.Tag = ""
        '
        'btn新規
        '
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        '
        'btn保存
        '
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        '
        'btn削除
        '
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        '
        'btn印刷
        '
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        '
        'Myガイドラインボタン1
        '
        Me.Myガイドラインボタン1.Name = "Myガイドラインボタン1"
        Me.Myガイドラインボタン1.Location = New System.Drawing.Point(10, 108)
        Me.Myガイドラインボタン1.Size = New System.Drawing.Size(940, 25)
        '
        'pnl項目
        '
        Me.pnl項目.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl項目.AutoScroll = True
        Me.pnl項目.Location = New System.Drawing.Point(0, 138)
        Me.pnl項目.Name = "pnl項目"
        Me.pnl項目.Size = New System.Drawing.Size(1000, 522)
        '
        'lbltxt本人の生活リズム
        '
        Me.lbltxt本人の生活リズム.AutoSize = True
        Me.lbltxt本人の生活リズム.Location = New System.Drawing.Point(10, 13)
        Me.lbltxt本人の生活リズム.Name = "lbltxt本人の生活リズム"
        Me.lbltxt本人の生活リズム.Text = "本人の生活リズム"
        '
        'txt本人の生活リズム
        '
        Me.txt本人の生活リズム.Name = "txt本人の生活リズム"
        Me.txt本人の生活リズム.Location = New System.Drawing.Point(180, 10)
        Me.txt本人の生活リズム.Size = New System.Drawing.Size(290, 120)
        Me.txt本人の生活リズム.Tag = "本人の生活リズム,varchar"
        Me.txt本人の生活リズム.Multiline = True
        Me.txt本人の生活リズム.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt一日の予定_希望
        '
        Me.lbltxt一日の予定_希望.AutoSize = True
        Me.lbltxt一日の予定_希望.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt一日の予定_希望.Name = "lbltxt一日の予定_希望"
        Me.lbltxt一日の予定_希望.Text = "一日の予定_希望"
        '
        'txt一日の予定_希望
        '
        Me.txt一日の予定_希望.Name = "txt一日の予定_希望"
        Me.txt一日の予定_希望.Location = New System.Drawing.Point(660, 10)
        Me.txt一日の予定_希望.Size = New System.Drawing.Size(290, 120)
        Me.txt一日の予定_希望.Tag = "一日の予定_希望,varchar"
        Me.txt一日の予定_希望.Multiline = True
        Me.txt一日の予定_希望.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt一日の予定_家族実施
        '
        Me.lbltxt一日の予定_家族実施.AutoSize = True
        Me.lbltxt一日の予定_家族実施.Location = New System.Drawing.Point(10, 139)
        Me.lbltxt一日の予定_家族実施.Name = "lbltxt一日の予定_家族実施"
        Me.lbltxt一日の予定_家族実施.Text = "一日の予定_家族実施"
        '
        'txt一日の予定_家族実施
        '
        Me.txt一日の予定_家族実施.Name = "txt一日の予定_家族実施"
        Me.txt一日の予定_家族実施.Location = New System.Drawing.Point(180, 136)
        Me.txt一日の予定_家族実施.Size = New System.Drawing.Size(290, 120)
        Me.txt一日の予定_家族実施.Tag = "一日の予定_家族実施,varchar"
        Me.txt一日の予定_家族実施.Multiline = True
        Me.txt一日の予定_家族実施.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt一日の予定_サービス実施
        '
        Me.lbltxt一日の予定_サービス実施.AutoSize = True
        Me.lbltxt一日の予定_サービス実施.Location = New System.Drawing.Point(490, 139)
        Me.lbltxt一日の予定_サービス実施.Name = "lbltxt一日の予定_サービス実施"
        Me.lbltxt一日の予定_サービス実施.Text = "一日の予定_サービス実施"
        '
        'txt一日の予定_サービス実施
        '
        Me.txt一日の予定_サービス実施.Name = "txt一日の予定_サービス実施"
        Me.txt一日の予定_サービス実施.Location = New System.Drawing.Point(660, 136)
        Me.txt一日の予定_サービス実施.Size = New System.Drawing.Size(290, 120)
        Me.txt一日の予定_サービス実施.Tag = "一日の予定_サービス実施,varchar"
        Me.txt一日の予定_サービス実施.Multiline = True
        Me.txt一日の予定_サービス実施.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt一日の予定_要援助
        '
        Me.lbltxt一日の予定_要援助.AutoSize = True
        Me.lbltxt一日の予定_要援助.Location = New System.Drawing.Point(10, 265)
        Me.lbltxt一日の予定_要援助.Name = "lbltxt一日の予定_要援助"
        Me.lbltxt一日の予定_要援助.Text = "一日の予定_要援助"
        '
        'txt一日の予定_要援助
        '
        Me.txt一日の予定_要援助.Name = "txt一日の予定_要援助"
        Me.txt一日の予定_要援助.Location = New System.Drawing.Point(180, 262)
        Me.txt一日の予定_要援助.Size = New System.Drawing.Size(290, 120)
        Me.txt一日の予定_要援助.Tag = "一日の予定_要援助,varchar"
        Me.txt一日の予定_要援助.Multiline = True
        Me.txt一日の予定_要援助.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxtサービスリスト
        '
        Me.lbltxtサービスリスト.AutoSize = True
        Me.lbltxtサービスリスト.Location = New System.Drawing.Point(490, 265)
        Me.lbltxtサービスリスト.Name = "lbltxtサービスリスト"
        Me.lbltxtサービスリスト.Text = "サービスリスト"
        '
        'txtサービスリスト
        '
        Me.txtサービスリスト.Name = "txtサービスリスト"
        Me.txtサービスリスト.Location = New System.Drawing.Point(660, 262)
        Me.txtサービスリスト.Size = New System.Drawing.Size(290, 120)
        Me.txtサービスリスト.Tag = "サービスリスト,varchar"
        Me.txtサービスリスト.Multiline = True
        Me.txtサービスリスト.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'fガイドライン08_一日の予定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.lblアセスメント作成日)
        Me.Controls.Add(Me.cmbアセスメント作成日)
        Me.Controls.Add(Me.lbl認定調査実施日)
        Me.Controls.Add(Me.cmb認定調査実施日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.Myガイドラインボタン1)
        Me.Controls.Add(Me.pnl項目)
        Me.pnl項目.Controls.Add(Me.lbltxt本人の生活リズム)
        Me.pnl項目.Controls.Add(Me.txt本人の生活リズム)
        Me.pnl項目.Controls.Add(Me.lbltxt一日の予定_希望)
        Me.pnl項目.Controls.Add(Me.txt一日の予定_希望)
        Me.pnl項目.Controls.Add(Me.lbltxt一日の予定_家族実施)
        Me.pnl項目.Controls.Add(Me.txt一日の予定_家族実施)
        Me.pnl項目.Controls.Add(Me.lbltxt一日の予定_サービス実施)
        Me.pnl項目.Controls.Add(Me.txt一日の予定_サービス実施)
        Me.pnl項目.Controls.Add(Me.lbltxt一日の予定_要援助)
        Me.pnl項目.Controls.Add(Me.txt一日の予定_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtサービスリスト)
        Me.pnl項目.Controls.Add(Me.txtサービスリスト)
        Me.Name = "fガイドライン08_一日の予定"
        Me.Text = "一日の予定"
        Me.pnl項目.ResumeLayout(False)
        Me.pnl項目.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents lblアセスメント作成日 As System.Windows.Forms.Label
    Friend WithEvents cmbアセスメント作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl認定調査実施日 As System.Windows.Forms.Label
    Friend WithEvents cmb認定調査実施日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents Myガイドラインボタン1 As FirstCareV5.Myガイドラインボタン
    Friend WithEvents pnl項目 As System.Windows.Forms.Panel
    Friend WithEvents txt本人の生活リズム As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt本人の生活リズム As System.Windows.Forms.Label
    Friend WithEvents txt一日の予定_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt一日の予定_希望 As System.Windows.Forms.Label
    Friend WithEvents txt一日の予定_家族実施 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt一日の予定_家族実施 As System.Windows.Forms.Label
    Friend WithEvents txt一日の予定_サービス実施 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt一日の予定_サービス実施 As System.Windows.Forms.Label
    Friend WithEvents txt一日の予定_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt一日の予定_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtサービスリスト As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtサービスリスト As System.Windows.Forms.Label
End Class
