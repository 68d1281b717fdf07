<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドラインN0604_社会生活力
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドラインN0604_社会生活力: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドラインN0604_社会生活力.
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
        Me.txtH1_金銭管理_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_金銭管理_家族 = New System.Windows.Forms.Label()
        Me.txtH1_金銭管理_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_金銭管理_サービス = New System.Windows.Forms.Label()
        Me.txtH1_金銭管理_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_金銭管理_希望 = New System.Windows.Forms.Label()
        Me.txtH1_金銭管理_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH1_金銭管理_要援助 = New System.Windows.Forms.Label()
        Me.txtH2_買い物_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_買い物_家族 = New System.Windows.Forms.Label()
        Me.txtH2_買い物_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_買い物_サービス = New System.Windows.Forms.Label()
        Me.txtH2_買い物_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_買い物_希望 = New System.Windows.Forms.Label()
        Me.txtH2_買い物_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH2_買い物_要援助 = New System.Windows.Forms.Label()
        Me.txtH3_調理_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_調理_家族 = New System.Windows.Forms.Label()
        Me.txtH3_調理_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_調理_サービス = New System.Windows.Forms.Label()
        Me.txtH3_調理_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_調理_希望 = New System.Windows.Forms.Label()
        Me.txtH3_調理_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH3_調理_要援助 = New System.Windows.Forms.Label()
        Me.txtH4_準備後始末_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_準備後始末_家族 = New System.Windows.Forms.Label()
        Me.txtH4_準備後始末_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_準備後始末_サービス = New System.Windows.Forms.Label()
        Me.txtH4_準備後始末_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_準備後始末_希望 = New System.Windows.Forms.Label()
        Me.txtH4_準備後始末_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtH4_準備後始末_要援助 = New System.Windows.Forms.Label()
        Me.txtK1_相談助言_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_相談助言_家族 = New System.Windows.Forms.Label()
        Me.txtK1_相談助言_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_相談助言_サービス = New System.Windows.Forms.Label()
        Me.txtK1_相談助言_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_相談助言_希望 = New System.Windows.Forms.Label()
        Me.txtK1_相談助言_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK1_相談助言_要援助 = New System.Windows.Forms.Label()
        Me.txtK2_書類代行_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_書類代行_家族 = New System.Windows.Forms.Label()
        Me.txtK2_書類代行_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_書類代行_サービス = New System.Windows.Forms.Label()
        Me.txtK2_書類代行_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_書類代行_希望 = New System.Windows.Forms.Label()
        Me.txtK2_書類代行_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK2_書類代行_要援助 = New System.Windows.Forms.Label()
        Me.txtK3_余暇活動_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_余暇活動_家族 = New System.Windows.Forms.Label()
        Me.txtK3_余暇活動_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_余暇活動_サービス = New System.Windows.Forms.Label()
        Me.txtK3_余暇活動_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_余暇活動_希望 = New System.Windows.Forms.Label()
        Me.txtK3_余暇活動_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK3_余暇活動_要援助 = New System.Windows.Forms.Label()
        Me.txtK4_移送外出_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_移送外出_家族 = New System.Windows.Forms.Label()
        Me.txtK4_移送外出_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_移送外出_サービス = New System.Windows.Forms.Label()
        Me.txtK4_移送外出_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_移送外出_希望 = New System.Windows.Forms.Label()
        Me.txtK4_移送外出_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK4_移送外出_要援助 = New System.Windows.Forms.Label()
        Me.txtK5_代読代筆_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_代読代筆_家族 = New System.Windows.Forms.Label()
        Me.txtK5_代読代筆_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_代読代筆_サービス = New System.Windows.Forms.Label()
        Me.txtK5_代読代筆_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_代読代筆_希望 = New System.Windows.Forms.Label()
        Me.txtK5_代読代筆_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK5_代読代筆_要援助 = New System.Windows.Forms.Label()
        Me.txtK6_話し相手_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_話し相手_家族 = New System.Windows.Forms.Label()
        Me.txtK6_話し相手_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_話し相手_サービス = New System.Windows.Forms.Label()
        Me.txtK6_話し相手_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_話し相手_希望 = New System.Windows.Forms.Label()
        Me.txtK6_話し相手_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK6_話し相手_要援助 = New System.Windows.Forms.Label()
        Me.txtK7_安否確認_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK7_安否確認_家族 = New System.Windows.Forms.Label()
        Me.txtK7_安否確認_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK7_安否確認_サービス = New System.Windows.Forms.Label()
        Me.txtK7_安否確認_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK7_安否確認_希望 = New System.Windows.Forms.Label()
        Me.txtK7_安否確認_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK7_安否確認_要援助 = New System.Windows.Forms.Label()
        Me.txtK8_緊急連絡_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK8_緊急連絡_家族 = New System.Windows.Forms.Label()
        Me.txtK8_緊急連絡_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK8_緊急連絡_サービス = New System.Windows.Forms.Label()
        Me.txtK8_緊急連絡_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK8_緊急連絡_希望 = New System.Windows.Forms.Label()
        Me.txtK8_緊急連絡_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK8_緊急連絡_要援助 = New System.Windows.Forms.Label()
        Me.txtK9_家族連絡_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK9_家族連絡_家族 = New System.Windows.Forms.Label()
        Me.txtK9_家族連絡_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK9_家族連絡_サービス = New System.Windows.Forms.Label()
        Me.txtK9_家族連絡_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK9_家族連絡_希望 = New System.Windows.Forms.Label()
        Me.txtK9_家族連絡_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK9_家族連絡_要援助 = New System.Windows.Forms.Label()
        Me.txtK10_社会活動_家族 = New System.Windows.Forms.TextBox()
        Me.lbltxtK10_社会活動_家族 = New System.Windows.Forms.Label()
        Me.txtK10_社会活動_サービス = New System.Windows.Forms.TextBox()
        Me.lbltxtK10_社会活動_サービス = New System.Windows.Forms.Label()
        Me.txtK10_社会活動_希望 = New System.Windows.Forms.TextBox()
        Me.lbltxtK10_社会活動_希望 = New System.Windows.Forms.Label()
        Me.txtK10_社会活動_要援助 = New System.Windows.Forms.TextBox()
        Me.lbltxtK10_社会活動_要援助 = New System.Windows.Forms.Label()
        Me.txt家族等近親者との交流 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族等近親者との交流 = New System.Windows.Forms.Label()
        Me.txt地域近隣との交流 = New System.Windows.Forms.TextBox()
        Me.lbltxt地域近隣との交流 = New System.Windows.Forms.Label()
        Me.txt友人知人との交流 = New System.Windows.Forms.TextBox()
        Me.lbltxt友人知人との交流 = New System.Windows.Forms.Label()
        Me.txt家族等近親者との交流_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt家族等近親者との交流_内容 = New System.Windows.Forms.Label()
        Me.txt地域近隣との交流_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt地域近隣との交流_内容 = New System.Windows.Forms.Label()
        Me.txt友人知人との交流_内容 = New System.Windows.Forms.TextBox()
        Me.lbltxt友人知人との交流_内容 = New System.Windows.Forms.Label()
        Me.txt緊急連絡見守りの方法 = New System.Windows.Forms.TextBox()
        Me.lbltxt緊急連絡見守りの方法 = New System.Windows.Forms.Label()
        Me.txt特記_社会生活力 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記_社会生活力 = New System.Windows.Forms.Label()
        Me.txtN5_7_電話 = New System.Windows.Forms.TextBox()
        Me.lbltxtN5_7_電話 = New System.Windows.Forms.Label()
        Me.txtN5_8_日中の活動 = New System.Windows.Forms.TextBox()
        Me.lbltxtN5_8_日中の活動 = New System.Windows.Forms.Label()
        Me.txtN5_9_生活不活発化 = New System.Windows.Forms.TextBox()
        Me.lbltxtN5_9_生活不活発化 = New System.Windows.Forms.Label()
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
        'lbltxtH1_金銭管理_家族
        '
        Me.lbltxtH1_金銭管理_家族.AutoSize = True
        Me.lbltxtH1_金銭管理_家族.Location = New System.Drawing.Point(10, 13)
        Me.lbltxtH1_金銭管理_家族.Name = "lbltxtH1_金銭管理_家族"
        Me.lbltxtH1_金銭管理_家族.Text = "H1_金銭管理_家族"
        '
        'txtH1_金銭管理_家族
        '
        Me.txtH1_金銭管理_家族.Name = "txtH1_金銭管理_家族"
        Me.txtH1_金銭管理_家族.Location = New System.Drawing.Point(180, 10)
        Me.txtH1_金銭管理_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_金銭管理_家族.Tag = "H1_金銭管理_家族,varchar"
        '
        'lbltxtH1_金銭管理_サービス
        '
        Me.lbltxtH1_金銭管理_サービス.AutoSize = True
        Me.lbltxtH1_金銭管理_サービス.Location = New System.Drawing.Point(490, 13)
        Me.lbltxtH1_金銭管理_サービス.Name = "lbltxtH1_金銭管理_サービス"
        Me.lbltxtH1_金銭管理_サービス.Text = "H1_金銭管理_サービス"
        '
        'txtH1_金銭管理_サービス
        '
        Me.txtH1_金銭管理_サービス.Name = "txtH1_金銭管理_サービス"
        Me.txtH1_金銭管理_サービス.Location = New System.Drawing.Point(660, 10)
        Me.txtH1_金銭管理_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_金銭管理_サービス.Tag = "H1_金銭管理_サービス,varchar"
        '
        'lbltxtH1_金銭管理_希望
        '
        Me.lbltxtH1_金銭管理_希望.AutoSize = True
        Me.lbltxtH1_金銭管理_希望.Location = New System.Drawing.Point(10, 39)
        Me.lbltxtH1_金銭管理_希望.Name = "lbltxtH1_金銭管理_希望"
        Me.lbltxtH1_金銭管理_希望.Text = "H1_金銭管理_希望"
        '
        'txtH1_金銭管理_希望
        '
        Me.txtH1_金銭管理_希望.Name = "txtH1_金銭管理_希望"
        Me.txtH1_金銭管理_希望.Location = New System.Drawing.Point(180, 36)
        Me.txtH1_金銭管理_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_金銭管理_希望.Tag = "H1_金銭管理_希望,varchar"
        '
        'lbltxtH1_金銭管理_要援助
        '
        Me.lbltxtH1_金銭管理_要援助.AutoSize = True
        Me.lbltxtH1_金銭管理_要援助.Location = New System.Drawing.Point(490, 39)
        Me.lbltxtH1_金銭管理_要援助.Name = "lbltxtH1_金銭管理_要援助"
        Me.lbltxtH1_金銭管理_要援助.Text = "H1_金銭管理_要援助"
        '
        'txtH1_金銭管理_要援助
        '
        Me.txtH1_金銭管理_要援助.Name = "txtH1_金銭管理_要援助"
        Me.txtH1_金銭管理_要援助.Location = New System.Drawing.Point(660, 36)
        Me.txtH1_金銭管理_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH1_金銭管理_要援助.Tag = "H1_金銭管理_要援助,varchar"
        '
        'lbltxtH2_買い物_家族
        '
        Me.lbltxtH2_買い物_家族.AutoSize = True
        Me.lbltxtH2_買い物_家族.Location = New System.Drawing.Point(10, 65)
        Me.lbltxtH2_買い物_家族.Name = "lbltxtH2_買い物_家族"
        Me.lbltxtH2_買い物_家族.Text = "H2_買い物_家族"
        '
        'txtH2_買い物_家族
        '
        Me.txtH2_買い物_家族.Name = "txtH2_買い物_家族"
        Me.txtH2_買い物_家族.Location = New System.Drawing.Point(180, 62)
        Me.txtH2_買い物_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_買い物_家族.Tag = "H2_買い物_家族,varchar"
        '
        'lbltxtH2_買い物_サービス
        '
        Me.lbltxtH2_買い物_サービス.AutoSize = True
        Me.lbltxtH2_買い物_サービス.Location = New System.Drawing.Point(490, 65)
        Me.lbltxtH2_買い物_サービス.Name = "lbltxtH2_買い物_サービス"
        Me.lbltxtH2_買い物_サービス.Text = "H2_買い物_サービス"
        '
        'txtH2_買い物_サービス
        '
        Me.txtH2_買い物_サービス.Name = "txtH2_買い物_サービス"
        Me.txtH2_買い物_サービス.Location = New System.Drawing.Point(660, 62)
        Me.txtH2_買い物_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_買い物_サービス.Tag = "H2_買い物_サービス,varchar"
        '
        'lbltxtH2_買い物_希望
        '
        Me.lbltxtH2_買い物_希望.AutoSize = True
        Me.lbltxtH2_買い物_希望.Location = New System.Drawing.Point(10, 91)
        Me.lbltxtH2_買い物_希望.Name = "lbltxtH2_買い物_希望"
        Me.lbltxtH2_買い物_希望.Text = "H2_買い物_希望"
        '
        'txtH2_買い物_希望
        '
        Me.txtH2_買い物_希望.Name = "txtH2_買い物_希望"
        Me.txtH2_買い物_希望.Location = New System.Drawing.Point(180, 88)
        Me.txtH2_買い物_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_買い物_希望.Tag = "H2_買い物_希望,varchar"
        '
        'lbltxtH2_買い物_要援助
        '
        Me.lbltxtH2_買い物_要援助.AutoSize = True
        Me.lbltxtH2_買い物_要援助.Location = New System.Drawing.Point(490, 91)
        Me.lbltxtH2_買い物_要援助.Name = "lbltxtH2_買い物_要援助"
        Me.lbltxtH2_買い物_要援助.Text = "H2_買い物_要援助"
        '
        'txtH2_買い物_要援助
        '
        Me.txtH2_買い物_要援助.Name = "txtH2_買い物_要援助"
        Me.txtH2_買い物_要援助.Location = New System.Drawing.Point(660, 88)
        Me.txtH2_買い物_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH2_買い物_要援助.Tag = "H2_買い物_要援助,varchar"
        '
        'lbltxtH3_調理_家族
        '
        Me.lbltxtH3_調理_家族.AutoSize = True
        Me.lbltxtH3_調理_家族.Location = New System.Drawing.Point(10, 117)
        Me.lbltxtH3_調理_家族.Name = "lbltxtH3_調理_家族"
        Me.lbltxtH3_調理_家族.Text = "H3_調理_家族"
        '
        'txtH3_調理_家族
        '
        Me.txtH3_調理_家族.Name = "txtH3_調理_家族"
        Me.txtH3_調理_家族.Location = New System.Drawing.Point(180, 114)
        Me.txtH3_調理_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_調理_家族.Tag = "H3_調理_家族,varchar"
        '
        'lbltxtH3_調理_サービス
        '
        Me.lbltxtH3_調理_サービス.AutoSize = True
        Me.lbltxtH3_調理_サービス.Location = New System.Drawing.Point(490, 117)
        Me.lbltxtH3_調理_サービス.Name = "lbltxtH3_調理_サービス"
        Me.lbltxtH3_調理_サービス.Text = "H3_調理_サービス"
        '
        'txtH3_調理_サービス
        '
        Me.txtH3_調理_サービス.Name = "txtH3_調理_サービス"
        Me.txtH3_調理_サービス.Location = New System.Drawing.Point(660, 114)
        Me.txtH3_調理_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_調理_サービス.Tag = "H3_調理_サービス,varchar"
        '
        'lbltxtH3_調理_希望
        '
        Me.lbltxtH3_調理_希望.AutoSize = True
        Me.lbltxtH3_調理_希望.Location = New System.Drawing.Point(10, 143)
        Me.lbltxtH3_調理_希望.Name = "lbltxtH3_調理_希望"
        Me.lbltxtH3_調理_希望.Text = "H3_調理_希望"
        '
        'txtH3_調理_希望
        '
        Me.txtH3_調理_希望.Name = "txtH3_調理_希望"
        Me.txtH3_調理_希望.Location = New System.Drawing.Point(180, 140)
        Me.txtH3_調理_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_調理_希望.Tag = "H3_調理_希望,varchar"
        '
        'lbltxtH3_調理_要援助
        '
        Me.lbltxtH3_調理_要援助.AutoSize = True
        Me.lbltxtH3_調理_要援助.Location = New System.Drawing.Point(490, 143)
        Me.lbltxtH3_調理_要援助.Name = "lbltxtH3_調理_要援助"
        Me.lbltxtH3_調理_要援助.Text = "H3_調理_要援助"
        '
        'txtH3_調理_要援助
        '
        Me.txtH3_調理_要援助.Name = "txtH3_調理_要援助"
        Me.txtH3_調理_要援助.Location = New System.Drawing.Point(660, 140)
        Me.txtH3_調理_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH3_調理_要援助.Tag = "H3_調理_要援助,varchar"
        '
        'lbltxtH4_準備後始末_家族
        '
        Me.lbltxtH4_準備後始末_家族.AutoSize = True
        Me.lbltxtH4_準備後始末_家族.Location = New System.Drawing.Point(10, 169)
        Me.lbltxtH4_準備後始末_家族.Name = "lbltxtH4_準備後始末_家族"
        Me.lbltxtH4_準備後始末_家族.Text = "H4_準備後始末_家族"
        '
        'txtH4_準備後始末_家族
        '
        Me.txtH4_準備後始末_家族.Name = "txtH4_準備後始末_家族"
        Me.txtH4_準備後始末_家族.Location = New System.Drawing.Point(180, 166)
        Me.txtH4_準備後始末_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_準備後始末_家族.Tag = "H4_準備後始末_家族,varchar"
        '
        'lbltxtH4_準備後始末_サービス
        '
        Me.lbltxtH4_準備後始末_サービス.AutoSize = True
        Me.lbltxtH4_準備後始末_サービス.Location = New System.Drawing.Point(490, 169)
        Me.lbltxtH4_準備後始末_サービス.Name = "lbltxtH4_準備後始末_サービス"
        Me.lbltxtH4_準備後始末_サービス.Text = "H4_準備後始末_サービス"
        '
        'txtH4_準備後始末_サービス
        '
        Me.txtH4_準備後始末_サービス.Name = "txtH4_準備後始末_サービス"
        Me.txtH4_準備後始末_サービス.Location = New System.Drawing.Point(660, 166)
        Me.txtH4_準備後始末_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_準備後始末_サービス.Tag = "H4_準備後始末_サービス,varchar"
        '
        'lbltxtH4_準備後始末_希望
        '
        Me.lbltxtH4_準備後始末_希望.AutoSize = True
        Me.lbltxtH4_準備後始末_希望.Location = New System.Drawing.Point(10, 195)
        Me.lbltxtH4_準備後始末_希望.Name = "lbltxtH4_準備後始末_希望"
        Me.lbltxtH4_準備後始末_希望.Text = "H4_準備後始末_希望"
        '
        'txtH4_準備後始末_希望
        '
        Me.txtH4_準備後始末_希望.Name = "txtH4_準備後始末_希望"
        Me.txtH4_準備後始末_希望.Location = New System.Drawing.Point(180, 192)
        Me.txtH4_準備後始末_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_準備後始末_希望.Tag = "H4_準備後始末_希望,varchar"
        '
        'lbltxtH4_準備後始末_要援助
        '
        Me.lbltxtH4_準備後始末_要援助.AutoSize = True
        Me.lbltxtH4_準備後始末_要援助.Location = New System.Drawing.Point(490, 195)
        Me.lbltxtH4_準備後始末_要援助.Name = "lbltxtH4_準備後始末_要援助"
        Me.lbltxtH4_準備後始末_要援助.Text = "H4_準備後始末_要援助"
        '
        'txtH4_準備後始末_要援助
        '
        Me.txtH4_準備後始末_要援助.Name = "txtH4_準備後始末_要援助"
        Me.txtH4_準備後始末_要援助.Location = New System.Drawing.Point(660, 192)
        Me.txtH4_準備後始末_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtH4_準備後始末_要援助.Tag = "H4_準備後始末_要援助,varchar"
        '
        'lbltxtK1_相談助言_家族
        '
        Me.lbltxtK1_相談助言_家族.AutoSize = True
        Me.lbltxtK1_相談助言_家族.Location = New System.Drawing.Point(10, 221)
        Me.lbltxtK1_相談助言_家族.Name = "lbltxtK1_相談助言_家族"
        Me.lbltxtK1_相談助言_家族.Text = "K1_相談助言_家族"
        '
        'txtK1_相談助言_家族
        '
        Me.txtK1_相談助言_家族.Name = "txtK1_相談助言_家族"
        Me.txtK1_相談助言_家族.Location = New System.Drawing.Point(180, 218)
        Me.txtK1_相談助言_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_相談助言_家族.Tag = "K1_相談助言_家族,varchar"
        '
        'lbltxtK1_相談助言_サービス
        '
        Me.lbltxtK1_相談助言_サービス.AutoSize = True
        Me.lbltxtK1_相談助言_サービス.Location = New System.Drawing.Point(490, 221)
        Me.lbltxtK1_相談助言_サービス.Name = "lbltxtK1_相談助言_サービス"
        Me.lbltxtK1_相談助言_サービス.Text = "K1_相談助言_サービス"
        '
        'txtK1_相談助言_サービス
        '
        Me.txtK1_相談助言_サービス.Name = "txtK1_相談助言_サービス"
        Me.txtK1_相談助言_サービス.Location = New System.Drawing.Point(660, 218)
        Me.txtK1_相談助言_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_相談助言_サービス.Tag = "K1_相談助言_サービス,varchar"
        '
        'lbltxtK1_相談助言_希望
        '
        Me.lbltxtK1_相談助言_希望.AutoSize = True
        Me.lbltxtK1_相談助言_希望.Location = New System.Drawing.Point(10, 247)
        Me.lbltxtK1_相談助言_希望.Name = "lbltxtK1_相談助言_希望"
        Me.lbltxtK1_相談助言_希望.Text = "K1_相談助言_希望"
        '
        'txtK1_相談助言_希望
        '
        Me.txtK1_相談助言_希望.Name = "txtK1_相談助言_希望"
        Me.txtK1_相談助言_希望.Location = New System.Drawing.Point(180, 244)
        Me.txtK1_相談助言_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_相談助言_希望.Tag = "K1_相談助言_希望,varchar"
        '
        'lbltxtK1_相談助言_要援助
        '
        Me.lbltxtK1_相談助言_要援助.AutoSize = True
        Me.lbltxtK1_相談助言_要援助.Location = New System.Drawing.Point(490, 247)
        Me.lbltxtK1_相談助言_要援助.Name = "lbltxtK1_相談助言_要援助"
        Me.lbltxtK1_相談助言_要援助.Text = "K1_相談助言_要援助"
        '
        'txtK1_相談助言_要援助
        '
        Me.txtK1_相談助言_要援助.Name = "txtK1_相談助言_要援助"
        Me.txtK1_相談助言_要援助.Location = New System.Drawing.Point(660, 244)
        Me.txtK1_相談助言_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK1_相談助言_要援助.Tag = "K1_相談助言_要援助,varchar"
        '
        'lbltxtK2_書類代行_家族
        '
        Me.lbltxtK2_書類代行_家族.AutoSize = True
        Me.lbltxtK2_書類代行_家族.Location = New System.Drawing.Point(10, 273)
        Me.lbltxtK2_書類代行_家族.Name = "lbltxtK2_書類代行_家族"
        Me.lbltxtK2_書類代行_家族.Text = "K2_書類代行_家族"
        '
        'txtK2_書類代行_家族
        '
        Me.txtK2_書類代行_家族.Name = "txtK2_書類代行_家族"
        Me.txtK2_書類代行_家族.Location = New System.Drawing.Point(180, 270)
        Me.txtK2_書類代行_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_書類代行_家族.Tag = "K2_書類代行_家族,varchar"
        '
        'lbltxtK2_書類代行_サービス
        '
        Me.lbltxtK2_書類代行_サービス.AutoSize = True
        Me.lbltxtK2_書類代行_サービス.Location = New System.Drawing.Point(490, 273)
        Me.lbltxtK2_書類代行_サービス.Name = "lbltxtK2_書類代行_サービス"
        Me.lbltxtK2_書類代行_サービス.Text = "K2_書類代行_サービス"
        '
        'txtK2_書類代行_サービス
        '
        Me.txtK2_書類代行_サービス.Name = "txtK2_書類代行_サービス"
        Me.txtK2_書類代行_サービス.Location = New System.Drawing.Point(660, 270)
        Me.txtK2_書類代行_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_書類代行_サービス.Tag = "K2_書類代行_サービス,varchar"
        '
        'lbltxtK2_書類代行_希望
        '
        Me.lbltxtK2_書類代行_希望.AutoSize = True
        Me.lbltxtK2_書類代行_希望.Location = New System.Drawing.Point(10, 299)
        Me.lbltxtK2_書類代行_希望.Name = "lbltxtK2_書類代行_希望"
        Me.lbltxtK2_書類代行_希望.Text = "K2_書類代行_希望"
        '
        'txtK2_書類代行_希望
        '
        Me.txtK2_書類代行_希望.Name = "txtK2_書類代行_希望"
        Me.txtK2_書類代行_希望.Location = New System.Drawing.Point(180, 296)
        Me.txtK2_書類代行_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_書類代行_希望.Tag = "K2_書類代行_希望,varchar"
        '
        'lbltxtK2_書類代行_要援助
        '
        Me.lbltxtK2_書類代行_要援助.AutoSize = True
        Me.lbltxtK2_書類代行_要援助.Location = New System.Drawing.Point(490, 299)
        Me.lbltxtK2_書類代行_要援助.Name = "lbltxtK2_書類代行_要援助"
        Me.lbltxtK2_書類代行_要援助.Text = "K2_書類代行_要援助"
        '
        'txtK2_書類代行_要援助
        '
        Me.txtK2_書類代行_要援助.Name = "txtK2_書類代行_要援助"
        Me.txtK2_書類代行_要援助.Location = New System.Drawing.Point(660, 296)
        Me.txtK2_書類代行_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK2_書類代行_要援助.Tag = "K2_書類代行_要援助,varchar"
        '
        'lbltxtK3_余暇活動_家族
        '
        Me.lbltxtK3_余暇活動_家族.AutoSize = True
        Me.lbltxtK3_余暇活動_家族.Location = New System.Drawing.Point(10, 325)
        Me.lbltxtK3_余暇活動_家族.Name = "lbltxtK3_余暇活動_家族"
        Me.lbltxtK3_余暇活動_家族.Text = "K3_余暇活動_家族"
        '
        'txtK3_余暇活動_家族
        '
        Me.txtK3_余暇活動_家族.Name = "txtK3_余暇活動_家族"
        Me.txtK3_余暇活動_家族.Location = New System.Drawing.Point(180, 322)
        Me.txtK3_余暇活動_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_余暇活動_家族.Tag = "K3_余暇活動_家族,varchar"
        '
        'lbltxtK3_余暇活動_サービス
        '
        Me.lbltxtK3_余暇活動_サービス.AutoSize = True
        Me.lbltxtK3_余暇活動_サービス.Location = New System.Drawing.Point(490, 325)
        Me.lbltxtK3_余暇活動_サービス.Name = "lbltxtK3_余暇活動_サービス"
        Me.lbltxtK3_余暇活動_サービス.Text = "K3_余暇活動_サービス"
        '
        'txtK3_余暇活動_サービス
        '
        Me.txtK3_余暇活動_サービス.Name = "txtK3_余暇活動_サービス"
        Me.txtK3_余暇活動_サービス.Location = New System.Drawing.Point(660, 322)
        Me.txtK3_余暇活動_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_余暇活動_サービス.Tag = "K3_余暇活動_サービス,varchar"
        '
        'lbltxtK3_余暇活動_希望
        '
        Me.lbltxtK3_余暇活動_希望.AutoSize = True
        Me.lbltxtK3_余暇活動_希望.Location = New System.Drawing.Point(10, 351)
        Me.lbltxtK3_余暇活動_希望.Name = "lbltxtK3_余暇活動_希望"
        Me.lbltxtK3_余暇活動_希望.Text = "K3_余暇活動_希望"
        '
        'txtK3_余暇活動_希望
        '
        Me.txtK3_余暇活動_希望.Name = "txtK3_余暇活動_希望"
        Me.txtK3_余暇活動_希望.Location = New System.Drawing.Point(180, 348)
        Me.txtK3_余暇活動_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_余暇活動_希望.Tag = "K3_余暇活動_希望,varchar"
        '
        'lbltxtK3_余暇活動_要援助
        '
        Me.lbltxtK3_余暇活動_要援助.AutoSize = True
        Me.lbltxtK3_余暇活動_要援助.Location = New System.Drawing.Point(490, 351)
        Me.lbltxtK3_余暇活動_要援助.Name = "lbltxtK3_余暇活動_要援助"
        Me.lbltxtK3_余暇活動_要援助.Text = "K3_余暇活動_要援助"
        '
        'txtK3_余暇活動_要援助
        '
        Me.txtK3_余暇活動_要援助.Name = "txtK3_余暇活動_要援助"
        Me.txtK3_余暇活動_要援助.Location = New System.Drawing.Point(660, 348)
        Me.txtK3_余暇活動_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK3_余暇活動_要援助.Tag = "K3_余暇活動_要援助,varchar"
        '
        'lbltxtK4_移送外出_家族
        '
        Me.lbltxtK4_移送外出_家族.AutoSize = True
        Me.lbltxtK4_移送外出_家族.Location = New System.Drawing.Point(10, 377)
        Me.lbltxtK4_移送外出_家族.Name = "lbltxtK4_移送外出_家族"
        Me.lbltxtK4_移送外出_家族.Text = "K4_移送外出_家族"
        '
        'txtK4_移送外出_家族
        '
        Me.txtK4_移送外出_家族.Name = "txtK4_移送外出_家族"
        Me.txtK4_移送外出_家族.Location = New System.Drawing.Point(180, 374)
        Me.txtK4_移送外出_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_移送外出_家族.Tag = "K4_移送外出_家族,varchar"
        '
        'lbltxtK4_移送外出_サービス
        '
        Me.lbltxtK4_移送外出_サービス.AutoSize = True
        Me.lbltxtK4_移送外出_サービス.Location = New System.Drawing.Point(490, 377)
        Me.lbltxtK4_移送外出_サービス.Name = "lbltxtK4_移送外出_サービス"
        Me.lbltxtK4_移送外出_サービス.Text = "K4_移送外出_サービス"
        '
        'txtK4_移送外出_サービス
        '
        Me.txtK4_移送外出_サービス.Name = "txtK4_移送外出_サービス"
        Me.txtK4_移送外出_サービス.Location = New System.Drawing.Point(660, 374)
        Me.txtK4_移送外出_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_移送外出_サービス.Tag = "K4_移送外出_サービス,varchar"
        '
        'lbltxtK4_移送外出_希望
        '
        Me.lbltxtK4_移送外出_希望.AutoSize = True
        Me.lbltxtK4_移送外出_希望.Location = New System.Drawing.Point(10, 403)
        Me.lbltxtK4_移送外出_希望.Name = "lbltxtK4_移送外出_希望"
        Me.lbltxtK4_移送外出_希望.Text = "K4_移送外出_希望"
        '
        'txtK4_移送外出_希望
        '
        Me.txtK4_移送外出_希望.Name = "txtK4_移送外出_希望"
        Me.txtK4_移送外出_希望.Location = New System.Drawing.Point(180, 400)
        Me.txtK4_移送外出_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_移送外出_希望.Tag = "K4_移送外出_希望,varchar"
        '
        'lbltxtK4_移送外出_要援助
        '
        Me.lbltxtK4_移送外出_要援助.AutoSize = True
        Me.lbltxtK4_移送外出_要援助.Location = New System.Drawing.Point(490, 403)
        Me.lbltxtK4_移送外出_要援助.Name = "lbltxtK4_移送外出_要援助"
        Me.lbltxtK4_移送外出_要援助.Text = "K4_移送外出_要援助"
        '
        'txtK4_移送外出_要援助
        '
        Me.txtK4_移送外出_要援助.Name = "txtK4_移送外出_要援助"
        Me.txtK4_移送外出_要援助.Location = New System.Drawing.Point(660, 400)
        Me.txtK4_移送外出_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK4_移送外出_要援助.Tag = "K4_移送外出_要援助,varchar"
        '
        'lbltxtK5_代読代筆_家族
        '
        Me.lbltxtK5_代読代筆_家族.AutoSize = True
        Me.lbltxtK5_代読代筆_家族.Location = New System.Drawing.Point(10, 429)
        Me.lbltxtK5_代読代筆_家族.Name = "lbltxtK5_代読代筆_家族"
        Me.lbltxtK5_代読代筆_家族.Text = "K5_代読代筆_家族"
        '
        'txtK5_代読代筆_家族
        '
        Me.txtK5_代読代筆_家族.Name = "txtK5_代読代筆_家族"
        Me.txtK5_代読代筆_家族.Location = New System.Drawing.Point(180, 426)
        Me.txtK5_代読代筆_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_代読代筆_家族.Tag = "K5_代読代筆_家族,varchar"
        '
        'lbltxtK5_代読代筆_サービス
        '
        Me.lbltxtK5_代読代筆_サービス.AutoSize = True
        Me.lbltxtK5_代読代筆_サービス.Location = New System.Drawing.Point(490, 429)
        Me.lbltxtK5_代読代筆_サービス.Name = "lbltxtK5_代読代筆_サービス"
        Me.lbltxtK5_代読代筆_サービス.Text = "K5_代読代筆_サービス"
        '
        'txtK5_代読代筆_サービス
        '
        Me.txtK5_代読代筆_サービス.Name = "txtK5_代読代筆_サービス"
        Me.txtK5_代読代筆_サービス.Location = New System.Drawing.Point(660, 426)
        Me.txtK5_代読代筆_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_代読代筆_サービス.Tag = "K5_代読代筆_サービス,varchar"
        '
        'lbltxtK5_代読代筆_希望
        '
        Me.lbltxtK5_代読代筆_希望.AutoSize = True
        Me.lbltxtK5_代読代筆_希望.Location = New System.Drawing.Point(10, 455)
        Me.lbltxtK5_代読代筆_希望.Name = "lbltxtK5_代読代筆_希望"
        Me.lbltxtK5_代読代筆_希望.Text = "K5_代読代筆_希望"
        '
        'txtK5_代読代筆_希望
        '
        Me.txtK5_代読代筆_希望.Name = "txtK5_代読代筆_希望"
        Me.txtK5_代読代筆_希望.Location = New System.Drawing.Point(180, 452)
        Me.txtK5_代読代筆_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_代読代筆_希望.Tag = "K5_代読代筆_希望,varchar"
        '
        'lbltxtK5_代読代筆_要援助
        '
        Me.lbltxtK5_代読代筆_要援助.AutoSize = True
        Me.lbltxtK5_代読代筆_要援助.Location = New System.Drawing.Point(490, 455)
        Me.lbltxtK5_代読代筆_要援助.Name = "lbltxtK5_代読代筆_要援助"
        Me.lbltxtK5_代読代筆_要援助.Text = "K5_代読代筆_要援助"
        '
        'txtK5_代読代筆_要援助
        '
        Me.txtK5_代読代筆_要援助.Name = "txtK5_代読代筆_要援助"
        Me.txtK5_代読代筆_要援助.Location = New System.Drawing.Point(660, 452)
        Me.txtK5_代読代筆_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK5_代読代筆_要援助.Tag = "K5_代読代筆_要援助,varchar"
        '
        'lbltxtK6_話し相手_家族
        '
        Me.lbltxtK6_話し相手_家族.AutoSize = True
        Me.lbltxtK6_話し相手_家族.Location = New System.Drawing.Point(10, 481)
        Me.lbltxtK6_話し相手_家族.Name = "lbltxtK6_話し相手_家族"
        Me.lbltxtK6_話し相手_家族.Text = "K6_話し相手_家族"
        '
        'txtK6_話し相手_家族
        '
        Me.txtK6_話し相手_家族.Name = "txtK6_話し相手_家族"
        Me.txtK6_話し相手_家族.Location = New System.Drawing.Point(180, 478)
        Me.txtK6_話し相手_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_話し相手_家族.Tag = "K6_話し相手_家族,varchar"
        '
        'lbltxtK6_話し相手_サービス
        '
        Me.lbltxtK6_話し相手_サービス.AutoSize = True
        Me.lbltxtK6_話し相手_サービス.Location = New System.Drawing.Point(490, 481)
        Me.lbltxtK6_話し相手_サービス.Name = "lbltxtK6_話し相手_サービス"
        Me.lbltxtK6_話し相手_サービス.Text = "K6_話し相手_サービス"
        '
        'txtK6_話し相手_サービス
        '
        Me.txtK6_話し相手_サービス.Name = "txtK6_話し相手_サービス"
        Me.txtK6_話し相手_サービス.Location = New System.Drawing.Point(660, 478)
        Me.txtK6_話し相手_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_話し相手_サービス.Tag = "K6_話し相手_サービス,varchar"
        '
        'lbltxtK6_話し相手_希望
        '
        Me.lbltxtK6_話し相手_希望.AutoSize = True
        Me.lbltxtK6_話し相手_希望.Location = New System.Drawing.Point(10, 507)
        Me.lbltxtK6_話し相手_希望.Name = "lbltxtK6_話し相手_希望"
        Me.lbltxtK6_話し相手_希望.Text = "K6_話し相手_希望"
        '
        'txtK6_話し相手_希望
        '
        Me.txtK6_話し相手_希望.Name = "txtK6_話し相手_希望"
        Me.txtK6_話し相手_希望.Location = New System.Drawing.Point(180, 504)
        Me.txtK6_話し相手_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_話し相手_希望.Tag = "K6_話し相手_希望,varchar"
        '
        'lbltxtK6_話し相手_要援助
        '
        Me.lbltxtK6_話し相手_要援助.AutoSize = True
        Me.lbltxtK6_話し相手_要援助.Location = New System.Drawing.Point(490, 507)
        Me.lbltxtK6_話し相手_要援助.Name = "lbltxtK6_話し相手_要援助"
        Me.lbltxtK6_話し相手_要援助.Text = "K6_話し相手_要援助"
        '
        'txtK6_話し相手_要援助
        '
        Me.txtK6_話し相手_要援助.Name = "txtK6_話し相手_要援助"
        Me.txtK6_話し相手_要援助.Location = New System.Drawing.Point(660, 504)
        Me.txtK6_話し相手_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK6_話し相手_要援助.Tag = "K6_話し相手_要援助,varchar"
        '
        'lbltxtK7_安否確認_家族
        '
        Me.lbltxtK7_安否確認_家族.AutoSize = True
        Me.lbltxtK7_安否確認_家族.Location = New System.Drawing.Point(10, 533)
        Me.lbltxtK7_安否確認_家族.Name = "lbltxtK7_安否確認_家族"
        Me.lbltxtK7_安否確認_家族.Text = "K7_安否確認_家族"
        '
        'txtK7_安否確認_家族
        '
        Me.txtK7_安否確認_家族.Name = "txtK7_安否確認_家族"
        Me.txtK7_安否確認_家族.Location = New System.Drawing.Point(180, 530)
        Me.txtK7_安否確認_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK7_安否確認_家族.Tag = "K7_安否確認_家族,varchar"
        '
        'lbltxtK7_安否確認_サービス
        '
        Me.lbltxtK7_安否確認_サービス.AutoSize = True
        Me.lbltxtK7_安否確認_サービス.Location = New System.Drawing.Point(490, 533)
        Me.lbltxtK7_安否確認_サービス.Name = "lbltxtK7_安否確認_サービス"
        Me.lbltxtK7_安否確認_サービス.Text = "K7_安否確認_サービス"
        '
        'txtK7_安否確認_サービス
        '
        Me.txtK7_安否確認_サービス.Name = "txtK7_安否確認_サービス"
        Me.txtK7_安否確認_サービス.Location = New System.Drawing.Point(660, 530)
        Me.txtK7_安否確認_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK7_安否確認_サービス.Tag = "K7_安否確認_サービス,varchar"
        '
        'lbltxtK7_安否確認_希望
        '
        Me.lbltxtK7_安否確認_希望.AutoSize = True
        Me.lbltxtK7_安否確認_希望.Location = New System.Drawing.Point(10, 559)
        Me.lbltxtK7_安否確認_希望.Name = "lbltxtK7_安否確認_希望"
        Me.lbltxtK7_安否確認_希望.Text = "K7_安否確認_希望"
        '
        'txtK7_安否確認_希望
        '
        Me.txtK7_安否確認_希望.Name = "txtK7_安否確認_希望"
        Me.txtK7_安否確認_希望.Location = New System.Drawing.Point(180, 556)
        Me.txtK7_安否確認_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK7_安否確認_希望.Tag = "K7_安否確認_希望,varchar"
        '
        'lbltxtK7_安否確認_要援助
        '
        Me.lbltxtK7_安否確認_要援助.AutoSize = True
        Me.lbltxtK7_安否確認_要援助.Location = New System.Drawing.Point(490, 559)
        Me.lbltxtK7_安否確認_要援助.Name = "lbltxtK7_安否確認_要援助"
        Me.lbltxtK7_安否確認_要援助.Text = "K7_安否確認_要援助"
        '
        'txtK7_安否確認_要援助
        '
        Me.txtK7_安否確認_要援助.Name = "txtK7_安否確認_要援助"
        Me.txtK7_安否確認_要援助.Location = New System.Drawing.Point(660, 556)
        Me.txtK7_安否確認_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK7_安否確認_要援助.Tag = "K7_安否確認_要援助,varchar"
        '
        'lbltxtK8_緊急連絡_家族
        '
        Me.lbltxtK8_緊急連絡_家族.AutoSize = True
        Me.lbltxtK8_緊急連絡_家族.Location = New System.Drawing.Point(10, 585)
        Me.lbltxtK8_緊急連絡_家族.Name = "lbltxtK8_緊急連絡_家族"
        Me.lbltxtK8_緊急連絡_家族.Text = "K8_緊急連絡_家族"
        '
        'txtK8_緊急連絡_家族
        '
        Me.txtK8_緊急連絡_家族.Name = "txtK8_緊急連絡_家族"
        Me.txtK8_緊急連絡_家族.Location = New System.Drawing.Point(180, 582)
        Me.txtK8_緊急連絡_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK8_緊急連絡_家族.Tag = "K8_緊急連絡_家族,varchar"
        '
        'lbltxtK8_緊急連絡_サービス
        '
        Me.lbltxtK8_緊急連絡_サービス.AutoSize = True
        Me.lbltxtK8_緊急連絡_サービス.Location = New System.Drawing.Point(490, 585)
        Me.lbltxtK8_緊急連絡_サービス.Name = "lbltxtK8_緊急連絡_サービス"
        Me.lbltxtK8_緊急連絡_サービス.Text = "K8_緊急連絡_サービス"
        '
        'txtK8_緊急連絡_サービス
        '
        Me.txtK8_緊急連絡_サービス.Name = "txtK8_緊急連絡_サービス"
        Me.txtK8_緊急連絡_サービス.Location = New System.Drawing.Point(660, 582)
        Me.txtK8_緊急連絡_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK8_緊急連絡_サービス.Tag = "K8_緊急連絡_サービス,varchar"
        '
        'lbltxtK8_緊急連絡_希望
        '
        Me.lbltxtK8_緊急連絡_希望.AutoSize = True
        Me.lbltxtK8_緊急連絡_希望.Location = New System.Drawing.Point(10, 611)
        Me.lbltxtK8_緊急連絡_希望.Name = "lbltxtK8_緊急連絡_希望"
        Me.lbltxtK8_緊急連絡_希望.Text = "K8_緊急連絡_希望"
        '
        'txtK8_緊急連絡_希望
        '
        Me.txtK8_緊急連絡_希望.Name = "txtK8_緊急連絡_希望"
        Me.txtK8_緊急連絡_希望.Location = New System.Drawing.Point(180, 608)
        Me.txtK8_緊急連絡_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK8_緊急連絡_希望.Tag = "K8_緊急連絡_希望,varchar"
        '
        'lbltxtK8_緊急連絡_要援助
        '
        Me.lbltxtK8_緊急連絡_要援助.AutoSize = True
        Me.lbltxtK8_緊急連絡_要援助.Location = New System.Drawing.Point(490, 611)
        Me.lbltxtK8_緊急連絡_要援助.Name = "lbltxtK8_緊急連絡_要援助"
        Me.lbltxtK8_緊急連絡_要援助.Text = "K8_緊急連絡_要援助"
        '
        'txtK8_緊急連絡_要援助
        '
        Me.txtK8_緊急連絡_要援助.Name = "txtK8_緊急連絡_要援助"
        Me.txtK8_緊急連絡_要援助.Location = New System.Drawing.Point(660, 608)
        Me.txtK8_緊急連絡_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK8_緊急連絡_要援助.Tag = "K8_緊急連絡_要援助,varchar"
        '
        'lbltxtK9_家族連絡_家族
        '
        Me.lbltxtK9_家族連絡_家族.AutoSize = True
        Me.lbltxtK9_家族連絡_家族.Location = New System.Drawing.Point(10, 637)
        Me.lbltxtK9_家族連絡_家族.Name = "lbltxtK9_家族連絡_家族"
        Me.lbltxtK9_家族連絡_家族.Text = "K9_家族連絡_家族"
        '
        'txtK9_家族連絡_家族
        '
        Me.txtK9_家族連絡_家族.Name = "txtK9_家族連絡_家族"
        Me.txtK9_家族連絡_家族.Location = New System.Drawing.Point(180, 634)
        Me.txtK9_家族連絡_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK9_家族連絡_家族.Tag = "K9_家族連絡_家族,varchar"
        '
        'lbltxtK9_家族連絡_サービス
        '
        Me.lbltxtK9_家族連絡_サービス.AutoSize = True
        Me.lbltxtK9_家族連絡_サービス.Location = New System.Drawing.Point(490, 637)
        Me.lbltxtK9_家族連絡_サービス.Name = "lbltxtK9_家族連絡_サービス"
        Me.lbltxtK9_家族連絡_サービス.Text = "K9_家族連絡_サービス"
        '
        'txtK9_家族連絡_サービス
        '
        Me.txtK9_家族連絡_サービス.Name = "txtK9_家族連絡_サービス"
        Me.txtK9_家族連絡_サービス.Location = New System.Drawing.Point(660, 634)
        Me.txtK9_家族連絡_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK9_家族連絡_サービス.Tag = "K9_家族連絡_サービス,varchar"
        '
        'lbltxtK9_家族連絡_希望
        '
        Me.lbltxtK9_家族連絡_希望.AutoSize = True
        Me.lbltxtK9_家族連絡_希望.Location = New System.Drawing.Point(10, 663)
        Me.lbltxtK9_家族連絡_希望.Name = "lbltxtK9_家族連絡_希望"
        Me.lbltxtK9_家族連絡_希望.Text = "K9_家族連絡_希望"
        '
        'txtK9_家族連絡_希望
        '
        Me.txtK9_家族連絡_希望.Name = "txtK9_家族連絡_希望"
        Me.txtK9_家族連絡_希望.Location = New System.Drawing.Point(180, 660)
        Me.txtK9_家族連絡_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK9_家族連絡_希望.Tag = "K9_家族連絡_希望,varchar"
        '
        'lbltxtK9_家族連絡_要援助
        '
        Me.lbltxtK9_家族連絡_要援助.AutoSize = True
        Me.lbltxtK9_家族連絡_要援助.Location = New System.Drawing.Point(490, 663)
        Me.lbltxtK9_家族連絡_要援助.Name = "lbltxtK9_家族連絡_要援助"
        Me.lbltxtK9_家族連絡_要援助.Text = "K9_家族連絡_要援助"
        '
        'txtK9_家族連絡_要援助
        '
        Me.txtK9_家族連絡_要援助.Name = "txtK9_家族連絡_要援助"
        Me.txtK9_家族連絡_要援助.Location = New System.Drawing.Point(660, 660)
        Me.txtK9_家族連絡_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK9_家族連絡_要援助.Tag = "K9_家族連絡_要援助,varchar"
        '
        'lbltxtK10_社会活動_家族
        '
        Me.lbltxtK10_社会活動_家族.AutoSize = True
        Me.lbltxtK10_社会活動_家族.Location = New System.Drawing.Point(10, 689)
        Me.lbltxtK10_社会活動_家族.Name = "lbltxtK10_社会活動_家族"
        Me.lbltxtK10_社会活動_家族.Text = "K10_社会活動_家族"
        '
        'txtK10_社会活動_家族
        '
        Me.txtK10_社会活動_家族.Name = "txtK10_社会活動_家族"
        Me.txtK10_社会活動_家族.Location = New System.Drawing.Point(180, 686)
        Me.txtK10_社会活動_家族.Size = New System.Drawing.Size(290, 19)
        Me.txtK10_社会活動_家族.Tag = "K10_社会活動_家族,varchar"
        '
        'lbltxtK10_社会活動_サービス
        '
        Me.lbltxtK10_社会活動_サービス.AutoSize = True
        Me.lbltxtK10_社会活動_サービス.Location = New System.Drawing.Point(490, 689)
        Me.lbltxtK10_社会活動_サービス.Name = "lbltxtK10_社会活動_サービス"
        Me.lbltxtK10_社会活動_サービス.Text = "K10_社会活動_サービス"
        '
        'txtK10_社会活動_サービス
        '
        Me.txtK10_社会活動_サービス.Name = "txtK10_社会活動_サービス"
        Me.txtK10_社会活動_サービス.Location = New System.Drawing.Point(660, 686)
        Me.txtK10_社会活動_サービス.Size = New System.Drawing.Size(290, 19)
        Me.txtK10_社会活動_サービス.Tag = "K10_社会活動_サービス,varchar"
        '
        'lbltxtK10_社会活動_希望
        '
        Me.lbltxtK10_社会活動_希望.AutoSize = True
        Me.lbltxtK10_社会活動_希望.Location = New System.Drawing.Point(10, 715)
        Me.lbltxtK10_社会活動_希望.Name = "lbltxtK10_社会活動_希望"
        Me.lbltxtK10_社会活動_希望.Text = "K10_社会活動_希望"
        '
        'txtK10_社会活動_希望
        '
        Me.txtK10_社会活動_希望.Name = "txtK10_社会活動_希望"
        Me.txtK10_社会活動_希望.Location = New System.Drawing.Point(180, 712)
        Me.txtK10_社会活動_希望.Size = New System.Drawing.Size(290, 19)
        Me.txtK10_社会活動_希望.Tag = "K10_社会活動_希望,varchar"
        '
        'lbltxtK10_社会活動_要援助
        '
        Me.lbltxtK10_社会活動_要援助.AutoSize = True
        Me.lbltxtK10_社会活動_要援助.Location = New System.Drawing.Point(490, 715)
        Me.lbltxtK10_社会活動_要援助.Name = "lbltxtK10_社会活動_要援助"
        Me.lbltxtK10_社会活動_要援助.Text = "K10_社会活動_要援助"
        '
        'txtK10_社会活動_要援助
        '
        Me.txtK10_社会活動_要援助.Name = "txtK10_社会活動_要援助"
        Me.txtK10_社会活動_要援助.Location = New System.Drawing.Point(660, 712)
        Me.txtK10_社会活動_要援助.Size = New System.Drawing.Size(290, 19)
        Me.txtK10_社会活動_要援助.Tag = "K10_社会活動_要援助,varchar"
        '
        'lbltxt家族等近親者との交流
        '
        Me.lbltxt家族等近親者との交流.AutoSize = True
        Me.lbltxt家族等近親者との交流.Location = New System.Drawing.Point(10, 741)
        Me.lbltxt家族等近親者との交流.Name = "lbltxt家族等近親者との交流"
        Me.lbltxt家族等近親者との交流.Text = "家族等近親者との交流"
        '
        'txt家族等近親者との交流
        '
        Me.txt家族等近親者との交流.Name = "txt家族等近親者との交流"
        Me.txt家族等近親者との交流.Location = New System.Drawing.Point(180, 738)
        Me.txt家族等近親者との交流.Size = New System.Drawing.Size(290, 19)
        Me.txt家族等近親者との交流.Tag = "家族等近親者との交流,varchar"
        '
        'lbltxt地域近隣との交流
        '
        Me.lbltxt地域近隣との交流.AutoSize = True
        Me.lbltxt地域近隣との交流.Location = New System.Drawing.Point(490, 741)
        Me.lbltxt地域近隣との交流.Name = "lbltxt地域近隣との交流"
        Me.lbltxt地域近隣との交流.Text = "地域近隣との交流"
        '
        'txt地域近隣との交流
        '
        Me.txt地域近隣との交流.Name = "txt地域近隣との交流"
        Me.txt地域近隣との交流.Location = New System.Drawing.Point(660, 738)
        Me.txt地域近隣との交流.Size = New System.Drawing.Size(290, 19)
        Me.txt地域近隣との交流.Tag = "地域近隣との交流,varchar"
        '
        'lbltxt友人知人との交流
        '
        Me.lbltxt友人知人との交流.AutoSize = True
        Me.lbltxt友人知人との交流.Location = New System.Drawing.Point(10, 767)
        Me.lbltxt友人知人との交流.Name = "lbltxt友人知人との交流"
        Me.lbltxt友人知人との交流.Text = "友人知人との交流"
        '
        'txt友人知人との交流
        '
        Me.txt友人知人との交流.Name = "txt友人知人との交流"
        Me.txt友人知人との交流.Location = New System.Drawing.Point(180, 764)
        Me.txt友人知人との交流.Size = New System.Drawing.Size(290, 19)
        Me.txt友人知人との交流.Tag = "友人知人との交流,varchar"
        '
        'lbltxt家族等近親者との交流_内容
        '
        Me.lbltxt家族等近親者との交流_内容.AutoSize = True
        Me.lbltxt家族等近親者との交流_内容.Location = New System.Drawing.Point(490, 767)
        Me.lbltxt家族等近親者との交流_内容.Name = "lbltxt家族等近親者との交流_内容"
        Me.lbltxt家族等近親者との交流_内容.Text = "家族等近親者との交流_内容"
        '
        'txt家族等近親者との交流_内容
        '
        Me.txt家族等近親者との交流_内容.Name = "txt家族等近親者との交流_内容"
        Me.txt家族等近親者との交流_内容.Location = New System.Drawing.Point(660, 764)
        Me.txt家族等近親者との交流_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt家族等近親者との交流_内容.Tag = "家族等近親者との交流_内容,varchar"
        '
        'lbltxt地域近隣との交流_内容
        '
        Me.lbltxt地域近隣との交流_内容.AutoSize = True
        Me.lbltxt地域近隣との交流_内容.Location = New System.Drawing.Point(10, 793)
        Me.lbltxt地域近隣との交流_内容.Name = "lbltxt地域近隣との交流_内容"
        Me.lbltxt地域近隣との交流_内容.Text = "地域近隣との交流_内容"
        '
        'txt地域近隣との交流_内容
        '
        Me.txt地域近隣との交流_内容.Name = "txt地域近隣との交流_内容"
        Me.txt地域近隣との交流_内容.Location = New System.Drawing.Point(180, 790)
        Me.txt地域近隣との交流_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt地域近隣との交流_内容.Tag = "地域近隣との交流_内容,varchar"
        '
        'lbltxt友人知人との交流_内容
        '
        Me.lbltxt友人知人との交流_内容.AutoSize = True
        Me.lbltxt友人知人との交流_内容.Location = New System.Drawing.Point(490, 793)
        Me.lbltxt友人知人との交流_内容.Name = "lbltxt友人知人との交流_内容"
        Me.lbltxt友人知人との交流_内容.Text = "友人知人との交流_内容"
        '
        'txt友人知人との交流_内容
        '
        Me.txt友人知人との交流_内容.Name = "txt友人知人との交流_内容"
        Me.txt友人知人との交流_内容.Location = New System.Drawing.Point(660, 790)
        Me.txt友人知人との交流_内容.Size = New System.Drawing.Size(290, 19)
        Me.txt友人知人との交流_内容.Tag = "友人知人との交流_内容,varchar"
        '
        'lbltxt緊急連絡見守りの方法
        '
        Me.lbltxt緊急連絡見守りの方法.AutoSize = True
        Me.lbltxt緊急連絡見守りの方法.Location = New System.Drawing.Point(10, 819)
        Me.lbltxt緊急連絡見守りの方法.Name = "lbltxt緊急連絡見守りの方法"
        Me.lbltxt緊急連絡見守りの方法.Text = "緊急連絡見守りの方法"
        '
        'txt緊急連絡見守りの方法
        '
        Me.txt緊急連絡見守りの方法.Name = "txt緊急連絡見守りの方法"
        Me.txt緊急連絡見守りの方法.Location = New System.Drawing.Point(180, 816)
        Me.txt緊急連絡見守りの方法.Size = New System.Drawing.Size(290, 19)
        Me.txt緊急連絡見守りの方法.Tag = "緊急連絡見守りの方法,varchar"
        '
        'lbltxt特記_社会生活力
        '
        Me.lbltxt特記_社会生活力.AutoSize = True
        Me.lbltxt特記_社会生活力.Location = New System.Drawing.Point(490, 819)
        Me.lbltxt特記_社会生活力.Name = "lbltxt特記_社会生活力"
        Me.lbltxt特記_社会生活力.Text = "特記_社会生活力"
        '
        'txt特記_社会生活力
        '
        Me.txt特記_社会生活力.Name = "txt特記_社会生活力"
        Me.txt特記_社会生活力.Location = New System.Drawing.Point(660, 816)
        Me.txt特記_社会生活力.Size = New System.Drawing.Size(290, 19)
        Me.txt特記_社会生活力.Tag = "特記_社会生活力,varchar"
        '
        'lbltxtN5_7_電話
        '
        Me.lbltxtN5_7_電話.AutoSize = True
        Me.lbltxtN5_7_電話.Location = New System.Drawing.Point(10, 845)
        Me.lbltxtN5_7_電話.Name = "lbltxtN5_7_電話"
        Me.lbltxtN5_7_電話.Text = "N5_7_電話"
        '
        'txtN5_7_電話
        '
        Me.txtN5_7_電話.Name = "txtN5_7_電話"
        Me.txtN5_7_電話.Location = New System.Drawing.Point(180, 842)
        Me.txtN5_7_電話.Size = New System.Drawing.Size(290, 19)
        Me.txtN5_7_電話.Tag = "N5_7_電話,varchar"
        '
        'lbltxtN5_8_日中の活動
        '
        Me.lbltxtN5_8_日中の活動.AutoSize = True
        Me.lbltxtN5_8_日中の活動.Location = New System.Drawing.Point(490, 845)
        Me.lbltxtN5_8_日中の活動.Name = "lbltxtN5_8_日中の活動"
        Me.lbltxtN5_8_日中の活動.Text = "N5_8_日中の活動"
        '
        'txtN5_8_日中の活動
        '
        Me.txtN5_8_日中の活動.Name = "txtN5_8_日中の活動"
        Me.txtN5_8_日中の活動.Location = New System.Drawing.Point(660, 842)
        Me.txtN5_8_日中の活動.Size = New System.Drawing.Size(290, 19)
        Me.txtN5_8_日中の活動.Tag = "N5_8_日中の活動,varchar"
        '
        'lbltxtN5_9_生活不活発化
        '
        Me.lbltxtN5_9_生活不活発化.AutoSize = True
        Me.lbltxtN5_9_生活不活発化.Location = New System.Drawing.Point(10, 871)
        Me.lbltxtN5_9_生活不活発化.Name = "lbltxtN5_9_生活不活発化"
        Me.lbltxtN5_9_生活不活発化.Text = "N5_9_生活不活発化"
        '
        'txtN5_9_生活不活発化
        '
        Me.txtN5_9_生活不活発化.Name = "txtN5_9_生活不活発化"
        Me.txtN5_9_生活不活発化.Location = New System.Drawing.Point(180, 868)
        Me.txtN5_9_生活不活発化.Size = New System.Drawing.Size(290, 19)
        Me.txtN5_9_生活不活発化.Tag = "N5_9_生活不活発化,varchar"
        '
        'fガイドラインN0604_社会生活力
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
        Me.pnl項目.Controls.Add(Me.lbltxtH1_金銭管理_家族)
        Me.pnl項目.Controls.Add(Me.txtH1_金銭管理_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_金銭管理_サービス)
        Me.pnl項目.Controls.Add(Me.txtH1_金銭管理_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_金銭管理_希望)
        Me.pnl項目.Controls.Add(Me.txtH1_金銭管理_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH1_金銭管理_要援助)
        Me.pnl項目.Controls.Add(Me.txtH1_金銭管理_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_買い物_家族)
        Me.pnl項目.Controls.Add(Me.txtH2_買い物_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_買い物_サービス)
        Me.pnl項目.Controls.Add(Me.txtH2_買い物_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_買い物_希望)
        Me.pnl項目.Controls.Add(Me.txtH2_買い物_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH2_買い物_要援助)
        Me.pnl項目.Controls.Add(Me.txtH2_買い物_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_調理_家族)
        Me.pnl項目.Controls.Add(Me.txtH3_調理_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_調理_サービス)
        Me.pnl項目.Controls.Add(Me.txtH3_調理_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_調理_希望)
        Me.pnl項目.Controls.Add(Me.txtH3_調理_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH3_調理_要援助)
        Me.pnl項目.Controls.Add(Me.txtH3_調理_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_準備後始末_家族)
        Me.pnl項目.Controls.Add(Me.txtH4_準備後始末_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_準備後始末_サービス)
        Me.pnl項目.Controls.Add(Me.txtH4_準備後始末_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_準備後始末_希望)
        Me.pnl項目.Controls.Add(Me.txtH4_準備後始末_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtH4_準備後始末_要援助)
        Me.pnl項目.Controls.Add(Me.txtH4_準備後始末_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_相談助言_家族)
        Me.pnl項目.Controls.Add(Me.txtK1_相談助言_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_相談助言_サービス)
        Me.pnl項目.Controls.Add(Me.txtK1_相談助言_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_相談助言_希望)
        Me.pnl項目.Controls.Add(Me.txtK1_相談助言_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK1_相談助言_要援助)
        Me.pnl項目.Controls.Add(Me.txtK1_相談助言_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_書類代行_家族)
        Me.pnl項目.Controls.Add(Me.txtK2_書類代行_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_書類代行_サービス)
        Me.pnl項目.Controls.Add(Me.txtK2_書類代行_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_書類代行_希望)
        Me.pnl項目.Controls.Add(Me.txtK2_書類代行_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK2_書類代行_要援助)
        Me.pnl項目.Controls.Add(Me.txtK2_書類代行_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_余暇活動_家族)
        Me.pnl項目.Controls.Add(Me.txtK3_余暇活動_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_余暇活動_サービス)
        Me.pnl項目.Controls.Add(Me.txtK3_余暇活動_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_余暇活動_希望)
        Me.pnl項目.Controls.Add(Me.txtK3_余暇活動_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK3_余暇活動_要援助)
        Me.pnl項目.Controls.Add(Me.txtK3_余暇活動_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_移送外出_家族)
        Me.pnl項目.Controls.Add(Me.txtK4_移送外出_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_移送外出_サービス)
        Me.pnl項目.Controls.Add(Me.txtK4_移送外出_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_移送外出_希望)
        Me.pnl項目.Controls.Add(Me.txtK4_移送外出_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK4_移送外出_要援助)
        Me.pnl項目.Controls.Add(Me.txtK4_移送外出_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_代読代筆_家族)
        Me.pnl項目.Controls.Add(Me.txtK5_代読代筆_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_代読代筆_サービス)
        Me.pnl項目.Controls.Add(Me.txtK5_代読代筆_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_代読代筆_希望)
        Me.pnl項目.Controls.Add(Me.txtK5_代読代筆_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK5_代読代筆_要援助)
        Me.pnl項目.Controls.Add(Me.txtK5_代読代筆_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_話し相手_家族)
        Me.pnl項目.Controls.Add(Me.txtK6_話し相手_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_話し相手_サービス)
        Me.pnl項目.Controls.Add(Me.txtK6_話し相手_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_話し相手_希望)
        Me.pnl項目.Controls.Add(Me.txtK6_話し相手_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK6_話し相手_要援助)
        Me.pnl項目.Controls.Add(Me.txtK6_話し相手_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK7_安否確認_家族)
        Me.pnl項目.Controls.Add(Me.txtK7_安否確認_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK7_安否確認_サービス)
        Me.pnl項目.Controls.Add(Me.txtK7_安否確認_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK7_安否確認_希望)
        Me.pnl項目.Controls.Add(Me.txtK7_安否確認_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK7_安否確認_要援助)
        Me.pnl項目.Controls.Add(Me.txtK7_安否確認_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK8_緊急連絡_家族)
        Me.pnl項目.Controls.Add(Me.txtK8_緊急連絡_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK8_緊急連絡_サービス)
        Me.pnl項目.Controls.Add(Me.txtK8_緊急連絡_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK8_緊急連絡_希望)
        Me.pnl項目.Controls.Add(Me.txtK8_緊急連絡_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK8_緊急連絡_要援助)
        Me.pnl項目.Controls.Add(Me.txtK8_緊急連絡_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK9_家族連絡_家族)
        Me.pnl項目.Controls.Add(Me.txtK9_家族連絡_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK9_家族連絡_サービス)
        Me.pnl項目.Controls.Add(Me.txtK9_家族連絡_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK9_家族連絡_希望)
        Me.pnl項目.Controls.Add(Me.txtK9_家族連絡_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK9_家族連絡_要援助)
        Me.pnl項目.Controls.Add(Me.txtK9_家族連絡_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxtK10_社会活動_家族)
        Me.pnl項目.Controls.Add(Me.txtK10_社会活動_家族)
        Me.pnl項目.Controls.Add(Me.lbltxtK10_社会活動_サービス)
        Me.pnl項目.Controls.Add(Me.txtK10_社会活動_サービス)
        Me.pnl項目.Controls.Add(Me.lbltxtK10_社会活動_希望)
        Me.pnl項目.Controls.Add(Me.txtK10_社会活動_希望)
        Me.pnl項目.Controls.Add(Me.lbltxtK10_社会活動_要援助)
        Me.pnl項目.Controls.Add(Me.txtK10_社会活動_要援助)
        Me.pnl項目.Controls.Add(Me.lbltxt家族等近親者との交流)
        Me.pnl項目.Controls.Add(Me.txt家族等近親者との交流)
        Me.pnl項目.Controls.Add(Me.lbltxt地域近隣との交流)
        Me.pnl項目.Controls.Add(Me.txt地域近隣との交流)
        Me.pnl項目.Controls.Add(Me.lbltxt友人知人との交流)
        Me.pnl項目.Controls.Add(Me.txt友人知人との交流)
        Me.pnl項目.Controls.Add(Me.lbltxt家族等近親者との交流_内容)
        Me.pnl項目.Controls.Add(Me.txt家族等近親者との交流_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt地域近隣との交流_内容)
        Me.pnl項目.Controls.Add(Me.txt地域近隣との交流_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt友人知人との交流_内容)
        Me.pnl項目.Controls.Add(Me.txt友人知人との交流_内容)
        Me.pnl項目.Controls.Add(Me.lbltxt緊急連絡見守りの方法)
        Me.pnl項目.Controls.Add(Me.txt緊急連絡見守りの方法)
        Me.pnl項目.Controls.Add(Me.lbltxt特記_社会生活力)
        Me.pnl項目.Controls.Add(Me.txt特記_社会生活力)
        Me.pnl項目.Controls.Add(Me.lbltxtN5_7_電話)
        Me.pnl項目.Controls.Add(Me.txtN5_7_電話)
        Me.pnl項目.Controls.Add(Me.lbltxtN5_8_日中の活動)
        Me.pnl項目.Controls.Add(Me.txtN5_8_日中の活動)
        Me.pnl項目.Controls.Add(Me.lbltxtN5_9_生活不活発化)
        Me.pnl項目.Controls.Add(Me.txtN5_9_生活不活発化)
        Me.Name = "fガイドラインN0604_社会生活力"
        Me.Text = "社会生活力"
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
    Friend WithEvents txtH1_金銭管理_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_金銭管理_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH1_金銭管理_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_金銭管理_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH1_金銭管理_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_金銭管理_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH1_金銭管理_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH1_金銭管理_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH2_買い物_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_買い物_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH2_買い物_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_買い物_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH2_買い物_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_買い物_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH2_買い物_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH2_買い物_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH3_調理_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_調理_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH3_調理_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_調理_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH3_調理_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_調理_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH3_調理_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH3_調理_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtH4_準備後始末_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_準備後始末_家族 As System.Windows.Forms.Label
    Friend WithEvents txtH4_準備後始末_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_準備後始末_サービス As System.Windows.Forms.Label
    Friend WithEvents txtH4_準備後始末_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_準備後始末_希望 As System.Windows.Forms.Label
    Friend WithEvents txtH4_準備後始末_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtH4_準備後始末_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK1_相談助言_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_相談助言_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK1_相談助言_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_相談助言_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK1_相談助言_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_相談助言_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK1_相談助言_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK1_相談助言_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK2_書類代行_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_書類代行_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK2_書類代行_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_書類代行_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK2_書類代行_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_書類代行_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK2_書類代行_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK2_書類代行_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK3_余暇活動_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_余暇活動_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK3_余暇活動_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_余暇活動_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK3_余暇活動_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_余暇活動_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK3_余暇活動_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK3_余暇活動_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK4_移送外出_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_移送外出_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK4_移送外出_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_移送外出_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK4_移送外出_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_移送外出_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK4_移送外出_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK4_移送外出_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK5_代読代筆_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_代読代筆_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK5_代読代筆_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_代読代筆_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK5_代読代筆_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_代読代筆_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK5_代読代筆_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK5_代読代筆_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK6_話し相手_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_話し相手_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK6_話し相手_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_話し相手_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK6_話し相手_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_話し相手_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK6_話し相手_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK6_話し相手_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK7_安否確認_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK7_安否確認_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK7_安否確認_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK7_安否確認_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK7_安否確認_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK7_安否確認_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK7_安否確認_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK7_安否確認_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK8_緊急連絡_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK8_緊急連絡_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK8_緊急連絡_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK8_緊急連絡_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK8_緊急連絡_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK8_緊急連絡_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK8_緊急連絡_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK8_緊急連絡_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK9_家族連絡_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK9_家族連絡_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK9_家族連絡_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK9_家族連絡_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK9_家族連絡_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK9_家族連絡_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK9_家族連絡_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK9_家族連絡_要援助 As System.Windows.Forms.Label
    Friend WithEvents txtK10_社会活動_家族 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK10_社会活動_家族 As System.Windows.Forms.Label
    Friend WithEvents txtK10_社会活動_サービス As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK10_社会活動_サービス As System.Windows.Forms.Label
    Friend WithEvents txtK10_社会活動_希望 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK10_社会活動_希望 As System.Windows.Forms.Label
    Friend WithEvents txtK10_社会活動_要援助 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtK10_社会活動_要援助 As System.Windows.Forms.Label
    Friend WithEvents txt家族等近親者との交流 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族等近親者との交流 As System.Windows.Forms.Label
    Friend WithEvents txt地域近隣との交流 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt地域近隣との交流 As System.Windows.Forms.Label
    Friend WithEvents txt友人知人との交流 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt友人知人との交流 As System.Windows.Forms.Label
    Friend WithEvents txt家族等近親者との交流_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt家族等近親者との交流_内容 As System.Windows.Forms.Label
    Friend WithEvents txt地域近隣との交流_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt地域近隣との交流_内容 As System.Windows.Forms.Label
    Friend WithEvents txt友人知人との交流_内容 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt友人知人との交流_内容 As System.Windows.Forms.Label
    Friend WithEvents txt緊急連絡見守りの方法 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt緊急連絡見守りの方法 As System.Windows.Forms.Label
    Friend WithEvents txt特記_社会生活力 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記_社会生活力 As System.Windows.Forms.Label
    Friend WithEvents txtN5_7_電話 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN5_7_電話 As System.Windows.Forms.Label
    Friend WithEvents txtN5_8_日中の活動 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN5_8_日中の活動 As System.Windows.Forms.Label
    Friend WithEvents txtN5_9_生活不活発化 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxtN5_9_生活不活発化 As System.Windows.Forms.Label
End Class
