' Written as the plainest form for c提供サービス計画書_訪問介護計画書 (no form of this screen was shipped): the plan's
' list, 保存/印刷, the page bar and a captioned box for each field of cデータ_提供サービス計画書_訪問介護計画書 the screen edits.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_訪問介護計画書
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        ' Each text box keeps its designed rows and scrolls its text (grown to its text, it lay over the fields below).
        For Each t In Panel項目.Controls.OfType(Of TransTextbox)() : t._hasMaxHeight = True : t.ScrollBars = ScrollBars.Vertical : Next
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My提供サービス計画書ページ切り替え_訪問介護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問介護()
        Me.Panel項目 = New System.Windows.Forms.Panel()
        Me.lbl作成日 = New System.Windows.Forms.Label()
        Me.DateS作成日 = New FirstCareV5.MyDate()
        Me.lbl作成者 = New System.Windows.Forms.Label()
        Me.cmb作成者 = New System.Windows.Forms.ComboBox()
        Me.chk定期巡回 = New System.Windows.Forms.CheckBox()
        Me.lbl援助目標 = New System.Windows.Forms.Label()
        Me.Ttxt援助目標 = New FirstCareV5.TransTextbox()
        Me.lbl本人家族の希望 = New System.Windows.Forms.Label()
        Me.Ttxt本人家族の希望 = New FirstCareV5.TransTextbox()
        Me.lbl本人家族へのお願い = New System.Windows.Forms.Label()
        Me.Ttxt本人家族へのお願い = New FirstCareV5.TransTextbox()
        Me.lblサービス区分 = New System.Windows.Forms.Label()
        Me.Ttxtサービス区分 = New FirstCareV5.TransTextbox()
        Me.lblサービス内容 = New System.Windows.Forms.Label()
        Me.Ttxtサービス内容 = New FirstCareV5.TransTextbox()
        Me.lbl派遣曜日時間 = New System.Windows.Forms.Label()
        Me.Ttxt派遣曜日時間 = New FirstCareV5.TransTextbox()
        Me.lbl日常生活全般の状況 = New System.Windows.Forms.Label()
        Me.Ttxt日常生活全般の状況 = New FirstCareV5.TransTextbox()
        Me.chk印刷対象_状況 = New System.Windows.Forms.CheckBox()
        Me.lbl理学療法士_医師等の助言 = New System.Windows.Forms.Label()
        Me.Ttxt理学療法士_医師等の助言 = New FirstCareV5.TransTextbox()
        Me.chk印刷対象_助言 = New System.Windows.Forms.CheckBox()
        Me.lbl特記事項 = New System.Windows.Forms.Label()
        Me.Ttxt特記事項 = New FirstCareV5.TransTextbox()
        Me.chk印刷対象_特記事項 = New System.Windows.Forms.CheckBox()
        Me.lbl評価 = New System.Windows.Forms.Label()
        Me.Ttxt評価 = New FirstCareV5.TransTextbox()
        Me.Panel項目.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label計画作成日
        '
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Name = "Label計画作成日"
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Text = "計画書作成日"
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.UseVisualStyleBackColor = True
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        '
        'My提供サービス計画書ページ切り替え_訪問介護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Location = New System.Drawing.Point(10, 108)
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Name = "My提供サービス計画書ページ切り替え_訪問介護1"
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Size = New System.Drawing.Size(593, 42)
        '
        'Panel項目
        '
        Me.Panel項目.AutoScroll = True
        Me.Panel項目.Location = New System.Drawing.Point(10, 160)
        Me.Panel項目.Name = "Panel項目"
        Me.Panel項目.Size = New System.Drawing.Size(950, 495)
        '
        'lbl作成日
        '
        Me.lbl作成日.Location = New System.Drawing.Point(10, 13)
        Me.lbl作成日.Name = "lbl作成日"
        Me.lbl作成日.Size = New System.Drawing.Size(70, 18)
        Me.lbl作成日.Text = "作成日"
        '
        'DateS作成日
        '
        Me.DateS作成日.Location = New System.Drawing.Point(80, 10)
        Me.DateS作成日.Name = "DateS作成日"
        Me.DateS作成日.Size = New System.Drawing.Size(160, 22)
        Me.DateS作成日.Tag = "作成日,datetime"
        '
        'lbl作成者
        '
        Me.lbl作成者.Location = New System.Drawing.Point(260, 13)
        Me.lbl作成者.Name = "lbl作成者"
        Me.lbl作成者.Size = New System.Drawing.Size(60, 18)
        Me.lbl作成者.Text = "作成者"
        '
        'cmb作成者
        '
        Me.cmb作成者.Location = New System.Drawing.Point(320, 10)
        Me.cmb作成者.Name = "cmb作成者"
        Me.cmb作成者.Size = New System.Drawing.Size(160, 20)
        Me.cmb作成者.Tag = "作成者,varchar,50"
        '
        'chk定期巡回
        '
        Me.chk定期巡回.Location = New System.Drawing.Point(500, 10)
        Me.chk定期巡回.Name = "chk定期巡回"
        Me.chk定期巡回.Size = New System.Drawing.Size(420, 22)
        Me.chk定期巡回.Tag = "定期巡回随時対応型訪問介護・看護計画書として作成,bit"
        Me.chk定期巡回.Text = "定期巡回・随時対応型訪問介護看護計画書として作成"
        Me.chk定期巡回.UseVisualStyleBackColor = True
        '
        'lbl援助目標
        '
        Me.lbl援助目標.Location = New System.Drawing.Point(10, 45)
        Me.lbl援助目標.Name = "lbl援助目標"
        Me.lbl援助目標.Size = New System.Drawing.Size(200, 18)
        Me.lbl援助目標.Text = "援助目標"
        '
        'Ttxt援助目標
        '
        Me.Ttxt援助目標.Location = New System.Drawing.Point(215, 42)
        Me.Ttxt援助目標.Name = "Ttxt援助目標"
        Me.Ttxt援助目標.Size = New System.Drawing.Size(600, 50)
        Me.Ttxt援助目標.行数 = 3
        Me.Ttxt援助目標.Tag = "援助目標,varchar"
        '
        'lbl本人家族の希望
        '
        Me.lbl本人家族の希望.Location = New System.Drawing.Point(10, 103)
        Me.lbl本人家族の希望.Name = "lbl本人家族の希望"
        Me.lbl本人家族の希望.Size = New System.Drawing.Size(200, 18)
        Me.lbl本人家族の希望.Text = "本人及び家族の希望"
        '
        'Ttxt本人家族の希望
        '
        Me.Ttxt本人家族の希望.Location = New System.Drawing.Point(215, 100)
        Me.Ttxt本人家族の希望.Name = "Ttxt本人家族の希望"
        Me.Ttxt本人家族の希望.Size = New System.Drawing.Size(600, 50)
        Me.Ttxt本人家族の希望.行数 = 3
        Me.Ttxt本人家族の希望.Tag = "本人家族の希望,varchar"
        '
        'lbl本人家族へのお願い
        '
        Me.lbl本人家族へのお願い.Location = New System.Drawing.Point(10, 161)
        Me.lbl本人家族へのお願い.Name = "lbl本人家族へのお願い"
        Me.lbl本人家族へのお願い.Size = New System.Drawing.Size(200, 18)
        Me.lbl本人家族へのお願い.Text = "本人及びご家族様へのお願い"
        '
        'Ttxt本人家族へのお願い
        '
        Me.Ttxt本人家族へのお願い.Location = New System.Drawing.Point(215, 158)
        Me.Ttxt本人家族へのお願い.Name = "Ttxt本人家族へのお願い"
        Me.Ttxt本人家族へのお願い.Size = New System.Drawing.Size(600, 50)
        Me.Ttxt本人家族へのお願い.行数 = 3
        Me.Ttxt本人家族へのお願い.Tag = "本人家族へのお願い,varchar"
        '
        'lblサービス区分
        '
        Me.lblサービス区分.Location = New System.Drawing.Point(10, 219)
        Me.lblサービス区分.Name = "lblサービス区分"
        Me.lblサービス区分.Size = New System.Drawing.Size(200, 18)
        Me.lblサービス区分.Text = "サービス区分"
        '
        'Ttxtサービス区分
        '
        Me.Ttxtサービス区分.Location = New System.Drawing.Point(215, 216)
        Me.Ttxtサービス区分.Name = "Ttxtサービス区分"
        Me.Ttxtサービス区分.Size = New System.Drawing.Size(600, 36)
        Me.Ttxtサービス区分.行数 = 2
        Me.Ttxtサービス区分.Tag = "サービス区分,varchar"
        '
        'lblサービス内容
        '
        Me.lblサービス内容.Location = New System.Drawing.Point(10, 263)
        Me.lblサービス内容.Name = "lblサービス内容"
        Me.lblサービス内容.Size = New System.Drawing.Size(200, 18)
        Me.lblサービス内容.Text = "サービス内容"
        '
        'Ttxtサービス内容
        '
        Me.Ttxtサービス内容.Location = New System.Drawing.Point(215, 260)
        Me.Ttxtサービス内容.Name = "Ttxtサービス内容"
        Me.Ttxtサービス内容.Size = New System.Drawing.Size(600, 50)
        Me.Ttxtサービス内容.行数 = 3
        Me.Ttxtサービス内容.Tag = "サービス内容,varchar"
        '
        'lbl派遣曜日時間
        '
        Me.lbl派遣曜日時間.Location = New System.Drawing.Point(10, 321)
        Me.lbl派遣曜日時間.Name = "lbl派遣曜日時間"
        Me.lbl派遣曜日時間.Size = New System.Drawing.Size(200, 18)
        Me.lbl派遣曜日時間.Text = "派遣曜日・時間"
        '
        'Ttxt派遣曜日時間
        '
        Me.Ttxt派遣曜日時間.Location = New System.Drawing.Point(215, 318)
        Me.Ttxt派遣曜日時間.Name = "Ttxt派遣曜日時間"
        Me.Ttxt派遣曜日時間.Size = New System.Drawing.Size(600, 36)
        Me.Ttxt派遣曜日時間.行数 = 2
        Me.Ttxt派遣曜日時間.Tag = "派遣曜日時間,varchar"
        '
        'lbl日常生活全般の状況
        '
        Me.lbl日常生活全般の状況.Location = New System.Drawing.Point(10, 365)
        Me.lbl日常生活全般の状況.Name = "lbl日常生活全般の状況"
        Me.lbl日常生活全般の状況.Size = New System.Drawing.Size(200, 18)
        Me.lbl日常生活全般の状況.Text = "日常生活全般の状況"
        '
        'Ttxt日常生活全般の状況
        '
        Me.Ttxt日常生活全般の状況.Location = New System.Drawing.Point(215, 362)
        Me.Ttxt日常生活全般の状況.Name = "Ttxt日常生活全般の状況"
        Me.Ttxt日常生活全般の状況.Size = New System.Drawing.Size(600, 50)
        Me.Ttxt日常生活全般の状況.行数 = 3
        Me.Ttxt日常生活全般の状況.Tag = "日常生活全般の状況,varchar"
        '
        'chk印刷対象_状況
        '
        Me.chk印刷対象_状況.Location = New System.Drawing.Point(825, 362)
        Me.chk印刷対象_状況.Name = "chk印刷対象_状況"
        Me.chk印刷対象_状況.Size = New System.Drawing.Size(100, 22)
        Me.chk印刷対象_状況.Tag = "印刷対象_状況,bit"
        Me.chk印刷対象_状況.Text = "印刷する"
        Me.chk印刷対象_状況.UseVisualStyleBackColor = True
        '
        'lbl理学療法士_医師等の助言
        '
        Me.lbl理学療法士_医師等の助言.Location = New System.Drawing.Point(10, 423)
        Me.lbl理学療法士_医師等の助言.Name = "lbl理学療法士_医師等の助言"
        Me.lbl理学療法士_医師等の助言.Size = New System.Drawing.Size(200, 18)
        Me.lbl理学療法士_医師等の助言.Text = "理学療法士・医師等の助言"
        '
        'Ttxt理学療法士_医師等の助言
        '
        Me.Ttxt理学療法士_医師等の助言.Location = New System.Drawing.Point(215, 420)
        Me.Ttxt理学療法士_医師等の助言.Name = "Ttxt理学療法士_医師等の助言"
        Me.Ttxt理学療法士_医師等の助言.Size = New System.Drawing.Size(600, 50)
        Me.Ttxt理学療法士_医師等の助言.行数 = 3
        Me.Ttxt理学療法士_医師等の助言.Tag = "理学療法士_医師等の助言,varchar"
        '
        'chk印刷対象_助言
        '
        Me.chk印刷対象_助言.Location = New System.Drawing.Point(825, 420)
        Me.chk印刷対象_助言.Name = "chk印刷対象_助言"
        Me.chk印刷対象_助言.Size = New System.Drawing.Size(100, 22)
        Me.chk印刷対象_助言.Tag = "印刷対象_助言,bit"
        Me.chk印刷対象_助言.Text = "印刷する"
        Me.chk印刷対象_助言.UseVisualStyleBackColor = True
        '
        'lbl特記事項
        '
        Me.lbl特記事項.Location = New System.Drawing.Point(10, 481)
        Me.lbl特記事項.Name = "lbl特記事項"
        Me.lbl特記事項.Size = New System.Drawing.Size(200, 18)
        Me.lbl特記事項.Text = "特記事項"
        '
        'Ttxt特記事項
        '
        Me.Ttxt特記事項.Location = New System.Drawing.Point(215, 478)
        Me.Ttxt特記事項.Name = "Ttxt特記事項"
        Me.Ttxt特記事項.Size = New System.Drawing.Size(600, 50)
        Me.Ttxt特記事項.行数 = 3
        Me.Ttxt特記事項.Tag = "特記事項,varchar"
        '
        'chk印刷対象_特記事項
        '
        Me.chk印刷対象_特記事項.Location = New System.Drawing.Point(825, 478)
        Me.chk印刷対象_特記事項.Name = "chk印刷対象_特記事項"
        Me.chk印刷対象_特記事項.Size = New System.Drawing.Size(100, 22)
        Me.chk印刷対象_特記事項.Tag = "印刷対象_特記事項,bit"
        Me.chk印刷対象_特記事項.Text = "印刷する"
        Me.chk印刷対象_特記事項.UseVisualStyleBackColor = True
        '
        'lbl評価
        '
        Me.lbl評価.Location = New System.Drawing.Point(10, 539)
        Me.lbl評価.Name = "lbl評価"
        Me.lbl評価.Size = New System.Drawing.Size(200, 18)
        Me.lbl評価.Text = "評価"
        '
        'Ttxt評価
        '
        Me.Ttxt評価.Location = New System.Drawing.Point(215, 536)
        Me.Ttxt評価.Name = "Ttxt評価"
        Me.Ttxt評価.Size = New System.Drawing.Size(600, 36)
        Me.Ttxt評価.行数 = 2
        Me.Ttxt評価.Tag = "評価,varchar"
        Me.Panel項目.Controls.Add(Me.lbl作成日)
        Me.Panel項目.Controls.Add(Me.DateS作成日)
        Me.Panel項目.Controls.Add(Me.lbl作成者)
        Me.Panel項目.Controls.Add(Me.cmb作成者)
        Me.Panel項目.Controls.Add(Me.chk定期巡回)
        Me.Panel項目.Controls.Add(Me.lbl援助目標)
        Me.Panel項目.Controls.Add(Me.Ttxt援助目標)
        Me.Panel項目.Controls.Add(Me.lbl本人家族の希望)
        Me.Panel項目.Controls.Add(Me.Ttxt本人家族の希望)
        Me.Panel項目.Controls.Add(Me.lbl本人家族へのお願い)
        Me.Panel項目.Controls.Add(Me.Ttxt本人家族へのお願い)
        Me.Panel項目.Controls.Add(Me.lblサービス区分)
        Me.Panel項目.Controls.Add(Me.Ttxtサービス区分)
        Me.Panel項目.Controls.Add(Me.lblサービス内容)
        Me.Panel項目.Controls.Add(Me.Ttxtサービス内容)
        Me.Panel項目.Controls.Add(Me.lbl派遣曜日時間)
        Me.Panel項目.Controls.Add(Me.Ttxt派遣曜日時間)
        Me.Panel項目.Controls.Add(Me.lbl日常生活全般の状況)
        Me.Panel項目.Controls.Add(Me.Ttxt日常生活全般の状況)
        Me.Panel項目.Controls.Add(Me.chk印刷対象_状況)
        Me.Panel項目.Controls.Add(Me.lbl理学療法士_医師等の助言)
        Me.Panel項目.Controls.Add(Me.Ttxt理学療法士_医師等の助言)
        Me.Panel項目.Controls.Add(Me.chk印刷対象_助言)
        Me.Panel項目.Controls.Add(Me.lbl特記事項)
        Me.Panel項目.Controls.Add(Me.Ttxt特記事項)
        Me.Panel項目.Controls.Add(Me.chk印刷対象_特記事項)
        Me.Panel項目.Controls.Add(Me.lbl評価)
        Me.Panel項目.Controls.Add(Me.Ttxt評価)
        '
        'f提供サービス計画書_訪問介護計画書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 664)
        Me.Controls.Add(Me.Label計画作成日)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問介護1)
        Me.Controls.Add(Me.Panel項目)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f提供サービス計画書_訪問介護計画書"
        Me.Text = "訪問介護計画書"
        Me.Panel項目.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問介護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問介護
    Friend WithEvents Panel項目 As System.Windows.Forms.Panel
    Friend WithEvents lbl作成日 As System.Windows.Forms.Label
    Friend WithEvents DateS作成日 As FirstCareV5.MyDate
    Friend WithEvents lbl作成者 As System.Windows.Forms.Label
    Friend WithEvents cmb作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents chk定期巡回 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl援助目標 As System.Windows.Forms.Label
    Friend WithEvents Ttxt援助目標 As FirstCareV5.TransTextbox
    Friend WithEvents lbl本人家族の希望 As System.Windows.Forms.Label
    Friend WithEvents Ttxt本人家族の希望 As FirstCareV5.TransTextbox
    Friend WithEvents lbl本人家族へのお願い As System.Windows.Forms.Label
    Friend WithEvents Ttxt本人家族へのお願い As FirstCareV5.TransTextbox
    Friend WithEvents lblサービス区分 As System.Windows.Forms.Label
    Friend WithEvents Ttxtサービス区分 As FirstCareV5.TransTextbox
    Friend WithEvents lblサービス内容 As System.Windows.Forms.Label
    Friend WithEvents Ttxtサービス内容 As FirstCareV5.TransTextbox
    Friend WithEvents lbl派遣曜日時間 As System.Windows.Forms.Label
    Friend WithEvents Ttxt派遣曜日時間 As FirstCareV5.TransTextbox
    Friend WithEvents lbl日常生活全般の状況 As System.Windows.Forms.Label
    Friend WithEvents Ttxt日常生活全般の状況 As FirstCareV5.TransTextbox
    Friend WithEvents chk印刷対象_状況 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl理学療法士_医師等の助言 As System.Windows.Forms.Label
    Friend WithEvents Ttxt理学療法士_医師等の助言 As FirstCareV5.TransTextbox
    Friend WithEvents chk印刷対象_助言 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl特記事項 As System.Windows.Forms.Label
    Friend WithEvents Ttxt特記事項 As FirstCareV5.TransTextbox
    Friend WithEvents chk印刷対象_特記事項 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl評価 As System.Windows.Forms.Label
    Friend WithEvents Ttxt評価 As FirstCareV5.TransTextbox
End Class
