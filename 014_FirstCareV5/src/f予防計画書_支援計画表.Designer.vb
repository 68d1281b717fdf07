<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f予防計画書_支援計画表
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
        Me.Panelメイン = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel目標 = New System.Windows.Forms.Panel()
        Me.lbl_目標生活_1日 = New System.Windows.Forms.Label()
        Me.txt_目標生活_1日 = New System.Windows.Forms.TextBox()
        Me.lbl_目標生活_1年 = New System.Windows.Forms.Label()
        Me.txt_目標生活_1年 = New System.Windows.Forms.TextBox()
        Me.My予防支援計画_アセスメントパネル1 = New FirstCareV5.My予防支援計画_アセスメントパネル()
        Me.My予防支援計画_目標パネル1 = New FirstCareV5.My予防支援計画_目標パネル()
        Me.My予防支援計画_ポイントパネル1 = New FirstCareV5.My予防支援計画_ポイントパネル()
        Me.Panel基本チェックリスト = New System.Windows.Forms.Panel()
        Me.chk_生活管理 = New System.Windows.Forms.CheckBox()
        Me.lbl生活管理 = New System.Windows.Forms.Label()
        Me.chk_運動不足 = New System.Windows.Forms.CheckBox()
        Me.lbl運動不足 = New System.Windows.Forms.Label()
        Me.chk_栄養改善 = New System.Windows.Forms.CheckBox()
        Me.lbl栄養不足 = New System.Windows.Forms.Label()
        Me.chk_口腔内ケア = New System.Windows.Forms.CheckBox()
        Me.lbl口腔内ケア = New System.Windows.Forms.Label()
        Me.chk_閉じこもり予防 = New System.Windows.Forms.CheckBox()
        Me.lbl閉じこもり予防 = New System.Windows.Forms.Label()
        Me.chk_物忘れ予防 = New System.Windows.Forms.CheckBox()
        Me.lbl物忘れ予防 = New System.Windows.Forms.Label()
        Me.chk_うつ予防 = New System.Windows.Forms.CheckBox()
        Me.lblうつ予防 = New System.Windows.Forms.Label()
        Me.lbl_健康状態 = New System.Windows.Forms.Label()
        Me.txt_健康状態 = New System.Windows.Forms.TextBox()
        Me.lbl_総合的な方針 = New System.Windows.Forms.Label()
        Me.txt_総合的な方針 = New System.Windows.Forms.TextBox()
        Me.lbl_包括_意見 = New System.Windows.Forms.Label()
        Me.txt_包括_意見 = New System.Windows.Forms.TextBox()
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
        'Panel目標
        '
        Me.Panel目標.Size = New System.Drawing.Size(900, 122)
        Me.Panel目標.Name = "Panel目標"
        Me.Panelメイン.Controls.Add(Me.Panel目標)
        '
        'lbl_目標生活_1日
        '
        Me.lbl_目標生活_1日.Text = "目標とする生活（1日）"
        Me.lbl_目標生活_1日.Location = New System.Drawing.Point(10, 8)
        Me.lbl_目標生活_1日.Size = New System.Drawing.Size(160, 18)
        Me.lbl_目標生活_1日.Name = "lbl_目標生活_1日"
        Me.Panel目標.Controls.Add(Me.lbl_目標生活_1日)
        '
        'txt_目標生活_1日
        '
        Me.txt_目標生活_1日.Tag = "目標生活_1日,varchar"
        Me.txt_目標生活_1日.Multiline = True
        Me.txt_目標生活_1日.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_目標生活_1日.Location = New System.Drawing.Point(175, 5)
        Me.txt_目標生活_1日.Size = New System.Drawing.Size(700, 50)
        Me.txt_目標生活_1日.Name = "txt_目標生活_1日"
        Me.Panel目標.Controls.Add(Me.txt_目標生活_1日)
        '
        'lbl_目標生活_1年
        '
        Me.lbl_目標生活_1年.Text = "目標とする生活（1年）"
        Me.lbl_目標生活_1年.Location = New System.Drawing.Point(10, 64)
        Me.lbl_目標生活_1年.Size = New System.Drawing.Size(160, 18)
        Me.lbl_目標生活_1年.Name = "lbl_目標生活_1年"
        Me.Panel目標.Controls.Add(Me.lbl_目標生活_1年)
        '
        'txt_目標生活_1年
        '
        Me.txt_目標生活_1年.Tag = "目標生活_1年,varchar"
        Me.txt_目標生活_1年.Multiline = True
        Me.txt_目標生活_1年.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_目標生活_1年.Location = New System.Drawing.Point(175, 61)
        Me.txt_目標生活_1年.Size = New System.Drawing.Size(700, 50)
        Me.txt_目標生活_1年.Name = "txt_目標生活_1年"
        Me.Panel目標.Controls.Add(Me.txt_目標生活_1年)
        '
        'My予防支援計画_アセスメントパネル1
        '
        Me.My予防支援計画_アセスメントパネル1.Size = New System.Drawing.Size(900, 100)
        Me.My予防支援計画_アセスメントパネル1.Name = "My予防支援計画_アセスメントパネル1"
        Me.Panelメイン.Controls.Add(Me.My予防支援計画_アセスメントパネル1)
        '
        'My予防支援計画_目標パネル1
        '
        Me.My予防支援計画_目標パネル1.Size = New System.Drawing.Size(900, 100)
        Me.My予防支援計画_目標パネル1.Name = "My予防支援計画_目標パネル1"
        Me.Panelメイン.Controls.Add(Me.My予防支援計画_目標パネル1)
        '
        'My予防支援計画_ポイントパネル1
        '
        Me.My予防支援計画_ポイントパネル1.Size = New System.Drawing.Size(900, 100)
        Me.My予防支援計画_ポイントパネル1.Name = "My予防支援計画_ポイントパネル1"
        Me.Panelメイン.Controls.Add(Me.My予防支援計画_ポイントパネル1)
        '
        'Panel基本チェックリスト
        '
        Me.Panel基本チェックリスト.Size = New System.Drawing.Size(900, 351)
        Me.Panel基本チェックリスト.Name = "Panel基本チェックリスト"
        Me.Panelメイン.Controls.Add(Me.Panel基本チェックリスト)
        '
        'chk_生活管理
        '
        Me.chk_生活管理.Text = "生活管理"
        Me.chk_生活管理.Tag = "生活管理,bit"
        Me.chk_生活管理.Location = New System.Drawing.Point(10, 5)
        Me.chk_生活管理.Size = New System.Drawing.Size(200, 20)
        Me.chk_生活管理.Name = "chk_生活管理"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_生活管理)
        '
        'lbl生活管理
        '
        Me.lbl生活管理.Location = New System.Drawing.Point(220, 7)
        Me.lbl生活管理.Size = New System.Drawing.Size(80, 18)
        Me.lbl生活管理.Name = "lbl生活管理"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl生活管理)
        '
        'chk_運動不足
        '
        Me.chk_運動不足.Text = "運動不足"
        Me.chk_運動不足.Tag = "運動不足,bit"
        Me.chk_運動不足.Location = New System.Drawing.Point(10, 29)
        Me.chk_運動不足.Size = New System.Drawing.Size(200, 20)
        Me.chk_運動不足.Name = "chk_運動不足"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_運動不足)
        '
        'lbl運動不足
        '
        Me.lbl運動不足.Location = New System.Drawing.Point(220, 31)
        Me.lbl運動不足.Size = New System.Drawing.Size(80, 18)
        Me.lbl運動不足.Name = "lbl運動不足"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl運動不足)
        '
        'chk_栄養改善
        '
        Me.chk_栄養改善.Text = "栄養改善"
        Me.chk_栄養改善.Tag = "栄養改善,bit"
        Me.chk_栄養改善.Location = New System.Drawing.Point(10, 53)
        Me.chk_栄養改善.Size = New System.Drawing.Size(200, 20)
        Me.chk_栄養改善.Name = "chk_栄養改善"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_栄養改善)
        '
        'lbl栄養不足
        '
        Me.lbl栄養不足.Location = New System.Drawing.Point(220, 55)
        Me.lbl栄養不足.Size = New System.Drawing.Size(80, 18)
        Me.lbl栄養不足.Name = "lbl栄養不足"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl栄養不足)
        '
        'chk_口腔内ケア
        '
        Me.chk_口腔内ケア.Text = "口腔内ケア"
        Me.chk_口腔内ケア.Tag = "口腔内ケア,bit"
        Me.chk_口腔内ケア.Location = New System.Drawing.Point(10, 77)
        Me.chk_口腔内ケア.Size = New System.Drawing.Size(200, 20)
        Me.chk_口腔内ケア.Name = "chk_口腔内ケア"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_口腔内ケア)
        '
        'lbl口腔内ケア
        '
        Me.lbl口腔内ケア.Location = New System.Drawing.Point(220, 79)
        Me.lbl口腔内ケア.Size = New System.Drawing.Size(80, 18)
        Me.lbl口腔内ケア.Name = "lbl口腔内ケア"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl口腔内ケア)
        '
        'chk_閉じこもり予防
        '
        Me.chk_閉じこもり予防.Text = "閉じこもり予防"
        Me.chk_閉じこもり予防.Tag = "閉じこもり予防,bit"
        Me.chk_閉じこもり予防.Location = New System.Drawing.Point(10, 101)
        Me.chk_閉じこもり予防.Size = New System.Drawing.Size(200, 20)
        Me.chk_閉じこもり予防.Name = "chk_閉じこもり予防"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_閉じこもり予防)
        '
        'lbl閉じこもり予防
        '
        Me.lbl閉じこもり予防.Location = New System.Drawing.Point(220, 103)
        Me.lbl閉じこもり予防.Size = New System.Drawing.Size(80, 18)
        Me.lbl閉じこもり予防.Name = "lbl閉じこもり予防"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl閉じこもり予防)
        '
        'chk_物忘れ予防
        '
        Me.chk_物忘れ予防.Text = "物忘れ予防"
        Me.chk_物忘れ予防.Tag = "物忘れ予防,bit"
        Me.chk_物忘れ予防.Location = New System.Drawing.Point(10, 125)
        Me.chk_物忘れ予防.Size = New System.Drawing.Size(200, 20)
        Me.chk_物忘れ予防.Name = "chk_物忘れ予防"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_物忘れ予防)
        '
        'lbl物忘れ予防
        '
        Me.lbl物忘れ予防.Location = New System.Drawing.Point(220, 127)
        Me.lbl物忘れ予防.Size = New System.Drawing.Size(80, 18)
        Me.lbl物忘れ予防.Name = "lbl物忘れ予防"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl物忘れ予防)
        '
        'chk_うつ予防
        '
        Me.chk_うつ予防.Text = "うつ予防"
        Me.chk_うつ予防.Tag = "うつ予防,bit"
        Me.chk_うつ予防.Location = New System.Drawing.Point(10, 149)
        Me.chk_うつ予防.Size = New System.Drawing.Size(200, 20)
        Me.chk_うつ予防.Name = "chk_うつ予防"
        Me.Panel基本チェックリスト.Controls.Add(Me.chk_うつ予防)
        '
        'lblうつ予防
        '
        Me.lblうつ予防.Location = New System.Drawing.Point(220, 151)
        Me.lblうつ予防.Size = New System.Drawing.Size(80, 18)
        Me.lblうつ予防.Name = "lblうつ予防"
        Me.Panel基本チェックリスト.Controls.Add(Me.lblうつ予防)
        '
        'lbl_健康状態
        '
        Me.lbl_健康状態.Text = "健康状態について"
        Me.lbl_健康状態.Location = New System.Drawing.Point(10, 181)
        Me.lbl_健康状態.Size = New System.Drawing.Size(160, 18)
        Me.lbl_健康状態.Name = "lbl_健康状態"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl_健康状態)
        '
        'txt_健康状態
        '
        Me.txt_健康状態.Tag = "健康状態,varchar"
        Me.txt_健康状態.Multiline = True
        Me.txt_健康状態.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_健康状態.Location = New System.Drawing.Point(175, 178)
        Me.txt_健康状態.Size = New System.Drawing.Size(700, 50)
        Me.txt_健康状態.Name = "txt_健康状態"
        Me.Panel基本チェックリスト.Controls.Add(Me.txt_健康状態)
        '
        'lbl_総合的な方針
        '
        Me.lbl_総合的な方針.Text = "総合的な方針"
        Me.lbl_総合的な方針.Location = New System.Drawing.Point(10, 237)
        Me.lbl_総合的な方針.Size = New System.Drawing.Size(160, 18)
        Me.lbl_総合的な方針.Name = "lbl_総合的な方針"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl_総合的な方針)
        '
        'txt_総合的な方針
        '
        Me.txt_総合的な方針.Tag = "総合的な方針,varchar"
        Me.txt_総合的な方針.Multiline = True
        Me.txt_総合的な方針.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_総合的な方針.Location = New System.Drawing.Point(175, 234)
        Me.txt_総合的な方針.Size = New System.Drawing.Size(700, 50)
        Me.txt_総合的な方針.Name = "txt_総合的な方針"
        Me.Panel基本チェックリスト.Controls.Add(Me.txt_総合的な方針)
        '
        'lbl_包括_意見
        '
        Me.lbl_包括_意見.Text = "地域包括支援センターの意見"
        Me.lbl_包括_意見.Location = New System.Drawing.Point(10, 293)
        Me.lbl_包括_意見.Size = New System.Drawing.Size(160, 18)
        Me.lbl_包括_意見.Name = "lbl_包括_意見"
        Me.Panel基本チェックリスト.Controls.Add(Me.lbl_包括_意見)
        '
        'txt_包括_意見
        '
        Me.txt_包括_意見.Tag = "包括_意見,varchar"
        Me.txt_包括_意見.Multiline = True
        Me.txt_包括_意見.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_包括_意見.Location = New System.Drawing.Point(175, 290)
        Me.txt_包括_意見.Size = New System.Drawing.Size(700, 50)
        Me.txt_包括_意見.Name = "txt_包括_意見"
        Me.Panel基本チェックリスト.Controls.Add(Me.txt_包括_意見)
        '
        'f予防計画書_支援計画表
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(960, 680)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "f予防計画書_支援計画表"
        Me.Text = "予防計画書 支援計画表"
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
    Friend WithEvents Panelメイン As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel目標 As System.Windows.Forms.Panel
    Friend WithEvents lbl_目標生活_1日 As System.Windows.Forms.Label
    Friend WithEvents txt_目標生活_1日 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_目標生活_1年 As System.Windows.Forms.Label
    Friend WithEvents txt_目標生活_1年 As System.Windows.Forms.TextBox
    Friend WithEvents My予防支援計画_アセスメントパネル1 As FirstCareV5.My予防支援計画_アセスメントパネル
    Friend WithEvents My予防支援計画_目標パネル1 As FirstCareV5.My予防支援計画_目標パネル
    Friend WithEvents My予防支援計画_ポイントパネル1 As FirstCareV5.My予防支援計画_ポイントパネル
    Friend WithEvents Panel基本チェックリスト As System.Windows.Forms.Panel
    Friend WithEvents chk_生活管理 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl生活管理 As System.Windows.Forms.Label
    Friend WithEvents chk_運動不足 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl運動不足 As System.Windows.Forms.Label
    Friend WithEvents chk_栄養改善 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl栄養不足 As System.Windows.Forms.Label
    Friend WithEvents chk_口腔内ケア As System.Windows.Forms.CheckBox
    Friend WithEvents lbl口腔内ケア As System.Windows.Forms.Label
    Friend WithEvents chk_閉じこもり予防 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl閉じこもり予防 As System.Windows.Forms.Label
    Friend WithEvents chk_物忘れ予防 As System.Windows.Forms.CheckBox
    Friend WithEvents lbl物忘れ予防 As System.Windows.Forms.Label
    Friend WithEvents chk_うつ予防 As System.Windows.Forms.CheckBox
    Friend WithEvents lblうつ予防 As System.Windows.Forms.Label
    Friend WithEvents lbl_健康状態 As System.Windows.Forms.Label
    Friend WithEvents txt_健康状態 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_総合的な方針 As System.Windows.Forms.Label
    Friend WithEvents txt_総合的な方針 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_包括_意見 As System.Windows.Forms.Label
    Friend WithEvents txt_包括_意見 As System.Windows.Forms.TextBox
End Class
