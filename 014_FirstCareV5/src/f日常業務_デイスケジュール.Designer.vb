<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f日常業務_デイスケジュール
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
        Me.My日付表示パネル1 = New FirstCareV5.My日付表示パネル()
        Me.My対象年月日1 = New FirstCareV5.MyDate()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.Myサービス種類ボタン1 = New FirstCareV5.Myサービス種類ボタン()
        Me.cmbサービス提供事業者 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn文字色説明設定 = New System.Windows.Forms.Button()
        Me.lbl_黒色 = New System.Windows.Forms.Label()
        Me.lbl_青色 = New System.Windows.Forms.Label()
        Me.lbl_緑色 = New System.Windows.Forms.Label()
        Me.lbl_赤色 = New System.Windows.Forms.Label()
        Me.lbl件数_全スケジュール = New System.Windows.Forms.Label()
        Me.btn報告と連絡 = New System.Windows.Forms.Button()
        Me.lbl件数_報告と連絡 = New System.Windows.Forms.Label()
        Me.lbl件数_全イベント = New System.Windows.Forms.Label()
        Me.markアクシデント = New System.Windows.Forms.Label()
        Me.btnアクシデント = New System.Windows.Forms.Button()
        Me.lbl件数_アクシデント = New System.Windows.Forms.Label()
        Me.markクレーム = New System.Windows.Forms.Label()
        Me.btnクレーム = New System.Windows.Forms.Button()
        Me.lbl件数_クレーム = New System.Windows.Forms.Label()
        Me.markヒヤリハット = New System.Windows.Forms.Label()
        Me.btnヒヤリハット = New System.Windows.Forms.Button()
        Me.lbl件数_ヒヤリハット = New System.Windows.Forms.Label()
        Me.zBase支援用検索条件 = New System.Windows.Forms.Panel()
        Me.cmb担当者 = New System.Windows.Forms.ComboBox()
        Me.zBase居住検索条件 = New System.Windows.Forms.Panel()
        Me.cmbフロア情報 = New System.Windows.Forms.ComboBox()
        Me.zBase表示順 = New System.Windows.Forms.Panel()
        Me.cmb表示順 = New System.Windows.Forms.ComboBox()
        Me.MyGradSelectList1 = New FirstCareV5.MyGradSelectList()
        Me.baseビュー_日常業務 = New System.Windows.Forms.Panel()
        Me.Myビュー_日常業務デイ1 = New FirstCareV5.Myビュー_日常業務デイ()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'My日付表示パネル1
        '
        Me.My日付表示パネル1.Location = New System.Drawing.Point(18, 34)
        Me.My日付表示パネル1.Name = "My日付表示パネル1"
        Me.My日付表示パネル1.Size = New System.Drawing.Size(712, 57)
        Me.My日付表示パネル1.TabIndex = 0
        '
        'My対象年月日1
        '
        Me.My対象年月日1.Location = New System.Drawing.Point(750, 40)
        Me.My対象年月日1.Name = "My対象年月日1"
        Me.My対象年月日1.Size = New System.Drawing.Size(126, 19)
        Me.My対象年月日1.TabIndex = 1
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(18, 98)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(223, 19)
        Me.MySelectYomi1.TabIndex = 2
        '
        'Myサービス種類ボタン1
        '
        Me.Myサービス種類ボタン1.Location = New System.Drawing.Point(250, 94)
        Me.Myサービス種類ボタン1.Name = "Myサービス種類ボタン1"
        Me.Myサービス種類ボタン1.Size = New System.Drawing.Size(230, 57)
        Me.Myサービス種類ボタン1.TabIndex = 3
        '
        'cmbサービス提供事業者
        '
        Me.cmbサービス提供事業者.Location = New System.Drawing.Point(18, 124)
        Me.cmbサービス提供事業者.Name = "cmbサービス提供事業者"
        Me.cmbサービス提供事業者.Size = New System.Drawing.Size(223, 20)
        Me.cmbサービス提供事業者.TabIndex = 4
        Me.cmbサービス提供事業者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(884, 36)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 24)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "印刷"
        '
        'btn文字色説明設定
        '
        Me.btn文字色説明設定.Location = New System.Drawing.Point(840, 546)
        Me.btn文字色説明設定.Name = "btn文字色説明設定"
        Me.btn文字色説明設定.Size = New System.Drawing.Size(140, 22)
        Me.btn文字色説明設定.TabIndex = 6
        Me.btn文字色説明設定.Text = "文字色説明設定"
        '
        'lbl_黒色
        '
        Me.lbl_黒色.Location = New System.Drawing.Point(840, 572)
        Me.lbl_黒色.Name = "lbl_黒色"
        Me.lbl_黒色.Size = New System.Drawing.Size(70, 16)
        Me.lbl_黒色.TabIndex = 7
        Me.lbl_黒色.Text = "通常"
        Me.lbl_黒色.ForeColor = System.Drawing.Color.Black
        '
        'lbl_青色
        '
        Me.lbl_青色.Location = New System.Drawing.Point(910, 572)
        Me.lbl_青色.Name = "lbl_青色"
        Me.lbl_青色.Size = New System.Drawing.Size(70, 16)
        Me.lbl_青色.TabIndex = 8
        Me.lbl_青色.Text = "調整中"
        Me.lbl_青色.ForeColor = System.Drawing.Color.Blue
        '
        'lbl_緑色
        '
        Me.lbl_緑色.Location = New System.Drawing.Point(840, 590)
        Me.lbl_緑色.Name = "lbl_緑色"
        Me.lbl_緑色.Size = New System.Drawing.Size(70, 16)
        Me.lbl_緑色.TabIndex = 9
        Me.lbl_緑色.Text = "連絡待ち"
        Me.lbl_緑色.ForeColor = System.Drawing.Color.Green
        '
        'lbl_赤色
        '
        Me.lbl_赤色.Location = New System.Drawing.Point(910, 590)
        Me.lbl_赤色.Name = "lbl_赤色"
        Me.lbl_赤色.Size = New System.Drawing.Size(70, 16)
        Me.lbl_赤色.TabIndex = 10
        Me.lbl_赤色.Text = "担当者要確認"
        Me.lbl_赤色.ForeColor = System.Drawing.Color.Red
        '
        'lbl件数_全スケジュール
        '
        Me.lbl件数_全スケジュール.Location = New System.Drawing.Point(750, 68)
        Me.lbl件数_全スケジュール.Name = "lbl件数_全スケジュール"
        Me.lbl件数_全スケジュール.Size = New System.Drawing.Size(224, 16)
        Me.lbl件数_全スケジュール.TabIndex = 11
        Me.lbl件数_全スケジュール.Text = ""
        '
        'btn報告と連絡
        '
        Me.btn報告と連絡.Location = New System.Drawing.Point(840, 150)
        Me.btn報告と連絡.Name = "btn報告と連絡"
        Me.btn報告と連絡.Size = New System.Drawing.Size(140, 24)
        Me.btn報告と連絡.TabIndex = 12
        Me.btn報告と連絡.Text = "報告と連絡"
        '
        'lbl件数_報告と連絡
        '
        Me.lbl件数_報告と連絡.Location = New System.Drawing.Point(840, 176)
        Me.lbl件数_報告と連絡.Name = "lbl件数_報告と連絡"
        Me.lbl件数_報告と連絡.Size = New System.Drawing.Size(140, 16)
        Me.lbl件数_報告と連絡.TabIndex = 13
        Me.lbl件数_報告と連絡.Text = ""
        '
        'lbl件数_全イベント
        '
        Me.lbl件数_全イベント.Location = New System.Drawing.Point(840, 448)
        Me.lbl件数_全イベント.Name = "lbl件数_全イベント"
        Me.lbl件数_全イベント.Size = New System.Drawing.Size(140, 16)
        Me.lbl件数_全イベント.TabIndex = 14
        Me.lbl件数_全イベント.Text = ""
        '
        'markアクシデント
        '
        Me.markアクシデント.Location = New System.Drawing.Point(840, 470)
        Me.markアクシデント.Name = "markアクシデント"
        Me.markアクシデント.Size = New System.Drawing.Size(14, 16)
        Me.markアクシデント.TabIndex = 15
        Me.markアクシデント.Text = "●"
        Me.markアクシデント.ForeColor = System.Drawing.Color.Red
        '
        'btnアクシデント
        '
        Me.btnアクシデント.Location = New System.Drawing.Point(856, 468)
        Me.btnアクシデント.Name = "btnアクシデント"
        Me.btnアクシデント.Size = New System.Drawing.Size(90, 20)
        Me.btnアクシデント.TabIndex = 16
        Me.btnアクシデント.Text = "アクシデント"
        '
        'lbl件数_アクシデント
        '
        Me.lbl件数_アクシデント.Location = New System.Drawing.Point(948, 470)
        Me.lbl件数_アクシデント.Name = "lbl件数_アクシデント"
        Me.lbl件数_アクシデント.Size = New System.Drawing.Size(32, 16)
        Me.lbl件数_アクシデント.TabIndex = 17
        Me.lbl件数_アクシデント.Text = ""
        '
        'markクレーム
        '
        Me.markクレーム.Location = New System.Drawing.Point(840, 494)
        Me.markクレーム.Name = "markクレーム"
        Me.markクレーム.Size = New System.Drawing.Size(14, 16)
        Me.markクレーム.TabIndex = 18
        Me.markクレーム.Text = "●"
        Me.markクレーム.ForeColor = System.Drawing.Color.Orange
        '
        'btnクレーム
        '
        Me.btnクレーム.Location = New System.Drawing.Point(856, 492)
        Me.btnクレーム.Name = "btnクレーム"
        Me.btnクレーム.Size = New System.Drawing.Size(90, 20)
        Me.btnクレーム.TabIndex = 19
        Me.btnクレーム.Text = "クレーム"
        '
        'lbl件数_クレーム
        '
        Me.lbl件数_クレーム.Location = New System.Drawing.Point(948, 494)
        Me.lbl件数_クレーム.Name = "lbl件数_クレーム"
        Me.lbl件数_クレーム.Size = New System.Drawing.Size(32, 16)
        Me.lbl件数_クレーム.TabIndex = 20
        Me.lbl件数_クレーム.Text = ""
        '
        'markヒヤリハット
        '
        Me.markヒヤリハット.Location = New System.Drawing.Point(840, 518)
        Me.markヒヤリハット.Name = "markヒヤリハット"
        Me.markヒヤリハット.Size = New System.Drawing.Size(14, 16)
        Me.markヒヤリハット.TabIndex = 21
        Me.markヒヤリハット.Text = "●"
        Me.markヒヤリハット.ForeColor = System.Drawing.Color.Gold
        '
        'btnヒヤリハット
        '
        Me.btnヒヤリハット.Location = New System.Drawing.Point(856, 516)
        Me.btnヒヤリハット.Name = "btnヒヤリハット"
        Me.btnヒヤリハット.Size = New System.Drawing.Size(90, 20)
        Me.btnヒヤリハット.TabIndex = 22
        Me.btnヒヤリハット.Text = "ヒヤリハット"
        '
        'lbl件数_ヒヤリハット
        '
        Me.lbl件数_ヒヤリハット.Location = New System.Drawing.Point(948, 518)
        Me.lbl件数_ヒヤリハット.Name = "lbl件数_ヒヤリハット"
        Me.lbl件数_ヒヤリハット.Size = New System.Drawing.Size(32, 16)
        Me.lbl件数_ヒヤリハット.TabIndex = 23
        Me.lbl件数_ヒヤリハット.Text = ""
        '
        'zBase支援用検索条件
        '
        Me.zBase支援用検索条件.Controls.Add(Me.cmb担当者)
        Me.zBase支援用検索条件.Location = New System.Drawing.Point(250, 94)
        Me.zBase支援用検索条件.Name = "zBase支援用検索条件"
        Me.zBase支援用検索条件.Size = New System.Drawing.Size(230, 30)
        Me.zBase支援用検索条件.TabIndex = 24
        '
        'cmb担当者
        '
        Me.cmb担当者.Location = New System.Drawing.Point(4, 4)
        Me.cmb担当者.Name = "cmb担当者"
        Me.cmb担当者.Size = New System.Drawing.Size(200, 20)
        Me.cmb担当者.TabIndex = 25
        Me.cmb担当者.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'zBase居住検索条件
        '
        Me.zBase居住検索条件.Controls.Add(Me.cmbフロア情報)
        Me.zBase居住検索条件.Location = New System.Drawing.Point(502, 118)
        Me.zBase居住検索条件.Name = "zBase居住検索条件"
        Me.zBase居住検索条件.Size = New System.Drawing.Size(160, 28)
        Me.zBase居住検索条件.TabIndex = 26
        '
        'cmbフロア情報
        '
        Me.cmbフロア情報.Location = New System.Drawing.Point(4, 4)
        Me.cmbフロア情報.Name = "cmbフロア情報"
        Me.cmbフロア情報.Size = New System.Drawing.Size(150, 20)
        Me.cmbフロア情報.TabIndex = 27
        Me.cmbフロア情報.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'zBase表示順
        '
        Me.zBase表示順.Controls.Add(Me.cmb表示順)
        Me.zBase表示順.Location = New System.Drawing.Point(672, 122)
        Me.zBase表示順.Name = "zBase表示順"
        Me.zBase表示順.Size = New System.Drawing.Size(160, 24)
        Me.zBase表示順.TabIndex = 28
        '
        'cmb表示順
        '
        Me.cmb表示順.Location = New System.Drawing.Point(4, 2)
        Me.cmb表示順.Name = "cmb表示順"
        Me.cmb表示順.Size = New System.Drawing.Size(150, 20)
        Me.cmb表示順.TabIndex = 29
        Me.cmb表示順.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'MyGradSelectList1
        '
        Me.MyGradSelectList1.Location = New System.Drawing.Point(840, 194)
        Me.MyGradSelectList1.Name = "MyGradSelectList1"
        Me.MyGradSelectList1.Size = New System.Drawing.Size(140, 250)
        Me.MyGradSelectList1.TabIndex = 30
        '
        'baseビュー_日常業務
        '
        Me.baseビュー_日常業務.Controls.Add(Me.Myビュー_日常業務デイ1)
        Me.baseビュー_日常業務.Location = New System.Drawing.Point(18, 150)
        Me.baseビュー_日常業務.Name = "baseビュー_日常業務"
        Me.baseビュー_日常業務.Size = New System.Drawing.Size(788, 479)
        Me.baseビュー_日常業務.TabIndex = 31
        '
        'Myビュー_日常業務デイ1
        '
        Me.Myビュー_日常業務デイ1.Location = New System.Drawing.Point(8, 16)
        Me.Myビュー_日常業務デイ1.Name = "Myビュー_日常業務デイ1"
        Me.Myビュー_日常業務デイ1.Size = New System.Drawing.Size(150, 20)
        Me.Myビュー_日常業務デイ1.TabIndex = 32
        Me.Myビュー_日常業務デイ1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'f日常業務_デイスケジュール
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.Controls.Add(Me.My日付表示パネル1)
        Me.Controls.Add(Me.My対象年月日1)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.Myサービス種類ボタン1)
        Me.Controls.Add(Me.cmbサービス提供事業者)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn文字色説明設定)
        Me.Controls.Add(Me.lbl_黒色)
        Me.Controls.Add(Me.lbl_青色)
        Me.Controls.Add(Me.lbl_緑色)
        Me.Controls.Add(Me.lbl_赤色)
        Me.Controls.Add(Me.lbl件数_全スケジュール)
        Me.Controls.Add(Me.btn報告と連絡)
        Me.Controls.Add(Me.lbl件数_報告と連絡)
        Me.Controls.Add(Me.lbl件数_全イベント)
        Me.Controls.Add(Me.markアクシデント)
        Me.Controls.Add(Me.btnアクシデント)
        Me.Controls.Add(Me.lbl件数_アクシデント)
        Me.Controls.Add(Me.markクレーム)
        Me.Controls.Add(Me.btnクレーム)
        Me.Controls.Add(Me.lbl件数_クレーム)
        Me.Controls.Add(Me.markヒヤリハット)
        Me.Controls.Add(Me.btnヒヤリハット)
        Me.Controls.Add(Me.lbl件数_ヒヤリハット)
        Me.Controls.Add(Me.zBase支援用検索条件)
        Me.Controls.Add(Me.zBase居住検索条件)
        Me.Controls.Add(Me.zBase表示順)
        Me.Controls.Add(Me.MyGradSelectList1)
        Me.Controls.Add(Me.baseビュー_日常業務)
        Me.Name = "f日常業務_デイスケジュール"
        Me.Text = "デイスケジュール"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents My日付表示パネル1 As FirstCareV5.My日付表示パネル
    Friend WithEvents My対象年月日1 As FirstCareV5.MyDate
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents Myサービス種類ボタン1 As FirstCareV5.Myサービス種類ボタン
    Friend WithEvents cmbサービス提供事業者 As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btn文字色説明設定 As System.Windows.Forms.Button
    Friend WithEvents lbl_黒色 As System.Windows.Forms.Label
    Friend WithEvents lbl_青色 As System.Windows.Forms.Label
    Friend WithEvents lbl_緑色 As System.Windows.Forms.Label
    Friend WithEvents lbl_赤色 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_全スケジュール As System.Windows.Forms.Label
    Friend WithEvents btn報告と連絡 As System.Windows.Forms.Button
    Friend WithEvents lbl件数_報告と連絡 As System.Windows.Forms.Label
    Friend WithEvents lbl件数_全イベント As System.Windows.Forms.Label
    Friend WithEvents markアクシデント As System.Windows.Forms.Label
    Friend WithEvents btnアクシデント As System.Windows.Forms.Button
    Friend WithEvents lbl件数_アクシデント As System.Windows.Forms.Label
    Friend WithEvents markクレーム As System.Windows.Forms.Label
    Friend WithEvents btnクレーム As System.Windows.Forms.Button
    Friend WithEvents lbl件数_クレーム As System.Windows.Forms.Label
    Friend WithEvents markヒヤリハット As System.Windows.Forms.Label
    Friend WithEvents btnヒヤリハット As System.Windows.Forms.Button
    Friend WithEvents lbl件数_ヒヤリハット As System.Windows.Forms.Label
    Friend WithEvents zBase支援用検索条件 As System.Windows.Forms.Panel
    Friend WithEvents cmb担当者 As System.Windows.Forms.ComboBox
    Friend WithEvents zBase居住検索条件 As System.Windows.Forms.Panel
    Friend WithEvents cmbフロア情報 As System.Windows.Forms.ComboBox
    Friend WithEvents zBase表示順 As System.Windows.Forms.Panel
    Friend WithEvents cmb表示順 As System.Windows.Forms.ComboBox
    Friend WithEvents MyGradSelectList1 As FirstCareV5.MyGradSelectList
    Friend WithEvents baseビュー_日常業務 As System.Windows.Forms.Panel
    Friend WithEvents Myビュー_日常業務デイ1 As FirstCareV5.Myビュー_日常業務デイ
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
