' The plainest form of f吹き出し_38_GH短期: the controls c吹き出し_月間_38_GH短期.vb reaches, written from its uses there.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f吹き出し_38_GH短期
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
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.chk30日超過スケジュール = New System.Windows.Forms.CheckBox()
        Me.chk夜間支援体制加算 = New System.Windows.Forms.CheckBox()
        Me.chk生活機能向上連携加算 = New System.Windows.Forms.CheckBox()
        Me.chk若年性認知症ケア加算 = New System.Windows.Forms.CheckBox()
        Me.chk認知症緊急対応加算 = New System.Windows.Forms.CheckBox()
        Me.dateカレンダー = New FirstCareV5.MyCalendar()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblサービス種類タイトル = New System.Windows.Forms.Label()
        Me.lbl事業所名称 = New System.Windows.Forms.Label()
        Me.lbl事業所提供地域 = New System.Windows.Forms.Label()
        Me.lbl単位数 = New System.Windows.Forms.Label()
        Me.lbl期間_終了日 = New FirstCareV5.My3Dパネル()
        Me.lbl期間_開始日 = New FirstCareV5.My3Dパネル()
        Me.picタイトル = New System.Windows.Forms.PictureBox()
        Me.pnl_サービス提供強化加算 = New System.Windows.Forms.Panel()
        Me.pnl_介護職員処遇改善加算 = New System.Windows.Forms.Panel()
        Me.pnl_医療連携体制加算 = New System.Windows.Forms.Panel()
        Me.pnl_減算指定 = New System.Windows.Forms.Panel()
        Me.pnl_短期_夜勤職員の勤務条件 = New System.Windows.Forms.Panel()
        Me.pnl特定処遇改善加算 = New System.Windows.Forms.Panel()
        Me.radio医療連携体制加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio医療連携体制加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio医療連携体制加算_Ⅲ = New System.Windows.Forms.RadioButton()
        Me.radio医療連携体制加算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_なし = New System.Windows.Forms.RadioButton()
        Me.radio減算_定員超過 = New System.Windows.Forms.RadioButton()
        Me.radio減算_職員欠員 = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅰ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_Ⅱ = New System.Windows.Forms.RadioButton()
        Me.radio特定処遇改善加算_なし = New System.Windows.Forms.RadioButton()
        Me.rb処遇改善加算Ⅴ = New System.Windows.Forms.RadioButton()
        Me.base背景 = New System.Windows.Forms.PictureBox()
        Me.Panel4.SuspendLayout()
        Me.pnl_サービス提供強化加算.SuspendLayout()
        Me.pnl_介護職員処遇改善加算.SuspendLayout()
        Me.pnl_医療連携体制加算.SuspendLayout()
        Me.pnl_減算指定.SuspendLayout()
        Me.pnl_短期_夜勤職員の勤務条件.SuspendLayout()
        Me.pnl特定処遇改善加算.SuspendLayout()
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lbl事業所提供地域)
        Me.Panel4.Location = New System.Drawing.Point(8, 8)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(440, 50)
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton1.Text = "Ⅱ"
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(224, 46)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton10.Text = "Ⅲ"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton11.Text = "Ⅱ"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton12.Text = "Ⅰ"
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton13.Text = "なし"
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(8, 46)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton2.Text = "Ⅰロ"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton3.Text = "Ⅰイ"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton4.Text = "なし"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 20)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton5.Text = "基準型"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(224, 20)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton6.Text = "減算型"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton7.Text = "Ⅳ"
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(8, 72)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(200, 22)
        Me.RadioButton8.Text = "Ⅲ"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(456, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(150, 28)
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(614, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(150, 28)
        Me.btnOK.Text = "OK"
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(772, 8)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(150, 28)
        Me.btn削除.Text = "削除"
        '
        'chk30日超過スケジュール
        '
        Me.chk30日超過スケジュール.Location = New System.Drawing.Point(8, 64)
        Me.chk30日超過スケジュール.Name = "chk30日超過スケジュール"
        Me.chk30日超過スケジュール.Size = New System.Drawing.Size(200, 22)
        Me.chk30日超過スケジュール.Text = "30日超過スケジュール"
        '
        'chk夜間支援体制加算
        '
        Me.chk夜間支援体制加算.Location = New System.Drawing.Point(216, 64)
        Me.chk夜間支援体制加算.Name = "chk夜間支援体制加算"
        Me.chk夜間支援体制加算.Size = New System.Drawing.Size(200, 22)
        Me.chk夜間支援体制加算.Text = "夜間支援体制加算"
        '
        'chk生活機能向上連携加算
        '
        Me.chk生活機能向上連携加算.Location = New System.Drawing.Point(424, 64)
        Me.chk生活機能向上連携加算.Name = "chk生活機能向上連携加算"
        Me.chk生活機能向上連携加算.Size = New System.Drawing.Size(200, 22)
        Me.chk生活機能向上連携加算.Text = "生活機能向上連携加算"
        '
        'chk若年性認知症ケア加算
        '
        Me.chk若年性認知症ケア加算.Location = New System.Drawing.Point(632, 64)
        Me.chk若年性認知症ケア加算.Name = "chk若年性認知症ケア加算"
        Me.chk若年性認知症ケア加算.Size = New System.Drawing.Size(200, 22)
        Me.chk若年性認知症ケア加算.Text = "若年性認知症ケア加算"
        '
        'chk認知症緊急対応加算
        '
        Me.chk認知症緊急対応加算.Location = New System.Drawing.Point(8, 92)
        Me.chk認知症緊急対応加算.Name = "chk認知症緊急対応加算"
        Me.chk認知症緊急対応加算.Size = New System.Drawing.Size(200, 22)
        Me.chk認知症緊急対応加算.Text = "認知症緊急対応加算"
        '
        'dateカレンダー
        '
        Me.dateカレンダー.Location = New System.Drawing.Point(216, 92)
        Me.dateカレンダー.Name = "dateカレンダー"
        Me.dateカレンダー.Size = New System.Drawing.Size(230, 180)
        '
        'lblDuration
        '
        Me.lblDuration.Location = New System.Drawing.Point(454, 92)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(150, 20)
        Me.lblDuration.Text = "Duration"
        '
        'lblMsg
        '
        Me.lblMsg.Location = New System.Drawing.Point(612, 92)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(150, 20)
        Me.lblMsg.Text = "Msg"
        '
        'lblサービス種類タイトル
        '
        Me.lblサービス種類タイトル.Location = New System.Drawing.Point(770, 92)
        Me.lblサービス種類タイトル.Name = "lblサービス種類タイトル"
        Me.lblサービス種類タイトル.Size = New System.Drawing.Size(150, 20)
        Me.lblサービス種類タイトル.Text = "サービス種類タイトル"
        '
        'lbl事業所名称
        '
        Me.lbl事業所名称.Location = New System.Drawing.Point(8, 278)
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
        Me.lbl単位数.Location = New System.Drawing.Point(166, 278)
        Me.lbl単位数.Name = "lbl単位数"
        Me.lbl単位数.Size = New System.Drawing.Size(150, 20)
        Me.lbl単位数.Text = "単位数"
        '
        'lbl期間_終了日
        '
        Me.lbl期間_終了日.Location = New System.Drawing.Point(324, 278)
        Me.lbl期間_終了日.Name = "lbl期間_終了日"
        Me.lbl期間_終了日.Size = New System.Drawing.Size(150, 20)
        '
        'lbl期間_開始日
        '
        Me.lbl期間_開始日.Location = New System.Drawing.Point(482, 278)
        Me.lbl期間_開始日.Name = "lbl期間_開始日"
        Me.lbl期間_開始日.Size = New System.Drawing.Size(150, 20)
        '
        'picタイトル
        '
        Me.picタイトル.Location = New System.Drawing.Point(640, 278)
        Me.picタイトル.Name = "picタイトル"
        Me.picタイトル.Size = New System.Drawing.Size(100, 60)
        Me.picタイトル.BackColor = System.Drawing.Color.FromArgb(172, 190, 204)
        Me.picタイトル.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'pnl_サービス提供強化加算
        '
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton4)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton3)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton2)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton1)
        Me.pnl_サービス提供強化加算.Controls.Add(Me.RadioButton8)
        Me.pnl_サービス提供強化加算.Location = New System.Drawing.Point(8, 344)
        Me.pnl_サービス提供強化加算.Name = "pnl_サービス提供強化加算"
        Me.pnl_サービス提供強化加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_介護職員処遇改善加算
        '
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton13)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton12)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton11)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton10)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.RadioButton7)
        Me.pnl_介護職員処遇改善加算.Controls.Add(Me.rb処遇改善加算Ⅴ)
        Me.pnl_介護職員処遇改善加算.Location = New System.Drawing.Point(456, 344)
        Me.pnl_介護職員処遇改善加算.Name = "pnl_介護職員処遇改善加算"
        Me.pnl_介護職員処遇改善加算.Size = New System.Drawing.Size(440, 102)
        '
        'pnl_医療連携体制加算
        '
        Me.pnl_医療連携体制加算.Controls.Add(Me.radio医療連携体制加算_なし)
        Me.pnl_医療連携体制加算.Controls.Add(Me.radio医療連携体制加算_Ⅰ)
        Me.pnl_医療連携体制加算.Controls.Add(Me.radio医療連携体制加算_Ⅱ)
        Me.pnl_医療連携体制加算.Controls.Add(Me.radio医療連携体制加算_Ⅲ)
        Me.pnl_医療連携体制加算.Location = New System.Drawing.Point(8, 452)
        Me.pnl_医療連携体制加算.Name = "pnl_医療連携体制加算"
        Me.pnl_医療連携体制加算.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_減算指定
        '
        Me.pnl_減算指定.Controls.Add(Me.radio減算_なし)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_定員超過)
        Me.pnl_減算指定.Controls.Add(Me.radio減算_職員欠員)
        Me.pnl_減算指定.Location = New System.Drawing.Point(456, 452)
        Me.pnl_減算指定.Name = "pnl_減算指定"
        Me.pnl_減算指定.Size = New System.Drawing.Size(440, 76)
        '
        'pnl_短期_夜勤職員の勤務条件
        '
        Me.pnl_短期_夜勤職員の勤務条件.Controls.Add(Me.RadioButton5)
        Me.pnl_短期_夜勤職員の勤務条件.Controls.Add(Me.RadioButton6)
        Me.pnl_短期_夜勤職員の勤務条件.Location = New System.Drawing.Point(8, 534)
        Me.pnl_短期_夜勤職員の勤務条件.Name = "pnl_短期_夜勤職員の勤務条件"
        Me.pnl_短期_夜勤職員の勤務条件.Size = New System.Drawing.Size(440, 50)
        '
        'pnl特定処遇改善加算
        '
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_なし)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅰ)
        Me.pnl特定処遇改善加算.Controls.Add(Me.radio特定処遇改善加算_Ⅱ)
        Me.pnl特定処遇改善加算.Location = New System.Drawing.Point(456, 534)
        Me.pnl特定処遇改善加算.Name = "pnl特定処遇改善加算"
        Me.pnl特定処遇改善加算.Size = New System.Drawing.Size(440, 76)
        '
        'radio医療連携体制加算_Ⅰ
        '
        Me.radio医療連携体制加算_Ⅰ.Location = New System.Drawing.Point(224, 20)
        Me.radio医療連携体制加算_Ⅰ.Name = "radio医療連携体制加算_Ⅰ"
        Me.radio医療連携体制加算_Ⅰ.Size = New System.Drawing.Size(200, 22)
        Me.radio医療連携体制加算_Ⅰ.Text = "医療連携体制加算_Ⅰ"
        '
        'radio医療連携体制加算_Ⅱ
        '
        Me.radio医療連携体制加算_Ⅱ.Location = New System.Drawing.Point(8, 46)
        Me.radio医療連携体制加算_Ⅱ.Name = "radio医療連携体制加算_Ⅱ"
        Me.radio医療連携体制加算_Ⅱ.Size = New System.Drawing.Size(200, 22)
        Me.radio医療連携体制加算_Ⅱ.Text = "医療連携体制加算_Ⅱ"
        '
        'radio医療連携体制加算_Ⅲ
        '
        Me.radio医療連携体制加算_Ⅲ.Location = New System.Drawing.Point(224, 46)
        Me.radio医療連携体制加算_Ⅲ.Name = "radio医療連携体制加算_Ⅲ"
        Me.radio医療連携体制加算_Ⅲ.Size = New System.Drawing.Size(200, 22)
        Me.radio医療連携体制加算_Ⅲ.Text = "医療連携体制加算_Ⅲ"
        '
        'radio医療連携体制加算_なし
        '
        Me.radio医療連携体制加算_なし.Location = New System.Drawing.Point(8, 20)
        Me.radio医療連携体制加算_なし.Name = "radio医療連携体制加算_なし"
        Me.radio医療連携体制加算_なし.Size = New System.Drawing.Size(200, 22)
        Me.radio医療連携体制加算_なし.Text = "医療連携体制加算_なし"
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
        'rb処遇改善加算Ⅴ
        '
        Me.rb処遇改善加算Ⅴ.Location = New System.Drawing.Point(224, 72)
        Me.rb処遇改善加算Ⅴ.Name = "rb処遇改善加算Ⅴ"
        Me.rb処遇改善加算Ⅴ.Size = New System.Drawing.Size(200, 22)
        Me.rb処遇改善加算Ⅴ.Text = "処遇改善加算Ⅴ"
        '
        'base背景
        '
        Me.base背景.Dock = System.Windows.Forms.DockStyle.Fill
        Me.base背景.Name = "base背景"
        '
        'f吹き出し_38_GH短期
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 618)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.chk30日超過スケジュール)
        Me.Controls.Add(Me.chk夜間支援体制加算)
        Me.Controls.Add(Me.chk生活機能向上連携加算)
        Me.Controls.Add(Me.chk若年性認知症ケア加算)
        Me.Controls.Add(Me.chk認知症緊急対応加算)
        Me.Controls.Add(Me.dateカレンダー)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblサービス種類タイトル)
        Me.Controls.Add(枠に入れる(Me.lbl事業所名称, 2))
        Me.Controls.Add(Me.lbl単位数)
        Me.Controls.Add(Me.lbl期間_終了日)
        Me.Controls.Add(Me.lbl期間_開始日)
        Me.Controls.Add(Me.picタイトル)
        Me.Controls.Add(Me.pnl_サービス提供強化加算)
        Me.Controls.Add(Me.pnl_介護職員処遇改善加算)
        Me.Controls.Add(Me.pnl_医療連携体制加算)
        Me.Controls.Add(Me.pnl_減算指定)
        Me.Controls.Add(Me.pnl_短期_夜勤職員の勤務条件)
        Me.Controls.Add(Me.pnl特定処遇改善加算)
        Me.Controls.Add(Me.base背景)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f吹き出し_38_GH短期"
        Me.Text = "f吹き出し_38_GH短期"
        Me.Panel4.ResumeLayout(False)
        Me.pnl_サービス提供強化加算.ResumeLayout(False)
        Me.pnl_介護職員処遇改善加算.ResumeLayout(False)
        Me.pnl_医療連携体制加算.ResumeLayout(False)
        Me.pnl_減算指定.ResumeLayout(False)
        Me.pnl_短期_夜勤職員の勤務条件.ResumeLayout(False)
        Me.pnl特定処遇改善加算.ResumeLayout(False)
        CType(Me.picタイトル, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.base背景, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents chk30日超過スケジュール As System.Windows.Forms.CheckBox
    Friend WithEvents chk夜間支援体制加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk生活機能向上連携加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk若年性認知症ケア加算 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知症緊急対応加算 As System.Windows.Forms.CheckBox
    Friend WithEvents dateカレンダー As FirstCareV5.MyCalendar
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblサービス種類タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl事業所名称 As System.Windows.Forms.Label
    Friend WithEvents lbl事業所提供地域 As System.Windows.Forms.Label
    Friend WithEvents lbl単位数 As System.Windows.Forms.Label
    Friend WithEvents lbl期間_終了日 As FirstCareV5.My3Dパネル
    Friend WithEvents lbl期間_開始日 As FirstCareV5.My3Dパネル
    Friend WithEvents picタイトル As System.Windows.Forms.PictureBox
    Friend WithEvents pnl_サービス提供強化加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_介護職員処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_医療連携体制加算 As System.Windows.Forms.Panel
    Friend WithEvents pnl_減算指定 As System.Windows.Forms.Panel
    Friend WithEvents pnl_短期_夜勤職員の勤務条件 As System.Windows.Forms.Panel
    Friend WithEvents pnl特定処遇改善加算 As System.Windows.Forms.Panel
    Friend WithEvents radio医療連携体制加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio医療連携体制加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio医療連携体制加算_Ⅲ As System.Windows.Forms.RadioButton
    Friend WithEvents radio医療連携体制加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_定員超過 As System.Windows.Forms.RadioButton
    Friend WithEvents radio減算_職員欠員 As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
    Friend WithEvents radio特定処遇改善加算_なし As System.Windows.Forms.RadioButton
    Friend WithEvents rb処遇改善加算Ⅴ As System.Windows.Forms.RadioButton
    Friend WithEvents base背景 As System.Windows.Forms.PictureBox
End Class
