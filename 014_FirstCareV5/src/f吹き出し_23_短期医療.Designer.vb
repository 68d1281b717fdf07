' The plainest form of f吹き出し_23_短期医療 (shared by the 23, 26, 2A and 2B short-stay balloons): the controls c吹き出し_月間_23_短期医療 reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_23_短期医療
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lbl期間_開始日 = New FirstCareV5.My3Dパネル()
        Me.lbl期間_終了日 = New FirstCareV5.My3Dパネル()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.cmb居住の種類 = New System.Windows.Forms.ComboBox()
        Me.pnl_送迎加算 = New System.Windows.Forms.Panel()
        Me.radio送迎_なし = New System.Windows.Forms.RadioButton()
        Me.radio送迎_送迎 = New System.Windows.Forms.RadioButton()
        Me.radio送迎_迎えのみ = New System.Windows.Forms.RadioButton()
        Me.radio送迎_送りのみ = New System.Windows.Forms.RadioButton()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.pnl_夜勤 = New System.Windows.Forms.Panel()
        Me.radio夜勤_基準型 = New System.Windows.Forms.RadioButton()
        Me.radio夜勤_減算型 = New System.Windows.Forms.RadioButton()
        Me.radio夜勤_加算型Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio夜勤_加算型Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio夜勤_加算型Ⅲ = New System.Windows.Forms.RadioButton()
        Me.radio夜勤_加算型Ⅳ = New System.Windows.Forms.RadioButton()
        Me.chkユニットケア体制未整備 = New System.Windows.Forms.CheckBox()
        Me.chk30日超過スケジュール = New System.Windows.Forms.CheckBox()
        Me.chk日帰りショート = New System.Windows.Forms.CheckBox()
        Me.chk認知症行動心理症状緊急対応加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk緊急短期入所受入加算 = New System.Windows.Forms.CheckBox()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.radio提供体制_なし = New System.Windows.Forms.RadioButton()
        Me.radio提供体制_Ⅰイ = New System.Windows.Forms.RadioButton()
        Me.radio提供体制_Ⅰロ = New System.Windows.Forms.RadioButton()
        Me.radio提供体制_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio提供体制_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radio処遇改善_なし = New System.Windows.Forms.RadioButton()
        Me.radio処遇改善_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio処遇改善_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio処遇改善_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.radio処遇改善_Ⅳ = New System.Windows.Forms.RadioButton()
        Me.radio処遇改善_Ⅴ = New System.Windows.Forms.RadioButton()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.pnl_短期_認知症専門ケア加算 = New System.Windows.Forms.Panel()
        Me.rb認知症専門ケア加算_1 = New System.Windows.Forms.RadioButton()
        Me.rb認知症専門ケア加算_2 = New System.Windows.Forms.RadioButton()
        Me.rb認知症専門ケア加算_3 = New System.Windows.Forms.RadioButton()
        Me.pnl_重度認知症疾患療養体制加算 = New System.Windows.Forms.Panel()
        Me.rb重度認知症疾患療養体制加算_1 = New System.Windows.Forms.RadioButton()
        Me.rb重度認知症疾患療養体制加算_2 = New System.Windows.Forms.RadioButton()
        Me.rb重度認知症疾患療養体制加算_3 = New System.Windows.Forms.RadioButton()
        Me.btn療養食回数設定 = New System.Windows.Forms.Button()
        Me.lbl療養食_回数 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'base背景
        '
        Me.base背景.Location = New System.Drawing.Point(0, 0)
        Me.base背景.Size = New System.Drawing.Size(900, 640)
        Me.base背景.Name = "base背景"
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(8, 8)
        Me.picタイトル.Size = New System.Drawing.Size(440, 24)
        Me.picタイトル.Name = "picタイトル"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(8, 36)
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(440, 24)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Text = "短期入所療養介護"
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(8, 64)
        Me.dateカレンダー.Size = New System.Drawing.Size(440, 180)
        Me.dateカレンダー.Name = "dateカレンダー"
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(8, 248)
        Me.lblDuration.Size = New System.Drawing.Size(440, 24)
        Me.lblDuration.Name = "lblDuration"
        '
        'lbl期間_開始日
        '
        Me.lbl期間_開始日.Location = New System.Drawing.Point(8, 276)
        Me.lbl期間_開始日.Size = New System.Drawing.Size(440, 24)
        Me.lbl期間_開始日.Name = "lbl期間_開始日"
        '
        'lbl期間_終了日
        '
        Me.lbl期間_終了日.Location = New System.Drawing.Point(8, 304)
        Me.lbl期間_終了日.Size = New System.Drawing.Size(440, 24)
        Me.lbl期間_終了日.Name = "lbl期間_終了日"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(8, 332)
        Me.lblMsg.Size = New System.Drawing.Size(440, 24)
        Me.lblMsg.Name = "lblMsg"
        '
        'lbl単位数
        '
        Me.lbl単位数.Location = New System.Drawing.Point(8, 360)
        Me.lbl単位数.Size = New System.Drawing.Size(440, 24)
        Me.lbl単位数.Name = "lbl単位数"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(8, 388)
        Me.lbl事業所名称.Size = New System.Drawing.Size(440, 24)
        Me.lbl事業所名称.Name = "lbl事業所名称"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(8, 416)
        Me.btnOK.Size = New System.Drawing.Size(440, 24)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(8, 444)
        Me.btnCancel.Size = New System.Drawing.Size(440, 24)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Text = "キャンセル"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(8, 472)
        Me.btn削除.Size = New System.Drawing.Size(440, 24)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Text = "削除"
        '
        'Panel4
        '
        Me.Panel4.Location = New System.Drawing.Point(8, 500)
        Me.Panel4.Size = New System.Drawing.Size(440, 28)
        Me.Panel4.Name = "Panel4"
        '
        'lbl事業所提供地域
        '
        Me.lbl事業所提供地域.Location = New System.Drawing.Point(4, 4)
        Me.lbl事業所提供地域.Size = New System.Drawing.Size(86, 20)
        Me.Panel4.Controls.Add(Me.lbl事業所提供地域)
        Me.lbl事業所提供地域.Name = "lbl事業所提供地域"
        '
        'cmb居住の種類
        '
        Me.cmb居住の種類.Location = New System.Drawing.Point(8, 532)
        Me.cmb居住の種類.Size = New System.Drawing.Size(440, 24)
        Me.cmb居住の種類.Name = "cmb居住の種類"
        '
        'pnl_送迎加算
        '
        Me.pnl_送迎加算.Location = New System.Drawing.Point(8, 560)
        Me.pnl_送迎加算.Size = New System.Drawing.Size(440, 28)
        Me.pnl_送迎加算.Name = "pnl_送迎加算"
        '
        'radio送迎_なし
        '
        Me.radio送迎_なし.Location = New System.Drawing.Point(4, 4)
        Me.radio送迎_なし.Size = New System.Drawing.Size(86, 20)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_なし)
        Me.radio送迎_なし.Name = "radio送迎_なし"
        Me.radio送迎_なし.Text = "なし"
        '
        'radio送迎_送迎
        '
        Me.radio送迎_送迎.Location = New System.Drawing.Point(94, 4)
        Me.radio送迎_送迎.Size = New System.Drawing.Size(86, 20)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_送迎)
        Me.radio送迎_送迎.Name = "radio送迎_送迎"
        Me.radio送迎_送迎.Text = "送迎"
        '
        'radio送迎_迎えのみ
        '
        Me.radio送迎_迎えのみ.Location = New System.Drawing.Point(184, 4)
        Me.radio送迎_迎えのみ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_迎えのみ)
        Me.radio送迎_迎えのみ.Name = "radio送迎_迎えのみ"
        Me.radio送迎_迎えのみ.Text = "迎えのみ"
        '
        'radio送迎_送りのみ
        '
        Me.radio送迎_送りのみ.Location = New System.Drawing.Point(274, 4)
        Me.radio送迎_送りのみ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_送迎加算.Controls.Add(Me.radio送迎_送りのみ)
        Me.radio送迎_送りのみ.Name = "radio送迎_送りのみ"
        Me.radio送迎_送りのみ.Text = "送りのみ"
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Location = New System.Drawing.Point(8, 592)
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 28)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        '
        'radio減算_なし
        '
        Me.radio減算_なし.Location = New System.Drawing.Point(4, 4)
        Me.radio減算_なし.Size = New System.Drawing.Size(86, 20)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.radio減算_なし.Name = "radio減算_なし"
        Me.radio減算_なし.Text = "なし"
        '
        'radio減算_定員超過
        '
        Me.radio減算_定員超過.Location = New System.Drawing.Point(94, 4)
        Me.radio減算_定員超過.Size = New System.Drawing.Size(86, 20)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.radio減算_定員超過.Name = "radio減算_定員超過"
        Me.radio減算_定員超過.Text = "定員超過"
        '
        'radio減算_職員欠員
        '
        Me.radio減算_職員欠員.Location = New System.Drawing.Point(184, 4)
        Me.radio減算_職員欠員.Size = New System.Drawing.Size(86, 20)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.radio減算_職員欠員.Name = "radio減算_職員欠員"
        Me.radio減算_職員欠員.Text = "職員欠員"
        '
        'pnl_夜勤
        '
        Me.pnl_夜勤.Location = New System.Drawing.Point(8, 624)
        Me.pnl_夜勤.Size = New System.Drawing.Size(440, 28)
        Me.pnl_夜勤.Name = "pnl_夜勤"
        '
        'radio夜勤_基準型
        '
        Me.radio夜勤_基準型.Location = New System.Drawing.Point(4, 4)
        Me.radio夜勤_基準型.Size = New System.Drawing.Size(86, 20)
        Me.pnl_夜勤.Controls.Add(Me.radio夜勤_基準型)
        Me.radio夜勤_基準型.Name = "radio夜勤_基準型"
        Me.radio夜勤_基準型.Text = "基準型"
        '
        'radio夜勤_減算型
        '
        Me.radio夜勤_減算型.Location = New System.Drawing.Point(94, 4)
        Me.radio夜勤_減算型.Size = New System.Drawing.Size(86, 20)
        Me.pnl_夜勤.Controls.Add(Me.radio夜勤_減算型)
        Me.radio夜勤_減算型.Name = "radio夜勤_減算型"
        Me.radio夜勤_減算型.Text = "減算型"
        '
        'radio夜勤_加算型Ⅰ
        '
        Me.radio夜勤_加算型Ⅰ.Location = New System.Drawing.Point(184, 4)
        Me.radio夜勤_加算型Ⅰ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_夜勤.Controls.Add(Me.radio夜勤_加算型Ⅰ)
        Me.radio夜勤_加算型Ⅰ.Name = "radio夜勤_加算型Ⅰ"
        Me.radio夜勤_加算型Ⅰ.Text = "加算型Ⅰ"
        '
        'radio夜勤_加算型Ⅱ
        '
        Me.radio夜勤_加算型Ⅱ.Location = New System.Drawing.Point(274, 4)
        Me.radio夜勤_加算型Ⅱ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_夜勤.Controls.Add(Me.radio夜勤_加算型Ⅱ)
        Me.radio夜勤_加算型Ⅱ.Name = "radio夜勤_加算型Ⅱ"
        Me.radio夜勤_加算型Ⅱ.Text = "加算型Ⅱ"
        '
        'radio夜勤_加算型Ⅲ
        '
        Me.radio夜勤_加算型Ⅲ.Location = New System.Drawing.Point(364, 4)
        Me.radio夜勤_加算型Ⅲ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_夜勤.Controls.Add(Me.radio夜勤_加算型Ⅲ)
        Me.radio夜勤_加算型Ⅲ.Name = "radio夜勤_加算型Ⅲ"
        Me.radio夜勤_加算型Ⅲ.Text = "加算型Ⅲ"
        '
        'radio夜勤_加算型Ⅳ
        '
        Me.radio夜勤_加算型Ⅳ.Location = New System.Drawing.Point(454, 4)
        Me.radio夜勤_加算型Ⅳ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_夜勤.Controls.Add(Me.radio夜勤_加算型Ⅳ)
        Me.radio夜勤_加算型Ⅳ.Name = "radio夜勤_加算型Ⅳ"
        Me.radio夜勤_加算型Ⅳ.Text = "加算型Ⅳ"
        '
        'chkユニットケア体制未整備
        '
        Me.chkユニットケア体制未整備.Location = New System.Drawing.Point(8, 656)
        Me.chkユニットケア体制未整備.Size = New System.Drawing.Size(440, 24)
        Me.chkユニットケア体制未整備.Name = "chkユニットケア体制未整備"
        Me.chkユニットケア体制未整備.Text = "ユニットケア体制未整備"
        '
        'chk30日超過スケジュール
        '
        Me.chk30日超過スケジュール.Location = New System.Drawing.Point(8, 684)
        Me.chk30日超過スケジュール.Size = New System.Drawing.Size(440, 24)
        Me.chk30日超過スケジュール.Name = "chk30日超過スケジュール"
        Me.chk30日超過スケジュール.Text = "30日超過"
        '
        'chk日帰りショート
        '
        Me.chk日帰りショート.Location = New System.Drawing.Point(8, 712)
        Me.chk日帰りショート.Size = New System.Drawing.Size(440, 24)
        Me.chk日帰りショート.Name = "chk日帰りショート"
        Me.chk日帰りショート.Text = "日帰りショート"
        '
        'chk認知症行動心理症状緊急対応加算
        '
        Me.chk認知症行動心理症状緊急対応加算.Location = New System.Drawing.Point(8, 740)
        Me.chk認知症行動心理症状緊急対応加算.Size = New System.Drawing.Size(440, 24)
        Me.chk認知症行動心理症状緊急対応加算.Name = "chk認知症行動心理症状緊急対応加算"
        Me.chk認知症行動心理症状緊急対応加算.Text = "認知症行動・心理症状緊急対応加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(8, 768)
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(440, 24)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Text = "若年性認知症利用者受入加算"
        '
        'chk緊急短期入所受入加算
        '
        Me.chk緊急短期入所受入加算.Location = New System.Drawing.Point(8, 796)
        Me.chk緊急短期入所受入加算.Size = New System.Drawing.Size(440, 24)
        Me.chk緊急短期入所受入加算.Name = "chk緊急短期入所受入加算"
        Me.chk緊急短期入所受入加算.Text = "緊急短期入所受入加算"
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 824)
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 28)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        '
        'radio提供体制_なし
        '
        Me.radio提供体制_なし.Location = New System.Drawing.Point(4, 4)
        Me.radio提供体制_なし.Size = New System.Drawing.Size(86, 20)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.radio提供体制_なし)
        Me.radio提供体制_なし.Name = "radio提供体制_なし"
        Me.radio提供体制_なし.Text = "なし"
        '
        'radio提供体制_Ⅰイ
        '
        Me.radio提供体制_Ⅰイ.Location = New System.Drawing.Point(94, 4)
        Me.radio提供体制_Ⅰイ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.radio提供体制_Ⅰイ)
        Me.radio提供体制_Ⅰイ.Name = "radio提供体制_Ⅰイ"
        Me.radio提供体制_Ⅰイ.Text = "Ⅰイ"
        '
        'radio提供体制_Ⅰロ
        '
        Me.radio提供体制_Ⅰロ.Location = New System.Drawing.Point(184, 4)
        Me.radio提供体制_Ⅰロ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.radio提供体制_Ⅰロ)
        Me.radio提供体制_Ⅰロ.Name = "radio提供体制_Ⅰロ"
        Me.radio提供体制_Ⅰロ.Text = "Ⅰロ"
        '
        'radio提供体制_Ⅱ
        '
        Me.radio提供体制_Ⅱ.Location = New System.Drawing.Point(274, 4)
        Me.radio提供体制_Ⅱ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.radio提供体制_Ⅱ)
        Me.radio提供体制_Ⅱ.Name = "radio提供体制_Ⅱ"
        Me.radio提供体制_Ⅱ.Text = "Ⅱ"
        '
        'radio提供体制_Ⅲ
        '
        Me.radio提供体制_Ⅲ.Location = New System.Drawing.Point(364, 4)
        Me.radio提供体制_Ⅲ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.radio提供体制_Ⅲ)
        Me.radio提供体制_Ⅲ.Name = "radio提供体制_Ⅲ"
        Me.radio提供体制_Ⅲ.Text = "Ⅲ"
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(8, 856)
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 28)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        '
        'radio処遇改善_なし
        '
        Me.radio処遇改善_なし.Location = New System.Drawing.Point(4, 4)
        Me.radio処遇改善_なし.Size = New System.Drawing.Size(86, 20)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.radio処遇改善_なし)
        Me.radio処遇改善_なし.Name = "radio処遇改善_なし"
        Me.radio処遇改善_なし.Text = "なし"
        '
        'radio処遇改善_Ⅰ
        '
        Me.radio処遇改善_Ⅰ.Location = New System.Drawing.Point(94, 4)
        Me.radio処遇改善_Ⅰ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.radio処遇改善_Ⅰ)
        Me.radio処遇改善_Ⅰ.Name = "radio処遇改善_Ⅰ"
        Me.radio処遇改善_Ⅰ.Text = "Ⅰ"
        '
        'radio処遇改善_Ⅱ
        '
        Me.radio処遇改善_Ⅱ.Location = New System.Drawing.Point(184, 4)
        Me.radio処遇改善_Ⅱ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.radio処遇改善_Ⅱ)
        Me.radio処遇改善_Ⅱ.Name = "radio処遇改善_Ⅱ"
        Me.radio処遇改善_Ⅱ.Text = "Ⅱ"
        '
        'radio処遇改善_Ⅲ
        '
        Me.radio処遇改善_Ⅲ.Location = New System.Drawing.Point(274, 4)
        Me.radio処遇改善_Ⅲ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.radio処遇改善_Ⅲ)
        Me.radio処遇改善_Ⅲ.Name = "radio処遇改善_Ⅲ"
        Me.radio処遇改善_Ⅲ.Text = "Ⅲ"
        '
        'radio処遇改善_Ⅳ
        '
        Me.radio処遇改善_Ⅳ.Location = New System.Drawing.Point(364, 4)
        Me.radio処遇改善_Ⅳ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.radio処遇改善_Ⅳ)
        Me.radio処遇改善_Ⅳ.Name = "radio処遇改善_Ⅳ"
        Me.radio処遇改善_Ⅳ.Text = "Ⅳ"
        '
        'radio処遇改善_Ⅴ
        '
        Me.radio処遇改善_Ⅴ.Location = New System.Drawing.Point(454, 4)
        Me.radio処遇改善_Ⅴ.Size = New System.Drawing.Size(86, 20)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.radio処遇改善_Ⅴ)
        Me.radio処遇改善_Ⅴ.Name = "radio処遇改善_Ⅴ"
        Me.radio処遇改善_Ⅴ.Text = "Ⅴ"
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(8, 888)
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 28)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        '
        'radio特定処遇改善加算_なし
        '
        Me.radio特定処遇改善加算_なし.Location = New System.Drawing.Point(4, 4)
        Me.radio特定処遇改善加算_なし.Size = New System.Drawing.Size(86, 20)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.radio特定処遇改善加算_なし.Name = "radio特定処遇改善加算_なし"
        Me.radio特定処遇改善加算_なし.Text = "なし"
        '
        'radio特定処遇改善加算_Ⅰ
        '
        Me.radio特定処遇改善加算_Ⅰ.Location = New System.Drawing.Point(94, 4)
        Me.radio特定処遇改善加算_Ⅰ.Size = New System.Drawing.Size(86, 20)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.radio特定処遇改善加算_Ⅰ.Name = "radio特定処遇改善加算_Ⅰ"
        Me.radio特定処遇改善加算_Ⅰ.Text = "Ⅰ"
        '
        'radio特定処遇改善加算_Ⅱ
        '
        Me.radio特定処遇改善加算_Ⅱ.Location = New System.Drawing.Point(184, 4)
        Me.radio特定処遇改善加算_Ⅱ.Size = New System.Drawing.Size(86, 20)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.radio特定処遇改善加算_Ⅱ.Name = "radio特定処遇改善加算_Ⅱ"
        Me.radio特定処遇改善加算_Ⅱ.Text = "Ⅱ"
        '
        'pnl_短期_認知症専門ケア加算
        '
        Me.pnl_短期_認知症専門ケア加算.Location = New System.Drawing.Point(8, 920)
        Me.pnl_短期_認知症専門ケア加算.Size = New System.Drawing.Size(440, 28)
        Me.pnl_短期_認知症専門ケア加算.Name = "pnl_短期_認知症専門ケア加算"
        '
        'rb認知症専門ケア加算_1
        '
        Me.rb認知症専門ケア加算_1.Location = New System.Drawing.Point(4, 4)
        Me.rb認知症専門ケア加算_1.Size = New System.Drawing.Size(86, 20)
        Me.pnl_短期_認知症専門ケア加算.Controls.Add(Me.rb認知症専門ケア加算_1)
        Me.rb認知症専門ケア加算_1.Name = "rb認知症専門ケア加算_1"
        Me.rb認知症専門ケア加算_1.Text = "なし"
        '
        'rb認知症専門ケア加算_2
        '
        Me.rb認知症専門ケア加算_2.Location = New System.Drawing.Point(94, 4)
        Me.rb認知症専門ケア加算_2.Size = New System.Drawing.Size(86, 20)
        Me.pnl_短期_認知症専門ケア加算.Controls.Add(Me.rb認知症専門ケア加算_2)
        Me.rb認知症専門ケア加算_2.Name = "rb認知症専門ケア加算_2"
        Me.rb認知症専門ケア加算_2.Text = "Ⅰ"
        '
        'rb認知症専門ケア加算_3
        '
        Me.rb認知症専門ケア加算_3.Location = New System.Drawing.Point(184, 4)
        Me.rb認知症専門ケア加算_3.Size = New System.Drawing.Size(86, 20)
        Me.pnl_短期_認知症専門ケア加算.Controls.Add(Me.rb認知症専門ケア加算_3)
        Me.rb認知症専門ケア加算_3.Name = "rb認知症専門ケア加算_3"
        Me.rb認知症専門ケア加算_3.Text = "Ⅱ"
        '
        'pnl_重度認知症疾患療養体制加算
        '
        Me.pnl_重度認知症疾患療養体制加算.Location = New System.Drawing.Point(8, 952)
        Me.pnl_重度認知症疾患療養体制加算.Size = New System.Drawing.Size(440, 28)
        Me.pnl_重度認知症疾患療養体制加算.Name = "pnl_重度認知症疾患療養体制加算"
        '
        'rb重度認知症疾患療養体制加算_1
        '
        Me.rb重度認知症疾患療養体制加算_1.Location = New System.Drawing.Point(4, 4)
        Me.rb重度認知症疾患療養体制加算_1.Size = New System.Drawing.Size(86, 20)
        Me.pnl_重度認知症疾患療養体制加算.Controls.Add(Me.rb重度認知症疾患療養体制加算_1)
        Me.rb重度認知症疾患療養体制加算_1.Name = "rb重度認知症疾患療養体制加算_1"
        Me.rb重度認知症疾患療養体制加算_1.Text = "なし"
        '
        'rb重度認知症疾患療養体制加算_2
        '
        Me.rb重度認知症疾患療養体制加算_2.Location = New System.Drawing.Point(94, 4)
        Me.rb重度認知症疾患療養体制加算_2.Size = New System.Drawing.Size(86, 20)
        Me.pnl_重度認知症疾患療養体制加算.Controls.Add(Me.rb重度認知症疾患療養体制加算_2)
        Me.rb重度認知症疾患療養体制加算_2.Name = "rb重度認知症疾患療養体制加算_2"
        Me.rb重度認知症疾患療養体制加算_2.Text = "Ⅰ"
        '
        'rb重度認知症疾患療養体制加算_3
        '
        Me.rb重度認知症疾患療養体制加算_3.Location = New System.Drawing.Point(184, 4)
        Me.rb重度認知症疾患療養体制加算_3.Size = New System.Drawing.Size(86, 20)
        Me.pnl_重度認知症疾患療養体制加算.Controls.Add(Me.rb重度認知症疾患療養体制加算_3)
        Me.rb重度認知症疾患療養体制加算_3.Name = "rb重度認知症疾患療養体制加算_3"
        Me.rb重度認知症疾患療養体制加算_3.Text = "Ⅱ"
        '
        'btn療養食回数設定
        '
        Me.btn療養食回数設定.Location = New System.Drawing.Point(8, 984)
        Me.btn療養食回数設定.Size = New System.Drawing.Size(440, 24)
        Me.btn療養食回数設定.Name = "btn療養食回数設定"
        Me.btn療養食回数設定.Text = "療養食"
        '
        'lbl療養食_回数
        '
        Me.lbl療養食_回数.Location = New System.Drawing.Point(8, 1012)
        Me.lbl療養食_回数.Size = New System.Drawing.Size(440, 24)
        Me.lbl療養食_回数.Name = "lbl療養食_回数"
        '
        'f吹き出し_23_短期医療
        '
        Me.ClientSize = New System.Drawing.Size(900, 640)
        Me.Controls.Add(Me.lbl療養食_回数)
        Me.Controls.Add(Me.btn療養食回数設定)
        Me.Controls.Add(Me.pnl_重度認知症疾患療養体制加算)
        Me.Controls.Add(Me.pnl_短期_認知症専門ケア加算)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.chk緊急短期入所受入加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk認知症行動心理症状緊急対応加算)
        Me.Controls.Add(Me.chk日帰りショート)
        Me.Controls.Add(Me.chk30日超過スケジュール)
        Me.Controls.Add(Me.chkユニットケア体制未整備)
        Me.Controls.Add(Me.pnl_夜勤)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_送迎加算)
        Me.Controls.Add(Me.cmb居住の種類)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lbl期間_終了日)
        Me.Controls.Add(Me.lbl期間_開始日)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.base背景)
        Me.Name = "f吹き出し_23_短期医療"
        Me.Text = "f吹き出し_23_短期医療"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lbl期間_開始日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl期間_終了日 As FirstCareV5.My3Dパネル
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents cmb居住の種類 As System.Windows.Forms.ComboBox
    Friend WithEvents pnl_送迎加算 As System.Windows.Forms.Panel
    Friend WithEvents radio送迎_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_送迎 As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_迎えのみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio送迎_送りのみ As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_夜勤 As System.Windows.Forms.Panel
    Friend WithEvents radio夜勤_基準型 As System.Windows.Forms.RadioButton
    Friend WithEvents radio夜勤_減算型 As System.Windows.Forms.RadioButton
    Friend WithEvents radio夜勤_加算型Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio夜勤_加算型Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio夜勤_加算型Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents radio夜勤_加算型Ⅳ As System.Windows.Forms.RadioButton
    Friend WithEvents chkユニットケア体制未整備 As System.Windows.Forms.CheckBox
    Friend WithEvents chk30日超過スケジュール As System.Windows.Forms.CheckBox
    Friend WithEvents chk日帰りショート As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知症行動心理症状緊急対応加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk緊急短期入所受入加算 As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents radio提供体制_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio提供体制_Ⅰイ As System.Windows.Forms.RadioButton
    Friend WithEvents radio提供体制_Ⅰロ As System.Windows.Forms.RadioButton
    Friend WithEvents radio提供体制_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio提供体制_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radio処遇改善_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio処遇改善_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio処遇改善_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio処遇改善_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents radio処遇改善_Ⅳ As System.Windows.Forms.RadioButton
    Friend WithEvents radio処遇改善_Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_短期_認知症専門ケア加算 As System.Windows.Forms.Panel
    Friend WithEvents rb認知症専門ケア加算_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb認知症専門ケア加算_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb認知症専門ケア加算_3 As System.Windows.Forms.RadioButton
    Friend WithEvents pnl_重度認知症疾患療養体制加算 As System.Windows.Forms.Panel
    Friend WithEvents rb重度認知症疾患療養体制加算_1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb重度認知症疾患療養体制加算_2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb重度認知症疾患療養体制加算_3 As System.Windows.Forms.RadioButton
    Friend WithEvents btn療養食回数設定 As System.Windows.Forms.Button
    Friend WithEvents lbl療養食_回数 As System.Windows.Forms.Label
End Class
