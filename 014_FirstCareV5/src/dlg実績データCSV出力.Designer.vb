' Designer part of dlg実績データCSV出力, written from the controls cCSV_実績データ and c実績管理_一覧 use.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlg実績データCSV出力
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
        Me.lblサービス種類 = New System.Windows.Forms.Label()
        Me.cmbサービス種類選択 = New System.Windows.Forms.ComboBox()
        Me.pnl居宅予防 = New System.Windows.Forms.Panel()
        Me.chk期間指定 = New System.Windows.Forms.CheckBox()
        Me.pnl期間 = New System.Windows.Forms.Panel()
        Me.chk利用者有効性 = New System.Windows.Forms.CheckBox()
        Me.cmb利用者有効性 = New System.Windows.Forms.ComboBox()
        Me.chk要介護度 = New System.Windows.Forms.CheckBox()
        Me.cmb要介護度 = New System.Windows.Forms.ComboBox()
        Me.chk保険者名 = New System.Windows.Forms.CheckBox()
        Me.cmb保険者名 = New System.Windows.Forms.ComboBox()
        Me.chk利用者名 = New System.Windows.Forms.CheckBox()
        Me.cmb利用者名 = New System.Windows.Forms.ComboBox()
        Me.chk性別 = New System.Windows.Forms.CheckBox()
        Me.cmb性別 = New System.Windows.Forms.ComboBox()
        Me.chk事業所名 = New System.Windows.Forms.CheckBox()
        Me.cmb事業所名 = New System.Windows.Forms.ComboBox()
        Me.lblソートキー1 = New System.Windows.Forms.Label()
        Me.cmbソートキー1 = New System.Windows.Forms.ComboBox()
        Me.pnlソート1 = New System.Windows.Forms.Panel()
        Me.lblソートキー2 = New System.Windows.Forms.Label()
        Me.cmbソートキー2 = New System.Windows.Forms.ComboBox()
        Me.pnlソート2 = New System.Windows.Forms.Panel()
        Me.lblソートキー3 = New System.Windows.Forms.Label()
        Me.cmbソートキー3 = New System.Windows.Forms.ComboBox()
        Me.pnlソート3 = New System.Windows.Forms.Panel()
        Me.chk自社の実績のみ出力する = New System.Windows.Forms.CheckBox()
        Me.btn初期化 = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnキャンセル = New System.Windows.Forms.Button()
        Me.radio居宅 = New System.Windows.Forms.RadioButton()
        Me.radio予防 = New System.Windows.Forms.RadioButton()
        Me.radio総合事業 = New System.Windows.Forms.RadioButton()
        Me.radio両方 = New System.Windows.Forms.RadioButton()
        Me.radio年月指定 = New System.Windows.Forms.RadioButton()
        Me.cmb年月から = New System.Windows.Forms.ComboBox()
        Me.num月間 = New System.Windows.Forms.NumericUpDown()
        Me.lbl月間 = New System.Windows.Forms.Label()
        Me.radio期日指定 = New System.Windows.Forms.RadioButton()
        Me.date期日から = New System.Windows.Forms.DateTimePicker()
        Me.lbl期日から = New System.Windows.Forms.Label()
        Me.date期日まで = New System.Windows.Forms.DateTimePicker()
        Me.radio昇順1 = New System.Windows.Forms.RadioButton()
        Me.radio降順1 = New System.Windows.Forms.RadioButton()
        Me.radio昇順2 = New System.Windows.Forms.RadioButton()
        Me.radio降順2 = New System.Windows.Forms.RadioButton()
        Me.radio昇順3 = New System.Windows.Forms.RadioButton()
        Me.radio降順3 = New System.Windows.Forms.RadioButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        Me.lblサービス種類.Location = New System.Drawing.Point(12, 14)
        Me.lblサービス種類.Name = "lblサービス種類"
        Me.lblサービス種類.Size = New System.Drawing.Size(90, 18)
        Me.lblサービス種類.Text = "サービス種類"
        Me.cmbサービス種類選択.Location = New System.Drawing.Point(110, 12)
        Me.cmbサービス種類選択.Name = "cmbサービス種類選択"
        Me.cmbサービス種類選択.Size = New System.Drawing.Size(220, 20)
        Me.cmbサービス種類選択.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnl居宅予防.Location = New System.Drawing.Point(12, 40)
        Me.pnl居宅予防.Name = "pnl居宅予防"
        Me.pnl居宅予防.Size = New System.Drawing.Size(460, 24)
        Me.chk期間指定.Location = New System.Drawing.Point(12, 72)
        Me.chk期間指定.Name = "chk期間指定"
        Me.chk期間指定.Size = New System.Drawing.Size(90, 20)
        Me.chk期間指定.Text = "期間指定"
        Me.pnl期間.Location = New System.Drawing.Point(110, 70)
        Me.pnl期間.Name = "pnl期間"
        Me.pnl期間.Size = New System.Drawing.Size(360, 52)
        Me.chk利用者有効性.Location = New System.Drawing.Point(12, 130)
        Me.chk利用者有効性.Name = "chk利用者有効性"
        Me.chk利用者有効性.Size = New System.Drawing.Size(110, 20)
        Me.chk利用者有効性.Text = "利用者有効性"
        Me.cmb利用者有効性.Location = New System.Drawing.Point(130, 128)
        Me.cmb利用者有効性.Name = "cmb利用者有効性"
        Me.cmb利用者有効性.Size = New System.Drawing.Size(120, 20)
        Me.cmb利用者有効性.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk要介護度.Location = New System.Drawing.Point(12, 156)
        Me.chk要介護度.Name = "chk要介護度"
        Me.chk要介護度.Size = New System.Drawing.Size(110, 20)
        Me.chk要介護度.Text = "要介護度"
        Me.cmb要介護度.Location = New System.Drawing.Point(130, 154)
        Me.cmb要介護度.Name = "cmb要介護度"
        Me.cmb要介護度.Size = New System.Drawing.Size(120, 20)
        Me.cmb要介護度.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk保険者名.Location = New System.Drawing.Point(12, 182)
        Me.chk保険者名.Name = "chk保険者名"
        Me.chk保険者名.Size = New System.Drawing.Size(110, 20)
        Me.chk保険者名.Text = "保険者"
        Me.cmb保険者名.Location = New System.Drawing.Point(130, 180)
        Me.cmb保険者名.Name = "cmb保険者名"
        Me.cmb保険者名.Size = New System.Drawing.Size(300, 20)
        Me.cmb保険者名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk利用者名.Location = New System.Drawing.Point(12, 208)
        Me.chk利用者名.Name = "chk利用者名"
        Me.chk利用者名.Size = New System.Drawing.Size(110, 20)
        Me.chk利用者名.Text = "利用者"
        Me.cmb利用者名.Location = New System.Drawing.Point(130, 206)
        Me.cmb利用者名.Name = "cmb利用者名"
        Me.cmb利用者名.Size = New System.Drawing.Size(300, 20)
        Me.cmb利用者名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk性別.Location = New System.Drawing.Point(12, 234)
        Me.chk性別.Name = "chk性別"
        Me.chk性別.Size = New System.Drawing.Size(110, 20)
        Me.chk性別.Text = "性別"
        Me.cmb性別.Location = New System.Drawing.Point(130, 232)
        Me.cmb性別.Name = "cmb性別"
        Me.cmb性別.Size = New System.Drawing.Size(120, 20)
        Me.cmb性別.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.chk事業所名.Location = New System.Drawing.Point(12, 260)
        Me.chk事業所名.Name = "chk事業所名"
        Me.chk事業所名.Size = New System.Drawing.Size(110, 20)
        Me.chk事業所名.Text = "事業所"
        Me.cmb事業所名.Location = New System.Drawing.Point(130, 258)
        Me.cmb事業所名.Name = "cmb事業所名"
        Me.cmb事業所名.Size = New System.Drawing.Size(300, 20)
        Me.cmb事業所名.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lblソートキー1.Location = New System.Drawing.Point(12, 292)
        Me.lblソートキー1.Name = "lblソートキー1"
        Me.lblソートキー1.Size = New System.Drawing.Size(80, 18)
        Me.lblソートキー1.Text = "ソートキー1"
        Me.cmbソートキー1.Location = New System.Drawing.Point(100, 290)
        Me.cmbソートキー1.Name = "cmbソートキー1"
        Me.cmbソートキー1.Size = New System.Drawing.Size(180, 20)
        Me.cmbソートキー1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnlソート1.Location = New System.Drawing.Point(290, 288)
        Me.pnlソート1.Name = "pnlソート1"
        Me.pnlソート1.Size = New System.Drawing.Size(180, 24)
        Me.lblソートキー2.Location = New System.Drawing.Point(12, 318)
        Me.lblソートキー2.Name = "lblソートキー2"
        Me.lblソートキー2.Size = New System.Drawing.Size(80, 18)
        Me.lblソートキー2.Text = "ソートキー2"
        Me.cmbソートキー2.Location = New System.Drawing.Point(100, 316)
        Me.cmbソートキー2.Name = "cmbソートキー2"
        Me.cmbソートキー2.Size = New System.Drawing.Size(180, 20)
        Me.cmbソートキー2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnlソート2.Location = New System.Drawing.Point(290, 314)
        Me.pnlソート2.Name = "pnlソート2"
        Me.pnlソート2.Size = New System.Drawing.Size(180, 24)
        Me.lblソートキー3.Location = New System.Drawing.Point(12, 344)
        Me.lblソートキー3.Name = "lblソートキー3"
        Me.lblソートキー3.Size = New System.Drawing.Size(80, 18)
        Me.lblソートキー3.Text = "ソートキー3"
        Me.cmbソートキー3.Location = New System.Drawing.Point(100, 342)
        Me.cmbソートキー3.Name = "cmbソートキー3"
        Me.cmbソートキー3.Size = New System.Drawing.Size(180, 20)
        Me.cmbソートキー3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnlソート3.Location = New System.Drawing.Point(290, 340)
        Me.pnlソート3.Name = "pnlソート3"
        Me.pnlソート3.Size = New System.Drawing.Size(180, 24)
        Me.chk自社の実績のみ出力する.Location = New System.Drawing.Point(12, 372)
        Me.chk自社の実績のみ出力する.Name = "chk自社の実績のみ出力する"
        Me.chk自社の実績のみ出力する.Size = New System.Drawing.Size(220, 20)
        Me.chk自社の実績のみ出力する.Text = "自社の実績のみ出力する"
        Me.btn初期化.Location = New System.Drawing.Point(12, 404)
        Me.btn初期化.Name = "btn初期化"
        Me.btn初期化.Size = New System.Drawing.Size(90, 26)
        Me.btn初期化.Text = "条件の初期化"
        Me.btnOK.Location = New System.Drawing.Point(290, 404)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 26)
        Me.btnOK.Text = "出力"
        Me.btnキャンセル.Location = New System.Drawing.Point(384, 404)
        Me.btnキャンセル.Name = "btnキャンセル"
        Me.btnキャンセル.Size = New System.Drawing.Size(86, 26)
        Me.btnキャンセル.Text = "キャンセル"
        Me.radio居宅.Location = New System.Drawing.Point(0, 2)
        Me.radio居宅.Name = "radio居宅"
        Me.radio居宅.Size = New System.Drawing.Size(70, 20)
        Me.radio居宅.Text = "居宅"
        Me.pnl居宅予防.Controls.Add(Me.radio居宅)
        Me.radio予防.Location = New System.Drawing.Point(76, 2)
        Me.radio予防.Name = "radio予防"
        Me.radio予防.Size = New System.Drawing.Size(70, 20)
        Me.radio予防.Text = "予防"
        Me.pnl居宅予防.Controls.Add(Me.radio予防)
        Me.radio総合事業.Location = New System.Drawing.Point(152, 2)
        Me.radio総合事業.Name = "radio総合事業"
        Me.radio総合事業.Size = New System.Drawing.Size(90, 20)
        Me.radio総合事業.Text = "総合事業"
        Me.pnl居宅予防.Controls.Add(Me.radio総合事業)
        Me.radio両方.Location = New System.Drawing.Point(248, 2)
        Me.radio両方.Name = "radio両方"
        Me.radio両方.Size = New System.Drawing.Size(90, 20)
        Me.radio両方.Text = "すべて"
        Me.pnl居宅予防.Controls.Add(Me.radio両方)
        Me.radio年月指定.Location = New System.Drawing.Point(0, 2)
        Me.radio年月指定.Name = "radio年月指定"
        Me.radio年月指定.Size = New System.Drawing.Size(80, 20)
        Me.radio年月指定.Text = "年月指定"
        Me.pnl期間.Controls.Add(Me.radio年月指定)
        Me.cmb年月から.Location = New System.Drawing.Point(84, 0)
        Me.cmb年月から.Name = "cmb年月から"
        Me.cmb年月から.Size = New System.Drawing.Size(130, 20)
        Me.cmb年月から.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pnl期間.Controls.Add(Me.cmb年月から)
        Me.num月間.Location = New System.Drawing.Point(220, 0)
        Me.num月間.Name = "num月間"
        Me.num月間.Size = New System.Drawing.Size(50, 19)
        Me.num月間.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num月間.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.pnl期間.Controls.Add(Me.num月間)
        Me.lbl月間.Location = New System.Drawing.Point(274, 3)
        Me.lbl月間.Name = "lbl月間"
        Me.lbl月間.Size = New System.Drawing.Size(40, 18)
        Me.lbl月間.Text = "か月"
        Me.pnl期間.Controls.Add(Me.lbl月間)
        Me.radio期日指定.Location = New System.Drawing.Point(0, 28)
        Me.radio期日指定.Name = "radio期日指定"
        Me.radio期日指定.Size = New System.Drawing.Size(80, 20)
        Me.radio期日指定.Text = "期日指定"
        Me.pnl期間.Controls.Add(Me.radio期日指定)
        Me.date期日から.Location = New System.Drawing.Point(84, 26)
        Me.date期日から.Name = "date期日から"
        Me.date期日から.Size = New System.Drawing.Size(120, 19)
        Me.pnl期間.Controls.Add(Me.date期日から)
        Me.lbl期日から.Location = New System.Drawing.Point(208, 29)
        Me.lbl期日から.Name = "lbl期日から"
        Me.lbl期日から.Size = New System.Drawing.Size(20, 18)
        Me.lbl期日から.Text = "～"
        Me.pnl期間.Controls.Add(Me.lbl期日から)
        Me.date期日まで.Location = New System.Drawing.Point(230, 26)
        Me.date期日まで.Name = "date期日まで"
        Me.date期日まで.Size = New System.Drawing.Size(120, 19)
        Me.pnl期間.Controls.Add(Me.date期日まで)
        Me.radio昇順1.Location = New System.Drawing.Point(0, 2)
        Me.radio昇順1.Name = "radio昇順1"
        Me.radio昇順1.Size = New System.Drawing.Size(60, 20)
        Me.radio昇順1.Text = "昇順"
        Me.pnlソート1.Controls.Add(Me.radio昇順1)
        Me.radio降順1.Location = New System.Drawing.Point(66, 2)
        Me.radio降順1.Name = "radio降順1"
        Me.radio降順1.Size = New System.Drawing.Size(60, 20)
        Me.radio降順1.Text = "降順"
        Me.pnlソート1.Controls.Add(Me.radio降順1)
        Me.radio昇順2.Location = New System.Drawing.Point(0, 2)
        Me.radio昇順2.Name = "radio昇順2"
        Me.radio昇順2.Size = New System.Drawing.Size(60, 20)
        Me.radio昇順2.Text = "昇順"
        Me.pnlソート2.Controls.Add(Me.radio昇順2)
        Me.radio降順2.Location = New System.Drawing.Point(66, 2)
        Me.radio降順2.Name = "radio降順2"
        Me.radio降順2.Size = New System.Drawing.Size(60, 20)
        Me.radio降順2.Text = "降順"
        Me.pnlソート2.Controls.Add(Me.radio降順2)
        Me.radio昇順3.Location = New System.Drawing.Point(0, 2)
        Me.radio昇順3.Name = "radio昇順3"
        Me.radio昇順3.Size = New System.Drawing.Size(60, 20)
        Me.radio昇順3.Text = "昇順"
        Me.pnlソート3.Controls.Add(Me.radio昇順3)
        Me.radio降順3.Location = New System.Drawing.Point(66, 2)
        Me.radio降順3.Name = "radio降順3"
        Me.radio降順3.Size = New System.Drawing.Size(60, 20)
        Me.radio降順3.Text = "降順"
        Me.pnlソート3.Controls.Add(Me.radio降順3)
        '
        'dlg実績データCSV出力
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnキャンセル
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 442)
        Me.Controls.Add(Me.lblサービス種類)
        Me.Controls.Add(Me.cmbサービス種類選択)
        Me.Controls.Add(Me.pnl居宅予防)
        Me.Controls.Add(Me.chk期間指定)
        Me.Controls.Add(Me.pnl期間)
        Me.Controls.Add(Me.chk利用者有効性)
        Me.Controls.Add(Me.cmb利用者有効性)
        Me.Controls.Add(Me.chk要介護度)
        Me.Controls.Add(Me.cmb要介護度)
        Me.Controls.Add(Me.chk保険者名)
        Me.Controls.Add(Me.cmb保険者名)
        Me.Controls.Add(Me.chk利用者名)
        Me.Controls.Add(Me.cmb利用者名)
        Me.Controls.Add(Me.chk性別)
        Me.Controls.Add(Me.cmb性別)
        Me.Controls.Add(Me.chk事業所名)
        Me.Controls.Add(Me.cmb事業所名)
        Me.Controls.Add(Me.lblソートキー1)
        Me.Controls.Add(Me.cmbソートキー1)
        Me.Controls.Add(Me.pnlソート1)
        Me.Controls.Add(Me.lblソートキー2)
        Me.Controls.Add(Me.cmbソートキー2)
        Me.Controls.Add(Me.pnlソート2)
        Me.Controls.Add(Me.lblソートキー3)
        Me.Controls.Add(Me.cmbソートキー3)
        Me.Controls.Add(Me.pnlソート3)
        Me.Controls.Add(Me.chk自社の実績のみ出力する)
        Me.Controls.Add(Me.btn初期化)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnキャンセル)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlg実績データCSV出力"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "実績データCSV出力"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblサービス種類 As System.Windows.Forms.Label
    Friend WithEvents cmbサービス種類選択 As System.Windows.Forms.ComboBox
    Friend WithEvents pnl居宅予防 As System.Windows.Forms.Panel
    Friend WithEvents chk期間指定 As System.Windows.Forms.CheckBox
    Friend WithEvents pnl期間 As System.Windows.Forms.Panel
    Friend WithEvents chk利用者有効性 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb利用者有効性 As System.Windows.Forms.ComboBox
    Friend WithEvents chk要介護度 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb要介護度 As System.Windows.Forms.ComboBox
    Friend WithEvents chk保険者名 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb保険者名 As System.Windows.Forms.ComboBox
    Friend WithEvents chk利用者名 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb利用者名 As System.Windows.Forms.ComboBox
    Friend WithEvents chk性別 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb性別 As System.Windows.Forms.ComboBox
    Friend WithEvents chk事業所名 As System.Windows.Forms.CheckBox
    Friend WithEvents cmb事業所名 As System.Windows.Forms.ComboBox
    Friend WithEvents lblソートキー1 As System.Windows.Forms.Label
    Friend WithEvents cmbソートキー1 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlソート1 As System.Windows.Forms.Panel
    Friend WithEvents lblソートキー2 As System.Windows.Forms.Label
    Friend WithEvents cmbソートキー2 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlソート2 As System.Windows.Forms.Panel
    Friend WithEvents lblソートキー3 As System.Windows.Forms.Label
    Friend WithEvents cmbソートキー3 As System.Windows.Forms.ComboBox
    Friend WithEvents pnlソート3 As System.Windows.Forms.Panel
    Friend WithEvents chk自社の実績のみ出力する As System.Windows.Forms.CheckBox
    Friend WithEvents btn初期化 As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnキャンセル As System.Windows.Forms.Button
    Friend WithEvents radio居宅 As System.Windows.Forms.RadioButton
    Friend WithEvents radio予防 As System.Windows.Forms.RadioButton
    Friend WithEvents radio総合事業 As System.Windows.Forms.RadioButton
    Friend WithEvents radio両方 As System.Windows.Forms.RadioButton
    Friend WithEvents radio年月指定 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb年月から As System.Windows.Forms.ComboBox
    Friend WithEvents num月間 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl月間 As System.Windows.Forms.Label
    Friend WithEvents radio期日指定 As System.Windows.Forms.RadioButton
    Friend WithEvents date期日から As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl期日から As System.Windows.Forms.Label
    Friend WithEvents date期日まで As System.Windows.Forms.DateTimePicker
    Friend WithEvents radio昇順1 As System.Windows.Forms.RadioButton
    Friend WithEvents radio降順1 As System.Windows.Forms.RadioButton
    Friend WithEvents radio昇順2 As System.Windows.Forms.RadioButton
    Friend WithEvents radio降順2 As System.Windows.Forms.RadioButton
    Friend WithEvents radio昇順3 As System.Windows.Forms.RadioButton
    Friend WithEvents radio降順3 As System.Windows.Forms.RadioButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
