' The plainest form of f吹き出し_13_訪問看護: the controls c吹き出し_月間_13_訪問看護.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_13_訪問看護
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
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk1時間30分以上 = New System.Windows.Forms.CheckBox()
        Me.chkサービス提供体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chkターミナルケア = New System.Windows.Forms.CheckBox()
        Me.chkリハビリ2超 = New System.Windows.Forms.CheckBox()
        Me.chk初回加算 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.chk看護体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk特別管理加算 = New System.Windows.Forms.CheckBox()
        Me.chk看護介護職員連携加算 = New System.Windows.Forms.CheckBox()
        Me.chk緊急時訪問_夜朝加算 = New System.Windows.Forms.CheckBox()
        Me.chk緊急時訪問加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_1回目 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_2回目 = New System.Windows.Forms.CheckBox()
        Me.cmbサテライト情報 = New System.Windows.Forms.ComboBox()
        Me.cmb訪問看護_夜間深夜 = New FirstCareV5.MyCombo区分_訪問看護夜間深夜()
        Me.cmb資格者区分 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.date出席日 = New FirstCareV5.MyDate()
        Me.date死亡日 = New FirstCareV5.MyDate()
        Me.date退院時共同指導加算1回目_指導日 = New FirstCareV5.MyDate()
        Me.date退院時共同指導加算2回目_指導日 = New FirstCareV5.MyDate()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.panelターミナルケア = New System.Windows.Forms.Panel()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_同一建物居住減算 = New System.Windows.Forms.Panel()
        Me.pnl_特別管理加算 = New System.Windows.Forms.Panel()
        Me.pnl_看護体制強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_複数名訪問 = New System.Windows.Forms.Panel()
        Me.pnl_複数名訪問Ⅱ = New System.Windows.Forms.Panel()
        Me.radio同一建物居住減算_20人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_50人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio看護体制強化加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio看護体制強化加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio看護体制強化加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio複数名訪問_30分以上 = New System.Windows.Forms.RadioButton()
        Me.radio複数名訪問_30分未満 = New System.Windows.Forms.RadioButton()
        Me.radio複数名訪問_なし = New System.Windows.Forms.RadioButton()
        Me.radio複数名訪問Ⅱ_30分以上 = New System.Windows.Forms.RadioButton()
        Me.radio複数名訪問Ⅱ_30分未満 = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅱ = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.zBase退院時共同指導加算_回数など = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        Me.pnl_同一建物居住減算.SuspendLayout()
        Me.pnl_特別管理加算.SuspendLayout()
        Me.pnl_看護体制強化加算.SuspendLayout()
        Me.pnl_複数名訪問.SuspendLayout()
        Me.pnl_複数名訪問Ⅱ.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox1.Text = "中山間地域事業所"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "中山間地域利用者"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(424, 8)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(150, 20)
        Me.Label16.Text = "Label16"
        '
        'Panel11
        '
        Me.Panel11.Location = New System.Drawing.Point(582, 8)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(200, 40)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel2.Location = New System.Drawing.Point(8, 54)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(440, 50)
        '
        'Panel3
        '
        Me.Panel3.Location = New System.Drawing.Point(456, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(200, 40)
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(664, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 40)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(8, 110)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(166, 110)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(324, 110)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk1時間30分以上
        '
        Me.chk1時間30分以上.Location = New System.Drawing.Point(482, 110)
        Me.chk1時間30分以上.Name = "chk1時間30分以上"
        Me.chk1時間30分以上.Size = New System.Drawing.Size(200, 22)
        Me.chk1時間30分以上.Text = "1時間30分以上"
        '
        'chkサービス提供体制強化加算
        '
        Me.chkサービス提供体制強化加算.Location = New System.Drawing.Point(690, 110)
        Me.chkサービス提供体制強化加算.Name = "chkサービス提供体制強化加算"
        Me.chkサービス提供体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chkサービス提供体制強化加算.Text = "サービス提供体制強化加算"
        '
        'chkターミナルケア
        '
        Me.chkターミナルケア.Location = New System.Drawing.Point(8, 144)
        Me.chkターミナルケア.Name = "chkターミナルケア"
        Me.chkターミナルケア.Size = New System.Drawing.Size(200, 22)
        Me.chkターミナルケア.Text = "ターミナルケア"
        '
        'chkリハビリ2超
        '
        Me.chkリハビリ2超.Location = New System.Drawing.Point(216, 144)
        Me.chkリハビリ2超.Name = "chkリハビリ2超"
        Me.chkリハビリ2超.Size = New System.Drawing.Size(200, 22)
        Me.chkリハビリ2超.Text = "リハビリ2超"
        '
        'chk初回加算
        '
        Me.chk初回加算.Location = New System.Drawing.Point(424, 144)
        Me.chk初回加算.Name = "chk初回加算"
        Me.chk初回加算.Size = New System.Drawing.Size(200, 22)
        Me.chk初回加算.Text = "初回加算"
        '
        'chk特別管理加算
        '
        Me.chk特別管理加算.Location = New System.Drawing.Point(632, 144)
        Me.chk特別管理加算.Name = "chk特別管理加算"
        Me.chk特別管理加算.Size = New System.Drawing.Size(200, 22)
        Me.chk特別管理加算.Text = "特別管理加算"
        '
        'chk看護介護職員連携加算
        '
        Me.chk看護介護職員連携加算.Location = New System.Drawing.Point(8, 172)
        Me.chk看護介護職員連携加算.Name = "chk看護介護職員連携加算"
        Me.chk看護介護職員連携加算.Size = New System.Drawing.Size(200, 22)
        Me.chk看護介護職員連携加算.Text = "看護介護職員連携加算"
        '
        'chk緊急時訪問_夜朝加算
        '
        Me.chk緊急時訪問_夜朝加算.Location = New System.Drawing.Point(216, 172)
        Me.chk緊急時訪問_夜朝加算.Name = "chk緊急時訪問_夜朝加算"
        Me.chk緊急時訪問_夜朝加算.Size = New System.Drawing.Size(200, 22)
        Me.chk緊急時訪問_夜朝加算.Text = "緊急時訪問_夜朝加算"
        '
        'chk緊急時訪問加算
        '
        Me.chk緊急時訪問加算.Location = New System.Drawing.Point(424, 172)
        Me.chk緊急時訪問加算.Name = "chk緊急時訪問加算"
        Me.chk緊急時訪問加算.Size = New System.Drawing.Size(200, 22)
        Me.chk緊急時訪問加算.Text = "緊急時訪問加算"
        '
        'chk退院時共同指導加算
        '
        Me.chk退院時共同指導加算.Location = New System.Drawing.Point(632, 172)
        Me.chk退院時共同指導加算.Name = "chk退院時共同指導加算"
        Me.chk退院時共同指導加算.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算.Text = "退院時共同指導加算"
        '
        'chk退院時共同指導加算_1回目
        '
        Me.chk退院時共同指導加算_1回目.Location = New System.Drawing.Point(8, 200)
        Me.chk退院時共同指導加算_1回目.Name = "chk退院時共同指導加算_1回目"
        Me.chk退院時共同指導加算_1回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_1回目.Text = "退院時共同指導加算_1回目"
        '
        'chk退院時共同指導加算_2回目
        '
        Me.chk退院時共同指導加算_2回目.Location = New System.Drawing.Point(216, 200)
        Me.chk退院時共同指導加算_2回目.Name = "chk退院時共同指導加算_2回目"
        Me.chk退院時共同指導加算_2回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_2回目.Text = "退院時共同指導加算_2回目"
        '
        'cmbサテライト情報
        '
        Me.cmbサテライト情報.Location = New System.Drawing.Point(424, 200)
        Me.cmbサテライト情報.Name = "cmbサテライト情報"
        Me.cmbサテライト情報.Size = New System.Drawing.Size(150, 22)
        '
        'cmb訪問看護_夜間深夜
        '
        Me.cmb訪問看護_夜間深夜.Location = New System.Drawing.Point(582, 200)
        Me.cmb訪問看護_夜間深夜.Name = "cmb訪問看護_夜間深夜"
        Me.cmb訪問看護_夜間深夜.Size = New System.Drawing.Size(150, 20)
        '
        'cmb資格者区分
        '
        Me.cmb資格者区分.Items.AddRange(New Object() {"", "00.正看護師", "01.准看護師", "02.理学/作業療法士 又は 言語聴覚士"})
        Me.cmb資格者区分.Location = New System.Drawing.Point(740, 200)
        Me.cmb資格者区分.Name = "cmb資格者区分"
        Me.cmb資格者区分.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 228)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'date出席日
        '
        Me.date出席日.Location = New System.Drawing.Point(246, 228)
        Me.date出席日.Name = "date出席日"
        Me.date出席日.Size = New System.Drawing.Size(150, 22)
        '
        'date死亡日
        '
        Me.date死亡日.Location = New System.Drawing.Point(404, 228)
        Me.date死亡日.Name = "date死亡日"
        Me.date死亡日.Size = New System.Drawing.Size(150, 22)
        '
        'date退院時共同指導加算1回目_指導日
        '
        Me.date退院時共同指導加算1回目_指導日.Location = New System.Drawing.Point(562, 228)
        Me.date退院時共同指導加算1回目_指導日.Name = "date退院時共同指導加算1回目_指導日"
        Me.date退院時共同指導加算1回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'date退院時共同指導加算2回目_指導日
        '
        Me.date退院時共同指導加算2回目_指導日.Location = New System.Drawing.Point(720, 228)
        Me.date退院時共同指導加算2回目_指導日.Name = "date退院時共同指導加算2回目_指導日"
        Me.date退院時共同指導加算2回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(8, 414)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(166, 414)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(324, 414)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(482, 414)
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
        Me.lbl単位数.Location = New System.Drawing.Point(640, 414)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'panelターミナルケア
        '
        Me.panelターミナルケア.Location = New System.Drawing.Point(798, 414)
        Me.panelターミナルケア.Name = "panelターミナルケア"
        Me.panelターミナルケア.Size = New System.Drawing.Size(200, 40)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(8, 460)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_同一建物居住減算
        '
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_なし)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_20人以上)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_50人以上)
        Me.pnl_同一建物居住減算.Location = New System.Drawing.Point(116, 460)
        Me.pnl_同一建物居住減算.Name = "pnl_同一建物居住減算"
        Me.pnl_同一建物居住減算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_特別管理加算
        '
        Me.pnl_特別管理加算.Controls.Add(Me.rdo特別管理加算Ⅰ)
        Me.pnl_特別管理加算.Controls.Add(Me.rdo特別管理加算Ⅱ)
        Me.pnl_特別管理加算.Location = New System.Drawing.Point(8, 542)
        Me.pnl_特別管理加算.Name = "pnl_特別管理加算"
        Me.pnl_特別管理加算.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_看護体制強化加算
        '
        Me.pnl_看護体制強化加算.Controls.Add(Me.radio看護体制強化加算_なし)
        Me.pnl_看護体制強化加算.Controls.Add(Me.radio看護体制強化加算_Ⅱ)
        Me.pnl_看護体制強化加算.Controls.Add(Me.radio看護体制強化加算_Ⅰ)
        Me.pnl_看護体制強化加算.Location = New System.Drawing.Point(456, 542)
        Me.pnl_看護体制強化加算.Name = "pnl_看護体制強化加算"
        Me.pnl_看護体制強化加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_複数名訪問
        '
        Me.pnl_複数名訪問.Controls.Add(Me.radio複数名訪問_30分未満)
        Me.pnl_複数名訪問.Controls.Add(Me.radio複数名訪問_30分以上)
        Me.pnl_複数名訪問.Controls.Add(Me.radio複数名訪問_なし)
        Me.pnl_複数名訪問.Location = New System.Drawing.Point(8, 624)
        Me.pnl_複数名訪問.Name = "pnl_複数名訪問"
        Me.pnl_複数名訪問.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_複数名訪問Ⅱ
        '
        Me.pnl_複数名訪問Ⅱ.Controls.Add(Me.radio複数名訪問Ⅱ_30分未満)
        Me.pnl_複数名訪問Ⅱ.Controls.Add(Me.radio複数名訪問Ⅱ_30分以上)
        Me.pnl_複数名訪問Ⅱ.Location = New System.Drawing.Point(456, 624)
        Me.pnl_複数名訪問Ⅱ.Name = "pnl_複数名訪問Ⅱ"
        Me.pnl_複数名訪問Ⅱ.Size = New System.Drawing.Size(440, 50)
        '
        'radio同一建物居住減算_20人以上
        '
        Me.radio同一建物居住減算_20人以上.Location = New System.Drawing.Point(224, 20)
        Me.radio同一建物居住減算_20人以上.Name = "radio同一建物居住減算_20人以上"
        Me.radio同一建物居住減算_20人以上.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_20人以上.Text = "同一建物居住減算_20人以上"
        '
        'radio同一建物居住減算_50人以上
        '
        Me.radio同一建物居住減算_50人以上.Location = New System.Drawing.Point(8, 46)
        Me.radio同一建物居住減算_50人以上.Name = "radio同一建物居住減算_50人以上"
        Me.radio同一建物居住減算_50人以上.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_50人以上.Text = "同一建物居住減算_50人以上"
        '
        'radio同一建物居住減算_なし
        '
        Me.radio同一建物居住減算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio同一建物居住減算_なし.Name = "radio同一建物居住減算_なし"
        Me.radio同一建物居住減算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio同一建物居住減算_なし.Text = "同一建物居住減算_なし"
        '
        'radio看護体制強化加算_Ⅰ
        '
        Me.radio看護体制強化加算_Ⅰ.Location = New System.Drawing.Point(8, 46)
        Me.radio看護体制強化加算_Ⅰ.Name = "radio看護体制強化加算_Ⅰ"
        Me.radio看護体制強化加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護体制強化加算_Ⅰ.Text = "看護体制強化加算_Ⅰ"
        '
        'radio看護体制強化加算_Ⅱ
        '
        Me.radio看護体制強化加算_Ⅱ.Location = New System.Drawing.Point(224, 20)
        Me.radio看護体制強化加算_Ⅱ.Name = "radio看護体制強化加算_Ⅱ"
        Me.radio看護体制強化加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio看護体制強化加算_Ⅱ.Text = "看護体制強化加算_Ⅱ"
        '
        'radio看護体制強化加算_なし
        '
        Me.radio看護体制強化加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio看護体制強化加算_なし.Name = "radio看護体制強化加算_なし"
        Me.radio看護体制強化加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio看護体制強化加算_なし.Text = "看護体制強化加算_なし"
        '
        'radio複数名訪問_30分以上
        '
        Me.radio複数名訪問_30分以上.Location = New System.Drawing.Point(224, 20)
        Me.radio複数名訪問_30分以上.Name = "radio複数名訪問_30分以上"
        Me.radio複数名訪問_30分以上.Size = New System.Drawing.Size(200, 22)
        Me.radio複数名訪問_30分以上.Text = "複数名訪問_30分以上"
        '
        'radio複数名訪問_30分未満
        '
        Me.radio複数名訪問_30分未満.Location = New System.Drawing.Point(8, 20)
        Me.radio複数名訪問_30分未満.Name = "radio複数名訪問_30分未満"
        Me.radio複数名訪問_30分未満.Size = New System.Drawing.Size(200, 22)
        Me.radio複数名訪問_30分未満.Text = "複数名訪問_30分未満"
        '
        'radio複数名訪問_なし
        '
        Me.radio複数名訪問_なし.Location = New System.Drawing.Point(8, 46)
        Me.radio複数名訪問_なし.Name = "radio複数名訪問_なし"
        Me.radio複数名訪問_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio複数名訪問_なし.Text = "複数名訪問_なし"
        '
        'radio複数名訪問Ⅱ_30分以上
        '
        Me.radio複数名訪問Ⅱ_30分以上.Location = New System.Drawing.Point(224, 20)
        Me.radio複数名訪問Ⅱ_30分以上.Name = "radio複数名訪問Ⅱ_30分以上"
        Me.radio複数名訪問Ⅱ_30分以上.Size = New System.Drawing.Size(200, 22)
        Me.radio複数名訪問Ⅱ_30分以上.Text = "複数名訪問Ⅱ_30分以上"
        '
        'radio複数名訪問Ⅱ_30分未満
        '
        Me.radio複数名訪問Ⅱ_30分未満.Location = New System.Drawing.Point(8, 20)
        Me.radio複数名訪問Ⅱ_30分未満.Name = "radio複数名訪問Ⅱ_30分未満"
        Me.radio複数名訪問Ⅱ_30分未満.Size = New System.Drawing.Size(200, 22)
        Me.radio複数名訪問Ⅱ_30分未満.Text = "複数名訪問Ⅱ_30分未満"
        '
        'rdo特別管理加算Ⅰ
        '
        Me.rdo特別管理加算Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.rdo特別管理加算Ⅰ.Name = "rdo特別管理加算Ⅰ"
        Me.rdo特別管理加算Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rdo特別管理加算Ⅰ.Text = "特別管理加算Ⅰ"
        '
        'rdo特別管理加算Ⅱ
        '
        Me.rdo特別管理加算Ⅱ.Location = New System.Drawing.Point(224, 20)
        Me.rdo特別管理加算Ⅱ.Name = "rdo特別管理加算Ⅱ"
        Me.rdo特別管理加算Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rdo特別管理加算Ⅱ.Text = "特別管理加算Ⅱ"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(8, 706)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(116, 706)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'zBase退院時共同指導加算_回数など
        '
        Me.zBase退院時共同指導加算_回数など.Location = New System.Drawing.Point(224, 706)
        Me.zBase退院時共同指導加算_回数など.Name = "zBase退院時共同指導加算_回数など"
        Me.zBase退院時共同指導加算_回数など.Size = New System.Drawing.Size(200, 40)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_13_訪問看護
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(8, 600)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(200, 22)
        Me.Label22.Text = "初回加算"
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(8, 626)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(200, 22)
        '
        'chk看護体制強化加算
        '
        Me.chk看護体制強化加算.Location = New System.Drawing.Point(8, 652)
        Me.chk看護体制強化加算.Name = "chk看護体制強化加算"
        Me.chk看護体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk看護体制強化加算.Text = "看護体制強化加算"
        Me.ClientSize = New System.Drawing.Size(1000, 754)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk1時間30分以上)
        Me.Controls.Add(Me.chkサービス提供体制強化加算)
        Me.Controls.Add(Me.chkターミナルケア)
        Me.Controls.Add(Me.chkリハビリ2超)
        Me.Controls.Add(Me.chk初回加算)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.chk看護体制強化加算)
        Me.Controls.Add(Me.chk特別管理加算)
        Me.Controls.Add(Me.chk看護介護職員連携加算)
        Me.Controls.Add(Me.chk緊急時訪問_夜朝加算)
        Me.Controls.Add(Me.chk緊急時訪問加算)
        Me.Controls.Add(Me.chk退院時共同指導加算)
        Me.Controls.Add(Me.chk退院時共同指導加算_1回目)
        Me.Controls.Add(Me.chk退院時共同指導加算_2回目)
        Me.Controls.Add(Me.cmbサテライト情報)
        Me.Controls.Add(Me.cmb訪問看護_夜間深夜)
        Me.Controls.Add(Me.cmb資格者区分)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.date出席日)
        Me.Controls.Add(Me.date死亡日)
        Me.Controls.Add(Me.date退院時共同指導加算1回目_指導日)
        Me.Controls.Add(Me.date退院時共同指導加算2回目_指導日)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.panelターミナルケア)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_同一建物居住減算)
        Me.Controls.Add(Me.pnl_特別管理加算)
        Me.Controls.Add(Me.pnl_看護体制強化加算)
        Me.Controls.Add(Me.pnl_複数名訪問)
        Me.Controls.Add(Me.pnl_複数名訪問Ⅱ)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.zBase退院時共同指導加算_回数など)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_13_訪問看護"
        Me.Text = "f吹き出し_13_訪問看護"
        Me.Panel2.ResumeLayout(False)
        Me.pnl_同一建物居住減算.ResumeLayout(False)
        Me.pnl_特別管理加算.ResumeLayout(False)
        Me.pnl_看護体制強化加算.ResumeLayout(False)
        Me.pnl_複数名訪問.ResumeLayout(False)
        Me.pnl_複数名訪問Ⅱ.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk1時間30分以上 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス提供体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chkターミナルケア As System.Windows.Forms.CheckBox
    Friend WithEvents chkリハビリ2超 As System.Windows.Forms.CheckBox
    Friend WithEvents chk初回加算 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents chk看護体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特別管理加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk看護介護職員連携加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急時訪問_夜朝加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急時訪問加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_1回目 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_2回目 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbサテライト情報 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb訪問看護_夜間深夜 As FirstCareV5.MyCombo区分_訪問看護夜間深夜
    Friend WithEvents cmb資格者区分 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents date出席日 As FirstCareV5.MyDate
    Friend WithEvents date死亡日 As FirstCareV5.MyDate
    Friend WithEvents date退院時共同指導加算1回目_指導日 As FirstCareV5.MyDate
    Friend WithEvents date退院時共同指導加算2回目_指導日 As FirstCareV5.MyDate
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents panelターミナルケア As System.Windows.Forms.Panel
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_同一建物居住減算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_特別管理加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_看護体制強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_複数名訪問 As System.Windows.Forms.Panel
    Friend WithEvents pnl_複数名訪問Ⅱ As System.Windows.Forms.Panel
    Friend WithEvents radio同一建物居住減算_20人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_50人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護体制強化加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護体制強化加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio看護体制強化加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio複数名訪問_30分以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio複数名訪問_30分未満 As System.Windows.Forms.RadioButton
    Friend WithEvents radio複数名訪問_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio複数名訪問Ⅱ_30分以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio複数名訪問Ⅱ_30分未満 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents zBase退院時共同指導加算_回数など As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
