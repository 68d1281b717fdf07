<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f実績管理_自社提供_折れ線グラフ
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
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.Label105 = New System.Windows.Forms.Label()
        Me.Label106 = New System.Windows.Forms.Label()
        Me.Label107 = New System.Windows.Forms.Label()
        Me.Label108 = New System.Windows.Forms.Label()
        Me.Label109 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label110 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.My一覧SelectList1 = New FirstCareV5.My一覧SelectList()
        Me.My折れ線グラフ1 = New FirstCareV5.My折れ線グラフ()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel73 = New System.Windows.Forms.Panel()
        Me.Panel74 = New System.Windows.Forms.Panel()
        Me.Panel75 = New System.Windows.Forms.Panel()
        Me.Panel76 = New System.Windows.Forms.Panel()
        Me.Panel77 = New System.Windows.Forms.Panel()
        Me.Panel78 = New System.Windows.Forms.Panel()
        Me.Panel96 = New System.Windows.Forms.Panel()
        Me.Panel97 = New System.Windows.Forms.Panel()
        Me.Panel98 = New System.Windows.Forms.Panel()
        Me.baseサービス種類別プロパティ = New System.Windows.Forms.Panel()
        Me.btn事業者別推移 = New FirstCareV5.MyButton()
        Me.btn利用者別推移 = New FirstCareV5.MyButton()
        Me.btn自社実績推移 = New FirstCareV5.MyButton()
        Me.cmb対象年月 = New System.Windows.Forms.ComboBox()
        Me.lbl名称 = New System.Windows.Forms.Label()
        Me.lbl名称ふりがな = New System.Windows.Forms.Label()
        Me.panel合計色 = New System.Windows.Forms.Panel()
        Me.panel色_偶数行 = New System.Windows.Forms.Panel()
        Me.panel色_奇数行 = New System.Windows.Forms.Panel()
        Me.panel色_訪問介護_線色 = New System.Windows.Forms.Panel()
        Me.panel色情報_グラフ線色 = New System.Windows.Forms.Panel()
        Me.panel色情報リスト背景色 = New System.Windows.Forms.Panel()
        Me.chk地域通所 = New System.Windows.Forms.CheckBox()
        Me.chk夜間訪問 = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回随時訪問介護看護 = New System.Windows.Forms.CheckBox()
        Me.chk用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk療養管理 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハ = New System.Windows.Forms.CheckBox()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk認知通所 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハ = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.pnl地域通所 = New System.Windows.Forms.Panel()
        Me.pnl定期巡回随時訪問介護看護 = New System.Windows.Forms.Panel()
        Me.baseサービス種類別プロパティ.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Text = "Label10"
        '
        'Label100
        '
        Me.Label100.Location = New System.Drawing.Point(166, 8)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(150, 20)
        Me.Label100.Text = "Label100"
        '
        'Label101
        '
        Me.Label101.Location = New System.Drawing.Point(324, 8)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(150, 20)
        Me.Label101.Text = "Label101"
        '
        'Label102
        '
        Me.Label102.Location = New System.Drawing.Point(482, 8)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(150, 20)
        Me.Label102.Text = "Label102"
        '
        'Label103
        '
        Me.Label103.Location = New System.Drawing.Point(640, 8)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(150, 20)
        Me.Label103.Text = "Label103"
        '
        'Label104
        '
        Me.Label104.Location = New System.Drawing.Point(798, 8)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(150, 20)
        Me.Label104.Text = "Label104"
        '
        'Label105
        '
        Me.Label105.Location = New System.Drawing.Point(8, 34)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(150, 20)
        Me.Label105.Text = "Label105"
        '
        'Label106
        '
        Me.Label106.Location = New System.Drawing.Point(166, 34)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(150, 20)
        Me.Label106.Text = "Label106"
        '
        'Label107
        '
        Me.Label107.Location = New System.Drawing.Point(324, 34)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(150, 20)
        Me.Label107.Text = "Label107"
        '
        'Label108
        '
        Me.Label108.Location = New System.Drawing.Point(482, 34)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(150, 20)
        Me.Label108.Text = "Label108"
        '
        'Label109
        '
        Me.Label109.Location = New System.Drawing.Point(640, 34)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(150, 20)
        Me.Label109.Text = "Label109"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(798, 34)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Text = "Label11"
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(8, 60)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(150, 20)
        Me.Label110.Text = "Label110"
        '
        'Label111
        '
        Me.Label111.Location = New System.Drawing.Point(166, 60)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(150, 20)
        Me.Label111.Text = "Label111"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(324, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(150, 20)
        Me.Label12.Text = "Label12"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(482, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 20)
        Me.Label13.Text = "Label13"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(640, 60)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 20)
        Me.Label14.Text = "Label14"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(798, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.Text = "Label15"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(8, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.Text = "Label16"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(166, 86)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Text = "Label2"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(324, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 20)
        Me.Label5.Text = "Label5"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(482, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Text = "Label6"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(640, 86)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Text = "Label7"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(798, 86)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Text = "Label8"
        '
        'Label86
        '
        Me.Label86.Location = New System.Drawing.Point(8, 112)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(150, 20)
        Me.Label86.Text = "Label86"
        '
        'Label87
        '
        Me.Label87.Location = New System.Drawing.Point(166, 112)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(150, 20)
        Me.Label87.Text = "Label87"
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(324, 112)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(150, 20)
        Me.Label88.Text = "Label88"
        '
        'Label89
        '
        Me.Label89.Location = New System.Drawing.Point(482, 112)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(150, 20)
        Me.Label89.Text = "Label89"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(640, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Text = "Label9"
        '
        'Label90
        '
        Me.Label90.Location = New System.Drawing.Point(798, 112)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(150, 20)
        Me.Label90.Text = "Label90"
        '
        'Label91
        '
        Me.Label91.Location = New System.Drawing.Point(8, 138)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(150, 20)
        Me.Label91.Text = "Label91"
        '
        'Label92
        '
        Me.Label92.Location = New System.Drawing.Point(166, 138)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(150, 20)
        Me.Label92.Text = "Label92"
        '
        'Label93
        '
        Me.Label93.Location = New System.Drawing.Point(324, 138)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(150, 20)
        Me.Label93.Text = "Label93"
        '
        'Label94
        '
        Me.Label94.Location = New System.Drawing.Point(482, 138)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(150, 20)
        Me.Label94.Text = "Label94"
        '
        'Label95
        '
        Me.Label95.Location = New System.Drawing.Point(640, 138)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(150, 20)
        Me.Label95.Text = "Label95"
        '
        'Label96
        '
        Me.Label96.Location = New System.Drawing.Point(798, 138)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(150, 20)
        Me.Label96.Text = "Label96"
        '
        'Label99
        '
        Me.Label99.Location = New System.Drawing.Point(8, 164)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(150, 20)
        Me.Label99.Text = "Label99"
        '
        'My一覧SelectList1
        '
        Me.My一覧SelectList1.Location = New System.Drawing.Point(166, 164)
        Me.My一覧SelectList1.Name = "My一覧SelectList1"
        Me.My一覧SelectList1.Size = New System.Drawing.Size(600, 250)
        '
        'My折れ線グラフ1
        '
        Me.My折れ線グラフ1.Location = New System.Drawing.Point(8, 420)
        Me.My折れ線グラフ1.Name = "My折れ線グラフ1"
        Me.My折れ線グラフ1.Size = New System.Drawing.Size(600, 300)
        '
        'Panel10
        '
        Me.Panel10.Location = New System.Drawing.Point(616, 420)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(60, 20)
        '
        'Panel73
        '
        Me.Panel73.Location = New System.Drawing.Point(684, 420)
        Me.Panel73.Name = "Panel73"
        Me.Panel73.Size = New System.Drawing.Size(60, 20)
        '
        'Panel74
        '
        Me.Panel74.Location = New System.Drawing.Point(752, 420)
        Me.Panel74.Name = "Panel74"
        Me.Panel74.Size = New System.Drawing.Size(60, 20)
        '
        'Panel75
        '
        Me.Panel75.Location = New System.Drawing.Point(820, 420)
        Me.Panel75.Name = "Panel75"
        Me.Panel75.Size = New System.Drawing.Size(60, 20)
        '
        'Panel76
        '
        Me.Panel76.Location = New System.Drawing.Point(888, 420)
        Me.Panel76.Name = "Panel76"
        Me.Panel76.Size = New System.Drawing.Size(60, 20)
        '
        'Panel77
        '
        Me.Panel77.Location = New System.Drawing.Point(956, 420)
        Me.Panel77.Name = "Panel77"
        Me.Panel77.Size = New System.Drawing.Size(60, 20)
        '
        'Panel78
        '
        Me.Panel78.Location = New System.Drawing.Point(8, 726)
        Me.Panel78.Name = "Panel78"
        Me.Panel78.Size = New System.Drawing.Size(60, 20)
        '
        'Panel96
        '
        Me.Panel96.Location = New System.Drawing.Point(76, 726)
        Me.Panel96.Name = "Panel96"
        Me.Panel96.Size = New System.Drawing.Size(60, 20)
        '
        'Panel97
        '
        Me.Panel97.Location = New System.Drawing.Point(144, 726)
        Me.Panel97.Name = "Panel97"
        Me.Panel97.Size = New System.Drawing.Size(60, 20)
        '
        'Panel98
        '
        Me.Panel98.Location = New System.Drawing.Point(212, 726)
        Me.Panel98.Name = "Panel98"
        Me.Panel98.Size = New System.Drawing.Size(60, 20)
        '
        'baseサービス種類別プロパティ
        '
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk地域通所)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk夜間訪問)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk定期巡回随時訪問介護看護)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk用具貸与)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk療養管理)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk訪問リハ)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk訪問介護)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk訪問入浴)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk訪問看護)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk認知通所)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk通所リハ)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.chk通所介護)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.pnl地域通所)
        Me.baseサービス種類別プロパティ.Controls.Add(Me.pnl定期巡回随時訪問介護看護)
        Me.baseサービス種類別プロパティ.Location = New System.Drawing.Point(280, 726)
        Me.baseサービス種類別プロパティ.Name = "baseサービス種類別プロパティ"
        Me.baseサービス種類別プロパティ.Size = New System.Drawing.Size(560, 190)
        '
        'btn事業者別推移
        '
        Me.btn事業者別推移.Location = New System.Drawing.Point(848, 726)
        Me.btn事業者別推移.Name = "btn事業者別推移"
        Me.btn事業者別推移.Size = New System.Drawing.Size(150, 28)
        Me.btn事業者別推移.Text = "事業者別推移"
        '
        'btn利用者別推移
        '
        Me.btn利用者別推移.Location = New System.Drawing.Point(8, 922)
        Me.btn利用者別推移.Name = "btn利用者別推移"
        Me.btn利用者別推移.Size = New System.Drawing.Size(150, 28)
        Me.btn利用者別推移.Text = "利用者別推移"
        '
        'btn自社実績推移
        '
        Me.btn自社実績推移.Location = New System.Drawing.Point(166, 922)
        Me.btn自社実績推移.Name = "btn自社実績推移"
        Me.btn自社実績推移.Size = New System.Drawing.Size(150, 28)
        Me.btn自社実績推移.Text = "自社実績推移"
        '
        'cmb対象年月
        '
        Me.cmb対象年月.Location = New System.Drawing.Point(324, 922)
        Me.cmb対象年月.Name = "cmb対象年月"
        Me.cmb対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'lbl名称
        '
        Me.lbl名称.Location = New System.Drawing.Point(532, 922)
        Me.lbl名称.Name = "lbl名称"
        Me.lbl名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl名称.Text = "名称"
        '
        'lbl名称ふりがな
        '
        Me.lbl名称ふりがな.Location = New System.Drawing.Point(690, 922)
        Me.lbl名称ふりがな.Name = "lbl名称ふりがな"
        Me.lbl名称ふりがな.Size = New System.Drawing.Size(150, 20)
        Me.lbl名称ふりがな.Text = "名称ふりがな"
        '
        'panel合計色
        '
        Me.panel合計色.Location = New System.Drawing.Point(848, 922)
        Me.panel合計色.Name = "panel合計色"
        Me.panel合計色.Size = New System.Drawing.Size(60, 20)
        Me.panel合計色.BackColor = Color.FromArgb(79, 129, 189)
        '
        'panel色_偶数行
        '
        Me.panel色_偶数行.Location = New System.Drawing.Point(916, 922)
        Me.panel色_偶数行.Name = "panel色_偶数行"
        Me.panel色_偶数行.Size = New System.Drawing.Size(60, 20)
        Me.panel色_偶数行.BackColor = Color.FromArgb(192, 80, 77)
        '
        'panel色_奇数行
        '
        Me.panel色_奇数行.Location = New System.Drawing.Point(8, 956)
        Me.panel色_奇数行.Name = "panel色_奇数行"
        Me.panel色_奇数行.Size = New System.Drawing.Size(60, 20)
        Me.panel色_奇数行.BackColor = Color.FromArgb(155, 187, 89)
        '
        'panel色_訪問介護_線色
        '
        Me.panel色_訪問介護_線色.Location = New System.Drawing.Point(76, 956)
        Me.panel色_訪問介護_線色.Name = "panel色_訪問介護_線色"
        Me.panel色_訪問介護_線色.Size = New System.Drawing.Size(60, 20)
        '
        'panel色情報_グラフ線色
        '
        Me.panel色情報_グラフ線色.Location = New System.Drawing.Point(144, 956)
        Me.panel色情報_グラフ線色.Name = "panel色情報_グラフ線色"
        Me.panel色情報_グラフ線色.Size = New System.Drawing.Size(60, 20)
        '
        'panel色情報リスト背景色
        '
        Me.panel色情報リスト背景色.Location = New System.Drawing.Point(212, 956)
        Me.panel色情報リスト背景色.Name = "panel色情報リスト背景色"
        Me.panel色情報リスト背景色.Size = New System.Drawing.Size(60, 20)
        '
        'chk地域通所
        '
        Me.chk地域通所.Location = New System.Drawing.Point(8, 20)
        Me.chk地域通所.Name = "chk地域通所"
        Me.chk地域通所.Size = New System.Drawing.Size(200, 22)
        Me.chk地域通所.Text = "地域通所"
        '
        'chk夜間訪問
        '
        Me.chk夜間訪問.Location = New System.Drawing.Point(216, 20)
        Me.chk夜間訪問.Name = "chk夜間訪問"
        Me.chk夜間訪問.Size = New System.Drawing.Size(200, 22)
        Me.chk夜間訪問.Text = "夜間訪問"
        '
        'chk定期巡回随時訪問介護看護
        '
        Me.chk定期巡回随時訪問介護看護.Location = New System.Drawing.Point(8, 48)
        Me.chk定期巡回随時訪問介護看護.Name = "chk定期巡回随時訪問介護看護"
        Me.chk定期巡回随時訪問介護看護.Size = New System.Drawing.Size(200, 22)
        Me.chk定期巡回随時訪問介護看護.Text = "定期巡回随時訪問介護看護"
        '
        'chk用具貸与
        '
        Me.chk用具貸与.Location = New System.Drawing.Point(216, 48)
        Me.chk用具貸与.Name = "chk用具貸与"
        Me.chk用具貸与.Size = New System.Drawing.Size(200, 22)
        Me.chk用具貸与.Text = "用具貸与"
        '
        'chk療養管理
        '
        Me.chk療養管理.Location = New System.Drawing.Point(8, 76)
        Me.chk療養管理.Name = "chk療養管理"
        Me.chk療養管理.Size = New System.Drawing.Size(200, 22)
        Me.chk療養管理.Text = "療養管理"
        '
        'chk訪問リハ
        '
        Me.chk訪問リハ.Location = New System.Drawing.Point(216, 76)
        Me.chk訪問リハ.Name = "chk訪問リハ"
        Me.chk訪問リハ.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問リハ.Text = "訪問リハ"
        '
        'chk訪問介護
        '
        Me.chk訪問介護.Location = New System.Drawing.Point(8, 104)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問介護.Text = "訪問介護"
        '
        'chk訪問入浴
        '
        Me.chk訪問入浴.Location = New System.Drawing.Point(216, 104)
        Me.chk訪問入浴.Name = "chk訪問入浴"
        Me.chk訪問入浴.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問入浴.Text = "訪問入浴"
        '
        'chk訪問看護
        '
        Me.chk訪問看護.Location = New System.Drawing.Point(8, 132)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問看護.Text = "訪問看護"
        '
        'chk認知通所
        '
        Me.chk認知通所.Location = New System.Drawing.Point(216, 132)
        Me.chk認知通所.Name = "chk認知通所"
        Me.chk認知通所.Size = New System.Drawing.Size(200, 22)
        Me.chk認知通所.Text = "認知通所"
        '
        'chk通所リハ
        '
        Me.chk通所リハ.Location = New System.Drawing.Point(8, 160)
        Me.chk通所リハ.Name = "chk通所リハ"
        Me.chk通所リハ.Size = New System.Drawing.Size(200, 22)
        Me.chk通所リハ.Text = "通所リハ"
        '
        'chk通所介護
        '
        Me.chk通所介護.Location = New System.Drawing.Point(216, 160)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Size = New System.Drawing.Size(200, 22)
        Me.chk通所介護.Text = "通所介護"
        '
        'pnl地域通所
        '
        Me.pnl地域通所.Location = New System.Drawing.Point(424, 160)
        Me.pnl地域通所.Name = "pnl地域通所"
        Me.pnl地域通所.Size = New System.Drawing.Size(60, 20)
        '
        'pnl定期巡回随時訪問介護看護
        '
        Me.pnl定期巡回随時訪問介護看護.Location = New System.Drawing.Point(492, 160)
        Me.pnl定期巡回随時訪問介護看護.Name = "pnl定期巡回随時訪問介護看護"
        Me.pnl定期巡回随時訪問介護看護.Size = New System.Drawing.Size(60, 20)
        '
        'f実績管理_自社提供_折れ線グラフ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label100)
        Me.Controls.Add(Me.Label101)
        Me.Controls.Add(Me.Label102)
        Me.Controls.Add(Me.Label103)
        Me.Controls.Add(Me.Label104)
        Me.Controls.Add(Me.Label105)
        Me.Controls.Add(Me.Label106)
        Me.Controls.Add(Me.Label107)
        Me.Controls.Add(Me.Label108)
        Me.Controls.Add(Me.Label109)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label110)
        Me.Controls.Add(Me.Label111)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label86)
        Me.Controls.Add(Me.Label87)
        Me.Controls.Add(Me.Label88)
        Me.Controls.Add(Me.Label89)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label90)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.Label92)
        Me.Controls.Add(Me.Label93)
        Me.Controls.Add(Me.Label94)
        Me.Controls.Add(Me.Label95)
        Me.Controls.Add(Me.Label96)
        Me.Controls.Add(Me.Label99)
        Me.Controls.Add(Me.My一覧SelectList1)
        Me.Controls.Add(Me.My折れ線グラフ1)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel73)
        Me.Controls.Add(Me.Panel74)
        Me.Controls.Add(Me.Panel75)
        Me.Controls.Add(Me.Panel76)
        Me.Controls.Add(Me.Panel77)
        Me.Controls.Add(Me.Panel78)
        Me.Controls.Add(Me.Panel96)
        Me.Controls.Add(Me.Panel97)
        Me.Controls.Add(Me.Panel98)
        Me.Controls.Add(Me.baseサービス種類別プロパティ)
        Me.Controls.Add(Me.btn事業者別推移)
        Me.Controls.Add(Me.btn利用者別推移)
        Me.Controls.Add(Me.btn自社実績推移)
        Me.Controls.Add(Me.cmb対象年月)
        Me.Controls.Add(Me.lbl名称)
        Me.Controls.Add(Me.lbl名称ふりがな)
        Me.Controls.Add(Me.panel合計色)
        Me.Controls.Add(Me.panel色_偶数行)
        Me.Controls.Add(Me.panel色_奇数行)
        Me.Controls.Add(Me.panel色_訪問介護_線色)
        Me.Controls.Add(Me.panel色情報_グラフ線色)
        Me.Controls.Add(Me.panel色情報リスト背景色)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f実績管理_自社提供_折れ線グラフ"
        Me.ShowInTaskbar = False
        Me.Text = "f実績管理_自社提供_折れ線グラフ"
        Me.baseサービス種類別プロパティ.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents My一覧SelectList1 As FirstCareV5.My一覧SelectList
    Friend WithEvents My折れ線グラフ1 As FirstCareV5.My折れ線グラフ
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel73 As System.Windows.Forms.Panel
    Friend WithEvents Panel74 As System.Windows.Forms.Panel
    Friend WithEvents Panel75 As System.Windows.Forms.Panel
    Friend WithEvents Panel76 As System.Windows.Forms.Panel
    Friend WithEvents Panel77 As System.Windows.Forms.Panel
    Friend WithEvents Panel78 As System.Windows.Forms.Panel
    Friend WithEvents Panel96 As System.Windows.Forms.Panel
    Friend WithEvents Panel97 As System.Windows.Forms.Panel
    Friend WithEvents Panel98 As System.Windows.Forms.Panel
    Friend WithEvents baseサービス種類別プロパティ As System.Windows.Forms.Panel
    Friend WithEvents btn事業者別推移 As FirstCareV5.MyButton
    Friend WithEvents btn利用者別推移 As FirstCareV5.MyButton
    Friend WithEvents btn自社実績推移 As FirstCareV5.MyButton
    Friend WithEvents cmb対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl名称 As System.Windows.Forms.Label
    Friend WithEvents lbl名称ふりがな As System.Windows.Forms.Label
    Friend WithEvents panel合計色 As System.Windows.Forms.Panel
    Friend WithEvents panel色_偶数行 As System.Windows.Forms.Panel
    Friend WithEvents panel色_奇数行 As System.Windows.Forms.Panel
    Friend WithEvents panel色_訪問介護_線色 As System.Windows.Forms.Panel
    Friend WithEvents panel色情報_グラフ線色 As System.Windows.Forms.Panel
    Friend WithEvents panel色情報リスト背景色 As System.Windows.Forms.Panel
    Friend WithEvents chk地域通所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk夜間訪問 As System.Windows.Forms.CheckBox
    Friend WithEvents chk定期巡回随時訪問介護看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk療養管理 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知通所 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハ As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents pnl地域通所 As System.Windows.Forms.Panel
    Friend WithEvents pnl定期巡回随時訪問介護看護 As System.Windows.Forms.Panel
End Class
