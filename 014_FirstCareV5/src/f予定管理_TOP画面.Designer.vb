<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f予定管理_TOP画面
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn表示内容_機能説明 = New FirstCareV5.MyButton()
        Me.btn表示内容_設定現況 = New FirstCareV5.MyButton()
        Me.zBase機能説明 = New System.Windows.Forms.Panel()
        Me.zBase設定現況 = New System.Windows.Forms.Panel()
        Me.lbl見出し1 = New System.Windows.Forms.Label()
        Me.lbl見出し2 = New System.Windows.Forms.Label()
        Me.lbl見出し3 = New System.Windows.Forms.Label()
        Me.lbl見出し4 = New System.Windows.Forms.Label()
        Me.lbl見出し5 = New System.Windows.Forms.Label()
        Me.lbl見出し6 = New System.Windows.Forms.Label()
        Me.lbl見出し7 = New System.Windows.Forms.Label()
        Me.lbl見出し8 = New System.Windows.Forms.Label()
        Me.lbl見出し9 = New System.Windows.Forms.Label()
        Me.lbl見出し10 = New System.Windows.Forms.Label()
        Me.lbl見出し11 = New System.Windows.Forms.Label()
        Me.lbl見出し12 = New System.Windows.Forms.Label()
        Me.lbl見出し13 = New System.Windows.Forms.Label()
        Me.lbl見出し14 = New System.Windows.Forms.Label()
        Me.My円グラフ1 = New FirstCareV5.My円グラフ()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.grpケアマネ進捗状況 = New System.Windows.Forms.GroupBox()
        Me.lbl事業計 = New System.Windows.Forms.Label()
        Me.lbl人数暫定_事業 = New System.Windows.Forms.Label()
        Me.lbl人数暫定_要介護 = New System.Windows.Forms.Label()
        Me.lbl人数暫定_要支援 = New System.Windows.Forms.Label()
        Me.lbl人数未作成_事業 = New System.Windows.Forms.Label()
        Me.lbl人数未作成_要介護 = New System.Windows.Forms.Label()
        Me.lbl人数未作成_要支援 = New System.Windows.Forms.Label()
        Me.lbl人数確定_事業 = New System.Windows.Forms.Label()
        Me.lbl人数確定_要介護 = New System.Windows.Forms.Label()
        Me.lbl人数確定_要支援 = New System.Windows.Forms.Label()
        Me.lbl係数_全事業 = New System.Windows.Forms.Label()
        Me.lbl係数_全事業2 = New System.Windows.Forms.Label()
        Me.lbl係数_全要支援 = New System.Windows.Forms.Label()
        Me.lbl係数_全要支援2 = New System.Windows.Forms.Label()
        Me.lbl係数_暫定_事業 = New System.Windows.Forms.Label()
        Me.lbl係数_暫定_要介護 = New System.Windows.Forms.Label()
        Me.lbl係数_暫定_要支援 = New System.Windows.Forms.Label()
        Me.lbl全利用者数 = New System.Windows.Forms.Label()
        Me.lbl割合暫定_事業 = New System.Windows.Forms.Label()
        Me.lbl割合暫定_要介護 = New System.Windows.Forms.Label()
        Me.lbl割合暫定_要支援 = New System.Windows.Forms.Label()
        Me.lbl割合未作成_事業 = New System.Windows.Forms.Label()
        Me.lbl割合未作成_要介護 = New System.Windows.Forms.Label()
        Me.lbl割合未作成_要支援 = New System.Windows.Forms.Label()
        Me.lbl割合確定_事業 = New System.Windows.Forms.Label()
        Me.lbl割合確定_要介護 = New System.Windows.Forms.Label()
        Me.lbl割合確定_要支援 = New System.Windows.Forms.Label()
        Me.lbl申請中利用者コメント = New System.Windows.Forms.Label()
        Me.lbl表示対象年月 = New System.Windows.Forms.Label()
        Me.lbl要介護計 = New System.Windows.Forms.Label()
        Me.lbl要支援計 = New System.Windows.Forms.Label()
        Me.panel色暫定_事業 = New System.Windows.Forms.Panel()
        Me.panel色暫定_要介護 = New System.Windows.Forms.Panel()
        Me.panel色暫定_要支援 = New System.Windows.Forms.Panel()
        Me.panel色未作成_事業 = New System.Windows.Forms.Panel()
        Me.panel色未作成_要介護 = New System.Windows.Forms.Panel()
        Me.panel色未作成_要支援 = New System.Windows.Forms.Panel()
        Me.panel色確定_事業 = New System.Windows.Forms.Panel()
        Me.panel色確定_要介護 = New System.Windows.Forms.Panel()
        Me.panel色確定_要支援 = New System.Windows.Forms.Panel()
        Me.pic背景_機能説明 = New System.Windows.Forms.PictureBox()
        Me.zBase全体進捗率 = New System.Windows.Forms.Panel()
        Me.lblケアマネ_支援事業所名 = New System.Windows.Forms.Label()
        Me.lblゲージ = New System.Windows.Forms.Label()
        Me.lbl全体進捗率 = New System.Windows.Forms.Label()
        Me.lbl見出し_確定_暫定_未作成 = New System.Windows.Forms.Label()
        Me.pic棒グラフ_全体進捗率 = New System.Windows.Forms.PictureBox()
        Me.zBase棒グラフ = New System.Windows.Forms.Panel()
        Me.zサンプル_ケアマネ行 = New System.Windows.Forms.PictureBox()
        Me.zBase機能説明.SuspendLayout()
        Me.zBase設定現況.SuspendLayout()
        Me.grpケアマネ進捗状況.SuspendLayout()
        Me.zBase全体進捗率.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic棒グラフ_全体進捗率, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zサンプル_ケアマネ行, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn表示内容_機能説明
        '
        Me.btn表示内容_機能説明.Location = New System.Drawing.Point(8, 46)
        Me.btn表示内容_機能説明.Name = "btn表示内容_機能説明"
        Me.btn表示内容_機能説明.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_機能説明.Text = "表示内容_機能説明"
        Me.btn表示内容_機能説明._My文字列 = "機能説明"
        '
        'btn表示内容_設定現況
        '
        Me.btn表示内容_設定現況.Location = New System.Drawing.Point(166, 46)
        Me.btn表示内容_設定現況.Name = "btn表示内容_設定現況"
        Me.btn表示内容_設定現況.Size = New System.Drawing.Size(150, 28)
        Me.btn表示内容_設定現況.Text = "表示内容_設定現況"
        Me.btn表示内容_設定現況._My文字列 = "設定現況"
        '
        'zBase機能説明
        '
        Me.zBase機能説明.Controls.Add(Me.PictureBox1)
        Me.zBase機能説明.Controls.Add(Me.pic背景_機能説明)
        Me.zBase機能説明.Location = New System.Drawing.Point(324, 8)
        Me.zBase機能説明.Name = "zBase機能説明"
        Me.zBase機能説明.Size = New System.Drawing.Size(60, 28)
        '
        'zBase設定現況
        '
        Me.zBase設定現況.Controls.Add(Me.My円グラフ1)
        Me.zBase設定現況.Controls.Add(Me.cmb対象年月)
        Me.zBase設定現況.Controls.Add(Me.grpケアマネ進捗状況)
        Me.zBase設定現況.Controls.Add(Me.lbl事業計)
        Me.zBase設定現況.Controls.Add(Me.lbl人数暫定_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl人数暫定_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl人数暫定_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl人数未作成_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl人数未作成_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl人数未作成_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl人数確定_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl人数確定_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl人数確定_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_全事業)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_全事業2)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_全要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_全要支援2)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_暫定_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_暫定_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl係数_暫定_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl全利用者数)
        Me.zBase設定現況.Controls.Add(Me.lbl割合暫定_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl割合暫定_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl割合暫定_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl割合未作成_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl割合未作成_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl割合未作成_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl割合確定_事業)
        Me.zBase設定現況.Controls.Add(Me.lbl割合確定_要介護)
        Me.zBase設定現況.Controls.Add(Me.lbl割合確定_要支援)
        Me.zBase設定現況.Controls.Add(Me.lbl申請中利用者コメント)
        Me.zBase設定現況.Controls.Add(Me.lbl表示対象年月)
        Me.zBase設定現況.Controls.Add(Me.lbl要介護計)
        Me.zBase設定現況.Controls.Add(Me.lbl要支援計)
        Me.zBase設定現況.Controls.Add(Me.panel色暫定_事業)
        Me.zBase設定現況.Controls.Add(Me.panel色暫定_要介護)
        Me.zBase設定現況.Controls.Add(Me.panel色暫定_要支援)
        Me.zBase設定現況.Controls.Add(Me.panel色未作成_事業)
        Me.zBase設定現況.Controls.Add(Me.panel色未作成_要介護)
        Me.zBase設定現況.Controls.Add(Me.panel色未作成_要支援)
        Me.zBase設定現況.Controls.Add(Me.panel色確定_事業)
        Me.zBase設定現況.Controls.Add(Me.panel色確定_要介護)
        Me.zBase設定現況.Controls.Add(Me.panel色確定_要支援)
        Me.zBase設定現況.Controls.Add(Me.zBase全体進捗率)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し1)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し2)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し3)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し4)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し5)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し6)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し7)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し8)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し9)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し10)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し11)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し12)
        Me.zBase設定現況.Controls.Add(Me.lbl見出し13)
        Me.zBase全体進捗率.Controls.Add(Me.lbl見出し14)
        Me.zBase設定現況.Location = New System.Drawing.Point(8, 42)
        Me.zBase設定現況.Name = "zBase設定現況"
        Me.zBase設定現況.Size = New System.Drawing.Size(932, 870)
        Me.zBase設定現況.AutoScroll = True
        '
        'lbl見出し1
        '
        Me.lbl見出し1.Location = New System.Drawing.Point(8, 86)
        Me.lbl見出し1.Name = "lbl見出し1"
        Me.lbl見出し1.Size = New System.Drawing.Size(70, 20)
        Me.lbl見出し1.Text = "対象年月"
        Me.lbl見出し1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し2
        '
        Me.lbl見出し2.Location = New System.Drawing.Point(290, 112)
        Me.lbl見出し2.Name = "lbl見出し2"
        Me.lbl見出し2.Size = New System.Drawing.Size(128, 20)
        Me.lbl見出し2.Text = "要介護"
        Me.lbl見出し2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl見出し3
        '
        Me.lbl見出し3.Location = New System.Drawing.Point(430, 112)
        Me.lbl見出し3.Name = "lbl見出し3"
        Me.lbl見出し3.Size = New System.Drawing.Size(128, 20)
        Me.lbl見出し3.Text = "要支援"
        Me.lbl見出し3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl見出し4
        '
        Me.lbl見出し4.Location = New System.Drawing.Point(570, 112)
        Me.lbl見出し4.Name = "lbl見出し4"
        Me.lbl見出し4.Size = New System.Drawing.Size(128, 20)
        Me.lbl見出し4.Text = "事業対象者"
        Me.lbl見出し4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl見出し5
        '
        Me.lbl見出し5.Location = New System.Drawing.Point(200, 112)
        Me.lbl見出し5.Name = "lbl見出し5"
        Me.lbl見出し5.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し5.Text = "作成状況"
        Me.lbl見出し5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し6
        '
        Me.lbl見出し6.Location = New System.Drawing.Point(200, 136)
        Me.lbl見出し6.Name = "lbl見出し6"
        Me.lbl見出し6.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し6.Text = "確定"
        Me.lbl見出し6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し7
        '
        Me.lbl見出し7.Location = New System.Drawing.Point(200, 160)
        Me.lbl見出し7.Name = "lbl見出し7"
        Me.lbl見出し7.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し7.Text = "暫定"
        Me.lbl見出し7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し8
        '
        Me.lbl見出し8.Location = New System.Drawing.Point(200, 184)
        Me.lbl見出し8.Name = "lbl見出し8"
        Me.lbl見出し8.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し8.Text = "未作成"
        Me.lbl見出し8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し9
        '
        Me.lbl見出し9.Location = New System.Drawing.Point(200, 208)
        Me.lbl見出し9.Name = "lbl見出し9"
        Me.lbl見出し9.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し9.Text = "計"
        Me.lbl見出し9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し10
        '
        Me.lbl見出し10.Location = New System.Drawing.Point(200, 232)
        Me.lbl見出し10.Name = "lbl見出し10"
        Me.lbl見出し10.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し10.Text = "係数（全体）"
        Me.lbl見出し10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し11
        '
        Me.lbl見出し11.Location = New System.Drawing.Point(200, 256)
        Me.lbl見出し11.Name = "lbl見出し11"
        Me.lbl見出し11.Size = New System.Drawing.Size(80, 20)
        Me.lbl見出し11.Text = "係数（暫定）"
        Me.lbl見出し11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し12
        '
        Me.lbl見出し12.Location = New System.Drawing.Point(720, 136)
        Me.lbl見出し12.Name = "lbl見出し12"
        Me.lbl見出し12.Size = New System.Drawing.Size(90, 20)
        Me.lbl見出し12.Text = "全利用者数"
        Me.lbl見出し12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し13
        '
        Me.lbl見出し13.Location = New System.Drawing.Point(872, 136)
        Me.lbl見出し13.Name = "lbl見出し13"
        Me.lbl見出し13.Size = New System.Drawing.Size(24, 20)
        Me.lbl見出し13.Text = "名"
        Me.lbl見出し13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl見出し14
        '
        Me.lbl見出し14.Location = New System.Drawing.Point(8, 0)
        Me.lbl見出し14.Name = "lbl見出し14"
        Me.lbl見出し14.Size = New System.Drawing.Size(150, 20)
        Me.lbl見出し14.Text = "全体進捗率（％）"
        Me.lbl見出し14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'My円グラフ1
        '
        Me.My円グラフ1.Location = New System.Drawing.Point(8, 112)
        Me.My円グラフ1.Name = "My円グラフ1"
        Me.My円グラフ1.Size = New System.Drawing.Size(180, 180)
        '
        'PictureBox1
        '
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(80, 84)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'grpケアマネ進捗状況
        '
        Me.grpケアマネ進捗状況.Controls.Add(Me.lblケアマネ_支援事業所名)
        Me.grpケアマネ進捗状況.Controls.Add(Me.lblゲージ)
        Me.grpケアマネ進捗状況.Controls.Add(Me.lbl見出し_確定_暫定_未作成)
        Me.grpケアマネ進捗状況.Controls.Add(Me.zBase棒グラフ)
        Me.grpケアマネ進捗状況.Controls.Add(Me.zサンプル_ケアマネ行)
        Me.grpケアマネ進捗状況.Location = New System.Drawing.Point(8, 348)
        Me.grpケアマネ進捗状況.Name = "grpケアマネ進捗状況"
        Me.grpケアマネ進捗状況.Size = New System.Drawing.Size(916, 260)
        Me.grpケアマネ進捗状況.Text = "ケアマネ進捗状況"
        '
        'lbl事業計
        '
        Me.lbl事業計.Location = New System.Drawing.Point(590, 208)
        Me.lbl事業計.Name = "lbl事業計"
        Me.lbl事業計.Size = New System.Drawing.Size(50, 20)
        Me.lbl事業計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl事業計.Text = "事業計"
        '
        'lbl人数暫定_事業
        '
        Me.lbl人数暫定_事業.Location = New System.Drawing.Point(590, 160)
        Me.lbl人数暫定_事業.Name = "lbl人数暫定_事業"
        Me.lbl人数暫定_事業.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数暫定_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数暫定_事業.Text = "人数暫定_事業"
        '
        'lbl人数暫定_要介護
        '
        Me.lbl人数暫定_要介護.Location = New System.Drawing.Point(310, 160)
        Me.lbl人数暫定_要介護.Name = "lbl人数暫定_要介護"
        Me.lbl人数暫定_要介護.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数暫定_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数暫定_要介護.Text = "人数暫定_要介護"
        '
        'lbl人数暫定_要支援
        '
        Me.lbl人数暫定_要支援.Location = New System.Drawing.Point(450, 160)
        Me.lbl人数暫定_要支援.Name = "lbl人数暫定_要支援"
        Me.lbl人数暫定_要支援.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数暫定_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数暫定_要支援.Text = "人数暫定_要支援"
        '
        'lbl人数未作成_事業
        '
        Me.lbl人数未作成_事業.Location = New System.Drawing.Point(590, 184)
        Me.lbl人数未作成_事業.Name = "lbl人数未作成_事業"
        Me.lbl人数未作成_事業.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数未作成_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数未作成_事業.Text = "人数未作成_事業"
        '
        'lbl人数未作成_要介護
        '
        Me.lbl人数未作成_要介護.Location = New System.Drawing.Point(310, 184)
        Me.lbl人数未作成_要介護.Name = "lbl人数未作成_要介護"
        Me.lbl人数未作成_要介護.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数未作成_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数未作成_要介護.Text = "人数未作成_要介護"
        '
        'lbl人数未作成_要支援
        '
        Me.lbl人数未作成_要支援.Location = New System.Drawing.Point(450, 184)
        Me.lbl人数未作成_要支援.Name = "lbl人数未作成_要支援"
        Me.lbl人数未作成_要支援.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数未作成_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数未作成_要支援.Text = "人数未作成_要支援"
        '
        'lbl人数確定_事業
        '
        Me.lbl人数確定_事業.Location = New System.Drawing.Point(590, 136)
        Me.lbl人数確定_事業.Name = "lbl人数確定_事業"
        Me.lbl人数確定_事業.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数確定_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数確定_事業.Text = "人数確定_事業"
        '
        'lbl人数確定_要介護
        '
        Me.lbl人数確定_要介護.Location = New System.Drawing.Point(310, 136)
        Me.lbl人数確定_要介護.Name = "lbl人数確定_要介護"
        Me.lbl人数確定_要介護.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数確定_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数確定_要介護.Text = "人数確定_要介護"
        '
        'lbl人数確定_要支援
        '
        Me.lbl人数確定_要支援.Location = New System.Drawing.Point(450, 136)
        Me.lbl人数確定_要支援.Name = "lbl人数確定_要支援"
        Me.lbl人数確定_要支援.Size = New System.Drawing.Size(50, 20)
        Me.lbl人数確定_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl人数確定_要支援.Text = "人数確定_要支援"
        '
        'lbl係数_全事業
        '
        Me.lbl係数_全事業.Location = New System.Drawing.Point(642, 232)
        Me.lbl係数_全事業.Name = "lbl係数_全事業"
        Me.lbl係数_全事業.Size = New System.Drawing.Size(56, 20)
        Me.lbl係数_全事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_全事業.Text = "係数_全事業"
        '
        'lbl係数_全事業2
        '
        Me.lbl係数_全事業2.Location = New System.Drawing.Point(590, 256)
        Me.lbl係数_全事業2.Name = "lbl係数_全事業2"
        Me.lbl係数_全事業2.Size = New System.Drawing.Size(50, 20)
        Me.lbl係数_全事業2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_全事業2.Text = "係数_全事業2"
        '
        'lbl係数_全要支援
        '
        Me.lbl係数_全要支援.Location = New System.Drawing.Point(502, 232)
        Me.lbl係数_全要支援.Name = "lbl係数_全要支援"
        Me.lbl係数_全要支援.Size = New System.Drawing.Size(56, 20)
        Me.lbl係数_全要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_全要支援.Text = "係数_全要支援"
        '
        'lbl係数_全要支援2
        '
        Me.lbl係数_全要支援2.Location = New System.Drawing.Point(450, 256)
        Me.lbl係数_全要支援2.Name = "lbl係数_全要支援2"
        Me.lbl係数_全要支援2.Size = New System.Drawing.Size(50, 20)
        Me.lbl係数_全要支援2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_全要支援2.Text = "係数_全要支援2"
        '
        'lbl係数_暫定_事業
        '
        Me.lbl係数_暫定_事業.Location = New System.Drawing.Point(642, 256)
        Me.lbl係数_暫定_事業.Name = "lbl係数_暫定_事業"
        Me.lbl係数_暫定_事業.Size = New System.Drawing.Size(56, 20)
        Me.lbl係数_暫定_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_暫定_事業.Text = "係数_暫定_事業"
        '
        'lbl係数_暫定_要介護
        '
        Me.lbl係数_暫定_要介護.Location = New System.Drawing.Point(362, 256)
        Me.lbl係数_暫定_要介護.Name = "lbl係数_暫定_要介護"
        Me.lbl係数_暫定_要介護.Size = New System.Drawing.Size(56, 20)
        Me.lbl係数_暫定_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_暫定_要介護.Text = "係数_暫定_要介護"
        '
        'lbl係数_暫定_要支援
        '
        Me.lbl係数_暫定_要支援.Location = New System.Drawing.Point(502, 256)
        Me.lbl係数_暫定_要支援.Name = "lbl係数_暫定_要支援"
        Me.lbl係数_暫定_要支援.Size = New System.Drawing.Size(56, 20)
        Me.lbl係数_暫定_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl係数_暫定_要支援.Text = "係数_暫定_要支援"
        '
        'lbl全利用者数
        '
        Me.lbl全利用者数.Location = New System.Drawing.Point(810, 136)
        Me.lbl全利用者数.Name = "lbl全利用者数"
        Me.lbl全利用者数.Size = New System.Drawing.Size(60, 20)
        Me.lbl全利用者数.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl全利用者数.Text = "全利用者数"
        '
        'lbl割合暫定_事業
        '
        Me.lbl割合暫定_事業.Location = New System.Drawing.Point(642, 160)
        Me.lbl割合暫定_事業.Name = "lbl割合暫定_事業"
        Me.lbl割合暫定_事業.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合暫定_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合暫定_事業.Text = "割合暫定_事業"
        '
        'lbl割合暫定_要介護
        '
        Me.lbl割合暫定_要介護.Location = New System.Drawing.Point(362, 160)
        Me.lbl割合暫定_要介護.Name = "lbl割合暫定_要介護"
        Me.lbl割合暫定_要介護.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合暫定_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合暫定_要介護.Text = "割合暫定_要介護"
        '
        'lbl割合暫定_要支援
        '
        Me.lbl割合暫定_要支援.Location = New System.Drawing.Point(502, 160)
        Me.lbl割合暫定_要支援.Name = "lbl割合暫定_要支援"
        Me.lbl割合暫定_要支援.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合暫定_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合暫定_要支援.Text = "割合暫定_要支援"
        '
        'lbl割合未作成_事業
        '
        Me.lbl割合未作成_事業.Location = New System.Drawing.Point(642, 184)
        Me.lbl割合未作成_事業.Name = "lbl割合未作成_事業"
        Me.lbl割合未作成_事業.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合未作成_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合未作成_事業.Text = "割合未作成_事業"
        '
        'lbl割合未作成_要介護
        '
        Me.lbl割合未作成_要介護.Location = New System.Drawing.Point(362, 184)
        Me.lbl割合未作成_要介護.Name = "lbl割合未作成_要介護"
        Me.lbl割合未作成_要介護.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合未作成_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合未作成_要介護.Text = "割合未作成_要介護"
        '
        'lbl割合未作成_要支援
        '
        Me.lbl割合未作成_要支援.Location = New System.Drawing.Point(502, 184)
        Me.lbl割合未作成_要支援.Name = "lbl割合未作成_要支援"
        Me.lbl割合未作成_要支援.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合未作成_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合未作成_要支援.Text = "割合未作成_要支援"
        '
        'lbl割合確定_事業
        '
        Me.lbl割合確定_事業.Location = New System.Drawing.Point(642, 136)
        Me.lbl割合確定_事業.Name = "lbl割合確定_事業"
        Me.lbl割合確定_事業.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合確定_事業.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合確定_事業.Text = "割合確定_事業"
        '
        'lbl割合確定_要介護
        '
        Me.lbl割合確定_要介護.Location = New System.Drawing.Point(362, 136)
        Me.lbl割合確定_要介護.Name = "lbl割合確定_要介護"
        Me.lbl割合確定_要介護.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合確定_要介護.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合確定_要介護.Text = "割合確定_要介護"
        '
        'lbl割合確定_要支援
        '
        Me.lbl割合確定_要支援.Location = New System.Drawing.Point(502, 136)
        Me.lbl割合確定_要支援.Name = "lbl割合確定_要支援"
        Me.lbl割合確定_要支援.Size = New System.Drawing.Size(56, 20)
        Me.lbl割合確定_要支援.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl割合確定_要支援.Text = "割合確定_要支援"
        '
        'lbl申請中利用者コメント
        '
        Me.lbl申請中利用者コメント.Location = New System.Drawing.Point(720, 160)
        Me.lbl申請中利用者コメント.Name = "lbl申請中利用者コメント"
        Me.lbl申請中利用者コメント.Size = New System.Drawing.Size(290, 20)
        Me.lbl申請中利用者コメント.Text = "申請中利用者コメント"
        '
        'lbl表示対象年月
        '
        Me.lbl表示対象年月.Location = New System.Drawing.Point(290, 86)
        Me.lbl表示対象年月.Name = "lbl表示対象年月"
        Me.lbl表示対象年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示対象年月.Text = "表示対象年月"
        '
        'lbl要介護計
        '
        Me.lbl要介護計.Location = New System.Drawing.Point(310, 208)
        Me.lbl要介護計.Name = "lbl要介護計"
        Me.lbl要介護計.Size = New System.Drawing.Size(50, 20)
        Me.lbl要介護計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl要介護計.Text = "要介護計"
        '
        'lbl要支援計
        '
        Me.lbl要支援計.Location = New System.Drawing.Point(450, 208)
        Me.lbl要支援計.Name = "lbl要支援計"
        Me.lbl要支援計.Size = New System.Drawing.Size(50, 20)
        Me.lbl要支援計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl要支援計.Text = "要支援計"
        '
        'panel色暫定_事業
        '
        Me.panel色暫定_事業.Location = New System.Drawing.Point(570, 162)
        Me.panel色暫定_事業.Name = "panel色暫定_事業"
        Me.panel色暫定_事業.Size = New System.Drawing.Size(16, 16)
        Me.panel色暫定_事業.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色暫定_要介護
        '
        Me.panel色暫定_要介護.Location = New System.Drawing.Point(290, 162)
        Me.panel色暫定_要介護.Name = "panel色暫定_要介護"
        Me.panel色暫定_要介護.Size = New System.Drawing.Size(16, 16)
        Me.panel色暫定_要介護.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色暫定_要支援
        '
        Me.panel色暫定_要支援.Location = New System.Drawing.Point(430, 162)
        Me.panel色暫定_要支援.Name = "panel色暫定_要支援"
        Me.panel色暫定_要支援.Size = New System.Drawing.Size(16, 16)
        Me.panel色暫定_要支援.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色未作成_事業
        '
        Me.panel色未作成_事業.Location = New System.Drawing.Point(570, 186)
        Me.panel色未作成_事業.Name = "panel色未作成_事業"
        Me.panel色未作成_事業.Size = New System.Drawing.Size(16, 16)
        Me.panel色未作成_事業.BackColor = Color.FromArgb(128, 100, 162)
        '
        'panel色未作成_要介護
        '
        Me.panel色未作成_要介護.Location = New System.Drawing.Point(290, 186)
        Me.panel色未作成_要介護.Name = "panel色未作成_要介護"
        Me.panel色未作成_要介護.Size = New System.Drawing.Size(16, 16)
        Me.panel色未作成_要介護.BackColor = Color.FromArgb(75, 172, 198)
        '
        'panel色未作成_要支援
        '
        Me.panel色未作成_要支援.Location = New System.Drawing.Point(430, 186)
        Me.panel色未作成_要支援.Name = "panel色未作成_要支援"
        Me.panel色未作成_要支援.Size = New System.Drawing.Size(16, 16)
        Me.panel色未作成_要支援.BackColor = Color.FromArgb(247, 150, 70)
        '
        'panel色確定_事業
        '
        Me.panel色確定_事業.Location = New System.Drawing.Point(570, 138)
        Me.panel色確定_事業.Name = "panel色確定_事業"
        Me.panel色確定_事業.Size = New System.Drawing.Size(16, 16)
        Me.panel色確定_事業.BackColor = Color.FromArgb(44, 77, 117)
        '
        'panel色確定_要介護
        '
        Me.panel色確定_要介護.Location = New System.Drawing.Point(290, 138)
        Me.panel色確定_要介護.Name = "panel色確定_要介護"
        Me.panel色確定_要介護.Size = New System.Drawing.Size(16, 16)
        Me.panel色確定_要介護.BackColor = Color.FromArgb(119, 44, 42)
        '
        'panel色確定_要支援
        '
        Me.panel色確定_要支援.Location = New System.Drawing.Point(430, 138)
        Me.panel色確定_要支援.Name = "panel色確定_要支援"
        Me.panel色確定_要支援.Size = New System.Drawing.Size(16, 16)
        Me.panel色確定_要支援.BackColor = Color.FromArgb(95, 117, 48)
        '
        'pic背景_機能説明
        '
        Me.pic背景_機能説明.Name = "pic背景_機能説明"
        Me.pic背景_機能説明.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'zBase全体進捗率
        '
        Me.zBase全体進捗率.Controls.Add(Me.lbl全体進捗率)
        Me.zBase全体進捗率.Controls.Add(Me.pic棒グラフ_全体進捗率)
        Me.zBase全体進捗率.Location = New System.Drawing.Point(200, 284)
        Me.zBase全体進捗率.Name = "zBase全体進捗率"
        Me.zBase全体進捗率.Size = New System.Drawing.Size(574, 58)
        '
        'lblケアマネ_支援事業所名
        '
        Me.lblケアマネ_支援事業所名.Location = New System.Drawing.Point(8, 20)
        Me.lblケアマネ_支援事業所名.Name = "lblケアマネ_支援事業所名"
        Me.lblケアマネ_支援事業所名.Size = New System.Drawing.Size(150, 20)
        Me.lblケアマネ_支援事業所名.Text = "ケアマネ_支援事業所名"
        '
        'lblゲージ
        '
        Me.lblゲージ.Location = New System.Drawing.Point(166, 20)
        Me.lblゲージ.Name = "lblゲージ"
        Me.lblゲージ.Size = New System.Drawing.Size(400, 20)
        Me.lblゲージ.Text = "ゲージ"
        '
        'lbl全体進捗率
        '
        Me.lbl全体進捗率.Location = New System.Drawing.Point(8, 20)
        Me.lbl全体進捗率.Name = "lbl全体進捗率"
        Me.lbl全体進捗率.Size = New System.Drawing.Size(150, 20)
        Me.lbl全体進捗率.Text = "全体進捗率"
        '
        'lbl見出し_確定_暫定_未作成
        '
        Me.lbl見出し_確定_暫定_未作成.Location = New System.Drawing.Point(8, 46)
        Me.lbl見出し_確定_暫定_未作成.Name = "lbl見出し_確定_暫定_未作成"
        Me.lbl見出し_確定_暫定_未作成.Size = New System.Drawing.Size(150, 20)
        Me.lbl見出し_確定_暫定_未作成.Text = "見出し_確定_暫定_未作成"
        '
        'pic棒グラフ_全体進捗率
        '
        Me.pic棒グラフ_全体進捗率.Location = New System.Drawing.Point(166, 20)
        Me.pic棒グラフ_全体進捗率.Name = "pic棒グラフ_全体進捗率"
        Me.pic棒グラフ_全体進捗率.Size = New System.Drawing.Size(400, 30)
        '
        'zBase棒グラフ
        '
        Me.zBase棒グラフ.Location = New System.Drawing.Point(8, 72)
        Me.zBase棒グラフ.Name = "zBase棒グラフ"
        Me.zBase棒グラフ.Size = New System.Drawing.Size(900, 150)
        Me.zBase棒グラフ.AutoScroll = True
        '
        'zサンプル_ケアマネ行
        '
        Me.zサンプル_ケアマネ行.Location = New System.Drawing.Point(8, 228)
        Me.zサンプル_ケアマネ行.Name = "zサンプル_ケアマネ行"
        Me.zサンプル_ケアマネ行.Size = New System.Drawing.Size(895, 24)
        Me.zサンプル_ケアマネ行.Visible = False
        '
        'f予定管理_TOP画面
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.btn表示内容_機能説明)
        Me.Controls.Add(Me.btn表示内容_設定現況)
        Me.Controls.Add(Me.zBase機能説明)
        Me.Controls.Add(Me.zBase設定現況)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予定管理_TOP画面"
        Me.ShowInTaskbar = False
        Me.Text = "f予定管理_TOP画面"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic背景_機能説明, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic棒グラフ_全体進捗率, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zサンプル_ケアマネ行, System.ComponentModel.ISupportInitialize).EndInit()
        Me.zBase機能説明.ResumeLayout(False)
        Me.zBase設定現況.ResumeLayout(False)
        Me.grpケアマネ進捗状況.ResumeLayout(False)
        Me.zBase全体進捗率.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btn表示内容_機能説明 As FirstCareV5.MyButton
    Friend WithEvents btn表示内容_設定現況 As FirstCareV5.MyButton
    Friend WithEvents zBase機能説明 As System.Windows.Forms.Panel
    Friend WithEvents zBase設定現況 As System.Windows.Forms.Panel
    Friend WithEvents lbl見出し1 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し2 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し3 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し4 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し5 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し6 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し7 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し8 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し9 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し10 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し11 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し12 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し13 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し14 As System.Windows.Forms.Label
    Friend WithEvents My円グラフ1 As FirstCareV5.My円グラフ
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents grpケアマネ進捗状況 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl事業計 As System.Windows.Forms.Label
    Friend WithEvents lbl人数暫定_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl人数暫定_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl人数暫定_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl人数未作成_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl人数未作成_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl人数未作成_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl人数確定_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl人数確定_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl人数確定_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_全事業 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_全事業2 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_全要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_全要支援2 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_暫定_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_暫定_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl係数_暫定_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl全利用者数 As System.Windows.Forms.Label
    Friend WithEvents lbl割合暫定_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl割合暫定_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl割合暫定_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl割合未作成_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl割合未作成_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl割合未作成_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl割合確定_事業 As System.Windows.Forms.Label
    Friend WithEvents lbl割合確定_要介護 As System.Windows.Forms.Label
    Friend WithEvents lbl割合確定_要支援 As System.Windows.Forms.Label
    Friend WithEvents lbl申請中利用者コメント As System.Windows.Forms.Label
    Friend WithEvents lbl表示対象年月 As System.Windows.Forms.Label
    Friend WithEvents lbl要介護計 As System.Windows.Forms.Label
    Friend WithEvents lbl要支援計 As System.Windows.Forms.Label
    Friend WithEvents panel色暫定_事業 As System.Windows.Forms.Panel
    Friend WithEvents panel色暫定_要介護 As System.Windows.Forms.Panel
    Friend WithEvents panel色暫定_要支援 As System.Windows.Forms.Panel
    Friend WithEvents panel色未作成_事業 As System.Windows.Forms.Panel
    Friend WithEvents panel色未作成_要介護 As System.Windows.Forms.Panel
    Friend WithEvents panel色未作成_要支援 As System.Windows.Forms.Panel
    Friend WithEvents panel色確定_事業 As System.Windows.Forms.Panel
    Friend WithEvents panel色確定_要介護 As System.Windows.Forms.Panel
    Friend WithEvents panel色確定_要支援 As System.Windows.Forms.Panel
    Friend WithEvents pic背景_機能説明 As System.Windows.Forms.PictureBox
    Friend WithEvents zBase全体進捗率 As System.Windows.Forms.Panel
    Friend WithEvents lblケアマネ_支援事業所名 As System.Windows.Forms.Label
    Friend WithEvents lblゲージ As System.Windows.Forms.Label
    Friend WithEvents lbl全体進捗率 As System.Windows.Forms.Label
    Friend WithEvents lbl見出し_確定_暫定_未作成 As System.Windows.Forms.Label
    Friend WithEvents pic棒グラフ_全体進捗率 As System.Windows.Forms.PictureBox
    Friend WithEvents zBase棒グラフ As System.Windows.Forms.Panel
    Friend WithEvents zサンプル_ケアマネ行 As System.Windows.Forms.PictureBox
End Class
