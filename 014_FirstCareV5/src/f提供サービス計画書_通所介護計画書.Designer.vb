<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_通所介護計画書
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My提供サービス計画書ページ切り替え_通所介護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_通所介護()
        Me.tb解決すべき課題 = New FirstCareV5.TransTextbox()
        Me.tb長期目標 = New FirstCareV5.TransTextbox()
        Me.tb短期目標 = New FirstCareV5.TransTextbox()
        Me.tb本人及び家族の希望 = New FirstCareV5.TransTextbox()
        Me.tbお願い = New FirstCareV5.TransTextbox()
        Me.tb項目1 = New FirstCareV5.TransTextbox()
        Me.tb項目2 = New FirstCareV5.TransTextbox()
        Me.tb項目3 = New FirstCareV5.TransTextbox()
        Me.tb内容1 = New FirstCareV5.TransTextbox()
        Me.tb内容2 = New FirstCareV5.TransTextbox()
        Me.tb内容3 = New FirstCareV5.TransTextbox()
        Me.tb留意事項1 = New FirstCareV5.TransTextbox()
        Me.tb留意事項2 = New FirstCareV5.TransTextbox()
        Me.tb留意事項3 = New FirstCareV5.TransTextbox()
        Me.tb評価 = New FirstCareV5.TransTextbox()
        Me.time1 = New FirstCareV5.MyTime()
        Me.time2 = New FirstCareV5.MyTime()
        Me.Time3 = New FirstCareV5.MyTime()
        Me.time4 = New FirstCareV5.MyTime()
        Me.time5 = New FirstCareV5.MyTime()
        Me.time6 = New FirstCareV5.MyTime()
        Me.time7 = New FirstCareV5.MyTime()
        Me.time8 = New FirstCareV5.MyTime()
        Me.time9 = New FirstCareV5.MyTime()
        Me.time10 = New FirstCareV5.MyTime()
        Me.time11 = New FirstCareV5.MyTime()
        Me.time12 = New FirstCareV5.MyTime()
        Me.time13 = New FirstCareV5.MyTime()
        Me.time14 = New FirstCareV5.MyTime()
        Me.time15 = New FirstCareV5.MyTime()
        Me.time16 = New FirstCareV5.MyTime()
        Me.time開始 = New FirstCareV5.MyTime()
        Me.time終了 = New FirstCareV5.MyTime()
        Me.gb解決すべき課題 = New System.Windows.Forms.GroupBox()
        Me.gb本人及び家族の希望 = New System.Windows.Forms.GroupBox()
        Me.gb長期目標 = New System.Windows.Forms.GroupBox()
        Me.gb短期目標 = New System.Windows.Forms.GroupBox()
        Me.gbお願い = New System.Windows.Forms.GroupBox()
        Me.gb援助目標 = New System.Windows.Forms.GroupBox()
        Me.lbl午前 = New System.Windows.Forms.Label()
        Me.lbl日中 = New System.Windows.Forms.Label()
        Me.lbl午後 = New System.Windows.Forms.Label()
        Me.gb個別援助内容 = New System.Windows.Forms.GroupBox()
        Me.gb評価 = New System.Windows.Forms.GroupBox()
        Me.gbプログラム = New System.Windows.Forms.GroupBox()
        Me.Date作成日 = New FirstCareV5.MyDate()
        Me.cmb作成者 = New System.Windows.Forms.ComboBox()
        Me.cmb報酬区分1 = New System.Windows.Forms.ComboBox()
        Me.cmb報酬区分2 = New System.Windows.Forms.ComboBox()
        Me.Date評価年月日 = New FirstCareV5.MyDate()
        Me.cmb評価者 = New System.Windows.Forms.ComboBox()
        Me.gbその他の項目 = New System.Windows.Forms.GroupBox()
        Me.lbl_送り = New System.Windows.Forms.Label()
        Me.txt_送り = New System.Windows.Forms.TextBox()
        Me.lbl_迎え = New System.Windows.Forms.Label()
        Me.txt_迎え = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容1 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容1 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容2 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容2 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容3 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容3 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容4 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容4 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容5 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容5 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容6 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容6 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容7 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容7 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容8 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容8 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容9 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容9 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容10 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容10 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容11 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容11 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容12 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容12 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容13 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容13 = New System.Windows.Forms.TextBox()
        Me.lbl_プログラム内容14_旧昼食 = New System.Windows.Forms.Label()
        Me.txt_プログラム内容14_旧昼食 = New System.Windows.Forms.TextBox()
        Me.chk_利用予定_月 = New System.Windows.Forms.CheckBox()
        Me.chk_利用予定_火 = New System.Windows.Forms.CheckBox()
        Me.chk_利用予定_水 = New System.Windows.Forms.CheckBox()
        Me.chk_利用予定_木 = New System.Windows.Forms.CheckBox()
        Me.chk_利用予定_金 = New System.Windows.Forms.CheckBox()
        Me.chk_利用予定_土 = New System.Windows.Forms.CheckBox()
        Me.chk_利用予定_日 = New System.Windows.Forms.CheckBox()
        Me.gb解決すべき課題.SuspendLayout()
        Me.gb本人及び家族の希望.SuspendLayout()
        Me.gb長期目標.SuspendLayout()
        Me.gb短期目標.SuspendLayout()
        Me.gbお願い.SuspendLayout()
        Me.gb援助目標.SuspendLayout()
        Me.gb個別援助内容.SuspendLayout()
        Me.gb評価.SuspendLayout()
        Me.gbプログラム.SuspendLayout()
        Me.gbその他の項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(12, 88)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'My提供サービス計画書ページ切り替え_通所介護1
        '
        Me.My提供サービス計画書ページ切り替え_通所介護1.Location = New System.Drawing.Point(12, 164)
        Me.My提供サービス計画書ページ切り替え_通所介護1.Name = "My提供サービス計画書ページ切り替え_通所介護1"
        Me.My提供サービス計画書ページ切り替え_通所介護1.Size = New System.Drawing.Size(200, 24)
        '
        'tb解決すべき課題
        '
        Me.tb解決すべき課題.Location = New System.Drawing.Point(10, 20)
        Me.tb解決すべき課題.Name = "tb解決すべき課題"
        Me.tb解決すべき課題.Size = New System.Drawing.Size(560, 60)
        Me.tb解決すべき課題.行数 = 5
        '
        'tb長期目標
        '
        Me.tb長期目標.Location = New System.Drawing.Point(10, 20)
        Me.tb長期目標.Name = "tb長期目標"
        Me.tb長期目標.Size = New System.Drawing.Size(260, 24)
        Me.tb長期目標.行数 = 2
        '
        'tb短期目標
        '
        Me.tb短期目標.Location = New System.Drawing.Point(10, 20)
        Me.tb短期目標.Name = "tb短期目標"
        Me.tb短期目標.Size = New System.Drawing.Size(260, 24)
        Me.tb短期目標.行数 = 2
        '
        'tb本人及び家族の希望
        '
        Me.tb本人及び家族の希望.Location = New System.Drawing.Point(10, 20)
        Me.tb本人及び家族の希望.Name = "tb本人及び家族の希望"
        Me.tb本人及び家族の希望.Size = New System.Drawing.Size(560, 60)
        Me.tb本人及び家族の希望.行数 = 5
        '
        'tbお願い
        '
        Me.tbお願い.Location = New System.Drawing.Point(10, 20)
        Me.tbお願い.Name = "tbお願い"
        Me.tbお願い.Size = New System.Drawing.Size(560, 60)
        Me.tbお願い.行数 = 5
        '
        'tb項目1
        '
        Me.tb項目1.Location = New System.Drawing.Point(10, 20)
        Me.tb項目1.Name = "tb項目1"
        Me.tb項目1.Size = New System.Drawing.Size(560, 60)
        Me.tb項目1.行数 = 5
        '
        'tb項目2
        '
        Me.tb項目2.Location = New System.Drawing.Point(10, 86)
        Me.tb項目2.Name = "tb項目2"
        Me.tb項目2.Size = New System.Drawing.Size(560, 60)
        Me.tb項目2.行数 = 5
        '
        'tb項目3
        '
        Me.tb項目3.Location = New System.Drawing.Point(10, 152)
        Me.tb項目3.Name = "tb項目3"
        Me.tb項目3.Size = New System.Drawing.Size(560, 60)
        Me.tb項目3.行数 = 5
        '
        'tb内容1
        '
        Me.tb内容1.Location = New System.Drawing.Point(10, 218)
        Me.tb内容1.Name = "tb内容1"
        Me.tb内容1.Size = New System.Drawing.Size(560, 60)
        Me.tb内容1.行数 = 5
        '
        'tb内容2
        '
        Me.tb内容2.Location = New System.Drawing.Point(10, 284)
        Me.tb内容2.Name = "tb内容2"
        Me.tb内容2.Size = New System.Drawing.Size(560, 60)
        Me.tb内容2.行数 = 5
        '
        'tb内容3
        '
        Me.tb内容3.Location = New System.Drawing.Point(10, 350)
        Me.tb内容3.Name = "tb内容3"
        Me.tb内容3.Size = New System.Drawing.Size(560, 60)
        Me.tb内容3.行数 = 5
        '
        'tb留意事項1
        '
        Me.tb留意事項1.Location = New System.Drawing.Point(10, 416)
        Me.tb留意事項1.Name = "tb留意事項1"
        Me.tb留意事項1.Size = New System.Drawing.Size(560, 60)
        Me.tb留意事項1.行数 = 5
        '
        'tb留意事項2
        '
        Me.tb留意事項2.Location = New System.Drawing.Point(10, 482)
        Me.tb留意事項2.Name = "tb留意事項2"
        Me.tb留意事項2.Size = New System.Drawing.Size(560, 60)
        Me.tb留意事項2.行数 = 5
        '
        'tb留意事項3
        '
        Me.tb留意事項3.Location = New System.Drawing.Point(10, 548)
        Me.tb留意事項3.Name = "tb留意事項3"
        Me.tb留意事項3.Size = New System.Drawing.Size(560, 60)
        Me.tb留意事項3.行数 = 5
        '
        'tb評価
        '
        Me.tb評価.Location = New System.Drawing.Point(10, 20)
        Me.tb評価.Name = "tb評価"
        Me.tb評価.Size = New System.Drawing.Size(560, 60)
        Me.tb評価.行数 = 5
        Me.tb評価.Tag = "評価,varchar"
        '
        'time1
        '
        Me.time1.Location = New System.Drawing.Point(10, 20)
        Me.time1.Name = "time1"
        Me.time1.Size = New System.Drawing.Size(90, 24)
        Me.time1.Tag = "プログラム時間1,datetime"
        '
        'time2
        '
        Me.time2.Location = New System.Drawing.Point(108, 20)
        Me.time2.Name = "time2"
        Me.time2.Size = New System.Drawing.Size(90, 24)
        Me.time2.Tag = "プログラム時間2,datetime"
        '
        'Time3
        '
        Me.Time3.Location = New System.Drawing.Point(206, 20)
        Me.Time3.Name = "Time3"
        Me.Time3.Size = New System.Drawing.Size(90, 24)
        Me.Time3.Tag = "プログラム時間3,datetime"
        '
        'time4
        '
        Me.time4.Location = New System.Drawing.Point(304, 20)
        Me.time4.Name = "time4"
        Me.time4.Size = New System.Drawing.Size(90, 24)
        Me.time4.Tag = "プログラム時間4,datetime"
        '
        'time5
        '
        Me.time5.Location = New System.Drawing.Point(402, 20)
        Me.time5.Name = "time5"
        Me.time5.Size = New System.Drawing.Size(90, 24)
        Me.time5.Tag = "プログラム時間5,datetime"
        '
        'time6
        '
        Me.time6.Location = New System.Drawing.Point(500, 20)
        Me.time6.Name = "time6"
        Me.time6.Size = New System.Drawing.Size(90, 24)
        Me.time6.Tag = "プログラム時間6,datetime"
        '
        'time7
        '
        Me.time7.Location = New System.Drawing.Point(598, 20)
        Me.time7.Name = "time7"
        Me.time7.Size = New System.Drawing.Size(90, 24)
        Me.time7.Tag = "プログラム時間7,datetime"
        '
        'time8
        '
        Me.time8.Location = New System.Drawing.Point(696, 20)
        Me.time8.Name = "time8"
        Me.time8.Size = New System.Drawing.Size(90, 24)
        Me.time8.Tag = "プログラム時間8,datetime"
        '
        'time9
        '
        Me.time9.Location = New System.Drawing.Point(794, 20)
        Me.time9.Name = "time9"
        Me.time9.Size = New System.Drawing.Size(90, 24)
        Me.time9.Tag = "プログラム時間9,datetime"
        '
        'time10
        '
        Me.time10.Location = New System.Drawing.Point(10, 50)
        Me.time10.Name = "time10"
        Me.time10.Size = New System.Drawing.Size(90, 24)
        Me.time10.Tag = "プログラム時間10,datetime"
        '
        'time11
        '
        Me.time11.Location = New System.Drawing.Point(108, 50)
        Me.time11.Name = "time11"
        Me.time11.Size = New System.Drawing.Size(90, 24)
        Me.time11.Tag = "プログラム時間11,datetime"
        '
        'time12
        '
        Me.time12.Location = New System.Drawing.Point(206, 50)
        Me.time12.Name = "time12"
        Me.time12.Size = New System.Drawing.Size(90, 24)
        Me.time12.Tag = "プログラム時間12,datetime"
        '
        'time13
        '
        Me.time13.Location = New System.Drawing.Point(304, 50)
        Me.time13.Name = "time13"
        Me.time13.Size = New System.Drawing.Size(90, 24)
        Me.time13.Tag = "プログラム時間13,datetime"
        '
        'time14
        '
        Me.time14.Location = New System.Drawing.Point(402, 50)
        Me.time14.Name = "time14"
        Me.time14.Size = New System.Drawing.Size(90, 24)
        Me.time14.Tag = "プログラム時間14,datetime"
        '
        'time15
        '
        Me.time15.Location = New System.Drawing.Point(500, 50)
        Me.time15.Name = "time15"
        Me.time15.Size = New System.Drawing.Size(90, 24)
        Me.time15.Tag = "プログラム時間15,datetime"
        '
        'time16
        '
        Me.time16.Location = New System.Drawing.Point(598, 50)
        Me.time16.Name = "time16"
        Me.time16.Size = New System.Drawing.Size(90, 24)
        Me.time16.Tag = "プログラム時間16,datetime"
        '
        'time開始
        '
        Me.time開始.Location = New System.Drawing.Point(696, 50)
        Me.time開始.Name = "time開始"
        Me.time開始.Size = New System.Drawing.Size(90, 24)
        Me.time開始.Tag = "提供時間開始,datetime"
        '
        'time終了
        '
        Me.time終了.Location = New System.Drawing.Point(794, 50)
        Me.time終了.Name = "time終了"
        Me.time終了.Size = New System.Drawing.Size(90, 24)
        Me.time終了.Tag = "提供時間終了,datetime"
        '
        'gb解決すべき課題
        '
        Me.gb解決すべき課題.Controls.Add(Me.tb解決すべき課題)
        Me.gb解決すべき課題.Location = New System.Drawing.Point(10, 20)
        Me.gb解決すべき課題.Name = "gb解決すべき課題"
        Me.gb解決すべき課題.Size = New System.Drawing.Size(940, 94)
        Me.gb解決すべき課題.Text = "解決すべき課題"
        '
        'gb本人及び家族の希望
        '
        Me.gb本人及び家族の希望.Controls.Add(Me.tb本人及び家族の希望)
        Me.gb本人及び家族の希望.Location = New System.Drawing.Point(10, 120)
        Me.gb本人及び家族の希望.Name = "gb本人及び家族の希望"
        Me.gb本人及び家族の希望.Size = New System.Drawing.Size(940, 94)
        Me.gb本人及び家族の希望.Text = "本人及び家族の希望"
        '
        'gb長期目標
        '
        Me.gb長期目標.Controls.Add(Me.tb長期目標)
        Me.gb長期目標.Location = New System.Drawing.Point(10, 220)
        Me.gb長期目標.Name = "gb長期目標"
        Me.gb長期目標.Size = New System.Drawing.Size(940, 58)
        Me.gb長期目標.Text = "長期目標"
        '
        'gb短期目標
        '
        Me.gb短期目標.Controls.Add(Me.tb短期目標)
        Me.gb短期目標.Location = New System.Drawing.Point(10, 284)
        Me.gb短期目標.Name = "gb短期目標"
        Me.gb短期目標.Size = New System.Drawing.Size(940, 58)
        Me.gb短期目標.Text = "短期目標"
        '
        'gbお願い
        '
        Me.gbお願い.Controls.Add(Me.tbお願い)
        Me.gbお願い.Location = New System.Drawing.Point(10, 348)
        Me.gbお願い.Name = "gbお願い"
        Me.gbお願い.Size = New System.Drawing.Size(940, 94)
        Me.gbお願い.Text = "お願い"
        '
        'gb援助目標
        '
        Me.gb援助目標.Controls.Add(Me.gb解決すべき課題)
        Me.gb援助目標.Controls.Add(Me.gb本人及び家族の希望)
        Me.gb援助目標.Controls.Add(Me.gb長期目標)
        Me.gb援助目標.Controls.Add(Me.gb短期目標)
        Me.gb援助目標.Controls.Add(Me.gbお願い)
        Me.gb援助目標.Location = New System.Drawing.Point(12, 194)
        Me.gb援助目標.Name = "gb援助目標"
        Me.gb援助目標.Size = New System.Drawing.Size(960, 456)
        Me.gb援助目標.Text = "援助目標"
        '
        'lbl午前
        '
        Me.lbl午前.Location = New System.Drawing.Point(578, 548)
        Me.lbl午前.Name = "lbl午前"
        Me.lbl午前.Size = New System.Drawing.Size(160, 20)
        Me.lbl午前.Text = "午前"
        '
        'lbl日中
        '
        Me.lbl日中.Location = New System.Drawing.Point(746, 548)
        Me.lbl日中.Name = "lbl日中"
        Me.lbl日中.Size = New System.Drawing.Size(160, 20)
        Me.lbl日中.Text = "日中"
        '
        'lbl午後
        '
        Me.lbl午後.Location = New System.Drawing.Point(10, 614)
        Me.lbl午後.Name = "lbl午後"
        Me.lbl午後.Size = New System.Drawing.Size(160, 20)
        Me.lbl午後.Text = "午後"
        '
        'gb個別援助内容
        '
        Me.gb個別援助内容.Controls.Add(Me.tb項目1)
        Me.gb個別援助内容.Controls.Add(Me.tb項目2)
        Me.gb個別援助内容.Controls.Add(Me.tb項目3)
        Me.gb個別援助内容.Controls.Add(Me.tb内容1)
        Me.gb個別援助内容.Controls.Add(Me.tb内容2)
        Me.gb個別援助内容.Controls.Add(Me.tb内容3)
        Me.gb個別援助内容.Controls.Add(Me.tb留意事項1)
        Me.gb個別援助内容.Controls.Add(Me.tb留意事項2)
        Me.gb個別援助内容.Controls.Add(Me.tb留意事項3)
        Me.gb個別援助内容.Controls.Add(Me.lbl午前)
        Me.gb個別援助内容.Controls.Add(Me.lbl日中)
        Me.gb個別援助内容.Controls.Add(Me.lbl午後)
        Me.gb個別援助内容.Location = New System.Drawing.Point(12, 656)
        Me.gb個別援助内容.Name = "gb個別援助内容"
        Me.gb個別援助内容.Size = New System.Drawing.Size(960, 648)
        Me.gb個別援助内容.Text = "個別援助内容"
        '
        'gb評価
        '
        Me.gb評価.Controls.Add(Me.tb評価)
        Me.gb評価.Controls.Add(Me.Date評価年月日)
        Me.gb評価.Controls.Add(Me.cmb評価者)
        Me.gb評価.Location = New System.Drawing.Point(12, 1310)
        Me.gb評価.Name = "gb評価"
        Me.gb評価.Size = New System.Drawing.Size(960, 124)
        Me.gb評価.Text = "評価"
        '
        'gbプログラム
        '
        Me.gbプログラム.Controls.Add(Me.time1)
        Me.gbプログラム.Controls.Add(Me.time2)
        Me.gbプログラム.Controls.Add(Me.Time3)
        Me.gbプログラム.Controls.Add(Me.time4)
        Me.gbプログラム.Controls.Add(Me.time5)
        Me.gbプログラム.Controls.Add(Me.time6)
        Me.gbプログラム.Controls.Add(Me.time7)
        Me.gbプログラム.Controls.Add(Me.time8)
        Me.gbプログラム.Controls.Add(Me.time9)
        Me.gbプログラム.Controls.Add(Me.time10)
        Me.gbプログラム.Controls.Add(Me.time11)
        Me.gbプログラム.Controls.Add(Me.time12)
        Me.gbプログラム.Controls.Add(Me.time13)
        Me.gbプログラム.Controls.Add(Me.time14)
        Me.gbプログラム.Controls.Add(Me.time15)
        Me.gbプログラム.Controls.Add(Me.time16)
        Me.gbプログラム.Controls.Add(Me.time開始)
        Me.gbプログラム.Controls.Add(Me.time終了)
        Me.gbプログラム.Location = New System.Drawing.Point(12, 1440)
        Me.gbプログラム.Name = "gbプログラム"
        Me.gbプログラム.Size = New System.Drawing.Size(960, 88)
        Me.gbプログラム.Text = "プログラム（時刻）"
        '
        'Date作成日
        '
        Me.Date作成日.Location = New System.Drawing.Point(12, 1534)
        Me.Date作成日.Name = "Date作成日"
        Me.Date作成日.Size = New System.Drawing.Size(150, 24)
        Me.Date作成日.Tag = "作成日,datetime"
        '
        'cmb作成者
        '
        Me.cmb作成者.Location = New System.Drawing.Point(170, 1534)
        Me.cmb作成者.Name = "cmb作成者"
        Me.cmb作成者.Size = New System.Drawing.Size(220, 24)
        Me.cmb作成者.Tag = "作成者,varchar,50"
        '
        'cmb報酬区分1
        '
        Me.cmb報酬区分1.Location = New System.Drawing.Point(398, 1534)
        Me.cmb報酬区分1.Name = "cmb報酬区分1"
        Me.cmb報酬区分1.Size = New System.Drawing.Size(220, 24)
        Me.cmb報酬区分1.Tag = "報酬区分1,varchar,10"
        '
        'cmb報酬区分2
        '
        Me.cmb報酬区分2.Location = New System.Drawing.Point(626, 1534)
        Me.cmb報酬区分2.Name = "cmb報酬区分2"
        Me.cmb報酬区分2.Size = New System.Drawing.Size(220, 24)
        Me.cmb報酬区分2.Tag = "報酬区分2,varchar,10"
        '
        'Date評価年月日
        '
        Me.Date評価年月日.Location = New System.Drawing.Point(578, 20)
        Me.Date評価年月日.Name = "Date評価年月日"
        Me.Date評価年月日.Size = New System.Drawing.Size(150, 24)
        Me.Date評価年月日.Tag = "評価年月日,datetime"
        '
        'cmb評価者
        '
        Me.cmb評価者.Location = New System.Drawing.Point(10, 86)
        Me.cmb評価者.Name = "cmb評価者"
        Me.cmb評価者.Size = New System.Drawing.Size(220, 24)
        Me.cmb評価者.Tag = "評価者,varchar,50"
        '
        'gbその他の項目
        '
        Me.gbその他の項目.Controls.Add(Me.lbl_送り)
        Me.gbその他の項目.Controls.Add(Me.txt_送り)
        Me.gbその他の項目.Controls.Add(Me.lbl_迎え)
        Me.gbその他の項目.Controls.Add(Me.txt_迎え)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容1)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容1)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容2)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容2)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容3)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容3)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容4)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容4)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容5)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容5)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容6)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容6)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容7)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容7)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容8)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容8)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容9)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容9)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容10)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容10)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容11)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容11)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容12)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容12)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容13)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容13)
        Me.gbその他の項目.Controls.Add(Me.lbl_プログラム内容14_旧昼食)
        Me.gbその他の項目.Controls.Add(Me.txt_プログラム内容14_旧昼食)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_月)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_火)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_水)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_木)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_金)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_土)
        Me.gbその他の項目.Controls.Add(Me.chk_利用予定_日)
        Me.gbその他の項目.Location = New System.Drawing.Point(12, 1564)
        Me.gbその他の項目.Name = "gbその他の項目"
        Me.gbその他の項目.Size = New System.Drawing.Size(960, 324)
        Me.gbその他の項目.Text = "その他の項目"
        '
        'lbl_送り
        '
        Me.lbl_送り.Location = New System.Drawing.Point(10, 20)
        Me.lbl_送り.Name = "lbl_送り"
        Me.lbl_送り.Size = New System.Drawing.Size(160, 20)
        Me.lbl_送り.Text = "送り"
        '
        'txt_送り
        '
        Me.txt_送り.Location = New System.Drawing.Point(178, 20)
        Me.txt_送り.Name = "txt_送り"
        Me.txt_送り.Size = New System.Drawing.Size(260, 24)
        Me.txt_送り.Tag = "送り,varchar"
        '
        'lbl_迎え
        '
        Me.lbl_迎え.Location = New System.Drawing.Point(446, 20)
        Me.lbl_迎え.Name = "lbl_迎え"
        Me.lbl_迎え.Size = New System.Drawing.Size(160, 20)
        Me.lbl_迎え.Text = "迎え"
        '
        'txt_迎え
        '
        Me.txt_迎え.Location = New System.Drawing.Point(614, 20)
        Me.txt_迎え.Name = "txt_迎え"
        Me.txt_迎え.Size = New System.Drawing.Size(260, 24)
        Me.txt_迎え.Tag = "迎え,varchar"
        '
        'lbl_プログラム内容1
        '
        Me.lbl_プログラム内容1.Location = New System.Drawing.Point(10, 50)
        Me.lbl_プログラム内容1.Name = "lbl_プログラム内容1"
        Me.lbl_プログラム内容1.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容1.Text = "プログラム内容1"
        '
        'txt_プログラム内容1
        '
        Me.txt_プログラム内容1.Location = New System.Drawing.Point(178, 50)
        Me.txt_プログラム内容1.Name = "txt_プログラム内容1"
        Me.txt_プログラム内容1.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容1.Tag = "プログラム内容1,varchar"
        '
        'lbl_プログラム内容2
        '
        Me.lbl_プログラム内容2.Location = New System.Drawing.Point(446, 50)
        Me.lbl_プログラム内容2.Name = "lbl_プログラム内容2"
        Me.lbl_プログラム内容2.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容2.Text = "プログラム内容2"
        '
        'txt_プログラム内容2
        '
        Me.txt_プログラム内容2.Location = New System.Drawing.Point(614, 50)
        Me.txt_プログラム内容2.Name = "txt_プログラム内容2"
        Me.txt_プログラム内容2.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容2.Tag = "プログラム内容2,varchar"
        '
        'lbl_プログラム内容3
        '
        Me.lbl_プログラム内容3.Location = New System.Drawing.Point(10, 80)
        Me.lbl_プログラム内容3.Name = "lbl_プログラム内容3"
        Me.lbl_プログラム内容3.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容3.Text = "プログラム内容3"
        '
        'txt_プログラム内容3
        '
        Me.txt_プログラム内容3.Location = New System.Drawing.Point(178, 80)
        Me.txt_プログラム内容3.Name = "txt_プログラム内容3"
        Me.txt_プログラム内容3.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容3.Tag = "プログラム内容3,varchar"
        '
        'lbl_プログラム内容4
        '
        Me.lbl_プログラム内容4.Location = New System.Drawing.Point(446, 80)
        Me.lbl_プログラム内容4.Name = "lbl_プログラム内容4"
        Me.lbl_プログラム内容4.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容4.Text = "プログラム内容4"
        '
        'txt_プログラム内容4
        '
        Me.txt_プログラム内容4.Location = New System.Drawing.Point(614, 80)
        Me.txt_プログラム内容4.Name = "txt_プログラム内容4"
        Me.txt_プログラム内容4.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容4.Tag = "プログラム内容4,varchar"
        '
        'lbl_プログラム内容5
        '
        Me.lbl_プログラム内容5.Location = New System.Drawing.Point(10, 110)
        Me.lbl_プログラム内容5.Name = "lbl_プログラム内容5"
        Me.lbl_プログラム内容5.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容5.Text = "プログラム内容5"
        '
        'txt_プログラム内容5
        '
        Me.txt_プログラム内容5.Location = New System.Drawing.Point(178, 110)
        Me.txt_プログラム内容5.Name = "txt_プログラム内容5"
        Me.txt_プログラム内容5.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容5.Tag = "プログラム内容5,varchar"
        '
        'lbl_プログラム内容6
        '
        Me.lbl_プログラム内容6.Location = New System.Drawing.Point(446, 110)
        Me.lbl_プログラム内容6.Name = "lbl_プログラム内容6"
        Me.lbl_プログラム内容6.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容6.Text = "プログラム内容6"
        '
        'txt_プログラム内容6
        '
        Me.txt_プログラム内容6.Location = New System.Drawing.Point(614, 110)
        Me.txt_プログラム内容6.Name = "txt_プログラム内容6"
        Me.txt_プログラム内容6.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容6.Tag = "プログラム内容6,varchar"
        '
        'lbl_プログラム内容7
        '
        Me.lbl_プログラム内容7.Location = New System.Drawing.Point(10, 140)
        Me.lbl_プログラム内容7.Name = "lbl_プログラム内容7"
        Me.lbl_プログラム内容7.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容7.Text = "プログラム内容7"
        '
        'txt_プログラム内容7
        '
        Me.txt_プログラム内容7.Location = New System.Drawing.Point(178, 140)
        Me.txt_プログラム内容7.Name = "txt_プログラム内容7"
        Me.txt_プログラム内容7.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容7.Tag = "プログラム内容7,varchar"
        '
        'lbl_プログラム内容8
        '
        Me.lbl_プログラム内容8.Location = New System.Drawing.Point(446, 140)
        Me.lbl_プログラム内容8.Name = "lbl_プログラム内容8"
        Me.lbl_プログラム内容8.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容8.Text = "プログラム内容8"
        '
        'txt_プログラム内容8
        '
        Me.txt_プログラム内容8.Location = New System.Drawing.Point(614, 140)
        Me.txt_プログラム内容8.Name = "txt_プログラム内容8"
        Me.txt_プログラム内容8.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容8.Tag = "プログラム内容8,varchar"
        '
        'lbl_プログラム内容9
        '
        Me.lbl_プログラム内容9.Location = New System.Drawing.Point(10, 170)
        Me.lbl_プログラム内容9.Name = "lbl_プログラム内容9"
        Me.lbl_プログラム内容9.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容9.Text = "プログラム内容9"
        '
        'txt_プログラム内容9
        '
        Me.txt_プログラム内容9.Location = New System.Drawing.Point(178, 170)
        Me.txt_プログラム内容9.Name = "txt_プログラム内容9"
        Me.txt_プログラム内容9.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容9.Tag = "プログラム内容9,varchar"
        '
        'lbl_プログラム内容10
        '
        Me.lbl_プログラム内容10.Location = New System.Drawing.Point(446, 170)
        Me.lbl_プログラム内容10.Name = "lbl_プログラム内容10"
        Me.lbl_プログラム内容10.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容10.Text = "プログラム内容10"
        '
        'txt_プログラム内容10
        '
        Me.txt_プログラム内容10.Location = New System.Drawing.Point(614, 170)
        Me.txt_プログラム内容10.Name = "txt_プログラム内容10"
        Me.txt_プログラム内容10.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容10.Tag = "プログラム内容10,varchar"
        '
        'lbl_プログラム内容11
        '
        Me.lbl_プログラム内容11.Location = New System.Drawing.Point(10, 200)
        Me.lbl_プログラム内容11.Name = "lbl_プログラム内容11"
        Me.lbl_プログラム内容11.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容11.Text = "プログラム内容11"
        '
        'txt_プログラム内容11
        '
        Me.txt_プログラム内容11.Location = New System.Drawing.Point(178, 200)
        Me.txt_プログラム内容11.Name = "txt_プログラム内容11"
        Me.txt_プログラム内容11.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容11.Tag = "プログラム内容11,varchar"
        '
        'lbl_プログラム内容12
        '
        Me.lbl_プログラム内容12.Location = New System.Drawing.Point(446, 200)
        Me.lbl_プログラム内容12.Name = "lbl_プログラム内容12"
        Me.lbl_プログラム内容12.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容12.Text = "プログラム内容12"
        '
        'txt_プログラム内容12
        '
        Me.txt_プログラム内容12.Location = New System.Drawing.Point(614, 200)
        Me.txt_プログラム内容12.Name = "txt_プログラム内容12"
        Me.txt_プログラム内容12.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容12.Tag = "プログラム内容12,varchar"
        '
        'lbl_プログラム内容13
        '
        Me.lbl_プログラム内容13.Location = New System.Drawing.Point(10, 230)
        Me.lbl_プログラム内容13.Name = "lbl_プログラム内容13"
        Me.lbl_プログラム内容13.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容13.Text = "プログラム内容13"
        '
        'txt_プログラム内容13
        '
        Me.txt_プログラム内容13.Location = New System.Drawing.Point(178, 230)
        Me.txt_プログラム内容13.Name = "txt_プログラム内容13"
        Me.txt_プログラム内容13.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容13.Tag = "プログラム内容13,varchar"
        '
        'lbl_プログラム内容14_旧昼食
        '
        Me.lbl_プログラム内容14_旧昼食.Location = New System.Drawing.Point(446, 230)
        Me.lbl_プログラム内容14_旧昼食.Name = "lbl_プログラム内容14_旧昼食"
        Me.lbl_プログラム内容14_旧昼食.Size = New System.Drawing.Size(160, 20)
        Me.lbl_プログラム内容14_旧昼食.Text = "プログラム内容14_旧昼食"
        '
        'txt_プログラム内容14_旧昼食
        '
        Me.txt_プログラム内容14_旧昼食.Location = New System.Drawing.Point(614, 230)
        Me.txt_プログラム内容14_旧昼食.Name = "txt_プログラム内容14_旧昼食"
        Me.txt_プログラム内容14_旧昼食.Size = New System.Drawing.Size(260, 24)
        Me.txt_プログラム内容14_旧昼食.Tag = "プログラム内容14_旧昼食,varchar"
        '
        'chk_利用予定_月
        '
        Me.chk_利用予定_月.Location = New System.Drawing.Point(10, 260)
        Me.chk_利用予定_月.Name = "chk_利用予定_月"
        Me.chk_利用予定_月.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_月.Text = "利用予定_月"
        Me.chk_利用予定_月.UseVisualStyleBackColor = True
        Me.chk_利用予定_月.Tag = "利用予定_月,bit"
        '
        'chk_利用予定_火
        '
        Me.chk_利用予定_火.Location = New System.Drawing.Point(178, 260)
        Me.chk_利用予定_火.Name = "chk_利用予定_火"
        Me.chk_利用予定_火.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_火.Text = "利用予定_火"
        Me.chk_利用予定_火.UseVisualStyleBackColor = True
        Me.chk_利用予定_火.Tag = "利用予定_火,bit"
        '
        'chk_利用予定_水
        '
        Me.chk_利用予定_水.Location = New System.Drawing.Point(346, 260)
        Me.chk_利用予定_水.Name = "chk_利用予定_水"
        Me.chk_利用予定_水.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_水.Text = "利用予定_水"
        Me.chk_利用予定_水.UseVisualStyleBackColor = True
        Me.chk_利用予定_水.Tag = "利用予定_水,bit"
        '
        'chk_利用予定_木
        '
        Me.chk_利用予定_木.Location = New System.Drawing.Point(514, 260)
        Me.chk_利用予定_木.Name = "chk_利用予定_木"
        Me.chk_利用予定_木.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_木.Text = "利用予定_木"
        Me.chk_利用予定_木.UseVisualStyleBackColor = True
        Me.chk_利用予定_木.Tag = "利用予定_木,bit"
        '
        'chk_利用予定_金
        '
        Me.chk_利用予定_金.Location = New System.Drawing.Point(682, 260)
        Me.chk_利用予定_金.Name = "chk_利用予定_金"
        Me.chk_利用予定_金.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_金.Text = "利用予定_金"
        Me.chk_利用予定_金.UseVisualStyleBackColor = True
        Me.chk_利用予定_金.Tag = "利用予定_金,bit"
        '
        'chk_利用予定_土
        '
        Me.chk_利用予定_土.Location = New System.Drawing.Point(10, 288)
        Me.chk_利用予定_土.Name = "chk_利用予定_土"
        Me.chk_利用予定_土.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_土.Text = "利用予定_土"
        Me.chk_利用予定_土.UseVisualStyleBackColor = True
        Me.chk_利用予定_土.Tag = "利用予定_土,bit"
        '
        'chk_利用予定_日
        '
        Me.chk_利用予定_日.Location = New System.Drawing.Point(178, 288)
        Me.chk_利用予定_日.Name = "chk_利用予定_日"
        Me.chk_利用予定_日.Size = New System.Drawing.Size(160, 22)
        Me.chk_利用予定_日.Text = "利用予定_日"
        Me.chk_利用予定_日.UseVisualStyleBackColor = True
        Me.chk_利用予定_日.Tag = "利用予定_日,bit"
        '
        'f提供サービス計画書_通所介護計画書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_通所介護1)
        Me.Controls.Add(Me.gb援助目標)
        Me.Controls.Add(Me.gb個別援助内容)
        Me.Controls.Add(Me.gb評価)
        Me.Controls.Add(Me.gbプログラム)
        Me.Controls.Add(Me.Date作成日)
        Me.Controls.Add(Me.cmb作成者)
        Me.Controls.Add(Me.cmb報酬区分1)
        Me.Controls.Add(Me.cmb報酬区分2)
        Me.Controls.Add(Me.gbその他の項目)
        Me.Name = "f提供サービス計画書_通所介護計画書"
        Me.Text = "通所介護計画書"
        Me.gbその他の項目.ResumeLayout(False)
        Me.gbプログラム.ResumeLayout(False)
        Me.gb評価.ResumeLayout(False)
        Me.gb個別援助内容.ResumeLayout(False)
        Me.gb援助目標.ResumeLayout(False)
        Me.gbお願い.ResumeLayout(False)
        Me.gb短期目標.ResumeLayout(False)
        Me.gb長期目標.ResumeLayout(False)
        Me.gb本人及び家族の希望.ResumeLayout(False)
        Me.gb解決すべき課題.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My提供サービス計画書ページ切り替え_通所介護1 As FirstCareV5.My提供サービス計画書ページ切り替え_通所介護
    Friend WithEvents tb解決すべき課題 As FirstCareV5.TransTextbox
    Friend WithEvents tb長期目標 As FirstCareV5.TransTextbox
    Friend WithEvents tb短期目標 As FirstCareV5.TransTextbox
    Friend WithEvents tb本人及び家族の希望 As FirstCareV5.TransTextbox
    Friend WithEvents tbお願い As FirstCareV5.TransTextbox
    Friend WithEvents tb項目1 As FirstCareV5.TransTextbox
    Friend WithEvents tb項目2 As FirstCareV5.TransTextbox
    Friend WithEvents tb項目3 As FirstCareV5.TransTextbox
    Friend WithEvents tb内容1 As FirstCareV5.TransTextbox
    Friend WithEvents tb内容2 As FirstCareV5.TransTextbox
    Friend WithEvents tb内容3 As FirstCareV5.TransTextbox
    Friend WithEvents tb留意事項1 As FirstCareV5.TransTextbox
    Friend WithEvents tb留意事項2 As FirstCareV5.TransTextbox
    Friend WithEvents tb留意事項3 As FirstCareV5.TransTextbox
    Friend WithEvents tb評価 As FirstCareV5.TransTextbox
    Friend WithEvents time1 As FirstCareV5.MyTime
    Friend WithEvents time2 As FirstCareV5.MyTime
    Friend WithEvents Time3 As FirstCareV5.MyTime
    Friend WithEvents time4 As FirstCareV5.MyTime
    Friend WithEvents time5 As FirstCareV5.MyTime
    Friend WithEvents time6 As FirstCareV5.MyTime
    Friend WithEvents time7 As FirstCareV5.MyTime
    Friend WithEvents time8 As FirstCareV5.MyTime
    Friend WithEvents time9 As FirstCareV5.MyTime
    Friend WithEvents time10 As FirstCareV5.MyTime
    Friend WithEvents time11 As FirstCareV5.MyTime
    Friend WithEvents time12 As FirstCareV5.MyTime
    Friend WithEvents time13 As FirstCareV5.MyTime
    Friend WithEvents time14 As FirstCareV5.MyTime
    Friend WithEvents time15 As FirstCareV5.MyTime
    Friend WithEvents time16 As FirstCareV5.MyTime
    Friend WithEvents time開始 As FirstCareV5.MyTime
    Friend WithEvents time終了 As FirstCareV5.MyTime
    Friend WithEvents gb解決すべき課題 As System.Windows.Forms.GroupBox
    Friend WithEvents gb本人及び家族の希望 As System.Windows.Forms.GroupBox
    Friend WithEvents gb長期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents gb短期目標 As System.Windows.Forms.GroupBox
    Friend WithEvents gbお願い As System.Windows.Forms.GroupBox
    Friend WithEvents gb援助目標 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl午前 As System.Windows.Forms.Label
    Friend WithEvents lbl日中 As System.Windows.Forms.Label
    Friend WithEvents lbl午後 As System.Windows.Forms.Label
    Friend WithEvents gb個別援助内容 As System.Windows.Forms.GroupBox
    Friend WithEvents gb評価 As System.Windows.Forms.GroupBox
    Friend WithEvents gbプログラム As System.Windows.Forms.GroupBox
    Friend WithEvents Date作成日 As FirstCareV5.MyDate
    Friend WithEvents cmb作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb報酬区分1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb報酬区分2 As System.Windows.Forms.ComboBox
    Friend WithEvents Date評価年月日 As FirstCareV5.MyDate
    Friend WithEvents cmb評価者 As System.Windows.Forms.ComboBox
    Friend WithEvents gbその他の項目 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_送り As System.Windows.Forms.Label
    Friend WithEvents txt_送り As System.Windows.Forms.TextBox
    Friend WithEvents lbl_迎え As System.Windows.Forms.Label
    Friend WithEvents txt_迎え As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容1 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容1 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容2 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容3 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容3 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容4 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容4 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容5 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容6 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容6 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容7 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容7 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容8 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容8 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容9 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容9 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容10 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容10 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容11 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容11 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容12 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容12 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容13 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容13 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_プログラム内容14_旧昼食 As System.Windows.Forms.Label
    Friend WithEvents txt_プログラム内容14_旧昼食 As System.Windows.Forms.TextBox
    Friend WithEvents chk_利用予定_月 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用予定_火 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用予定_水 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用予定_木 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用予定_金 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用予定_土 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_利用予定_日 As System.Windows.Forms.CheckBox
End Class
