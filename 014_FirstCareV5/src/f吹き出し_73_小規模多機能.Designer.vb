<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_73_小規模多機能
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
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk同一建物居住減算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養スクリーニング加算 = New System.Windows.Forms.CheckBox()
        Me.chk総合マネジメント体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk訪問体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk過少サービスに対する減算 = New System.Windows.Forms.CheckBox()
        Me.cmb市町村独自加算 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.grp_サービス提供強化加算 = New System.Windows.Forms.GroupBox()
        Me.grp_サービス種別 = New System.Windows.Forms.GroupBox()
        Me.grp_介護職員処遇改善加算 = New System.Windows.Forms.GroupBox()
        Me.grp_小規模多機能系_看護職員配置加算 = New System.Windows.Forms.GroupBox()
        Me.grp_小規模多機能系_認知症加算 = New System.Windows.Forms.GroupBox()
        Me.grp_減算指定 = New System.Windows.Forms.GroupBox()
        Me.grp_特定処遇改善加算 = New System.Windows.Forms.GroupBox()
        Me.grp_生活機能向上連携加算 = New System.Windows.Forms.GroupBox()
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
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl中山間 = New System.Windows.Forms.Panel()
        Me.pnl看取り連携体制加算情報 = New System.Windows.Forms.Panel()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.chk中山間利用者加算 = New System.Windows.Forms.CheckBox()
        Me.cmb看取り_日数 = New System.Windows.Forms.ComboBox()
        Me.date死亡日 = New FirstCareV5.MyDate()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_サービス種別 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_小規模多機能系_看護職員配置加算 = New System.Windows.Forms.Panel()
        Me.pnl_小規模多機能系_認知症加算 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_生活機能向上連携加算 = New System.Windows.Forms.Panel()
        Me.pnl_給付単位 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.rRadio認知症加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_初期加算 = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_宿泊サービス = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_看取り = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_訪問サービス = New System.Windows.Forms.RadioButton()
        Me.radioサービス種別_通所サービス = New System.Windows.Forms.RadioButton()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio生活機能向上連携加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio看護職員配置加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio看護職員配置加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio看護職員配置加算_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.radio看護職員配置加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.radio認知症加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio認知症加算_なし = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.grp_サービス提供強化加算.SuspendLayout()
        Me.grp_サービス種別.SuspendLayout()
        Me.grp_介護職員処遇改善加算.SuspendLayout()
        Me.grp_小規模多機能系_看護職員配置加算.SuspendLayout()
        Me.grp_小規模多機能系_認知症加算.SuspendLayout()
        Me.grp_減算指定.SuspendLayout()
        Me.grp_特定処遇改善加算.SuspendLayout()
        Me.grp_生活機能向上連携加算.SuspendLayout()
        Me.grp_給付単位.SuspendLayout()
        Me.pnl中山間.SuspendLayout()
        Me.pnl看取り連携体制加算情報.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_サービス種別.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_小規模多機能系_看護職員配置加算.SuspendLayout()
        Me.pnl_小規模多機能系_認知症加算.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_生活機能向上連携加算.SuspendLayout()
        Me.pnl_給付単位.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(60, 20)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(76, 8)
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
        Me.btnCancel.Location = New System.Drawing.Point(144, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(302, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(460, 8)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk同一建物居住減算
        '
        Me.chk同一建物居住減算.Location = New System.Drawing.Point(618, 8)
        Me.chk同一建物居住減算.Name = "chk同一建物居住減算"
        Me.chk同一建物居住減算.Size = New System.Drawing.Size(200, 22)
        Me.chk同一建物居住減算.Text = "同一建物居住減算"
        '
        'chk栄養スクリーニング加算
        '
        Me.chk栄養スクリーニング加算.Location = New System.Drawing.Point(8, 42)
        Me.chk栄養スクリーニング加算.Name = "chk栄養スクリーニング加算"
        Me.chk栄養スクリーニング加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'chk総合マネジメント体制強化加算
        '
        Me.chk総合マネジメント体制強化加算.Location = New System.Drawing.Point(216, 42)
        Me.chk総合マネジメント体制強化加算.Name = "chk総合マネジメント体制強化加算"
        Me.chk総合マネジメント体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk総合マネジメント体制強化加算.Text = "総合マネジメント体制強化加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(424, 42)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk訪問体制強化加算
        '
        Me.chk訪問体制強化加算.Location = New System.Drawing.Point(632, 42)
        Me.chk訪問体制強化加算.Name = "chk訪問体制強化加算"
        Me.chk訪問体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk訪問体制強化加算.Text = "訪問体制強化加算"
        '
        'chk過少サービスに対する減算
        '
        Me.chk過少サービスに対する減算.Location = New System.Drawing.Point(8, 70)
        Me.chk過少サービスに対する減算.Name = "chk過少サービスに対する減算"
        Me.chk過少サービスに対する減算.Size = New System.Drawing.Size(200, 22)
        Me.chk過少サービスに対する減算.Text = "過少サービスに対する減算"
        '
        'cmb市町村独自加算
        '
        Me.cmb市町村独自加算.Location = New System.Drawing.Point(216, 70)
        Me.cmb市町村独自加算.Name = "cmb市町村独自加算"
        Me.cmb市町村独自加算.Size = New System.Drawing.Size(200, 22)
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.Location = New System.Drawing.Point(424, 70)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(200, 22)
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.Location = New System.Drawing.Point(632, 70)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(200, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 98)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'grp_サービス提供強化加算
        '
        Me.grp_サービス提供強化加算.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.grp_サービス提供強化加算.Location = New System.Drawing.Point(246, 98)
        Me.grp_サービス提供強化加算.Name = "grp_サービス提供強化加算"
        Me.grp_サービス提供強化加算.Size = New System.Drawing.Size(440, 134)
        Me.grp_サービス提供強化加算.Text = "サービス提供強化加算"
        '
        'grp_サービス種別
        '
        Me.grp_サービス種別.Controls.Add(Me.pnl_サービス種別)
        Me.grp_サービス種別.Location = New System.Drawing.Point(8, 284)
        Me.grp_サービス種別.Name = "grp_サービス種別"
        Me.grp_サービス種別.Size = New System.Drawing.Size(440, 134)
        Me.grp_サービス種別.Text = "サービス種別"
        '
        'grp_介護職員処遇改善加算
        '
        Me.grp_介護職員処遇改善加算.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.grp_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 284)
        Me.grp_介護職員処遇改善加算.Name = "grp_介護職員処遇改善加算"
        Me.grp_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 134)
        Me.grp_介護職員処遇改善加算.Text = "介護職員処遇改善加算"
        '
        'grp_小規模多機能系_看護職員配置加算
        '
        Me.grp_小規模多機能系_看護職員配置加算.Controls.Add(Me.pnl_小規模多機能系_看護職員配置加算)
        Me.grp_小規模多機能系_看護職員配置加算.Location = New System.Drawing.Point(8, 424)
        Me.grp_小規模多機能系_看護職員配置加算.Name = "grp_小規模多機能系_看護職員配置加算"
        Me.grp_小規模多機能系_看護職員配置加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_小規模多機能系_看護職員配置加算.Text = "小規模多機能系_看護職員配置加算"
        '
        'grp_小規模多機能系_認知症加算
        '
        Me.grp_小規模多機能系_認知症加算.Controls.Add(Me.pnl_小規模多機能系_認知症加算)
        Me.grp_小規模多機能系_認知症加算.Location = New System.Drawing.Point(456, 424)
        Me.grp_小規模多機能系_認知症加算.Name = "grp_小規模多機能系_認知症加算"
        Me.grp_小規模多機能系_認知症加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_小規模多機能系_認知症加算.Text = "小規模多機能系_認知症加算"
        '
        'grp_減算指定
        '
        Me.grp_減算指定.Controls.Add(Me.pnl_減算指定)
        Me.grp_減算指定.Location = New System.Drawing.Point(8, 536)
        Me.grp_減算指定.Name = "grp_減算指定"
        Me.grp_減算指定.Size = New System.Drawing.Size(440, 106)
        Me.grp_減算指定.Text = "減算指定"
        '
        'grp_特定処遇改善加算
        '
        Me.grp_特定処遇改善加算.Controls.Add(Me.pnl特定処遇改善加算)
        Me.grp_特定処遇改善加算.Location = New System.Drawing.Point(456, 536)
        Me.grp_特定処遇改善加算.Name = "grp_特定処遇改善加算"
        Me.grp_特定処遇改善加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_特定処遇改善加算.Text = "特定処遇改善加算"
        '
        'grp_生活機能向上連携加算
        '
        Me.grp_生活機能向上連携加算.Controls.Add(Me.pnl_生活機能向上連携加算)
        Me.grp_生活機能向上連携加算.Location = New System.Drawing.Point(8, 648)
        Me.grp_生活機能向上連携加算.Name = "grp_生活機能向上連携加算"
        Me.grp_生活機能向上連携加算.Size = New System.Drawing.Size(440, 106)
        Me.grp_生活機能向上連携加算.Text = "生活機能向上連携加算"
        '
        'grp_給付単位
        '
        Me.grp_給付単位.Controls.Add(Me.pnl_給付単位)
        Me.grp_給付単位.Location = New System.Drawing.Point(456, 648)
        Me.grp_給付単位.Name = "grp_給付単位"
        Me.grp_給付単位.Size = New System.Drawing.Size(440, 78)
        Me.grp_給付単位.Text = "給付単位"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(8, 760)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(166, 760)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(150, 20)
        Me.lblFrom.Text = "From"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(324, 760)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(482, 760)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(640, 760)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所名称.Text = "事業所名称"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(798, 760)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl提供期間
        '
        Me.lbl提供期間.Location = New System.Drawing.Point(8, 786)
        Me.lbl提供期間.Name = "lbl提供期間"
        Me.lbl提供期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl提供期間.Text = "提供期間"
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.Location = New System.Drawing.Point(166, 786)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl日割り期間.Text = "日割り期間"
        '
        'lbl栄養スクリーニング前回算定年月
        '
        Me.lbl栄養スクリーニング前回算定年月.Location = New System.Drawing.Point(324, 786)
        Me.lbl栄養スクリーニング前回算定年月.Name = "lbl栄養スクリーニング前回算定年月"
        Me.lbl栄養スクリーニング前回算定年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング前回算定年月.Text = "栄養スクリーニング前回算定年月"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(482, 786)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl中山間
        '
        Me.pnl中山間.Controls.Add(Me.chk中山間利用者加算)
        Me.pnl中山間.Location = New System.Drawing.Point(590, 786)
        Me.pnl中山間.Name = "pnl中山間"
        Me.pnl中山間.Size = New System.Drawing.Size(216, 50)
        '
        'pnl看取り連携体制加算情報
        '
        Me.pnl看取り連携体制加算情報.Controls.Add(Me.cmb看取り_日数)
        Me.pnl看取り連携体制加算情報.Controls.Add(Me.date死亡日)
        Me.pnl看取り連携体制加算情報.Location = New System.Drawing.Point(8, 852)
        Me.pnl看取り連携体制加算情報.Name = "pnl看取り連携体制加算情報"
        Me.pnl看取り連携体制加算情報.Size = New System.Drawing.Size(374, 50)
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(390, 852)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(498, 852)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'chk中山間利用者加算
        '
        Me.chk中山間利用者加算.Location = New System.Drawing.Point(8, 20)
        Me.chk中山間利用者加算.Name = "chk中山間利用者加算"
        Me.chk中山間利用者加算.Size = New System.Drawing.Size(200, 22)
        Me.chk中山間利用者加算.Text = "中山間利用者加算"
        '
        'cmb看取り_日数
        '
        Me.cmb看取り_日数.Location = New System.Drawing.Point(8, 20)
        Me.cmb看取り_日数.Name = "cmb看取り_日数"
        Me.cmb看取り_日数.Size = New System.Drawing.Size(200, 22)
        '
        'date死亡日
        '
        Me.date死亡日.Location = New System.Drawing.Point(216, 20)
        Me.date死亡日.Name = "date死亡日"
        Me.date死亡日.Size = New System.Drawing.Size(150, 22)
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton13)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton2)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton3)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton4)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton5)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_サービス種別
        '
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_初期加算)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_宿泊サービス)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_看取り)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_訪問サービス)
        Me.pnl_サービス種別.Controls.Add(Me.radioサービス種別_通所サービス)
        Me.pnl_サービス種別.Location = New System.Drawing.Point(8, 20)
        Me.pnl_サービス種別.Name = "pnl_サービス種別"
        Me.pnl_サービス種別.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton10)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton11)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton12)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton8)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton9)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(424, 106)
        '
        'pnl_小規模多機能系_看護職員配置加算
        '
        Me.pnl_小規模多機能系_看護職員配置加算.Controls.Add(Me.radio看護職員配置加算_Ⅰ)
        Me.pnl_小規模多機能系_看護職員配置加算.Controls.Add(Me.radio看護職員配置加算_Ⅱ)
        Me.pnl_小規模多機能系_看護職員配置加算.Controls.Add(Me.radio看護職員配置加算_Ⅲ)
        Me.pnl_小規模多機能系_看護職員配置加算.Controls.Add(Me.radio看護職員配置加算_なし)
        Me.pnl_小規模多機能系_看護職員配置加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_小規模多機能系_看護職員配置加算.Name = "pnl_小規模多機能系_看護職員配置加算"
        Me.pnl_小規模多機能系_看護職員配置加算.Size = New System.Drawing.Size(424, 78)
        '
        'pnl_小規模多機能系_認知症加算
        '
        Me.pnl_小規模多機能系_認知症加算.Controls.Add(Me.rRadio認知症加算_Ⅰ)
        Me.pnl_小規模多機能系_認知症加算.Controls.Add(Me.radio認知症加算_Ⅱ)
        Me.pnl_小規模多機能系_認知症加算.Controls.Add(Me.radio認知症加算_なし)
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
        'pnl_生活機能向上連携加算
        '
        Me.pnl_生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_Ⅰ)
        Me.pnl_生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_Ⅱ)
        Me.pnl_生活機能向上連携加算.Controls.Add(Me.radio生活機能向上連携加算_なし)
        Me.pnl_生活機能向上連携加算.Location = New System.Drawing.Point(8, 20)
        Me.pnl_生活機能向上連携加算.Name = "pnl_生活機能向上連携加算"
        Me.pnl_生活機能向上連携加算.Size = New System.Drawing.Size(424, 78)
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
        Me.RadioButton12.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton12.Text = "RadioButton12"
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton13.Text = "RadioButton13"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(216, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton2.Text = "RadioButton2"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton3.Text = "RadioButton3"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(216, 48)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton4.Text = "RadioButton4"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 76)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton5.Text = "RadioButton5"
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
        'rRadio認知症加算_Ⅰ
        '
        Me.rRadio認知症加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.rRadio認知症加算_Ⅰ.Name = "rRadio認知症加算_Ⅰ"
        Me.rRadio認知症加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rRadio認知症加算_Ⅰ.Text = "rRadio認知症加算_Ⅰ"
        '
        'radioサービス種別_初期加算
        '
        Me.radioサービス種別_初期加算.Location = New System.Drawing.Point(8, 20)
        Me.radioサービス種別_初期加算.Name = "radioサービス種別_初期加算"
        Me.radioサービス種別_初期加算.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_初期加算.Text = "サービス種別_初期加算"
        '
        'radioサービス種別_宿泊サービス
        '
        Me.radioサービス種別_宿泊サービス.Location = New System.Drawing.Point(216, 20)
        Me.radioサービス種別_宿泊サービス.Name = "radioサービス種別_宿泊サービス"
        Me.radioサービス種別_宿泊サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_宿泊サービス.Text = "サービス種別_宿泊サービス"
        '
        'radioサービス種別_看取り
        '
        Me.radioサービス種別_看取り.Location = New System.Drawing.Point(8, 48)
        Me.radioサービス種別_看取り.Name = "radioサービス種別_看取り"
        Me.radioサービス種別_看取り.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_看取り.Text = "サービス種別_看取り"
        '
        'radioサービス種別_訪問サービス
        '
        Me.radioサービス種別_訪問サービス.Location = New System.Drawing.Point(216, 48)
        Me.radioサービス種別_訪問サービス.Name = "radioサービス種別_訪問サービス"
        Me.radioサービス種別_訪問サービス.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス種別_訪問サービス.Text = "サービス種別_訪問サービス"
        '
        'radioサービス種別_通所サービス
        '
        Me.radioサービス種別_通所サービス.Location = New System.Drawing.Point(8, 76)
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
        'radio看護職員配置加算_Ⅰ
        '
        Me.radio看護職員配置加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.radio看護職員配置加算_Ⅰ.Name = "radio看護職員配置加算_Ⅰ"
        Me.radio看護職員配置加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護職員配置加算_Ⅰ.Text = "看護職員配置加算_Ⅰ"
        '
        'radio看護職員配置加算_Ⅱ
        '
        Me.radio看護職員配置加算_Ⅱ.Location = New System.Drawing.Point(216, 20)
        Me.radio看護職員配置加算_Ⅱ.Name = "radio看護職員配置加算_Ⅱ"
        Me.radio看護職員配置加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護職員配置加算_Ⅱ.Text = "看護職員配置加算_Ⅱ"
        '
        'radio看護職員配置加算_Ⅲ
        '
        Me.radio看護職員配置加算_Ⅲ.Location = New System.Drawing.Point(8, 48)
        Me.radio看護職員配置加算_Ⅲ.Name = "radio看護職員配置加算_Ⅲ"
        Me.radio看護職員配置加算_Ⅲ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護職員配置加算_Ⅲ.Text = "看護職員配置加算_Ⅲ"
        '
        'radio看護職員配置加算_なし
        '
        Me.radio看護職員配置加算_なし.Location = New System.Drawing.Point(216, 48)
        Me.radio看護職員配置加算_なし.Name = "radio看護職員配置加算_なし"
        Me.radio看護職員配置加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio看護職員配置加算_なし.Text = "看護職員配置加算_なし"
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
        'radio認知症加算_Ⅱ
        '
        Me.radio認知症加算_Ⅱ.Location = New System.Drawing.Point(216, 20)
        Me.radio認知症加算_Ⅱ.Name = "radio認知症加算_Ⅱ"
        Me.radio認知症加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio認知症加算_Ⅱ.Text = "認知症加算_Ⅱ"
        '
        'radio認知症加算_なし
        '
        Me.radio認知症加算_なし.Location = New System.Drawing.Point(8, 48)
        Me.radio認知症加算_なし.Name = "radio認知症加算_なし"
        Me.radio認知症加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio認知症加算_なし.Text = "認知症加算_なし"
        '
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(216, 76)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'f吹き出し_73_小規模多機能
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk同一建物居住減算)
        Me.Controls.Add(Me.chk栄養スクリーニング加算)
        Me.Controls.Add(Me.chk総合マネジメント体制強化加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk訪問体制強化加算)
        Me.Controls.Add(Me.chk過少サービスに対する減算)
        Me.Controls.Add(Me.cmb市町村独自加算)
        Me.Controls.Add(Me.cmb日割_終了日)
        Me.Controls.Add(Me.cmb日割_開始日)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.grp_サービス提供強化加算)
        Me.Controls.Add(Me.grp_サービス種別)
        Me.Controls.Add(Me.grp_介護職員処遇改善加算)
        Me.Controls.Add(Me.grp_小規模多機能系_看護職員配置加算)
        Me.Controls.Add(Me.grp_小規模多機能系_認知症加算)
        Me.Controls.Add(Me.grp_減算指定)
        Me.Controls.Add(Me.grp_特定処遇改善加算)
        Me.Controls.Add(Me.grp_生活機能向上連携加算)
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
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl中山間)
        Me.Controls.Add(Me.pnl看取り連携体制加算情報)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_73_小規模多機能"
        Me.ShowInTaskbar = False
        Me.Text = "f吹き出し_73_小規模多機能"
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_サービス提供強化加算.ResumeLayout(False)
        Me.grp_サービス種別.ResumeLayout(False)
        Me.grp_介護職員処遇改善加算.ResumeLayout(False)
        Me.grp_小規模多機能系_看護職員配置加算.ResumeLayout(False)
        Me.grp_小規模多機能系_認知症加算.ResumeLayout(False)
        Me.grp_減算指定.ResumeLayout(False)
        Me.grp_特定処遇改善加算.ResumeLayout(False)
        Me.grp_生活機能向上連携加算.ResumeLayout(False)
        Me.grp_給付単位.ResumeLayout(False)
        Me.pnl中山間.ResumeLayout(False)
        Me.pnl看取り連携体制加算情報.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_サービス種別.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_小規模多機能系_看護職員配置加算.ResumeLayout(False)
        Me.pnl_小規模多機能系_認知症加算.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_生活機能向上連携加算.ResumeLayout(False)
        Me.pnl_給付単位.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk同一建物居住減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養スクリーニング加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk総合マネジメント体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk過少サービスに対する減算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb市町村独自加算 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents grp_サービス提供強化加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_サービス種別 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_介護職員処遇改善加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_小規模多機能系_看護職員配置加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_小規模多機能系_認知症加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_減算指定 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_特定処遇改善加算 As System.Windows.Forms.GroupBox
    Friend WithEvents grp_生活機能向上連携加算 As System.Windows.Forms.GroupBox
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
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl中山間 As System.Windows.Forms.Panel
    Friend WithEvents pnl看取り連携体制加算情報 As System.Windows.Forms.Panel
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents chk中山間利用者加算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb看取り_日数 As System.Windows.Forms.ComboBox
    Friend WithEvents date死亡日 As FirstCareV5.MyDate
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_サービス種別 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_小規模多機能系_看護職員配置加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_小規模多機能系_認知症加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_生活機能向上連携加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_給付単位 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents rRadio認知症加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_初期加算 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_宿泊サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_看取り As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_訪問サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス種別_通所サービス As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活機能向上連携加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護職員配置加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護職員配置加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護職員配置加算_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護職員配置加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents radio認知症加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio認知症加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
End Class
