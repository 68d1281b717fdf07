' The plainest form of f吹き出し_11_訪問介護: the controls c吹き出し_月間_11_訪問介護.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_11_訪問介護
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Pnl生活機能向上連携加算 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk2人訪問 = New System.Windows.Forms.CheckBox()
        Me.chkサービス提供責任者減算 = New System.Windows.Forms.CheckBox()
        Me.chk初回加算 = New System.Windows.Forms.CheckBox()
        Me.chk実サービス時間数の強制設定 = New System.Windows.Forms.CheckBox()
        Me.chk緊急時訪問加算 = New System.Windows.Forms.CheckBox()
        Me.cmbサービスコード = New System.Windows.Forms.ComboBox()
        Me.cmb共生型 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所加算 = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl実サービス時間数 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_サービス区分 = New System.Windows.Forms.Panel()
        Me.pnl_事業所加算 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_同一建物居住減算 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radioサービス区分_乗降 = New System.Windows.Forms.RadioButton()
        Me.radioサービス区分_身体 = New System.Windows.Forms.RadioButton()
        Me.radio事業所加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio事業所加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio事業所加算_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.radio事業所加算_Ⅳ = New System.Windows.Forms.RadioButton()
        Me.radio事業所加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_20人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_50人以上 = New System.Windows.Forms.RadioButton()
        Me.radio同一建物居住減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.rb生活機能向上連携加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rb生活機能向上連携加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.rb生活機能向上連携加算_なし = New System.Windows.Forms.RadioButton()
        Me.time終了時間 = New FirstCareV5.MyTime()
        Me.time開始時間 = New FirstCareV5.MyTime()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel2.SuspendLayout()
        Me.Pnl生活機能向上連携加算.SuspendLayout()
        Me.pnl_サービス区分.SuspendLayout()
        Me.pnl_事業所加算.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_同一建物居住減算.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(8, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(150, 28)
        Me.Button1.Text = "Button1"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(166, 8)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox3.Text = "中山間地域事業所"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(374, 8)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox4.Text = "中山間地域利用者"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(582, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Text = "Label6"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel2.Location = New System.Drawing.Point(8, 42)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(440, 50)
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(456, 42)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(200, 40)
        '
        'Panel5
        '
        Me.Panel5.Location = New System.Drawing.Point(664, 42)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(200, 40)
        '
        'Panel7
        '
        Me.Panel7.Location = New System.Drawing.Point(8, 98)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(200, 40)
        '
        'Pnl生活機能向上連携加算
        '
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.rb生活機能向上連携加算_Ⅰ)
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.rb生活機能向上連携加算_Ⅱ)
        Me.Pnl生活機能向上連携加算.Controls.Add(Me.rb生活機能向上連携加算_なし)
        Me.Pnl生活機能向上連携加算.Location = New System.Drawing.Point(216, 98)
        Me.Pnl生活機能向上連携加算.Name = "Pnl生活機能向上連携加算"
        Me.Pnl生活機能向上連携加算.Size = New System.Drawing.Size(440, 76)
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
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton4.Text = "Ⅲ"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "Ⅳ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(664, 98)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(822, 98)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(8, 180)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk2人訪問
        '
        Me.chk2人訪問.Location = New System.Drawing.Point(166, 180)
        Me.chk2人訪問.Name = "chk2人訪問"
        Me.chk2人訪問.Size = New System.Drawing.Size(200, 22)
        Me.chk2人訪問.Text = "2人訪問"
        '
        'chkサービス提供責任者減算
        '
        Me.chkサービス提供責任者減算.Location = New System.Drawing.Point(374, 180)
        Me.chkサービス提供責任者減算.Name = "chkサービス提供責任者減算"
        Me.chkサービス提供責任者減算.Size = New System.Drawing.Size(200, 22)
        Me.chkサービス提供責任者減算.Text = "サービス提供責任者減算"
        '
        'chk初回加算
        '
        Me.chk初回加算.Location = New System.Drawing.Point(582, 180)
        Me.chk初回加算.Name = "chk初回加算"
        Me.chk初回加算.Size = New System.Drawing.Size(200, 22)
        Me.chk初回加算.Text = "初回加算"
        '
        'chk実サービス時間数の強制設定
        '
        Me.chk実サービス時間数の強制設定.Location = New System.Drawing.Point(790, 180)
        Me.chk実サービス時間数の強制設定.Name = "chk実サービス時間数の強制設定"
        Me.chk実サービス時間数の強制設定.Size = New System.Drawing.Size(200, 22)
        Me.chk実サービス時間数の強制設定.Text = "実サービス時間数の強制設定"
        '
        'chk緊急時訪問加算
        '
        Me.chk緊急時訪問加算.Location = New System.Drawing.Point(8, 214)
        Me.chk緊急時訪問加算.Name = "chk緊急時訪問加算"
        Me.chk緊急時訪問加算.Size = New System.Drawing.Size(200, 22)
        Me.chk緊急時訪問加算.Text = "緊急時訪問加算"
        '
        'cmbサービスコード
        '
        Me.cmbサービスコード.Location = New System.Drawing.Point(216, 214)
        Me.cmbサービスコード.Name = "cmbサービスコード"
        Me.cmbサービスコード.Size = New System.Drawing.Size(150, 22)
        '
        'cmb共生型
        '
        Me.cmb共生型.Location = New System.Drawing.Point(374, 214)
        Me.cmb共生型.Name = "cmb共生型"
        Me.cmb共生型.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(532, 214)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(770, 214)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblFrom
        '
        Me.lblFrom.Location = New System.Drawing.Point(8, 400)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(150, 20)
        Me.lblFrom.Text = "From"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(166, 400)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(324, 400)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所加算
        '
        Me.lbl事業所加算.Location = New System.Drawing.Point(482, 400)
        Me.lbl事業所加算.Name = "lbl事業所加算"
        Me.lbl事業所加算.Size = New System.Drawing.Size(150, 20)
        Me.lbl事業所加算.Text = "事業所加算"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(640, 400)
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
        Me.lbl単位数.Location = New System.Drawing.Point(798, 400)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl実サービス時間数
        '
        Me.lbl実サービス時間数.Location = New System.Drawing.Point(8, 426)
        Me.lbl実サービス時間数.Name = "lbl実サービス時間数"
        Me.lbl実サービス時間数.Size = New System.Drawing.Size(150, 20)
        Me.lbl実サービス時間数.Text = "実サービス時間数"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(166, 426)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_サービス区分
        '
        Me.pnl_サービス区分.Controls.Add(Me.radioサービス区分_乗降)
        Me.pnl_サービス区分.Controls.Add(Me.radioサービス区分_身体)
        Me.pnl_サービス区分.Location = New System.Drawing.Point(274, 426)
        Me.pnl_サービス区分.Name = "pnl_サービス区分"
        Me.pnl_サービス区分.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_事業所加算
        '
        Me.pnl_事業所加算.Controls.Add(Me.radio事業所加算_なし)
        Me.pnl_事業所加算.Controls.Add(Me.radio事業所加算_Ⅰ)
        Me.pnl_事業所加算.Controls.Add(Me.radio事業所加算_Ⅱ)
        Me.pnl_事業所加算.Controls.Add(Me.radio事業所加算_Ⅲ)
        Me.pnl_事業所加算.Controls.Add(Me.radio事業所加算_Ⅳ)
        Me.pnl_事業所加算.Location = New System.Drawing.Point(8, 492)
        Me.pnl_事業所加算.Name = "pnl_事業所加算"
        Me.pnl_事業所加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton1)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton2)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton3)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton4)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton6)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 492)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_同一建物居住減算
        '
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_なし)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_20人以上)
        Me.pnl_同一建物居住減算.Controls.Add(Me.radio同一建物居住減算_50人以上)
        Me.pnl_同一建物居住減算.Location = New System.Drawing.Point(8, 600)
        Me.pnl_同一建物居住減算.Name = "pnl_同一建物居住減算"
        Me.pnl_同一建物居住減算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(456, 600)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 76)
        '
        'radioサービス区分_乗降
        '
        Me.radioサービス区分_乗降.Location = New System.Drawing.Point(8, 20)
        Me.radioサービス区分_乗降.Name = "radioサービス区分_乗降"
        Me.radioサービス区分_乗降.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス区分_乗降.Text = "サービス区分_乗降"
        '
        'radioサービス区分_身体
        '
        Me.radioサービス区分_身体.Location = New System.Drawing.Point(224, 20)
        Me.radioサービス区分_身体.Name = "radioサービス区分_身体"
        Me.radioサービス区分_身体.Size = New System.Drawing.Size(200, 22)
        Me.radioサービス区分_身体.Text = "サービス区分_身体"
        '
        'radio事業所加算_Ⅰ
        '
        Me.radio事業所加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.radio事業所加算_Ⅰ.Name = "radio事業所加算_Ⅰ"
        Me.radio事業所加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio事業所加算_Ⅰ.Text = "事業所加算_Ⅰ"
        '
        'radio事業所加算_Ⅱ
        '
        Me.radio事業所加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.radio事業所加算_Ⅱ.Name = "radio事業所加算_Ⅱ"
        Me.radio事業所加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio事業所加算_Ⅱ.Text = "事業所加算_Ⅱ"
        '
        'radio事業所加算_Ⅲ
        '
        Me.radio事業所加算_Ⅲ.Location = New System.Drawing.Point(224, 46)
        Me.radio事業所加算_Ⅲ.Name = "radio事業所加算_Ⅲ"
        Me.radio事業所加算_Ⅲ.Size = New System.Drawing.Size(200, 22)
        Me.radio事業所加算_Ⅲ.Text = "事業所加算_Ⅲ"
        '
        'radio事業所加算_Ⅳ
        '
        Me.radio事業所加算_Ⅳ.Location = New System.Drawing.Point(8, 72)
        Me.radio事業所加算_Ⅳ.Name = "radio事業所加算_Ⅳ"
        Me.radio事業所加算_Ⅳ.Size = New System.Drawing.Size(200, 22)
        Me.radio事業所加算_Ⅳ.Text = "事業所加算_Ⅳ"
        '
        'radio事業所加算_なし
        '
        Me.radio事業所加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio事業所加算_なし.Name = "radio事業所加算_なし"
        Me.radio事業所加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio事業所加算_なし.Text = "事業所加算_なし"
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
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(224, 72)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'rb生活機能向上連携加算_Ⅰ
        '
        Me.rb生活機能向上連携加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.rb生活機能向上連携加算_Ⅰ.Name = "rb生活機能向上連携加算_Ⅰ"
        Me.rb生活機能向上連携加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rb生活機能向上連携加算_Ⅰ.Text = "生活機能向上連携加算_Ⅰ"
        '
        'rb生活機能向上連携加算_Ⅱ
        '
        Me.rb生活機能向上連携加算_Ⅱ.Location = New System.Drawing.Point(224, 20)
        Me.rb生活機能向上連携加算_Ⅱ.Name = "rb生活機能向上連携加算_Ⅱ"
        Me.rb生活機能向上連携加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rb生活機能向上連携加算_Ⅱ.Text = "生活機能向上連携加算_Ⅱ"
        '
        'rb生活機能向上連携加算_なし
        '
        Me.rb生活機能向上連携加算_なし.Location = New System.Drawing.Point(8, 46)
        Me.rb生活機能向上連携加算_なし.Name = "rb生活機能向上連携加算_なし"
        Me.rb生活機能向上連携加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.rb生活機能向上連携加算_なし.Text = "生活機能向上連携加算_なし"
        '
        'time終了時間
        '
        Me.time終了時間.Location = New System.Drawing.Point(8, 682)
        Me.time終了時間.Name = "time終了時間"
        Me.time終了時間.Size = New System.Drawing.Size(100, 22)
        '
        'time開始時間
        '
        Me.time開始時間.Location = New System.Drawing.Point(116, 682)
        Me.time開始時間.Name = "time開始時間"
        Me.time開始時間.Size = New System.Drawing.Size(100, 22)
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_11_訪問介護
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 712)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Pnl生活機能向上連携加算)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk2人訪問)
        Me.Controls.Add(Me.chkサービス提供責任者減算)
        Me.Controls.Add(Me.chk初回加算)
        Me.Controls.Add(Me.chk実サービス時間数の強制設定)
        Me.Controls.Add(Me.chk緊急時訪問加算)
        Me.Controls.Add(Me.cmbサービスコード)
        Me.Controls.Add(Me.cmb共生型)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.lbl事業所加算)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl実サービス時間数)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_サービス区分)
        Me.Controls.Add(Me.pnl_事業所加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_同一建物居住減算)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.time終了時間)
        Me.Controls.Add(Me.time開始時間)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_11_訪問介護"
        Me.Text = "f吹き出し_11_訪問介護"
        Me.Panel2.ResumeLayout(False)
        Me.Pnl生活機能向上連携加算.ResumeLayout(False)
        Me.pnl_サービス区分.ResumeLayout(False)
        Me.pnl_事業所加算.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_同一建物居住減算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Pnl生活機能向上連携加算 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk2人訪問 As System.Windows.Forms.CheckBox
    Friend WithEvents chkサービス提供責任者減算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk初回加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk実サービス時間数の強制設定 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急時訪問加算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbサービスコード As System.Windows.Forms.ComboBox
    Friend WithEvents cmb共生型 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所加算 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl実サービス時間数 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_サービス区分 As System.Windows.Forms.Panel
    Friend WithEvents pnl_事業所加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_同一建物居住減算 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radioサービス区分_乗降 As System.Windows.Forms.RadioButton
    Friend WithEvents radioサービス区分_身体 As System.Windows.Forms.RadioButton
    Friend WithEvents radio事業所加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio事業所加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio事業所加算_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents radio事業所加算_Ⅳ As System.Windows.Forms.RadioButton
    Friend WithEvents radio事業所加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_20人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_50人以上 As System.Windows.Forms.RadioButton
    Friend WithEvents radio同一建物居住減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents rb生活機能向上連携加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rb生活機能向上連携加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents rb生活機能向上連携加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents time終了時間 As FirstCareV5.MyTime
    Friend WithEvents time開始時間 As FirstCareV5.MyTime
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
