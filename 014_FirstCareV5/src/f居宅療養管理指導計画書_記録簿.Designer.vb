<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class f居宅療養管理指導計画書_記録簿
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
        Me.btn保存 = New System.Windows.Forms.Button()
        Me.btn削除 = New System.Windows.Forms.Button()
        Me.btn印刷 = New System.Windows.Forms.Button()
        Me.My利用者パネル1 = New FirstCareV5.My利用者パネル()
        Me.cmb計画作成日 = New System.Windows.Forms.ComboBox()
        Me.My居宅療養管理指導_計画書PageButton1 = New FirstCareV5.My居宅療養管理指導_計画書PageButton()
        Me.btn病歴取得 = New System.Windows.Forms.Button()
        Me.tb1 = New FirstCareV5.TransTextbox()
        Me.tb2 = New FirstCareV5.TransTextbox()
        Me.tb3 = New FirstCareV5.TransTextbox()
        Me.tb5 = New FirstCareV5.TransTextbox()
        Me.tb6 = New FirstCareV5.TransTextbox()
        Me.tb7 = New FirstCareV5.TransTextbox()
        Me.tb8 = New FirstCareV5.TransTextbox()
        Me.tb9 = New FirstCareV5.TransTextbox()
        Me.tb10 = New FirstCareV5.TransTextbox()
        Me.gb1 = New System.Windows.Forms.GroupBox()
        Me.gb2 = New System.Windows.Forms.GroupBox()
        Me.gb3 = New System.Windows.Forms.GroupBox()
        Me.gb4 = New System.Windows.Forms.GroupBox()
        Me.gb5 = New System.Windows.Forms.GroupBox()
        Me.gb6 = New System.Windows.Forms.GroupBox()
        Me.gb7 = New System.Windows.Forms.GroupBox()
        Me.gb8 = New System.Windows.Forms.GroupBox()
        Me.gb9 = New System.Windows.Forms.GroupBox()
        Me.gb10 = New System.Windows.Forms.GroupBox()
        Me.rb服薬_良好 = New System.Windows.Forms.RadioButton()
        Me.rb服薬_不安 = New System.Windows.Forms.RadioButton()
        Me.hist服薬_管理者 = New FirstCareV5.MyHistoryCombo()
        Me.rb保管_良好 = New System.Windows.Forms.RadioButton()
        Me.rb保管_不安 = New System.Windows.Forms.RadioButton()
        Me.hist保管_管理者 = New FirstCareV5.MyHistoryCombo()
        Me.pnlRadio_服薬 = New System.Windows.Forms.Panel()
        Me.pnlRadio_保管 = New System.Windows.Forms.Panel()
        Me.gb1.SuspendLayout()
        Me.gb2.SuspendLayout()
        Me.gb3.SuspendLayout()
        Me.gb4.SuspendLayout()
        Me.gb5.SuspendLayout()
        Me.gb6.SuspendLayout()
        Me.gb7.SuspendLayout()
        Me.gb8.SuspendLayout()
        Me.gb9.SuspendLayout()
        Me.gb10.SuspendLayout()
        Me.pnlRadio_服薬.SuspendLayout()
        Me.pnlRadio_保管.SuspendLayout()
        Me.SuspendLayout()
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
        'btn削除
        '
        Me.btn削除.Location = New System.Drawing.Point(815, 65)
        Me.btn削除.Name = "btn削除"
        Me.btn削除.Size = New System.Drawing.Size(60, 24)
        Me.btn削除.Tag = "削除"
        Me.btn削除.Text = "削除"
        Me.btn削除.UseVisualStyleBackColor = True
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
        'cmb計画作成日
        '
        Me.cmb計画作成日.Location = New System.Drawing.Point(625, 40)
        Me.cmb計画作成日.Name = "cmb計画作成日"
        Me.cmb計画作成日.Size = New System.Drawing.Size(180, 20)
        '
        'My居宅療養管理指導_計画書PageButton1
        '
        Me.My居宅療養管理指導_計画書PageButton1.Location = New System.Drawing.Point(10, 108)
        Me.My居宅療養管理指導_計画書PageButton1.Name = "My居宅療養管理指導_計画書PageButton1"
        Me.My居宅療養管理指導_計画書PageButton1.Size = New System.Drawing.Size(940, 42)
        '
        'btn病歴取得
        '
        Me.btn病歴取得.Location = New System.Drawing.Point(520, 66)
        Me.btn病歴取得.Name = "btn病歴取得"
        Me.btn病歴取得.Size = New System.Drawing.Size(120, 24)
        Me.btn病歴取得.Text = "病歴取得"
        Me.btn病歴取得.UseVisualStyleBackColor = True
        '
        'tb1
        '
        Me.tb1.Location = New System.Drawing.Point(10, 20)
        Me.tb1.Name = "tb1"
        Me.tb1.Size = New System.Drawing.Size(560, 60)
        Me.tb1.行数 = 5
        Me.tb1.Tag = "傷病名,varchar"
        '
        'tb2
        '
        Me.tb2.Location = New System.Drawing.Point(10, 20)
        Me.tb2.Name = "tb2"
        Me.tb2.Size = New System.Drawing.Size(560, 60)
        Me.tb2.行数 = 5
        Me.tb2.Tag = "処方内容,varchar"
        '
        'tb3
        '
        Me.tb3.Location = New System.Drawing.Point(10, 20)
        Me.tb3.Name = "tb3"
        Me.tb3.Size = New System.Drawing.Size(560, 60)
        Me.tb3.行数 = 5
        Me.tb3.Tag = "体質_副作用歴,varchar"
        '
        'tb5
        '
        Me.tb5.Location = New System.Drawing.Point(10, 20)
        Me.tb5.Name = "tb5"
        Me.tb5.Size = New System.Drawing.Size(560, 60)
        Me.tb5.行数 = 5
        Me.tb5.Tag = "併用薬,varchar"
        '
        'tb6
        '
        Me.tb6.Location = New System.Drawing.Point(10, 20)
        Me.tb6.Name = "tb6"
        Me.tb6.Size = New System.Drawing.Size(560, 60)
        Me.tb6.行数 = 5
        Me.tb6.Tag = "相談事項,varchar"
        '
        'tb7
        '
        Me.tb7.Location = New System.Drawing.Point(10, 20)
        Me.tb7.Name = "tb7"
        Me.tb7.Size = New System.Drawing.Size(560, 60)
        Me.tb7.行数 = 5
        Me.tb7.Tag = "既往歴及び家族歴,varchar"
        '
        'tb8
        '
        Me.tb8.Location = New System.Drawing.Point(10, 20)
        Me.tb8.Name = "tb8"
        Me.tb8.Size = New System.Drawing.Size(560, 60)
        Me.tb8.行数 = 5
        Me.tb8.Tag = "指導上の注意,varchar"
        '
        'tb9
        '
        Me.tb9.Location = New System.Drawing.Point(10, 20)
        Me.tb9.Name = "tb9"
        Me.tb9.Size = New System.Drawing.Size(560, 60)
        Me.tb9.行数 = 5
        Me.tb9.Tag = "調剤上の注意,varchar"
        '
        'tb10
        '
        Me.tb10.Location = New System.Drawing.Point(10, 20)
        Me.tb10.Name = "tb10"
        Me.tb10.Size = New System.Drawing.Size(560, 60)
        Me.tb10.行数 = 5
        Me.tb10.Tag = "その他,varchar"
        '
        'gb1
        '
        Me.gb1.Controls.Add(Me.tb1)
        Me.gb1.Location = New System.Drawing.Point(12, 162)
        Me.gb1.Name = "gb1"
        Me.gb1.Size = New System.Drawing.Size(960, 94)
        Me.gb1.Text = "傷病名"
        '
        'gb2
        '
        Me.gb2.Controls.Add(Me.tb2)
        Me.gb2.Location = New System.Drawing.Point(12, 262)
        Me.gb2.Name = "gb2"
        Me.gb2.Size = New System.Drawing.Size(960, 94)
        Me.gb2.Text = "処方内容"
        '
        'gb3
        '
        Me.gb3.Controls.Add(Me.tb3)
        Me.gb3.Location = New System.Drawing.Point(12, 362)
        Me.gb3.Name = "gb3"
        Me.gb3.Size = New System.Drawing.Size(960, 94)
        Me.gb3.Text = "体質・副作用歴"
        '
        'gb4
        '
        Me.gb4.Controls.Add(Me.hist服薬_管理者)
        Me.gb4.Controls.Add(Me.hist保管_管理者)
        Me.gb4.Controls.Add(Me.pnlRadio_服薬)
        Me.gb4.Controls.Add(Me.pnlRadio_保管)
        Me.gb4.Location = New System.Drawing.Point(12, 462)
        Me.gb4.Name = "gb4"
        Me.gb4.Size = New System.Drawing.Size(960, 118)
        Me.gb4.Text = "服薬状況・保管状況"
        '
        'gb5
        '
        Me.gb5.Controls.Add(Me.tb5)
        Me.gb5.Location = New System.Drawing.Point(12, 586)
        Me.gb5.Name = "gb5"
        Me.gb5.Size = New System.Drawing.Size(960, 94)
        Me.gb5.Text = "併用薬"
        '
        'gb6
        '
        Me.gb6.Controls.Add(Me.tb6)
        Me.gb6.Location = New System.Drawing.Point(12, 686)
        Me.gb6.Name = "gb6"
        Me.gb6.Size = New System.Drawing.Size(960, 94)
        Me.gb6.Text = "相談事項"
        '
        'gb7
        '
        Me.gb7.Controls.Add(Me.tb7)
        Me.gb7.Location = New System.Drawing.Point(12, 786)
        Me.gb7.Name = "gb7"
        Me.gb7.Size = New System.Drawing.Size(960, 94)
        Me.gb7.Text = "既往歴及び家族歴"
        '
        'gb8
        '
        Me.gb8.Controls.Add(Me.tb8)
        Me.gb8.Location = New System.Drawing.Point(12, 886)
        Me.gb8.Name = "gb8"
        Me.gb8.Size = New System.Drawing.Size(960, 94)
        Me.gb8.Text = "指導上の注意"
        '
        'gb9
        '
        Me.gb9.Controls.Add(Me.tb9)
        Me.gb9.Location = New System.Drawing.Point(12, 986)
        Me.gb9.Name = "gb9"
        Me.gb9.Size = New System.Drawing.Size(960, 94)
        Me.gb9.Text = "調剤上の注意"
        '
        'gb10
        '
        Me.gb10.Controls.Add(Me.tb10)
        Me.gb10.Location = New System.Drawing.Point(12, 1086)
        Me.gb10.Name = "gb10"
        Me.gb10.Size = New System.Drawing.Size(960, 94)
        Me.gb10.Text = "その他"
        '
        'rb服薬_良好
        '
        Me.rb服薬_良好.Location = New System.Drawing.Point(4, 2)
        Me.rb服薬_良好.Name = "rb服薬_良好"
        Me.rb服薬_良好.Size = New System.Drawing.Size(110, 22)
        Me.rb服薬_良好.Text = "良好"
        Me.rb服薬_良好.UseVisualStyleBackColor = True
        Me.rb服薬_良好.Tag = "服薬状況,varchar,10,良好"
        '
        'rb服薬_不安
        '
        Me.rb服薬_不安.Location = New System.Drawing.Point(118, 2)
        Me.rb服薬_不安.Name = "rb服薬_不安"
        Me.rb服薬_不安.Size = New System.Drawing.Size(110, 22)
        Me.rb服薬_不安.Text = "不安"
        Me.rb服薬_不安.UseVisualStyleBackColor = True
        Me.rb服薬_不安.Tag = "服薬状況,varchar,10,不安"
        '
        'hist服薬_管理者
        '
        Me.hist服薬_管理者.Location = New System.Drawing.Point(10, 20)
        Me.hist服薬_管理者.Name = "hist服薬_管理者"
        Me.hist服薬_管理者.Size = New System.Drawing.Size(260, 24)
        Me.hist服薬_管理者.Tag = "服薬状況_管理者,varchar,50"
        '
        'rb保管_良好
        '
        Me.rb保管_良好.Location = New System.Drawing.Point(4, 2)
        Me.rb保管_良好.Name = "rb保管_良好"
        Me.rb保管_良好.Size = New System.Drawing.Size(110, 22)
        Me.rb保管_良好.Text = "良好"
        Me.rb保管_良好.UseVisualStyleBackColor = True
        Me.rb保管_良好.Tag = "保管状況,varchar,10,良好"
        '
        'rb保管_不安
        '
        Me.rb保管_不安.Location = New System.Drawing.Point(118, 2)
        Me.rb保管_不安.Name = "rb保管_不安"
        Me.rb保管_不安.Size = New System.Drawing.Size(110, 22)
        Me.rb保管_不安.Text = "不安"
        Me.rb保管_不安.UseVisualStyleBackColor = True
        Me.rb保管_不安.Tag = "保管状況,varchar,10,不安"
        '
        'hist保管_管理者
        '
        Me.hist保管_管理者.Location = New System.Drawing.Point(278, 20)
        Me.hist保管_管理者.Name = "hist保管_管理者"
        Me.hist保管_管理者.Size = New System.Drawing.Size(260, 24)
        Me.hist保管_管理者.Tag = "保管状況_管理者,varchar,50"
        '
        'pnlRadio_服薬
        '
        Me.pnlRadio_服薬.Controls.Add(Me.rb服薬_良好)
        Me.pnlRadio_服薬.Controls.Add(Me.rb服薬_不安)
        Me.pnlRadio_服薬.Location = New System.Drawing.Point(10, 50)
        Me.pnlRadio_服薬.Name = "pnlRadio_服薬"
        Me.pnlRadio_服薬.Size = New System.Drawing.Size(940, 26)
        '
        'pnlRadio_保管
        '
        Me.pnlRadio_保管.Controls.Add(Me.rb保管_良好)
        Me.pnlRadio_保管.Controls.Add(Me.rb保管_不安)
        Me.pnlRadio_保管.Location = New System.Drawing.Point(10, 80)
        Me.pnlRadio_保管.Name = "pnlRadio_保管"
        Me.pnlRadio_保管.Size = New System.Drawing.Size(940, 26)
        '
        'f居宅療養管理指導計画書_記録簿
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Controls.Add(Me.My利用者パネル1)
        Me.Controls.Add(Me.btn保存)
        Me.Controls.Add(Me.btn削除)
        Me.Controls.Add(Me.btn印刷)
        Me.Controls.Add(Me.cmb計画作成日)
        Me.Controls.Add(Me.My居宅療養管理指導_計画書PageButton1)
        Me.Controls.Add(Me.btn病歴取得)
        Me.Controls.Add(Me.gb1)
        Me.Controls.Add(Me.gb2)
        Me.Controls.Add(Me.gb3)
        Me.Controls.Add(Me.gb4)
        Me.Controls.Add(Me.gb5)
        Me.Controls.Add(Me.gb6)
        Me.Controls.Add(Me.gb7)
        Me.Controls.Add(Me.gb8)
        Me.Controls.Add(Me.gb9)
        Me.Controls.Add(Me.gb10)
        Me.Name = "f居宅療養管理指導計画書_記録簿"
        Me.Text = "管理指導記録簿"
        Me.pnlRadio_保管.ResumeLayout(False)
        Me.pnlRadio_服薬.ResumeLayout(False)
        Me.gb10.ResumeLayout(False)
        Me.gb9.ResumeLayout(False)
        Me.gb8.ResumeLayout(False)
        Me.gb7.ResumeLayout(False)
        Me.gb6.ResumeLayout(False)
        Me.gb5.ResumeLayout(False)
        Me.gb4.ResumeLayout(False)
        Me.gb3.ResumeLayout(False)
        Me.gb2.ResumeLayout(False)
        Me.gb1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents My利用者パネル1 As FirstCareV5.My利用者パネル
    Friend WithEvents btn保存 As System.Windows.Forms.Button
    Friend WithEvents btn削除 As System.Windows.Forms.Button
    Friend WithEvents btn印刷 As System.Windows.Forms.Button
    Friend WithEvents cmb計画作成日 As System.Windows.Forms.ComboBox
    Friend WithEvents My居宅療養管理指導_計画書PageButton1 As FirstCareV5.My居宅療養管理指導_計画書PageButton
    Friend WithEvents btn病歴取得 As System.Windows.Forms.Button
    Friend WithEvents tb1 As FirstCareV5.TransTextbox
    Friend WithEvents tb2 As FirstCareV5.TransTextbox
    Friend WithEvents tb3 As FirstCareV5.TransTextbox
    Friend WithEvents tb5 As FirstCareV5.TransTextbox
    Friend WithEvents tb6 As FirstCareV5.TransTextbox
    Friend WithEvents tb7 As FirstCareV5.TransTextbox
    Friend WithEvents tb8 As FirstCareV5.TransTextbox
    Friend WithEvents tb9 As FirstCareV5.TransTextbox
    Friend WithEvents tb10 As FirstCareV5.TransTextbox
    Friend WithEvents gb1 As System.Windows.Forms.GroupBox
    Friend WithEvents gb2 As System.Windows.Forms.GroupBox
    Friend WithEvents gb3 As System.Windows.Forms.GroupBox
    Friend WithEvents gb4 As System.Windows.Forms.GroupBox
    Friend WithEvents gb5 As System.Windows.Forms.GroupBox
    Friend WithEvents gb6 As System.Windows.Forms.GroupBox
    Friend WithEvents gb7 As System.Windows.Forms.GroupBox
    Friend WithEvents gb8 As System.Windows.Forms.GroupBox
    Friend WithEvents gb9 As System.Windows.Forms.GroupBox
    Friend WithEvents gb10 As System.Windows.Forms.GroupBox
    Friend WithEvents rb服薬_良好 As System.Windows.Forms.RadioButton
    Friend WithEvents rb服薬_不安 As System.Windows.Forms.RadioButton
    Friend WithEvents hist服薬_管理者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents rb保管_良好 As System.Windows.Forms.RadioButton
    Friend WithEvents rb保管_不安 As System.Windows.Forms.RadioButton
    Friend WithEvents hist保管_管理者 As FirstCareV5.MyHistoryCombo
    Friend WithEvents pnlRadio_服薬 As System.Windows.Forms.Panel
    Friend WithEvents pnlRadio_保管 As System.Windows.Forms.Panel
End Class
