<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予防計画書_サービス評価表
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.Label計画作成日 = New System.Windows.Forms.Label()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My予防_計画書PageButton1 = New FirstCareV5.My予防_計画書PageButton()
        Me.btn行追加 = New System.Windows.Forms.Button()
        Me.btn行削除 = New System.Windows.Forms.Button()
        Me.btn上移動 = New System.Windows.Forms.Button()
        Me.btn下移動 = New System.Windows.Forms.Button()
        Me.btn目標複写 = New System.Windows.Forms.Button()
        Me.Panelメイン = New System.Windows.Forms.FlowLayoutPanel()
        Me.Myサービス評価表パネル1 = New FirstCareV5.Myサービス評価表パネル()
        Me.Panel評価 = New System.Windows.Forms.Panel()
        Me.lbl_評価日 = New System.Windows.Forms.Label()
        Me.date_評価日 = New FirstCareV5.MyDate()
        Me.lbl_総合的な方針 = New System.Windows.Forms.Label()
        Me.txt_総合的な方針 = New System.Windows.Forms.TextBox()
        Me.lbl_支援センター意見 = New System.Windows.Forms.Label()
        Me.txt_支援センター意見 = New System.Windows.Forms.TextBox()
        Me.chk_プラン継続 = New System.Windows.Forms.CheckBox()
        Me.chk_プラン変更 = New System.Windows.Forms.CheckBox()
        Me.chk_終了1 = New System.Windows.Forms.CheckBox()
        Me.chk_介護給付 = New System.Windows.Forms.CheckBox()
        Me.chk_予防給付 = New System.Windows.Forms.CheckBox()
        Me.chk_特定高齢者 = New System.Windows.Forms.CheckBox()
        Me.chk_一般高齢者 = New System.Windows.Forms.CheckBox()
        Me.chk_生活支援サービス事業 = New System.Windows.Forms.CheckBox()
        Me.chk_一般介護予防事業 = New System.Windows.Forms.CheckBox()
        Me.chk_終了2 = New System.Windows.Forms.CheckBox()
        Me.chk_その他1 = New System.Windows.Forms.CheckBox()
        Me.lbl_その他1_項目 = New System.Windows.Forms.Label()
        Me.txt_その他1_項目 = New System.Windows.Forms.TextBox()
        Me.chk_その他2 = New System.Windows.Forms.CheckBox()
        Me.lbl_その他2_項目 = New System.Windows.Forms.Label()
        Me.txt_その他2_項目 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'My利用者パネル1
        '
        Me.My利用者パネル1.TabIndex = 0
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Size = New System.Drawing.Size(500, 60)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.Controls.Add(Me.My利用者パネル1)
        '
        'Label計画作成日
        '
        Me.Label計画作成日.Text = "計画作成日"
        Me.Label計画作成日.Location = New System.Drawing.Point(520, 43)
        Me.Label計画作成日.Size = New System.Drawing.Size(100, 18)
        Me.Label計画作成日.Name = "Label計画作成日"
        Me.Controls.Add(Me.Label計画作成日)
        '
        'cmb計画作成日
        '
        Me.cmb計画作成日.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.Controls.Add(Me.cmb計画作成日)
        '
        'btn新規
        '
        Me.btn新規.Text = "新規"
        Me.btn新規.Tag = "新規"
        Me.btn新規.Location = New System.Drawing.Point(815, 38)
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Name = "btn新規"
        Me.Controls.Add(Me.btn新規)
        '
        'btn保存
        '
        Me.btn保存.Text = "保存"
        Me.btn保存.Tag = "保存"
        Me.btn保存.Location = New System.Drawing.Point(880, 38)
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Name = "btn保存"
        Me.Controls.Add(Me.btn保存)
        '
        'btn削除
        '
        Me.btn削除.Text = "削除"
        Me.btn削除.Tag = "削除"
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Name = "btn削除"
        Me.Controls.Add(Me.btn削除)
        '
        'btn印刷
        '
        Me.btn印刷.Text = "印刷"
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Location = New System.Drawing.Point(880, 65)
        Me.btn印刷.Size = New System.Drawing.Size(60, 24)
        Me.btn印刷.Name = "btn印刷"
        Me.Controls.Add(Me.btn印刷)
        '
        'My予防_計画書PageButton1
        '
        Me.My予防_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My予防_計画書PageButton1.Size = New System.Drawing.Size(620, 42)
        Me.My予防_計画書PageButton1.Name = "My予防_計画書PageButton1"
        Me.Controls.Add(Me.My予防_計画書PageButton1)
        '
        'btn行追加
        '
        Me.btn行追加.Text = "行追加"
        Me.btn行追加.Location = New System.Drawing.Point(10, 155)
        Me.btn行追加.Size = New System.Drawing.Size(90, 24)
        Me.btn行追加.Name = "btn行追加"
        Me.Controls.Add(Me.btn行追加)
        '
        'btn行削除
        '
        Me.btn行削除.Text = "行削除"
        Me.btn行削除.Location = New System.Drawing.Point(105, 155)
        Me.btn行削除.Size = New System.Drawing.Size(90, 24)
        Me.btn行削除.Name = "btn行削除"
        Me.Controls.Add(Me.btn行削除)
        '
        'btn上移動
        '
        Me.btn上移動.Text = "上へ"
        Me.btn上移動.Location = New System.Drawing.Point(200, 155)
        Me.btn上移動.Size = New System.Drawing.Size(90, 24)
        Me.btn上移動.Name = "btn上移動"
        Me.Controls.Add(Me.btn上移動)
        '
        'btn下移動
        '
        Me.btn下移動.Text = "下へ"
        Me.btn下移動.Location = New System.Drawing.Point(295, 155)
        Me.btn下移動.Size = New System.Drawing.Size(90, 24)
        Me.btn下移動.Name = "btn下移動"
        Me.Controls.Add(Me.btn下移動)
        '
        'btn目標複写
        '
        Me.btn目標複写.Text = "目標複写"
        Me.btn目標複写.Location = New System.Drawing.Point(390, 155)
        Me.btn目標複写.Size = New System.Drawing.Size(90, 24)
        Me.btn目標複写.Name = "btn目標複写"
        Me.Controls.Add(Me.btn目標複写)
        '
        'Panelメイン
        '
        Me.Panelメイン.AutoScroll = True
        Me.Panelメイン.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.Panelメイン.WrapContents = False
        Me.Panelメイン.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panelメイン.Location = New System.Drawing.Point(10, 185)
        Me.Panelメイン.Size = New System.Drawing.Size(940, 475)
        Me.Panelメイン.Name = "Panelメイン"
        Me.Controls.Add(Me.Panelメイン)
        '
        'Myサービス評価表パネル1
        '
        Me.Myサービス評価表パネル1.Size = New System.Drawing.Size(900, 100)
        Me.Myサービス評価表パネル1.Name = "Myサービス評価表パネル1"
        Me.Panelメイン.Controls.Add(Me.Myサービス評価表パネル1)
        '
        'Panel評価
        '
        Me.Panel評価.Size = New System.Drawing.Size(900, 492)
        Me.Panel評価.Name = "Panel評価"
        Me.Panelメイン.Controls.Add(Me.Panel評価)
        '
        'lbl_評価日
        '
        Me.lbl_評価日.Text = "評価日"
        Me.lbl_評価日.Location = New System.Drawing.Point(10, 8)
        Me.lbl_評価日.Size = New System.Drawing.Size(160, 18)
        Me.lbl_評価日.Name = "lbl_評価日"
        Me.Panel評価.Controls.Add(Me.lbl_評価日)
        '
        'date_評価日
        '
        Me.date_評価日.Tag = "評価日,datetime"
        Me.date_評価日.Location = New System.Drawing.Point(175, 5)
        Me.date_評価日.Size = New System.Drawing.Size(200, 24)
        Me.date_評価日.Name = "date_評価日"
        Me.Panel評価.Controls.Add(Me.date_評価日)
        '
        'lbl_総合的な方針
        '
        Me.lbl_総合的な方針.Text = "総合的な方針"
        Me.lbl_総合的な方針.Location = New System.Drawing.Point(10, 38)
        Me.lbl_総合的な方針.Size = New System.Drawing.Size(160, 18)
        Me.lbl_総合的な方針.Name = "lbl_総合的な方針"
        Me.Panel評価.Controls.Add(Me.lbl_総合的な方針)
        '
        'txt_総合的な方針
        '
        Me.txt_総合的な方針.Tag = "総合的な方針,varchar"
        Me.txt_総合的な方針.Multiline = True
        Me.txt_総合的な方針.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_総合的な方針.Location = New System.Drawing.Point(175, 35)
        Me.txt_総合的な方針.Size = New System.Drawing.Size(700, 50)
        Me.txt_総合的な方針.Name = "txt_総合的な方針"
        Me.Panel評価.Controls.Add(Me.txt_総合的な方針)
        '
        'lbl_支援センター意見
        '
        Me.lbl_支援センター意見.Text = "地域包括支援センター意見"
        Me.lbl_支援センター意見.Location = New System.Drawing.Point(10, 94)
        Me.lbl_支援センター意見.Size = New System.Drawing.Size(160, 18)
        Me.lbl_支援センター意見.Name = "lbl_支援センター意見"
        Me.Panel評価.Controls.Add(Me.lbl_支援センター意見)
        '
        'txt_支援センター意見
        '
        Me.txt_支援センター意見.Tag = "支援センター意見,varchar"
        Me.txt_支援センター意見.Multiline = True
        Me.txt_支援センター意見.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_支援センター意見.Location = New System.Drawing.Point(175, 91)
        Me.txt_支援センター意見.Size = New System.Drawing.Size(700, 50)
        Me.txt_支援センター意見.Name = "txt_支援センター意見"
        Me.Panel評価.Controls.Add(Me.txt_支援センター意見)
        '
        'chk_プラン継続
        '
        Me.chk_プラン継続.Text = "プラン継続"
        Me.chk_プラン継続.Tag = "プラン継続,bit"
        Me.chk_プラン継続.Location = New System.Drawing.Point(10, 147)
        Me.chk_プラン継続.Size = New System.Drawing.Size(300, 20)
        Me.chk_プラン継続.Name = "chk_プラン継続"
        Me.Panel評価.Controls.Add(Me.chk_プラン継続)
        '
        'chk_プラン変更
        '
        Me.chk_プラン変更.Text = "プラン変更"
        Me.chk_プラン変更.Tag = "プラン変更,bit"
        Me.chk_プラン変更.Location = New System.Drawing.Point(10, 171)
        Me.chk_プラン変更.Size = New System.Drawing.Size(300, 20)
        Me.chk_プラン変更.Name = "chk_プラン変更"
        Me.Panel評価.Controls.Add(Me.chk_プラン変更)
        '
        'chk_終了1
        '
        Me.chk_終了1.Text = "終了"
        Me.chk_終了1.Tag = "終了1,bit"
        Me.chk_終了1.Location = New System.Drawing.Point(10, 195)
        Me.chk_終了1.Size = New System.Drawing.Size(300, 20)
        Me.chk_終了1.Name = "chk_終了1"
        Me.Panel評価.Controls.Add(Me.chk_終了1)
        '
        'chk_介護給付
        '
        Me.chk_介護給付.Text = "介護給付"
        Me.chk_介護給付.Tag = "介護給付,bit"
        Me.chk_介護給付.Location = New System.Drawing.Point(10, 219)
        Me.chk_介護給付.Size = New System.Drawing.Size(300, 20)
        Me.chk_介護給付.Name = "chk_介護給付"
        Me.Panel評価.Controls.Add(Me.chk_介護給付)
        '
        'chk_予防給付
        '
        Me.chk_予防給付.Text = "予防給付"
        Me.chk_予防給付.Tag = "予防給付,bit"
        Me.chk_予防給付.Location = New System.Drawing.Point(10, 243)
        Me.chk_予防給付.Size = New System.Drawing.Size(300, 20)
        Me.chk_予防給付.Name = "chk_予防給付"
        Me.Panel評価.Controls.Add(Me.chk_予防給付)
        '
        'chk_特定高齢者
        '
        Me.chk_特定高齢者.Text = "特定高齢者"
        Me.chk_特定高齢者.Tag = "特定高齢者,bit"
        Me.chk_特定高齢者.Location = New System.Drawing.Point(10, 267)
        Me.chk_特定高齢者.Size = New System.Drawing.Size(300, 20)
        Me.chk_特定高齢者.Name = "chk_特定高齢者"
        Me.Panel評価.Controls.Add(Me.chk_特定高齢者)
        '
        'chk_一般高齢者
        '
        Me.chk_一般高齢者.Text = "一般高齢者"
        Me.chk_一般高齢者.Tag = "一般高齢者,bit"
        Me.chk_一般高齢者.Location = New System.Drawing.Point(10, 291)
        Me.chk_一般高齢者.Size = New System.Drawing.Size(300, 20)
        Me.chk_一般高齢者.Name = "chk_一般高齢者"
        Me.Panel評価.Controls.Add(Me.chk_一般高齢者)
        '
        'chk_生活支援サービス事業
        '
        Me.chk_生活支援サービス事業.Text = "生活支援サービス事業"
        Me.chk_生活支援サービス事業.Tag = "生活支援サービス事業,bit"
        Me.chk_生活支援サービス事業.Location = New System.Drawing.Point(10, 315)
        Me.chk_生活支援サービス事業.Size = New System.Drawing.Size(300, 20)
        Me.chk_生活支援サービス事業.Name = "chk_生活支援サービス事業"
        Me.Panel評価.Controls.Add(Me.chk_生活支援サービス事業)
        '
        'chk_一般介護予防事業
        '
        Me.chk_一般介護予防事業.Text = "一般介護予防事業"
        Me.chk_一般介護予防事業.Tag = "一般介護予防事業,bit"
        Me.chk_一般介護予防事業.Location = New System.Drawing.Point(10, 339)
        Me.chk_一般介護予防事業.Size = New System.Drawing.Size(300, 20)
        Me.chk_一般介護予防事業.Name = "chk_一般介護予防事業"
        Me.Panel評価.Controls.Add(Me.chk_一般介護予防事業)
        '
        'chk_終了2
        '
        Me.chk_終了2.Text = "終了"
        Me.chk_終了2.Tag = "終了2,bit"
        Me.chk_終了2.Location = New System.Drawing.Point(10, 363)
        Me.chk_終了2.Size = New System.Drawing.Size(300, 20)
        Me.chk_終了2.Name = "chk_終了2"
        Me.Panel評価.Controls.Add(Me.chk_終了2)
        '
        'chk_その他1
        '
        Me.chk_その他1.Text = "その他1"
        Me.chk_その他1.Tag = "その他1,bit"
        Me.chk_その他1.Location = New System.Drawing.Point(10, 387)
        Me.chk_その他1.Size = New System.Drawing.Size(300, 20)
        Me.chk_その他1.Name = "chk_その他1"
        Me.Panel評価.Controls.Add(Me.chk_その他1)
        '
        'lbl_その他1_項目
        '
        Me.lbl_その他1_項目.Text = "その他1 項目"
        Me.lbl_その他1_項目.Location = New System.Drawing.Point(10, 414)
        Me.lbl_その他1_項目.Size = New System.Drawing.Size(160, 18)
        Me.lbl_その他1_項目.Name = "lbl_その他1_項目"
        Me.Panel評価.Controls.Add(Me.lbl_その他1_項目)
        '
        'txt_その他1_項目
        '
        Me.txt_その他1_項目.Tag = "その他1_項目,varchar"
        Me.txt_その他1_項目.Location = New System.Drawing.Point(175, 411)
        Me.txt_その他1_項目.Size = New System.Drawing.Size(700, 20)
        Me.txt_その他1_項目.Name = "txt_その他1_項目"
        Me.Panel評価.Controls.Add(Me.txt_その他1_項目)
        '
        'chk_その他2
        '
        Me.chk_その他2.Text = "その他2"
        Me.chk_その他2.Tag = "その他2,bit"
        Me.chk_その他2.Location = New System.Drawing.Point(10, 437)
        Me.chk_その他2.Size = New System.Drawing.Size(300, 20)
        Me.chk_その他2.Name = "chk_その他2"
        Me.Panel評価.Controls.Add(Me.chk_その他2)
        '
        'lbl_その他2_項目
        '
        Me.lbl_その他2_項目.Text = "その他2 項目"
        Me.lbl_その他2_項目.Location = New System.Drawing.Point(10, 464)
        Me.lbl_その他2_項目.Size = New System.Drawing.Size(160, 18)
        Me.lbl_その他2_項目.Name = "lbl_その他2_項目"
        Me.Panel評価.Controls.Add(Me.lbl_その他2_項目)
        '
        'txt_その他2_項目
        '
        Me.txt_その他2_項目.Tag = "その他2_項目,varchar"
        Me.txt_その他2_項目.Location = New System.Drawing.Point(175, 461)
        Me.txt_その他2_項目.Size = New System.Drawing.Size(700, 20)
        Me.txt_その他2_項目.Name = "txt_その他2_項目"
        Me.Panel評価.Controls.Add(Me.txt_その他2_項目)
        '
        'f予防計画書_サービス評価表
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(960, 680)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予防計画書_サービス評価表"
        Me.Text = "予防計画書 サービス評価表"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents Label計画作成日 As System.Windows.Forms.Label
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My予防_計画書PageButton1 As FirstCareV5.My予防_計画書PageButton
    Friend WithEvents btn行追加 As System.Windows.Forms.Button
    Friend WithEvents btn行削除 As System.Windows.Forms.Button
    Friend WithEvents btn上移動 As System.Windows.Forms.Button
    Friend WithEvents btn下移動 As System.Windows.Forms.Button
    Friend WithEvents btn目標複写 As System.Windows.Forms.Button
    Friend WithEvents Panelメイン As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Myサービス評価表パネル1 As FirstCareV5.Myサービス評価表パネル
    Friend WithEvents Panel評価 As System.Windows.Forms.Panel
    Friend WithEvents lbl_評価日 As System.Windows.Forms.Label
    Friend WithEvents date_評価日 As FirstCareV5.MyDate
    Friend WithEvents lbl_総合的な方針 As System.Windows.Forms.Label
    Friend WithEvents txt_総合的な方針 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_支援センター意見 As System.Windows.Forms.Label
    Friend WithEvents txt_支援センター意見 As System.Windows.Forms.TextBox
    Friend WithEvents chk_プラン継続 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_プラン変更 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_終了1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_介護給付 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_予防給付 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_特定高齢者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_一般高齢者 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_生活支援サービス事業 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_一般介護予防事業 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_終了2 As System.Windows.Forms.CheckBox
    Friend WithEvents chk_その他1 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_その他1_項目 As System.Windows.Forms.Label
    Friend WithEvents txt_その他1_項目 As System.Windows.Forms.TextBox
    Friend WithEvents chk_その他2 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_その他2_項目 As System.Windows.Forms.Label
    Friend WithEvents txt_その他2_項目 As System.Windows.Forms.TextBox
End Class
