<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f提供サービス計画書_訪問介護指示書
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
        Me.cmb指示書作成日 = New System.Windows.Forms.ComboBox()
        Me.btn新規 = New System.Windows.Forms.Button()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.My提供サービス計画書ページ切り替え_訪問介護1 = New FirstCareV5.My提供サービス計画書ページ切り替え_訪問介護()
        Me.Ttxt訪問に関する留意事項 = New FirstCareV5.TransTextbox()
        Me.Ttxt特記事項 = New FirstCareV5.TransTextbox()
        Me.tlpContent = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.btnサービス区分_prev = New System.Windows.Forms.Button()
        Me.btnサービス区分_next = New System.Windows.Forms.Button()
        Me.btn短期目標設定 = New System.Windows.Forms.Button()
        Me.rdoあり_装着使用機器 = New System.Windows.Forms.RadioButton()
        Me.rdoなし_装着使用機器 = New System.Windows.Forms.RadioButton()
        Me.rdoあり_褥瘡 = New System.Windows.Forms.RadioButton()
        Me.rdoなし_褥瘡 = New System.Windows.Forms.RadioButton()
        Me.chk印刷対象_特記事項 = New System.Windows.Forms.CheckBox()
        Me.txt援助目標 = New System.Windows.Forms.TextBox()
        Me.txt装着_使用機器 = New System.Windows.Forms.TextBox()
        Me.txt褥瘡 = New System.Windows.Forms.TextBox()
        Me.grp訪問に関する留意事項 = New System.Windows.Forms.GroupBox()
        Me.grp装着_使用機器等 = New System.Windows.Forms.GroupBox()
        Me.grp特記事項 = New System.Windows.Forms.GroupBox()
        Me.DateS指示書作成日 = New FirstCareV5.MyDate()
        Me.txtご本人及びご家族の希望 = New System.Windows.Forms.TextBox()
        Me.txtサービス区分 = New System.Windows.Forms.TextBox()
        Me.lblサービス区分表示 = New System.Windows.Forms.Label()
        Me.ttpGridCell = New System.Windows.Forms.ToolTip(Me.components)
        Me.tlpHeader = New System.Windows.Forms.TableLayoutPanel()
        Me.cmb作成者 = New System.Windows.Forms.ComboBox()
        Me.tabPage指示書 = New System.Windows.Forms.TabPage()
        Me.tabPage手順 = New System.Windows.Forms.TabPage()
        Me.pnlRadio_装着使用機器 = New System.Windows.Forms.Panel()
        Me.pnlRadio_褥瘡 = New System.Windows.Forms.Panel()
        Me.TabControl1.SuspendLayout()
        Me.grp訪問に関する留意事項.SuspendLayout()
        Me.grp装着_使用機器等.SuspendLayout()
        Me.grp特記事項.SuspendLayout()
        Me.tabPage指示書.SuspendLayout()
        Me.tabPage手順.SuspendLayout()
        Me.pnlRadio_装着使用機器.SuspendLayout()
        Me.pnlRadio_褥瘡.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmb指示書作成日
        '
        Me.cmb指示書作成日.Location = New System.Drawing.Point(12, 88)
        Me.cmb指示書作成日.Name = "cmb指示書作成日"
        Me.cmb指示書作成日.Size = New System.Drawing.Size(220, 24)
        '
        'btn新規
        '
        Me.btn新規.Location = New System.Drawing.Point(240, 88)
        Me.btn新規.Name = "btn新規"
        Me.btn新規.Size = New System.Drawing.Size(60, 24)
        Me.btn新規.Tag = "新規"
        Me.btn新規.Text = "新規"
        Me.btn新規.UseVisualStyleBackColor = True
        '
        'btn保存
        '
        Me.btn保存.Location = New System.Drawing.Point(306, 88)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(60, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn保存.UseVisualStyleBackColor = True
        '
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(372, 88)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
        '
        'btn印刷
        '
        Me.btn印刷.Location = New System.Drawing.Point(438, 88)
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
        Me.My利用者パネル1.Size = New System.Drawing.Size(900, 40)
        '
        'My提供サービス計画書ページ切り替え_訪問介護1
        '
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Location = New System.Drawing.Point(12, 164)
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Name = "My提供サービス計画書ページ切り替え_訪問介護1"
        Me.My提供サービス計画書ページ切り替え_訪問介護1.Size = New System.Drawing.Size(593, 24)
        '
        'Ttxt訪問に関する留意事項
        '
        Me.Ttxt訪問に関する留意事項.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt訪問に関する留意事項.Name = "Ttxt訪問に関する留意事項"
        Me.Ttxt訪問に関する留意事項.Size = New System.Drawing.Size(560, 60)
        Me.Ttxt訪問に関する留意事項.行数 = 5
        '
        'Ttxt特記事項
        '
        Me.Ttxt特記事項.Location = New System.Drawing.Point(10, 20)
        Me.Ttxt特記事項.Name = "Ttxt特記事項"
        Me.Ttxt特記事項.Size = New System.Drawing.Size(560, 60)
        Me.Ttxt特記事項.行数 = 5
        '
        'tlpContent
        '
        Me.tlpContent.Location = New System.Drawing.Point(4, 4)
        Me.tlpContent.Name = "tlpContent"
        Me.tlpContent.Size = New System.Drawing.Size(900, 200)
        Me.tlpContent.AutoScroll = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabPage指示書)
        Me.TabControl1.Controls.Add(Me.tabPage手順)
        Me.TabControl1.Location = New System.Drawing.Point(12, 194)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(960, 488)
        '
        'btnサービス区分_prev
        '
        Me.btnサービス区分_prev.Location = New System.Drawing.Point(4, 210)
        Me.btnサービス区分_prev.Name = "btnサービス区分_prev"
        Me.btnサービス区分_prev.Size = New System.Drawing.Size(120, 28)
        Me.btnサービス区分_prev.Text = "前へ"
        Me.btnサービス区分_prev.UseVisualStyleBackColor = True
        '
        'btnサービス区分_next
        '
        Me.btnサービス区分_next.Location = New System.Drawing.Point(132, 210)
        Me.btnサービス区分_next.Name = "btnサービス区分_next"
        Me.btnサービス区分_next.Size = New System.Drawing.Size(120, 28)
        Me.btnサービス区分_next.Text = "次へ"
        Me.btnサービス区分_next.UseVisualStyleBackColor = True
        '
        'btn短期目標設定
        '
        Me.btn短期目標設定.Location = New System.Drawing.Point(4, 4)
        Me.btn短期目標設定.Name = "btn短期目標設定"
        Me.btn短期目標設定.Size = New System.Drawing.Size(120, 28)
        Me.btn短期目標設定.Text = "短期目標設定"
        Me.btn短期目標設定.UseVisualStyleBackColor = True
        '
        'rdoあり_装着使用機器
        '
        Me.rdoあり_装着使用機器.Location = New System.Drawing.Point(4, 2)
        Me.rdoあり_装着使用機器.Name = "rdoあり_装着使用機器"
        Me.rdoあり_装着使用機器.Size = New System.Drawing.Size(110, 22)
        Me.rdoあり_装着使用機器.Text = "あり"
        Me.rdoあり_装着使用機器.UseVisualStyleBackColor = True
        '
        'rdoなし_装着使用機器
        '
        Me.rdoなし_装着使用機器.Location = New System.Drawing.Point(118, 2)
        Me.rdoなし_装着使用機器.Name = "rdoなし_装着使用機器"
        Me.rdoなし_装着使用機器.Size = New System.Drawing.Size(110, 22)
        Me.rdoなし_装着使用機器.Text = "なし"
        Me.rdoなし_装着使用機器.UseVisualStyleBackColor = True
        '
        'rdoあり_褥瘡
        '
        Me.rdoあり_褥瘡.Location = New System.Drawing.Point(4, 2)
        Me.rdoあり_褥瘡.Name = "rdoあり_褥瘡"
        Me.rdoあり_褥瘡.Size = New System.Drawing.Size(110, 22)
        Me.rdoあり_褥瘡.Text = "あり"
        Me.rdoあり_褥瘡.UseVisualStyleBackColor = True
        '
        'rdoなし_褥瘡
        '
        Me.rdoなし_褥瘡.Location = New System.Drawing.Point(118, 2)
        Me.rdoなし_褥瘡.Name = "rdoなし_褥瘡"
        Me.rdoなし_褥瘡.Size = New System.Drawing.Size(110, 22)
        Me.rdoなし_褥瘡.Text = "なし"
        Me.rdoなし_褥瘡.UseVisualStyleBackColor = True
        '
        'chk印刷対象_特記事項
        '
        Me.chk印刷対象_特記事項.Location = New System.Drawing.Point(578, 20)
        Me.chk印刷対象_特記事項.Name = "chk印刷対象_特記事項"
        Me.chk印刷対象_特記事項.Size = New System.Drawing.Size(160, 22)
        Me.chk印刷対象_特記事項.Text = "特記事項を印刷する"
        Me.chk印刷対象_特記事項.UseVisualStyleBackColor = True
        '
        'txt援助目標
        '
        Me.txt援助目標.Location = New System.Drawing.Point(132, 4)
        Me.txt援助目標.Name = "txt援助目標"
        Me.txt援助目標.Size = New System.Drawing.Size(260, 24)
        Me.txt援助目標.Multiline = True
        '
        'txt装着_使用機器
        '
        Me.txt装着_使用機器.Location = New System.Drawing.Point(10, 20)
        Me.txt装着_使用機器.Name = "txt装着_使用機器"
        Me.txt装着_使用機器.Size = New System.Drawing.Size(260, 24)
        '
        'txt褥瘡
        '
        Me.txt褥瘡.Location = New System.Drawing.Point(278, 20)
        Me.txt褥瘡.Name = "txt褥瘡"
        Me.txt褥瘡.Size = New System.Drawing.Size(260, 24)
        '
        'grp訪問に関する留意事項
        '
        Me.grp訪問に関する留意事項.Controls.Add(Me.Ttxt訪問に関する留意事項)
        Me.grp訪問に関する留意事項.Location = New System.Drawing.Point(4, 38)
        Me.grp訪問に関する留意事項.Name = "grp訪問に関する留意事項"
        Me.grp訪問に関する留意事項.Size = New System.Drawing.Size(940, 94)
        Me.grp訪問に関する留意事項.Text = "訪問に関する留意事項"
        '
        'grp装着_使用機器等
        '
        Me.grp装着_使用機器等.Controls.Add(Me.txt装着_使用機器)
        Me.grp装着_使用機器等.Controls.Add(Me.txt褥瘡)
        Me.grp装着_使用機器等.Controls.Add(Me.pnlRadio_装着使用機器)
        Me.grp装着_使用機器等.Controls.Add(Me.pnlRadio_褥瘡)
        Me.grp装着_使用機器等.Location = New System.Drawing.Point(4, 138)
        Me.grp装着_使用機器等.Name = "grp装着_使用機器等"
        Me.grp装着_使用機器等.Size = New System.Drawing.Size(940, 118)
        Me.grp装着_使用機器等.Text = "装着・使用機器等"
        '
        'grp特記事項
        '
        Me.grp特記事項.Controls.Add(Me.Ttxt特記事項)
        Me.grp特記事項.Controls.Add(Me.chk印刷対象_特記事項)
        Me.grp特記事項.Location = New System.Drawing.Point(4, 262)
        Me.grp特記事項.Name = "grp特記事項"
        Me.grp特記事項.Size = New System.Drawing.Size(940, 94)
        Me.grp特記事項.Text = "特記事項"
        '
        'DateS指示書作成日
        '
        Me.DateS指示書作成日.Location = New System.Drawing.Point(12, 688)
        Me.DateS指示書作成日.Name = "DateS指示書作成日"
        Me.DateS指示書作成日.Size = New System.Drawing.Size(150, 24)
        Me.DateS指示書作成日.Tag = "作成日,datetime"
        '
        'txtご本人及びご家族の希望
        '
        Me.txtご本人及びご家族の希望.Location = New System.Drawing.Point(4, 362)
        Me.txtご本人及びご家族の希望.Name = "txtご本人及びご家族の希望"
        Me.txtご本人及びご家族の希望.Size = New System.Drawing.Size(260, 24)
        Me.txtご本人及びご家族の希望.Multiline = True
        '
        'txtサービス区分
        '
        Me.txtサービス区分.Location = New System.Drawing.Point(260, 210)
        Me.txtサービス区分.Name = "txtサービス区分"
        Me.txtサービス区分.Size = New System.Drawing.Size(260, 24)
        '
        'lblサービス区分表示
        '
        Me.lblサービス区分表示.Location = New System.Drawing.Point(528, 210)
        Me.lblサービス区分表示.Name = "lblサービス区分表示"
        Me.lblサービス区分表示.Size = New System.Drawing.Size(160, 20)
        Me.lblサービス区分表示.Text = "サービス区分表示"
        '
        'ttpGridCell
        '
        '
        'tlpHeader
        '
        Me.tlpHeader.Location = New System.Drawing.Point(4, 244)
        Me.tlpHeader.Name = "tlpHeader"
        Me.tlpHeader.Size = New System.Drawing.Size(900, 200)
        '
        'cmb作成者
        '
        Me.cmb作成者.Location = New System.Drawing.Point(170, 688)
        Me.cmb作成者.Name = "cmb作成者"
        Me.cmb作成者.Size = New System.Drawing.Size(220, 24)
        Me.cmb作成者.Tag = "作成者,varchar,50"
        '
        'tabPage指示書
        '
        Me.tabPage指示書.Controls.Add(Me.btn短期目標設定)
        Me.tabPage指示書.Controls.Add(Me.txt援助目標)
        Me.tabPage指示書.Controls.Add(Me.grp訪問に関する留意事項)
        Me.tabPage指示書.Controls.Add(Me.grp装着_使用機器等)
        Me.tabPage指示書.Controls.Add(Me.grp特記事項)
        Me.tabPage指示書.Controls.Add(Me.txtご本人及びご家族の希望)
        Me.tabPage指示書.Location = New System.Drawing.Point(4, 22)
        Me.tabPage指示書.Name = "tabPage指示書"
        Me.tabPage指示書.Size = New System.Drawing.Size(940, 450)
        Me.tabPage指示書.Text = "指示書"
        '
        'tabPage手順
        '
        Me.tabPage手順.Controls.Add(Me.tlpContent)
        Me.tabPage手順.Controls.Add(Me.btnサービス区分_prev)
        Me.tabPage手順.Controls.Add(Me.btnサービス区分_next)
        Me.tabPage手順.Controls.Add(Me.txtサービス区分)
        Me.tabPage手順.Controls.Add(Me.lblサービス区分表示)
        Me.tabPage手順.Controls.Add(Me.tlpHeader)
        Me.tabPage手順.Location = New System.Drawing.Point(4, 22)
        Me.tabPage手順.Name = "tabPage手順"
        Me.tabPage手順.Size = New System.Drawing.Size(940, 450)
        Me.tabPage手順.Text = "サービス手順"
        '
        'pnlRadio_装着使用機器
        '
        Me.pnlRadio_装着使用機器.Controls.Add(Me.rdoあり_装着使用機器)
        Me.pnlRadio_装着使用機器.Controls.Add(Me.rdoなし_装着使用機器)
        Me.pnlRadio_装着使用機器.Location = New System.Drawing.Point(10, 50)
        Me.pnlRadio_装着使用機器.Name = "pnlRadio_装着使用機器"
        Me.pnlRadio_装着使用機器.Size = New System.Drawing.Size(920, 26)
        '
        'pnlRadio_褥瘡
        '
        Me.pnlRadio_褥瘡.Controls.Add(Me.rdoあり_褥瘡)
        Me.pnlRadio_褥瘡.Controls.Add(Me.rdoなし_褥瘡)
        Me.pnlRadio_褥瘡.Location = New System.Drawing.Point(10, 80)
        Me.pnlRadio_褥瘡.Name = "pnlRadio_褥瘡"
        Me.pnlRadio_褥瘡.Size = New System.Drawing.Size(920, 26)
        '
        'f提供サービス計画書_訪問介護指示書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.cmb指示書作成日)
        Me.Controls.Add(Me.btn新規)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.My提供サービス計画書ページ切り替え_訪問介護1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DateS指示書作成日)
        Me.Controls.Add(Me.cmb作成者)
        Me.Name = "f提供サービス計画書_訪問介護指示書"
        Me.Text = "訪問介護指示書"
        Me.pnlRadio_褥瘡.ResumeLayout(False)
        Me.pnlRadio_装着使用機器.ResumeLayout(False)
        Me.tabPage手順.ResumeLayout(False)
        Me.tabPage指示書.ResumeLayout(False)
        Me.grp特記事項.ResumeLayout(False)
        Me.grp装着_使用機器等.ResumeLayout(False)
        Me.grp訪問に関する留意事項.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmb指示書作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn新規 As System.Windows.Forms.Button
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents My提供サービス計画書ページ切り替え_訪問介護1 As FirstCareV5.My提供サービス計画書ページ切り替え_訪問介護
    Friend WithEvents Ttxt訪問に関する留意事項 As FirstCareV5.TransTextbox
    Friend WithEvents Ttxt特記事項 As FirstCareV5.TransTextbox
    Friend WithEvents tlpContent As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents btnサービス区分_prev As System.Windows.Forms.Button
    Friend WithEvents btnサービス区分_next As System.Windows.Forms.Button
    Friend WithEvents btn短期目標設定 As System.Windows.Forms.Button
    Friend WithEvents rdoあり_装着使用機器 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoなし_装着使用機器 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoあり_褥瘡 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoなし_褥瘡 As System.Windows.Forms.RadioButton
    Friend WithEvents chk印刷対象_特記事項 As System.Windows.Forms.CheckBox
    Friend WithEvents txt援助目標 As System.Windows.Forms.TextBox
    Friend WithEvents txt装着_使用機器 As System.Windows.Forms.TextBox
    Friend WithEvents txt褥瘡 As System.Windows.Forms.TextBox
    Friend WithEvents grp訪問に関する留意事項 As System.Windows.Forms.GroupBox
    Friend WithEvents grp装着_使用機器等 As System.Windows.Forms.GroupBox
    Friend WithEvents grp特記事項 As System.Windows.Forms.GroupBox
    Friend WithEvents DateS指示書作成日 As FirstCareV5.MyDate
    Friend WithEvents txtご本人及びご家族の希望 As System.Windows.Forms.TextBox
    Friend WithEvents txtサービス区分 As System.Windows.Forms.TextBox
    Friend WithEvents lblサービス区分表示 As System.Windows.Forms.Label
    Friend WithEvents ttpGridCell As System.Windows.Forms.ToolTip
    Friend WithEvents tlpHeader As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents cmb作成者 As System.Windows.Forms.ComboBox
    Friend WithEvents tabPage指示書 As System.Windows.Forms.TabPage
    Friend WithEvents tabPage手順 As System.Windows.Forms.TabPage
    Friend WithEvents pnlRadio_装着使用機器 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_褥瘡 As System.Windows.Forms.Panel
End Class
