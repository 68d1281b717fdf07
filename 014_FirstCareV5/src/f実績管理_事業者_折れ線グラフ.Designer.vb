<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f実績管理_事業者_折れ線グラフ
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

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f実績管理_事業者_折れ線グラフ))
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.panel色情報_グラフ線色 = New System.Windows.Forms.Panel()
        Me.panel色_訪問介護_線色 = New System.Windows.Forms.Panel()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.lbl名称ふりがな = New System.Windows.Forms.Label()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.panel色情報リスト背景色 = New System.Windows.Forms.Panel()
        Me.panel色_偶数行 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panel色_奇数行 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.baseサービス種類別プロパティ = New System.Windows.Forms.Panel()
        Me.lbl名称_見出し = New System.Windows.Forms.Label()
        Me.pic氏名 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.zBaseサービス種類 = New System.Windows.Forms.Panel()
        Me.pnl短期医療院 = New System.Windows.Forms.Panel()
        Me.chk短期医療院 = New System.Windows.Forms.CheckBox()
        Me.pnl小規模_短期利用 = New System.Windows.Forms.Panel()
        Me.pnl看護小規模_短期利用 = New System.Windows.Forms.Panel()
        Me.pnl複合型サービス = New System.Windows.Forms.Panel()
        Me.pnl定期巡回随時訪問介護看護 = New System.Windows.Forms.Panel()
        Me.pnl地域特定短期 = New System.Windows.Forms.Panel()
        Me.pnl特定短期 = New System.Windows.Forms.Panel()
        Me.panel合計色 = New System.Windows.Forms.Panel()
        Me.lbl合計色 = New System.Windows.Forms.Label()
        Me.pnl訪問介護 = New System.Windows.Forms.Panel()
        Me.pnl訪問入浴 = New System.Windows.Forms.Panel()
        Me.pnl訪問看護 = New System.Windows.Forms.Panel()
        Me.pnl地域通所 = New System.Windows.Forms.Panel()
        Me.pnl通所介護 = New System.Windows.Forms.Panel()
        Me.pnl訪問リハ = New System.Windows.Forms.Panel()
        Me.pnl通所リハ = New System.Windows.Forms.Panel()
        Me.pnl用具貸与 = New System.Windows.Forms.Panel()
        Me.pnl短期生活 = New System.Windows.Forms.Panel()
        Me.pnl小規模多 = New System.Windows.Forms.Panel()
        Me.pnl短期老健 = New System.Windows.Forms.Panel()
        Me.pnl夜間訪問 = New System.Windows.Forms.Panel()
        Me.pnl短期医療 = New System.Windows.Forms.Panel()
        Me.pnl認知通所 = New System.Windows.Forms.Panel()
        Me.pnlGH短期 = New System.Windows.Forms.Panel()
        Me.pnl療養管理 = New System.Windows.Forms.Panel()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk小規模_短期利用 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハ = New System.Windows.Forms.CheckBox()
        Me.chk地域通所 = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk看護小規模_短期利用 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk複合型サービス = New System.Windows.Forms.CheckBox()
        Me.chk短期生活 = New System.Windows.Forms.CheckBox()
        Me.chk短期老健 = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回随時訪問介護看護 = New System.Windows.Forms.CheckBox()
        Me.chk短期医療 = New System.Windows.Forms.CheckBox()
        Me.chkGH短期 = New System.Windows.Forms.CheckBox()
        Me.chk地域特定短期 = New System.Windows.Forms.CheckBox()
        Me.chk夜間訪問 = New System.Windows.Forms.CheckBox()
        Me.chk小規模多 = New System.Windows.Forms.CheckBox()
        Me.chk療養管理 = New System.Windows.Forms.CheckBox()
        Me.chk認知通所 = New System.Windows.Forms.CheckBox()
        Me.chk特定短期 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴 = New System.Windows.Forms.CheckBox()
        Me.My折れ線グラフ1 = New FirstCareV5.My折れ線グラフ()
        Me.btn自社実績推移 = New FirstCareV5.MyButton()
        Me.btn事業者別推移 = New FirstCareV5.MyButton()
        Me.btn利用者別推移 = New FirstCareV5.MyButton()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.panel色情報_グラフ線色.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.panel色情報リスト背景色.SuspendLayout()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.zBaseサービス種類.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmb対象年月.DropDownHeight = 92
        Me.cmb対象年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb対象年月.DropDownWidth = 110
        Me.cmb対象年月.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb対象年月.FormattingEnabled = True
        Me.cmb対象年月.IntegralHeight = False
        Me.cmb対象年月.Location = New System.Drawing.Point(153, 104)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(94, 20)
        Me.cmb対象年月.TabIndex = 368
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label110)
        Me.Panel1.Controls.Add(Me.Label109)
        Me.Panel1.Controls.Add(Me.Label108)
        Me.Panel1.Controls.Add(Me.Label107)
        Me.Panel1.Controls.Add(Me.Label106)
        Me.Panel1.Controls.Add(Me.Label105)
        Me.Panel1.Controls.Add(Me.Label104)
        Me.Panel1.Controls.Add(Me.Label103)
        Me.Panel1.Controls.Add(Me.Label102)
        Me.Panel1.Controls.Add(Me.Label101)
        Me.Panel1.Controls.Add(Me.Label100)
        Me.Panel1.Controls.Add(Me.Label99)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Location = New System.Drawing.Point(26, 568)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(949, 22)
        Me.Panel1.TabIndex = 457
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(884, 3)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(43, 12)
        Me.Label110.TabIndex = 604
        Me.Label110.Text = "xxx,xxx"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(824, 3)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(43, 12)
        Me.Label109.TabIndex = 603
        Me.Label109.Text = "xxx,xxx"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(764, 3)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(43, 12)
        Me.Label108.TabIndex = 602
        Me.Label108.Text = "xxx,xxx"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(704, 3)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(43, 12)
        Me.Label107.TabIndex = 601
        Me.Label107.Text = "xxx,xxx"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(644, 3)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(43, 12)
        Me.Label106.TabIndex = 600
        Me.Label106.Text = "xxx,xxx"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(584, 3)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(43, 12)
        Me.Label105.TabIndex = 599
        Me.Label105.Text = "xxx,xxx"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(524, 3)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(43, 12)
        Me.Label104.TabIndex = 598
        Me.Label104.Text = "xxx,xxx"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(464, 3)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(43, 12)
        Me.Label103.TabIndex = 597
        Me.Label103.Text = "xxx,xxx"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(404, 3)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(43, 12)
        Me.Label102.TabIndex = 596
        Me.Label102.Text = "xxx,xxx"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(344, 3)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(43, 12)
        Me.Label101.TabIndex = 595
        Me.Label101.Text = "xxx,xxx"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(284, 3)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(43, 12)
        Me.Label100.TabIndex = 594
        Me.Label100.Text = "xxx,xxx"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(224, 3)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(43, 12)
        Me.Label99.TabIndex = 593
        Me.Label99.Text = "xxx,xxx"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(107, 4)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(65, 12)
        Me.Label98.TabIndex = 592
        Me.Label98.Text = "合計単位数"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(26, 135)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(949, 22)
        Me.Panel2.TabIndex = 458
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(877, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 12)
        Me.Label15.TabIndex = 476
        Me.Label15.Text = "08年 1月"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(820, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 12)
        Me.Label14.TabIndex = 475
        Me.Label14.Text = "07年12月"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(759, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 12)
        Me.Label13.TabIndex = 474
        Me.Label13.Text = "07年11月"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(699, 4)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 12)
        Me.Label12.TabIndex = 473
        Me.Label12.Text = "07年10月"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(637, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 12)
        Me.Label11.TabIndex = 472
        Me.Label11.Text = "07年 9月"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(578, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(55, 12)
        Me.Label10.TabIndex = 471
        Me.Label10.Text = "07年 8月"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(519, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 12)
        Me.Label9.TabIndex = 470
        Me.Label9.Text = "07年 7月"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(459, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 12)
        Me.Label8.TabIndex = 469
        Me.Label8.Text = "07年 6月"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(399, 4)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 12)
        Me.Label7.TabIndex = 468
        Me.Label7.Text = "07年 5月"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(338, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 12)
        Me.Label6.TabIndex = 467
        Me.Label6.Text = "07年 4月"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(277, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 12)
        Me.Label2.TabIndex = 466
        Me.Label2.Text = "07年 3月"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(77, 4)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 12)
        Me.Label21.TabIndex = 421
        Me.Label21.Text = "年月"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(218, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 12)
        Me.Label5.TabIndex = 465
        Me.Label5.Text = "07年 2月"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(60, 239)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(0, 12)
        Me.Label27.TabIndex = 549
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(60, 258)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(0, 12)
        Me.Label28.TabIndex = 550
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label29.Location = New System.Drawing.Point(60, 296)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(0, 12)
        Me.Label29.TabIndex = 552
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(60, 277)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 12)
        Me.Label30.TabIndex = 554
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(60, 315)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(0, 12)
        Me.Label62.TabIndex = 556
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(60, 334)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(0, 12)
        Me.Label63.TabIndex = 558
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label78.Location = New System.Drawing.Point(151, 218)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(0, 12)
        Me.Label78.TabIndex = 573
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(151, 237)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(0, 12)
        Me.Label79.TabIndex = 575
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label80.Location = New System.Drawing.Point(151, 257)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(0, 12)
        Me.Label80.TabIndex = 577
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label81.Location = New System.Drawing.Point(151, 276)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(0, 12)
        Me.Label81.TabIndex = 579
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label82.Location = New System.Drawing.Point(151, 294)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(0, 12)
        Me.Label82.TabIndex = 581
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label83.Location = New System.Drawing.Point(151, 315)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(0, 12)
        Me.Label83.TabIndex = 583
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label84.Location = New System.Drawing.Point(151, 334)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(0, 12)
        Me.Label84.TabIndex = 585
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label85.Location = New System.Drawing.Point(116, 2)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(0, 12)
        Me.Label85.TabIndex = 587
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.LightGray
        Me.Label94.ForeColor = System.Drawing.Color.Black
        Me.Label94.Location = New System.Drawing.Point(758, 4)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(49, 12)
        Me.Label94.TabIndex = 632
        Me.Label94.Text = "xxx 名"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.Color.LightGray
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(398, 4)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(49, 12)
        Me.Label89.TabIndex = 631
        Me.Label89.Text = "xxx 名"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.LightGray
        Me.Label90.ForeColor = System.Drawing.Color.Black
        Me.Label90.Location = New System.Drawing.Point(518, 4)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(49, 12)
        Me.Label90.TabIndex = 630
        Me.Label90.Text = "xxx 名"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.LightGray
        Me.Label88.ForeColor = System.Drawing.Color.Black
        Me.Label88.Location = New System.Drawing.Point(338, 4)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(49, 12)
        Me.Label88.TabIndex = 635
        Me.Label88.Text = "xxx 名"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.LightGray
        Me.Label95.ForeColor = System.Drawing.Color.Black
        Me.Label95.Location = New System.Drawing.Point(818, 4)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(49, 12)
        Me.Label95.TabIndex = 634
        Me.Label95.Text = "xxx 名"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.LightGray
        Me.Label91.ForeColor = System.Drawing.Color.Black
        Me.Label91.Location = New System.Drawing.Point(578, 4)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(49, 12)
        Me.Label91.TabIndex = 633
        Me.Label91.Text = "xxx 名"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.LightGray
        Me.Label87.ForeColor = System.Drawing.Color.Black
        Me.Label87.Location = New System.Drawing.Point(278, 4)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(49, 12)
        Me.Label87.TabIndex = 626
        Me.Label87.Text = "xxx 名"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.Color.LightGray
        Me.Label111.ForeColor = System.Drawing.Color.Black
        Me.Label111.Location = New System.Drawing.Point(458, 4)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(49, 12)
        Me.Label111.TabIndex = 625
        Me.Label111.Text = "xxx 名"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.LightGray
        Me.Label93.ForeColor = System.Drawing.Color.Black
        Me.Label93.Location = New System.Drawing.Point(698, 4)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(49, 12)
        Me.Label93.TabIndex = 624
        Me.Label93.Text = "xxx 名"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.LightGray
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(218, 4)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(49, 12)
        Me.Label86.TabIndex = 629
        Me.Label86.Text = "xxx 名"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.Color.LightGray
        Me.Label92.ForeColor = System.Drawing.Color.Black
        Me.Label92.Location = New System.Drawing.Point(638, 4)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(49, 12)
        Me.Label92.TabIndex = 628
        Me.Label92.Text = "xxx 名"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.LightGray
        Me.Label96.ForeColor = System.Drawing.Color.Black
        Me.Label96.Location = New System.Drawing.Point(878, 4)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(49, 12)
        Me.Label96.TabIndex = 627
        Me.Label96.Text = "xxx 名"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'panel色情報_グラフ線色
        '
        Me.panel色情報_グラフ線色.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panel色情報_グラフ線色.Controls.Add(Me.panel色_訪問介護_線色)
        Me.panel色情報_グラフ線色.Controls.Add(Me.Label17)
        Me.panel色情報_グラフ線色.Location = New System.Drawing.Point(106, 617)
        Me.panel色情報_グラフ線色.Name = "panel色情報_グラフ線色"
        Me.panel色情報_グラフ線色.Size = New System.Drawing.Size(100, 30)
        Me.panel色情報_グラフ線色.TabIndex = 640
        '
        'panel色_訪問介護_線色
        '
        Me.panel色_訪問介護_線色.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.panel色_訪問介護_線色.Location = New System.Drawing.Point(6, 3)
        Me.panel色_訪問介護_線色.Name = "panel色_訪問介護_線色"
        Me.panel色_訪問介護_線色.Size = New System.Drawing.Size(10, 13)
        Me.panel色_訪問介護_線色.TabIndex = 484
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(18, 3)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(81, 12)
        Me.Label17.TabIndex = 408
        Me.Label17.Text = "訪問介護_線色"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.LightGray
        Me.Label1.Location = New System.Drawing.Point(52, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "利用者名"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(46, 109)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(101, 12)
        Me.Label42.TabIndex = 647
        Me.Label42.Text = "年間実績基準年月"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label43.ForeColor = System.Drawing.Color.Gray
        Me.Label43.Location = New System.Drawing.Point(206, 160)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(41, 12)
        Me.Label43.TabIndex = 648
        Me.Label43.Text = "単位数"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGray
        Me.Panel3.Controls.Add(Me.Label85)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(26, 380)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(219, 16)
        Me.Panel3.TabIndex = 649
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightGray
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Label41)
        Me.Panel4.Controls.Add(Me.Label96)
        Me.Panel4.Controls.Add(Me.Label92)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.Label93)
        Me.Panel4.Controls.Add(Me.Label111)
        Me.Panel4.Controls.Add(Me.Label87)
        Me.Panel4.Controls.Add(Me.Label91)
        Me.Panel4.Controls.Add(Me.Label95)
        Me.Panel4.Controls.Add(Me.Label88)
        Me.Panel4.Controls.Add(Me.Label90)
        Me.Panel4.Controls.Add(Me.Label89)
        Me.Panel4.Controls.Add(Me.Label94)
        Me.Panel4.Location = New System.Drawing.Point(26, 589)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(949, 22)
        Me.Panel4.TabIndex = 650
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(107, 4)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 12)
        Me.Label41.TabIndex = 592
        Me.Label41.Text = "合計利用者数"
        '
        'lbl名称ふりがな
        '
        Me.lbl名称ふりがな.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称ふりがな.Location = New System.Drawing.Point(75, 53)
        Me.lbl名称ふりがな.Name = "lbl名称ふりがな"
        Me.lbl名称ふりがな.Size = New System.Drawing.Size(284, 13)
        Me.lbl名称ふりがな.TabIndex = 654
        Me.lbl名称ふりがな.Tag = ""
        '
        'lbl名称
        '
        Me.lbl名称.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl名称.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称.Location = New System.Drawing.Point(74, 64)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(285, 16)
        Me.lbl名称.TabIndex = 655
        Me.lbl名称.Tag = ""
        '
        'panel色情報リスト背景色
        '
        Me.panel色情報リスト背景色.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.panel色情報リスト背景色.Controls.Add(Me.panel色_偶数行)
        Me.panel色情報リスト背景色.Controls.Add(Me.Label4)
        Me.panel色情報リスト背景色.Controls.Add(Me.panel色_奇数行)
        Me.panel色情報リスト背景色.Controls.Add(Me.Label3)
        Me.panel色情報リスト背景色.Location = New System.Drawing.Point(226, 617)
        Me.panel色情報リスト背景色.Name = "panel色情報リスト背景色"
        Me.panel色情報リスト背景色.Size = New System.Drawing.Size(100, 30)
        Me.panel色情報リスト背景色.TabIndex = 656
        '
        'panel色_偶数行
        '
        Me.panel色_偶数行.BackColor = System.Drawing.Color.LemonChiffon
        Me.panel色_偶数行.Location = New System.Drawing.Point(6, 17)
        Me.panel色_偶数行.Name = "panel色_偶数行"
        Me.panel色_偶数行.Size = New System.Drawing.Size(10, 13)
        Me.panel色_偶数行.TabIndex = 486
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(18, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 485
        Me.Label4.Text = "偶数行"
        '
        'panel色_奇数行
        '
        Me.panel色_奇数行.BackColor = System.Drawing.Color.MistyRose
        Me.panel色_奇数行.Location = New System.Drawing.Point(6, 3)
        Me.panel色_奇数行.Name = "panel色_奇数行"
        Me.panel色_奇数行.Size = New System.Drawing.Size(10, 13)
        Me.panel色_奇数行.TabIndex = 484
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(18, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 408
        Me.Label3.Text = "奇数行"
        '
        'baseサービス種類別プロパティ
        '
        Me.baseサービス種類別プロパティ.BackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.baseサービス種類別プロパティ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.baseサービス種類別プロパティ.Location = New System.Drawing.Point(397, 47)
        Me.baseサービス種類別プロパティ.Name = "baseサービス種類別プロパティ"
        Me.baseサービス種類別プロパティ.Size = New System.Drawing.Size(300, 34)
        Me.baseサービス種類別プロパティ.TabIndex = 657
        Me.baseサービス種類別プロパティ.Visible = False
        '
        'lbl名称_見出し
        '
        Me.lbl名称_見出し.AutoSize = True
        Me.lbl名称_見出し.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(167, Byte), Integer))
        Me.lbl名称_見出し.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl名称_見出し.Location = New System.Drawing.Point(25, 61)
        Me.lbl名称_見出し.Name = "lbl名称_見出し"
        Me.lbl名称_見出し.Size = New System.Drawing.Size(33, 13)
        Me.lbl名称_見出し.TabIndex = 658
        Me.lbl名称_見出し.Text = "名称"
        '
        'pic氏名
        '
        Me.pic氏名.Image = My.Resources.Resources.名前欄_6実績長2
        Me.pic氏名.Location = New System.Drawing.Point(63, 45)
        Me.pic氏名.Name = "pic氏名"
        Me.pic氏名.Size = New System.Drawing.Size(312, 37)
        Me.pic氏名.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic氏名.TabIndex = 653
        Me.pic氏名.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.PictureBox3.Image = My.Resources.Resources.ネームプレート_5_実績
        Me.PictureBox3.Location = New System.Drawing.Point(18, 40)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(712, 57)
        Me.PictureBox3.TabIndex = 651
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(735, 48)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(218, 34)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 397
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.背景_5_実績
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1020, 667)
        Me.PictureBox1.TabIndex = 721
        Me.PictureBox1.TabStop = False
        '
        'zBaseサービス種類
        '
        Me.zBaseサービス種類.Controls.Add(Me.pnl短期医療院)
        Me.zBaseサービス種類.Controls.Add(Me.chk短期医療院)
        Me.zBaseサービス種類.Controls.Add(Me.pnl小規模_短期利用)
        Me.zBaseサービス種類.Controls.Add(Me.pnl看護小規模_短期利用)
        Me.zBaseサービス種類.Controls.Add(Me.pnl複合型サービス)
        Me.zBaseサービス種類.Controls.Add(Me.pnl定期巡回随時訪問介護看護)
        Me.zBaseサービス種類.Controls.Add(Me.pnl地域特定短期)
        Me.zBaseサービス種類.Controls.Add(Me.pnl特定短期)
        Me.zBaseサービス種類.Controls.Add(Me.panel合計色)
        Me.zBaseサービス種類.Controls.Add(Me.lbl合計色)
        Me.zBaseサービス種類.Controls.Add(Me.pnl訪問介護)
        Me.zBaseサービス種類.Controls.Add(Me.pnl訪問入浴)
        Me.zBaseサービス種類.Controls.Add(Me.pnl訪問看護)
        Me.zBaseサービス種類.Controls.Add(Me.pnl地域通所)
        Me.zBaseサービス種類.Controls.Add(Me.pnl通所介護)
        Me.zBaseサービス種類.Controls.Add(Me.pnl訪問リハ)
        Me.zBaseサービス種類.Controls.Add(Me.pnl通所リハ)
        Me.zBaseサービス種類.Controls.Add(Me.pnl用具貸与)
        Me.zBaseサービス種類.Controls.Add(Me.pnl短期生活)
        Me.zBaseサービス種類.Controls.Add(Me.pnl小規模多)
        Me.zBaseサービス種類.Controls.Add(Me.pnl短期老健)
        Me.zBaseサービス種類.Controls.Add(Me.pnl夜間訪問)
        Me.zBaseサービス種類.Controls.Add(Me.pnl短期医療)
        Me.zBaseサービス種類.Controls.Add(Me.pnl認知通所)
        Me.zBaseサービス種類.Controls.Add(Me.pnlGH短期)
        Me.zBaseサービス種類.Controls.Add(Me.pnl療養管理)
        Me.zBaseサービス種類.Controls.Add(Me.chk訪問介護)
        Me.zBaseサービス種類.Controls.Add(Me.chk訪問看護)
        Me.zBaseサービス種類.Controls.Add(Me.chk小規模_短期利用)
        Me.zBaseサービス種類.Controls.Add(Me.chk訪問リハ)
        Me.zBaseサービス種類.Controls.Add(Me.chk地域通所)
        Me.zBaseサービス種類.Controls.Add(Me.chk通所介護)
        Me.zBaseサービス種類.Controls.Add(Me.chk看護小規模_短期利用)
        Me.zBaseサービス種類.Controls.Add(Me.chk通所リハ)
        Me.zBaseサービス種類.Controls.Add(Me.chk用具貸与)
        Me.zBaseサービス種類.Controls.Add(Me.chk複合型サービス)
        Me.zBaseサービス種類.Controls.Add(Me.chk短期生活)
        Me.zBaseサービス種類.Controls.Add(Me.chk短期老健)
        Me.zBaseサービス種類.Controls.Add(Me.chk定期巡回随時訪問介護看護)
        Me.zBaseサービス種類.Controls.Add(Me.chk短期医療)
        Me.zBaseサービス種類.Controls.Add(Me.chkGH短期)
        Me.zBaseサービス種類.Controls.Add(Me.chk地域特定短期)
        Me.zBaseサービス種類.Controls.Add(Me.chk夜間訪問)
        Me.zBaseサービス種類.Controls.Add(Me.chk小規模多)
        Me.zBaseサービス種類.Controls.Add(Me.chk療養管理)
        Me.zBaseサービス種類.Controls.Add(Me.chk認知通所)
        Me.zBaseサービス種類.Controls.Add(Me.chk特定短期)
        Me.zBaseサービス種類.Controls.Add(Me.chk訪問入浴)
        Me.zBaseサービス種類.Location = New System.Drawing.Point(26, 158)
        Me.zBaseサービス種類.Name = "zBaseサービス種類"
        Me.zBaseサービス種類.Size = New System.Drawing.Size(180, 221)
        Me.zBaseサービス種類.TabIndex = 722
        '
        'pnl短期医療院
        '
        Me.pnl短期医療院.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl短期医療院.Location = New System.Drawing.Point(102, 59)
        Me.pnl短期医療院.Name = "pnl短期医療院"
        Me.pnl短期医療院.Size = New System.Drawing.Size(10, 13)
        Me.pnl短期医療院.TabIndex = 677
        '
        'chk短期医療院
        '
        Me.chk短期医療院.AutoSize = True
        Me.chk短期医療院.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk短期医療院.Location = New System.Drawing.Point(88, 58)
        Me.chk短期医療院.Name = "chk短期医療院"
        Me.chk短期医療院.Size = New System.Drawing.Size(92, 16)
        Me.chk短期医療院.TabIndex = 678
        Me.chk短期医療院.Text = "　短期医療院"
        Me.chk短期医療院.UseVisualStyleBackColor = False
        '
        'pnl小規模_短期利用
        '
        Me.pnl小規模_短期利用.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl小規模_短期利用.Location = New System.Drawing.Point(102, 173)
        Me.pnl小規模_短期利用.Name = "pnl小規模_短期利用"
        Me.pnl小規模_短期利用.Size = New System.Drawing.Size(10, 13)
        Me.pnl小規模_短期利用.TabIndex = 675
        '
        'pnl看護小規模_短期利用
        '
        Me.pnl看護小規模_短期利用.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.pnl看護小規模_短期利用.Location = New System.Drawing.Point(102, 192)
        Me.pnl看護小規模_短期利用.Name = "pnl看護小規模_短期利用"
        Me.pnl看護小規模_短期利用.Size = New System.Drawing.Size(10, 13)
        Me.pnl看護小規模_短期利用.TabIndex = 674
        '
        'pnl複合型サービス
        '
        Me.pnl複合型サービス.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.pnl複合型サービス.Location = New System.Drawing.Point(17, 173)
        Me.pnl複合型サービス.Name = "pnl複合型サービス"
        Me.pnl複合型サービス.Size = New System.Drawing.Size(10, 13)
        Me.pnl複合型サービス.TabIndex = 672
        '
        'pnl定期巡回随時訪問介護看護
        '
        Me.pnl定期巡回随時訪問介護看護.BackColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.pnl定期巡回随時訪問介護看護.Location = New System.Drawing.Point(17, 191)
        Me.pnl定期巡回随時訪問介護看護.Name = "pnl定期巡回随時訪問介護看護"
        Me.pnl定期巡回随時訪問介護看護.Size = New System.Drawing.Size(10, 13)
        Me.pnl定期巡回随時訪問介護看護.TabIndex = 665
        '
        'pnl地域特定短期
        '
        Me.pnl地域特定短期.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl地域特定短期.Location = New System.Drawing.Point(102, 116)
        Me.pnl地域特定短期.Name = "pnl地域特定短期"
        Me.pnl地域特定短期.Size = New System.Drawing.Size(10, 13)
        Me.pnl地域特定短期.TabIndex = 663
        '
        'pnl特定短期
        '
        Me.pnl特定短期.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl特定短期.Location = New System.Drawing.Point(102, 97)
        Me.pnl特定短期.Name = "pnl特定短期"
        Me.pnl特定短期.Size = New System.Drawing.Size(10, 13)
        Me.pnl特定短期.TabIndex = 661
        '
        'panel合計色
        '
        Me.panel合計色.BackColor = System.Drawing.Color.Gray
        Me.panel合計色.Location = New System.Drawing.Point(135, 206)
        Me.panel合計色.Name = "panel合計色"
        Me.panel合計色.Size = New System.Drawing.Size(10, 13)
        Me.panel合計色.TabIndex = 637
        '
        'lbl合計色
        '
        Me.lbl合計色.AutoSize = True
        Me.lbl合計色.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.lbl合計色.Location = New System.Drawing.Point(148, 207)
        Me.lbl合計色.Name = "lbl合計色"
        Me.lbl合計色.Size = New System.Drawing.Size(29, 12)
        Me.lbl合計色.TabIndex = 638
        Me.lbl合計色.Text = "合計"
        '
        'pnl訪問介護
        '
        Me.pnl訪問介護.BackColor = System.Drawing.Color.Khaki
        Me.pnl訪問介護.Location = New System.Drawing.Point(17, 4)
        Me.pnl訪問介護.Name = "pnl訪問介護"
        Me.pnl訪問介護.Size = New System.Drawing.Size(10, 13)
        Me.pnl訪問介護.TabIndex = 483
        '
        'pnl訪問入浴
        '
        Me.pnl訪問入浴.BackColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(195, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnl訪問入浴.Location = New System.Drawing.Point(17, 21)
        Me.pnl訪問入浴.Name = "pnl訪問入浴"
        Me.pnl訪問入浴.Size = New System.Drawing.Size(10, 13)
        Me.pnl訪問入浴.TabIndex = 547
        '
        'pnl訪問看護
        '
        Me.pnl訪問看護.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.pnl訪問看護.Location = New System.Drawing.Point(17, 40)
        Me.pnl訪問看護.Name = "pnl訪問看護"
        Me.pnl訪問看護.Size = New System.Drawing.Size(10, 13)
        Me.pnl訪問看護.TabIndex = 548
        '
        'pnl地域通所
        '
        Me.pnl地域通所.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl地域通所.Location = New System.Drawing.Point(17, 208)
        Me.pnl地域通所.Name = "pnl地域通所"
        Me.pnl地域通所.Size = New System.Drawing.Size(10, 13)
        Me.pnl地域通所.TabIndex = 551
        '
        'pnl通所介護
        '
        Me.pnl通所介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl通所介護.Location = New System.Drawing.Point(17, 78)
        Me.pnl通所介護.Name = "pnl通所介護"
        Me.pnl通所介護.Size = New System.Drawing.Size(10, 13)
        Me.pnl通所介護.TabIndex = 551
        '
        'pnl訪問リハ
        '
        Me.pnl訪問リハ.BackColor = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(246, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.pnl訪問リハ.Location = New System.Drawing.Point(17, 59)
        Me.pnl訪問リハ.Name = "pnl訪問リハ"
        Me.pnl訪問リハ.Size = New System.Drawing.Size(10, 13)
        Me.pnl訪問リハ.TabIndex = 553
        '
        'pnl通所リハ
        '
        Me.pnl通所リハ.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl通所リハ.Location = New System.Drawing.Point(17, 97)
        Me.pnl通所リハ.Name = "pnl通所リハ"
        Me.pnl通所リハ.Size = New System.Drawing.Size(10, 13)
        Me.pnl通所リハ.TabIndex = 555
        '
        'pnl用具貸与
        '
        Me.pnl用具貸与.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.pnl用具貸与.Location = New System.Drawing.Point(17, 117)
        Me.pnl用具貸与.Name = "pnl用具貸与"
        Me.pnl用具貸与.Size = New System.Drawing.Size(10, 13)
        Me.pnl用具貸与.TabIndex = 557
        '
        'pnl短期生活
        '
        Me.pnl短期生活.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl短期生活.Location = New System.Drawing.Point(102, 5)
        Me.pnl短期生活.Name = "pnl短期生活"
        Me.pnl短期生活.Size = New System.Drawing.Size(10, 13)
        Me.pnl短期生活.TabIndex = 572
        '
        'pnl小規模多
        '
        Me.pnl小規模多.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnl小規模多.Location = New System.Drawing.Point(17, 154)
        Me.pnl小規模多.Name = "pnl小規模多"
        Me.pnl小規模多.Size = New System.Drawing.Size(10, 13)
        Me.pnl小規模多.TabIndex = 586
        '
        'pnl短期老健
        '
        Me.pnl短期老健.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl短期老健.Location = New System.Drawing.Point(102, 23)
        Me.pnl短期老健.Name = "pnl短期老健"
        Me.pnl短期老健.Size = New System.Drawing.Size(10, 13)
        Me.pnl短期老健.TabIndex = 574
        '
        'pnl夜間訪問
        '
        Me.pnl夜間訪問.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(158, Byte), Integer))
        Me.pnl夜間訪問.Location = New System.Drawing.Point(102, 135)
        Me.pnl夜間訪問.Name = "pnl夜間訪問"
        Me.pnl夜間訪問.Size = New System.Drawing.Size(10, 13)
        Me.pnl夜間訪問.TabIndex = 584
        '
        'pnl短期医療
        '
        Me.pnl短期医療.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnl短期医療.Location = New System.Drawing.Point(102, 41)
        Me.pnl短期医療.Name = "pnl短期医療"
        Me.pnl短期医療.Size = New System.Drawing.Size(10, 13)
        Me.pnl短期医療.TabIndex = 576
        '
        'pnl認知通所
        '
        Me.pnl認知通所.BackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnl認知通所.Location = New System.Drawing.Point(17, 135)
        Me.pnl認知通所.Name = "pnl認知通所"
        Me.pnl認知通所.Size = New System.Drawing.Size(10, 13)
        Me.pnl認知通所.TabIndex = 582
        '
        'pnlGH短期
        '
        Me.pnlGH短期.BackColor = System.Drawing.Color.FromArgb(CType(CType(184, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(228, Byte), Integer))
        Me.pnlGH短期.Location = New System.Drawing.Point(102, 78)
        Me.pnlGH短期.Name = "pnlGH短期"
        Me.pnlGH短期.Size = New System.Drawing.Size(10, 13)
        Me.pnlGH短期.TabIndex = 578
        '
        'pnl療養管理
        '
        Me.pnl療養管理.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnl療養管理.Location = New System.Drawing.Point(102, 154)
        Me.pnl療養管理.Name = "pnl療養管理"
        Me.pnl療養管理.Size = New System.Drawing.Size(10, 13)
        Me.pnl療養管理.TabIndex = 580
        '
        'chk訪問介護
        '
        Me.chk訪問介護.AutoSize = True
        Me.chk訪問介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk訪問介護.Location = New System.Drawing.Point(3, 3)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Size = New System.Drawing.Size(80, 16)
        Me.chk訪問介護.TabIndex = 589
        Me.chk訪問介護.Text = "　訪問介護"
        Me.chk訪問介護.UseVisualStyleBackColor = False
        '
        'chk訪問看護
        '
        Me.chk訪問看護.AutoSize = True
        Me.chk訪問看護.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk訪問看護.Location = New System.Drawing.Point(3, 39)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Size = New System.Drawing.Size(80, 16)
        Me.chk訪問看護.TabIndex = 604
        Me.chk訪問看護.Text = "　訪問看護"
        Me.chk訪問看護.UseVisualStyleBackColor = False
        '
        'chk小規模_短期利用
        '
        Me.chk小規模_短期利用.AutoSize = True
        Me.chk小規模_短期利用.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk小規模_短期利用.Location = New System.Drawing.Point(88, 172)
        Me.chk小規模_短期利用.Name = "chk小規模_短期利用"
        Me.chk小規模_短期利用.Size = New System.Drawing.Size(88, 16)
        Me.chk小規模_短期利用.TabIndex = 676
        Me.chk小規模_短期利用.Text = "　小規模(短)"
        Me.chk小規模_短期利用.UseVisualStyleBackColor = False
        '
        'chk訪問リハ
        '
        Me.chk訪問リハ.AutoSize = True
        Me.chk訪問リハ.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk訪問リハ.Location = New System.Drawing.Point(3, 58)
        Me.chk訪問リハ.Name = "chk訪問リハ"
        Me.chk訪問リハ.Size = New System.Drawing.Size(73, 16)
        Me.chk訪問リハ.TabIndex = 605
        Me.chk訪問リハ.Text = "　訪問リハ"
        Me.chk訪問リハ.UseVisualStyleBackColor = False
        '
        'chk地域通所
        '
        Me.chk地域通所.AutoSize = True
        Me.chk地域通所.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk地域通所.Location = New System.Drawing.Point(3, 207)
        Me.chk地域通所.Name = "chk地域通所"
        Me.chk地域通所.Size = New System.Drawing.Size(80, 16)
        Me.chk地域通所.TabIndex = 606
        Me.chk地域通所.Text = "　地域通所"
        Me.chk地域通所.UseVisualStyleBackColor = False
        '
        'chk通所介護
        '
        Me.chk通所介護.AutoSize = True
        Me.chk通所介護.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk通所介護.Location = New System.Drawing.Point(3, 77)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Size = New System.Drawing.Size(80, 16)
        Me.chk通所介護.TabIndex = 606
        Me.chk通所介護.Text = "　通所介護"
        Me.chk通所介護.UseVisualStyleBackColor = False
        '
        'chk看護小規模_短期利用
        '
        Me.chk看護小規模_短期利用.AutoSize = True
        Me.chk看護小規模_短期利用.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk看護小規模_短期利用.Location = New System.Drawing.Point(88, 191)
        Me.chk看護小規模_短期利用.Name = "chk看護小規模_短期利用"
        Me.chk看護小規模_短期利用.Size = New System.Drawing.Size(76, 16)
        Me.chk看護小規模_短期利用.TabIndex = 673
        Me.chk看護小規模_短期利用.Text = "　看小(短)"
        Me.chk看護小規模_短期利用.UseVisualStyleBackColor = False
        '
        'chk通所リハ
        '
        Me.chk通所リハ.AutoSize = True
        Me.chk通所リハ.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk通所リハ.Location = New System.Drawing.Point(3, 96)
        Me.chk通所リハ.Name = "chk通所リハ"
        Me.chk通所リハ.Size = New System.Drawing.Size(73, 16)
        Me.chk通所リハ.TabIndex = 607
        Me.chk通所リハ.Text = "　通所リハ"
        Me.chk通所リハ.UseVisualStyleBackColor = False
        '
        'chk用具貸与
        '
        Me.chk用具貸与.AutoSize = True
        Me.chk用具貸与.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk用具貸与.Location = New System.Drawing.Point(3, 116)
        Me.chk用具貸与.Name = "chk用具貸与"
        Me.chk用具貸与.Size = New System.Drawing.Size(80, 16)
        Me.chk用具貸与.TabIndex = 608
        Me.chk用具貸与.Text = "　用具貸与"
        Me.chk用具貸与.UseVisualStyleBackColor = False
        '
        'chk複合型サービス
        '
        Me.chk複合型サービス.AutoSize = True
        Me.chk複合型サービス.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk複合型サービス.Location = New System.Drawing.Point(3, 172)
        Me.chk複合型サービス.Name = "chk複合型サービス"
        Me.chk複合型サービス.Size = New System.Drawing.Size(80, 16)
        Me.chk複合型サービス.TabIndex = 671
        Me.chk複合型サービス.Text = "　看護小規"
        Me.chk複合型サービス.UseVisualStyleBackColor = False
        '
        'chk短期生活
        '
        Me.chk短期生活.AutoSize = True
        Me.chk短期生活.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk短期生活.Location = New System.Drawing.Point(88, 4)
        Me.chk短期生活.Name = "chk短期生活"
        Me.chk短期生活.Size = New System.Drawing.Size(80, 16)
        Me.chk短期生活.TabIndex = 609
        Me.chk短期生活.Text = "　短期生活"
        Me.chk短期生活.UseVisualStyleBackColor = False
        '
        'chk短期老健
        '
        Me.chk短期老健.AutoSize = True
        Me.chk短期老健.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk短期老健.Location = New System.Drawing.Point(88, 22)
        Me.chk短期老健.Name = "chk短期老健"
        Me.chk短期老健.Size = New System.Drawing.Size(80, 16)
        Me.chk短期老健.TabIndex = 610
        Me.chk短期老健.Text = "　短期老健"
        Me.chk短期老健.UseVisualStyleBackColor = False
        '
        'chk定期巡回随時訪問介護看護
        '
        Me.chk定期巡回随時訪問介護看護.AutoSize = True
        Me.chk定期巡回随時訪問介護看護.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk定期巡回随時訪問介護看護.Location = New System.Drawing.Point(3, 190)
        Me.chk定期巡回随時訪問介護看護.Name = "chk定期巡回随時訪問介護看護"
        Me.chk定期巡回随時訪問介護看護.Size = New System.Drawing.Size(80, 16)
        Me.chk定期巡回随時訪問介護看護.TabIndex = 666
        Me.chk定期巡回随時訪問介護看護.Text = "　定期巡回"
        Me.chk定期巡回随時訪問介護看護.UseVisualStyleBackColor = False
        '
        'chk短期医療
        '
        Me.chk短期医療.AutoSize = True
        Me.chk短期医療.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk短期医療.Location = New System.Drawing.Point(88, 40)
        Me.chk短期医療.Name = "chk短期医療"
        Me.chk短期医療.Size = New System.Drawing.Size(80, 16)
        Me.chk短期医療.TabIndex = 611
        Me.chk短期医療.Text = "　短期医療"
        Me.chk短期医療.UseVisualStyleBackColor = False
        '
        'chkGH短期
        '
        Me.chkGH短期.AutoSize = True
        Me.chkGH短期.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chkGH短期.Location = New System.Drawing.Point(88, 77)
        Me.chkGH短期.Name = "chkGH短期"
        Me.chkGH短期.Size = New System.Drawing.Size(74, 16)
        Me.chkGH短期.TabIndex = 612
        Me.chkGH短期.Text = "　ＧＨ短期"
        Me.chkGH短期.UseVisualStyleBackColor = False
        '
        'chk地域特定短期
        '
        Me.chk地域特定短期.AutoSize = True
        Me.chk地域特定短期.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk地域特定短期.Location = New System.Drawing.Point(88, 115)
        Me.chk地域特定短期.Name = "chk地域特定短期"
        Me.chk地域特定短期.Size = New System.Drawing.Size(80, 16)
        Me.chk地域特定短期.TabIndex = 664
        Me.chk地域特定短期.Text = "　地域特定"
        Me.chk地域特定短期.UseVisualStyleBackColor = False
        '
        'chk夜間訪問
        '
        Me.chk夜間訪問.AutoSize = True
        Me.chk夜間訪問.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk夜間訪問.Location = New System.Drawing.Point(88, 134)
        Me.chk夜間訪問.Name = "chk夜間訪問"
        Me.chk夜間訪問.Size = New System.Drawing.Size(80, 16)
        Me.chk夜間訪問.TabIndex = 615
        Me.chk夜間訪問.Text = "　夜間訪問"
        Me.chk夜間訪問.UseVisualStyleBackColor = False
        '
        'chk小規模多
        '
        Me.chk小規模多.AutoSize = True
        Me.chk小規模多.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk小規模多.Location = New System.Drawing.Point(3, 153)
        Me.chk小規模多.Name = "chk小規模多"
        Me.chk小規模多.Size = New System.Drawing.Size(80, 16)
        Me.chk小規模多.TabIndex = 616
        Me.chk小規模多.Text = "　小規模多"
        Me.chk小規模多.UseVisualStyleBackColor = False
        '
        'chk療養管理
        '
        Me.chk療養管理.AutoSize = True
        Me.chk療養管理.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk療養管理.Location = New System.Drawing.Point(88, 153)
        Me.chk療養管理.Name = "chk療養管理"
        Me.chk療養管理.Size = New System.Drawing.Size(80, 16)
        Me.chk療養管理.TabIndex = 613
        Me.chk療養管理.Text = "　療養管理"
        Me.chk療養管理.UseVisualStyleBackColor = False
        '
        'chk認知通所
        '
        Me.chk認知通所.AutoSize = True
        Me.chk認知通所.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk認知通所.Location = New System.Drawing.Point(3, 134)
        Me.chk認知通所.Name = "chk認知通所"
        Me.chk認知通所.Size = New System.Drawing.Size(80, 16)
        Me.chk認知通所.TabIndex = 614
        Me.chk認知通所.Text = "　認知通所"
        Me.chk認知通所.UseVisualStyleBackColor = False
        '
        'chk特定短期
        '
        Me.chk特定短期.AutoSize = True
        Me.chk特定短期.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk特定短期.Location = New System.Drawing.Point(88, 96)
        Me.chk特定短期.Name = "chk特定短期"
        Me.chk特定短期.Size = New System.Drawing.Size(80, 16)
        Me.chk特定短期.TabIndex = 662
        Me.chk特定短期.Text = "　特定短期"
        Me.chk特定短期.UseVisualStyleBackColor = False
        '
        'chk訪問入浴
        '
        Me.chk訪問入浴.AutoSize = True
        Me.chk訪問入浴.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.chk訪問入浴.Location = New System.Drawing.Point(3, 20)
        Me.chk訪問入浴.Name = "chk訪問入浴"
        Me.chk訪問入浴.Size = New System.Drawing.Size(80, 16)
        Me.chk訪問入浴.TabIndex = 603
        Me.chk訪問入浴.Text = "　訪問入浴"
        Me.chk訪問入浴.UseVisualStyleBackColor = False
        '
        'My折れ線グラフ1
        '
        Me.My折れ線グラフ1._MyBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My折れ線グラフ1._MyTotalColor = System.Drawing.Color.Empty
        Me.My折れ線グラフ1._Myメモリ幅 = 40
        Me.My折れ線グラフ1._My最大数値 = 10000
        Me.My折れ線グラフ1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.My折れ線グラフ1.Items = Nothing
        Me.My折れ線グラフ1.Location = New System.Drawing.Point(204, 175)
        Me.My折れ線グラフ1.Name = "My折れ線グラフ1"
        Me.My折れ線グラフ1.Size = New System.Drawing.Size(765, 221)
        Me.My折れ線グラフ1.TabIndex = 636
        '
        'btn自社実績推移
        '
        Me.btn自社実績推移._MyIs選択中ダブルクリック不可 = False
        Me.btn自社実績推移._MyIs選択状態 = False
        Me.btn自社実績推移._Myツールチップ = ""
        Me.btn自社実績推移._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn自社実績推移._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn自社実績推移._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn自社実績推移._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn自社実績推移._My文字列 = "自社実績推移"
        Me.btn自社実績推移._My文字列フォント = Nothing
        Me.btn自社実績推移._My文字表示位置 = FCLib.en.文字列表示位置.Middle_Center
        Me.btn自社実績推移._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn自社実績推移._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn自社実績推移._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn自社実績推移._My無効_表面色 = System.Drawing.Color.White
        Me.btn自社実績推移._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn自社実績推移._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn自社実績推移._My通常_文字色 = System.Drawing.Color.Black
        Me.btn自社実績推移._My通常_表面色 = System.Drawing.Color.White
        Me.btn自社実績推移._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn自社実績推移._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn自社実績推移._My選択中_文字色 = System.Drawing.Color.White
        Me.btn自社実績推移._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn自社実績推移.Location = New System.Drawing.Point(805, 101)
        Me.btn自社実績推移.Name = "btn自社実績推移"
        Me.btn自社実績推移.Size = New System.Drawing.Size(157, 29)
        Me.btn自社実績推移.TabIndex = 659
        '
        'btn事業者別推移
        '
        Me.btn事業者別推移._MyIs選択中ダブルクリック不可 = False
        Me.btn事業者別推移._MyIs選択状態 = True
        Me.btn事業者別推移._Myツールチップ = ""
        Me.btn事業者別推移._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn事業者別推移._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn事業者別推移._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn事業者別推移._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn事業者別推移._My文字列 = "事業者別推移"
        Me.btn事業者別推移._My文字列フォント = Nothing
        Me.btn事業者別推移._My文字表示位置 = FCLib.en.文字列表示位置.Middle_Center
        Me.btn事業者別推移._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn事業者別推移._My無効_左上枠色 = System.Drawing.Color.Gray
        Me.btn事業者別推移._My無効_文字色 = System.Drawing.Color.White
        Me.btn事業者別推移._My無効_表面色 = System.Drawing.Color.Silver
        Me.btn事業者別推移._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn事業者別推移._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn事業者別推移._My通常_文字色 = System.Drawing.Color.Black
        Me.btn事業者別推移._My通常_表面色 = System.Drawing.Color.White
        Me.btn事業者別推移._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn事業者別推移._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn事業者別推移._My選択中_文字色 = System.Drawing.Color.White
        Me.btn事業者別推移._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn事業者別推移.Enabled = False
        Me.btn事業者別推移.Location = New System.Drawing.Point(642, 101)
        Me.btn事業者別推移.Name = "btn事業者別推移"
        Me.btn事業者別推移.Size = New System.Drawing.Size(157, 29)
        Me.btn事業者別推移.TabIndex = 643
        '
        'btn利用者別推移
        '
        Me.btn利用者別推移._MyIs選択中ダブルクリック不可 = False
        Me.btn利用者別推移._MyIs選択状態 = False
        Me.btn利用者別推移._Myツールチップ = ""
        Me.btn利用者別推移._Myフォーカス_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn利用者別推移._Myフォーカス_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別推移._Myフォーカス_文字色 = System.Drawing.Color.Black
        Me.btn利用者別推移._Myフォーカス_表面色 = System.Drawing.Color.White
        Me.btn利用者別推移._My文字列 = "利用者別推移"
        Me.btn利用者別推移._My文字列フォント = Nothing
        Me.btn利用者別推移._My文字表示位置 = FCLib.en.文字列表示位置.Middle_Center
        Me.btn利用者別推移._My無効_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別推移._My無効_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別推移._My無効_文字色 = System.Drawing.Color.FromArgb(CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.btn利用者別推移._My無効_表面色 = System.Drawing.Color.White
        Me.btn利用者別推移._My通常_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.btn利用者別推移._My通常_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別推移._My通常_文字色 = System.Drawing.Color.Black
        Me.btn利用者別推移._My通常_表面色 = System.Drawing.Color.White
        Me.btn利用者別推移._My選択中_右下枠色 = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.btn利用者別推移._My選択中_左上枠色 = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btn利用者別推移._My選択中_文字色 = System.Drawing.Color.White
        Me.btn利用者別推移._My選択中_表面色 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn利用者別推移.Location = New System.Drawing.Point(477, 101)
        Me.btn利用者別推移.Name = "btn利用者別推移"
        Me.btn利用者別推移.Size = New System.Drawing.Size(157, 29)
        Me.btn利用者別推移.TabIndex = 642
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1._Button_X = 0
        Me.My一覧SelectList1._CheckBox_X = 0
        Me.My一覧SelectList1._Myチェックボックスを非表示にする = False
        Me.My一覧SelectList1._My行頭Index = -1
        Me.My一覧SelectList1.List = Nothing
        Me.My一覧SelectList1.ListIndex = -1
        Me.My一覧SelectList1.Location = New System.Drawing.Point(27, 398)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.Size = New System.Drawing.Size(957, 170)
        Me.My一覧SelectList1.TabIndex = 402
        '
        'f実績管理_事業者_折れ線グラフ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.baseサービス種類別プロパティ)
        Me.Controls.Add(Me.My折れ線グラフ1)
        Me.Controls.Add(Me.btn自社実績推移)
        Me.Controls.Add(Me.lbl名称_見出し)
        Me.Controls.Add(Me.panel色情報リスト背景色)
        Me.Controls.Add(Me.lbl名称ふりがな)
        Me.Controls.Add(Me.lbl名称)
        Me.Controls.Add(Me.pic氏名)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.panel色情報_グラフ線色)
        Me.Controls.Add(Me.btn事業者別推移)
        Me.Controls.Add(Me.btn利用者別推移)
        Me.Controls.Add(Me.Label84)
        Me.Controls.Add(Me.Label83)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.Label81)
        Me.Controls.Add(Me.Label80)
        Me.Controls.Add(Me.Label79)
        Me.Controls.Add(Me.Label78)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Label62)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.zBaseサービス種類)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_事業者_折れ線グラフ"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "fケア実績_利用者_事業者別_一覧"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.panel色情報_グラフ線色.ResumeLayout(False)
        Me.panel色情報_グラフ線色.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.panel色情報リスト背景色.ResumeLayout(False)
        Me.panel色情報リスト背景色.PerformLayout()
        CType(Me.pic氏名, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBaseサービス種類.ResumeLayout(False)
        Me.zBaseサービス種類.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents My一覧SelectList1 As My一覧SelectList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents My折れ線グラフ1 As FirstCareV5.My折れ線グラフ
    Friend WithEvents panel色情報_グラフ線色 As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents panel色_訪問介護_線色 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn利用者別推移 As FirstCareV5.MyButton
    Friend WithEvents btn事業者別推移 As FirstCareV5.MyButton
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lbl名称ふりがな As System.Windows.Forms.Label
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
    Friend WithEvents pic氏名 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents panel色情報リスト背景色 As System.Windows.Forms.Panel
    Friend WithEvents panel色_偶数行 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents panel色_奇数行 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents baseサービス種類別プロパティ As System.Windows.Forms.Panel
    Friend WithEvents lbl名称_見出し As System.Windows.Forms.Label
    Friend WithEvents btn自社実績推移 As FirstCareV5.MyButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents zBaseサービス種類 As System.Windows.Forms.Panel
    Friend WithEvents pnl小規模_短期利用 As System.Windows.Forms.Panel
    Friend WithEvents pnl看護小規模_短期利用 As System.Windows.Forms.Panel
    Friend WithEvents pnl複合型サービス As System.Windows.Forms.Panel
    Friend WithEvents pnl定期巡回随時訪問介護看護 As System.Windows.Forms.Panel
    Friend WithEvents pnl地域特定短期 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定短期 As System.Windows.Forms.Panel
    Friend WithEvents panel合計色 As System.Windows.Forms.Panel
    Friend WithEvents lbl合計色 As System.Windows.Forms.Label
    Friend WithEvents pnl訪問介護 As System.Windows.Forms.Panel
    Friend WithEvents pnl訪問入浴 As System.Windows.Forms.Panel
    Friend WithEvents pnl訪問看護 As System.Windows.Forms.Panel
    Friend WithEvents pnl通所介護 As System.Windows.Forms.Panel
    Friend WithEvents pnl訪問リハ As System.Windows.Forms.Panel
    Friend WithEvents pnl通所リハ As System.Windows.Forms.Panel
    Friend WithEvents pnl用具貸与 As System.Windows.Forms.Panel
    Friend WithEvents pnl短期生活 As System.Windows.Forms.Panel
    Friend WithEvents pnl小規模多 As System.Windows.Forms.Panel
    Friend WithEvents pnl短期老健 As System.Windows.Forms.Panel
    Friend WithEvents pnl夜間訪問 As System.Windows.Forms.Panel
    Friend WithEvents pnl短期医療 As System.Windows.Forms.Panel
    Friend WithEvents pnl認知通所 As System.Windows.Forms.Panel
    Friend WithEvents pnlGH短期 As System.Windows.Forms.Panel
    Friend WithEvents pnl療養管理 As System.Windows.Forms.Panel
    Friend WithEvents chk訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模_短期利用 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk看護小規模_短期利用 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk複合型サービス As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期生活 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期老健 As System.Windows.Forms.CheckBox
    Friend WithEvents chk定期巡回随時訪問介護看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期医療 As System.Windows.Forms.CheckBox
    Friend WithEvents chkGH短期 As System.Windows.Forms.CheckBox
    Friend WithEvents chk地域特定短期 As System.Windows.Forms.CheckBox
    Friend WithEvents chk夜間訪問 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模多 As System.Windows.Forms.CheckBox
    Friend WithEvents chk療養管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知通所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特定短期 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents pnl地域通所 As System.Windows.Forms.Panel
    Friend WithEvents chk地域通所 As System.Windows.Forms.CheckBox
    Friend WithEvents pnl短期医療院 As System.Windows.Forms.Panel
    Friend WithEvents chk短期医療院 As System.Windows.Forms.CheckBox
End Class
