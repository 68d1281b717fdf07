<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f日常業務_サービス提供_通所日付別設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl対象日 = New System.Windows.Forms.Label()
        Me.date対象年月日 = New FirstCareV5.MyDate()
        Me.MyBtn前日へ = New FirstCareV5.MyImageボタン()
        Me.MyBtn今日へ = New FirstCareV5.MyImageボタン()
        Me.MyBtn翌日へ = New FirstCareV5.MyImageボタン()
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.cmbサービス種類選択 = New System.Windows.Forms.ComboBox()
        Me.cmb開始時間 = New System.Windows.Forms.ComboBox()
        Me.cmb出欠席 = New System.Windows.Forms.ComboBox()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.MyBtn居宅 = New FirstCareV5.MyButton()
        Me.MyBtn予防 = New FirstCareV5.MyButton()
        Me.btn本日の始まり = New System.Windows.Forms.Button()
        Me.btn本日の終わり = New System.Windows.Forms.Button()
        Me.btn本日のおたより入力 = New System.Windows.Forms.Button()
        Me.btn本日の〆 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.btnCsv = New System.Windows.Forms.Button()
        Me.btn連携システム = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lbl本日のおたより_未入力 = New System.Windows.Forms.Label()
        Me.lblガイドメッセージ = New System.Windows.Forms.Label()
        Me.zBase列ヘッダ = New System.Windows.Forms.Panel()
        Me.view日付別利用者一覧 = New System.Windows.Forms.DataGridView()
        Me.zBase合計 = New System.Windows.Forms.Panel()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.lbl画面別_対象XX件数 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl対象日
        '
        Me.lbl対象日.Location = New System.Drawing.Point(8, 8)
        Me.lbl対象日.Name = "lbl対象日"
        Me.lbl対象日.Size = New System.Drawing.Size(150, 20)
        Me.lbl対象日.TabIndex = 0
        Me.lbl対象日.Text = "対象日"
        '
        'date対象年月日
        '
        Me.date対象年月日.Location = New System.Drawing.Point(166, 8)
        Me.date対象年月日.Name = "date対象年月日"
        Me.date対象年月日.Size = New System.Drawing.Size(150, 20)
        Me.date対象年月日.TabIndex = 1
        '
        'MyBtn前日へ
        '
        Me.MyBtn前日へ.Location = New System.Drawing.Point(324, 8)
        Me.MyBtn前日へ.Name = "MyBtn前日へ"
        Me.MyBtn前日へ.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn前日へ.TabIndex = 2
        '
        'MyBtn今日へ
        '
        Me.MyBtn今日へ.Location = New System.Drawing.Point(482, 8)
        Me.MyBtn今日へ.Name = "MyBtn今日へ"
        Me.MyBtn今日へ.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn今日へ.TabIndex = 3
        '
        'MyBtn翌日へ
        '
        Me.MyBtn翌日へ.Location = New System.Drawing.Point(640, 8)
        Me.MyBtn翌日へ.Name = "MyBtn翌日へ"
        Me.MyBtn翌日へ.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn翌日へ.TabIndex = 4
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(798, 8)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(150, 20)
        Me.My日付表示パネル1.TabIndex = 5
        '
        'cmbサービス種類選択
        '
        Me.cmbサービス種類選択.Location = New System.Drawing.Point(8, 34)
        Me.cmbサービス種類選択.Name = "cmbサービス種類選択"
        Me.cmbサービス種類選択.Size = New System.Drawing.Size(150, 20)
        Me.cmbサービス種類選択.TabIndex = 6
        Me.cmbサービス種類選択.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb開始時間
        '
        Me.cmb開始時間.Location = New System.Drawing.Point(166, 34)
        Me.cmb開始時間.Name = "cmb開始時間"
        Me.cmb開始時間.Size = New System.Drawing.Size(150, 20)
        Me.cmb開始時間.TabIndex = 7
        Me.cmb開始時間.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmb出欠席
        '
        Me.cmb出欠席.Location = New System.Drawing.Point(324, 34)
        Me.cmb出欠席.Name = "cmb出欠席"
        Me.cmb出欠席.Size = New System.Drawing.Size(150, 20)
        Me.cmb出欠席.TabIndex = 8
        Me.cmb出欠席.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(482, 34)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(150, 20)
        Me.MySelectYomi1.TabIndex = 9
        '
        'MyBtn居宅
        '
        Me.MyBtn居宅.Location = New System.Drawing.Point(640, 34)
        Me.MyBtn居宅.Name = "MyBtn居宅"
        Me.MyBtn居宅.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn居宅.TabIndex = 10
        '
        'MyBtn予防
        '
        Me.MyBtn予防.Location = New System.Drawing.Point(798, 34)
        Me.MyBtn予防.Name = "MyBtn予防"
        Me.MyBtn予防.Size = New System.Drawing.Size(150, 20)
        Me.MyBtn予防.TabIndex = 11
        '
        'btn本日の始まり
        '
        Me.btn本日の始まり.Location = New System.Drawing.Point(8, 60)
        Me.btn本日の始まり.Name = "btn本日の始まり"
        Me.btn本日の始まり.Size = New System.Drawing.Size(150, 20)
        Me.btn本日の始まり.TabIndex = 12
        Me.btn本日の始まり.Text = "本日の始まり"
        '
        'btn本日の終わり
        '
        Me.btn本日の終わり.Location = New System.Drawing.Point(166, 60)
        Me.btn本日の終わり.Name = "btn本日の終わり"
        Me.btn本日の終わり.Size = New System.Drawing.Size(150, 20)
        Me.btn本日の終わり.TabIndex = 13
        Me.btn本日の終わり.Text = "本日の終わり"
        '
        'btn本日のおたより入力
        '
        Me.btn本日のおたより入力.Location = New System.Drawing.Point(324, 60)
        Me.btn本日のおたより入力.Name = "btn本日のおたより入力"
        Me.btn本日のおたより入力.Size = New System.Drawing.Size(150, 20)
        Me.btn本日のおたより入力.TabIndex = 14
        Me.btn本日のおたより入力.Text = "本日のおたより入力"
        '
        'btn本日の〆
        '
        Me.btn本日の〆.Location = New System.Drawing.Point(482, 60)
        Me.btn本日の〆.Name = "btn本日の〆"
        Me.btn本日の〆.Size = New System.Drawing.Size(150, 20)
        Me.btn本日の〆.TabIndex = 15
        Me.btn本日の〆.Text = "本日の〆"
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(640, 60)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(150, 20)
        Me.btn印刷.TabIndex = 16
        Me.btn印刷.Text = "印刷"
        '
        'btnCsv
        '
        Me.btnCsv.Location = New System.Drawing.Point(798, 60)
        Me.btnCsv.Name = "btnCsv"
        Me.btnCsv.Size = New System.Drawing.Size(150, 20)
        Me.btnCsv.TabIndex = 17
        Me.btnCsv.Text = "CSV"
        '
        'btn連携システム
        '
        Me.btn連携システム.Location = New System.Drawing.Point(8, 86)
        Me.btn連携システム.Name = "btn連携システム"
        Me.btn連携システム.Size = New System.Drawing.Size(150, 20)
        Me.btn連携システム.TabIndex = 18
        Me.btn連携システム.Text = "連携システム"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(166, 86)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(150, 20)
        Me.LinkLabel1.TabIndex = 19
        Me.LinkLabel1.Text = "出欠席の見方・使い方"
        '
        'lbl本日のおたより_未入力
        '
        Me.lbl本日のおたより_未入力.Location = New System.Drawing.Point(324, 86)
        Me.lbl本日のおたより_未入力.Name = "lbl本日のおたより_未入力"
        Me.lbl本日のおたより_未入力.Size = New System.Drawing.Size(150, 20)
        Me.lbl本日のおたより_未入力.TabIndex = 20
        Me.lbl本日のおたより_未入力.Text = ""
        '
        'lblガイドメッセージ
        '
        Me.lblガイドメッセージ.Location = New System.Drawing.Point(482, 86)
        Me.lblガイドメッセージ.Name = "lblガイドメッセージ"
        Me.lblガイドメッセージ.Size = New System.Drawing.Size(150, 20)
        Me.lblガイドメッセージ.TabIndex = 21
        Me.lblガイドメッセージ.Text = "入浴加算などはセルをクリックして設定します。"
        '
        'zBase列ヘッダ
        '
        Me.zBase列ヘッダ.Location = New System.Drawing.Point(8, 112)
        Me.zBase列ヘッダ.Name = "zBase列ヘッダ"
        Me.zBase列ヘッダ.Size = New System.Drawing.Size(940, 40)
        Me.zBase列ヘッダ.TabIndex = 22
        '
        'view日付別利用者一覧
        '
        Me.view日付別利用者一覧.Location = New System.Drawing.Point(8, 158)
        Me.view日付別利用者一覧.Name = "view日付別利用者一覧"
        Me.view日付別利用者一覧.Size = New System.Drawing.Size(940, 300)
        Me.view日付別利用者一覧.TabIndex = 23
        Me.view日付別利用者一覧.AllowUserToAddRows = False
        '
        'zBase合計
        '
        Me.zBase合計.Controls.Add(Me.lbl表示件数)
        Me.zBase合計.Controls.Add(Me.lbl画面別_対象XX件数)
        Me.zBase合計.Location = New System.Drawing.Point(8, 464)
        Me.zBase合計.Name = "zBase合計"
        Me.zBase合計.Size = New System.Drawing.Size(940, 40)
        Me.zBase合計.TabIndex = 24
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(8, 16)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示件数.TabIndex = 25
        Me.lbl表示件数.Text = ""
        '
        'lbl画面別_対象XX件数
        '
        Me.lbl画面別_対象XX件数.Location = New System.Drawing.Point(166, 16)
        Me.lbl画面別_対象XX件数.Name = "lbl画面別_対象XX件数"
        Me.lbl画面別_対象XX件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl画面別_対象XX件数.TabIndex = 26
        Me.lbl画面別_対象XX件数.Text = ""
        '
        'f日常業務_サービス提供_通所日付別設定
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 518)
        Me.Controls.Add(Me.lbl対象日)
        Me.Controls.Add(Me.date対象年月日)
        Me.Controls.Add(Me.MyBtn前日へ)
        Me.Controls.Add(Me.MyBtn今日へ)
        Me.Controls.Add(Me.MyBtn翌日へ)
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.cmbサービス種類選択)
        Me.Controls.Add(Me.cmb開始時間)
        Me.Controls.Add(Me.cmb出欠席)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.MyBtn居宅)
        Me.Controls.Add(Me.MyBtn予防)
        Me.Controls.Add(Me.btn本日の始まり)
        Me.Controls.Add(Me.btn本日の終わり)
        Me.Controls.Add(Me.btn本日のおたより入力)
        Me.Controls.Add(Me.btn本日の〆)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.btnCsv)
        Me.Controls.Add(Me.btn連携システム)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.lbl本日のおたより_未入力)
        Me.Controls.Add(Me.lblガイドメッセージ)
        Me.Controls.Add(Me.zBase列ヘッダ)
        Me.Controls.Add(Me.view日付別利用者一覧)
        Me.Controls.Add(Me.zBase合計)
        Me.Name = "f日常業務_サービス提供_通所日付別設定"
        Me.Text = "通所系日付別設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl対象日 As System.Windows.Forms.Label
    Friend WithEvents date対象年月日 As FirstCareV5.MyDate
    Friend WithEvents MyBtn前日へ As FirstCareV5.MyImageボタン
    Friend WithEvents MyBtn今日へ As FirstCareV5.MyImageボタン
    Friend WithEvents MyBtn翌日へ As FirstCareV5.MyImageボタン
    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents cmbサービス種類選択 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb開始時間 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb出欠席 As System.Windows.Forms.ComboBox
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents MyBtn居宅 As FirstCareV5.MyButton
    Friend WithEvents MyBtn予防 As FirstCareV5.MyButton
    Friend WithEvents btn本日の始まり As System.Windows.Forms.Button
    Friend WithEvents btn本日の終わり As System.Windows.Forms.Button
    Friend WithEvents btn本日のおたより入力 As System.Windows.Forms.Button
    Friend WithEvents btn本日の〆 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents btnCsv As System.Windows.Forms.Button
    Friend WithEvents btn連携システム As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lbl本日のおたより_未入力 As System.Windows.Forms.Label
    Friend WithEvents lblガイドメッセージ As System.Windows.Forms.Label
    Friend WithEvents zBase列ヘッダ As System.Windows.Forms.Panel
    Friend WithEvents view日付別利用者一覧 As System.Windows.Forms.DataGridView
    Friend WithEvents zBase合計 As System.Windows.Forms.Panel
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
    Friend WithEvents lbl画面別_対象XX件数 As System.Windows.Forms.Label
End Class
