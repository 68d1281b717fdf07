<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f居宅療養管理指導計画書_診療情報提供書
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
        Me.lblDate作成年月日 = New System.Windows.Forms.Label()
        Me.lblDate有効期間開始 = New System.Windows.Forms.Label()
        Me.lblDate有効期間終了 = New System.Windows.Forms.Label()
        Me.lbltb傷病名 = New System.Windows.Forms.Label()
        Me.lbltb既往歴及び家族歴 = New System.Windows.Forms.Label()
        Me.lbltb治療経過 = New System.Windows.Forms.Label()
        Me.lbltb検査結果 = New System.Windows.Forms.Label()
        Me.lbltb処方 = New System.Windows.Forms.Label()
        Me.lbltb特記事項 = New System.Windows.Forms.Label()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My居宅療養管理指導_計画書PageButton1 = New FirstCareV5.My居宅療養管理指導_計画書PageButton()
        Me.Date作成年月日 = New FirstCareV5.MyDate()
        Me.Date有効期間開始 = New FirstCareV5.MyDate()
        Me.Date有効期間終了 = New FirstCareV5.MyDate()
        Me.tb傷病名 = New System.Windows.Forms.TextBox()
        Me.tb既往歴及び家族歴 = New System.Windows.Forms.TextBox()
        Me.tb治療経過 = New System.Windows.Forms.TextBox()
        Me.tb検査結果 = New System.Windows.Forms.TextBox()
        Me.tb処方 = New System.Windows.Forms.TextBox()
        Me.tb特記事項 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.My利用者パネル1.Location = New System.Drawing.Point(18, 45)
        Me.My利用者パネル1.Name = "My利用者パネル1"
        Me.My利用者パネル1.Size = New System.Drawing.Size(360, 24)
        Me.cmb計画作成日.Location = New System.Drawing.Point(376, 72)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(220, 24)
        Me.btn保存.Location = New System.Drawing.Point(698, 38)
        Me.btn保存.Name = "btn保存"
        Me.btn保存.Size = New System.Drawing.Size(90, 24)
        Me.btn保存.Tag = "保存"
        Me.btn保存.Text = "保存"
        Me.btn削除.Location = New System.Drawing.Point(794, 38)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(90, 24)
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn印刷.Location = New System.Drawing.Point(890, 38)
        Me.btn印刷.Name = "btn印刷"
        Me.btn印刷.Size = New System.Drawing.Size(90, 24)
        Me.btn印刷.Tag = "印刷"
        Me.btn印刷.Text = "印刷"
        Me.My居宅療養管理指導_計画書PageButton1.Location = New System.Drawing.Point(10, 98)
        Me.My居宅療養管理指導_計画書PageButton1.Name = "My居宅療養管理指導_計画書PageButton1"
        Me.My居宅療養管理指導_計画書PageButton1.Size = New System.Drawing.Size(940, 42)
        Me.lblDate作成年月日.Location = New System.Drawing.Point(10, 142)
        Me.lblDate作成年月日.Name = "lblDate作成年月日"
        Me.lblDate作成年月日.Size = New System.Drawing.Size(130, 24)
        Me.lblDate作成年月日.Text = "作成年月日"
        Me.Date作成年月日.Location = New System.Drawing.Point(145, 142)
        Me.Date作成年月日.Name = "Date作成年月日"
        Me.Date作成年月日.Size = New System.Drawing.Size(330, 24)
        Me.Date作成年月日.Tag = "作成年月日,datetime"
        Me.lblDate有効期間開始.Location = New System.Drawing.Point(490, 142)
        Me.lblDate有効期間開始.Name = "lblDate有効期間開始"
        Me.lblDate有効期間開始.Size = New System.Drawing.Size(130, 24)
        Me.lblDate有効期間開始.Text = "有効期間開始"
        Me.Date有効期間開始.Location = New System.Drawing.Point(625, 142)
        Me.Date有効期間開始.Name = "Date有効期間開始"
        Me.Date有効期間開始.Size = New System.Drawing.Size(330, 24)
        Me.Date有効期間開始.Tag = "有効期間開始,datetime"
        Me.lblDate有効期間終了.Location = New System.Drawing.Point(10, 174)
        Me.lblDate有効期間終了.Name = "lblDate有効期間終了"
        Me.lblDate有効期間終了.Size = New System.Drawing.Size(130, 24)
        Me.lblDate有効期間終了.Text = "有効期間終了"
        Me.Date有効期間終了.Location = New System.Drawing.Point(145, 174)
        Me.Date有効期間終了.Name = "Date有効期間終了"
        Me.Date有効期間終了.Size = New System.Drawing.Size(330, 24)
        Me.Date有効期間終了.Tag = "有効期間終了,datetime"
        Me.lbltb傷病名.Location = New System.Drawing.Point(490, 174)
        Me.lbltb傷病名.Name = "lbltb傷病名"
        Me.lbltb傷病名.Size = New System.Drawing.Size(130, 24)
        Me.lbltb傷病名.Text = "傷病名"
        Me.tb傷病名.Location = New System.Drawing.Point(625, 174)
        Me.tb傷病名.Name = "tb傷病名"
        Me.tb傷病名.Size = New System.Drawing.Size(330, 60)
        Me.tb傷病名.Multiline = True
        Me.tb傷病名.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb傷病名.Tag = "傷病名,varchar,3000"
        Me.lbltb既往歴及び家族歴.Location = New System.Drawing.Point(10, 242)
        Me.lbltb既往歴及び家族歴.Name = "lbltb既往歴及び家族歴"
        Me.lbltb既往歴及び家族歴.Size = New System.Drawing.Size(130, 24)
        Me.lbltb既往歴及び家族歴.Text = "既往歴及び家族歴"
        Me.tb既往歴及び家族歴.Location = New System.Drawing.Point(145, 242)
        Me.tb既往歴及び家族歴.Name = "tb既往歴及び家族歴"
        Me.tb既往歴及び家族歴.Size = New System.Drawing.Size(330, 60)
        Me.tb既往歴及び家族歴.Multiline = True
        Me.tb既往歴及び家族歴.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb既往歴及び家族歴.Tag = "既往歴及び家族歴,varchar,3000"
        Me.lbltb治療経過.Location = New System.Drawing.Point(10, 310)
        Me.lbltb治療経過.Name = "lbltb治療経過"
        Me.lbltb治療経過.Size = New System.Drawing.Size(130, 24)
        Me.lbltb治療経過.Text = "治療経過"
        Me.tb治療経過.Location = New System.Drawing.Point(145, 310)
        Me.tb治療経過.Name = "tb治療経過"
        Me.tb治療経過.Size = New System.Drawing.Size(330, 60)
        Me.tb治療経過.Multiline = True
        Me.tb治療経過.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb治療経過.Tag = "治療経過,varchar,3000"
        Me.lbltb検査結果.Location = New System.Drawing.Point(10, 378)
        Me.lbltb検査結果.Name = "lbltb検査結果"
        Me.lbltb検査結果.Size = New System.Drawing.Size(130, 24)
        Me.lbltb検査結果.Text = "検査結果"
        Me.tb検査結果.Location = New System.Drawing.Point(145, 378)
        Me.tb検査結果.Name = "tb検査結果"
        Me.tb検査結果.Size = New System.Drawing.Size(330, 60)
        Me.tb検査結果.Multiline = True
        Me.tb検査結果.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb検査結果.Tag = "検査結果,varchar,3000"
        Me.lbltb処方.Location = New System.Drawing.Point(10, 446)
        Me.lbltb処方.Name = "lbltb処方"
        Me.lbltb処方.Size = New System.Drawing.Size(130, 24)
        Me.lbltb処方.Text = "処方"
        Me.tb処方.Location = New System.Drawing.Point(145, 446)
        Me.tb処方.Name = "tb処方"
        Me.tb処方.Size = New System.Drawing.Size(330, 60)
        Me.tb処方.Multiline = True
        Me.tb処方.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb処方.Tag = "処方,varchar,3000"
        Me.lbltb特記事項.Location = New System.Drawing.Point(10, 514)
        Me.lbltb特記事項.Name = "lbltb特記事項"
        Me.lbltb特記事項.Size = New System.Drawing.Size(130, 24)
        Me.lbltb特記事項.Text = "特記事項"
        Me.tb特記事項.Location = New System.Drawing.Point(145, 514)
        Me.tb特記事項.Name = "tb特記事項"
        Me.tb特記事項.Size = New System.Drawing.Size(330, 60)
        Me.tb特記事項.Multiline = True
        Me.tb特記事項.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tb特記事項.Tag = "特記事項,varchar,3000"
        '
        'f居宅療養管理指導計画書_診療情報提供書
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(980, 600)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.lblDate作成年月日)
        Me.Controls.Add(Me.lblDate有効期間開始)
        Me.Controls.Add(Me.lblDate有効期間終了)
        Me.Controls.Add(Me.lbltb傷病名)
        Me.Controls.Add(Me.lbltb既往歴及び家族歴)
        Me.Controls.Add(Me.lbltb治療経過)
        Me.Controls.Add(Me.lbltb検査結果)
        Me.Controls.Add(Me.lbltb処方)
        Me.Controls.Add(Me.lbltb特記事項)
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.My居宅療養管理指導_計画書PageButton1)
        Me.Controls.Add(Me.Date作成年月日)
        Me.Controls.Add(Me.Date有効期間開始)
        Me.Controls.Add(Me.Date有効期間終了)
        Me.Controls.Add(Me.tb傷病名)
        Me.Controls.Add(Me.tb既往歴及び家族歴)
        Me.Controls.Add(Me.tb治療経過)
        Me.Controls.Add(Me.tb検査結果)
        Me.Controls.Add(Me.tb処方)
        Me.Controls.Add(Me.tb特記事項)
        Me.Name = "f居宅療養管理指導計画書_診療情報提供書"
        Me.Text = "診療情報提供書"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblDate作成年月日 As System.Windows.Forms.Label
    Friend WithEvents lblDate有効期間開始 As System.Windows.Forms.Label
    Friend WithEvents lblDate有効期間終了 As System.Windows.Forms.Label
    Friend WithEvents lbltb傷病名 As System.Windows.Forms.Label
    Friend WithEvents lbltb既往歴及び家族歴 As System.Windows.Forms.Label
    Friend WithEvents lbltb治療経過 As System.Windows.Forms.Label
    Friend WithEvents lbltb検査結果 As System.Windows.Forms.Label
    Friend WithEvents lbltb処方 As System.Windows.Forms.Label
    Friend WithEvents lbltb特記事項 As System.Windows.Forms.Label
    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents My居宅療養管理指導_計画書PageButton1 As FirstCareV5.My居宅療養管理指導_計画書PageButton
    Friend WithEvents Date作成年月日 As FirstCareV5.MyDate
    Friend WithEvents Date有効期間開始 As FirstCareV5.MyDate
    Friend WithEvents Date有効期間終了 As FirstCareV5.MyDate
    Friend WithEvents tb傷病名 As System.Windows.Forms.TextBox
    Friend WithEvents tb既往歴及び家族歴 As System.Windows.Forms.TextBox
    Friend WithEvents tb治療経過 As System.Windows.Forms.TextBox
    Friend WithEvents tb検査結果 As System.Windows.Forms.TextBox
    Friend WithEvents tb処方 As System.Windows.Forms.TextBox
    Friend WithEvents tb特記事項 As System.Windows.Forms.TextBox
End Class
