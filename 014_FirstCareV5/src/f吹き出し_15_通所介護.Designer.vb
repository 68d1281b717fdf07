' The plainest form of f吹き出し_15_通所介護: the controls c吹き出し_月間_15_通所介護.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_15_通所介護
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
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton393 = New System.Windows.Forms.RadioButton()
        Me.RadioButton394 = New System.Windows.Forms.RadioButton()
        Me.RadioButton395 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton91 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk中重度者ケア体制加算 = New System.Windows.Forms.CheckBox()
        Me.chk個別送迎体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk入浴介助体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk入浴介助加算 = New System.Windows.Forms.CheckBox()
        Me.chk口腔機能向上加算 = New System.Windows.Forms.CheckBox()
        Me.chk同一建物減算 = New System.Windows.Forms.CheckBox()
        Me.chk日常生活上の世話 = New System.Windows.Forms.CheckBox()
        Me.chk栄養スクリーニング加算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養マネジメント加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活機能向上連携加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活相談員配置等加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk認知症加算 = New System.Windows.Forms.CheckBox()
        Me.cmbサテライト情報 = New System.Windows.Forms.ComboBox()
        Me.cmb共生型 = New System.Windows.Forms.ComboBox()
        Me.dateADL維持等加算_ADL測定日 = New FirstCareV5.MyDate年月指定()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.lblADL値 = New System.Windows.Forms.Label()
        Me.lblADL値測定日 = New System.Windows.Forms.Label()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl施設等の区分 = New System.Windows.Forms.Label()
        Me.lbl栄養スクリーニング前回算定年月 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_ADL維持等加算 = New System.Windows.Forms.Panel()
        Me.pnl_RadioButton = New System.Windows.Forms.Panel()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_個別機能訓練加算 = New System.Windows.Forms.Panel()
        Me.pnl_単位_提供時間 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_通所_送迎減算 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radioADL維持等加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radioADL維持等加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radioADL維持等加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio個別機能訓練加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio個別機能訓練加算_ⅠとⅡ = New System.Windows.Forms.RadioButton()
        Me.radio個別機能訓練加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio個別機能訓練加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio単位1_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位2_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位3_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_迎えのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_送りのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_送迎 = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.txtADL維持等加算_摘要 = New System.Windows.Forms.TextBox()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel8.SuspendLayout()
        Me.pnl_ADL維持等加算.SuspendLayout()
        Me.pnl_RadioButton.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_個別機能訓練加算.SuspendLayout()
        Me.pnl_単位_提供時間.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_通所_送迎減算.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "中山間地域利用者"
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(216, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 40)
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(424, 8)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(200, 40)
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel8.Location = New System.Drawing.Point(8, 54)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(440, 50)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton1.Text = "なし"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton2.Text = "Ⅰ"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton3.Text = "Ⅱ"
        '
        'RadioButton393
        '
        Me.RadioButton393.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton393.Name = "RadioButton393"
        Me.RadioButton393.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton393.Text = "Ⅰロ"
        '
        'RadioButton394
        '
        Me.RadioButton394.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton394.Name = "RadioButton394"
        Me.RadioButton394.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton394.Text = "Ⅰイ"
        '
        'RadioButton395
        '
        Me.RadioButton395.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton395.Name = "RadioButton395"
        Me.RadioButton395.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton395.Text = "なし"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton4.Text = "Ⅲ"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton5.Text = "Ⅳ"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "RadioButton6"
        '
        'RadioButton91
        '
        Me.RadioButton91.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton91.Text = "Ⅱ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(456, 54)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(614, 54)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(772, 54)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk中重度者ケア体制加算
        '
        Me.chk中重度者ケア体制加算.Location = New System.Drawing.Point(8, 110)
        Me.chk中重度者ケア体制加算.Name = "chk中重度者ケア体制加算"
        Me.chk中重度者ケア体制加算.Size = New System.Drawing.Size(200, 22)
        Me.chk中重度者ケア体制加算.Text = "中重度者ケア体制加算"
        '
        'chk個別送迎体制強化加算
        '
        Me.chk個別送迎体制強化加算.Location = New System.Drawing.Point(216, 110)
        Me.chk個別送迎体制強化加算.Name = "chk個別送迎体制強化加算"
        Me.chk個別送迎体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk個別送迎体制強化加算.Text = "個別送迎体制強化加算"
        '
        'chk入浴介助体制強化加算
        '
        Me.chk入浴介助体制強化加算.Location = New System.Drawing.Point(424, 110)
        Me.chk入浴介助体制強化加算.Name = "chk入浴介助体制強化加算"
        Me.chk入浴介助体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk入浴介助体制強化加算.Text = "入浴介助体制強化加算"
        '
        'chk入浴介助加算
        '
        Me.chk入浴介助加算.Location = New System.Drawing.Point(632, 110)
        Me.chk入浴介助加算.Name = "chk入浴介助加算"
        Me.chk入浴介助加算.Size = New System.Drawing.Size(200, 22)
        Me.chk入浴介助加算.Text = "入浴介助加算"
        '
        'chk口腔機能向上加算
        '
        Me.chk口腔機能向上加算.Location = New System.Drawing.Point(8, 138)
        Me.chk口腔機能向上加算.Name = "chk口腔機能向上加算"
        Me.chk口腔機能向上加算.Size = New System.Drawing.Size(200, 22)
        Me.chk口腔機能向上加算.Text = "口腔機能向上加算"
        '
        'chk同一建物減算
        '
        Me.chk同一建物減算.Location = New System.Drawing.Point(216, 138)
        Me.chk同一建物減算.Name = "chk同一建物減算"
        Me.chk同一建物減算.Size = New System.Drawing.Size(200, 22)
        Me.chk同一建物減算.Text = "同一建物減算"
        '
        'chk日常生活上の世話
        '
        Me.chk日常生活上の世話.Location = New System.Drawing.Point(424, 138)
        Me.chk日常生活上の世話.Name = "chk日常生活上の世話"
        Me.chk日常生活上の世話.Size = New System.Drawing.Size(200, 22)
        Me.chk日常生活上の世話.Text = "日常生活上の世話"
        '
        'chk栄養スクリーニング加算
        '
        Me.chk栄養スクリーニング加算.Location = New System.Drawing.Point(632, 138)
        Me.chk栄養スクリーニング加算.Name = "chk栄養スクリーニング加算"
        Me.chk栄養スクリーニング加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'chk栄養マネジメント加算
        '
        Me.chk栄養マネジメント加算.Location = New System.Drawing.Point(8, 166)
        Me.chk栄養マネジメント加算.Name = "chk栄養マネジメント加算"
        Me.chk栄養マネジメント加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養マネジメント加算.Text = "栄養マネジメント加算"
        '
        'chk生活機能向上連携加算
        '
        Me.chk生活機能向上連携加算.Location = New System.Drawing.Point(216, 166)
        Me.chk生活機能向上連携加算.Name = "chk生活機能向上連携加算"
        Me.chk生活機能向上連携加算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活機能向上連携加算.Text = "生活機能向上連携加算"
        '
        'chk生活相談員配置等加算
        '
        Me.chk生活相談員配置等加算.Location = New System.Drawing.Point(424, 166)
        Me.chk生活相談員配置等加算.Name = "chk生活相談員配置等加算"
        Me.chk生活相談員配置等加算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活相談員配置等加算.Text = "生活相談員配置等加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(632, 166)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk認知症加算
        '
        Me.chk認知症加算.Location = New System.Drawing.Point(8, 194)
        Me.chk認知症加算.Name = "chk認知症加算"
        Me.chk認知症加算.Size = New System.Drawing.Size(200, 22)
        Me.chk認知症加算.Text = "認知症加算"
        '
        'cmbサテライト情報
        '
        Me.cmbサテライト情報.Location = New System.Drawing.Point(216, 194)
        Me.cmbサテライト情報.Name = "cmbサテライト情報"
        Me.cmbサテライト情報.Size = New System.Drawing.Size(150, 22)
        '
        'cmb共生型
        '
        Me.cmb共生型.Location = New System.Drawing.Point(374, 194)
        Me.cmb共生型.Name = "cmb共生型"
        Me.cmb共生型.Size = New System.Drawing.Size(150, 22)
        '
        'dateADL維持等加算_ADL測定日
        '
        Me.dateADL維持等加算_ADL測定日.Location = New System.Drawing.Point(532, 194)
        Me.dateADL維持等加算_ADL測定日.Name = "dateADL維持等加算_ADL測定日"
        Me.dateADL維持等加算_ADL測定日.Size = New System.Drawing.Size(300, 120)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 320)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'lblADL値
        '
        Me.lblADL値.Location = New System.Drawing.Point(246, 320)
        Me.lblADL値.Name = "lblADL値"
        Me.lblADL値.Size = New System.Drawing.Size(150, 20)
        Me.lblADL値.Text = "ADL値"
        '
        'lblADL値測定日
        '
        Me.lblADL値測定日.Location = New System.Drawing.Point(404, 320)
        Me.lblADL値測定日.Name = "lblADL値測定日"
        Me.lblADL値測定日.Size = New System.Drawing.Size(150, 20)
        Me.lblADL値測定日.Text = "ADL値測定日"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(562, 320)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(720, 320)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 506)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(166, 506)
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
        Me.lbl単位数.Location = New System.Drawing.Point(324, 506)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl施設等の区分
        '
        Me.lbl施設等の区分.Location = New System.Drawing.Point(482, 506)
        Me.lbl施設等の区分.Name = "lbl施設等の区分"
        Me.lbl施設等の区分.Size = New System.Drawing.Size(150, 20)
        Me.lbl施設等の区分.Text = "施設等の区分"
        '
        'lbl栄養スクリーニング前回算定年月
        '
        Me.lbl栄養スクリーニング前回算定年月.Location = New System.Drawing.Point(640, 506)
        Me.lbl栄養スクリーニング前回算定年月.Name = "lbl栄養スクリーニング前回算定年月"
        Me.lbl栄養スクリーニング前回算定年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング前回算定年月.Text = "栄養スクリーニング前回算定年月"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(798, 506)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_ADL維持等加算
        '
        Me.pnl_ADL維持等加算.Controls.Add(Me.radioADL維持等加算_なし)
        Me.pnl_ADL維持等加算.Controls.Add(Me.radioADL維持等加算_Ⅰ)
        Me.pnl_ADL維持等加算.Controls.Add(Me.radioADL維持等加算_Ⅱ)
        Me.pnl_ADL維持等加算.Location = New System.Drawing.Point(8, 572)
        Me.pnl_ADL維持等加算.Name = "pnl_ADL維持等加算"
        Me.pnl_ADL維持等加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_RadioButton
        '
        Me.pnl_RadioButton.Controls.Add(Me.RadioButton6)
        Me.pnl_RadioButton.Location = New System.Drawing.Point(456, 572)
        Me.pnl_RadioButton.Name = "pnl_RadioButton"
        Me.pnl_RadioButton.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton395)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton394)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton393)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton91)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 654)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton1)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton2)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton3)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton4)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton5)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 654)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_個別機能訓練加算
        '
        Me.pnl_個別機能訓練加算.Controls.Add(Me.radio個別機能訓練加算_Ⅰ)
        Me.pnl_個別機能訓練加算.Controls.Add(Me.radio個別機能訓練加算_Ⅱ)
        Me.pnl_個別機能訓練加算.Controls.Add(Me.radio個別機能訓練加算_ⅠとⅡ)
        Me.pnl_個別機能訓練加算.Controls.Add(Me.radio個別機能訓練加算_なし)
        Me.pnl_個別機能訓練加算.Location = New System.Drawing.Point(8, 762)
        Me.pnl_個別機能訓練加算.Name = "pnl_個別機能訓練加算"
        Me.pnl_個別機能訓練加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_単位_提供時間
        '
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位1_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位2_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位3_提供時間)
        Me.pnl_単位_提供時間.Location = New System.Drawing.Point(456, 762)
        Me.pnl_単位_提供時間.Name = "pnl_単位_提供時間"
        Me.pnl_単位_提供時間.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Location = New System.Drawing.Point(8, 844)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_通所_送迎減算
        '
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_なし)
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_送迎)
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_迎えのみ)
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_送りのみ)
        Me.pnl_通所_送迎減算.Location = New System.Drawing.Point(456, 844)
        Me.pnl_通所_送迎減算.Name = "pnl_通所_送迎減算"
        Me.pnl_通所_送迎減算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(8, 926)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 76)
        '
        'radioADL維持等加算_Ⅰ
        '
        Me.radioADL維持等加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.radioADL維持等加算_Ⅰ.Name = "radioADL維持等加算_Ⅰ"
        Me.radioADL維持等加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radioADL維持等加算_Ⅰ.Text = "ADL維持等加算_Ⅰ"
        '
        'radioADL維持等加算_Ⅱ
        '
        Me.radioADL維持等加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.radioADL維持等加算_Ⅱ.Name = "radioADL維持等加算_Ⅱ"
        Me.radioADL維持等加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radioADL維持等加算_Ⅱ.Text = "ADL維持等加算_Ⅱ"
        '
        'radioADL維持等加算_なし
        '
        Me.radioADL維持等加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radioADL維持等加算_なし.Name = "radioADL維持等加算_なし"
        Me.radioADL維持等加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radioADL維持等加算_なし.Text = "ADL維持等加算_なし"
        '
        'radio個別機能訓練加算_Ⅰ
        '
        Me.radio個別機能訓練加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.radio個別機能訓練加算_Ⅰ.Name = "radio個別機能訓練加算_Ⅰ"
        Me.radio個別機能訓練加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio個別機能訓練加算_Ⅰ.Text = "個別機能訓練加算_Ⅰ"
        '
        'radio個別機能訓練加算_ⅠとⅡ
        '
        Me.radio個別機能訓練加算_ⅠとⅡ.Location = New System.Drawing.Point(8, 46)
        Me.radio個別機能訓練加算_ⅠとⅡ.Name = "radio個別機能訓練加算_ⅠとⅡ"
        Me.radio個別機能訓練加算_ⅠとⅡ.Size = New System.Drawing.Size(200, 22)
        Me.radio個別機能訓練加算_ⅠとⅡ.Text = "個別機能訓練加算_ⅠとⅡ"
        '
        'radio個別機能訓練加算_Ⅱ
        '
        Me.radio個別機能訓練加算_Ⅱ.Location = New System.Drawing.Point(224, 20)
        Me.radio個別機能訓練加算_Ⅱ.Name = "radio個別機能訓練加算_Ⅱ"
        Me.radio個別機能訓練加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio個別機能訓練加算_Ⅱ.Text = "個別機能訓練加算_Ⅱ"
        '
        'radio個別機能訓練加算_なし
        '
        Me.radio個別機能訓練加算_なし.Location = New System.Drawing.Point(224, 46)
        Me.radio個別機能訓練加算_なし.Name = "radio個別機能訓練加算_なし"
        Me.radio個別機能訓練加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio個別機能訓練加算_なし.Text = "個別機能訓練加算_なし"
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
        'radio送迎減算_なし
        '
        Me.radio送迎減算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio送迎減算_なし.Name = "radio送迎減算_なし"
        Me.radio送迎減算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎減算_なし.Text = "送迎減算_なし"
        '
        'radio送迎減算_迎えのみ
        '
        Me.radio送迎減算_迎えのみ.Location = New System.Drawing.Point(8, 46)
        Me.radio送迎減算_迎えのみ.Name = "radio送迎減算_迎えのみ"
        Me.radio送迎減算_迎えのみ.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎減算_迎えのみ.Text = "送迎減算_迎えのみ"
        '
        'radio送迎減算_送りのみ
        '
        Me.radio送迎減算_送りのみ.Location = New System.Drawing.Point(224, 46)
        Me.radio送迎減算_送りのみ.Name = "radio送迎減算_送りのみ"
        Me.radio送迎減算_送りのみ.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎減算_送りのみ.Text = "送迎減算_送りのみ"
        '
        'radio送迎減算_送迎
        '
        Me.radio送迎減算_送迎.Location = New System.Drawing.Point(224, 20)
        Me.radio送迎減算_送迎.Name = "radio送迎減算_送迎"
        Me.radio送迎減算_送迎.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎減算_送迎.Text = "送迎減算_送迎"
        '
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(224, 72)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(456, 926)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(564, 926)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'txtADL維持等加算_摘要
        '
        Me.txtADL維持等加算_摘要.Location = New System.Drawing.Point(672, 926)
        Me.txtADL維持等加算_摘要.Name = "txtADL維持等加算_摘要"
        Me.txtADL維持等加算_摘要.Size = New System.Drawing.Size(150, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_15_通所介護
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 1010)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk中重度者ケア体制加算)
        Me.Controls.Add(Me.chk個別送迎体制強化加算)
        Me.Controls.Add(Me.chk入浴介助体制強化加算)
        Me.Controls.Add(Me.chk入浴介助加算)
        Me.Controls.Add(Me.chk口腔機能向上加算)
        Me.Controls.Add(Me.chk同一建物減算)
        Me.Controls.Add(Me.chk日常生活上の世話)
        Me.Controls.Add(Me.chk栄養スクリーニング加算)
        Me.Controls.Add(Me.chk栄養マネジメント加算)
        Me.Controls.Add(Me.chk生活機能向上連携加算)
        Me.Controls.Add(Me.chk生活相談員配置等加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk認知症加算)
        Me.Controls.Add(Me.cmbサテライト情報)
        Me.Controls.Add(Me.cmb共生型)
        Me.Controls.Add(Me.dateADL維持等加算_ADL測定日)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblADL値)
        Me.Controls.Add(Me.lblADL値測定日)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl施設等の区分)
        Me.Controls.Add(Me.lbl栄養スクリーニング前回算定年月)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_ADL維持等加算)
        Me.Controls.Add(Me.pnl_RadioButton)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_個別機能訓練加算)
        Me.Controls.Add(Me.pnl_単位_提供時間)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_通所_送迎減算)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.txtADL維持等加算_摘要)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_15_通所介護"
        Me.Text = "f吹き出し_15_通所介護"
        Me.Panel8.ResumeLayout(False)
        Me.pnl_ADL維持等加算.ResumeLayout(False)
        Me.pnl_RadioButton.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_個別機能訓練加算.ResumeLayout(False)
        Me.pnl_単位_提供時間.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_通所_送迎減算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton393 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton394 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton395 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton91 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk中重度者ケア体制加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk個別送迎体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk入浴介助体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk入浴介助加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk口腔機能向上加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk同一建物減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk日常生活上の世話 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養スクリーニング加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養マネジメント加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活機能向上連携加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活相談員配置等加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知症加算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbサテライト情報 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb共生型 As System.Windows.Forms.ComboBox
    Friend WithEvents dateADL維持等加算_ADL測定日 As FirstCareV5.MyDate年月指定
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblADL値 As System.Windows.Forms.Label
    Friend WithEvents lblADL値測定日 As System.Windows.Forms.Label
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl施設等の区分 As System.Windows.Forms.Label
    Friend WithEvents lbl栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_ADL維持等加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_RadioButton As System.Windows.Forms.Panel
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_個別機能訓練加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_単位_提供時間 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_通所_送迎減算 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radioADL維持等加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radioADL維持等加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radioADL維持等加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio個別機能訓練加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio個別機能訓練加算_ⅠとⅡ As System.Windows.Forms.RadioButton
    Friend WithEvents radio個別機能訓練加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio個別機能訓練加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位1_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位2_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位3_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_迎えのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_送りのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_送迎 As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents txtADL維持等加算_摘要 As System.Windows.Forms.TextBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
