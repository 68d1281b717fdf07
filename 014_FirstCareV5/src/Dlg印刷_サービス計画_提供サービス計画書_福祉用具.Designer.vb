<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dlg印刷_サービス計画_提供サービス計画書_福祉用具
    Inherits FirstCareV5.AbstractDlg印刷_計画書関連_作成リストあり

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
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTitle2 = New System.Windows.Forms.Label()
        Me.lblTitle1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkモニタリングシート = New System.Windows.Forms.CheckBox()
        Me.chk個別援助計画書 = New System.Windows.Forms.CheckBox()
        Me.grp印刷オプション = New System.Windows.Forms.GroupBox()
        Me.txt同意欄文章 = New System.Windows.Forms.TextBox()
        Me.Lbl同意欄 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Rdo自社情報印刷_しない = New System.Windows.Forms.RadioButton()
        Me.Rdo自社情報印刷_する = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Rdo管理番号印刷_しない = New System.Windows.Forms.RadioButton()
        Me.Rdo管理番号印刷_する = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chk基本情報 = New System.Windows.Forms.CheckBox()
        Me.chk選定提案 = New System.Windows.Forms.CheckBox()
        Me.chk利用計画 = New System.Windows.Forms.CheckBox()
        Me.gb対象帳票作成日.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grp印刷オプション.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'gb対象帳票作成日
        '
        Me.gb対象帳票作成日.Location = New System.Drawing.Point(15, 79)
        Me.gb対象帳票作成日.Text = "福祉用具貸与個別援助計画書を選択"
        '
        'gb個人情報保護用印刷
        '
        Me.gb個人情報保護用印刷.Location = New System.Drawing.Point(15, 305)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(630, 411)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(530, 411)
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(15, 397)
        '
        'lblTitle2
        '
        Me.lblTitle2.AutoSize = True
        Me.lblTitle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTitle2.Location = New System.Drawing.Point(30, 377)
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(400, 12)
        Me.lblTitle2.TabIndex = 262
        Me.lblTitle2.Text = "「ふくせん福祉用具個別援助計画書」「ふくせんモニタリングシート」に準拠しています。"
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTitle1.Location = New System.Drawing.Point(18, 359)
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(415, 12)
        Me.lblTitle1.TabIndex = 261
        Me.lblTitle1.Text = "※福祉用具個別援助計画書は、『一般社団法人　全国福祉用具専門相談員協会』" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chk利用計画)
        Me.GroupBox1.Controls.Add(Me.chk選定提案)
        Me.GroupBox1.Controls.Add(Me.chk基本情報)
        Me.GroupBox1.Controls.Add(Me.chkモニタリングシート)
        Me.GroupBox1.Controls.Add(Me.chk個別援助計画書)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 129)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(441, 51)
        Me.GroupBox1.TabIndex = 263
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "印刷対象"
        '
        'chkモニタリングシート
        '
        Me.chkモニタリングシート.AutoSize = True
        Me.chkモニタリングシート.Location = New System.Drawing.Point(142, 21)
        Me.chkモニタリングシート.Name = "chkモニタリングシート"
        Me.chkモニタリングシート.Size = New System.Drawing.Size(103, 16)
        Me.chkモニタリングシート.TabIndex = 2
        Me.chkモニタリングシート.Text = "モニタリングシート"
        Me.chkモニタリングシート.UseVisualStyleBackColor = True
        '
        'chk個別援助計画書
        '
        Me.chk個別援助計画書.AutoSize = True
        Me.chk個別援助計画書.Location = New System.Drawing.Point(13, 21)
        Me.chk個別援助計画書.Name = "chk個別援助計画書"
        Me.chk個別援助計画書.Size = New System.Drawing.Size(108, 16)
        Me.chk個別援助計画書.TabIndex = 0
        Me.chk個別援助計画書.Text = "個別援助計画書"
        Me.chk個別援助計画書.UseVisualStyleBackColor = True
        '
        'grp印刷オプション
        '
        Me.grp印刷オプション.Controls.Add(Me.txt同意欄文章)
        Me.grp印刷オプション.Controls.Add(Me.Lbl同意欄)
        Me.grp印刷オプション.Controls.Add(Me.Panel4)
        Me.grp印刷オプション.Controls.Add(Me.Panel3)
        Me.grp印刷オプション.Controls.Add(Me.Label5)
        Me.grp印刷オプション.Controls.Add(Me.Label4)
        Me.grp印刷オプション.Location = New System.Drawing.Point(16, 190)
        Me.grp印刷オプション.Name = "grp印刷オプション"
        Me.grp印刷オプション.Size = New System.Drawing.Size(708, 106)
        Me.grp印刷オプション.TabIndex = 264
        Me.grp印刷オプション.TabStop = False
        Me.grp印刷オプション.Text = "印刷オプション"
        '
        'txt同意欄文章
        '
        Me.txt同意欄文章.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt同意欄文章.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txt同意欄文章.Location = New System.Drawing.Point(54, 72)
        Me.txt同意欄文章.MaxLength = 52
        Me.txt同意欄文章.Name = "txt同意欄文章"
        Me.txt同意欄文章.Size = New System.Drawing.Size(640, 19)
        Me.txt同意欄文章.TabIndex = 11
        Me.txt同意欄文章.Text = "壱弐参四伍六七八九〇壱弐参四伍六七八九〇壱弐参四伍六七八九〇壱弐参四伍六七八九〇"
        '
        'Lbl同意欄
        '
        Me.Lbl同意欄.AutoSize = True
        Me.Lbl同意欄.Location = New System.Drawing.Point(11, 75)
        Me.Lbl同意欄.Name = "Lbl同意欄"
        Me.Lbl同意欄.Size = New System.Drawing.Size(41, 12)
        Me.Lbl同意欄.TabIndex = 10
        Me.Lbl同意欄.Text = "同意欄"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Rdo自社情報印刷_しない)
        Me.Panel4.Controls.Add(Me.Rdo自社情報印刷_する)
        Me.Panel4.Location = New System.Drawing.Point(255, 44)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(134, 21)
        Me.Panel4.TabIndex = 9
        '
        'Rdo自社情報印刷_しない
        '
        Me.Rdo自社情報印刷_しない.AutoSize = True
        Me.Rdo自社情報印刷_しない.Location = New System.Drawing.Point(64, 4)
        Me.Rdo自社情報印刷_しない.Name = "Rdo自社情報印刷_しない"
        Me.Rdo自社情報印刷_しない.Size = New System.Drawing.Size(52, 16)
        Me.Rdo自社情報印刷_しない.TabIndex = 6
        Me.Rdo自社情報印刷_しない.TabStop = True
        Me.Rdo自社情報印刷_しない.Text = "しない"
        Me.Rdo自社情報印刷_しない.UseVisualStyleBackColor = True
        '
        'Rdo自社情報印刷_する
        '
        Me.Rdo自社情報印刷_する.AutoSize = True
        Me.Rdo自社情報印刷_する.Location = New System.Drawing.Point(6, 4)
        Me.Rdo自社情報印刷_する.Name = "Rdo自社情報印刷_する"
        Me.Rdo自社情報印刷_する.Size = New System.Drawing.Size(42, 16)
        Me.Rdo自社情報印刷_する.TabIndex = 5
        Me.Rdo自社情報印刷_する.TabStop = True
        Me.Rdo自社情報印刷_する.Text = "する"
        Me.Rdo自社情報印刷_する.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Rdo管理番号印刷_しない)
        Me.Panel3.Controls.Add(Me.Rdo管理番号印刷_する)
        Me.Panel3.Location = New System.Drawing.Point(255, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(134, 21)
        Me.Panel3.TabIndex = 8
        '
        'Rdo管理番号印刷_しない
        '
        Me.Rdo管理番号印刷_しない.AutoSize = True
        Me.Rdo管理番号印刷_しない.Location = New System.Drawing.Point(64, 4)
        Me.Rdo管理番号印刷_しない.Name = "Rdo管理番号印刷_しない"
        Me.Rdo管理番号印刷_しない.Size = New System.Drawing.Size(52, 16)
        Me.Rdo管理番号印刷_しない.TabIndex = 6
        Me.Rdo管理番号印刷_しない.TabStop = True
        Me.Rdo管理番号印刷_しない.Text = "しない"
        Me.Rdo管理番号印刷_しない.UseVisualStyleBackColor = True
        '
        'Rdo管理番号印刷_する
        '
        Me.Rdo管理番号印刷_する.AutoSize = True
        Me.Rdo管理番号印刷_する.Location = New System.Drawing.Point(6, 4)
        Me.Rdo管理番号印刷_する.Name = "Rdo管理番号印刷_する"
        Me.Rdo管理番号印刷_する.Size = New System.Drawing.Size(42, 16)
        Me.Rdo管理番号印刷_する.TabIndex = 5
        Me.Rdo管理番号印刷_する.TabStop = True
        Me.Rdo管理番号印刷_する.Text = "する"
        Me.Rdo管理番号印刷_する.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(236, 12)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "法人名称・住所等を自社情報から取得して印刷"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "システム上の管理番号を印刷"
        '
        'chk基本情報
        '
        Me.chk基本情報.AutoSize = True
        Me.chk基本情報.Location = New System.Drawing.Point(8, 21)
        Me.chk基本情報.Name = "chk基本情報"
        Me.chk基本情報.Size = New System.Drawing.Size(72, 16)
        Me.chk基本情報.TabIndex = 3
        Me.chk基本情報.Text = "基本情報"
        Me.chk基本情報.UseVisualStyleBackColor = True
        '
        'chk選定提案
        '
        Me.chk選定提案.AutoSize = True
        Me.chk選定提案.Location = New System.Drawing.Point(85, 21)
        Me.chk選定提案.Name = "chk選定提案"
        Me.chk選定提案.Size = New System.Drawing.Size(72, 16)
        Me.chk選定提案.TabIndex = 4
        Me.chk選定提案.Text = "選定提案"
        Me.chk選定提案.UseVisualStyleBackColor = True
        '
        'chk利用計画
        '
        Me.chk利用計画.AutoSize = True
        Me.chk利用計画.Location = New System.Drawing.Point(161, 21)
        Me.chk利用計画.Name = "chk利用計画"
        Me.chk利用計画.Size = New System.Drawing.Size(72, 16)
        Me.chk利用計画.TabIndex = 5
        Me.chk利用計画.Text = "利用計画"
        Me.chk利用計画.UseVisualStyleBackColor = True
        '
        'Dlg印刷_サービス計画_提供サービス計画書_福祉用具
        '
        Me.ClientSize = New System.Drawing.Size(735, 454)
        Me.Controls.Add(Me.grp印刷オプション)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblTitle2)
        Me.Controls.Add(Me.lblTitle1)
        Me.Name = "Dlg印刷_サービス計画_提供サービス計画書_福祉用具"
        Me.Text = "福祉用具個別援助計画書"
        Me.Controls.SetChildIndex(Me.GroupBox6, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.gb個人情報保護用印刷, 0)
        Me.Controls.SetChildIndex(Me.gb対象帳票作成日, 0)
        Me.Controls.SetChildIndex(Me.lblTitle1, 0)
        Me.Controls.SetChildIndex(Me.lblTitle2, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.grp印刷オプション, 0)
        Me.gb対象帳票作成日.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grp印刷オプション.ResumeLayout(False)
        Me.grp印刷オプション.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle2 As Label
    Friend WithEvents lblTitle1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents chkモニタリングシート As CheckBox
    Friend WithEvents chk個別援助計画書 As CheckBox
    Friend WithEvents grp印刷オプション As GroupBox
    Friend WithEvents Rdo管理番号印刷_しない As RadioButton
    Friend WithEvents Rdo管理番号印刷_する As RadioButton
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Rdo自社情報印刷_しない As RadioButton
    Friend WithEvents Rdo自社情報印刷_する As RadioButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents txt同意欄文章 As TextBox
    Friend WithEvents Lbl同意欄 As Label
    Friend WithEvents chk利用計画 As CheckBox
    Friend WithEvents chk選定提案 As CheckBox
    Friend WithEvents chk基本情報 As CheckBox
End Class
