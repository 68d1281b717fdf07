' Designer part of dlg実績集計印刷, written from the settings c印刷_実績集計印刷 reads.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg実績集計印刷
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl集計開始年月 = New System.Windows.Forms.Label()
        Me.cmb集計開始年月 = New System.Windows.Forms.ComboBox()
        Me.lbl期間数 = New System.Windows.Forms.Label()
        Me.num期間数 = New System.Windows.Forms.NumericUpDown()
        Me.lbl期間数_月 = New System.Windows.Forms.Label()
        Me.chk印刷日付 = New System.Windows.Forms.CheckBox()
        Me.dtp印刷日付 = New System.Windows.Forms.DateTimePicker()
        Me.chk訪問介護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問入浴 = New System.Windows.Forms.CheckBox()
        Me.chk訪問看護 = New System.Windows.Forms.CheckBox()
        Me.chk訪問リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk通所リハビリ = New System.Windows.Forms.CheckBox()
        Me.chk福祉用具貸与 = New System.Windows.Forms.CheckBox()
        Me.chk居宅療養管理指導 = New System.Windows.Forms.CheckBox()
        Me.chk短期入所生活介護 = New System.Windows.Forms.CheckBox()
        Me.chk認知症対応型通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk小規模多機能 = New System.Windows.Forms.CheckBox()
        Me.chk保険外サービス = New System.Windows.Forms.CheckBox()
        Me.chk定期巡回 = New System.Windows.Forms.CheckBox()
        Me.chk複合型サービス = New System.Windows.Forms.CheckBox()
        Me.chk地域密着型通所介護 = New System.Windows.Forms.CheckBox()
        Me.chk無効検索 = New System.Windows.Forms.CheckBox()
        Me.chk保険者毎 = New System.Windows.Forms.CheckBox()
        Me.chk連続して印刷 = New System.Windows.Forms.CheckBox()
        Me.btn全選択 = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl集計開始年月.Location = New System.Drawing.Point(12, 14)
        Me.lbl集計開始年月.Name = "lbl集計開始年月"
        Me.lbl集計開始年月.Size = New System.Drawing.Size(90, 18)
        Me.lbl集計開始年月.Text = "集計開始年月"
        Me.cmb集計開始年月.Location = New System.Drawing.Point(110, 12)
        Me.cmb集計開始年月.Name = "cmb集計開始年月"
        Me.cmb集計開始年月.Size = New System.Drawing.Size(140, 20)
        Me.cmb集計開始年月.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lbl期間数.Location = New System.Drawing.Point(262, 14)
        Me.lbl期間数.Name = "lbl期間数"
        Me.lbl期間数.Size = New System.Drawing.Size(50, 18)
        Me.lbl期間数.Text = "期間"
        Me.num期間数.Location = New System.Drawing.Point(312, 12)
        Me.num期間数.Name = "num期間数"
        Me.num期間数.Size = New System.Drawing.Size(50, 19)
        Me.num期間数.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num期間数.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.lbl期間数_月.Location = New System.Drawing.Point(366, 14)
        Me.lbl期間数_月.Name = "lbl期間数_月"
        Me.lbl期間数_月.Size = New System.Drawing.Size(40, 18)
        Me.lbl期間数_月.Text = "か月"
        Me.chk印刷日付.Location = New System.Drawing.Point(12, 42)
        Me.chk印刷日付.Name = "chk印刷日付"
        Me.chk印刷日付.Size = New System.Drawing.Size(90, 20)
        Me.chk印刷日付.Text = "印刷日付"
        Me.dtp印刷日付.Location = New System.Drawing.Point(110, 40)
        Me.dtp印刷日付.Name = "dtp印刷日付"
        Me.dtp印刷日付.Size = New System.Drawing.Size(140, 19)
        Me.chk訪問介護.Location = New System.Drawing.Point(12, 72)
        Me.chk訪問介護.Name = "chk訪問介護"
        Me.chk訪問介護.Size = New System.Drawing.Size(146, 20)
        Me.chk訪問介護.Text = "訪問介護"
        Me.chk訪問入浴.Location = New System.Drawing.Point(162, 72)
        Me.chk訪問入浴.Name = "chk訪問入浴"
        Me.chk訪問入浴.Size = New System.Drawing.Size(146, 20)
        Me.chk訪問入浴.Text = "訪問入浴"
        Me.chk訪問看護.Location = New System.Drawing.Point(312, 72)
        Me.chk訪問看護.Name = "chk訪問看護"
        Me.chk訪問看護.Size = New System.Drawing.Size(146, 20)
        Me.chk訪問看護.Text = "訪問看護"
        Me.chk訪問リハビリ.Location = New System.Drawing.Point(12, 96)
        Me.chk訪問リハビリ.Name = "chk訪問リハビリ"
        Me.chk訪問リハビリ.Size = New System.Drawing.Size(146, 20)
        Me.chk訪問リハビリ.Text = "訪問リハビリ"
        Me.chk通所介護.Location = New System.Drawing.Point(162, 96)
        Me.chk通所介護.Name = "chk通所介護"
        Me.chk通所介護.Size = New System.Drawing.Size(146, 20)
        Me.chk通所介護.Text = "通所介護"
        Me.chk通所リハビリ.Location = New System.Drawing.Point(312, 96)
        Me.chk通所リハビリ.Name = "chk通所リハビリ"
        Me.chk通所リハビリ.Size = New System.Drawing.Size(146, 20)
        Me.chk通所リハビリ.Text = "通所リハビリ"
        Me.chk福祉用具貸与.Location = New System.Drawing.Point(12, 120)
        Me.chk福祉用具貸与.Name = "chk福祉用具貸与"
        Me.chk福祉用具貸与.Size = New System.Drawing.Size(146, 20)
        Me.chk福祉用具貸与.Text = "福祉用具貸与"
        Me.chk居宅療養管理指導.Location = New System.Drawing.Point(162, 120)
        Me.chk居宅療養管理指導.Name = "chk居宅療養管理指導"
        Me.chk居宅療養管理指導.Size = New System.Drawing.Size(146, 20)
        Me.chk居宅療養管理指導.Text = "居宅療養管理指導"
        Me.chk短期入所生活介護.Location = New System.Drawing.Point(312, 120)
        Me.chk短期入所生活介護.Name = "chk短期入所生活介護"
        Me.chk短期入所生活介護.Size = New System.Drawing.Size(146, 20)
        Me.chk短期入所生活介護.Text = "短期入所生活介護"
        Me.chk認知症対応型通所介護.Location = New System.Drawing.Point(12, 144)
        Me.chk認知症対応型通所介護.Name = "chk認知症対応型通所介護"
        Me.chk認知症対応型通所介護.Size = New System.Drawing.Size(146, 20)
        Me.chk認知症対応型通所介護.Text = "認知症対応型通所介護"
        Me.chk小規模多機能.Location = New System.Drawing.Point(162, 144)
        Me.chk小規模多機能.Name = "chk小規模多機能"
        Me.chk小規模多機能.Size = New System.Drawing.Size(146, 20)
        Me.chk小規模多機能.Text = "小規模多機能"
        Me.chk保険外サービス.Location = New System.Drawing.Point(312, 144)
        Me.chk保険外サービス.Name = "chk保険外サービス"
        Me.chk保険外サービス.Size = New System.Drawing.Size(146, 20)
        Me.chk保険外サービス.Text = "保険外サービス"
        Me.chk定期巡回.Location = New System.Drawing.Point(12, 168)
        Me.chk定期巡回.Name = "chk定期巡回"
        Me.chk定期巡回.Size = New System.Drawing.Size(146, 20)
        Me.chk定期巡回.Text = "定期巡回"
        Me.chk複合型サービス.Location = New System.Drawing.Point(162, 168)
        Me.chk複合型サービス.Name = "chk複合型サービス"
        Me.chk複合型サービス.Size = New System.Drawing.Size(146, 20)
        Me.chk複合型サービス.Text = "複合型サービス"
        Me.chk地域密着型通所介護.Location = New System.Drawing.Point(312, 168)
        Me.chk地域密着型通所介護.Name = "chk地域密着型通所介護"
        Me.chk地域密着型通所介護.Size = New System.Drawing.Size(146, 20)
        Me.chk地域密着型通所介護.Text = "地域密着型通所介護"
        Me.chk無効検索.Location = New System.Drawing.Point(12, 200)
        Me.chk無効検索.Name = "chk無効検索"
        Me.chk無効検索.Size = New System.Drawing.Size(200, 20)
        Me.chk無効検索.Text = "無効の利用者を集計しない"
        Me.chk保険者毎.Location = New System.Drawing.Point(220, 200)
        Me.chk保険者毎.Name = "chk保険者毎"
        Me.chk保険者毎.Size = New System.Drawing.Size(200, 20)
        Me.chk保険者毎.Text = "保険者ごとに集計"
        Me.chk連続して印刷.Location = New System.Drawing.Point(12, 224)
        Me.chk連続して印刷.Name = "chk連続して印刷"
        Me.chk連続して印刷.Size = New System.Drawing.Size(200, 20)
        Me.chk連続して印刷.Text = "月ごとに印刷する"
        Me.btn全選択.Location = New System.Drawing.Point(12, 256)
        Me.btn全選択.Name = "btn全選択"
        Me.btn全選択.Size = New System.Drawing.Size(80, 26)
        Me.btn全選択.Text = "全選択"
        Me.OK_Button.Location = New System.Drawing.Point(290, 256)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(80, 26)
        Me.OK_Button.Text = "印刷"
        Me.Cancel_Button.Location = New System.Drawing.Point(376, 256)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(80, 26)
        Me.Cancel_Button.Text = "キャンセル"
        '
        'dlg実績集計印刷
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 294)
        Me.Controls.Add(Me.lbl集計開始年月)
        Me.Controls.Add(Me.cmb集計開始年月)
        Me.Controls.Add(Me.lbl期間数)
        Me.Controls.Add(Me.num期間数)
        Me.Controls.Add(Me.lbl期間数_月)
        Me.Controls.Add(Me.chk印刷日付)
        Me.Controls.Add(Me.dtp印刷日付)
        Me.Controls.Add(Me.chk訪問介護)
        Me.Controls.Add(Me.chk訪問入浴)
        Me.Controls.Add(Me.chk訪問看護)
        Me.Controls.Add(Me.chk訪問リハビリ)
        Me.Controls.Add(Me.chk通所介護)
        Me.Controls.Add(Me.chk通所リハビリ)
        Me.Controls.Add(Me.chk福祉用具貸与)
        Me.Controls.Add(Me.chk居宅療養管理指導)
        Me.Controls.Add(Me.chk短期入所生活介護)
        Me.Controls.Add(Me.chk認知症対応型通所介護)
        Me.Controls.Add(Me.chk小規模多機能)
        Me.Controls.Add(Me.chk保険外サービス)
        Me.Controls.Add(Me.chk定期巡回)
        Me.Controls.Add(Me.chk複合型サービス)
        Me.Controls.Add(Me.chk地域密着型通所介護)
        Me.Controls.Add(Me.chk無効検索)
        Me.Controls.Add(Me.chk保険者毎)
        Me.Controls.Add(Me.chk連続して印刷)
        Me.Controls.Add(Me.btn全選択)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg実績集計印刷"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "実績集計表印刷"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl集計開始年月 As System.Windows.Forms.Label
    Friend WithEvents cmb集計開始年月 As System.Windows.Forms.ComboBox
    Friend WithEvents lbl期間数 As System.Windows.Forms.Label
    Friend WithEvents num期間数 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl期間数_月 As System.Windows.Forms.Label
    Friend WithEvents chk印刷日付 As System.Windows.Forms.CheckBox
    Friend WithEvents dtp印刷日付 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chk訪問介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問入浴 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問看護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk訪問リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk通所リハビリ As System.Windows.Forms.CheckBox
    Friend WithEvents chk福祉用具貸与 As System.Windows.Forms.CheckBox
    Friend WithEvents chk居宅療養管理指導 As System.Windows.Forms.CheckBox
    Friend WithEvents chk短期入所生活介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk認知症対応型通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk小規模多機能 As System.Windows.Forms.CheckBox
    Friend WithEvents chk保険外サービス As System.Windows.Forms.CheckBox
    Friend WithEvents chk定期巡回 As System.Windows.Forms.CheckBox
    Friend WithEvents chk複合型サービス As System.Windows.Forms.CheckBox
    Friend WithEvents chk地域密着型通所介護 As System.Windows.Forms.CheckBox
    Friend WithEvents chk無効検索 As System.Windows.Forms.CheckBox
    Friend WithEvents chk保険者毎 As System.Windows.Forms.CheckBox
    Friend WithEvents chk連続して印刷 As System.Windows.Forms.CheckBox
    Friend WithEvents btn全選択 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
