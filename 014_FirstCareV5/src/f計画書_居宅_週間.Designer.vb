<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f計画書_居宅_週間
    Inherits System.Windows.Forms.Form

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
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btn週間から = New System.Windows.Forms.Button()
        Me.chkサービス事業所名を表示 = New System.Windows.Forms.CheckBox()
        Me.chkサービス提供時間を表示 = New System.Windows.Forms.CheckBox()
        Me.lbl週間スケジュール_件数 = New System.Windows.Forms.Label()
        Me.baseビュー = New System.Windows.Forms.Panel()
        Me.pic曜日_日付ゲージ = New System.Windows.Forms.PictureBox()
        Me.lbl曜日0 = New System.Windows.Forms.Label()
        Me.lbl曜日1 = New System.Windows.Forms.Label()
        Me.lbl曜日2 = New System.Windows.Forms.Label()
        Me.lbl曜日3 = New System.Windows.Forms.Label()
        Me.lbl曜日4 = New System.Windows.Forms.Label()
        Me.lbl曜日5 = New System.Windows.Forms.Label()
        Me.lbl曜日6 = New System.Windows.Forms.Label()
        Me.picゲージ_24時間 = New System.Windows.Forms.PictureBox()
        Me.My週間ビュー1 = New FirstCareV5.Myビュー_週間_スケジュール()
        Me.Panel週間スケジュール = New System.Windows.Forms.Panel()
        Me.lst種類別_週間スケジュール = New FirstCareV5.MyGradSelectList()
        Me.grp訪問系 = New System.Windows.Forms.GroupBox()
        Me.btn種類_11 = New FirstCareV5.MyButton()
        Me.btn種類_12 = New FirstCareV5.MyButton()
        Me.btn種類_13 = New FirstCareV5.MyButton()
        Me.btn種類_14 = New FirstCareV5.MyButton()
        Me.btn種類_31 = New FirstCareV5.MyButton()
        Me.btn種類_71 = New FirstCareV5.MyButton()
        Me.btn種類_76 = New FirstCareV5.MyButton()
        Me.grp通所系 = New System.Windows.Forms.GroupBox()
        Me.btn種類_15 = New FirstCareV5.MyButton()
        Me.btn種類_16 = New FirstCareV5.MyButton()
        Me.btn種類_72 = New FirstCareV5.MyButton()
        Me.btn種類_78 = New FirstCareV5.MyButton()
        Me.btn種類_73 = New FirstCareV5.MyButton()
        Me.btn種類_73_11 = New FirstCareV5.MyButton()
        Me.btn種類_73_15 = New FirstCareV5.MyButton()
        Me.btn種類_73_21 = New FirstCareV5.MyButton()
        Me.grpその他 = New System.Windows.Forms.GroupBox()
        Me.btn種類_77_13 = New FirstCareV5.MyButton()
        Me.btn種類_99 = New FirstCareV5.MyButton()
        Me.Label主な日常生活 = New System.Windows.Forms.Label()
        Me.base主な日常生活上の活動 = New System.Windows.Forms.Panel()
        Me.scrl主な日常生活上の活動 = New System.Windows.Forms.VScrollBar()
        Me.hist活動状況1 = New FirstCareV5.MyHistoryCombo()
        Me.Label週単位以外 = New System.Windows.Forms.Label()
        Me.txt居宅S計画3_週単位以外のサービス = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.TabIndex = 0
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'Label計画作成日
        '
        Me.Label計画作成日.Text = "計画作成日"
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Name = "Label計画作成日"
        Me.Label計画作成日.TabIndex = 1
        Me.Controls.Add(Me.Label計画作成日)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Size = New System.Drawing.Size(200, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.TabIndex = 2
        Me.Controls.Add(Me.cmb計画作成日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(835, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.TabIndex = 3
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(900, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.TabIndex = 4
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(835, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.TabIndex = 5
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(900, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.TabIndex = 6
        Me.Controls.Add(Me.btn印刷)
        '
        'btn週間から
        '
        Me.btn週間から.Text = "週間プランから"
        Me.btn週間から.Visible = False
        Me.btn週間から.Location = New System.Drawing.Point(700, 65)
        Me.btn週間から.Size = New System.Drawing.Size(60, 24)
        Me.btn週間から.Name = "btn週間から"
        Me.btn週間から.TabIndex = 7
        Me.Controls.Add(Me.btn週間から)
        '
        'chkサービス事業所名を表示
        '
        Me.chkサービス事業所名を表示.Text = "事業所名"
        Me.chkサービス事業所名を表示.Location = New System.Drawing.Point(520, 73)
        Me.chkサービス事業所名を表示.Size = New System.Drawing.Size(90, 18)
        Me.chkサービス事業所名を表示.Name = "chkサービス事業所名を表示"
        Me.chkサービス事業所名を表示.TabIndex = 8
        Me.Controls.Add(Me.chkサービス事業所名を表示)
        '
        'chkサービス提供時間を表示
        '
        Me.chkサービス提供時間を表示.Text = "提供時間"
        Me.chkサービス提供時間を表示.Location = New System.Drawing.Point(610, 73)
        Me.chkサービス提供時間を表示.Size = New System.Drawing.Size(90, 18)
        Me.chkサービス提供時間を表示.Name = "chkサービス提供時間を表示"
        Me.chkサービス提供時間を表示.TabIndex = 9
        Me.Controls.Add(Me.chkサービス提供時間を表示)
        '
        'lbl週間スケジュール_件数
        '
        Me.lbl週間スケジュール_件数.Text = ""
        Me.lbl週間スケジュール_件数.Location = New System.Drawing.Point(520, 108)
        Me.lbl週間スケジュール_件数.Size = New System.Drawing.Size(200, 18)
        Me.lbl週間スケジュール_件数.Name = "lbl週間スケジュール_件数"
        Me.lbl週間スケジュール_件数.TabIndex = 10
        Me.Controls.Add(Me.lbl週間スケジュール_件数)
        '
        'baseビュー
        '
        Me.baseビュー.Location = New System.Drawing.Point(10, 148)
        Me.baseビュー.Size = New System.Drawing.Size(700, 420)
        Me.baseビュー.Name = "baseビュー"
        Me.baseビュー.TabIndex = 11
        Me.Controls.Add(Me.baseビュー)
        '
        'pic曜日_日付ゲージ
        '
        Me.pic曜日_日付ゲージ.Location = New System.Drawing.Point(40, 0)
        Me.pic曜日_日付ゲージ.Size = New System.Drawing.Size(546, 20)
        Me.pic曜日_日付ゲージ.Name = "pic曜日_日付ゲージ"
        Me.pic曜日_日付ゲージ.TabIndex = 0
        Me.baseビュー.Controls.Add(Me.pic曜日_日付ゲージ)
        '
        'lbl曜日0
        '
        Me.lbl曜日0.Location = New System.Drawing.Point(0, 2)
        Me.lbl曜日0.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日0.Text = "月"
        Me.lbl曜日0.Name = "lbl曜日0"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日0)
        '
        'lbl曜日1
        '
        Me.lbl曜日1.Location = New System.Drawing.Point(78, 2)
        Me.lbl曜日1.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日1.Text = "火"
        Me.lbl曜日1.Name = "lbl曜日1"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日1)
        '
        'lbl曜日2
        '
        Me.lbl曜日2.Location = New System.Drawing.Point(156, 2)
        Me.lbl曜日2.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日2.Text = "水"
        Me.lbl曜日2.Name = "lbl曜日2"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日2)
        '
        'lbl曜日3
        '
        Me.lbl曜日3.Location = New System.Drawing.Point(234, 2)
        Me.lbl曜日3.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日3.Text = "木"
        Me.lbl曜日3.Name = "lbl曜日3"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日3)
        '
        'lbl曜日4
        '
        Me.lbl曜日4.Location = New System.Drawing.Point(312, 2)
        Me.lbl曜日4.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日4.Text = "金"
        Me.lbl曜日4.Name = "lbl曜日4"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日4)
        '
        'lbl曜日5
        '
        Me.lbl曜日5.Location = New System.Drawing.Point(390, 2)
        Me.lbl曜日5.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日5.Text = "土"
        Me.lbl曜日5.Name = "lbl曜日5"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日5)
        '
        'lbl曜日6
        '
        Me.lbl曜日6.Location = New System.Drawing.Point(468, 2)
        Me.lbl曜日6.Size = New System.Drawing.Size(78, 16)
        Me.lbl曜日6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl曜日6.Text = "日"
        Me.lbl曜日6.Name = "lbl曜日6"
        Me.pic曜日_日付ゲージ.Controls.Add(Me.lbl曜日6)
        '
        'picゲージ_24時間
        '
        Me.picゲージ_24時間.Location = New System.Drawing.Point(0, 20)
        Me.picゲージ_24時間.Size = New System.Drawing.Size(40, 400)
        Me.picゲージ_24時間.Name = "picゲージ_24時間"
        Me.picゲージ_24時間.TabIndex = 1
        Me.baseビュー.Controls.Add(Me.picゲージ_24時間)
        '
        'My週間ビュー1
        '
        Me.My週間ビュー1.Location = New System.Drawing.Point(40, 20)
        Me.My週間ビュー1.Size = New System.Drawing.Size(546, 400)
        Me.My週間ビュー1.Name = "My週間ビュー1"
        Me.My週間ビュー1.TabIndex = 2
        Me.baseビュー.Controls.Add(Me.My週間ビュー1)
        '
        'Panel週間スケジュール
        '
        Me.Panel週間スケジュール.Location = New System.Drawing.Point(720, 148)
        Me.Panel週間スケジュール.Size = New System.Drawing.Size(250, 327)
        Me.Panel週間スケジュール.Name = "Panel週間スケジュール"
        Me.Panel週間スケジュール.TabIndex = 12
        Me.Controls.Add(Me.Panel週間スケジュール)
        '
        'lst種類別_週間スケジュール
        '
        Me.lst種類別_週間スケジュール.Location = New System.Drawing.Point(0, 0)
        Me.lst種類別_週間スケジュール.Size = New System.Drawing.Size(250, 306)
        Me.lst種類別_週間スケジュール.Name = "lst種類別_週間スケジュール"
        Me.lst種類別_週間スケジュール.TabIndex = 0
        Me.Panel週間スケジュール.Controls.Add(Me.lst種類別_週間スケジュール)
        '
        'grp訪問系
        '
        Me.grp訪問系.Text = "訪問系"
        Me.grp訪問系.Location = New System.Drawing.Point(720, 478)
        Me.grp訪問系.Size = New System.Drawing.Size(250, 90)
        Me.grp訪問系.Name = "grp訪問系"
        Me.grp訪問系.TabIndex = 13
        Me.Controls.Add(Me.grp訪問系)
        '
        'btn種類_11
        '
        Me.btn種類_11._My文字列 = "訪問介護"
        Me.btn種類_11.Location = New System.Drawing.Point(5, 15)
        Me.btn種類_11.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_11.Name = "btn種類_11"
        Me.btn種類_11.TabIndex = 0
        Me.grp訪問系.Controls.Add(Me.btn種類_11)
        '
        'btn種類_12
        '
        Me.btn種類_12._My文字列 = "訪問入浴"
        Me.btn種類_12.Location = New System.Drawing.Point(85, 15)
        Me.btn種類_12.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_12.Name = "btn種類_12"
        Me.btn種類_12.TabIndex = 1
        Me.grp訪問系.Controls.Add(Me.btn種類_12)
        '
        'btn種類_13
        '
        Me.btn種類_13._My文字列 = "訪問看護"
        Me.btn種類_13.Location = New System.Drawing.Point(165, 15)
        Me.btn種類_13.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_13.Name = "btn種類_13"
        Me.btn種類_13.TabIndex = 2
        Me.grp訪問系.Controls.Add(Me.btn種類_13)
        '
        'btn種類_14
        '
        Me.btn種類_14._My文字列 = "訪問リハ"
        Me.btn種類_14.Location = New System.Drawing.Point(5, 40)
        Me.btn種類_14.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_14.Name = "btn種類_14"
        Me.btn種類_14.TabIndex = 3
        Me.grp訪問系.Controls.Add(Me.btn種類_14)
        '
        'btn種類_31
        '
        Me.btn種類_31._My文字列 = "居宅療養"
        Me.btn種類_31.Location = New System.Drawing.Point(85, 40)
        Me.btn種類_31.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_31.Name = "btn種類_31"
        Me.btn種類_31.TabIndex = 4
        Me.grp訪問系.Controls.Add(Me.btn種類_31)
        '
        'btn種類_71
        '
        Me.btn種類_71._My文字列 = "夜間訪問"
        Me.btn種類_71.Location = New System.Drawing.Point(165, 40)
        Me.btn種類_71.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_71.Name = "btn種類_71"
        Me.btn種類_71.TabIndex = 5
        Me.grp訪問系.Controls.Add(Me.btn種類_71)
        '
        'btn種類_76
        '
        Me.btn種類_76._My文字列 = "定期巡回"
        Me.btn種類_76.Location = New System.Drawing.Point(5, 65)
        Me.btn種類_76.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_76.Name = "btn種類_76"
        Me.btn種類_76.TabIndex = 6
        Me.grp訪問系.Controls.Add(Me.btn種類_76)
        '
        'grp通所系
        '
        Me.grp通所系.Text = "通所系"
        Me.grp通所系.Location = New System.Drawing.Point(720, 573)
        Me.grp通所系.Size = New System.Drawing.Size(250, 90)
        Me.grp通所系.Name = "grp通所系"
        Me.grp通所系.TabIndex = 14
        Me.Controls.Add(Me.grp通所系)
        '
        'btn種類_15
        '
        Me.btn種類_15._My文字列 = "通所介護"
        Me.btn種類_15.Location = New System.Drawing.Point(5, 15)
        Me.btn種類_15.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_15.Name = "btn種類_15"
        Me.btn種類_15.TabIndex = 0
        Me.grp通所系.Controls.Add(Me.btn種類_15)
        '
        'btn種類_16
        '
        Me.btn種類_16._My文字列 = "通所リハ"
        Me.btn種類_16.Location = New System.Drawing.Point(85, 15)
        Me.btn種類_16.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_16.Name = "btn種類_16"
        Me.btn種類_16.TabIndex = 1
        Me.grp通所系.Controls.Add(Me.btn種類_16)
        '
        'btn種類_72
        '
        Me.btn種類_72._My文字列 = "認知通所"
        Me.btn種類_72.Location = New System.Drawing.Point(165, 15)
        Me.btn種類_72.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_72.Name = "btn種類_72"
        Me.btn種類_72.TabIndex = 2
        Me.grp通所系.Controls.Add(Me.btn種類_72)
        '
        'btn種類_78
        '
        Me.btn種類_78._My文字列 = "地域通所"
        Me.btn種類_78.Location = New System.Drawing.Point(5, 40)
        Me.btn種類_78.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_78.Name = "btn種類_78"
        Me.btn種類_78.TabIndex = 3
        Me.grp通所系.Controls.Add(Me.btn種類_78)
        '
        'btn種類_73
        '
        Me.btn種類_73._My文字列 = "小規模多機能"
        Me.btn種類_73.Location = New System.Drawing.Point(85, 40)
        Me.btn種類_73.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_73.Name = "btn種類_73"
        Me.btn種類_73.TabIndex = 4
        Me.grp通所系.Controls.Add(Me.btn種類_73)
        '
        'btn種類_73_11
        '
        Me.btn種類_73_11._My文字列 = "小多機(訪問)"
        Me.btn種類_73_11.Location = New System.Drawing.Point(5, 65)
        Me.btn種類_73_11.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_73_11.Name = "btn種類_73_11"
        Me.btn種類_73_11.TabIndex = 5
        Me.grp通所系.Controls.Add(Me.btn種類_73_11)
        '
        'btn種類_73_15
        '
        Me.btn種類_73_15._My文字列 = "小多機(通い)"
        Me.btn種類_73_15.Location = New System.Drawing.Point(85, 65)
        Me.btn種類_73_15.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_73_15.Name = "btn種類_73_15"
        Me.btn種類_73_15.TabIndex = 6
        Me.grp通所系.Controls.Add(Me.btn種類_73_15)
        '
        'btn種類_73_21
        '
        Me.btn種類_73_21._My文字列 = "小多機(宿泊)"
        Me.btn種類_73_21.Location = New System.Drawing.Point(165, 65)
        Me.btn種類_73_21.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_73_21.Name = "btn種類_73_21"
        Me.btn種類_73_21.TabIndex = 7
        Me.grp通所系.Controls.Add(Me.btn種類_73_21)
        '
        'grpその他
        '
        Me.grpその他.Text = "その他"
        Me.grpその他.Location = New System.Drawing.Point(720, 668)
        Me.grpその他.Size = New System.Drawing.Size(250, 45)
        Me.grpその他.Name = "grpその他"
        Me.grpその他.TabIndex = 15
        Me.Controls.Add(Me.grpその他)
        '
        'btn種類_77_13
        '
        Me.btn種類_77_13._My文字列 = "看多機(訪看)"
        Me.btn種類_77_13.Location = New System.Drawing.Point(5, 15)
        Me.btn種類_77_13.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_77_13.Name = "btn種類_77_13"
        Me.btn種類_77_13.TabIndex = 0
        Me.grpその他.Controls.Add(Me.btn種類_77_13)
        '
        'btn種類_99
        '
        Me.btn種類_99._My文字列 = "その他"
        Me.btn種類_99.Location = New System.Drawing.Point(85, 15)
        Me.btn種類_99.Size = New System.Drawing.Size(78, 22)
        Me.btn種類_99.Name = "btn種類_99"
        Me.btn種類_99.TabIndex = 1
        Me.grpその他.Controls.Add(Me.btn種類_99)
        '
        'Label主な日常生活
        '
        Me.Label主な日常生活.Text = "主な日常生活上の活動"
        Me.Label主な日常生活.Location = New System.Drawing.Point(10, 573)
        Me.Label主な日常生活.Size = New System.Drawing.Size(300, 18)
        Me.Label主な日常生活.Name = "Label主な日常生活"
        Me.Label主な日常生活.TabIndex = 16
        Me.Controls.Add(Me.Label主な日常生活)
        '
        'base主な日常生活上の活動
        '
        Me.base主な日常生活上の活動.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.base主な日常生活上の活動.Location = New System.Drawing.Point(10, 593)
        Me.base主な日常生活上の活動.Size = New System.Drawing.Size(330, 120)
        Me.base主な日常生活上の活動.Name = "base主な日常生活上の活動"
        Me.base主な日常生活上の活動.TabIndex = 17
        Me.Controls.Add(Me.base主な日常生活上の活動)
        '
        'scrl主な日常生活上の活動
        '
        Me.scrl主な日常生活上の活動.Location = New System.Drawing.Point(342, 593)
        Me.scrl主な日常生活上の活動.Size = New System.Drawing.Size(17, 120)
        Me.scrl主な日常生活上の活動.Name = "scrl主な日常生活上の活動"
        Me.scrl主な日常生活上の活動.TabIndex = 18
        Me.Controls.Add(Me.scrl主な日常生活上の活動)
        '
        'hist活動状況1
        '
        Me.hist活動状況1.Location = New System.Drawing.Point(0, 0)
        Me.hist活動状況1.Size = New System.Drawing.Size(300, 22)
        Me.hist活動状況1.Name = "hist活動状況1"
        Me.hist活動状況1.TabIndex = 0
        Me.base主な日常生活上の活動.Controls.Add(Me.hist活動状況1)
        '
        'Label週単位以外
        '
        Me.Label週単位以外.Text = "週単位以外のサービス"
        Me.Label週単位以外.Location = New System.Drawing.Point(370, 573)
        Me.Label週単位以外.Size = New System.Drawing.Size(300, 18)
        Me.Label週単位以外.Name = "Label週単位以外"
        Me.Label週単位以外.TabIndex = 19
        Me.Controls.Add(Me.Label週単位以外)
        '
        'txt居宅S計画3_週単位以外のサービス
        '
        Me.txt居宅S計画3_週単位以外のサービス.Multiline = True
        Me.txt居宅S計画3_週単位以外のサービス.Tag = "週単位以外のサービス,varchar"
        Me.txt居宅S計画3_週単位以外のサービス.Location = New System.Drawing.Point(370, 593)
        Me.txt居宅S計画3_週単位以外のサービス.Size = New System.Drawing.Size(340, 120)
        Me.txt居宅S計画3_週単位以外のサービス.Name = "txt居宅S計画3_週単位以外のサービス"
        Me.txt居宅S計画3_週単位以外のサービス.TabIndex = 20
        Me.Controls.Add(Me.txt居宅S計画3_週単位以外のサービス)
        '
        'f計画書_居宅_週間
        '
        Me.ClientSize = New System.Drawing.Size(980, 705)
        Me.AutoScroll = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "週間サービス計画表"
        Me.Name = "f計画書_居宅_週間"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btn週間から As System.Windows.Forms.Button
    Friend WithEvents chkサービス事業所名を表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス提供時間を表示 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl週間スケジュール_件数 As System.Windows.Forms.Label
    Friend WithEvents baseビュー As System.Windows.Forms.Panel
    Friend WithEvents pic曜日_日付ゲージ As System.Windows.Forms.PictureBox
    Friend WithEvents lbl曜日0 As System.Windows.Forms.Label
    Friend WithEvents lbl曜日1 As System.Windows.Forms.Label
    Friend WithEvents lbl曜日2 As System.Windows.Forms.Label
    Friend WithEvents lbl曜日3 As System.Windows.Forms.Label
    Friend WithEvents lbl曜日4 As System.Windows.Forms.Label
    Friend WithEvents lbl曜日5 As System.Windows.Forms.Label
    Friend WithEvents lbl曜日6 As System.Windows.Forms.Label
    Friend WithEvents picゲージ_24時間 As System.Windows.Forms.PictureBox
    Friend WithEvents My週間ビュー1 As FirstCareV5.Myビュー_週間_スケジュール
    Friend WithEvents Panel週間スケジュール As System.Windows.Forms.Panel
    Friend WithEvents lst種類別_週間スケジュール As FirstCareV5.MyGradSelectList
    Friend WithEvents grp訪問系 As System.Windows.Forms.GroupBox
    Friend WithEvents btn種類_11 As FirstCareV5.MyButton
    Friend WithEvents btn種類_12 As FirstCareV5.MyButton
    Friend WithEvents btn種類_13 As FirstCareV5.MyButton
    Friend WithEvents btn種類_14 As FirstCareV5.MyButton
    Friend WithEvents btn種類_31 As FirstCareV5.MyButton
    Friend WithEvents btn種類_71 As FirstCareV5.MyButton
    Friend WithEvents btn種類_76 As FirstCareV5.MyButton
    Friend WithEvents grp通所系 As System.Windows.Forms.GroupBox
    Friend WithEvents btn種類_15 As FirstCareV5.MyButton
    Friend WithEvents btn種類_16 As FirstCareV5.MyButton
    Friend WithEvents btn種類_72 As FirstCareV5.MyButton
    Friend WithEvents btn種類_78 As FirstCareV5.MyButton
    Friend WithEvents btn種類_73 As FirstCareV5.MyButton
    Friend WithEvents btn種類_73_11 As FirstCareV5.MyButton
    Friend WithEvents btn種類_73_15 As FirstCareV5.MyButton
    Friend WithEvents btn種類_73_21 As FirstCareV5.MyButton
    Friend WithEvents grpその他 As System.Windows.Forms.GroupBox
    Friend WithEvents btn種類_77_13 As FirstCareV5.MyButton
    Friend WithEvents btn種類_99 As FirstCareV5.MyButton
    Friend WithEvents Label主な日常生活 As System.Windows.Forms.Label
    Friend WithEvents base主な日常生活上の活動 As System.Windows.Forms.Panel
    Friend WithEvents scrl主な日常生活上の活動 As System.Windows.Forms.VScrollBar
    Friend WithEvents hist活動状況1 As FirstCareV5.MyHistoryCombo
    Friend WithEvents Label週単位以外 As System.Windows.Forms.Label
    Friend WithEvents txt居宅S計画3_週単位以外のサービス As System.Windows.Forms.TextBox
End Class
