<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fガイドライン05_健康状態
    Inherits System.Windows.Forms.Form

    ' Plain form of cガイドライン05_健康状態: the user panel, the assessment and survey lists, the command buttons, the page bar and one input per field of cデータ_ガイドライン05_健康状態.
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
        Me.txt既往歴 = New System.Windows.Forms.TextBox()
        Me.lbltxt既往歴 = New System.Windows.Forms.Label()
        Me.txt身長 = New System.Windows.Forms.TextBox()
        Me.lbltxt身長 = New System.Windows.Forms.Label()
        Me.txt体重 = New System.Windows.Forms.TextBox()
        Me.lbltxt体重 = New System.Windows.Forms.Label()
        Me.txt歯の状況 = New System.Windows.Forms.TextBox()
        Me.lbltxt歯の状況 = New System.Windows.Forms.Label()
        Me.txt病名1 = New System.Windows.Forms.TextBox()
        Me.lbltxt病名1 = New System.Windows.Forms.Label()
        Me.txt病名2 = New System.Windows.Forms.TextBox()
        Me.lbltxt病名2 = New System.Windows.Forms.Label()
        Me.txt病名3 = New System.Windows.Forms.TextBox()
        Me.lbltxt病名3 = New System.Windows.Forms.Label()
        Me.txt病名4 = New System.Windows.Forms.TextBox()
        Me.lbltxt病名4 = New System.Windows.Forms.Label()
        Me.txt薬の有無1 = New System.Windows.Forms.TextBox()
        Me.lbltxt薬の有無1 = New System.Windows.Forms.Label()
        Me.txt薬の有無2 = New System.Windows.Forms.TextBox()
        Me.lbltxt薬の有無2 = New System.Windows.Forms.Label()
        Me.txt薬の有無3 = New System.Windows.Forms.TextBox()
        Me.lbltxt薬の有無3 = New System.Windows.Forms.Label()
        Me.txt薬の有無4 = New System.Windows.Forms.TextBox()
        Me.lbltxt薬の有無4 = New System.Windows.Forms.Label()
        Me.txt受診頻度1 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度1 = New System.Windows.Forms.Label()
        Me.txt受診頻度2 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度2 = New System.Windows.Forms.Label()
        Me.txt受診頻度3 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度3 = New System.Windows.Forms.Label()
        Me.txt受診頻度4 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度4 = New System.Windows.Forms.Label()
        Me.txt受診頻度1_週月 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度1_週月 = New System.Windows.Forms.Label()
        Me.txt受診頻度2_週月 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度2_週月 = New System.Windows.Forms.Label()
        Me.txt受診頻度3_週月 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度3_週月 = New System.Windows.Forms.Label()
        Me.txt受診頻度4_週月 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度4_週月 = New System.Windows.Forms.Label()
        Me.txt受診頻度1_コンボ = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度1_コンボ = New System.Windows.Forms.Label()
        Me.txt受診頻度2_コンボ = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度2_コンボ = New System.Windows.Forms.Label()
        Me.txt受診頻度3_コンボ = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度3_コンボ = New System.Windows.Forms.Label()
        Me.txt受診頻度4_コンボ = New System.Windows.Forms.TextBox()
        Me.lbltxt受診頻度4_コンボ = New System.Windows.Forms.Label()
        Me.txt受診状況1 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診状況1 = New System.Windows.Forms.Label()
        Me.txt受診状況2 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診状況2 = New System.Windows.Forms.Label()
        Me.txt受診状況3 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診状況3 = New System.Windows.Forms.Label()
        Me.txt受診状況4 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診状況4 = New System.Windows.Forms.Label()
        Me.txt医療機関1 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関1 = New System.Windows.Forms.Label()
        Me.txt医療機関2 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関2 = New System.Windows.Forms.Label()
        Me.txt医療機関3 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関3 = New System.Windows.Forms.Label()
        Me.txt医療機関4 = New System.Windows.Forms.TextBox()
        Me.lbltxt医療機関4 = New System.Windows.Forms.Label()
        Me.txt診療料1 = New System.Windows.Forms.TextBox()
        Me.lbltxt診療料1 = New System.Windows.Forms.Label()
        Me.txt診療料2 = New System.Windows.Forms.TextBox()
        Me.lbltxt診療料2 = New System.Windows.Forms.Label()
        Me.txt診療料3 = New System.Windows.Forms.TextBox()
        Me.lbltxt診療料3 = New System.Windows.Forms.Label()
        Me.txt診療料4 = New System.Windows.Forms.TextBox()
        Me.lbltxt診療料4 = New System.Windows.Forms.Label()
        Me.txt主治医1 = New System.Windows.Forms.TextBox()
        Me.lbltxt主治医1 = New System.Windows.Forms.Label()
        Me.txt主治医2 = New System.Windows.Forms.TextBox()
        Me.lbltxt主治医2 = New System.Windows.Forms.Label()
        Me.txt主治医3 = New System.Windows.Forms.TextBox()
        Me.lbltxt主治医3 = New System.Windows.Forms.Label()
        Me.txt主治医4 = New System.Windows.Forms.TextBox()
        Me.lbltxt主治医4 = New System.Windows.Forms.Label()
        Me.txttel1 = New System.Windows.Forms.TextBox()
        Me.lbltxttel1 = New System.Windows.Forms.Label()
        Me.txttel2 = New System.Windows.Forms.TextBox()
        Me.lbltxttel2 = New System.Windows.Forms.Label()
        Me.txttel3 = New System.Windows.Forms.TextBox()
        Me.lbltxttel3 = New System.Windows.Forms.Label()
        Me.txttel4 = New System.Windows.Forms.TextBox()
        Me.lbltxttel4 = New System.Windows.Forms.Label()
        Me.txt受診方法1 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診方法1 = New System.Windows.Forms.Label()
        Me.txt受診方法2 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診方法2 = New System.Windows.Forms.Label()
        Me.txt受診方法3 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診方法3 = New System.Windows.Forms.Label()
        Me.txt受診方法4 = New System.Windows.Forms.TextBox()
        Me.lbltxt受診方法4 = New System.Windows.Forms.Label()
        Me.txt往診可能 = New System.Windows.Forms.TextBox()
        Me.lbltxt往診可能 = New System.Windows.Forms.Label()
        Me.txt往診可能tel = New System.Windows.Forms.TextBox()
        Me.lbltxt往診可能tel = New System.Windows.Forms.Label()
        Me.txt往診可能な医療機関 = New System.Windows.Forms.TextBox()
        Me.lbltxt往診可能な医療機関 = New System.Windows.Forms.Label()
        Me.txt緊急入院 = New System.Windows.Forms.TextBox()
        Me.lbltxt緊急入院 = New System.Windows.Forms.Label()
        Me.txt緊急入院tel = New System.Windows.Forms.TextBox()
        Me.lbltxt緊急入院tel = New System.Windows.Forms.Label()
        Me.txt緊急入院できる医療機関 = New System.Windows.Forms.TextBox()
        Me.lbltxt緊急入院できる医療機関 = New System.Windows.Forms.Label()
        Me.txt相談 = New System.Windows.Forms.TextBox()
        Me.lbltxt相談 = New System.Windows.Forms.Label()
        Me.txt相談tel = New System.Windows.Forms.TextBox()
        Me.lbltxt相談tel = New System.Windows.Forms.Label()
        Me.txt相談処方を受けている薬局 = New System.Windows.Forms.TextBox()
        Me.lbltxt相談処方を受けている薬局 = New System.Windows.Forms.Label()
        Me.txt特記事項1 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項1 = New System.Windows.Forms.Label()
        Me.txt特記事項2 = New System.Windows.Forms.TextBox()
        Me.lbltxt特記事項2 = New System.Windows.Forms.Label()
        Me.txt発症時期1 = New System.Windows.Forms.TextBox()
        Me.lbltxt発症時期1 = New System.Windows.Forms.Label()
        Me.txt発症時期2 = New System.Windows.Forms.TextBox()
        Me.lbltxt発症時期2 = New System.Windows.Forms.Label()
        Me.txt発症時期3 = New System.Windows.Forms.TextBox()
        Me.lbltxt発症時期3 = New System.Windows.Forms.Label()
        Me.txt発症時期4 = New System.Windows.Forms.TextBox()
        Me.lbltxt発症時期4 = New System.Windows.Forms.Label()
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
        'lbltxt既往歴
        '
        Me.lbltxt既往歴.AutoSize = True
        Me.lbltxt既往歴.Location = New System.Drawing.Point(10, 13)
        Me.lbltxt既往歴.Name = "lbltxt既往歴"
        Me.lbltxt既往歴.Text = "既往歴"
        '
        'txt既往歴
        '
        Me.txt既往歴.Name = "txt既往歴"
        Me.txt既往歴.Location = New System.Drawing.Point(180, 10)
        Me.txt既往歴.Size = New System.Drawing.Size(290, 60)
        Me.txt既往歴.Tag = "既往歴,varchar"
        Me.txt既往歴.Multiline = True
        Me.txt既往歴.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt身長
        '
        Me.lbltxt身長.AutoSize = True
        Me.lbltxt身長.Location = New System.Drawing.Point(490, 13)
        Me.lbltxt身長.Name = "lbltxt身長"
        Me.lbltxt身長.Text = "身長"
        '
        'txt身長
        '
        Me.txt身長.Name = "txt身長"
        Me.txt身長.Location = New System.Drawing.Point(660, 10)
        Me.txt身長.Size = New System.Drawing.Size(290, 19)
        Me.txt身長.Tag = "身長,varchar"
        '
        'lbltxt体重
        '
        Me.lbltxt体重.AutoSize = True
        Me.lbltxt体重.Location = New System.Drawing.Point(490, 39)
        Me.lbltxt体重.Name = "lbltxt体重"
        Me.lbltxt体重.Text = "体重"
        '
        'txt体重
        '
        Me.txt体重.Name = "txt体重"
        Me.txt体重.Location = New System.Drawing.Point(660, 36)
        Me.txt体重.Size = New System.Drawing.Size(290, 19)
        Me.txt体重.Tag = "体重,varchar"
        '
        'lbltxt歯の状況
        '
        Me.lbltxt歯の状況.AutoSize = True
        Me.lbltxt歯の状況.Location = New System.Drawing.Point(490, 65)
        Me.lbltxt歯の状況.Name = "lbltxt歯の状況"
        Me.lbltxt歯の状況.Text = "歯の状況"
        '
        'txt歯の状況
        '
        Me.txt歯の状況.Name = "txt歯の状況"
        Me.txt歯の状況.Location = New System.Drawing.Point(660, 62)
        Me.txt歯の状況.Size = New System.Drawing.Size(290, 19)
        Me.txt歯の状況.Tag = "歯の状況,varchar"
        '
        'lbltxt病名1
        '
        Me.lbltxt病名1.AutoSize = True
        Me.lbltxt病名1.Location = New System.Drawing.Point(10, 79)
        Me.lbltxt病名1.Name = "lbltxt病名1"
        Me.lbltxt病名1.Text = "病名1"
        '
        'txt病名1
        '
        Me.txt病名1.Name = "txt病名1"
        Me.txt病名1.Location = New System.Drawing.Point(180, 76)
        Me.txt病名1.Size = New System.Drawing.Size(290, 19)
        Me.txt病名1.Tag = "病名1,varchar"
        '
        'lbltxt病名2
        '
        Me.lbltxt病名2.AutoSize = True
        Me.lbltxt病名2.Location = New System.Drawing.Point(490, 91)
        Me.lbltxt病名2.Name = "lbltxt病名2"
        Me.lbltxt病名2.Text = "病名2"
        '
        'txt病名2
        '
        Me.txt病名2.Name = "txt病名2"
        Me.txt病名2.Location = New System.Drawing.Point(660, 88)
        Me.txt病名2.Size = New System.Drawing.Size(290, 19)
        Me.txt病名2.Tag = "病名2,varchar"
        '
        'lbltxt病名3
        '
        Me.lbltxt病名3.AutoSize = True
        Me.lbltxt病名3.Location = New System.Drawing.Point(10, 105)
        Me.lbltxt病名3.Name = "lbltxt病名3"
        Me.lbltxt病名3.Text = "病名3"
        '
        'txt病名3
        '
        Me.txt病名3.Name = "txt病名3"
        Me.txt病名3.Location = New System.Drawing.Point(180, 102)
        Me.txt病名3.Size = New System.Drawing.Size(290, 19)
        Me.txt病名3.Tag = "病名3,varchar"
        '
        'lbltxt病名4
        '
        Me.lbltxt病名4.AutoSize = True
        Me.lbltxt病名4.Location = New System.Drawing.Point(490, 117)
        Me.lbltxt病名4.Name = "lbltxt病名4"
        Me.lbltxt病名4.Text = "病名4"
        '
        'txt病名4
        '
        Me.txt病名4.Name = "txt病名4"
        Me.txt病名4.Location = New System.Drawing.Point(660, 114)
        Me.txt病名4.Size = New System.Drawing.Size(290, 19)
        Me.txt病名4.Tag = "病名4,varchar"
        '
        'lbltxt薬の有無1
        '
        Me.lbltxt薬の有無1.AutoSize = True
        Me.lbltxt薬の有無1.Location = New System.Drawing.Point(10, 131)
        Me.lbltxt薬の有無1.Name = "lbltxt薬の有無1"
        Me.lbltxt薬の有無1.Text = "薬の有無1"
        '
        'txt薬の有無1
        '
        Me.txt薬の有無1.Name = "txt薬の有無1"
        Me.txt薬の有無1.Location = New System.Drawing.Point(180, 128)
        Me.txt薬の有無1.Size = New System.Drawing.Size(290, 19)
        Me.txt薬の有無1.Tag = "薬の有無1,varchar"
        '
        'lbltxt薬の有無2
        '
        Me.lbltxt薬の有無2.AutoSize = True
        Me.lbltxt薬の有無2.Location = New System.Drawing.Point(490, 143)
        Me.lbltxt薬の有無2.Name = "lbltxt薬の有無2"
        Me.lbltxt薬の有無2.Text = "薬の有無2"
        '
        'txt薬の有無2
        '
        Me.txt薬の有無2.Name = "txt薬の有無2"
        Me.txt薬の有無2.Location = New System.Drawing.Point(660, 140)
        Me.txt薬の有無2.Size = New System.Drawing.Size(290, 19)
        Me.txt薬の有無2.Tag = "薬の有無2,varchar"
        '
        'lbltxt薬の有無3
        '
        Me.lbltxt薬の有無3.AutoSize = True
        Me.lbltxt薬の有無3.Location = New System.Drawing.Point(10, 157)
        Me.lbltxt薬の有無3.Name = "lbltxt薬の有無3"
        Me.lbltxt薬の有無3.Text = "薬の有無3"
        '
        'txt薬の有無3
        '
        Me.txt薬の有無3.Name = "txt薬の有無3"
        Me.txt薬の有無3.Location = New System.Drawing.Point(180, 154)
        Me.txt薬の有無3.Size = New System.Drawing.Size(290, 19)
        Me.txt薬の有無3.Tag = "薬の有無3,varchar"
        '
        'lbltxt薬の有無4
        '
        Me.lbltxt薬の有無4.AutoSize = True
        Me.lbltxt薬の有無4.Location = New System.Drawing.Point(490, 169)
        Me.lbltxt薬の有無4.Name = "lbltxt薬の有無4"
        Me.lbltxt薬の有無4.Text = "薬の有無4"
        '
        'txt薬の有無4
        '
        Me.txt薬の有無4.Name = "txt薬の有無4"
        Me.txt薬の有無4.Location = New System.Drawing.Point(660, 166)
        Me.txt薬の有無4.Size = New System.Drawing.Size(290, 19)
        Me.txt薬の有無4.Tag = "薬の有無4,varchar"
        '
        'lbltxt受診頻度1
        '
        Me.lbltxt受診頻度1.AutoSize = True
        Me.lbltxt受診頻度1.Location = New System.Drawing.Point(10, 183)
        Me.lbltxt受診頻度1.Name = "lbltxt受診頻度1"
        Me.lbltxt受診頻度1.Text = "受診頻度1"
        '
        'txt受診頻度1
        '
        Me.txt受診頻度1.Name = "txt受診頻度1"
        Me.txt受診頻度1.Location = New System.Drawing.Point(180, 180)
        Me.txt受診頻度1.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度1.Tag = "受診頻度1,varchar"
        '
        'lbltxt受診頻度2
        '
        Me.lbltxt受診頻度2.AutoSize = True
        Me.lbltxt受診頻度2.Location = New System.Drawing.Point(490, 195)
        Me.lbltxt受診頻度2.Name = "lbltxt受診頻度2"
        Me.lbltxt受診頻度2.Text = "受診頻度2"
        '
        'txt受診頻度2
        '
        Me.txt受診頻度2.Name = "txt受診頻度2"
        Me.txt受診頻度2.Location = New System.Drawing.Point(660, 192)
        Me.txt受診頻度2.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度2.Tag = "受診頻度2,varchar"
        '
        'lbltxt受診頻度3
        '
        Me.lbltxt受診頻度3.AutoSize = True
        Me.lbltxt受診頻度3.Location = New System.Drawing.Point(10, 209)
        Me.lbltxt受診頻度3.Name = "lbltxt受診頻度3"
        Me.lbltxt受診頻度3.Text = "受診頻度3"
        '
        'txt受診頻度3
        '
        Me.txt受診頻度3.Name = "txt受診頻度3"
        Me.txt受診頻度3.Location = New System.Drawing.Point(180, 206)
        Me.txt受診頻度3.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度3.Tag = "受診頻度3,varchar"
        '
        'lbltxt受診頻度4
        '
        Me.lbltxt受診頻度4.AutoSize = True
        Me.lbltxt受診頻度4.Location = New System.Drawing.Point(490, 221)
        Me.lbltxt受診頻度4.Name = "lbltxt受診頻度4"
        Me.lbltxt受診頻度4.Text = "受診頻度4"
        '
        'txt受診頻度4
        '
        Me.txt受診頻度4.Name = "txt受診頻度4"
        Me.txt受診頻度4.Location = New System.Drawing.Point(660, 218)
        Me.txt受診頻度4.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度4.Tag = "受診頻度4,varchar"
        '
        'lbltxt受診頻度1_週月
        '
        Me.lbltxt受診頻度1_週月.AutoSize = True
        Me.lbltxt受診頻度1_週月.Location = New System.Drawing.Point(10, 235)
        Me.lbltxt受診頻度1_週月.Name = "lbltxt受診頻度1_週月"
        Me.lbltxt受診頻度1_週月.Text = "受診頻度1_週月"
        '
        'txt受診頻度1_週月
        '
        Me.txt受診頻度1_週月.Name = "txt受診頻度1_週月"
        Me.txt受診頻度1_週月.Location = New System.Drawing.Point(180, 232)
        Me.txt受診頻度1_週月.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度1_週月.Tag = "受診頻度1_週月,varchar"
        '
        'lbltxt受診頻度2_週月
        '
        Me.lbltxt受診頻度2_週月.AutoSize = True
        Me.lbltxt受診頻度2_週月.Location = New System.Drawing.Point(490, 247)
        Me.lbltxt受診頻度2_週月.Name = "lbltxt受診頻度2_週月"
        Me.lbltxt受診頻度2_週月.Text = "受診頻度2_週月"
        '
        'txt受診頻度2_週月
        '
        Me.txt受診頻度2_週月.Name = "txt受診頻度2_週月"
        Me.txt受診頻度2_週月.Location = New System.Drawing.Point(660, 244)
        Me.txt受診頻度2_週月.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度2_週月.Tag = "受診頻度2_週月,varchar"
        '
        'lbltxt受診頻度3_週月
        '
        Me.lbltxt受診頻度3_週月.AutoSize = True
        Me.lbltxt受診頻度3_週月.Location = New System.Drawing.Point(10, 261)
        Me.lbltxt受診頻度3_週月.Name = "lbltxt受診頻度3_週月"
        Me.lbltxt受診頻度3_週月.Text = "受診頻度3_週月"
        '
        'txt受診頻度3_週月
        '
        Me.txt受診頻度3_週月.Name = "txt受診頻度3_週月"
        Me.txt受診頻度3_週月.Location = New System.Drawing.Point(180, 258)
        Me.txt受診頻度3_週月.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度3_週月.Tag = "受診頻度3_週月,varchar"
        '
        'lbltxt受診頻度4_週月
        '
        Me.lbltxt受診頻度4_週月.AutoSize = True
        Me.lbltxt受診頻度4_週月.Location = New System.Drawing.Point(490, 273)
        Me.lbltxt受診頻度4_週月.Name = "lbltxt受診頻度4_週月"
        Me.lbltxt受診頻度4_週月.Text = "受診頻度4_週月"
        '
        'txt受診頻度4_週月
        '
        Me.txt受診頻度4_週月.Name = "txt受診頻度4_週月"
        Me.txt受診頻度4_週月.Location = New System.Drawing.Point(660, 270)
        Me.txt受診頻度4_週月.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度4_週月.Tag = "受診頻度4_週月,varchar"
        '
        'lbltxt受診頻度1_コンボ
        '
        Me.lbltxt受診頻度1_コンボ.AutoSize = True
        Me.lbltxt受診頻度1_コンボ.Location = New System.Drawing.Point(10, 287)
        Me.lbltxt受診頻度1_コンボ.Name = "lbltxt受診頻度1_コンボ"
        Me.lbltxt受診頻度1_コンボ.Text = "受診頻度1_コンボ"
        '
        'txt受診頻度1_コンボ
        '
        Me.txt受診頻度1_コンボ.Name = "txt受診頻度1_コンボ"
        Me.txt受診頻度1_コンボ.Location = New System.Drawing.Point(180, 284)
        Me.txt受診頻度1_コンボ.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度1_コンボ.Tag = "受診頻度1_コンボ,varchar"
        '
        'lbltxt受診頻度2_コンボ
        '
        Me.lbltxt受診頻度2_コンボ.AutoSize = True
        Me.lbltxt受診頻度2_コンボ.Location = New System.Drawing.Point(490, 299)
        Me.lbltxt受診頻度2_コンボ.Name = "lbltxt受診頻度2_コンボ"
        Me.lbltxt受診頻度2_コンボ.Text = "受診頻度2_コンボ"
        '
        'txt受診頻度2_コンボ
        '
        Me.txt受診頻度2_コンボ.Name = "txt受診頻度2_コンボ"
        Me.txt受診頻度2_コンボ.Location = New System.Drawing.Point(660, 296)
        Me.txt受診頻度2_コンボ.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度2_コンボ.Tag = "受診頻度2_コンボ,varchar"
        '
        'lbltxt受診頻度3_コンボ
        '
        Me.lbltxt受診頻度3_コンボ.AutoSize = True
        Me.lbltxt受診頻度3_コンボ.Location = New System.Drawing.Point(10, 313)
        Me.lbltxt受診頻度3_コンボ.Name = "lbltxt受診頻度3_コンボ"
        Me.lbltxt受診頻度3_コンボ.Text = "受診頻度3_コンボ"
        '
        'txt受診頻度3_コンボ
        '
        Me.txt受診頻度3_コンボ.Name = "txt受診頻度3_コンボ"
        Me.txt受診頻度3_コンボ.Location = New System.Drawing.Point(180, 310)
        Me.txt受診頻度3_コンボ.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度3_コンボ.Tag = "受診頻度3_コンボ,varchar"
        '
        'lbltxt受診頻度4_コンボ
        '
        Me.lbltxt受診頻度4_コンボ.AutoSize = True
        Me.lbltxt受診頻度4_コンボ.Location = New System.Drawing.Point(490, 325)
        Me.lbltxt受診頻度4_コンボ.Name = "lbltxt受診頻度4_コンボ"
        Me.lbltxt受診頻度4_コンボ.Text = "受診頻度4_コンボ"
        '
        'txt受診頻度4_コンボ
        '
        Me.txt受診頻度4_コンボ.Name = "txt受診頻度4_コンボ"
        Me.txt受診頻度4_コンボ.Location = New System.Drawing.Point(660, 322)
        Me.txt受診頻度4_コンボ.Size = New System.Drawing.Size(290, 19)
        Me.txt受診頻度4_コンボ.Tag = "受診頻度4_コンボ,varchar"
        '
        'lbltxt受診状況1
        '
        Me.lbltxt受診状況1.AutoSize = True
        Me.lbltxt受診状況1.Location = New System.Drawing.Point(10, 339)
        Me.lbltxt受診状況1.Name = "lbltxt受診状況1"
        Me.lbltxt受診状況1.Text = "受診状況1"
        '
        'txt受診状況1
        '
        Me.txt受診状況1.Name = "txt受診状況1"
        Me.txt受診状況1.Location = New System.Drawing.Point(180, 336)
        Me.txt受診状況1.Size = New System.Drawing.Size(290, 19)
        Me.txt受診状況1.Tag = "受診状況1,varchar"
        '
        'lbltxt受診状況2
        '
        Me.lbltxt受診状況2.AutoSize = True
        Me.lbltxt受診状況2.Location = New System.Drawing.Point(490, 351)
        Me.lbltxt受診状況2.Name = "lbltxt受診状況2"
        Me.lbltxt受診状況2.Text = "受診状況2"
        '
        'txt受診状況2
        '
        Me.txt受診状況2.Name = "txt受診状況2"
        Me.txt受診状況2.Location = New System.Drawing.Point(660, 348)
        Me.txt受診状況2.Size = New System.Drawing.Size(290, 19)
        Me.txt受診状況2.Tag = "受診状況2,varchar"
        '
        'lbltxt受診状況3
        '
        Me.lbltxt受診状況3.AutoSize = True
        Me.lbltxt受診状況3.Location = New System.Drawing.Point(10, 365)
        Me.lbltxt受診状況3.Name = "lbltxt受診状況3"
        Me.lbltxt受診状況3.Text = "受診状況3"
        '
        'txt受診状況3
        '
        Me.txt受診状況3.Name = "txt受診状況3"
        Me.txt受診状況3.Location = New System.Drawing.Point(180, 362)
        Me.txt受診状況3.Size = New System.Drawing.Size(290, 19)
        Me.txt受診状況3.Tag = "受診状況3,varchar"
        '
        'lbltxt受診状況4
        '
        Me.lbltxt受診状況4.AutoSize = True
        Me.lbltxt受診状況4.Location = New System.Drawing.Point(490, 377)
        Me.lbltxt受診状況4.Name = "lbltxt受診状況4"
        Me.lbltxt受診状況4.Text = "受診状況4"
        '
        'txt受診状況4
        '
        Me.txt受診状況4.Name = "txt受診状況4"
        Me.txt受診状況4.Location = New System.Drawing.Point(660, 374)
        Me.txt受診状況4.Size = New System.Drawing.Size(290, 19)
        Me.txt受診状況4.Tag = "受診状況4,varchar"
        '
        'lbltxt医療機関1
        '
        Me.lbltxt医療機関1.AutoSize = True
        Me.lbltxt医療機関1.Location = New System.Drawing.Point(10, 391)
        Me.lbltxt医療機関1.Name = "lbltxt医療機関1"
        Me.lbltxt医療機関1.Text = "医療機関1"
        '
        'txt医療機関1
        '
        Me.txt医療機関1.Name = "txt医療機関1"
        Me.txt医療機関1.Location = New System.Drawing.Point(180, 388)
        Me.txt医療機関1.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関1.Tag = "医療機関1,varchar"
        '
        'lbltxt医療機関2
        '
        Me.lbltxt医療機関2.AutoSize = True
        Me.lbltxt医療機関2.Location = New System.Drawing.Point(490, 403)
        Me.lbltxt医療機関2.Name = "lbltxt医療機関2"
        Me.lbltxt医療機関2.Text = "医療機関2"
        '
        'txt医療機関2
        '
        Me.txt医療機関2.Name = "txt医療機関2"
        Me.txt医療機関2.Location = New System.Drawing.Point(660, 400)
        Me.txt医療機関2.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関2.Tag = "医療機関2,varchar"
        '
        'lbltxt医療機関3
        '
        Me.lbltxt医療機関3.AutoSize = True
        Me.lbltxt医療機関3.Location = New System.Drawing.Point(10, 417)
        Me.lbltxt医療機関3.Name = "lbltxt医療機関3"
        Me.lbltxt医療機関3.Text = "医療機関3"
        '
        'txt医療機関3
        '
        Me.txt医療機関3.Name = "txt医療機関3"
        Me.txt医療機関3.Location = New System.Drawing.Point(180, 414)
        Me.txt医療機関3.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関3.Tag = "医療機関3,varchar"
        '
        'lbltxt医療機関4
        '
        Me.lbltxt医療機関4.AutoSize = True
        Me.lbltxt医療機関4.Location = New System.Drawing.Point(490, 429)
        Me.lbltxt医療機関4.Name = "lbltxt医療機関4"
        Me.lbltxt医療機関4.Text = "医療機関4"
        '
        'txt医療機関4
        '
        Me.txt医療機関4.Name = "txt医療機関4"
        Me.txt医療機関4.Location = New System.Drawing.Point(660, 426)
        Me.txt医療機関4.Size = New System.Drawing.Size(290, 19)
        Me.txt医療機関4.Tag = "医療機関4,varchar"
        '
        'lbltxt診療料1
        '
        Me.lbltxt診療料1.AutoSize = True
        Me.lbltxt診療料1.Location = New System.Drawing.Point(10, 443)
        Me.lbltxt診療料1.Name = "lbltxt診療料1"
        Me.lbltxt診療料1.Text = "診療料1"
        '
        'txt診療料1
        '
        Me.txt診療料1.Name = "txt診療料1"
        Me.txt診療料1.Location = New System.Drawing.Point(180, 440)
        Me.txt診療料1.Size = New System.Drawing.Size(290, 19)
        Me.txt診療料1.Tag = "診療料1,varchar"
        '
        'lbltxt診療料2
        '
        Me.lbltxt診療料2.AutoSize = True
        Me.lbltxt診療料2.Location = New System.Drawing.Point(490, 455)
        Me.lbltxt診療料2.Name = "lbltxt診療料2"
        Me.lbltxt診療料2.Text = "診療料2"
        '
        'txt診療料2
        '
        Me.txt診療料2.Name = "txt診療料2"
        Me.txt診療料2.Location = New System.Drawing.Point(660, 452)
        Me.txt診療料2.Size = New System.Drawing.Size(290, 19)
        Me.txt診療料2.Tag = "診療料2,varchar"
        '
        'lbltxt診療料3
        '
        Me.lbltxt診療料3.AutoSize = True
        Me.lbltxt診療料3.Location = New System.Drawing.Point(10, 469)
        Me.lbltxt診療料3.Name = "lbltxt診療料3"
        Me.lbltxt診療料3.Text = "診療料3"
        '
        'txt診療料3
        '
        Me.txt診療料3.Name = "txt診療料3"
        Me.txt診療料3.Location = New System.Drawing.Point(180, 466)
        Me.txt診療料3.Size = New System.Drawing.Size(290, 19)
        Me.txt診療料3.Tag = "診療料3,varchar"
        '
        'lbltxt診療料4
        '
        Me.lbltxt診療料4.AutoSize = True
        Me.lbltxt診療料4.Location = New System.Drawing.Point(490, 481)
        Me.lbltxt診療料4.Name = "lbltxt診療料4"
        Me.lbltxt診療料4.Text = "診療料4"
        '
        'txt診療料4
        '
        Me.txt診療料4.Name = "txt診療料4"
        Me.txt診療料4.Location = New System.Drawing.Point(660, 478)
        Me.txt診療料4.Size = New System.Drawing.Size(290, 19)
        Me.txt診療料4.Tag = "診療料4,varchar"
        '
        'lbltxt主治医1
        '
        Me.lbltxt主治医1.AutoSize = True
        Me.lbltxt主治医1.Location = New System.Drawing.Point(10, 495)
        Me.lbltxt主治医1.Name = "lbltxt主治医1"
        Me.lbltxt主治医1.Text = "主治医1"
        '
        'txt主治医1
        '
        Me.txt主治医1.Name = "txt主治医1"
        Me.txt主治医1.Location = New System.Drawing.Point(180, 492)
        Me.txt主治医1.Size = New System.Drawing.Size(290, 19)
        Me.txt主治医1.Tag = "主治医1,varchar"
        '
        'lbltxt主治医2
        '
        Me.lbltxt主治医2.AutoSize = True
        Me.lbltxt主治医2.Location = New System.Drawing.Point(490, 507)
        Me.lbltxt主治医2.Name = "lbltxt主治医2"
        Me.lbltxt主治医2.Text = "主治医2"
        '
        'txt主治医2
        '
        Me.txt主治医2.Name = "txt主治医2"
        Me.txt主治医2.Location = New System.Drawing.Point(660, 504)
        Me.txt主治医2.Size = New System.Drawing.Size(290, 19)
        Me.txt主治医2.Tag = "主治医2,varchar"
        '
        'lbltxt主治医3
        '
        Me.lbltxt主治医3.AutoSize = True
        Me.lbltxt主治医3.Location = New System.Drawing.Point(10, 521)
        Me.lbltxt主治医3.Name = "lbltxt主治医3"
        Me.lbltxt主治医3.Text = "主治医3"
        '
        'txt主治医3
        '
        Me.txt主治医3.Name = "txt主治医3"
        Me.txt主治医3.Location = New System.Drawing.Point(180, 518)
        Me.txt主治医3.Size = New System.Drawing.Size(290, 19)
        Me.txt主治医3.Tag = "主治医3,varchar"
        '
        'lbltxt主治医4
        '
        Me.lbltxt主治医4.AutoSize = True
        Me.lbltxt主治医4.Location = New System.Drawing.Point(490, 533)
        Me.lbltxt主治医4.Name = "lbltxt主治医4"
        Me.lbltxt主治医4.Text = "主治医4"
        '
        'txt主治医4
        '
        Me.txt主治医4.Name = "txt主治医4"
        Me.txt主治医4.Location = New System.Drawing.Point(660, 530)
        Me.txt主治医4.Size = New System.Drawing.Size(290, 19)
        Me.txt主治医4.Tag = "主治医4,varchar"
        '
        'lbltxttel1
        '
        Me.lbltxttel1.AutoSize = True
        Me.lbltxttel1.Location = New System.Drawing.Point(10, 547)
        Me.lbltxttel1.Name = "lbltxttel1"
        Me.lbltxttel1.Text = "tel1"
        '
        'txttel1
        '
        Me.txttel1.Name = "txttel1"
        Me.txttel1.Location = New System.Drawing.Point(180, 544)
        Me.txttel1.Size = New System.Drawing.Size(290, 19)
        Me.txttel1.Tag = "tel1,varchar"
        '
        'lbltxttel2
        '
        Me.lbltxttel2.AutoSize = True
        Me.lbltxttel2.Location = New System.Drawing.Point(490, 559)
        Me.lbltxttel2.Name = "lbltxttel2"
        Me.lbltxttel2.Text = "tel2"
        '
        'txttel2
        '
        Me.txttel2.Name = "txttel2"
        Me.txttel2.Location = New System.Drawing.Point(660, 556)
        Me.txttel2.Size = New System.Drawing.Size(290, 19)
        Me.txttel2.Tag = "tel2,varchar"
        '
        'lbltxttel3
        '
        Me.lbltxttel3.AutoSize = True
        Me.lbltxttel3.Location = New System.Drawing.Point(10, 573)
        Me.lbltxttel3.Name = "lbltxttel3"
        Me.lbltxttel3.Text = "tel3"
        '
        'txttel3
        '
        Me.txttel3.Name = "txttel3"
        Me.txttel3.Location = New System.Drawing.Point(180, 570)
        Me.txttel3.Size = New System.Drawing.Size(290, 19)
        Me.txttel3.Tag = "tel3,varchar"
        '
        'lbltxttel4
        '
        Me.lbltxttel4.AutoSize = True
        Me.lbltxttel4.Location = New System.Drawing.Point(490, 585)
        Me.lbltxttel4.Name = "lbltxttel4"
        Me.lbltxttel4.Text = "tel4"
        '
        'txttel4
        '
        Me.txttel4.Name = "txttel4"
        Me.txttel4.Location = New System.Drawing.Point(660, 582)
        Me.txttel4.Size = New System.Drawing.Size(290, 19)
        Me.txttel4.Tag = "tel4,varchar"
        '
        'lbltxt受診方法1
        '
        Me.lbltxt受診方法1.AutoSize = True
        Me.lbltxt受診方法1.Location = New System.Drawing.Point(10, 599)
        Me.lbltxt受診方法1.Name = "lbltxt受診方法1"
        Me.lbltxt受診方法1.Text = "受診方法1"
        '
        'txt受診方法1
        '
        Me.txt受診方法1.Name = "txt受診方法1"
        Me.txt受診方法1.Location = New System.Drawing.Point(180, 596)
        Me.txt受診方法1.Size = New System.Drawing.Size(290, 19)
        Me.txt受診方法1.Tag = "受診方法1,varchar"
        '
        'lbltxt受診方法2
        '
        Me.lbltxt受診方法2.AutoSize = True
        Me.lbltxt受診方法2.Location = New System.Drawing.Point(490, 611)
        Me.lbltxt受診方法2.Name = "lbltxt受診方法2"
        Me.lbltxt受診方法2.Text = "受診方法2"
        '
        'txt受診方法2
        '
        Me.txt受診方法2.Name = "txt受診方法2"
        Me.txt受診方法2.Location = New System.Drawing.Point(660, 608)
        Me.txt受診方法2.Size = New System.Drawing.Size(290, 19)
        Me.txt受診方法2.Tag = "受診方法2,varchar"
        '
        'lbltxt受診方法3
        '
        Me.lbltxt受診方法3.AutoSize = True
        Me.lbltxt受診方法3.Location = New System.Drawing.Point(10, 625)
        Me.lbltxt受診方法3.Name = "lbltxt受診方法3"
        Me.lbltxt受診方法3.Text = "受診方法3"
        '
        'txt受診方法3
        '
        Me.txt受診方法3.Name = "txt受診方法3"
        Me.txt受診方法3.Location = New System.Drawing.Point(180, 622)
        Me.txt受診方法3.Size = New System.Drawing.Size(290, 19)
        Me.txt受診方法3.Tag = "受診方法3,varchar"
        '
        'lbltxt受診方法4
        '
        Me.lbltxt受診方法4.AutoSize = True
        Me.lbltxt受診方法4.Location = New System.Drawing.Point(490, 637)
        Me.lbltxt受診方法4.Name = "lbltxt受診方法4"
        Me.lbltxt受診方法4.Text = "受診方法4"
        '
        'txt受診方法4
        '
        Me.txt受診方法4.Name = "txt受診方法4"
        Me.txt受診方法4.Location = New System.Drawing.Point(660, 634)
        Me.txt受診方法4.Size = New System.Drawing.Size(290, 19)
        Me.txt受診方法4.Tag = "受診方法4,varchar"
        '
        'lbltxt往診可能
        '
        Me.lbltxt往診可能.AutoSize = True
        Me.lbltxt往診可能.Location = New System.Drawing.Point(10, 651)
        Me.lbltxt往診可能.Name = "lbltxt往診可能"
        Me.lbltxt往診可能.Text = "往診可能"
        '
        'txt往診可能
        '
        Me.txt往診可能.Name = "txt往診可能"
        Me.txt往診可能.Location = New System.Drawing.Point(180, 648)
        Me.txt往診可能.Size = New System.Drawing.Size(290, 19)
        Me.txt往診可能.Tag = "往診可能,varchar"
        '
        'lbltxt往診可能tel
        '
        Me.lbltxt往診可能tel.AutoSize = True
        Me.lbltxt往診可能tel.Location = New System.Drawing.Point(490, 663)
        Me.lbltxt往診可能tel.Name = "lbltxt往診可能tel"
        Me.lbltxt往診可能tel.Text = "往診可能tel"
        '
        'txt往診可能tel
        '
        Me.txt往診可能tel.Name = "txt往診可能tel"
        Me.txt往診可能tel.Location = New System.Drawing.Point(660, 660)
        Me.txt往診可能tel.Size = New System.Drawing.Size(290, 19)
        Me.txt往診可能tel.Tag = "往診可能tel,varchar"
        '
        'lbltxt往診可能な医療機関
        '
        Me.lbltxt往診可能な医療機関.AutoSize = True
        Me.lbltxt往診可能な医療機関.Location = New System.Drawing.Point(10, 677)
        Me.lbltxt往診可能な医療機関.Name = "lbltxt往診可能な医療機関"
        Me.lbltxt往診可能な医療機関.Text = "往診可能な医療機関"
        '
        'txt往診可能な医療機関
        '
        Me.txt往診可能な医療機関.Name = "txt往診可能な医療機関"
        Me.txt往診可能な医療機関.Location = New System.Drawing.Point(180, 674)
        Me.txt往診可能な医療機関.Size = New System.Drawing.Size(290, 19)
        Me.txt往診可能な医療機関.Tag = "往診可能な医療機関,varchar"
        '
        'lbltxt緊急入院
        '
        Me.lbltxt緊急入院.AutoSize = True
        Me.lbltxt緊急入院.Location = New System.Drawing.Point(490, 689)
        Me.lbltxt緊急入院.Name = "lbltxt緊急入院"
        Me.lbltxt緊急入院.Text = "緊急入院"
        '
        'txt緊急入院
        '
        Me.txt緊急入院.Name = "txt緊急入院"
        Me.txt緊急入院.Location = New System.Drawing.Point(660, 686)
        Me.txt緊急入院.Size = New System.Drawing.Size(290, 19)
        Me.txt緊急入院.Tag = "緊急入院,varchar"
        '
        'lbltxt緊急入院tel
        '
        Me.lbltxt緊急入院tel.AutoSize = True
        Me.lbltxt緊急入院tel.Location = New System.Drawing.Point(10, 703)
        Me.lbltxt緊急入院tel.Name = "lbltxt緊急入院tel"
        Me.lbltxt緊急入院tel.Text = "緊急入院tel"
        '
        'txt緊急入院tel
        '
        Me.txt緊急入院tel.Name = "txt緊急入院tel"
        Me.txt緊急入院tel.Location = New System.Drawing.Point(180, 700)
        Me.txt緊急入院tel.Size = New System.Drawing.Size(290, 19)
        Me.txt緊急入院tel.Tag = "緊急入院tel,varchar"
        '
        'lbltxt緊急入院できる医療機関
        '
        Me.lbltxt緊急入院できる医療機関.AutoSize = True
        Me.lbltxt緊急入院できる医療機関.Location = New System.Drawing.Point(490, 715)
        Me.lbltxt緊急入院できる医療機関.Name = "lbltxt緊急入院できる医療機関"
        Me.lbltxt緊急入院できる医療機関.Text = "緊急入院できる医療機関"
        '
        'txt緊急入院できる医療機関
        '
        Me.txt緊急入院できる医療機関.Name = "txt緊急入院できる医療機関"
        Me.txt緊急入院できる医療機関.Location = New System.Drawing.Point(660, 712)
        Me.txt緊急入院できる医療機関.Size = New System.Drawing.Size(290, 19)
        Me.txt緊急入院できる医療機関.Tag = "緊急入院できる医療機関,varchar"
        '
        'lbltxt相談
        '
        Me.lbltxt相談.AutoSize = True
        Me.lbltxt相談.Location = New System.Drawing.Point(10, 729)
        Me.lbltxt相談.Name = "lbltxt相談"
        Me.lbltxt相談.Text = "相談"
        '
        'txt相談
        '
        Me.txt相談.Name = "txt相談"
        Me.txt相談.Location = New System.Drawing.Point(180, 726)
        Me.txt相談.Size = New System.Drawing.Size(290, 19)
        Me.txt相談.Tag = "相談,varchar"
        '
        'lbltxt相談tel
        '
        Me.lbltxt相談tel.AutoSize = True
        Me.lbltxt相談tel.Location = New System.Drawing.Point(490, 741)
        Me.lbltxt相談tel.Name = "lbltxt相談tel"
        Me.lbltxt相談tel.Text = "相談tel"
        '
        'txt相談tel
        '
        Me.txt相談tel.Name = "txt相談tel"
        Me.txt相談tel.Location = New System.Drawing.Point(660, 738)
        Me.txt相談tel.Size = New System.Drawing.Size(290, 19)
        Me.txt相談tel.Tag = "相談tel,varchar"
        '
        'lbltxt相談処方を受けている薬局
        '
        Me.lbltxt相談処方を受けている薬局.AutoSize = True
        Me.lbltxt相談処方を受けている薬局.Location = New System.Drawing.Point(10, 755)
        Me.lbltxt相談処方を受けている薬局.Name = "lbltxt相談処方を受けている薬局"
        Me.lbltxt相談処方を受けている薬局.Text = "相談処方を受けている薬局"
        '
        'txt相談処方を受けている薬局
        '
        Me.txt相談処方を受けている薬局.Name = "txt相談処方を受けている薬局"
        Me.txt相談処方を受けている薬局.Location = New System.Drawing.Point(180, 752)
        Me.txt相談処方を受けている薬局.Size = New System.Drawing.Size(290, 19)
        Me.txt相談処方を受けている薬局.Tag = "相談処方を受けている薬局,varchar"
        '
        'lbltxt特記事項1
        '
        Me.lbltxt特記事項1.AutoSize = True
        Me.lbltxt特記事項1.Location = New System.Drawing.Point(490, 767)
        Me.lbltxt特記事項1.Name = "lbltxt特記事項1"
        Me.lbltxt特記事項1.Text = "特記事項1"
        '
        'txt特記事項1
        '
        Me.txt特記事項1.Name = "txt特記事項1"
        Me.txt特記事項1.Location = New System.Drawing.Point(660, 764)
        Me.txt特記事項1.Size = New System.Drawing.Size(290, 60)
        Me.txt特記事項1.Tag = "特記事項1,varchar"
        Me.txt特記事項1.Multiline = True
        Me.txt特記事項1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt特記事項2
        '
        Me.lbltxt特記事項2.AutoSize = True
        Me.lbltxt特記事項2.Location = New System.Drawing.Point(10, 781)
        Me.lbltxt特記事項2.Name = "lbltxt特記事項2"
        Me.lbltxt特記事項2.Text = "特記事項2"
        '
        'txt特記事項2
        '
        Me.txt特記事項2.Name = "txt特記事項2"
        Me.txt特記事項2.Location = New System.Drawing.Point(180, 778)
        Me.txt特記事項2.Size = New System.Drawing.Size(290, 60)
        Me.txt特記事項2.Tag = "特記事項2,varchar"
        Me.txt特記事項2.Multiline = True
        Me.txt特記事項2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'lbltxt発症時期1
        '
        Me.lbltxt発症時期1.AutoSize = True
        Me.lbltxt発症時期1.Location = New System.Drawing.Point(490, 833)
        Me.lbltxt発症時期1.Name = "lbltxt発症時期1"
        Me.lbltxt発症時期1.Text = "発症時期1"
        '
        'txt発症時期1
        '
        Me.txt発症時期1.Name = "txt発症時期1"
        Me.txt発症時期1.Location = New System.Drawing.Point(660, 830)
        Me.txt発症時期1.Size = New System.Drawing.Size(290, 19)
        Me.txt発症時期1.Tag = "発症時期1,varchar"
        '
        'lbltxt発症時期2
        '
        Me.lbltxt発症時期2.AutoSize = True
        Me.lbltxt発症時期2.Location = New System.Drawing.Point(10, 847)
        Me.lbltxt発症時期2.Name = "lbltxt発症時期2"
        Me.lbltxt発症時期2.Text = "発症時期2"
        '
        'txt発症時期2
        '
        Me.txt発症時期2.Name = "txt発症時期2"
        Me.txt発症時期2.Location = New System.Drawing.Point(180, 844)
        Me.txt発症時期2.Size = New System.Drawing.Size(290, 19)
        Me.txt発症時期2.Tag = "発症時期2,varchar"
        '
        'lbltxt発症時期3
        '
        Me.lbltxt発症時期3.AutoSize = True
        Me.lbltxt発症時期3.Location = New System.Drawing.Point(490, 859)
        Me.lbltxt発症時期3.Name = "lbltxt発症時期3"
        Me.lbltxt発症時期3.Text = "発症時期3"
        '
        'txt発症時期3
        '
        Me.txt発症時期3.Name = "txt発症時期3"
        Me.txt発症時期3.Location = New System.Drawing.Point(660, 856)
        Me.txt発症時期3.Size = New System.Drawing.Size(290, 19)
        Me.txt発症時期3.Tag = "発症時期3,varchar"
        '
        'lbltxt発症時期4
        '
        Me.lbltxt発症時期4.AutoSize = True
        Me.lbltxt発症時期4.Location = New System.Drawing.Point(10, 873)
        Me.lbltxt発症時期4.Name = "lbltxt発症時期4"
        Me.lbltxt発症時期4.Text = "発症時期4"
        '
        'txt発症時期4
        '
        Me.txt発症時期4.Name = "txt発症時期4"
        Me.txt発症時期4.Location = New System.Drawing.Point(180, 870)
        Me.txt発症時期4.Size = New System.Drawing.Size(290, 19)
        Me.txt発症時期4.Tag = "発症時期4,varchar"
        '
        'fガイドライン05_健康状態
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
        Me.pnl項目.Controls.Add(Me.lbltxt既往歴)
        Me.pnl項目.Controls.Add(Me.txt既往歴)
        Me.pnl項目.Controls.Add(Me.lbltxt身長)
        Me.pnl項目.Controls.Add(Me.txt身長)
        Me.pnl項目.Controls.Add(Me.lbltxt体重)
        Me.pnl項目.Controls.Add(Me.txt体重)
        Me.pnl項目.Controls.Add(Me.lbltxt歯の状況)
        Me.pnl項目.Controls.Add(Me.txt歯の状況)
        Me.pnl項目.Controls.Add(Me.lbltxt病名1)
        Me.pnl項目.Controls.Add(Me.txt病名1)
        Me.pnl項目.Controls.Add(Me.lbltxt病名2)
        Me.pnl項目.Controls.Add(Me.txt病名2)
        Me.pnl項目.Controls.Add(Me.lbltxt病名3)
        Me.pnl項目.Controls.Add(Me.txt病名3)
        Me.pnl項目.Controls.Add(Me.lbltxt病名4)
        Me.pnl項目.Controls.Add(Me.txt病名4)
        Me.pnl項目.Controls.Add(Me.lbltxt薬の有無1)
        Me.pnl項目.Controls.Add(Me.txt薬の有無1)
        Me.pnl項目.Controls.Add(Me.lbltxt薬の有無2)
        Me.pnl項目.Controls.Add(Me.txt薬の有無2)
        Me.pnl項目.Controls.Add(Me.lbltxt薬の有無3)
        Me.pnl項目.Controls.Add(Me.txt薬の有無3)
        Me.pnl項目.Controls.Add(Me.lbltxt薬の有無4)
        Me.pnl項目.Controls.Add(Me.txt薬の有無4)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度1)
        Me.pnl項目.Controls.Add(Me.txt受診頻度1)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度2)
        Me.pnl項目.Controls.Add(Me.txt受診頻度2)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度3)
        Me.pnl項目.Controls.Add(Me.txt受診頻度3)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度4)
        Me.pnl項目.Controls.Add(Me.txt受診頻度4)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度1_週月)
        Me.pnl項目.Controls.Add(Me.txt受診頻度1_週月)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度2_週月)
        Me.pnl項目.Controls.Add(Me.txt受診頻度2_週月)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度3_週月)
        Me.pnl項目.Controls.Add(Me.txt受診頻度3_週月)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度4_週月)
        Me.pnl項目.Controls.Add(Me.txt受診頻度4_週月)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度1_コンボ)
        Me.pnl項目.Controls.Add(Me.txt受診頻度1_コンボ)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度2_コンボ)
        Me.pnl項目.Controls.Add(Me.txt受診頻度2_コンボ)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度3_コンボ)
        Me.pnl項目.Controls.Add(Me.txt受診頻度3_コンボ)
        Me.pnl項目.Controls.Add(Me.lbltxt受診頻度4_コンボ)
        Me.pnl項目.Controls.Add(Me.txt受診頻度4_コンボ)
        Me.pnl項目.Controls.Add(Me.lbltxt受診状況1)
        Me.pnl項目.Controls.Add(Me.txt受診状況1)
        Me.pnl項目.Controls.Add(Me.lbltxt受診状況2)
        Me.pnl項目.Controls.Add(Me.txt受診状況2)
        Me.pnl項目.Controls.Add(Me.lbltxt受診状況3)
        Me.pnl項目.Controls.Add(Me.txt受診状況3)
        Me.pnl項目.Controls.Add(Me.lbltxt受診状況4)
        Me.pnl項目.Controls.Add(Me.txt受診状況4)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関1)
        Me.pnl項目.Controls.Add(Me.txt医療機関1)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関2)
        Me.pnl項目.Controls.Add(Me.txt医療機関2)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関3)
        Me.pnl項目.Controls.Add(Me.txt医療機関3)
        Me.pnl項目.Controls.Add(Me.lbltxt医療機関4)
        Me.pnl項目.Controls.Add(Me.txt医療機関4)
        Me.pnl項目.Controls.Add(Me.lbltxt診療料1)
        Me.pnl項目.Controls.Add(Me.txt診療料1)
        Me.pnl項目.Controls.Add(Me.lbltxt診療料2)
        Me.pnl項目.Controls.Add(Me.txt診療料2)
        Me.pnl項目.Controls.Add(Me.lbltxt診療料3)
        Me.pnl項目.Controls.Add(Me.txt診療料3)
        Me.pnl項目.Controls.Add(Me.lbltxt診療料4)
        Me.pnl項目.Controls.Add(Me.txt診療料4)
        Me.pnl項目.Controls.Add(Me.lbltxt主治医1)
        Me.pnl項目.Controls.Add(Me.txt主治医1)
        Me.pnl項目.Controls.Add(Me.lbltxt主治医2)
        Me.pnl項目.Controls.Add(Me.txt主治医2)
        Me.pnl項目.Controls.Add(Me.lbltxt主治医3)
        Me.pnl項目.Controls.Add(Me.txt主治医3)
        Me.pnl項目.Controls.Add(Me.lbltxt主治医4)
        Me.pnl項目.Controls.Add(Me.txt主治医4)
        Me.pnl項目.Controls.Add(Me.lbltxttel1)
        Me.pnl項目.Controls.Add(Me.txttel1)
        Me.pnl項目.Controls.Add(Me.lbltxttel2)
        Me.pnl項目.Controls.Add(Me.txttel2)
        Me.pnl項目.Controls.Add(Me.lbltxttel3)
        Me.pnl項目.Controls.Add(Me.txttel3)
        Me.pnl項目.Controls.Add(Me.lbltxttel4)
        Me.pnl項目.Controls.Add(Me.txttel4)
        Me.pnl項目.Controls.Add(Me.lbltxt受診方法1)
        Me.pnl項目.Controls.Add(Me.txt受診方法1)
        Me.pnl項目.Controls.Add(Me.lbltxt受診方法2)
        Me.pnl項目.Controls.Add(Me.txt受診方法2)
        Me.pnl項目.Controls.Add(Me.lbltxt受診方法3)
        Me.pnl項目.Controls.Add(Me.txt受診方法3)
        Me.pnl項目.Controls.Add(Me.lbltxt受診方法4)
        Me.pnl項目.Controls.Add(Me.txt受診方法4)
        Me.pnl項目.Controls.Add(Me.lbltxt往診可能)
        Me.pnl項目.Controls.Add(Me.txt往診可能)
        Me.pnl項目.Controls.Add(Me.lbltxt往診可能tel)
        Me.pnl項目.Controls.Add(Me.txt往診可能tel)
        Me.pnl項目.Controls.Add(Me.lbltxt往診可能な医療機関)
        Me.pnl項目.Controls.Add(Me.txt往診可能な医療機関)
        Me.pnl項目.Controls.Add(Me.lbltxt緊急入院)
        Me.pnl項目.Controls.Add(Me.txt緊急入院)
        Me.pnl項目.Controls.Add(Me.lbltxt緊急入院tel)
        Me.pnl項目.Controls.Add(Me.txt緊急入院tel)
        Me.pnl項目.Controls.Add(Me.lbltxt緊急入院できる医療機関)
        Me.pnl項目.Controls.Add(Me.txt緊急入院できる医療機関)
        Me.pnl項目.Controls.Add(Me.lbltxt相談)
        Me.pnl項目.Controls.Add(Me.txt相談)
        Me.pnl項目.Controls.Add(Me.lbltxt相談tel)
        Me.pnl項目.Controls.Add(Me.txt相談tel)
        Me.pnl項目.Controls.Add(Me.lbltxt相談処方を受けている薬局)
        Me.pnl項目.Controls.Add(Me.txt相談処方を受けている薬局)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項1)
        Me.pnl項目.Controls.Add(Me.txt特記事項1)
        Me.pnl項目.Controls.Add(Me.lbltxt特記事項2)
        Me.pnl項目.Controls.Add(Me.txt特記事項2)
        Me.pnl項目.Controls.Add(Me.lbltxt発症時期1)
        Me.pnl項目.Controls.Add(Me.txt発症時期1)
        Me.pnl項目.Controls.Add(Me.lbltxt発症時期2)
        Me.pnl項目.Controls.Add(Me.txt発症時期2)
        Me.pnl項目.Controls.Add(Me.lbltxt発症時期3)
        Me.pnl項目.Controls.Add(Me.txt発症時期3)
        Me.pnl項目.Controls.Add(Me.lbltxt発症時期4)
        Me.pnl項目.Controls.Add(Me.txt発症時期4)
        Me.Name = "fガイドライン05_健康状態"
        Me.Text = "健康状態"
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
    Friend WithEvents txt既往歴 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt既往歴 As System.Windows.Forms.Label
    Friend WithEvents txt身長 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt身長 As System.Windows.Forms.Label
    Friend WithEvents txt体重 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt体重 As System.Windows.Forms.Label
    Friend WithEvents txt歯の状況 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt歯の状況 As System.Windows.Forms.Label
    Friend WithEvents txt病名1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt病名1 As System.Windows.Forms.Label
    Friend WithEvents txt病名2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt病名2 As System.Windows.Forms.Label
    Friend WithEvents txt病名3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt病名3 As System.Windows.Forms.Label
    Friend WithEvents txt病名4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt病名4 As System.Windows.Forms.Label
    Friend WithEvents txt薬の有無1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt薬の有無1 As System.Windows.Forms.Label
    Friend WithEvents txt薬の有無2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt薬の有無2 As System.Windows.Forms.Label
    Friend WithEvents txt薬の有無3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt薬の有無3 As System.Windows.Forms.Label
    Friend WithEvents txt薬の有無4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt薬の有無4 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度1 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度2 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度3 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度4 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度1_週月 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度1_週月 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度2_週月 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度2_週月 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度3_週月 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度3_週月 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度4_週月 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度4_週月 As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度1_コンボ As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度1_コンボ As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度2_コンボ As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度2_コンボ As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度3_コンボ As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度3_コンボ As System.Windows.Forms.Label
    Friend WithEvents txt受診頻度4_コンボ As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診頻度4_コンボ As System.Windows.Forms.Label
    Friend WithEvents txt受診状況1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診状況1 As System.Windows.Forms.Label
    Friend WithEvents txt受診状況2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診状況2 As System.Windows.Forms.Label
    Friend WithEvents txt受診状況3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診状況3 As System.Windows.Forms.Label
    Friend WithEvents txt受診状況4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診状況4 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関1 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関2 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関3 As System.Windows.Forms.Label
    Friend WithEvents txt医療機関4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt医療機関4 As System.Windows.Forms.Label
    Friend WithEvents txt診療料1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診療料1 As System.Windows.Forms.Label
    Friend WithEvents txt診療料2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診療料2 As System.Windows.Forms.Label
    Friend WithEvents txt診療料3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診療料3 As System.Windows.Forms.Label
    Friend WithEvents txt診療料4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt診療料4 As System.Windows.Forms.Label
    Friend WithEvents txt主治医1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主治医1 As System.Windows.Forms.Label
    Friend WithEvents txt主治医2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主治医2 As System.Windows.Forms.Label
    Friend WithEvents txt主治医3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主治医3 As System.Windows.Forms.Label
    Friend WithEvents txt主治医4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt主治医4 As System.Windows.Forms.Label
    Friend WithEvents txttel1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxttel1 As System.Windows.Forms.Label
    Friend WithEvents txttel2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxttel2 As System.Windows.Forms.Label
    Friend WithEvents txttel3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxttel3 As System.Windows.Forms.Label
    Friend WithEvents txttel4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxttel4 As System.Windows.Forms.Label
    Friend WithEvents txt受診方法1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診方法1 As System.Windows.Forms.Label
    Friend WithEvents txt受診方法2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診方法2 As System.Windows.Forms.Label
    Friend WithEvents txt受診方法3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診方法3 As System.Windows.Forms.Label
    Friend WithEvents txt受診方法4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt受診方法4 As System.Windows.Forms.Label
    Friend WithEvents txt往診可能 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt往診可能 As System.Windows.Forms.Label
    Friend WithEvents txt往診可能tel As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt往診可能tel As System.Windows.Forms.Label
    Friend WithEvents txt往診可能な医療機関 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt往診可能な医療機関 As System.Windows.Forms.Label
    Friend WithEvents txt緊急入院 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt緊急入院 As System.Windows.Forms.Label
    Friend WithEvents txt緊急入院tel As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt緊急入院tel As System.Windows.Forms.Label
    Friend WithEvents txt緊急入院できる医療機関 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt緊急入院できる医療機関 As System.Windows.Forms.Label
    Friend WithEvents txt相談 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt相談 As System.Windows.Forms.Label
    Friend WithEvents txt相談tel As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt相談tel As System.Windows.Forms.Label
    Friend WithEvents txt相談処方を受けている薬局 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt相談処方を受けている薬局 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項1 As System.Windows.Forms.Label
    Friend WithEvents txt特記事項2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt特記事項2 As System.Windows.Forms.Label
    Friend WithEvents txt発症時期1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt発症時期1 As System.Windows.Forms.Label
    Friend WithEvents txt発症時期2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt発症時期2 As System.Windows.Forms.Label
    Friend WithEvents txt発症時期3 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt発症時期3 As System.Windows.Forms.Label
    Friend WithEvents txt発症時期4 As System.Windows.Forms.TextBox
    Friend WithEvents lbltxt発症時期4 As System.Windows.Forms.Label
End Class
