' The plainest form of f吹き出し_13_訪問看護_定期巡回: the controls c吹き出し_月間_13_訪問看護_定期巡回.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_13_訪問看護_定期巡回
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
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.base介護 = New System.Windows.Forms.PictureBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chkサービス提供体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chkターミナルケア = New System.Windows.Forms.CheckBox()
        Me.chk初回加算 = New System.Windows.Forms.CheckBox()
        Me.chk特別管理加算 = New System.Windows.Forms.CheckBox()
        Me.chk看護介護職員連携加算 = New System.Windows.Forms.CheckBox()
        Me.chk看護体制強化加算 = New System.Windows.Forms.CheckBox()
        Me.chk緊急時訪問加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_1回目 = New System.Windows.Forms.CheckBox()
        Me.chk退院時共同指導加算_2回目 = New System.Windows.Forms.CheckBox()
        Me.cmbサテライト情報 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_終了日 = New System.Windows.Forms.ComboBox()
        Me.cmb日割_開始日 = New System.Windows.Forms.ComboBox()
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
        Me.lbl日割り期間 = New System.Windows.Forms.Label()
        Me.panelターミナルケア = New System.Windows.Forms.Panel()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_特別管理加算 = New System.Windows.Forms.Panel()
        Me.pnl_給付単位 = New System.Windows.Forms.Panel()
        Me.radio給付単位_日割り = New System.Windows.Forms.RadioButton()
        Me.radio給付単位_１ヶ月 = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rdo特別管理加算Ⅱ = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.zBase退院時共同指導加算_回数など = New System.Windows.Forms.Panel()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        Me.pnl_特別管理加算.SuspendLayout()
        Me.pnl_給付単位.SuspendLayout()
        CType(Me.base介護, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(216, 8)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox2.Text = "CheckBox2"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(424, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "中山間地域利用者"
        '
        'Panel11
        '
        Me.Panel11.Location = New System.Drawing.Point(632, 8)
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
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(456, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 40)
        '
        'base介護
        '
        Me.base介護.Location = New System.Drawing.Point(664, 54)
        Me.base介護.Name = "base介護"
        Me.base介護.Size = New System.Drawing.Size(100, 60)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(772, 54)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(8, 120)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(166, 120)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chkサービス提供体制強化加算
        '
        Me.chkサービス提供体制強化加算.Location = New System.Drawing.Point(324, 120)
        Me.chkサービス提供体制強化加算.Name = "chkサービス提供体制強化加算"
        Me.chkサービス提供体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chkサービス提供体制強化加算.Text = "サービス提供体制強化加算"
        '
        'chkターミナルケア
        '
        Me.chkターミナルケア.Location = New System.Drawing.Point(532, 120)
        Me.chkターミナルケア.Name = "chkターミナルケア"
        Me.chkターミナルケア.Size = New System.Drawing.Size(200, 22)
        Me.chkターミナルケア.Text = "ターミナルケア"
        '
        'chk初回加算
        '
        Me.chk初回加算.Location = New System.Drawing.Point(740, 120)
        Me.chk初回加算.Name = "chk初回加算"
        Me.chk初回加算.Size = New System.Drawing.Size(200, 22)
        Me.chk初回加算.Text = "初回加算"
        '
        'chk特別管理加算
        '
        Me.chk特別管理加算.Location = New System.Drawing.Point(8, 154)
        Me.chk特別管理加算.Name = "chk特別管理加算"
        Me.chk特別管理加算.Size = New System.Drawing.Size(200, 22)
        Me.chk特別管理加算.Text = "特別管理加算"
        '
        'chk看護介護職員連携加算
        '
        Me.chk看護介護職員連携加算.Location = New System.Drawing.Point(216, 154)
        Me.chk看護介護職員連携加算.Name = "chk看護介護職員連携加算"
        Me.chk看護介護職員連携加算.Size = New System.Drawing.Size(200, 22)
        Me.chk看護介護職員連携加算.Text = "看護介護職員連携加算"
        '
        'chk看護体制強化加算
        '
        Me.chk看護体制強化加算.Location = New System.Drawing.Point(424, 154)
        Me.chk看護体制強化加算.Name = "chk看護体制強化加算"
        Me.chk看護体制強化加算.Size = New System.Drawing.Size(200, 22)
        Me.chk看護体制強化加算.Text = "看護体制強化加算"
        '
        'chk緊急時訪問加算
        '
        Me.chk緊急時訪問加算.Location = New System.Drawing.Point(632, 154)
        Me.chk緊急時訪問加算.Name = "chk緊急時訪問加算"
        Me.chk緊急時訪問加算.Size = New System.Drawing.Size(200, 22)
        Me.chk緊急時訪問加算.Text = "緊急時訪問加算"
        '
        'chk退院時共同指導加算
        '
        Me.chk退院時共同指導加算.Location = New System.Drawing.Point(8, 182)
        Me.chk退院時共同指導加算.Name = "chk退院時共同指導加算"
        Me.chk退院時共同指導加算.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算.Text = "退院時共同指導加算"
        '
        'chk退院時共同指導加算_1回目
        '
        Me.chk退院時共同指導加算_1回目.Location = New System.Drawing.Point(216, 182)
        Me.chk退院時共同指導加算_1回目.Name = "chk退院時共同指導加算_1回目"
        Me.chk退院時共同指導加算_1回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_1回目.Text = "退院時共同指導加算_1回目"
        '
        'chk退院時共同指導加算_2回目
        '
        Me.chk退院時共同指導加算_2回目.Location = New System.Drawing.Point(424, 182)
        Me.chk退院時共同指導加算_2回目.Name = "chk退院時共同指導加算_2回目"
        Me.chk退院時共同指導加算_2回目.Size = New System.Drawing.Size(200, 22)
        Me.chk退院時共同指導加算_2回目.Text = "退院時共同指導加算_2回目"
        '
        'cmbサテライト情報
        '
        Me.cmbサテライト情報.Location = New System.Drawing.Point(632, 182)
        Me.cmbサテライト情報.Name = "cmbサテライト情報"
        Me.cmbサテライト情報.Size = New System.Drawing.Size(150, 22)
        '
        'cmb日割_終了日
        '
        Me.cmb日割_終了日.Location = New System.Drawing.Point(790, 182)
        Me.cmb日割_終了日.Name = "cmb日割_終了日"
        Me.cmb日割_終了日.Size = New System.Drawing.Size(150, 22)
        '
        'cmb日割_開始日
        '
        Me.cmb日割_開始日.Location = New System.Drawing.Point(8, 210)
        Me.cmb日割_開始日.Name = "cmb日割_開始日"
        Me.cmb日割_開始日.Size = New System.Drawing.Size(150, 22)
        '
        'cmb資格者区分
        '
        Me.cmb資格者区分.Location = New System.Drawing.Point(166, 210)
        Me.cmb資格者区分.Name = "cmb資格者区分"
        Me.cmb資格者区分.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(324, 210)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'date出席日
        '
        Me.date出席日.Location = New System.Drawing.Point(562, 210)
        Me.date出席日.Name = "date出席日"
        Me.date出席日.Size = New System.Drawing.Size(150, 22)
        '
        'date死亡日
        '
        Me.date死亡日.Location = New System.Drawing.Point(720, 210)
        Me.date死亡日.Name = "date死亡日"
        Me.date死亡日.Size = New System.Drawing.Size(150, 22)
        '
        'date退院時共同指導加算1回目_指導日
        '
        Me.date退院時共同指導加算1回目_指導日.Location = New System.Drawing.Point(8, 396)
        Me.date退院時共同指導加算1回目_指導日.Name = "date退院時共同指導加算1回目_指導日"
        Me.date退院時共同指導加算1回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'date退院時共同指導加算2回目_指導日
        '
        Me.date退院時共同指導加算2回目_指導日.Location = New System.Drawing.Point(166, 396)
        Me.date退院時共同指導加算2回目_指導日.Name = "date退院時共同指導加算2回目_指導日"
        Me.date退院時共同指導加算2回目_指導日.Size = New System.Drawing.Size(150, 22)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(324, 396)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(482, 396)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(640, 396)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(798, 396)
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
        Me.lbl単位数.Location = New System.Drawing.Point(8, 424)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl日割り期間
        '
        Me.lbl日割り期間.Location = New System.Drawing.Point(166, 424)
        Me.lbl日割り期間.Name = "lbl日割り期間"
        Me.lbl日割り期間.Size = New System.Drawing.Size(150, 20)
        Me.lbl日割り期間.Text = "日割り期間"
        '
        'panelターミナルケア
        '
        Me.panelターミナルケア.Location = New System.Drawing.Point(324, 424)
        Me.panelターミナルケア.Name = "panelターミナルケア"
        Me.panelターミナルケア.Size = New System.Drawing.Size(200, 40)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(532, 424)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_特別管理加算
        '
        Me.pnl_特別管理加算.Controls.Add(Me.rdo特別管理加算Ⅰ)
        Me.pnl_特別管理加算.Controls.Add(Me.rdo特別管理加算Ⅱ)
        Me.pnl_特別管理加算.Location = New System.Drawing.Point(8, 490)
        Me.pnl_特別管理加算.Name = "pnl_特別管理加算"
        Me.pnl_特別管理加算.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_給付単位
        '
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_１ヶ月)
        Me.pnl_給付単位.Controls.Add(Me.radio給付単位_日割り)
        Me.pnl_給付単位.Location = New System.Drawing.Point(456, 490)
        Me.pnl_給付単位.Name = "pnl_給付単位"
        Me.pnl_給付単位.Size = New System.Drawing.Size(440, 50)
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
        Me.time終了時間.Location = New System.Drawing.Point(8, 546)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(116, 546)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'zBase退院時共同指導加算_回数など
        '
        Me.zBase退院時共同指導加算_回数など.Location = New System.Drawing.Point(224, 546)
        Me.zBase退院時共同指導加算_回数など.Name = "zBase退院時共同指導加算_回数など"
        Me.zBase退院時共同指導加算_回数など.Size = New System.Drawing.Size(200, 40)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_13_訪問看護_定期巡回
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 594)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.base介護)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chkサービス提供体制強化加算)
        Me.Controls.Add(Me.chkターミナルケア)
        Me.Controls.Add(Me.chk初回加算)
        Me.Controls.Add(Me.chk特別管理加算)
        Me.Controls.Add(Me.chk看護介護職員連携加算)
        Me.Controls.Add(Me.chk看護体制強化加算)
        Me.Controls.Add(Me.chk緊急時訪問加算)
        Me.Controls.Add(Me.chk退院時共同指導加算)
        Me.Controls.Add(Me.chk退院時共同指導加算_1回目)
        Me.Controls.Add(Me.chk退院時共同指導加算_2回目)
        Me.Controls.Add(Me.cmbサテライト情報)
        Me.Controls.Add(Me.cmb日割_終了日)
        Me.Controls.Add(Me.cmb日割_開始日)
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
        Me.Controls.Add(Me.lbl日割り期間)
        Me.Controls.Add(Me.panelターミナルケア)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_特別管理加算)
        Me.Controls.Add(Me.pnl_給付単位)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.zBase退院時共同指導加算_回数など)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_13_訪問看護_定期巡回"
        Me.Text = "f吹き出し_13_訪問看護_定期巡回"
        Me.Panel2.ResumeLayout(False)
        Me.pnl_特別管理加算.ResumeLayout(False)
        Me.pnl_給付単位.ResumeLayout(False)
        CType(Me.base介護, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents base介護 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chkサービス提供体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chkターミナルケア As System.Windows.Forms.CheckBox
    Friend WithEvents chk初回加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk特別管理加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk看護介護職員連携加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk看護体制強化加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急時訪問加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_1回目 As System.Windows.Forms.CheckBox
    Friend WithEvents chk退院時共同指導加算_2回目 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbサテライト情報 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_終了日 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb日割_開始日 As System.Windows.Forms.ComboBox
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
    Friend WithEvents lbl日割り期間 As System.Windows.Forms.Label
    Friend WithEvents panelターミナルケア As System.Windows.Forms.Panel
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_特別管理加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_給付単位 As System.Windows.Forms.Panel
    Friend WithEvents radio給付単位_日割り As System.Windows.Forms.RadioButton
    Friend WithEvents radio給付単位_１ヶ月 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rdo特別管理加算Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents zBase退院時共同指導加算_回数など As System.Windows.Forms.Panel
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
