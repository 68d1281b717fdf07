<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class fV4_請求_売掛入金管理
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
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.MySelectYomi1 = New FirstCareV5.MySelectYomi()
        Me.My一覧SelectListコントロール付き1 = New FirstCareV5.My一覧SelectListコントロール付き()
        Me.btn一覧印刷 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn保留状態お知らせ = New System.Windows.Forms.Button()
        Me.btn年額レポート印刷 = New System.Windows.Forms.Button()
        Me.btn情報リセット = New System.Windows.Forms.Button()
        Me.btn振替依頼情報出力 = New System.Windows.Forms.Button()
        Me.btn振替結果情報取得 = New System.Windows.Forms.Button()
        Me.chk合計0円も表示 = New System.Windows.Forms.CheckBox()
        Me.chk無効利用者も表示 = New System.Windows.Forms.CheckBox()
        Me.cmb検索_振替結果 = New System.Windows.Forms.ComboBox()
        Me.cmb検索_支払い方法 = New System.Windows.Forms.ComboBox()
        Me.cmb検索_状態 = New System.Windows.Forms.ComboBox()
        Me.cmb請求対象年月 = New System.Windows.Forms.ComboBox()
        Me.lblコメント_その他 = New System.Windows.Forms.Label()
        Me.lblコメント_口座振込 = New System.Windows.Forms.Label()
        Me.lblコメント_未設定 = New System.Windows.Forms.Label()
        Me.lblコメント_現金集金 = New System.Windows.Forms.Label()
        Me.lblコメント_自動引落し = New System.Windows.Forms.Label()
        Me.lbl合計_介護保険分 = New System.Windows.Forms.Label()
        Me.lbl合計_保険外分 = New System.Windows.Forms.Label()
        Me.lbl合計_前月繰越分 = New System.Windows.Forms.Label()
        Me.lbl合計_合計 = New System.Windows.Forms.Label()
        Me.lbl合計_当月回収金額 = New System.Windows.Forms.Label()
        Me.lbl合計_未収分累計 = New System.Windows.Forms.Label()
        Me.lbl合計_次月繰越分 = New System.Windows.Forms.Label()
        Me.lbl合計_調整分 = New System.Windows.Forms.Label()
        Me.lbl表示件数 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 20)
        Me.Label1.Text = "Label1"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(166, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 20)
        Me.Label10.Text = "Label10"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(324, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 20)
        Me.Label11.Text = "Label11"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(482, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 20)
        Me.Label13.Text = "Label13"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(640, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(150, 20)
        Me.Label14.Text = "Label14"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(798, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 20)
        Me.Label15.Text = "Label15"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 20)
        Me.Label2.Text = "Label2"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(166, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 20)
        Me.Label4.Text = "Label4"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(324, 34)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 20)
        Me.Label6.Text = "Label6"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(482, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 20)
        Me.Label7.Text = "Label7"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(640, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.Text = "Label8"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(798, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.Text = "Label9"
        '
        'MySelectYomi1
        '
        Me.MySelectYomi1.Location = New System.Drawing.Point(8, 60)
        Me.MySelectYomi1.Name = "MySelectYomi1"
        Me.MySelectYomi1.Size = New System.Drawing.Size(150, 22)
        '
        'My一覧SelectListコントロール付き1
        '
        Me.My一覧SelectListコントロール付き1.Location = New System.Drawing.Point(8, 88)
        Me.My一覧SelectListコントロール付き1.Name = "My一覧SelectListコントロール付き1"
        Me.My一覧SelectListコントロール付き1.Size = New System.Drawing.Size(1000, 400)
        '
        'btn一覧印刷
        '
        Me.btn一覧印刷.Location = New System.Drawing.Point(8, 494)
        Me.btn一覧印刷.Name = "btn一覧印刷"
        Me.btn一覧印刷.Size = New System.Drawing.Size(150, 28)
        Me.btn一覧印刷.Text = "一覧印刷"
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(166, 494)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(150, 28)
        Me.btn保存.Text = "保存"
        '
        'btn保留状態お知らせ
        '
        Me.btn保留状態お知らせ.Location = New System.Drawing.Point(324, 494)
        Me.btn保留状態お知らせ.Name = "btn保留状態お知らせ"
        Me.btn保留状態お知らせ.Size = New System.Drawing.Size(150, 28)
        Me.btn保留状態お知らせ.Text = "保留状態お知らせ"
        '
        'btn年額レポート印刷
        '
        Me.btn年額レポート印刷.Location = New System.Drawing.Point(482, 494)
        Me.btn年額レポート印刷.Name = "btn年額レポート印刷"
        Me.btn年額レポート印刷.Size = New System.Drawing.Size(150, 28)
        Me.btn年額レポート印刷.Text = "年額レポート印刷"
        '
        'btn情報リセット
        '
        Me.btn情報リセット.Location = New System.Drawing.Point(640, 494)
        Me.btn情報リセット.Name = "btn情報リセット"
        Me.btn情報リセット.Size = New System.Drawing.Size(150, 28)
        Me.btn情報リセット.Text = "情報リセット"
        '
        'btn振替依頼情報出力
        '
        Me.btn振替依頼情報出力.Location = New System.Drawing.Point(798, 494)
        Me.btn振替依頼情報出力.Name = "btn振替依頼情報出力"
        Me.btn振替依頼情報出力.Size = New System.Drawing.Size(150, 28)
        Me.btn振替依頼情報出力.Text = "振替依頼情報出力"
        '
        'btn振替結果情報取得
        '
        Me.btn振替結果情報取得.Location = New System.Drawing.Point(8, 528)
        Me.btn振替結果情報取得.Name = "btn振替結果情報取得"
        Me.btn振替結果情報取得.Size = New System.Drawing.Size(150, 28)
        Me.btn振替結果情報取得.Text = "振替結果情報取得"
        '
        'chk合計0円も表示
        '
        Me.chk合計0円も表示.Location = New System.Drawing.Point(166, 528)
        Me.chk合計0円も表示.Name = "chk合計0円も表示"
        Me.chk合計0円も表示.Size = New System.Drawing.Size(200, 22)
        Me.chk合計0円も表示.Text = "合計0円も表示"
        '
        'chk無効利用者も表示
        '
        Me.chk無効利用者も表示.Location = New System.Drawing.Point(374, 528)
        Me.chk無効利用者も表示.Name = "chk無効利用者も表示"
        Me.chk無効利用者も表示.Size = New System.Drawing.Size(200, 22)
        Me.chk無効利用者も表示.Text = "無効利用者も表示"
        '
        'cmb検索_振替結果
        '
        Me.cmb検索_振替結果.Location = New System.Drawing.Point(582, 528)
        Me.cmb検索_振替結果.Name = "cmb検索_振替結果"
        Me.cmb検索_振替結果.Size = New System.Drawing.Size(200, 22)
        '
        'cmb検索_支払い方法
        '
        Me.cmb検索_支払い方法.Location = New System.Drawing.Point(790, 528)
        Me.cmb検索_支払い方法.Name = "cmb検索_支払い方法"
        Me.cmb検索_支払い方法.Size = New System.Drawing.Size(200, 22)
        '
        'cmb検索_状態
        '
        Me.cmb検索_状態.Location = New System.Drawing.Point(8, 562)
        Me.cmb検索_状態.Name = "cmb検索_状態"
        Me.cmb検索_状態.Size = New System.Drawing.Size(200, 22)
        '
        'cmb請求対象年月
        '
        Me.cmb請求対象年月.Location = New System.Drawing.Point(216, 562)
        Me.cmb請求対象年月.Name = "cmb請求対象年月"
        Me.cmb請求対象年月.Size = New System.Drawing.Size(200, 22)
        '
        'lblコメント_その他
        '
        Me.lblコメント_その他.Location = New System.Drawing.Point(424, 562)
        Me.lblコメント_その他.Name = "lblコメント_その他"
        Me.lblコメント_その他.Size = New System.Drawing.Size(150, 20)
        Me.lblコメント_その他.Text = "コメント_その他"
        '
        'lblコメント_口座振込
        '
        Me.lblコメント_口座振込.Location = New System.Drawing.Point(582, 562)
        Me.lblコメント_口座振込.Name = "lblコメント_口座振込"
        Me.lblコメント_口座振込.Size = New System.Drawing.Size(150, 20)
        Me.lblコメント_口座振込.Text = "コメント_口座振込"
        '
        'lblコメント_未設定
        '
        Me.lblコメント_未設定.Location = New System.Drawing.Point(740, 562)
        Me.lblコメント_未設定.Name = "lblコメント_未設定"
        Me.lblコメント_未設定.Size = New System.Drawing.Size(150, 20)
        Me.lblコメント_未設定.Text = "コメント_未設定"
        '
        'lblコメント_現金集金
        '
        Me.lblコメント_現金集金.Location = New System.Drawing.Point(8, 590)
        Me.lblコメント_現金集金.Name = "lblコメント_現金集金"
        Me.lblコメント_現金集金.Size = New System.Drawing.Size(150, 20)
        Me.lblコメント_現金集金.Text = "コメント_現金集金"
        '
        'lblコメント_自動引落し
        '
        Me.lblコメント_自動引落し.Location = New System.Drawing.Point(166, 590)
        Me.lblコメント_自動引落し.Name = "lblコメント_自動引落し"
        Me.lblコメント_自動引落し.Size = New System.Drawing.Size(150, 20)
        Me.lblコメント_自動引落し.Text = "コメント_自動引落し"
        '
        'lbl合計_介護保険分
        '
        Me.lbl合計_介護保険分.Location = New System.Drawing.Point(324, 590)
        Me.lbl合計_介護保険分.Name = "lbl合計_介護保険分"
        Me.lbl合計_介護保険分.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_介護保険分.Text = "合計_介護保険分"
        '
        'lbl合計_保険外分
        '
        Me.lbl合計_保険外分.Location = New System.Drawing.Point(482, 590)
        Me.lbl合計_保険外分.Name = "lbl合計_保険外分"
        Me.lbl合計_保険外分.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_保険外分.Text = "合計_保険外分"
        '
        'lbl合計_前月繰越分
        '
        Me.lbl合計_前月繰越分.Location = New System.Drawing.Point(640, 590)
        Me.lbl合計_前月繰越分.Name = "lbl合計_前月繰越分"
        Me.lbl合計_前月繰越分.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_前月繰越分.Text = "合計_前月繰越分"
        '
        'lbl合計_合計
        '
        Me.lbl合計_合計.Location = New System.Drawing.Point(798, 590)
        Me.lbl合計_合計.Name = "lbl合計_合計"
        Me.lbl合計_合計.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_合計.Text = "合計_合計"
        '
        'lbl合計_当月回収金額
        '
        Me.lbl合計_当月回収金額.Location = New System.Drawing.Point(8, 616)
        Me.lbl合計_当月回収金額.Name = "lbl合計_当月回収金額"
        Me.lbl合計_当月回収金額.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_当月回収金額.Text = "合計_当月回収金額"
        '
        'lbl合計_未収分累計
        '
        Me.lbl合計_未収分累計.Location = New System.Drawing.Point(166, 616)
        Me.lbl合計_未収分累計.Name = "lbl合計_未収分累計"
        Me.lbl合計_未収分累計.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_未収分累計.Text = "合計_未収分累計"
        '
        'lbl合計_次月繰越分
        '
        Me.lbl合計_次月繰越分.Location = New System.Drawing.Point(324, 616)
        Me.lbl合計_次月繰越分.Name = "lbl合計_次月繰越分"
        Me.lbl合計_次月繰越分.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_次月繰越分.Text = "合計_次月繰越分"
        '
        'lbl合計_調整分
        '
        Me.lbl合計_調整分.Location = New System.Drawing.Point(482, 616)
        Me.lbl合計_調整分.Name = "lbl合計_調整分"
        Me.lbl合計_調整分.Size = New System.Drawing.Size(150, 20)
        Me.lbl合計_調整分.Text = "合計_調整分"
        '
        'lbl表示件数
        '
        Me.lbl表示件数.Location = New System.Drawing.Point(640, 616)
        Me.lbl表示件数.Name = "lbl表示件数"
        Me.lbl表示件数.Size = New System.Drawing.Size(150, 20)
        Me.lbl表示件数.Text = "表示件数"
        '
        'fV4_請求_売掛入金管理
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1020, 667)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.MySelectYomi1)
        Me.Controls.Add(Me.My一覧SelectListコントロール付き1)
        Me.Controls.Add(Me.btn一覧印刷)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn保留状態お知らせ)
        Me.Controls.Add(Me.btn年額レポート印刷)
        Me.Controls.Add(Me.btn情報リセット)
        Me.Controls.Add(Me.btn振替依頼情報出力)
        Me.Controls.Add(Me.btn振替結果情報取得)
        Me.Controls.Add(Me.chk合計0円も表示)
        Me.Controls.Add(Me.chk無効利用者も表示)
        Me.Controls.Add(Me.cmb検索_振替結果)
        Me.Controls.Add(Me.cmb検索_支払い方法)
        Me.Controls.Add(Me.cmb検索_状態)
        Me.Controls.Add(Me.cmb請求対象年月)
        Me.Controls.Add(Me.lblコメント_その他)
        Me.Controls.Add(Me.lblコメント_口座振込)
        Me.Controls.Add(Me.lblコメント_未設定)
        Me.Controls.Add(Me.lblコメント_現金集金)
        Me.Controls.Add(Me.lblコメント_自動引落し)
        Me.Controls.Add(Me.lbl合計_介護保険分)
        Me.Controls.Add(Me.lbl合計_保険外分)
        Me.Controls.Add(Me.lbl合計_前月繰越分)
        Me.Controls.Add(Me.lbl合計_合計)
        Me.Controls.Add(Me.lbl合計_当月回収金額)
        Me.Controls.Add(Me.lbl合計_未収分累計)
        Me.Controls.Add(Me.lbl合計_次月繰越分)
        Me.Controls.Add(Me.lbl合計_調整分)
        Me.Controls.Add(Me.lbl表示件数)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "fV4_請求_売掛入金管理"
        Me.ShowInTaskbar = False
        Me.Text = "fV4_請求_売掛入金管理"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents MySelectYomi1 As FirstCareV5.MySelectYomi
    Friend WithEvents My一覧SelectListコントロール付き1 As FirstCareV5.My一覧SelectListコントロール付き
    Friend WithEvents btn一覧印刷 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn保留状態お知らせ As System.Windows.Forms.Button
    Friend WithEvents btn年額レポート印刷 As System.Windows.Forms.Button
    Friend WithEvents btn情報リセット As System.Windows.Forms.Button
    Friend WithEvents btn振替依頼情報出力 As System.Windows.Forms.Button
    Friend WithEvents btn振替結果情報取得 As System.Windows.Forms.Button
    Friend WithEvents chk合計0円も表示 As System.Windows.Forms.CheckBox
    Friend WithEvents chk無効利用者も表示 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb検索_振替結果 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb検索_支払い方法 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb検索_状態 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb請求対象年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lblコメント_その他 As System.Windows.Forms.Label
    Friend WithEvents lblコメント_口座振込 As System.Windows.Forms.Label
    Friend WithEvents lblコメント_未設定 As System.Windows.Forms.Label
    Friend WithEvents lblコメント_現金集金 As System.Windows.Forms.Label
    Friend WithEvents lblコメント_自動引落し As System.Windows.Forms.Label
    Friend WithEvents lbl合計_介護保険分 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_保険外分 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_前月繰越分 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_合計 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_当月回収金額 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_未収分累計 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_次月繰越分 As System.Windows.Forms.Label
    Friend WithEvents lbl合計_調整分 As System.Windows.Forms.Label
    Friend WithEvents lbl表示件数 As System.Windows.Forms.Label
End Class
