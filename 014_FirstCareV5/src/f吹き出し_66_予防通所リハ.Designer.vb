' The plainest form of f吹き出し_66_予防通所リハ: the controls c吹き出し_月間_66_予防通所リハ.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_66_予防通所リハ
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
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton393 = New System.Windows.Forms.RadioButton()
        Me.RadioButton394 = New System.Windows.Forms.RadioButton()
        Me.RadioButton395 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chkリハビリマネジメント加算 = New System.Windows.Forms.CheckBox()
        Me.chk事業所評価加算 = New System.Windows.Forms.CheckBox()
        Me.chk口腔機能向上加算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養スクリーニング加算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養改善加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活行為向上リハを実施後にリハを継続した場合の減算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk運動器機能向上加算 = New System.Windows.Forms.CheckBox()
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
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_リハ実施加算 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_単位_提供時間 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_給付単位 = New System.Windows.Forms.Panel()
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
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.rdoリハ実施加算_3月以内 = New System.Windows.Forms.RadioButton()
        Me.rdoリハ実施加算_3月超6月以内 = New System.Windows.Forms.RadioButton()
        Me.rdoリハ実施加算_なし = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel5.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_リハ実施加算.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_単位_提供時間.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_給付単位.SuspendLayout()
        Me.pnl_選択的サービス複数実施加算.SuspendLayout()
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
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox5.Text = "同一建物居住減算"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel5.Location = New System.Drawing.Point(424, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(440, 50)
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(8, 64)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(200, 40)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton1.Text = "なし"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton10.Text = "Ⅳ"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton11.Text = "Ⅱ"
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
        Me.RadioButton5.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton5.Text = "なし"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "Ⅰ１"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton7.Text = "Ⅰ２"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton8.Text = "Ⅰ３"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton9.Text = "Ⅱ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(216, 64)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(374, 64)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(532, 64)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chkリハビリマネジメント加算
        '
        Me.chkリハビリマネジメント加算.Location = New System.Drawing.Point(690, 64)
        Me.chkリハビリマネジメント加算.Name = "chkリハビリマネジメント加算"
        Me.chkリハビリマネジメント加算.Size = New System.Drawing.Size(200, 22)
        Me.chkリハビリマネジメント加算.Text = "リハビリマネジメント加算"
        '
        'chk事業所評価加算
        '
        Me.chk事業所評価加算.Location = New System.Drawing.Point(8, 110)
        Me.chk事業所評価加算.Name = "chk事業所評価加算"
        Me.chk事業所評価加算.Size = New System.Drawing.Size(200, 22)
        Me.chk事業所評価加算.Text = "事業所評価加算"
        '
        'chk口腔機能向上加算
        '
        Me.chk口腔機能向上加算.Location = New System.Drawing.Point(216, 110)
        Me.chk口腔機能向上加算.Name = "chk口腔機能向上加算"
        Me.chk口腔機能向上加算.Size = New System.Drawing.Size(200, 22)
        Me.chk口腔機能向上加算.Text = "口腔機能向上加算"
        '
        'chk栄養スクリーニング加算
        '
        Me.chk栄養スクリーニング加算.Location = New System.Drawing.Point(424, 110)
        Me.chk栄養スクリーニング加算.Name = "chk栄養スクリーニング加算"
        Me.chk栄養スクリーニング加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'chk栄養改善加算
        '
        Me.chk栄養改善加算.Location = New System.Drawing.Point(632, 110)
        Me.chk栄養改善加算.Name = "chk栄養改善加算"
        Me.chk栄養改善加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養改善加算.Text = "栄養改善加算"
        '
        'chk生活行為向上リハを実施後にリハを継続した場合の減算
        '
        Me.chk生活行為向上リハを実施後にリハを継続した場合の減算.Location = New System.Drawing.Point(8, 138)
        Me.chk生活行為向上リハを実施後にリハを継続した場合の減算.Name = "chk生活行為向上リハを実施後にリハを継続した場合の減算"
        Me.chk生活行為向上リハを実施後にリハを継続した場合の減算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活行為向上リハを実施後にリハを継続した場合の減算.Text = "生活行為向上リハを実施後にリハを継続した場合の減算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(216, 138)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk運動器機能向上加算
        '
        Me.chk運動器機能向上加算.Location = New System.Drawing.Point(424, 138)
        Me.chk運動器機能向上加算.Name = "chk運動器機能向上加算"
        Me.chk運動器機能向上加算.Size = New System.Drawing.Size(200, 22)
        Me.chk運動器機能向上加算.Text = "運動器機能向上加算"
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.Location = New System.Drawing.Point(632, 138)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(150, 22)
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.Location = New System.Drawing.Point(790, 138)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 166)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(246, 166)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(404, 166)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(562, 166)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(720, 166)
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
        Me.lbl単位数.Location = New System.Drawing.Point(8, 352)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.Location = New System.Drawing.Point(166, 352)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl日割り期間.Text = "日割り期間"
        '
        'lbl栄養スクリーニング前回算定年月
        '
        Me.lbl栄養スクリーニング前回算定年月.Location = New System.Drawing.Point(324, 352)
        Me.lbl栄養スクリーニング前回算定年月.Name = "lbl栄養スクリーニング前回算定年月"
        Me.lbl栄養スクリーニング前回算定年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング前回算定年月.Text = "栄養スクリーニング前回算定年月"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(482, 352)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton395)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton394)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton393)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton11)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 418)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_リハ実施加算
        '
        Me.pnl_リハ実施加算.Controls.Add(Me.rdoリハ実施加算_3月以内)
        Me.pnl_リハ実施加算.Controls.Add(Me.rdoリハ実施加算_3月超6月以内)
        Me.pnl_リハ実施加算.Controls.Add(Me.rdoリハ実施加算_なし)
        Me.pnl_リハ実施加算.Location = New System.Drawing.Point(456, 418)
        Me.pnl_リハ実施加算.Name = "pnl_リハ実施加算"
        Me.pnl_リハ実施加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton1)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton2)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton3)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton4)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton10)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 500)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_単位_提供時間
        '
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位1_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位2_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位3_提供時間)
        Me.pnl_単位_提供時間.Location = New System.Drawing.Point(456, 500)
        Me.pnl_単位_提供時間.Name = "pnl_単位_提供時間"
        Me.pnl_単位_提供時間.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Location = New System.Drawing.Point(8, 608)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_給付単位
        '
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_１ヶ月)
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_日割り)
        Me.pnl_給付単位.Location = New System.Drawing.Point(456, 608)
        Me.pnl_給付単位.Name = "pnl_給付単位"
        Me.pnl_給付単位.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_選択的サービス複数実施加算
        '
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.RadioButton5)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.RadioButton6)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.RadioButton7)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.RadioButton8)
        Me.pnl_選択的サービス複数実施加算.Controls.Add(Me.RadioButton9)
        Me.pnl_選択的サービス複数実施加算.Location = New System.Drawing.Point(8, 690)
        Me.pnl_選択的サービス複数実施加算.Name = "pnl_選択的サービス複数実施加算"
        Me.pnl_選択的サービス複数実施加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(456, 690)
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
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(224, 72)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'rdoリハ実施加算_3月以内
        '
        Me.rdoリハ実施加算_3月以内.Location = New System.Drawing.Point(8, 20)
        Me.rdoリハ実施加算_3月以内.Name = "rdoリハ実施加算_3月以内"
        Me.rdoリハ実施加算_3月以内.Size = New System.Drawing.Size(200, 22)
        Me.rdoリハ実施加算_3月以内.Text = "リハ実施加算_3月以内"
        '
        'rdoリハ実施加算_3月超6月以内
        '
        Me.rdoリハ実施加算_3月超6月以内.Location = New System.Drawing.Point(224, 20)
        Me.rdoリハ実施加算_3月超6月以内.Name = "rdoリハ実施加算_3月超6月以内"
        Me.rdoリハ実施加算_3月超6月以内.Size = New System.Drawing.Size(200, 22)
        Me.rdoリハ実施加算_3月超6月以内.Text = "リハ実施加算_3月超6月以内"
        '
        'rdoリハ実施加算_なし
        '
        Me.rdoリハ実施加算_なし.Location = New System.Drawing.Point(8, 46)
        Me.rdoリハ実施加算_なし.Name = "rdoリハ実施加算_なし"
        Me.rdoリハ実施加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.rdoリハ実施加算_なし.Text = "リハ実施加算_なし"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(8, 798)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(116, 798)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_66_予防通所リハ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 828)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.CheckBox5)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chkリハビリマネジメント加算)
        Me.Controls.Add(Me.chk事業所評価加算)
        Me.Controls.Add(Me.chk口腔機能向上加算)
        Me.Controls.Add(Me.chk栄養スクリーニング加算)
        Me.Controls.Add(Me.chk栄養改善加算)
        Me.Controls.Add(Me.chk生活行為向上リハを実施後にリハを継続した場合の減算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk運動器機能向上加算)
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
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.pnl_リハ実施加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_単位_提供時間)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_給付単位)
        Me.Controls.Add(Me.pnl_選択的サービス複数実施加算)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_66_予防通所リハ"
        Me.Text = "f吹き出し_66_予防通所リハ"
        Me.Panel5.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_リハ実施加算.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_単位_提供時間.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_給付単位.ResumeLayout(False)
        Me.pnl_選択的サービス複数実施加算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton393 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton394 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton395 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chkリハビリマネジメント加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk事業所評価加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk口腔機能向上加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養スクリーニング加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養改善加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活行為向上リハを実施後にリハを継続した場合の減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk運動器機能向上加算 As System.Windows.Forms.CheckBox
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
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_リハ実施加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_単位_提供時間 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_給付単位 As System.Windows.Forms.Panel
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
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents rdoリハ実施加算_3月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoリハ実施加算_3月超6月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoリハ実施加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
