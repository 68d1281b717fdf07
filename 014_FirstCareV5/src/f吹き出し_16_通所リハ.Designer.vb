' The plainest form of f吹き出し_16_通所リハ: the controls c吹き出し_月間_16_通所リハ.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_16_通所リハ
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
        Me.Chk重度療養管理加算 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton393 = New System.Windows.Forms.RadioButton()
        Me.RadioButton394 = New System.Windows.Forms.RadioButton()
        Me.RadioButton395 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chkリハビリテーション提供体制加算 = New System.Windows.Forms.CheckBox()
        Me.chkリハマネ加算単独 = New System.Windows.Forms.CheckBox()
        Me.chkリハマネ加算単独Ⅲ = New System.Windows.Forms.CheckBox()
        Me.chk中重度者ケア体制加算 = New System.Windows.Forms.CheckBox()
        Me.chk入浴介助加算 = New System.Windows.Forms.CheckBox()
        Me.chk口腔機能向上加算 = New System.Windows.Forms.CheckBox()
        Me.chk同一建物減算 = New System.Windows.Forms.CheckBox()
        Me.chk日常生活上の世話 = New System.Windows.Forms.CheckBox()
        Me.chk栄養スクリーニング加算 = New System.Windows.Forms.CheckBox()
        Me.chk栄養改善加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活リハビリ継続減算 = New System.Windows.Forms.CheckBox()
        Me.chk療法士体制強化 = New System.Windows.Forms.CheckBox()
        Me.chk短期集中個別リハビリ実施加算 = New System.Windows.Forms.CheckBox()
        Me.chk社会参加支援加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.date退院日 = New FirstCareV5.MyDate()
        Me.gb提供事業所情報 = New System.Windows.Forms.GroupBox()
        Me.gb提供時間 = New System.Windows.Forms.GroupBox()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl施設等の区分 = New System.Windows.Forms.Label()
        Me.lbl栄養スクリーニング前回算定年月 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_リハマネ = New System.Windows.Forms.Panel()
        Me.pnl_リハマネ_加算Ⅱ = New System.Windows.Forms.Panel()
        Me.pnl_リハマネ_加算Ⅲ = New System.Windows.Forms.Panel()
        Me.pnl_リハマネ_加算Ⅳ = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_単位_提供時間 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_生活リハビリ = New System.Windows.Forms.Panel()
        Me.pnl_認知症短期集中リハビリ加算 = New System.Windows.Forms.Panel()
        Me.pnl_通所_送迎減算 = New System.Windows.Forms.Panel()
        Me.pnlリハマネ加算以外_1 = New System.Windows.Forms.Panel()
        Me.pnlリハマネ加算以外_2 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radioリハマネ_なし = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅱ_6月以内 = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅱ_6月超 = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅲ_6月以内 = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅲ_6月超 = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅳ_6月以内 = New System.Windows.Forms.RadioButton()
        Me.radioリハマネ_加算Ⅳ_6月超 = New System.Windows.Forms.RadioButton()
        Me.radio単位1_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位2_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio単位3_提供時間 = New System.Windows.Forms.RadioButton()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio生活リハビリ_3月以内 = New System.Windows.Forms.RadioButton()
        Me.radio生活リハビリ_6月以内 = New System.Windows.Forms.RadioButton()
        Me.radio生活リハビリ_なし = New System.Windows.Forms.RadioButton()
        Me.radio認知症短期集中リハビリ加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio認知症短期集中リハビリ加算_加算Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio認知症短期集中リハビリ加算_加算Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_迎えのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_送りのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎減算_送迎 = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.txtVISIT_ID = New System.Windows.Forms.TextBox()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel5.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_リハマネ.SuspendLayout()
        Me.pnl_リハマネ_加算Ⅱ.SuspendLayout()
        Me.pnl_リハマネ_加算Ⅲ.SuspendLayout()
        Me.pnl_リハマネ_加算Ⅳ.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_単位_提供時間.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_生活リハビリ.SuspendLayout()
        Me.pnl_認知症短期集中リハビリ加算.SuspendLayout()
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
        'Chk重度療養管理加算
        '
        Me.Chk重度療養管理加算.Location = New System.Drawing.Point(216, 8)
        Me.Chk重度療養管理加算.Name = "Chk重度療養管理加算"
        Me.Chk重度療養管理加算.Size = New System.Drawing.Size(200, 22)
        Me.Chk重度療養管理加算.Text = "Chk重度療養管理加算"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(424, 8)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(150, 22)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel5.Location = New System.Drawing.Point(8, 36)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(440, 50)
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(456, 36)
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
        Me.RadioButton6.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "Ⅱ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(664, 36)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(822, 36)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(8, 92)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chkリハビリテーション提供体制加算
        '
        Me.chkリハビリテーション提供体制加算.Location = New System.Drawing.Point(166, 92)
        Me.chkリハビリテーション提供体制加算.Name = "chkリハビリテーション提供体制加算"
        Me.chkリハビリテーション提供体制加算.Size = New System.Drawing.Size(200, 22)
        Me.chkリハビリテーション提供体制加算.Text = "リハビリテーション提供体制加算"
        '
        'chkリハマネ加算単独
        '
        Me.chkリハマネ加算単独.Location = New System.Drawing.Point(374, 92)
        Me.chkリハマネ加算単独.Name = "chkリハマネ加算単独"
        Me.chkリハマネ加算単独.Size = New System.Drawing.Size(200, 22)
        Me.chkリハマネ加算単独.Text = "リハマネ加算単独"
        '
        'chkリハマネ加算単独Ⅲ
        '
        Me.chkリハマネ加算単独Ⅲ.Location = New System.Drawing.Point(582, 92)
        Me.chkリハマネ加算単独Ⅲ.Name = "chkリハマネ加算単独Ⅲ"
        Me.chkリハマネ加算単独Ⅲ.Size = New System.Drawing.Size(200, 22)
        Me.chkリハマネ加算単独Ⅲ.Text = "リハマネ加算単独Ⅲ"
        '
        'chk中重度者ケア体制加算
        '
        Me.chk中重度者ケア体制加算.Location = New System.Drawing.Point(790, 92)
        Me.chk中重度者ケア体制加算.Name = "chk中重度者ケア体制加算"
        Me.chk中重度者ケア体制加算.Size = New System.Drawing.Size(200, 22)
        Me.chk中重度者ケア体制加算.Text = "中重度者ケア体制加算"
        '
        'chk入浴介助加算
        '
        Me.chk入浴介助加算.Location = New System.Drawing.Point(8, 126)
        Me.chk入浴介助加算.Name = "chk入浴介助加算"
        Me.chk入浴介助加算.Size = New System.Drawing.Size(200, 22)
        Me.chk入浴介助加算.Text = "入浴介助加算"
        '
        'chk口腔機能向上加算
        '
        Me.chk口腔機能向上加算.Location = New System.Drawing.Point(216, 126)
        Me.chk口腔機能向上加算.Name = "chk口腔機能向上加算"
        Me.chk口腔機能向上加算.Size = New System.Drawing.Size(200, 22)
        Me.chk口腔機能向上加算.Text = "口腔機能向上加算"
        '
        'chk同一建物減算
        '
        Me.chk同一建物減算.Location = New System.Drawing.Point(424, 126)
        Me.chk同一建物減算.Name = "chk同一建物減算"
        Me.chk同一建物減算.Size = New System.Drawing.Size(200, 22)
        Me.chk同一建物減算.Text = "同一建物減算"
        '
        'chk日常生活上の世話
        '
        Me.chk日常生活上の世話.Location = New System.Drawing.Point(632, 126)
        Me.chk日常生活上の世話.Name = "chk日常生活上の世話"
        Me.chk日常生活上の世話.Size = New System.Drawing.Size(200, 22)
        Me.chk日常生活上の世話.Text = "日常生活上の世話"
        '
        'chk栄養スクリーニング加算
        '
        Me.chk栄養スクリーニング加算.Location = New System.Drawing.Point(8, 154)
        Me.chk栄養スクリーニング加算.Name = "chk栄養スクリーニング加算"
        Me.chk栄養スクリーニング加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養スクリーニング加算.Text = "栄養スクリーニング加算"
        '
        'chk栄養改善加算
        '
        Me.chk栄養改善加算.Location = New System.Drawing.Point(216, 154)
        Me.chk栄養改善加算.Name = "chk栄養改善加算"
        Me.chk栄養改善加算.Size = New System.Drawing.Size(200, 22)
        Me.chk栄養改善加算.Text = "栄養改善加算"
        '
        'chk生活リハビリ継続減算
        '
        Me.chk生活リハビリ継続減算.Location = New System.Drawing.Point(424, 154)
        Me.chk生活リハビリ継続減算.Name = "chk生活リハビリ継続減算"
        Me.chk生活リハビリ継続減算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活リハビリ継続減算.Text = "生活リハビリ継続減算"
        '
        'chk療法士体制強化
        '
        Me.chk療法士体制強化.Location = New System.Drawing.Point(632, 154)
        Me.chk療法士体制強化.Name = "chk療法士体制強化"
        Me.chk療法士体制強化.Size = New System.Drawing.Size(200, 22)
        Me.chk療法士体制強化.Text = "療法士体制強化"
        '
        'chk短期集中個別リハビリ実施加算
        '
        Me.chk短期集中個別リハビリ実施加算.Location = New System.Drawing.Point(8, 182)
        Me.chk短期集中個別リハビリ実施加算.Name = "chk短期集中個別リハビリ実施加算"
        Me.chk短期集中個別リハビリ実施加算.Size = New System.Drawing.Size(200, 22)
        Me.chk短期集中個別リハビリ実施加算.Text = "短期集中個別リハビリ実施加算"
        '
        'chk社会参加支援加算
        '
        Me.chk社会参加支援加算.Location = New System.Drawing.Point(216, 182)
        Me.chk社会参加支援加算.Name = "chk社会参加支援加算"
        Me.chk社会参加支援加算.Size = New System.Drawing.Size(200, 22)
        Me.chk社会参加支援加算.Text = "社会参加支援加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(424, 182)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(632, 182)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'date退院日
        '
        Me.date退院日.Location = New System.Drawing.Point(8, 368)
        Me.date退院日.Name = "date退院日"
        Me.date退院日.Size = New System.Drawing.Size(150, 22)
        '
        'gb提供事業所情報
        '
        Me.gb提供事業所情報.Location = New System.Drawing.Point(166, 368)
        Me.gb提供事業所情報.Name = "gb提供事業所情報"
        Me.gb提供事業所情報.Size = New System.Drawing.Size(200, 40)
        Me.gb提供事業所情報.Text = "提供事業所情報"
        '
        'gb提供時間
        '
        Me.gb提供時間.Location = New System.Drawing.Point(374, 368)
        Me.gb提供時間.Name = "gb提供時間"
        Me.gb提供時間.Size = New System.Drawing.Size(200, 40)
        Me.gb提供時間.Text = "提供時間"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(582, 368)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(740, 368)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 414)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(166, 414)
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
        Me.lbl単位数.Location = New System.Drawing.Point(324, 414)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl施設等の区分
        '
        Me.lbl施設等の区分.Location = New System.Drawing.Point(482, 414)
        Me.lbl施設等の区分.Name = "lbl施設等の区分"
        Me.lbl施設等の区分.Size = New System.Drawing.Size(150, 20)
        Me.lbl施設等の区分.Text = "施設等の区分"
        '
        'lbl栄養スクリーニング前回算定年月
        '
        Me.lbl栄養スクリーニング前回算定年月.Location = New System.Drawing.Point(640, 414)
        Me.lbl栄養スクリーニング前回算定年月.Name = "lbl栄養スクリーニング前回算定年月"
        Me.lbl栄養スクリーニング前回算定年月.Size = New System.Drawing.Size(150, 20)
        Me.lbl栄養スクリーニング前回算定年月.Text = "栄養スクリーニング前回算定年月"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(798, 414)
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
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton6)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 480)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_リハマネ
        '
        Me.pnl_リハマネ.Controls.Add(Me.radioリハマネ_なし)
        Me.pnl_リハマネ.Controls.Add(Me.radioリハマネ_加算Ⅰ)
        Me.pnl_リハマネ.Location = New System.Drawing.Point(456, 480)
        Me.pnl_リハマネ.Name = "pnl_リハマネ"
        Me.pnl_リハマネ.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_リハマネ_加算Ⅱ
        '
        Me.pnl_リハマネ_加算Ⅱ.Controls.Add(Me.radioリハマネ_加算Ⅱ_6月以内)
        Me.pnl_リハマネ_加算Ⅱ.Controls.Add(Me.radioリハマネ_加算Ⅱ_6月超)
        Me.pnl_リハマネ_加算Ⅱ.Location = New System.Drawing.Point(8, 562)
        Me.pnl_リハマネ_加算Ⅱ.Name = "pnl_リハマネ_加算Ⅱ"
        Me.pnl_リハマネ_加算Ⅱ.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_リハマネ_加算Ⅲ
        '
        Me.pnl_リハマネ_加算Ⅲ.Controls.Add(Me.radioリハマネ_加算Ⅲ_6月以内)
        Me.pnl_リハマネ_加算Ⅲ.Controls.Add(Me.radioリハマネ_加算Ⅲ_6月超)
        Me.pnl_リハマネ_加算Ⅲ.Location = New System.Drawing.Point(456, 562)
        Me.pnl_リハマネ_加算Ⅲ.Name = "pnl_リハマネ_加算Ⅲ"
        Me.pnl_リハマネ_加算Ⅲ.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_リハマネ_加算Ⅳ
        '
        Me.pnl_リハマネ_加算Ⅳ.Controls.Add(Me.radioリハマネ_加算Ⅳ_6月以内)
        Me.pnl_リハマネ_加算Ⅳ.Controls.Add(Me.radioリハマネ_加算Ⅳ_6月超)
        Me.pnl_リハマネ_加算Ⅳ.Location = New System.Drawing.Point(8, 618)
        Me.pnl_リハマネ_加算Ⅳ.Name = "pnl_リハマネ_加算Ⅳ"
        Me.pnl_リハマネ_加算Ⅳ.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton1)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton2)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton3)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton4)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton5)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 618)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_単位_提供時間
        '
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位1_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位2_提供時間)
        Me.pnl_単位_提供時間.Controls.Add(Me.radio単位3_提供時間)
        Me.pnl_単位_提供時間.Location = New System.Drawing.Point(8, 726)
        Me.pnl_単位_提供時間.Name = "pnl_単位_提供時間"
        Me.pnl_単位_提供時間.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Location = New System.Drawing.Point(456, 726)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_生活リハビリ
        '
        Me.pnl_生活リハビリ.Controls.Add(Me.radio生活リハビリ_3月以内)
        Me.pnl_生活リハビリ.Controls.Add(Me.radio生活リハビリ_6月以内)
        Me.pnl_生活リハビリ.Controls.Add(Me.radio生活リハビリ_なし)
        Me.pnl_生活リハビリ.Location = New System.Drawing.Point(8, 808)
        Me.pnl_生活リハビリ.Name = "pnl_生活リハビリ"
        Me.pnl_生活リハビリ.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_認知症短期集中リハビリ加算
        '
        Me.pnl_認知症短期集中リハビリ加算.Controls.Add(Me.radio認知症短期集中リハビリ加算_加算Ⅰ)
        Me.pnl_認知症短期集中リハビリ加算.Controls.Add(Me.radio認知症短期集中リハビリ加算_加算Ⅱ)
        Me.pnl_認知症短期集中リハビリ加算.Controls.Add(Me.radio認知症短期集中リハビリ加算_なし)
        Me.pnl_認知症短期集中リハビリ加算.Location = New System.Drawing.Point(456, 808)
        Me.pnl_認知症短期集中リハビリ加算.Name = "pnl_認知症短期集中リハビリ加算"
        Me.pnl_認知症短期集中リハビリ加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_通所_送迎減算
        '
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_なし)
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_送迎)
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_迎えのみ)
        Me.pnl_通所_送迎減算.Controls.Add(Me.radio送迎減算_送りのみ)
        Me.pnl_通所_送迎減算.Location = New System.Drawing.Point(8, 890)
        Me.pnl_通所_送迎減算.Name = "pnl_通所_送迎減算"
        Me.pnl_通所_送迎減算.Size = New System.Drawing.Size(440, 76)
        '
        'pnlリハマネ加算以外_1
        '
        Me.pnlリハマネ加算以外_1.Location = New System.Drawing.Point(456, 890)
        Me.pnlリハマネ加算以外_1.Name = "pnlリハマネ加算以外_1"
        Me.pnlリハマネ加算以外_1.Size = New System.Drawing.Size(200, 40)
        '
        'pnlリハマネ加算以外_2
        '
        Me.pnlリハマネ加算以外_2.Location = New System.Drawing.Point(664, 890)
        Me.pnlリハマネ加算以外_2.Name = "pnlリハマネ加算以外_2"
        Me.pnlリハマネ加算以外_2.Size = New System.Drawing.Size(200, 40)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(8, 972)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 76)
        '
        'radioリハマネ_なし
        '
        Me.radioリハマネ_なし.Location = New System.Drawing.Point(8, 20)
        Me.radioリハマネ_なし.Name = "radioリハマネ_なし"
        Me.radioリハマネ_なし.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_なし.Text = "リハマネ_なし"
        '
        'radioリハマネ_加算Ⅰ
        '
        Me.radioリハマネ_加算Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.radioリハマネ_加算Ⅰ.Name = "radioリハマネ_加算Ⅰ"
        Me.radioリハマネ_加算Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅰ.Text = "リハマネ_加算Ⅰ"
        '
        'radioリハマネ_加算Ⅱ_6月以内
        '
        Me.radioリハマネ_加算Ⅱ_6月以内.Location = New System.Drawing.Point(8, 20)
        Me.radioリハマネ_加算Ⅱ_6月以内.Name = "radioリハマネ_加算Ⅱ_6月以内"
        Me.radioリハマネ_加算Ⅱ_6月以内.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅱ_6月以内.Text = "リハマネ_加算Ⅱ_6月以内"
        '
        'radioリハマネ_加算Ⅱ_6月超
        '
        Me.radioリハマネ_加算Ⅱ_6月超.Location = New System.Drawing.Point(224, 20)
        Me.radioリハマネ_加算Ⅱ_6月超.Name = "radioリハマネ_加算Ⅱ_6月超"
        Me.radioリハマネ_加算Ⅱ_6月超.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅱ_6月超.Text = "リハマネ_加算Ⅱ_6月超"
        '
        'radioリハマネ_加算Ⅲ_6月以内
        '
        Me.radioリハマネ_加算Ⅲ_6月以内.Location = New System.Drawing.Point(8, 20)
        Me.radioリハマネ_加算Ⅲ_6月以内.Name = "radioリハマネ_加算Ⅲ_6月以内"
        Me.radioリハマネ_加算Ⅲ_6月以内.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅲ_6月以内.Text = "リハマネ_加算Ⅲ_6月以内"
        '
        'radioリハマネ_加算Ⅲ_6月超
        '
        Me.radioリハマネ_加算Ⅲ_6月超.Location = New System.Drawing.Point(224, 20)
        Me.radioリハマネ_加算Ⅲ_6月超.Name = "radioリハマネ_加算Ⅲ_6月超"
        Me.radioリハマネ_加算Ⅲ_6月超.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅲ_6月超.Text = "リハマネ_加算Ⅲ_6月超"
        '
        'radioリハマネ_加算Ⅳ_6月以内
        '
        Me.radioリハマネ_加算Ⅳ_6月以内.Location = New System.Drawing.Point(8, 20)
        Me.radioリハマネ_加算Ⅳ_6月以内.Name = "radioリハマネ_加算Ⅳ_6月以内"
        Me.radioリハマネ_加算Ⅳ_6月以内.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅳ_6月以内.Text = "リハマネ_加算Ⅳ_6月以内"
        '
        'radioリハマネ_加算Ⅳ_6月超
        '
        Me.radioリハマネ_加算Ⅳ_6月超.Location = New System.Drawing.Point(224, 20)
        Me.radioリハマネ_加算Ⅳ_6月超.Name = "radioリハマネ_加算Ⅳ_6月超"
        Me.radioリハマネ_加算Ⅳ_6月超.Size = New System.Drawing.Size(200, 22)
        Me.radioリハマネ_加算Ⅳ_6月超.Text = "リハマネ_加算Ⅳ_6月超"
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
        'radio生活リハビリ_3月以内
        '
        Me.radio生活リハビリ_3月以内.Location = New System.Drawing.Point(8, 20)
        Me.radio生活リハビリ_3月以内.Name = "radio生活リハビリ_3月以内"
        Me.radio生活リハビリ_3月以内.Size = New System.Drawing.Size(200, 22)
        Me.radio生活リハビリ_3月以内.Text = "生活リハビリ_3月以内"
        '
        'radio生活リハビリ_6月以内
        '
        Me.radio生活リハビリ_6月以内.Location = New System.Drawing.Point(224, 20)
        Me.radio生活リハビリ_6月以内.Name = "radio生活リハビリ_6月以内"
        Me.radio生活リハビリ_6月以内.Size = New System.Drawing.Size(200, 22)
        Me.radio生活リハビリ_6月以内.Text = "生活リハビリ_6月以内"
        '
        'radio生活リハビリ_なし
        '
        Me.radio生活リハビリ_なし.Location = New System.Drawing.Point(8, 46)
        Me.radio生活リハビリ_なし.Name = "radio生活リハビリ_なし"
        Me.radio生活リハビリ_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio生活リハビリ_なし.Text = "生活リハビリ_なし"
        '
        'radio認知症短期集中リハビリ加算_なし
        '
        Me.radio認知症短期集中リハビリ加算_なし.Location = New System.Drawing.Point(8, 46)
        Me.radio認知症短期集中リハビリ加算_なし.Name = "radio認知症短期集中リハビリ加算_なし"
        Me.radio認知症短期集中リハビリ加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio認知症短期集中リハビリ加算_なし.Text = "認知症短期集中リハビリ加算_なし"
        '
        'radio認知症短期集中リハビリ加算_加算Ⅰ
        '
        Me.radio認知症短期集中リハビリ加算_加算Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.radio認知症短期集中リハビリ加算_加算Ⅰ.Name = "radio認知症短期集中リハビリ加算_加算Ⅰ"
        Me.radio認知症短期集中リハビリ加算_加算Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio認知症短期集中リハビリ加算_加算Ⅰ.Text = "認知症短期集中リハビリ加算_加算Ⅰ"
        '
        'radio認知症短期集中リハビリ加算_加算Ⅱ
        '
        Me.radio認知症短期集中リハビリ加算_加算Ⅱ.Location = New System.Drawing.Point(224, 20)
        Me.radio認知症短期集中リハビリ加算_加算Ⅱ.Name = "radio認知症短期集中リハビリ加算_加算Ⅱ"
        Me.radio認知症短期集中リハビリ加算_加算Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio認知症短期集中リハビリ加算_加算Ⅱ.Text = "認知症短期集中リハビリ加算_加算Ⅱ"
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
        Me.time終了時間.Location = New System.Drawing.Point(456, 972)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(564, 972)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'txtVISIT_ID
        '
        Me.txtVISIT_ID.Location = New System.Drawing.Point(672, 972)
        Me.txtVISIT_ID.Name = "txtVISIT_ID"
        Me.txtVISIT_ID.Size = New System.Drawing.Size(150, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_16_通所リハ
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 1056)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Chk重度療養管理加算)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chkリハビリテーション提供体制加算)
        Me.Controls.Add(Me.chkリハマネ加算単独)
        Me.Controls.Add(Me.chkリハマネ加算単独Ⅲ)
        Me.Controls.Add(Me.chk中重度者ケア体制加算)
        Me.Controls.Add(Me.chk入浴介助加算)
        Me.Controls.Add(Me.chk口腔機能向上加算)
        Me.Controls.Add(Me.chk同一建物減算)
        Me.Controls.Add(Me.chk日常生活上の世話)
        Me.Controls.Add(Me.chk栄養スクリーニング加算)
        Me.Controls.Add(Me.chk栄養改善加算)
        Me.Controls.Add(Me.chk生活リハビリ継続減算)
        Me.Controls.Add(Me.chk療法士体制強化)
        Me.Controls.Add(Me.chk短期集中個別リハビリ実施加算)
        Me.Controls.Add(Me.chk社会参加支援加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.date退院日)
        Me.Controls.Add(Me.gb提供事業所情報)
        Me.Controls.Add(Me.gb提供時間)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl施設等の区分)
        Me.Controls.Add(Me.lbl栄養スクリーニング前回算定年月)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.pnl_リハマネ)
        Me.Controls.Add(Me.pnl_リハマネ_加算Ⅱ)
        Me.Controls.Add(Me.pnl_リハマネ_加算Ⅲ)
        Me.Controls.Add(Me.pnl_リハマネ_加算Ⅳ)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_単位_提供時間)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_生活リハビリ)
        Me.Controls.Add(Me.pnl_認知症短期集中リハビリ加算)
        Me.Controls.Add(Me.pnl_通所_送迎減算)
        Me.Controls.Add(Me.pnlリハマネ加算以外_1)
        Me.Controls.Add(Me.pnlリハマネ加算以外_2)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.txtVISIT_ID)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_16_通所リハ"
        Me.Text = "f吹き出し_16_通所リハ"
        Me.Panel5.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_リハマネ.ResumeLayout(False)
        Me.pnl_リハマネ_加算Ⅱ.ResumeLayout(False)
        Me.pnl_リハマネ_加算Ⅲ.ResumeLayout(False)
        Me.pnl_リハマネ_加算Ⅳ.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_単位_提供時間.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_生活リハビリ.ResumeLayout(False)
        Me.pnl_認知症短期集中リハビリ加算.ResumeLayout(False)
        Me.pnl_通所_送迎減算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Chk重度療養管理加算 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton393 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton394 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton395 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chkリハビリテーション提供体制加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chkリハマネ加算単独 As System.Windows.Forms.CheckBox
    Friend WithEvents chkリハマネ加算単独Ⅲ As System.Windows.Forms.CheckBox
    Friend WithEvents chk中重度者ケア体制加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk入浴介助加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk口腔機能向上加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk同一建物減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk日常生活上の世話 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養スクリーニング加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk栄養改善加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活リハビリ継続減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk療法士体制強化 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期集中個別リハビリ実施加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk社会参加支援加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents date退院日 As FirstCareV5.MyDate
    Friend WithEvents gb提供事業所情報 As System.Windows.Forms.GroupBox
    Friend WithEvents gb提供時間 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl施設等の区分 As System.Windows.Forms.Label
    Friend WithEvents lbl栄養スクリーニング前回算定年月 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_リハマネ As System.Windows.Forms.Panel
    Friend WithEvents pnl_リハマネ_加算Ⅱ As System.Windows.Forms.Panel
    Friend WithEvents pnl_リハマネ_加算Ⅲ As System.Windows.Forms.Panel
    Friend WithEvents pnl_リハマネ_加算Ⅳ As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_単位_提供時間 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_生活リハビリ As System.Windows.Forms.Panel
    Friend WithEvents pnl_認知症短期集中リハビリ加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_通所_送迎減算 As System.Windows.Forms.Panel
    Friend WithEvents pnlリハマネ加算以外_1 As System.Windows.Forms.Panel
    Friend WithEvents pnlリハマネ加算以外_2 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radioリハマネ_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅱ_6月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅱ_6月超 As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅲ_6月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅲ_6月超 As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅳ_6月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents radioリハマネ_加算Ⅳ_6月超 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位1_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位2_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio単位3_提供時間 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活リハビリ_3月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活リハビリ_6月以内 As System.Windows.Forms.RadioButton
    Friend WithEvents radio生活リハビリ_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio認知症短期集中リハビリ加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio認知症短期集中リハビリ加算_加算Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio認知症短期集中リハビリ加算_加算Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_迎えのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_送りのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎減算_送迎 As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents txtVISIT_ID As System.Windows.Forms.TextBox
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
