<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_77_看護小規模多機能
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
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chkサテライト未整備 = New System.Windows.Forms.CheckBox()
        Me.chk事業開始加算 = New System.Windows.Forms.CheckBox()
        Me.chk医療訪問看護減算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養スクリーニング加算 = New System.Windows.Forms.CheckBox()
        Me.chk特別管理加算 = New System.Windows.Forms.CheckBox()
        Me.chk緊急時訪問加算 = New System.Windows.Forms.CheckBox()
        Me.chk総合マネジメント加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk訪問体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護体制減算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算 = New System.Windows.Forms.CheckBox()
        Me.chk過少サービスに対する減算 = New System.Windows.Forms.CheckBox()
        Me.cmb市町村独自加算 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.date死亡日 = New FirstCareV5.MyDate()
        Me.grp_その他 = New System.Windows.Forms.GroupBox()
        Me.grp_サービス提供強化加算 = New System.Windows.Forms.GroupBox()
        Me.grp_サービス種別 = New System.Windows.Forms.GroupBox()
        Me.grp_介護職員処遇改善加算 = New System.Windows.Forms.GroupBox()
        Me.grp_小規模多機能系_訪問看護体制強化加算 = New System.Windows.Forms.GroupBox()
        Me.grp_小規模多機能系_認知症加算 = New System.Windows.Forms.GroupBox()
        Me.grp_減算指定 = New System.Windows.Forms.GroupBox()
        Me.grp_特定処遇改善加算 = New System.Windows.Forms.GroupBox()
        Me.grp_給付単位 = New System.Windows.Forms.GroupBox()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl提供期間 = New System.Windows.Forms.Label()
        Me.lbl日割り期間 = New System.Windows.Forms.Label()
        Me.lbl栄養スクリーニング前回算定年月 = New System.Windows.Forms.Label()
        Me.panelターミナルケア = New System.Windows.Forms.Panel()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl中山間 = New System.Windows.Forms.Panel()
        Me.pnl看護体制強化加算 = New System.Windows.Forms.Panel()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.zBase退院時共同指導加算_回数など = New System.Windows.Forms.Panel()
        Me.chkターミナルケア = New System.Windows.Forms.CheckBox()
        Me.chk中山間利用者加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_1回目 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_2回目 = New System.Windows.Forms.CheckBox()
        Me.date退院時共同指導加算1回目_指導日 = New FirstCareV5.MyDate()
        Me.date退院時共同指導加算2回目_指導日 = New FirstCareV5.MyDate()
        Me.pnl_その他 = New System.Windows.Forms.Panel()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_サービス種別 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_小規模多機能系_訪問看護体制強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_小規模多機能系_認知症加算 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_給付単位 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_初期加算 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_医療訪問看護減算日割 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_宿泊サービス = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_特別指示減算 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_訪問介護サービス = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_訪問看護サービス = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_通所サービス = New System.Windows.Forms.RadioButton()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio看護体制強化加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio看護体制強化加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio看護体制強化加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅱ = New System.Windows.Forms.RadioButton()
        Me.grp_その他.SuspendLayout()
        Me.grp_サービス提供強化加算.SuspendLayout()
        Me.grp_サービス種別.SuspendLayout()
        Me.grp_介護職員処遇改善加算.SuspendLayout()
        Me.grp_小規模多機能系_訪問看護体制強化加算.SuspendLayout()
        Me.grp_小規模多機能系_認知症加算.SuspendLayout()
        Me.grp_減算指定.SuspendLayout()
        Me.grp_特定処遇改善加算.SuspendLayout()
        Me.grp_給付単位.SuspendLayout()
        Me.panelターミナルケア.SuspendLayout()
        Me.pnl中山間.SuspendLayout()
        Me.zBase退院時共同指導加算_回数など.SuspendLayout()
        Me.pnl_その他.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_サービス種別.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_小規模多機能系_訪問看護体制強化加算.SuspendLayout()
        Me.pnl_小規模多機能系_認知症加算.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_給付単位.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox5.Text = "CheckBox5"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(216, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 120)
        Me.GroupBox1.Text = "GroupBox1"
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(524, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 120)
        Me.GroupBox3.Text = "GroupBox3"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(832, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.Text = "Label3"
        '
        'Panel10
        '
        Me.Panel10.Location = New System.Drawing.Point(8, 134)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(60, 20)
        '
        'Panel13
        '
        Me.Panel13.Location = New System.Drawing.Point(76, 134)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(60, 20)
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(144, 134)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(60, 20)
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(212, 134)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(60, 20)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(280, 134)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(60, 20)
        '
        'base背景
        '
        Me.base背景.Name = "base背景"
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(348, 134)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(506, 134)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(664, 134)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chkサテライト未整備
        '
        Me.chkサテライト未整備.Location = New System.Drawing.Point(8, 168)
        Me.chkサテライト未整備.Name = "chkサテライト未整備"
        Me.chkサテライト未整備.Size = New System.Drawing.Size(200, 22)
        Me.chkサテライト未整備.Text = "サテライト未整備"
        '
        'chk事業開始加算
        '
        Me.chk事業開始加算.Location = New System.Drawing.Point(216, 168)
        Me.chk事業開始加算.Name = "chk事業開始加算"
        Me.chk事業開始加算.Size = New System.Drawing.Size(200, 22)
        Me.chk事業開始加算.Text = "事業開始加算"
        '
        'chk医療訪問看護減算
        '
        Me.chk医療訪問看護減算.Location = New System.Drawing.Point(424, 168)
        Me.chk医療訪問看護減算.Name = "chk医療訪問看護減算"
        Me.chk医療訪問看護減算.Size = New System.Drawing.Size(200, 22)
        Me.chk医療訪問看護減算.Text = "医療訪問看護減算"
        '
        'chk栄養スクリーニング加算
        '
        Me.chk栄養スクリーニング加算.Location = New System.Drawing.Point(632, 168)
        Me.chk栄養スクリーニング加算.Name = "chk栄養スクリーニング加算"
        Me.chk栄養スクリーニング加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'chk特別管理加算
        '
        Me.chk特別管理加算.Location = New System.Drawing.Point(8, 196)
        Me.chk特別管理加算.Name = "chk特別管理加算"
        Me.chk特別管理加算.Size = New System.Drawing.Size(200, 22)
        Me.chk特別管理加算.Text = "特別管理加算"
        '
        'chk緊急時訪問加算
        '
        Me.chk緊急時訪問加算.Location = New System.Drawing.Point(216, 196)
        Me.chk緊急時訪問加算.Name = "chk緊急時訪問加算"
        Me.chk緊急時訪問加算.Size = New System.Drawing.Size(200, 22)
        Me.chk緊急時訪問加算.Text = "緊急時訪問加算"
        '
        'chk総合マネジメント加算
        '
        Me.chk総合マネジメント加算.Location = New System.Drawing.Point(424, 196)
        Me.chk総合マネジメント加算.Name = "chk総合マネジメント加算"
        Me.chk総合マネジメント加算.Size = New System.Drawing.Size(200, 22)
        Me.chk総合マネジメント加算.Text = "総合マネジメント加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(632, 196)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk訪問体制強化加算
        '
        Me.chk訪問体制強化加算.Location = New System.Drawing.Point(8, 224)
        Me.chk訪問体制強化加算.Name = "chk訪問体制強化加算"
        Me.chk訪問体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問体制強化加算.Text = "訪問体制強化加算"
        '
        'chk訪問看護体制減算
        '
        Me.chk訪問看護体制減算.Location = New System.Drawing.Point(216, 224)
        Me.chk訪問看護体制減算.Name = "chk訪問看護体制減算"
        Me.chk訪問看護体制減算.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問看護体制減算.Text = "訪問看護体制減算"
        '
        'chk退院時共同指導加算
        '
        Me.chk退院時共同指導加算.Location = New System.Drawing.Point(424, 224)
        Me.chk退院時共同指導加算.Name = "chk退院時共同指導加算"
        Me.chk退院時共同指導加算.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算.Text = "退院時共同指導加算"
        '
        'chk過少サービスに対する減算
        '
        Me.chk過少サービスに対する減算.Location = New System.Drawing.Point(632, 224)
        Me.chk過少サービスに対する減算.Name = "chk過少サービスに対する減算"
        Me.chk過少サービスに対する減算.Size = New System.Drawing.Size(200, 22)
        Me.chk過少サービスに対する減算.Text = "過少サービスに対する減算"
        '
        'cmb市町村独自加算
        '
        Me.cmb市町村独自加算.Location = New System.Drawing.Point(8, 252)
        Me.cmb市町村独自加算.Name = "cmb市町村独自加算"
        Me.cmb市町村独自加算.Size = New System.Drawing.Size(200, 22)
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.Location = New System.Drawing.Point(216, 252)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(200, 22)
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.Location = New System.Drawing.Point(424, 252)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(200, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(632, 252)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'date死亡日
        '
        Me.date死亡日.Location = New System.Drawing.Point(8, 438)
        Me.date死亡日.Name = "date死亡日"
        Me.date死亡日.Size = New System.Drawing.Size(150, 22)
        '
        'grp_その他
        '
        Me.grp_その他.Controls.Add(Me.pnl_その他)
        Me.grp_その他.Location = New System.Drawing.Point(166, 438)
        Me.grp_その他.Name = "grp_その他"
        Me.grp_その他.Size = New System.Drawing.Size(440, 78)
        Me.grp_その他.Text = "その他"
        '
        'grp_サービス提供強化加算
        '
        Me.grp_サービス提供強化加算.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.grp_サービス提供強化加算.Location = New System.Drawing.Point(8, 522)
        Me.grp_サービス提供強化加算.Name = "grp_サービス提供強化加算"
        Me.grp_サービス提供強化加算.Size = New System.Drawing.Size(440, 134)
        Me.grp_サービス提供強化加算.Text = "サービス提供強化加算"
        '
        'grp_サービス種別
        '
        Me.grp_サービス種別.Controls.Add(Me.pnl_サービス種別)
        Me.grp_サービス種別.Location = New System.Drawing.Point(456, 522)
        Me.grp_サービス種別.Name = "grp_サービス種別"
        Me.grp_サービス種別.Size = New System.Drawing.Size(440, 162)
        Me.grp_サービス種別.Text = "サービス種別"
        '
        'grp_介護職員処遇改善加算
        '
        Me.grp_介護職員処遇改善加算.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.grp_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 690)
        Me.grp_介護職員処遇改善加算.Name = "grp_介護職員処遇改善加算"
        Me.grp_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 134)
        Me.grp_介護職員処遇改善加算.Text = "介護職員処遇改善加算"
        '
        'grp_小規模多機能系_訪問看護体制強化加算
        '
        Me.grp_小規模多機能系_訪問看護体制強化加算.Controls.Add(Me.pnl_小規模多機能系_訪問看護体制強化加算)
        Me.grp_小規模多機能系_訪問看護体制強化加算.Location = New System.Drawing.Point(456, 690)
        Me.grp_小規模多機能系_訪問看護体制強化加算.Name = "grp_小規模多機能系_訪問看護体制強化加算"
        Me.grp_小規模多機能系_訪問看護体制強化加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_小規模多機能系_訪問看護体制強化加算.Text = "小規模多機能系_訪問看護体制強化加算"
        '
        'grp_小規模多機能系_認知症加算
        '
        Me.grp_小規模多機能系_認知症加算.Controls.Add(Me.pnl_小規模多機能系_認知症加算)
        Me.grp_小規模多機能系_認知症加算.Location = New System.Drawing.Point(8, 830)
        Me.grp_小規模多機能系_認知症加算.Name = "grp_小規模多機能系_認知症加算"
        Me.grp_小規模多機能系_認知症加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_小規模多機能系_認知症加算.Text = "小規模多機能系_認知症加算"
        '
        'grp_減算指定
        '
        Me.grp_減算指定.Controls.Add(Me.pnl_減算指定)
        Me.grp_減算指定.Location = New System.Drawing.Point(456, 830)
        Me.grp_減算指定.Name = "grp_減算指定"
        Me.grp_減算指定.Size = New System.Drawing.Size(440, 106)
        Me.grp_減算指定.Text = "減算指定"
        '
        'grp_特定処遇改善加算
        '
        Me.grp_特定処遇改善加算.Controls.Add(Me.pnl特定処遇改善加算)
        Me.grp_特定処遇改善加算.Location = New System.Drawing.Point(8, 942)
        Me.grp_特定処遇改善加算.Name = "grp_特定処遇改善加算"
        Me.grp_特定処遇改善加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_特定処遇改善加算.Text = "特定処遇改善加算"
        '
        'grp_給付単位
        '
        Me.grp_給付単位.Controls.Add(Me.pnl_給付単位)
        Me.grp_給付単位.Location = New System.Drawing.Point(456, 942)
        Me.grp_給付単位.Name = "grp_給付単位"
        Me.grp_給付単位.Size = New System.Drawing.Size(440, 78)
        Me.grp_給付単位.Text = "給付単位"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(8, 1054)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(166, 1054)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(150, 20)
        Me.lblFrom.Text = "From"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(324, 1054)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(482, 1054)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(640, 1054)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所名称.Text = "事業所名称"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(798, 1054)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl提供期間
        '
        Me.lbl提供期間.Location = New System.Drawing.Point(8, 1080)
        Me.lbl提供期間.Name = "lbl提供期間"
        Me.lbl提供期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl提供期間.Text = "提供期間"
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.Location = New System.Drawing.Point(166, 1080)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl日割り期間.Text = "日割り期間"
        '
        'lbl栄養スクリーニング前回算定年月
        '
        Me.lbl栄養スクリーニング前回算定年月.Location = New System.Drawing.Point(324, 1080)
        Me.lbl栄養スクリーニング前回算定年月.Name = "lbl栄養スクリーニング前回算定年月"
        Me.lbl栄養スクリーニング前回算定年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング前回算定年月.Text = "栄養スクリーニング前回算定年月"
        '
        'panelターミナルケア
        '
        Me.panelターミナルケア.Controls.Add(Me.chkターミナルケア)
        Me.panelターミナルケア.Location = New System.Drawing.Point(482, 1080)
        Me.panelターミナルケア.Name = "panelターミナルケア"
        Me.panelターミナルケア.Size = New System.Drawing.Size(216, 50)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(706, 1080)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl中山間
        '
        Me.pnl中山間.Controls.Add(Me.chk中山間利用者加算)
        Me.pnl中山間.Location = New System.Drawing.Point(8, 1146)
        Me.pnl中山間.Name = "pnl中山間"
        Me.pnl中山間.Size = New System.Drawing.Size(216, 50)
        '
        'pnl看護体制強化加算
        '
        Me.pnl看護体制強化加算.Location = New System.Drawing.Point(232, 1146)
        Me.pnl看護体制強化加算.Name = "pnl看護体制強化加算"
        Me.pnl看護体制強化加算.Size = New System.Drawing.Size(60, 20)
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(300, 1146)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(408, 1146)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'zBase退院時共同指導加算_回数など
        '
        Me.zBase退院時共同指導加算_回数など.Controls.Add(Me.chk退院時共同指導加算_1回目)
        Me.zBase退院時共同指導加算_回数など.Controls.Add(Me.chk退院時共同指導加算_2回目)
        Me.zBase退院時共同指導加算_回数など.Controls.Add(Me.date退院時共同指導加算1回目_指導日)
        Me.zBase退院時共同指導加算_回数など.Controls.Add(Me.date退院時共同指導加算2回目_指導日)
        Me.zBase退院時共同指導加算_回数など.Location = New System.Drawing.Point(8, 1202)
        Me.zBase退院時共同指導加算_回数など.Name = "zBase退院時共同指導加算_回数など"
        Me.zBase退院時共同指導加算_回数など.Size = New System.Drawing.Size(582, 78)
        '
        'chkターミナルケア
        '
        Me.chkターミナルケア.Location = New System.Drawing.Point(8, 20)
        Me.chkターミナルケア.Name = "chkターミナルケア"
        Me.chkターミナルケア.Size = New System.Drawing.Size(200, 22)
        Me.chkターミナルケア.Text = "ターミナルケア"
        '
        'chk中山間利用者加算
        '
        Me.chk中山間利用者加算.Location = New System.Drawing.Point(8, 20)
        Me.chk中山間利用者加算.Name = "chk中山間利用者加算"
        Me.chk中山間利用者加算.Size = New System.Drawing.Size(200, 22)
        Me.chk中山間利用者加算.Text = "中山間利用者加算"
        '
        'chk退院時共同指導加算_1回目
        '
        Me.chk退院時共同指導加算_1回目.Location = New System.Drawing.Point(8, 20)
        Me.chk退院時共同指導加算_1回目.Name = "chk退院時共同指導加算_1回目"
        Me.chk退院時共同指導加算_1回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_1回目.Text = "退院時共同指導加算_1回目"
        '
        'chk退院時共同指導加算_2回目
        '
        Me.chk退院時共同指導加算_2回目.Location = New System.Drawing.Point(216, 20)
        Me.chk退院時共同指導加算_2回目.Name = "chk退院時共同指導加算_2回目"
        Me.chk退院時共同指導加算_2回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_2回目.Text = "退院時共同指導加算_2回目"
        '
        'date退院時共同指導加算1回目_指導日
        '
        Me.date退院時共同指導加算1回目_指導日.Location = New System.Drawing.Point(424, 20)
        Me.date退院時共同指導加算1回目_指導日.Name = "date退院時共同指導加算1回目_指導日"
        Me.date退院時共同指導加算1回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'date退院時共同指導加算2回目_指導日
        '
        Me.date退院時共同指導加算2回目_指導日.Location = New System.Drawing.Point(8, 48)
        Me.date退院時共同指導加算2回目_指導日.Name = "date退院時共同指導加算2回目_指導日"
        Me.date退院時共同指導加算2回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'pnl_その他
        '
        Me.pnl_その他.Controls.Add(Me.rdo特別管理加算Ⅰ)
        Me.pnl_その他.Controls.Add(Me.rdo特別管理加算Ⅱ)
        Me.pnl_その他.Location = New System.Drawing.Point(8, 20)
        Me.pnl_その他.Name = "pnl_その他"
        Me.pnl_その他.Size = New System.Drawing.Size(424, 50)
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton12)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton13)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton14)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton15)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton17)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_サービス種別
        '
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_初期加算)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_医療訪問看護減算日割)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_宿泊サービス)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_特別指示減算)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_訪問介護サービス)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_訪問看護サービス)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_通所サービス)
        Me.pnl_サービス種別.Location = New System.Drawing.Point(8, 20)
        Me.pnl_サービス種別.Name = "pnl_サービス種別"
        Me.pnl_サービス種別.Size = New System.Drawing.Size(424, 134)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton10)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton11)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton16)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton8)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton9)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_小規模多機能系_訪問看護体制強化加算
        '
        Me.pnl_小規模多機能系_訪問看護体制強化加算.Controls.Add(Me.radio看護体制強化加算_Ⅰ)
        Me.pnl_小規模多機能系_訪問看護体制強化加算.Controls.Add(Me.radio看護体制強化加算_Ⅱ)
        Me.pnl_小規模多機能系_訪問看護体制強化加算.Controls.Add(Me.radio看護体制強化加算_なし)
        Me.pnl_小規模多機能系_訪問看護体制強化加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_小規模多機能系_訪問看護体制強化加算.Name = "pnl_小規模多機能系_訪問看護体制強化加算"
        Me.pnl_小規模多機能系_訪問看護体制強化加算.Size = New System.Drawing.Size(424, 78)
        '
        'pnl_小規模多機能系_認知症加算
        '
        Me.pnl_小規模多機能系_認知症加算.Controls.Add(Me.RadioButton1)
        Me.pnl_小規模多機能系_認知症加算.Controls.Add(Me.RadioButton6)
        Me.pnl_小規模多機能系_認知症加算.Controls.Add(Me.RadioButton7)
        Me.pnl_小規模多機能系_認知症加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_小規模多機能系_認知症加算.Name = "pnl_小規模多機能系_認知症加算"
        Me.pnl_小規模多機能系_認知症加算.Size = New System.Drawing.Size(424, 78)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Location = New System.Drawing.Point(8, 20)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(424, 78)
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
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton1.Text = "RadioButton1"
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
        'RadioButton16
        '
        Me.RadioButton16.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton16.Text = "RadioButton16"
        '
        'RadioButton17
        '
        Me.RadioButton17.Location = New System.Drawing.Point(8, 76)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton17.Text = "RadioButton17"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(216, 20)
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
        'radioサービス種別_医療訪問看護減算日割
        '
        Me.radioサービス種別_医療訪問看護減算日割.Location = New System.Drawing.Point(216, 20)
        Me.radioサービス種別_医療訪問看護減算日割.Name = "radioサービス種別_医療訪問看護減算日割"
        Me.radioサービス種別_医療訪問看護減算日割.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_医療訪問看護減算日割.Text = "サービス種別_医療訪問看護減算日割"
        '
        'radioサービス種別_宿泊サービス
        '
        Me.radioサービス種別_宿泊サービス.Location = New System.Drawing.Point(8, 48)
        Me.radioサービス種別_宿泊サービス.Name = "radioサービス種別_宿泊サービス"
        Me.radioサービス種別_宿泊サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_宿泊サービス.Text = "サービス種別_宿泊サービス"
        '
        'radioサービス種別_特別指示減算
        '
        Me.radioサービス種別_特別指示減算.Location = New System.Drawing.Point(216, 48)
        Me.radioサービス種別_特別指示減算.Name = "radioサービス種別_特別指示減算"
        Me.radioサービス種別_特別指示減算.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_特別指示減算.Text = "サービス種別_特別指示減算"
        '
        'radioサービス種別_訪問介護サービス
        '
        Me.radioサービス種別_訪問介護サービス.Location = New System.Drawing.Point(8, 76)
        Me.radioサービス種別_訪問介護サービス.Name = "radioサービス種別_訪問介護サービス"
        Me.radioサービス種別_訪問介護サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_訪問介護サービス.Text = "サービス種別_訪問介護サービス"
        '
        'radioサービス種別_訪問看護サービス
        '
        Me.radioサービス種別_訪問看護サービス.Location = New System.Drawing.Point(216, 76)
        Me.radioサービス種別_訪問看護サービス.Name = "radioサービス種別_訪問看護サービス"
        Me.radioサービス種別_訪問看護サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_訪問看護サービス.Text = "サービス種別_訪問看護サービス"
        '
        'radioサービス種別_通所サービス
        '
        Me.radioサービス種別_通所サービス.Location = New System.Drawing.Point(8, 104)
        Me.radioサービス種別_通所サービス.Name = "radioサービス種別_通所サービス"
        Me.radioサービス種別_通所サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_通所サービス.Text = "サービス種別_通所サービス"
        '
        'radio減算_なし
        '
        Me.radio減算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio減算_なし.Name = "radio減算_なし"
        Me.radio減算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio減算_なし.Text = "減算_なし"
        '
        'radio減算_定員超過
        '
        Me.radio減算_定員超過.Location = New System.Drawing.Point(216, 20)
        Me.radio減算_定員超過.Name = "radio減算_定員超過"
        Me.radio減算_定員超過.Size = New System.Drawing.Size(200, 22)
        Me.radio減算_定員超過.Text = "減算_定員超過"
        '
        'radio減算_職員欠員
        '
        Me.radio減算_職員欠員.Location = New System.Drawing.Point(8, 48)
        Me.radio減算_職員欠員.Name = "radio減算_職員欠員"
        Me.radio減算_職員欠員.Size = New System.Drawing.Size(200, 22)
        Me.radio減算_職員欠員.Text = "減算_職員欠員"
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
        'radio看護体制強化加算_Ⅰ
        '
        Me.radio看護体制強化加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.radio看護体制強化加算_Ⅰ.Name = "radio看護体制強化加算_Ⅰ"
        Me.radio看護体制強化加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護体制強化加算_Ⅰ.Text = "看護体制強化加算_Ⅰ"
        '
        'radio看護体制強化加算_Ⅱ
        '
        Me.radio看護体制強化加算_Ⅱ.Location = New System.Drawing.Point(216, 20)
        Me.radio看護体制強化加算_Ⅱ.Name = "radio看護体制強化加算_Ⅱ"
        Me.radio看護体制強化加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護体制強化加算_Ⅱ.Text = "看護体制強化加算_Ⅱ"
        '
        'radio看護体制強化加算_なし
        '
        Me.radio看護体制強化加算_なし.Location = New System.Drawing.Point(8, 48)
        Me.radio看護体制強化加算_なし.Name = "radio看護体制強化加算_なし"
        Me.radio看護体制強化加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio看護体制強化加算_なし.Text = "看護体制強化加算_なし"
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
        'f吹き出し_77_看護小規模多機能
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.Panel13)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chkサテライト未整備)
        Me.Controls.Add(Me.chk事業開始加算)
        Me.Controls.Add(Me.chk医療訪問看護減算)
        Me.Controls.Add(Me.chk栄養スクリーニング加算)
        Me.Controls.Add(Me.chk特別管理加算)
        Me.Controls.Add(Me.chk緊急時訪問加算)
        Me.Controls.Add(Me.chk総合マネジメント加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk訪問体制強化加算)
        Me.Controls.Add(Me.chk訪問看護体制減算)
        Me.Controls.Add(Me.chk退院時共同指導加算)
        Me.Controls.Add(Me.chk過少サービスに対する減算)
        Me.Controls.Add(Me.cmb市町村独自加算)
        Me.Controls.Add(Me.cmb日割_終了日)
        Me.Controls.Add(Me.cmb日割_開始日)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.date死亡日)
        Me.Controls.Add(Me.grp_その他)
        Me.Controls.Add(Me.grp_サービス提供強化加算)
        Me.Controls.Add(Me.grp_サービス種別)
        Me.Controls.Add(Me.grp_介護職員処遇改善加算)
        Me.Controls.Add(Me.grp_小規模多機能系_訪問看護体制強化加算)
        Me.Controls.Add(Me.grp_小規模多機能系_認知症加算)
        Me.Controls.Add(Me.grp_減算指定)
        Me.Controls.Add(Me.grp_特定処遇改善加算)
        Me.Controls.Add(Me.grp_給付単位)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl提供期間)
        Me.Controls.Add(Me.lbl日割り期間)
        Me.Controls.Add(Me.lbl栄養スクリーニング前回算定年月)
        Me.Controls.Add(Me.panelターミナルケア)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl中山間)
        Me.Controls.Add(Me.pnl看護体制強化加算)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.zBase退院時共同指導加算_回数など)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_77_看護小規模多機能"
        Me.ShowInTaskbar = False
        Me.Text = "f吹き出し_77_看護小規模多機能"
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_その他.ResumeLayout(False)
        Me.grp_サービス提供強化加算.ResumeLayout(False)
        Me.grp_サービス種別.ResumeLayout(False)
        Me.grp_介護職員処遇改善加算.ResumeLayout(False)
        Me.grp_小規模多機能系_訪問看護体制強化加算.ResumeLayout(False)
        Me.grp_小規模多機能系_認知症加算.ResumeLayout(False)
        Me.grp_減算指定.ResumeLayout(False)
        Me.grp_特定処遇改善加算.ResumeLayout(False)
        Me.grp_給付単位.ResumeLayout(False)
        Me.panelターミナルケア.ResumeLayout(False)
        Me.pnl中山間.ResumeLayout(False)
        Me.zBase退院時共同指導加算_回数など.ResumeLayout(False)
        Me.pnl_その他.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_サービス種別.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_小規模多機能系_訪問看護体制強化加算.ResumeLayout(False)
        Me.pnl_小規模多機能系_認知症加算.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_給付単位.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chkサテライト未整備 As System.Windows.Forms.CheckBox
    Friend WithEvents chk事業開始加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk医療訪問看護減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養スクリーニング加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特別管理加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急時訪問加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk総合マネジメント加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護体制減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk過少サービスに対する減算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb市町村独自加算 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents date死亡日 As FirstCareV5.MyDate
    Friend WithEvents grp_その他 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_サービス提供強化加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_サービス種別 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_介護職員処遇改善加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_小規模多機能系_訪問看護体制強化加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_小規模多機能系_認知症加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_減算指定 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_特定処遇改善加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_給付単位 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl提供期間 As System.Windows.Forms.Label
    Friend WithEvents lbl日割り期間 As System.Windows.Forms.Label
    Friend WithEvents lbl栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
    Friend WithEvents panelターミナルケア As System.Windows.Forms.Panel
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl中山間 As System.Windows.Forms.Panel
    Friend WithEvents pnl看護体制強化加算 As System.Windows.Forms.Panel
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents zBase退院時共同指導加算_回数など As System.Windows.Forms.Panel
    Friend WithEvents chkターミナルケア As System.Windows.Forms.CheckBox
    Friend WithEvents chk中山間利用者加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_1回目 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_2回目 As System.Windows.Forms.CheckBox
    Friend WithEvents date退院時共同指導加算1回目_指導日 As FirstCareV5.MyDate
    Friend WithEvents date退院時共同指導加算2回目_指導日 As FirstCareV5.MyDate
    Friend WithEvents pnl_その他 As System.Windows.Forms.Panel
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_サービス種別 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_小規模多機能系_訪問看護体制強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_小規模多機能系_認知症加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_給付単位 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_初期加算 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_医療訪問看護減算日割 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_宿泊サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_特別指示減算 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_訪問介護サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_訪問看護サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_通所サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護体制強化加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護体制強化加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護体制強化加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅱ As System.Windows.Forms.RadioButton
End Class
