<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_76_定期巡回随時訪問介護看護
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
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn介護保険情報 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk特別管理加算 = New System.Windows.Forms.CheckBox()
        Me.chk緊急時訪問加算 = New System.Windows.Forms.CheckBox()
        Me.chk総合マネジメント体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_1回目 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_2回目 = New System.Windows.Forms.CheckBox()
        Me.cmb市町村独自加算 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
        Me.cmb資格者区分 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.date死亡日 = New FirstCareV5.MyDate()
        Me.grp_サービス提供強化加算 = New System.Windows.Forms.GroupBox()
        Me.grp_サービス種別 = New System.Windows.Forms.GroupBox()
        Me.grp_介護職員処遇改善加算 = New System.Windows.Forms.GroupBox()
        Me.grp_同一建物居住減算 = New System.Windows.Forms.GroupBox()
        Me.grp_特定処遇改善加算 = New System.Windows.Forms.GroupBox()
        Me.grp_生活機能向上連携加算 = New System.Windows.Forms.GroupBox()
        Me.grp_給付単位 = New System.Windows.Forms.GroupBox()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl同一建物減算 = New System.Windows.Forms.Label()
        Me.lbl同一建物減算日割 = New System.Windows.Forms.Label()
        Me.lbl提供期間 = New System.Windows.Forms.Label()
        Me.lbl日割り期間 = New System.Windows.Forms.Label()
        Me.panelターミナルケア = New System.Windows.Forms.Panel()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl定期巡回サービス種別 = New System.Windows.Forms.Panel()
        Me.pnl特別管理加算 = New System.Windows.Forms.Panel()
        Me.pnl看護サービス = New System.Windows.Forms.Panel()
        Me.pnl訪問介護看護費区分 = New System.Windows.Forms.Panel()
        Me.pnl退院時共同指導 = New System.Windows.Forms.Panel()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton20 = New System.Windows.Forms.RadioButton()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.RadioButton23 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.chkターミナルケア = New System.Windows.Forms.CheckBox()
        Me.date退院時共同指導加算1回目_指導日 = New FirstCareV5.MyDate()
        Me.date退院時共同指導加算2回目_指導日 = New FirstCareV5.MyDate()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_サービス種別 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_同一建物居住減算 = New System.Windows.Forms.Panel()
        Me.pnl_給付単位 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl生活機能向上連携加算 = New System.Windows.Forms.Panel()
        Me.rdo特別管理加算Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅱ = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_初期加算 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_同一建物減算日割１ = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_同一建物減算日割２ = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_通常サービス = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_通所利用減算 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_20人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_50人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.grp_サービス提供強化加算.SuspendLayout()
        Me.grp_サービス種別.SuspendLayout()
        Me.grp_介護職員処遇改善加算.SuspendLayout()
        Me.grp_同一建物居住減算.SuspendLayout()
        Me.grp_特定処遇改善加算.SuspendLayout()
        Me.grp_生活機能向上連携加算.SuspendLayout()
        Me.grp_給付単位.SuspendLayout()
        Me.panelターミナルケア.SuspendLayout()
        Me.pnl定期巡回サービス種別.SuspendLayout()
        Me.pnl特別管理加算.SuspendLayout()
        Me.pnl看護サービス.SuspendLayout()
        Me.pnl訪問介護看護費区分.SuspendLayout()
        Me.pnl退院時共同指導.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_サービス種別.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_同一建物居住減算.SuspendLayout()
        Me.pnl_給付単位.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        Me.pnl生活機能向上連携加算.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox1.Text = "CheckBox1"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "CheckBox4"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(424, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 120)
        Me.GroupBox1.Text = "GroupBox1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(8, 134)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 120)
        Me.GroupBox3.Text = "GroupBox3"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(316, 134)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 20)
        Me.Label13.Text = "Label13"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(474, 134)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.Text = "Label16"
        '
        'Panel16
        '
        Me.Panel16.Location = New System.Drawing.Point(632, 134)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(60, 20)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(700, 134)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(60, 20)
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(768, 134)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(60, 20)
        '
        'base背景
        '
        Me.base背景.Name = "base背景"
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(836, 134)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(8, 260)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn介護保険情報
        '
        Me.btn介護保険情報.Location = New System.Drawing.Point(166, 260)
        Me.btn介護保険情報.Name = "btn介護保険情報"
        Me.btn介護保険情報.Size = New System.Drawing.Size(150, 28)
        Me.btn介護保険情報.Text = "介護保険情報"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(324, 260)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk特別管理加算
        '
        Me.chk特別管理加算.Location = New System.Drawing.Point(482, 260)
        Me.chk特別管理加算.Name = "chk特別管理加算"
        Me.chk特別管理加算.Size = New System.Drawing.Size(200, 22)
        Me.chk特別管理加算.Text = "特別管理加算"
        '
        'chk緊急時訪問加算
        '
        Me.chk緊急時訪問加算.Location = New System.Drawing.Point(690, 260)
        Me.chk緊急時訪問加算.Name = "chk緊急時訪問加算"
        Me.chk緊急時訪問加算.Size = New System.Drawing.Size(200, 22)
        Me.chk緊急時訪問加算.Text = "緊急時訪問加算"
        '
        'chk総合マネジメント体制強化加算
        '
        Me.chk総合マネジメント体制強化加算.Location = New System.Drawing.Point(8, 294)
        Me.chk総合マネジメント体制強化加算.Name = "chk総合マネジメント体制強化加算"
        Me.chk総合マネジメント体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk総合マネジメント体制強化加算.Text = "総合マネジメント体制強化加算"
        '
        'chk退院時共同指導加算
        '
        Me.chk退院時共同指導加算.Location = New System.Drawing.Point(216, 294)
        Me.chk退院時共同指導加算.Name = "chk退院時共同指導加算"
        Me.chk退院時共同指導加算.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算.Text = "退院時共同指導加算"
        '
        'chk退院時共同指導加算_1回目
        '
        Me.chk退院時共同指導加算_1回目.Location = New System.Drawing.Point(424, 294)
        Me.chk退院時共同指導加算_1回目.Name = "chk退院時共同指導加算_1回目"
        Me.chk退院時共同指導加算_1回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_1回目.Text = "退院時共同指導加算_1回目"
        '
        'chk退院時共同指導加算_2回目
        '
        Me.chk退院時共同指導加算_2回目.Location = New System.Drawing.Point(632, 294)
        Me.chk退院時共同指導加算_2回目.Name = "chk退院時共同指導加算_2回目"
        Me.chk退院時共同指導加算_2回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_2回目.Text = "退院時共同指導加算_2回目"
        '
        'cmb市町村独自加算
        '
        Me.cmb市町村独自加算.Location = New System.Drawing.Point(8, 322)
        Me.cmb市町村独自加算.Name = "cmb市町村独自加算"
        Me.cmb市町村独自加算.Size = New System.Drawing.Size(200, 22)
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.Location = New System.Drawing.Point(216, 322)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(200, 22)
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.Location = New System.Drawing.Point(424, 322)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(200, 22)
        '
        'cmb資格者区分
        '
        Me.cmb資格者区分.Location = New System.Drawing.Point(632, 322)
        Me.cmb資格者区分.Name = "cmb資格者区分"
        Me.cmb資格者区分.Size = New System.Drawing.Size(200, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 350)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'date死亡日
        '
        Me.date死亡日.Location = New System.Drawing.Point(246, 350)
        Me.date死亡日.Name = "date死亡日"
        Me.date死亡日.Size = New System.Drawing.Size(150, 22)
        '
        'grp_サービス提供強化加算
        '
        Me.grp_サービス提供強化加算.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.grp_サービス提供強化加算.Location = New System.Drawing.Point(404, 350)
        Me.grp_サービス提供強化加算.Name = "grp_サービス提供強化加算"
        Me.grp_サービス提供強化加算.Size = New System.Drawing.Size(440, 134)
        Me.grp_サービス提供強化加算.Text = "サービス提供強化加算"
        '
        'grp_サービス種別
        '
        Me.grp_サービス種別.Controls.Add(Me.pnl_サービス種別)
        Me.grp_サービス種別.Location = New System.Drawing.Point(8, 536)
        Me.grp_サービス種別.Name = "grp_サービス種別"
        Me.grp_サービス種別.Size = New System.Drawing.Size(440, 134)
        Me.grp_サービス種別.Text = "サービス種別"
        '
        'grp_介護職員処遇改善加算
        '
        Me.grp_介護職員処遇改善加算.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.grp_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 536)
        Me.grp_介護職員処遇改善加算.Name = "grp_介護職員処遇改善加算"
        Me.grp_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 134)
        Me.grp_介護職員処遇改善加算.Text = "介護職員処遇改善加算"
        '
        'grp_同一建物居住減算
        '
        Me.grp_同一建物居住減算.Controls.Add(Me.pnl_同一建物居住減算)
        Me.grp_同一建物居住減算.Location = New System.Drawing.Point(8, 676)
        Me.grp_同一建物居住減算.Name = "grp_同一建物居住減算"
        Me.grp_同一建物居住減算.Size = New System.Drawing.Size(440, 106)
        Me.grp_同一建物居住減算.Text = "同一建物居住減算"
        '
        'grp_特定処遇改善加算
        '
        Me.grp_特定処遇改善加算.Controls.Add(Me.pnl特定処遇改善加算)
        Me.grp_特定処遇改善加算.Location = New System.Drawing.Point(456, 676)
        Me.grp_特定処遇改善加算.Name = "grp_特定処遇改善加算"
        Me.grp_特定処遇改善加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_特定処遇改善加算.Text = "特定処遇改善加算"
        '
        'grp_生活機能向上連携加算
        '
        Me.grp_生活機能向上連携加算.Controls.Add(Me.pnl生活機能向上連携加算)
        Me.grp_生活機能向上連携加算.Location = New System.Drawing.Point(8, 788)
        Me.grp_生活機能向上連携加算.Name = "grp_生活機能向上連携加算"
        Me.grp_生活機能向上連携加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_生活機能向上連携加算.Text = "生活機能向上連携加算"
        '
        'grp_給付単位
        '
        Me.grp_給付単位.Controls.Add(Me.pnl_給付単位)
        Me.grp_給付単位.Location = New System.Drawing.Point(456, 788)
        Me.grp_給付単位.Name = "grp_給付単位"
        Me.grp_給付単位.Size = New System.Drawing.Size(440, 78)
        Me.grp_給付単位.Text = "給付単位"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(8, 900)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(166, 900)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(150, 20)
        Me.lblFrom.Text = "From"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(324, 900)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(482, 900)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(640, 900)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所名称.Text = "事業所名称"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(798, 900)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl同一建物減算
        '
        Me.lbl同一建物減算.Location = New System.Drawing.Point(8, 926)
        Me.lbl同一建物減算.Name = "lbl同一建物減算"
        Me.lbl同一建物減算.Size = New System.Drawing.Size(150, 20)
        Me.lbl同一建物減算.Text = "同一建物減算"
        '
        'lbl同一建物減算日割
        '
        Me.lbl同一建物減算日割.Location = New System.Drawing.Point(166, 926)
        Me.lbl同一建物減算日割.Name = "lbl同一建物減算日割"
        Me.lbl同一建物減算日割.Size = New System.Drawing.Size(150, 20)
        Me.lbl同一建物減算日割.Text = "同一建物減算日割"
        '
        'lbl提供期間
        '
        Me.lbl提供期間.Location = New System.Drawing.Point(324, 926)
        Me.lbl提供期間.Name = "lbl提供期間"
        Me.lbl提供期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl提供期間.Text = "提供期間"
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.Location = New System.Drawing.Point(482, 926)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl日割り期間.Text = "日割り期間"
        '
        'panelターミナルケア
        '
        Me.panelターミナルケア.Controls.Add(Me.chkターミナルケア)
        Me.panelターミナルケア.Location = New System.Drawing.Point(640, 926)
        Me.panelターミナルケア.Name = "panelターミナルケア"
        Me.panelターミナルケア.Size = New System.Drawing.Size(216, 50)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(864, 926)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl定期巡回サービス種別
        '
        Me.pnl定期巡回サービス種別.Controls.Add(Me.RadioButton16)
        Me.pnl定期巡回サービス種別.Controls.Add(Me.RadioButton17)
        Me.pnl定期巡回サービス種別.Controls.Add(Me.RadioButton6)
        Me.pnl定期巡回サービス種別.Location = New System.Drawing.Point(8, 992)
        Me.pnl定期巡回サービス種別.Name = "pnl定期巡回サービス種別"
        Me.pnl定期巡回サービス種別.Size = New System.Drawing.Size(424, 78)
        '
        'pnl特別管理加算
        '
        Me.pnl特別管理加算.Controls.Add(Me.rdo特別管理加算Ⅰ)
        Me.pnl特別管理加算.Controls.Add(Me.rdo特別管理加算Ⅱ)
        Me.pnl特別管理加算.Location = New System.Drawing.Point(440, 992)
        Me.pnl特別管理加算.Name = "pnl特別管理加算"
        Me.pnl特別管理加算.Size = New System.Drawing.Size(424, 50)
        '
        'pnl看護サービス
        '
        Me.pnl看護サービス.Controls.Add(Me.RadioButton1)
        Me.pnl看護サービス.Controls.Add(Me.RadioButton20)
        Me.pnl看護サービス.Controls.Add(Me.RadioButton21)
        Me.pnl看護サービス.Location = New System.Drawing.Point(8, 1076)
        Me.pnl看護サービス.Name = "pnl看護サービス"
        Me.pnl看護サービス.Size = New System.Drawing.Size(424, 78)
        '
        'pnl訪問介護看護費区分
        '
        Me.pnl訪問介護看護費区分.Controls.Add(Me.RadioButton22)
        Me.pnl訪問介護看護費区分.Controls.Add(Me.RadioButton23)
        Me.pnl訪問介護看護費区分.Controls.Add(Me.RadioButton7)
        Me.pnl訪問介護看護費区分.Location = New System.Drawing.Point(440, 1076)
        Me.pnl訪問介護看護費区分.Name = "pnl訪問介護看護費区分"
        Me.pnl訪問介護看護費区分.Size = New System.Drawing.Size(424, 78)
        '
        'pnl退院時共同指導
        '
        Me.pnl退院時共同指導.Controls.Add(Me.date退院時共同指導加算1回目_指導日)
        Me.pnl退院時共同指導.Controls.Add(Me.date退院時共同指導加算2回目_指導日)
        Me.pnl退院時共同指導.Location = New System.Drawing.Point(8, 1160)
        Me.pnl退院時共同指導.Name = "pnl退院時共同指導"
        Me.pnl退院時共同指導.Size = New System.Drawing.Size(324, 50)
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(340, 1160)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(448, 1160)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton1.Text = "RadioButton1"
        '
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton16.Text = "RadioButton16"
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(216, 20)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton17.Text = "RadioButton17"
        '
        'RadioButton20
        '
        Me.RadioButton20.Location = New System.Drawing.Point(216, 20)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton20.Text = "RadioButton20"
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton21.Text = "RadioButton21"
        '
        'RadioButton22
        '
        Me.RadioButton22.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton22.Text = "RadioButton22"
        '
        'RadioButton23
        '
        Me.RadioButton23.Location = New System.Drawing.Point(216, 20)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton23.Text = "RadioButton23"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "RadioButton6"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton7.Text = "RadioButton7"
        '
        'chkターミナルケア
        '
        Me.chkターミナルケア.Location = New System.Drawing.Point(8, 20)
        Me.chkターミナルケア.Name = "chkターミナルケア"
        Me.chkターミナルケア.Size = New System.Drawing.Size(200, 22)
        Me.chkターミナルケア.Text = "ターミナルケア"
        '
        'date退院時共同指導加算1回目_指導日
        '
        Me.date退院時共同指導加算1回目_指導日.Location = New System.Drawing.Point(8, 20)
        Me.date退院時共同指導加算1回目_指導日.Name = "date退院時共同指導加算1回目_指導日"
        Me.date退院時共同指導加算1回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'date退院時共同指導加算2回目_指導日
        '
        Me.date退院時共同指導加算2回目_指導日.Location = New System.Drawing.Point(166, 20)
        Me.date退院時共同指導加算2回目_指導日.Name = "date退院時共同指導加算2回目_指導日"
        Me.date退院時共同指導加算2回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton12)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton13)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton14)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton15)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton19)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_サービス種別
        '
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_初期加算)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_同一建物減算日割１)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_同一建物減算日割２)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_通常サービス)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_通所利用減算)
        Me.pnl_サービス種別.Location = New System.Drawing.Point(8, 20)
        Me.pnl_サービス種別.Name = "pnl_サービス種別"
        Me.pnl_サービス種別.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton10)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton11)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton18)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton8)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton9)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_同一建物居住減算
        '
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_20人以上)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_50人以上)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_なし)
        Me.pnl_同一建物居住減算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_同一建物居住減算.Name = "pnl_同一建物居住減算"
        Me.pnl_同一建物居住減算.Size = New System.Drawing.Size(424, 78)
        '
        'pnl_給付単位
        '
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_日割り)
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_１ヶ月)
        Me.pnl_給付単位.Location = New System.Drawing.Point(8, 20)
        Me.pnl_給付単位.Name = "pnl_給付単位"
        Me.pnl_給付単位.Size = New System.Drawing.Size(424, 50)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(424, 78)
        '
        'pnl生活機能向上連携加算
        '
        Me.pnl生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_Ⅰ)
        Me.pnl生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_Ⅱ)
        Me.pnl生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_なし)
        Me.pnl生活機能向上連携加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl生活機能向上連携加算.Name = "pnl生活機能向上連携加算"
        Me.pnl生活機能向上連携加算.Size = New System.Drawing.Size(424, 78)
        '
        'rdo特別管理加算Ⅰ
        '
        Me.rdo特別管理加算Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.rdo特別管理加算Ⅰ.Name = "rdo特別管理加算Ⅰ"
        Me.rdo特別管理加算Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rdo特別管理加算Ⅰ.Text = "rdo特別管理加算Ⅰ"
        '
        'rdo特別管理加算Ⅱ
        '
        Me.rdo特別管理加算Ⅱ.Location = New System.Drawing.Point(216, 20)
        Me.rdo特別管理加算Ⅱ.Name = "rdo特別管理加算Ⅱ"
        Me.rdo特別管理加算Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rdo特別管理加算Ⅱ.Text = "rdo特別管理加算Ⅱ"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton10.Text = "RadioButton10"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(216, 20)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton11.Text = "RadioButton11"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton12.Text = "RadioButton12"
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(216, 20)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton13.Text = "RadioButton13"
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton14.Text = "RadioButton14"
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(216, 48)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton15.Text = "RadioButton15"
        '
        'RadioButton18
        '
        Me.RadioButton18.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton18.Text = "RadioButton18"
        '
        'RadioButton19
        '
        Me.RadioButton19.Location = New System.Drawing.Point(8, 76)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton19.Text = "RadioButton19"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(216, 48)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton8.Text = "RadioButton8"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(8, 76)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton9.Text = "RadioButton9"
        '
        'radioサービス種別_初期加算
        '
        Me.radioサービス種別_初期加算.Location = New System.Drawing.Point(8, 20)
        Me.radioサービス種別_初期加算.Name = "radioサービス種別_初期加算"
        Me.radioサービス種別_初期加算.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_初期加算.Text = "サービス種別_初期加算"
        '
        'radioサービス種別_同一建物減算日割１
        '
        Me.radioサービス種別_同一建物減算日割１.Location = New System.Drawing.Point(216, 20)
        Me.radioサービス種別_同一建物減算日割１.Name = "radioサービス種別_同一建物減算日割１"
        Me.radioサービス種別_同一建物減算日割１.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_同一建物減算日割１.Text = "サービス種別_同一建物減算日割１"
        '
        'radioサービス種別_同一建物減算日割２
        '
        Me.radioサービス種別_同一建物減算日割２.Location = New System.Drawing.Point(8, 48)
        Me.radioサービス種別_同一建物減算日割２.Name = "radioサービス種別_同一建物減算日割２"
        Me.radioサービス種別_同一建物減算日割２.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_同一建物減算日割２.Text = "サービス種別_同一建物減算日割２"
        '
        'radioサービス種別_通常サービス
        '
        Me.radioサービス種別_通常サービス.Location = New System.Drawing.Point(216, 48)
        Me.radioサービス種別_通常サービス.Name = "radioサービス種別_通常サービス"
        Me.radioサービス種別_通常サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_通常サービス.Text = "サービス種別_通常サービス"
        '
        'radioサービス種別_通所利用減算
        '
        Me.radioサービス種別_通所利用減算.Location = New System.Drawing.Point(8, 76)
        Me.radioサービス種別_通所利用減算.Name = "radioサービス種別_通所利用減算"
        Me.radioサービス種別_通所利用減算.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_通所利用減算.Text = "サービス種別_通所利用減算"
        '
        'radio同一建物居住減算_20人以上
        '
        Me.radio同一建物居住減算_20人以上.Location = New System.Drawing.Point(8, 20)
        Me.radio同一建物居住減算_20人以上.Name = "radio同一建物居住減算_20人以上"
        Me.radio同一建物居住減算_20人以上.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_20人以上.Text = "同一建物居住減算_20人以上"
        '
        'radio同一建物居住減算_50人以上
        '
        Me.radio同一建物居住減算_50人以上.Location = New System.Drawing.Point(216, 20)
        Me.radio同一建物居住減算_50人以上.Name = "radio同一建物居住減算_50人以上"
        Me.radio同一建物居住減算_50人以上.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_50人以上.Text = "同一建物居住減算_50人以上"
        '
        'radio同一建物居住減算_なし
        '
        Me.radio同一建物居住減算_なし.Location = New System.Drawing.Point(8, 48)
        Me.radio同一建物居住減算_なし.Name = "radio同一建物居住減算_なし"
        Me.radio同一建物居住減算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_なし.Text = "同一建物居住減算_なし"
        '
        'radio特定処遇改善加算_Ⅰ
        '
        Me.radio特定処遇改善加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.radio特定処遇改善加算_Ⅰ.Name = "radio特定処遇改善加算_Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio特定処遇改善加算_Ⅰ.Text = "特定処遇改善加算_Ⅰ"
        '
        'radio特定処遇改善加算_Ⅱ
        '
        Me.radio特定処遇改善加算_Ⅱ.Location = New System.Drawing.Point(216, 20)
        Me.radio特定処遇改善加算_Ⅱ.Name = "radio特定処遇改善加算_Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio特定処遇改善加算_Ⅱ.Text = "特定処遇改善加算_Ⅱ"
        '
        'radio特定処遇改善加算_なし
        '
        Me.radio特定処遇改善加算_なし.Location = New System.Drawing.Point(8, 48)
        Me.radio特定処遇改善加算_なし.Name = "radio特定処遇改善加算_なし"
        Me.radio特定処遇改善加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio特定処遇改善加算_なし.Text = "特定処遇改善加算_なし"
        '
        'radio生活機能向上連携加算_Ⅰ
        '
        Me.radio生活機能向上連携加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.radio生活機能向上連携加算_Ⅰ.Name = "radio生活機能向上連携加算_Ⅰ"
        Me.radio生活機能向上連携加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio生活機能向上連携加算_Ⅰ.Text = "生活機能向上連携加算_Ⅰ"
        '
        'radio生活機能向上連携加算_Ⅱ
        '
        Me.radio生活機能向上連携加算_Ⅱ.Location = New System.Drawing.Point(216, 20)
        Me.radio生活機能向上連携加算_Ⅱ.Name = "radio生活機能向上連携加算_Ⅱ"
        Me.radio生活機能向上連携加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio生活機能向上連携加算_Ⅱ.Text = "生活機能向上連携加算_Ⅱ"
        '
        'radio生活機能向上連携加算_なし
        '
        Me.radio生活機能向上連携加算_なし.Location = New System.Drawing.Point(8, 48)
        Me.radio生活機能向上連携加算_なし.Name = "radio生活機能向上連携加算_なし"
        Me.radio生活機能向上連携加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio生活機能向上連携加算_なし.Text = "生活機能向上連携加算_なし"
        '
        'radio給付単位_日割り
        '
        Me.radio給付単位_日割り.Location = New System.Drawing.Point(8, 20)
        Me.radio給付単位_日割り.Name = "radio給付単位_日割り"
        Me.radio給付単位_日割り.Size = New System.Drawing.Size(200, 22)
        Me.radio給付単位_日割り.Text = "給付単位_日割り"
        '
        'radio給付単位_１ヶ月
        '
        Me.radio給付単位_１ヶ月.Location = New System.Drawing.Point(216, 20)
        Me.radio給付単位_１ヶ月.Name = "radio給付単位_１ヶ月"
        Me.radio給付単位_１ヶ月.Size = New System.Drawing.Size(200, 22)
        Me.radio給付単位_１ヶ月.Text = "給付単位_１ヶ月"
        '
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(216, 76)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'f吹き出し_76_定期巡回随時訪問介護看護
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Panel16)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn介護保険情報)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk特別管理加算)
        Me.Controls.Add(Me.chk緊急時訪問加算)
        Me.Controls.Add(Me.chk総合マネジメント体制強化加算)
        Me.Controls.Add(Me.chk退院時共同指導加算)
        Me.Controls.Add(Me.chk退院時共同指導加算_1回目)
        Me.Controls.Add(Me.chk退院時共同指導加算_2回目)
        Me.Controls.Add(Me.cmb市町村独自加算)
        Me.Controls.Add(Me.cmb日割_終了日)
        Me.Controls.Add(Me.cmb日割_開始日)
        Me.Controls.Add(Me.cmb資格者区分)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.date死亡日)
        Me.Controls.Add(Me.grp_サービス提供強化加算)
        Me.Controls.Add(Me.grp_サービス種別)
        Me.Controls.Add(Me.grp_介護職員処遇改善加算)
        Me.Controls.Add(Me.grp_同一建物居住減算)
        Me.Controls.Add(Me.grp_特定処遇改善加算)
        Me.Controls.Add(Me.grp_生活機能向上連携加算)
        Me.Controls.Add(Me.grp_給付単位)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl同一建物減算)
        Me.Controls.Add(Me.lbl同一建物減算日割)
        Me.Controls.Add(Me.lbl提供期間)
        Me.Controls.Add(Me.lbl日割り期間)
        Me.Controls.Add(Me.panelターミナルケア)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl定期巡回サービス種別)
        Me.Controls.Add(Me.pnl特別管理加算)
        Me.Controls.Add(Me.pnl看護サービス)
        Me.Controls.Add(Me.pnl訪問介護看護費区分)
        Me.Controls.Add(Me.pnl退院時共同指導)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_76_定期巡回随時訪問介護看護"
        Me.ShowInTaskbar = False
        Me.Text = "f吹き出し_76_定期巡回随時訪問介護看護"
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_サービス提供強化加算.ResumeLayout(False)
        Me.grp_サービス種別.ResumeLayout(False)
        Me.grp_介護職員処遇改善加算.ResumeLayout(False)
        Me.grp_同一建物居住減算.ResumeLayout(False)
        Me.grp_特定処遇改善加算.ResumeLayout(False)
        Me.grp_生活機能向上連携加算.ResumeLayout(False)
        Me.grp_給付単位.ResumeLayout(False)
        Me.panelターミナルケア.ResumeLayout(False)
        Me.pnl定期巡回サービス種別.ResumeLayout(False)
        Me.pnl特別管理加算.ResumeLayout(False)
        Me.pnl看護サービス.ResumeLayout(False)
        Me.pnl訪問介護看護費区分.ResumeLayout(False)
        Me.pnl退院時共同指導.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_サービス種別.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_同一建物居住減算.ResumeLayout(False)
        Me.pnl_給付単位.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        Me.pnl生活機能向上連携加算.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn介護保険情報 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk特別管理加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急時訪問加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk総合マネジメント体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_1回目 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_2回目 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb市町村独自加算 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb資格者区分 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents date死亡日 As FirstCareV5.MyDate
    Friend WithEvents grp_サービス提供強化加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_サービス種別 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_介護職員処遇改善加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_同一建物居住減算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_特定処遇改善加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_生活機能向上連携加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_給付単位 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl同一建物減算 As System.Windows.Forms.Label
    Friend WithEvents lbl同一建物減算日割 As System.Windows.Forms.Label
    Friend WithEvents lbl提供期間 As System.Windows.Forms.Label
    Friend WithEvents lbl日割り期間 As System.Windows.Forms.Label
    Friend WithEvents panelターミナルケア As System.Windows.Forms.Panel
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl定期巡回サービス種別 As System.Windows.Forms.Panel
    Friend WithEvents pnl特別管理加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl看護サービス As System.Windows.Forms.Panel
    Friend WithEvents pnl訪問介護看護費区分 As System.Windows.Forms.Panel
    Friend WithEvents pnl退院時共同指導 As System.Windows.Forms.Panel
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton20 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton21 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton23 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents chkターミナルケア As System.Windows.Forms.CheckBox
    Friend WithEvents date退院時共同指導加算1回目_指導日 As FirstCareV5.MyDate
    Friend WithEvents date退院時共同指導加算2回目_指導日 As FirstCareV5.MyDate
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_サービス種別 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_同一建物居住減算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_給付単位 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl生活機能向上連携加算 As System.Windows.Forms.Panel
    Friend WithEvents rdo特別管理加算Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton18 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton19 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_初期加算 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_同一建物減算日割１ As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_同一建物減算日割２ As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_通常サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_通所利用減算 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_20人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_50人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
End Class
