' The plainest form of f吹き出し_A5_通所型サービス: the controls c吹き出し_月間_A5_通所型サービス.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_A5_通所型サービス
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
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk事業所評価加算 = New System.Windows.Forms.CheckBox()
        Me.chk口腔機能向上加算 = New System.Windows.Forms.CheckBox()
        Me.chk同一建物減算 = New System.Windows.Forms.CheckBox()
        Me.chk居住者サービス加算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養スクリーニング加算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養改善加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活機能向上グループ活動加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活機能向上連携加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk運動器機能向上加算 = New System.Windows.Forms.CheckBox()
        Me.cmbサテライト情報 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl日割り期間 = New System.Windows.Forms.Label()
        Me.lbl栄養スクリーニング前回算定年月 = New System.Windows.Forms.Label()
        Me.lbl栄養スクリーニング加算 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_単位_提供時間 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_給付単位 = New System.Windows.Forms.Panel()
        Me.pnl_通所介護費区分 = New System.Windows.Forms.Panel()
        Me.pnl_選択的サービス複数実施加算 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radio単位1_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位2_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位3_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_回数 = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.radio通所介護費区分_1 = New System.Windows.Forms.RadioButton()
        Me.radio通所介護費区分_2 = New System.Windows.Forms.RadioButton()
        Me.radio選択的サービス複数実施_Ⅰ1 = New System.Windows.Forms.RadioButton()
        Me.radio選択的サービス複数実施_Ⅰ2 = New System.Windows.Forms.RadioButton()
        Me.radio選択的サービス複数実施_Ⅰ3 = New System.Windows.Forms.RadioButton()
        Me.radio選択的サービス複数実施_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio選択的サービス複数実施_なし = New System.Windows.Forms.RadioButton()
        Me.rdoサービス提供体制強化加算_Ⅰ1 = New System.Windows.Forms.RadioButton()
        Me.rdoサービス提供体制強化加算_Ⅰ2 = New System.Windows.Forms.RadioButton()
        Me.rdoサービス提供体制強化加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.rdoサービス提供体制強化加算_なし = New System.Windows.Forms.RadioButton()
        Me.rdo介護職員処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rdo介護職員処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.rdo介護職員処遇改善加算_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.rdo介護職員処遇改善加算_Ⅳ = New System.Windows.Forms.RadioButton()
        Me.rdo介護職員処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.rdo処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel7.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_単位_提供時間.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_給付単位.SuspendLayout()
        Me.pnl_通所介護費区分.SuspendLayout()
        Me.pnl_選択的サービス複数実施加算.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel7.Location = New System.Drawing.Point(8, 8)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(440, 50)
        '
        'Panel8
        '
        Me.Panel8.Location = New System.Drawing.Point(456, 8)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(200, 40)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(664, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(822, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(8, 64)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk事業所評価加算
        '
        Me.chk事業所評価加算.Location = New System.Drawing.Point(166, 64)
        Me.chk事業所評価加算.Name = "chk事業所評価加算"
        Me.chk事業所評価加算.Size = New System.Drawing.Size(200, 22)
        Me.chk事業所評価加算.Text = "事業所評価加算"
        '
        'chk口腔機能向上加算
        '
        Me.chk口腔機能向上加算.Location = New System.Drawing.Point(374, 64)
        Me.chk口腔機能向上加算.Name = "chk口腔機能向上加算"
        Me.chk口腔機能向上加算.Size = New System.Drawing.Size(200, 22)
        Me.chk口腔機能向上加算.Text = "口腔機能向上加算"
        '
        'chk同一建物減算
        '
        Me.chk同一建物減算.Location = New System.Drawing.Point(582, 64)
        Me.chk同一建物減算.Name = "chk同一建物減算"
        Me.chk同一建物減算.Size = New System.Drawing.Size(200, 22)
        Me.chk同一建物減算.Text = "同一建物減算"
        '
        'chk居住者サービス加算
        '
        Me.chk居住者サービス加算.Location = New System.Drawing.Point(790, 64)
        Me.chk居住者サービス加算.Name = "chk居住者サービス加算"
        Me.chk居住者サービス加算.Size = New System.Drawing.Size(200, 22)
        Me.chk居住者サービス加算.Text = "居住者サービス加算"
        '
        'chk栄養スクリーニング加算
        '
        Me.chk栄養スクリーニング加算.Location = New System.Drawing.Point(8, 98)
        Me.chk栄養スクリーニング加算.Name = "chk栄養スクリーニング加算"
        Me.chk栄養スクリーニング加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'chk栄養改善加算
        '
        Me.chk栄養改善加算.Location = New System.Drawing.Point(216, 98)
        Me.chk栄養改善加算.Name = "chk栄養改善加算"
        Me.chk栄養改善加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養改善加算.Text = "栄養改善加算"
        '
        'chk生活機能向上グループ活動加算
        '
        Me.chk生活機能向上グループ活動加算.Location = New System.Drawing.Point(424, 98)
        Me.chk生活機能向上グループ活動加算.Name = "chk生活機能向上グループ活動加算"
        Me.chk生活機能向上グループ活動加算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活機能向上グループ活動加算.Text = "生活機能向上グループ活動加算"
        '
        'chk生活機能向上連携加算
        '
        Me.chk生活機能向上連携加算.Location = New System.Drawing.Point(632, 98)
        Me.chk生活機能向上連携加算.Name = "chk生活機能向上連携加算"
        Me.chk生活機能向上連携加算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活機能向上連携加算.Text = "生活機能向上連携加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(8, 126)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk運動器機能向上加算
        '
        Me.chk運動器機能向上加算.Location = New System.Drawing.Point(216, 126)
        Me.chk運動器機能向上加算.Name = "chk運動器機能向上加算"
        Me.chk運動器機能向上加算.Size = New System.Drawing.Size(200, 22)
        Me.chk運動器機能向上加算.Text = "運動器機能向上加算"
        '
        'cmbサテライト情報
        '
        Me.cmbサテライト情報.Location = New System.Drawing.Point(424, 126)
        Me.cmbサテライト情報.Name = "cmbサテライト情報"
        Me.cmbサテライト情報.Size = New System.Drawing.Size(150, 22)
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.Location = New System.Drawing.Point(582, 126)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(150, 22)
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.Location = New System.Drawing.Point(740, 126)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 154)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(246, 154)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(404, 154)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(562, 154)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(720, 154)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        Me.lbl事業所名称.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所名称.Text = "事業所名称"
        '
        'lbl事業所提供地域
        '
        Me.lbl事業所提供地域.Location = New System.Drawing.Point(8, 20)
        Me.lbl事業所提供地域.Name = "lbl事業所提供地域"
        Me.lbl事業所提供地域.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所提供地域.Text = "事業所提供地域"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(8, 340)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.Location = New System.Drawing.Point(166, 340)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl日割り期間.Text = "日割り期間"
        '
        'lbl栄養スクリーニング前回算定年月
        '
        Me.lbl栄養スクリーニング前回算定年月.Location = New System.Drawing.Point(324, 340)
        Me.lbl栄養スクリーニング前回算定年月.Name = "lbl栄養スクリーニング前回算定年月"
        Me.lbl栄養スクリーニング前回算定年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング前回算定年月.Text = "栄養スクリーニング前回算定年月"
        '
        'lbl栄養スクリーニング加算
        '
        Me.lbl栄養スクリーニング加算.Location = New System.Drawing.Point(482, 340)
        Me.lbl栄養スクリーニング加算.Name = "lbl栄養スクリーニング加算"
        Me.lbl栄養スクリーニング加算.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(640, 340)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.rdoサービス提供体制強化加算_なし)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.rdoサービス提供体制強化加算_Ⅰ1)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.rdoサービス提供体制強化加算_Ⅰ2)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.rdoサービス提供体制強化加算_Ⅱ)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 406)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rdo介護職員処遇改善加算_なし)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rdo介護職員処遇改善加算_Ⅰ)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rdo介護職員処遇改善加算_Ⅱ)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rdo介護職員処遇改善加算_Ⅲ)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rdo介護職員処遇改善加算_Ⅳ)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rdo処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 406)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_単位_提供時間
        '
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位1_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位2_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位3_提供時間)
        Me.pnl_単位_提供時間.Location = New System.Drawing.Point(8, 514)
        Me.pnl_単位_提供時間.Name = "pnl_単位_提供時間"
        Me.pnl_単位_提供時間.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Location = New System.Drawing.Point(456, 514)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_給付単位
        '
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_１ヶ月)
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_日割り)
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_回数)
        Me.pnl_給付単位.Location = New System.Drawing.Point(8, 596)
        Me.pnl_給付単位.Name = "pnl_給付単位"
        Me.pnl_給付単位.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_通所介護費区分
        '
        Me.pnl_通所介護費区分.Controls.Add(Me.radio通所介護費区分_1)
        Me.pnl_通所介護費区分.Controls.Add(Me.radio通所介護費区分_2)
        Me.pnl_通所介護費区分.Location = New System.Drawing.Point(456, 596)
        Me.pnl_通所介護費区分.Name = "pnl_通所介護費区分"
        Me.pnl_通所介護費区分.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_選択的サービス複数実施加算
        '
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.radio選択的サービス複数実施_なし)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.radio選択的サービス複数実施_Ⅰ1)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.radio選択的サービス複数実施_Ⅰ2)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.radio選択的サービス複数実施_Ⅰ3)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.radio選択的サービス複数実施_Ⅱ)
        Me.pnl_選択的サービス複数実施加算.Location = New System.Drawing.Point(8, 678)
        Me.pnl_選択的サービス複数実施加算.Name = "pnl_選択的サービス複数実施加算"
        Me.pnl_選択的サービス複数実施加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(456, 678)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 76)
        '
        'radio単位1_提供時間
        '
        Me.radio単位1_提供時間.Location = New System.Drawing.Point(8, 20)
        Me.radio単位1_提供時間.Name = "radio単位1_提供時間"
        Me.radio単位1_提供時間.Size = New System.Drawing.Size(200, 22)
        Me.radio単位1_提供時間.Text = "単位1_提供時間"
        '
        'radio単位2_提供時間
        '
        Me.radio単位2_提供時間.Location = New System.Drawing.Point(224, 20)
        Me.radio単位2_提供時間.Name = "radio単位2_提供時間"
        Me.radio単位2_提供時間.Size = New System.Drawing.Size(200, 22)
        Me.radio単位2_提供時間.Text = "単位2_提供時間"
        '
        'radio単位3_提供時間
        '
        Me.radio単位3_提供時間.Location = New System.Drawing.Point(8, 46)
        Me.radio単位3_提供時間.Name = "radio単位3_提供時間"
        Me.radio単位3_提供時間.Size = New System.Drawing.Size(200, 22)
        Me.radio単位3_提供時間.Text = "単位3_提供時間"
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
        Me.radio減算_定員超過.Location = New System.Drawing.Point(8, 46)
        Me.radio減算_定員超過.Name = "radio減算_定員超過"
        Me.radio減算_定員超過.Size = New System.Drawing.Size(200, 22)
        Me.radio減算_定員超過.Text = "減算_定員超過"
        '
        'radio減算_職員欠員
        '
        Me.radio減算_職員欠員.Location = New System.Drawing.Point(224, 20)
        Me.radio減算_職員欠員.Name = "radio減算_職員欠員"
        Me.radio減算_職員欠員.Size = New System.Drawing.Size(200, 22)
        Me.radio減算_職員欠員.Text = "減算_職員欠員"
        '
        'radio特定処遇改善加算_Ⅰ
        '
        Me.radio特定処遇改善加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.radio特定処遇改善加算_Ⅰ.Name = "radio特定処遇改善加算_Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio特定処遇改善加算_Ⅰ.Text = "特定処遇改善加算_Ⅰ"
        '
        'radio特定処遇改善加算_Ⅱ
        '
        Me.radio特定処遇改善加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.radio特定処遇改善加算_Ⅱ.Name = "radio特定処遇改善加算_Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio特定処遇改善加算_Ⅱ.Text = "特定処遇改善加算_Ⅱ"
        '
        'radio特定処遇改善加算_なし
        '
        Me.radio特定処遇改善加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio特定処遇改善加算_なし.Name = "radio特定処遇改善加算_なし"
        Me.radio特定処遇改善加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio特定処遇改善加算_なし.Text = "特定処遇改善加算_なし"
        '
        'radio給付単位_回数
        '
        Me.radio給付単位_回数.Location = New System.Drawing.Point(8, 46)
        Me.radio給付単位_回数.Name = "radio給付単位_回数"
        Me.radio給付単位_回数.Size = New System.Drawing.Size(200, 22)
        Me.radio給付単位_回数.Text = "給付単位_回数"
        '
        'radio給付単位_日割り
        '
        Me.radio給付単位_日割り.Location = New System.Drawing.Point(224, 20)
        Me.radio給付単位_日割り.Name = "radio給付単位_日割り"
        Me.radio給付単位_日割り.Size = New System.Drawing.Size(200, 22)
        Me.radio給付単位_日割り.Text = "給付単位_日割り"
        '
        'radio給付単位_１ヶ月
        '
        Me.radio給付単位_１ヶ月.Location = New System.Drawing.Point(8, 20)
        Me.radio給付単位_１ヶ月.Name = "radio給付単位_１ヶ月"
        Me.radio給付単位_１ヶ月.Size = New System.Drawing.Size(200, 22)
        Me.radio給付単位_１ヶ月.Text = "給付単位_１ヶ月"
        '
        'radio通所介護費区分_1
        '
        Me.radio通所介護費区分_1.Location = New System.Drawing.Point(8, 20)
        Me.radio通所介護費区分_1.Name = "radio通所介護費区分_1"
        Me.radio通所介護費区分_1.Size = New System.Drawing.Size(200, 22)
        Me.radio通所介護費区分_1.Text = "通所介護費区分_1"
        '
        'radio通所介護費区分_2
        '
        Me.radio通所介護費区分_2.Location = New System.Drawing.Point(224, 20)
        Me.radio通所介護費区分_2.Name = "radio通所介護費区分_2"
        Me.radio通所介護費区分_2.Size = New System.Drawing.Size(200, 22)
        Me.radio通所介護費区分_2.Text = "通所介護費区分_2"
        '
        'radio選択的サービス複数実施_Ⅰ1
        '
        Me.radio選択的サービス複数実施_Ⅰ1.Location = New System.Drawing.Point(224, 20)
        Me.radio選択的サービス複数実施_Ⅰ1.Name = "radio選択的サービス複数実施_Ⅰ1"
        Me.radio選択的サービス複数実施_Ⅰ1.Size = New System.Drawing.Size(200, 22)
        Me.radio選択的サービス複数実施_Ⅰ1.Text = "選択的サービス複数実施_Ⅰ1"
        '
        'radio選択的サービス複数実施_Ⅰ2
        '
        Me.radio選択的サービス複数実施_Ⅰ2.Location = New System.Drawing.Point(8, 46)
        Me.radio選択的サービス複数実施_Ⅰ2.Name = "radio選択的サービス複数実施_Ⅰ2"
        Me.radio選択的サービス複数実施_Ⅰ2.Size = New System.Drawing.Size(200, 22)
        Me.radio選択的サービス複数実施_Ⅰ2.Text = "選択的サービス複数実施_Ⅰ2"
        '
        'radio選択的サービス複数実施_Ⅰ3
        '
        Me.radio選択的サービス複数実施_Ⅰ3.Location = New System.Drawing.Point(224, 46)
        Me.radio選択的サービス複数実施_Ⅰ3.Name = "radio選択的サービス複数実施_Ⅰ3"
        Me.radio選択的サービス複数実施_Ⅰ3.Size = New System.Drawing.Size(200, 22)
        Me.radio選択的サービス複数実施_Ⅰ3.Text = "選択的サービス複数実施_Ⅰ3"
        '
        'radio選択的サービス複数実施_Ⅱ
        '
        Me.radio選択的サービス複数実施_Ⅱ.Location = New System.Drawing.Point(8, 72)
        Me.radio選択的サービス複数実施_Ⅱ.Name = "radio選択的サービス複数実施_Ⅱ"
        Me.radio選択的サービス複数実施_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio選択的サービス複数実施_Ⅱ.Text = "選択的サービス複数実施_Ⅱ"
        '
        'radio選択的サービス複数実施_なし
        '
        Me.radio選択的サービス複数実施_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio選択的サービス複数実施_なし.Name = "radio選択的サービス複数実施_なし"
        Me.radio選択的サービス複数実施_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio選択的サービス複数実施_なし.Text = "選択的サービス複数実施_なし"
        '
        'rdoサービス提供体制強化加算_Ⅰ1
        '
        Me.rdoサービス提供体制強化加算_Ⅰ1.Location = New System.Drawing.Point(224, 20)
        Me.rdoサービス提供体制強化加算_Ⅰ1.Name = "rdoサービス提供体制強化加算_Ⅰ1"
        Me.rdoサービス提供体制強化加算_Ⅰ1.Size = New System.Drawing.Size(200, 22)
        Me.rdoサービス提供体制強化加算_Ⅰ1.Text = "サービス提供体制強化加算_Ⅰ1"
        '
        'rdoサービス提供体制強化加算_Ⅰ2
        '
        Me.rdoサービス提供体制強化加算_Ⅰ2.Location = New System.Drawing.Point(8, 46)
        Me.rdoサービス提供体制強化加算_Ⅰ2.Name = "rdoサービス提供体制強化加算_Ⅰ2"
        Me.rdoサービス提供体制強化加算_Ⅰ2.Size = New System.Drawing.Size(200, 22)
        Me.rdoサービス提供体制強化加算_Ⅰ2.Text = "サービス提供体制強化加算_Ⅰ2"
        '
        'rdoサービス提供体制強化加算_Ⅱ
        '
        Me.rdoサービス提供体制強化加算_Ⅱ.Location = New System.Drawing.Point(224, 46)
        Me.rdoサービス提供体制強化加算_Ⅱ.Name = "rdoサービス提供体制強化加算_Ⅱ"
        Me.rdoサービス提供体制強化加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rdoサービス提供体制強化加算_Ⅱ.Text = "サービス提供体制強化加算_Ⅱ"
        '
        'rdoサービス提供体制強化加算_なし
        '
        Me.rdoサービス提供体制強化加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.rdoサービス提供体制強化加算_なし.Name = "rdoサービス提供体制強化加算_なし"
        Me.rdoサービス提供体制強化加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.rdoサービス提供体制強化加算_なし.Text = "サービス提供体制強化加算_なし"
        '
        'rdo介護職員処遇改善加算_Ⅰ
        '
        Me.rdo介護職員処遇改善加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.rdo介護職員処遇改善加算_Ⅰ.Name = "rdo介護職員処遇改善加算_Ⅰ"
        Me.rdo介護職員処遇改善加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rdo介護職員処遇改善加算_Ⅰ.Text = "介護職員処遇改善加算_Ⅰ"
        '
        'rdo介護職員処遇改善加算_Ⅱ
        '
        Me.rdo介護職員処遇改善加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.rdo介護職員処遇改善加算_Ⅱ.Name = "rdo介護職員処遇改善加算_Ⅱ"
        Me.rdo介護職員処遇改善加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rdo介護職員処遇改善加算_Ⅱ.Text = "介護職員処遇改善加算_Ⅱ"
        '
        'rdo介護職員処遇改善加算_Ⅲ
        '
        Me.rdo介護職員処遇改善加算_Ⅲ.Location = New System.Drawing.Point(224, 46)
        Me.rdo介護職員処遇改善加算_Ⅲ.Name = "rdo介護職員処遇改善加算_Ⅲ"
        Me.rdo介護職員処遇改善加算_Ⅲ.Size = New System.Drawing.Size(200, 22)
        Me.rdo介護職員処遇改善加算_Ⅲ.Text = "介護職員処遇改善加算_Ⅲ"
        '
        'rdo介護職員処遇改善加算_Ⅳ
        '
        Me.rdo介護職員処遇改善加算_Ⅳ.Location = New System.Drawing.Point(8, 72)
        Me.rdo介護職員処遇改善加算_Ⅳ.Name = "rdo介護職員処遇改善加算_Ⅳ"
        Me.rdo介護職員処遇改善加算_Ⅳ.Size = New System.Drawing.Size(200, 22)
        Me.rdo介護職員処遇改善加算_Ⅳ.Text = "介護職員処遇改善加算_Ⅳ"
        '
        'rdo介護職員処遇改善加算_なし
        '
        Me.rdo介護職員処遇改善加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.rdo介護職員処遇改善加算_なし.Name = "rdo介護職員処遇改善加算_なし"
        Me.rdo介護職員処遇改善加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.rdo介護職員処遇改善加算_なし.Text = "介護職員処遇改善加算_なし"
        '
        'rdo処遇改善加算Ⅴ
        '
        Me.rdo処遇改善加算Ⅴ.Location = New System.Drawing.Point(224, 72)
        Me.rdo処遇改善加算Ⅴ.Name = "rdo処遇改善加算Ⅴ"
        Me.rdo処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rdo処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(8, 786)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(116, 786)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_A5_通所型サービス
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 816)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk事業所評価加算)
        Me.Controls.Add(Me.chk口腔機能向上加算)
        Me.Controls.Add(Me.chk同一建物減算)
        Me.Controls.Add(Me.chk居住者サービス加算)
        Me.Controls.Add(Me.chk栄養スクリーニング加算)
        Me.Controls.Add(Me.chk栄養改善加算)
        Me.Controls.Add(Me.chk生活機能向上グループ活動加算)
        Me.Controls.Add(Me.chk生活機能向上連携加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk運動器機能向上加算)
        Me.Controls.Add(Me.cmbサテライト情報)
        Me.Controls.Add(Me.cmb日割_終了日)
        Me.Controls.Add(Me.cmb日割_開始日)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl日割り期間)
        Me.Controls.Add(Me.lbl栄養スクリーニング前回算定年月)
        Me.Controls.Add(Me.lbl栄養スクリーニング加算)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_単位_提供時間)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_給付単位)
        Me.Controls.Add(Me.pnl_通所介護費区分)
        Me.Controls.Add(Me.pnl_選択的サービス複数実施加算)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_A5_通所型サービス"
        Me.Text = "f吹き出し_A5_通所型サービス"
        Me.Panel7.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_単位_提供時間.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_給付単位.ResumeLayout(False)
        Me.pnl_通所介護費区分.ResumeLayout(False)
        Me.pnl_選択的サービス複数実施加算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk事業所評価加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk口腔機能向上加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk同一建物減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居住者サービス加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養スクリーニング加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養改善加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活機能向上グループ活動加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活機能向上連携加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk運動器機能向上加算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbサテライト情報 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl日割り期間 As System.Windows.Forms.Label
    Friend WithEvents lbl栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
    Friend WithEvents lbl栄養スクリーニング加算 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_単位_提供時間 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_給付単位 As System.Windows.Forms.Panel
    Friend WithEvents pnl_通所介護費区分 As System.Windows.Forms.Panel
    Friend WithEvents pnl_選択的サービス複数実施加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radio単位1_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位2_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位3_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_回数 As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents radio通所介護費区分_1 As System.Windows.Forms.RadioButton
    Friend WithEvents radio通所介護費区分_2 As System.Windows.Forms.RadioButton
    Friend WithEvents radio選択的サービス複数実施_Ⅰ1 As System.Windows.Forms.RadioButton
    Friend WithEvents radio選択的サービス複数実施_Ⅰ2 As System.Windows.Forms.RadioButton
    Friend WithEvents radio選択的サービス複数実施_Ⅰ3 As System.Windows.Forms.RadioButton
    Friend WithEvents radio選択的サービス複数実施_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio選択的サービス複数実施_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rdoサービス提供体制強化加算_Ⅰ1 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoサービス提供体制強化加算_Ⅰ2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoサービス提供体制強化加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents rdoサービス提供体制強化加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rdo介護職員処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo介護職員処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo介護職員処遇改善加算_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo介護職員処遇改善加算_Ⅳ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo介護職員処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rdo処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
