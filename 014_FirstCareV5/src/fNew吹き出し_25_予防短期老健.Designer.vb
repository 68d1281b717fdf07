' The plainest form of fNew吹き出し_25_予防短期老健: the controls cNew吹き出し_月間_25_予防短期老健.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fNew吹き出し_25_予防短期老健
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
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.MyCalendar1 = New FirstCareV5.MyCalendar()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton393 = New System.Windows.Forms.RadioButton()
        Me.RadioButton394 = New System.Windows.Forms.RadioButton()
        Me.RadioButton395 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton91 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn療養食回数設定 = New System.Windows.Forms.Button()
        Me.chk30日超過スケジュール = New System.Windows.Forms.CheckBox()
        Me.chkユニットケア体制未整備 = New System.Windows.Forms.CheckBox()
        Me.chk期間内を全て加算 = New System.Windows.Forms.CheckBox()
        Me.chk療養体制維持特別加算Ⅰ = New System.Windows.Forms.CheckBox()
        Me.chk療養体制維持特別加算Ⅱ = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk認知症行動心理症状緊急対応加算 = New System.Windows.Forms.CheckBox()
        Me.cmb居住の種類 = New System.Windows.Forms.ComboBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl期間_終了日 = New FirstCareV5.My3Dパネル()
        Me.lbl期間_開始日 = New FirstCareV5.My3Dパネル()
        Me.lbl療養食_回数 = New System.Windows.Forms.Label()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_在宅復帰在宅療養支援機能加算 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_短期_夜勤職員の勤務条件 = New System.Windows.Forms.Panel()
        Me.pnl_短期_認知症専門ケア加算 = New System.Windows.Forms.Panel()
        Me.pnl_送迎加算 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio送迎_なし = New System.Windows.Forms.RadioButton()
        Me.radio送迎_迎えのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎_送りのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎_送迎 = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.rb在宅復帰在宅療養支援機能加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rb在宅復帰在宅療養支援機能加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.rb在宅復帰在宅療養支援機能加算_なし = New System.Windows.Forms.RadioButton()
        Me.rb認知症専門ケア加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.rb認知症専門ケア加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.rb認知症専門ケア加算_なし = New System.Windows.Forms.RadioButton()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel5.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_在宅復帰在宅療養支援機能加算.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_短期_夜勤職員の勤務条件.SuspendLayout()
        Me.pnl_短期_認知症専門ケア加算.SuspendLayout()
        Me.pnl_送迎加算.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(8, 8)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(200, 22)
        Me.CheckBox2.Text = "短期_夜勤職員配置加算"
        '
        'MyCalendar1
        '
        Me.MyCalendar1.Location = New System.Drawing.Point(216, 8)
        Me.MyCalendar1.Name = "MyCalendar1"
        Me.MyCalendar1.Size = New System.Drawing.Size(230, 180)
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel5.Location = New System.Drawing.Point(454, 8)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(440, 50)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton1.Text = "Ⅳ"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton10.Text = "Ⅰ"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton11.Text = "なし"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton2.Text = "減算型"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton3.Text = "Ⅲ"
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
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton5.Text = "基準型"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton8.Text = "Ⅲ"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton9.Text = "Ⅱ"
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
        Me.btnCancel.Location = New System.Drawing.Point(8, 194)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(166, 194)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(324, 194)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'btn療養食回数設定
        '
        Me.btn療養食回数設定.Location = New System.Drawing.Point(482, 194)
        Me.btn療養食回数設定.Name = "btn療養食回数設定"
        Me.btn療養食回数設定.Size = New System.Drawing.Size(150, 28)
        Me.btn療養食回数設定.Text = "療養食回数設定"
        '
        'chk30日超過スケジュール
        '
        Me.chk30日超過スケジュール.Location = New System.Drawing.Point(640, 194)
        Me.chk30日超過スケジュール.Name = "chk30日超過スケジュール"
        Me.chk30日超過スケジュール.Size = New System.Drawing.Size(200, 22)
        Me.chk30日超過スケジュール.Text = "30日超過スケジュール"
        '
        'chkユニットケア体制未整備
        '
        Me.chkユニットケア体制未整備.Location = New System.Drawing.Point(8, 228)
        Me.chkユニットケア体制未整備.Name = "chkユニットケア体制未整備"
        Me.chkユニットケア体制未整備.Size = New System.Drawing.Size(200, 22)
        Me.chkユニットケア体制未整備.Text = "ユニットケア体制未整備"
        '
        'chk期間内を全て加算
        '
        Me.chk期間内を全て加算.Location = New System.Drawing.Point(216, 228)
        Me.chk期間内を全て加算.Name = "chk期間内を全て加算"
        Me.chk期間内を全て加算.Size = New System.Drawing.Size(200, 22)
        Me.chk期間内を全て加算.Text = "期間内を全て加算"
        '
        'chk療養体制維持特別加算Ⅰ
        '
        Me.chk療養体制維持特別加算Ⅰ.Location = New System.Drawing.Point(424, 228)
        Me.chk療養体制維持特別加算Ⅰ.Name = "chk療養体制維持特別加算Ⅰ"
        Me.chk療養体制維持特別加算Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.chk療養体制維持特別加算Ⅰ.Text = "療養体制維持特別加算Ⅰ"
        '
        'chk療養体制維持特別加算Ⅱ
        '
        Me.chk療養体制維持特別加算Ⅱ.Location = New System.Drawing.Point(632, 228)
        Me.chk療養体制維持特別加算Ⅱ.Name = "chk療養体制維持特別加算Ⅱ"
        Me.chk療養体制維持特別加算Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.chk療養体制維持特別加算Ⅱ.Text = "療養体制維持特別加算Ⅱ"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(8, 256)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk認知症行動心理症状緊急対応加算
        '
        Me.chk認知症行動心理症状緊急対応加算.Location = New System.Drawing.Point(216, 256)
        Me.chk認知症行動心理症状緊急対応加算.Name = "chk認知症行動心理症状緊急対応加算"
        Me.chk認知症行動心理症状緊急対応加算.Size = New System.Drawing.Size(200, 22)
        Me.chk認知症行動心理症状緊急対応加算.Text = "認知症行動心理症状緊急対応加算"
        '
        'cmb居住の種類
        '
        Me.cmb居住の種類.Location = New System.Drawing.Point(424, 256)
        Me.cmb居住の種類.Name = "cmb居住の種類"
        Me.cmb居住の種類.Size = New System.Drawing.Size(150, 22)
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(582, 256)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(820, 256)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(8, 442)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(166, 442)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(324, 442)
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
        Me.lbl単位数.Location = New System.Drawing.Point(482, 442)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl期間_終了日
        '
        Me.lbl期間_終了日.Location = New System.Drawing.Point(640, 442)
        Me.lbl期間_終了日.Name = "lbl期間_終了日"
        Me.lbl期間_終了日.Size = New System.Drawing.Size(150, 20)
        '
        'lbl期間_開始日
        '
        Me.lbl期間_開始日.Location = New System.Drawing.Point(798, 442)
        Me.lbl期間_開始日.Name = "lbl期間_開始日"
        Me.lbl期間_開始日.Size = New System.Drawing.Size(150, 20)
        '
        'lbl療養食_回数
        '
        Me.lbl療養食_回数.Location = New System.Drawing.Point(8, 468)
        Me.lbl療養食_回数.Name = "lbl療養食_回数"
        Me.lbl療養食_回数.Size = New System.Drawing.Size(150, 20)
        Me.lbl療養食_回数.Text = "療養食_回数"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(166, 468)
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
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton91)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton3)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(274, 468)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton11)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton10)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton9)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton8)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton1)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 576)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_在宅復帰在宅療養支援機能加算
        '
        Me.pnl_在宅復帰在宅療養支援機能加算.Controls.Add(Me.rb在宅復帰在宅療養支援機能加算_Ⅰ)
        Me.pnl_在宅復帰在宅療養支援機能加算.Controls.Add(Me.rb在宅復帰在宅療養支援機能加算_Ⅱ)
        Me.pnl_在宅復帰在宅療養支援機能加算.Controls.Add(Me.rb在宅復帰在宅療養支援機能加算_なし)
        Me.pnl_在宅復帰在宅療養支援機能加算.Location = New System.Drawing.Point(456, 576)
        Me.pnl_在宅復帰在宅療養支援機能加算.Name = "pnl_在宅復帰在宅療養支援機能加算"
        Me.pnl_在宅復帰在宅療養支援機能加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Location = New System.Drawing.Point(8, 684)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_短期_夜勤職員の勤務条件
        '
        Me.pnl_短期_夜勤職員の勤務条件.Controls.Add(Me.RadioButton5)
        Me.pnl_短期_夜勤職員の勤務条件.Controls.Add(Me.RadioButton2)
        Me.pnl_短期_夜勤職員の勤務条件.Location = New System.Drawing.Point(456, 684)
        Me.pnl_短期_夜勤職員の勤務条件.Name = "pnl_短期_夜勤職員の勤務条件"
        Me.pnl_短期_夜勤職員の勤務条件.Size = New System.Drawing.Size(440, 50)
        '
        'pnl_短期_認知症専門ケア加算
        '
        Me.pnl_短期_認知症専門ケア加算.Controls.Add(Me.rb認知症専門ケア加算_なし)
        Me.pnl_短期_認知症専門ケア加算.Controls.Add(Me.rb認知症専門ケア加算_Ⅰ)
        Me.pnl_短期_認知症専門ケア加算.Controls.Add(Me.rb認知症専門ケア加算_Ⅱ)
        Me.pnl_短期_認知症専門ケア加算.Location = New System.Drawing.Point(8, 766)
        Me.pnl_短期_認知症専門ケア加算.Name = "pnl_短期_認知症専門ケア加算"
        Me.pnl_短期_認知症専門ケア加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_送迎加算
        '
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_送迎)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_迎えのみ)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_送りのみ)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_なし)
        Me.pnl_送迎加算.Location = New System.Drawing.Point(456, 766)
        Me.pnl_送迎加算.Name = "pnl_送迎加算"
        Me.pnl_送迎加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(8, 848)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 76)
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
        Me.radio減算_定員超過.Location = New System.Drawing.Point(224, 20)
        Me.radio減算_定員超過.Name = "radio減算_定員超過"
        Me.radio減算_定員超過.Size = New System.Drawing.Size(200, 22)
        Me.radio減算_定員超過.Text = "減算_定員超過"
        '
        'radio減算_職員欠員
        '
        Me.radio減算_職員欠員.Location = New System.Drawing.Point(8, 46)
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
        'radio送迎_なし
        '
        Me.radio送迎_なし.Location = New System.Drawing.Point(224, 46)
        Me.radio送迎_なし.Name = "radio送迎_なし"
        Me.radio送迎_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎_なし.Text = "送迎_なし"
        '
        'radio送迎_迎えのみ
        '
        Me.radio送迎_迎えのみ.Location = New System.Drawing.Point(224, 20)
        Me.radio送迎_迎えのみ.Name = "radio送迎_迎えのみ"
        Me.radio送迎_迎えのみ.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎_迎えのみ.Text = "送迎_迎えのみ"
        '
        'radio送迎_送りのみ
        '
        Me.radio送迎_送りのみ.Location = New System.Drawing.Point(8, 46)
        Me.radio送迎_送りのみ.Name = "radio送迎_送りのみ"
        Me.radio送迎_送りのみ.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎_送りのみ.Text = "送迎_送りのみ"
        '
        'radio送迎_送迎
        '
        Me.radio送迎_送迎.Location = New System.Drawing.Point(8, 20)
        Me.radio送迎_送迎.Name = "radio送迎_送迎"
        Me.radio送迎_送迎.Size = New System.Drawing.Size(200, 22)
        Me.radio送迎_送迎.Text = "送迎_送迎"
        '
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(224, 72)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'rb在宅復帰在宅療養支援機能加算_Ⅰ
        '
        Me.rb在宅復帰在宅療養支援機能加算_Ⅰ.Location = New System.Drawing.Point(8, 20)
        Me.rb在宅復帰在宅療養支援機能加算_Ⅰ.Name = "rb在宅復帰在宅療養支援機能加算_Ⅰ"
        Me.rb在宅復帰在宅療養支援機能加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rb在宅復帰在宅療養支援機能加算_Ⅰ.Text = "在宅復帰在宅療養支援機能加算_Ⅰ"
        '
        'rb在宅復帰在宅療養支援機能加算_Ⅱ
        '
        Me.rb在宅復帰在宅療養支援機能加算_Ⅱ.Location = New System.Drawing.Point(224, 20)
        Me.rb在宅復帰在宅療養支援機能加算_Ⅱ.Name = "rb在宅復帰在宅療養支援機能加算_Ⅱ"
        Me.rb在宅復帰在宅療養支援機能加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rb在宅復帰在宅療養支援機能加算_Ⅱ.Text = "在宅復帰在宅療養支援機能加算_Ⅱ"
        '
        'rb在宅復帰在宅療養支援機能加算_なし
        '
        Me.rb在宅復帰在宅療養支援機能加算_なし.Location = New System.Drawing.Point(8, 46)
        Me.rb在宅復帰在宅療養支援機能加算_なし.Name = "rb在宅復帰在宅療養支援機能加算_なし"
        Me.rb在宅復帰在宅療養支援機能加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.rb在宅復帰在宅療養支援機能加算_なし.Text = "在宅復帰在宅療養支援機能加算_なし"
        '
        'rb認知症専門ケア加算_Ⅰ
        '
        Me.rb認知症専門ケア加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.rb認知症専門ケア加算_Ⅰ.Name = "rb認知症専門ケア加算_Ⅰ"
        Me.rb認知症専門ケア加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.rb認知症専門ケア加算_Ⅰ.Text = "認知症専門ケア加算_Ⅰ"
        '
        'rb認知症専門ケア加算_Ⅱ
        '
        Me.rb認知症専門ケア加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.rb認知症専門ケア加算_Ⅱ.Name = "rb認知症専門ケア加算_Ⅱ"
        Me.rb認知症専門ケア加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.rb認知症専門ケア加算_Ⅱ.Text = "認知症専門ケア加算_Ⅱ"
        '
        'rb認知症専門ケア加算_なし
        '
        Me.rb認知症専門ケア加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.rb認知症専門ケア加算_なし.Name = "rb認知症専門ケア加算_なし"
        Me.rb認知症専門ケア加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.rb認知症専門ケア加算_なし.Text = "認知症専門ケア加算_なし"
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'fNew吹き出し_25_予防短期老健
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 932)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.MyCalendar1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn療養食回数設定)
        Me.Controls.Add(Me.chk30日超過スケジュール)
        Me.Controls.Add(Me.chkユニットケア体制未整備)
        Me.Controls.Add(Me.chk期間内を全て加算)
        Me.Controls.Add(Me.chk療養体制維持特別加算Ⅰ)
        Me.Controls.Add(Me.chk療養体制維持特別加算Ⅱ)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk認知症行動心理症状緊急対応加算)
        Me.Controls.Add(Me.cmb居住の種類)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl期間_終了日)
        Me.Controls.Add(Me.lbl期間_開始日)
        Me.Controls.Add(Me.lbl療養食_回数)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_在宅復帰在宅療養支援機能加算)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_短期_夜勤職員の勤務条件)
        Me.Controls.Add(Me.pnl_短期_認知症専門ケア加算)
        Me.Controls.Add(Me.pnl_送迎加算)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fNew吹き出し_25_予防短期老健"
        Me.Text = "fNew吹き出し_25_予防短期老健"
        Me.Panel5.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_在宅復帰在宅療養支援機能加算.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_短期_夜勤職員の勤務条件.ResumeLayout(False)
        Me.pnl_短期_認知症専門ケア加算.ResumeLayout(False)
        Me.pnl_送迎加算.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents MyCalendar1 As FirstCareV5.MyCalendar
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton393 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton394 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton395 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton91 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn療養食回数設定 As System.Windows.Forms.Button
    Friend WithEvents chk30日超過スケジュール As System.Windows.Forms.CheckBox
    Friend WithEvents chkユニットケア体制未整備 As System.Windows.Forms.CheckBox
    Friend WithEvents chk期間内を全て加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk療養体制維持特別加算Ⅰ As System.Windows.Forms.CheckBox
    Friend WithEvents chk療養体制維持特別加算Ⅱ As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知症行動心理症状緊急対応加算 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb居住の種類 As System.Windows.Forms.ComboBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl期間_終了日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl期間_開始日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl療養食_回数 As System.Windows.Forms.Label
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_在宅復帰在宅療養支援機能加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_短期_夜勤職員の勤務条件 As System.Windows.Forms.Panel
    Friend WithEvents pnl_短期_認知症専門ケア加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_送迎加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_迎えのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_送りのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_送迎 As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents rb在宅復帰在宅療養支援機能加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rb在宅復帰在宅療養支援機能加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents rb在宅復帰在宅療養支援機能加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb認知症専門ケア加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents rb認知症専門ケア加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents rb認知症専門ケア加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
