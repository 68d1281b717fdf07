<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン07_全体のまとめ
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドライン07_全体のまとめ: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドライン07_全体のまとめ_Main.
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
        Me.txt安全確保 = New System.Windows.Forms.TextBox()
        Me.lbltxt安全確保 = New System.Windows.Forms.Label()
        Me.txt権利擁護 = New System.Windows.Forms.TextBox()
        Me.lbltxt権利擁護 = New System.Windows.Forms.Label()
        Me.txt身体機能的状況 = New System.Windows.Forms.TextBox()
        Me.lbltxt身体機能的状況 = New System.Windows.Forms.Label()
        Me.txt精神心理的状況 = New System.Windows.Forms.TextBox()
        Me.lbltxt精神心理的状況 = New System.Windows.Forms.Label()
        Me.txt社会環境的状況 = New System.Windows.Forms.TextBox()
        Me.lbltxt社会環境的状況 = New System.Windows.Forms.Label()
        Me.txt現段階 = New System.Windows.Forms.TextBox()
        Me.lbltxt現段階 = New System.Windows.Forms.Label()
        Me.txt全体のまとめ印刷 = New System.Windows.Forms.TextBox()
        Me.lbltxt全体のまとめ印刷 = New System.Windows.Forms.Label()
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
        'lbltxt安全確保
        '
        Me.lbltxt安全確保.AutoSize = True
        Me.lbltxt安全確保.Location = New System.Drawing.Point(10, 13)
        Me.lbltxt安全確保.Name = "lbltxt安全確保"
        Me.lbltxt安全確保.Text = "安全確保"
        '
        'txt安全確保
        '
        Me.txt安全確保.Name = "txt安全確保"
        Me.txt安全確保.Location = New System.Drawing.Point(180, 10)
        Me.txt安全確保.Size = New System.Drawing.Size(290, 120)
        Me.txt安全確保.Tag = "安全確保,varchar"
        Me.txt安全確保.Multiline = True
        Me.txt安全確保.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt権利擁護
        '
        Me.lbltxt権利擁護.AutoSize = True
        Me.lbltxt権利擁護.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt権利擁護.Name = "lbltxt権利擁護"
        Me.lbltxt権利擁護.Text = "権利擁護"
        '
        'txt権利擁護
        '
        Me.txt権利擁護.Name = "txt権利擁護"
        Me.txt権利擁護.Location = New System.Drawing.Point(660, 10)
        Me.txt権利擁護.Size = New System.Drawing.Size(290, 120)
        Me.txt権利擁護.Tag = "権利擁護,varchar"
        Me.txt権利擁護.Multiline = True
        Me.txt権利擁護.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt身体機能的状況
        '
        Me.lbltxt身体機能的状況.AutoSize = True
        Me.lbltxt身体機能的状況.Location = New System.Drawing.Point(10, 139)
        Me.lbltxt身体機能的状況.Name = "lbltxt身体機能的状況"
        Me.lbltxt身体機能的状況.Text = "身体機能的状況"
        '
        'txt身体機能的状況
        '
        Me.txt身体機能的状況.Name = "txt身体機能的状況"
        Me.txt身体機能的状況.Location = New System.Drawing.Point(180, 136)
        Me.txt身体機能的状況.Size = New System.Drawing.Size(290, 120)
        Me.txt身体機能的状況.Tag = "身体機能的状況,varchar"
        Me.txt身体機能的状況.Multiline = True
        Me.txt身体機能的状況.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt精神心理的状況
        '
        Me.lbltxt精神心理的状況.AutoSize = True
        Me.lbltxt精神心理的状況.Location = New System.Drawing.Point(490, 139)
        Me.lbltxt精神心理的状況.Name = "lbltxt精神心理的状況"
        Me.lbltxt精神心理的状況.Text = "精神心理的状況"
        '
        'txt精神心理的状況
        '
        Me.txt精神心理的状況.Name = "txt精神心理的状況"
        Me.txt精神心理的状況.Location = New System.Drawing.Point(660, 136)
        Me.txt精神心理的状況.Size = New System.Drawing.Size(290, 120)
        Me.txt精神心理的状況.Tag = "精神心理的状況,varchar"
        Me.txt精神心理的状況.Multiline = True
        Me.txt精神心理的状況.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt社会環境的状況
        '
        Me.lbltxt社会環境的状況.AutoSize = True
        Me.lbltxt社会環境的状況.Location = New System.Drawing.Point(10, 265)
        Me.lbltxt社会環境的状況.Name = "lbltxt社会環境的状況"
        Me.lbltxt社会環境的状況.Text = "社会環境的状況"
        '
        'txt社会環境的状況
        '
        Me.txt社会環境的状況.Name = "txt社会環境的状況"
        Me.txt社会環境的状況.Location = New System.Drawing.Point(180, 262)
        Me.txt社会環境的状況.Size = New System.Drawing.Size(290, 120)
        Me.txt社会環境的状況.Tag = "社会環境的状況,varchar"
        Me.txt社会環境的状況.Multiline = True
        Me.txt社会環境的状況.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt現段階
        '
        Me.lbltxt現段階.AutoSize = True
        Me.lbltxt現段階.Location = New System.Drawing.Point(490, 265)
        Me.lbltxt現段階.Name = "lbltxt現段階"
        Me.lbltxt現段階.Text = "現段階"
        '
        'txt現段階
        '
        Me.txt現段階.Name = "txt現段階"
        Me.txt現段階.Location = New System.Drawing.Point(660, 262)
        Me.txt現段階.Size = New System.Drawing.Size(290, 120)
        Me.txt現段階.Tag = "現段階,varchar"
        Me.txt現段階.Multiline = True
        Me.txt現段階.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt全体のまとめ印刷
        '
        Me.lbltxt全体のまとめ印刷.AutoSize = True
        Me.lbltxt全体のまとめ印刷.Location = New System.Drawing.Point(10, 391)
        Me.lbltxt全体のまとめ印刷.Name = "lbltxt全体のまとめ印刷"
        Me.lbltxt全体のまとめ印刷.Text = "全体のまとめ印刷"
        '
        'txt全体のまとめ印刷
        '
        Me.txt全体のまとめ印刷.Name = "txt全体のまとめ印刷"
        Me.txt全体のまとめ印刷.Location = New System.Drawing.Point(180, 388)
        Me.txt全体のまとめ印刷.Size = New System.Drawing.Size(290, 120)
        Me.txt全体のまとめ印刷.Tag = "全体のまとめ印刷,varchar"
        Me.txt全体のまとめ印刷.Multiline = True
        Me.txt全体のまとめ印刷.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'fガイドライン07_全体のまとめ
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
        Me.pnl項目.Controls.Add(Me.lbltxt安全確保)
        Me.pnl項目.Controls.Add(Me.txt安全確保)
        Me.pnl項目.Controls.Add(Me.lbltxt権利擁護)
        Me.pnl項目.Controls.Add(Me.txt権利擁護)
        Me.pnl項目.Controls.Add(Me.lbltxt身体機能的状況)
        Me.pnl項目.Controls.Add(Me.txt身体機能的状況)
        Me.pnl項目.Controls.Add(Me.lbltxt精神心理的状況)
        Me.pnl項目.Controls.Add(Me.txt精神心理的状況)
        Me.pnl項目.Controls.Add(Me.lbltxt社会環境的状況)
        Me.pnl項目.Controls.Add(Me.txt社会環境的状況)
        Me.pnl項目.Controls.Add(Me.lbltxt現段階)
        Me.pnl項目.Controls.Add(Me.txt現段階)
        Me.pnl項目.Controls.Add(Me.lbltxt全体のまとめ印刷)
        Me.pnl項目.Controls.Add(Me.txt全体のまとめ印刷)
        Me.Name = "fガイドライン07_全体のまとめ"
        Me.Text = "全体のまとめ"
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
    Friend WithEvents txt安全確保 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt安全確保 As System.Windows.Forms.Label
    Friend WithEvents txt権利擁護 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt権利擁護 As System.Windows.Forms.Label
    Friend WithEvents txt身体機能的状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身体機能的状況 As System.Windows.Forms.Label
    Friend WithEvents txt精神心理的状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt精神心理的状況 As System.Windows.Forms.Label
    Friend WithEvents txt社会環境的状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt社会環境的状況 As System.Windows.Forms.Label
    Friend WithEvents txt現段階 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt現段階 As System.Windows.Forms.Label
    Friend WithEvents txt全体のまとめ印刷 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt全体のまとめ印刷 As System.Windows.Forms.Label
End Class
