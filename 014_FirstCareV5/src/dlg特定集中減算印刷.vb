' Written from its caller (c実績管理_一覧: InitControls, ShowDialog; on OK the Shared choices of c印刷_特定集中減算一覧表 go to PropIni and the list is worked out) and its sibling dlg実績集計印刷.

''' <summary>
''' Options of the 特定事業所集中減算 list: the judgement period (前期 March-August, 後期 September-February),
''' whether users under application (申請中) count, whether the per-office detail is printed, and CSV output
''' instead of a preview. OK puts them into the Shared settings of c印刷_特定集中減算一覧表.
''' </summary>
Public Class dlg特定集中減算印刷
    Inherits System.Windows.Forms.Form

    Friend WithEvents lbl判定期間 As System.Windows.Forms.Label
    Friend WithEvents cmb判定期間 As System.Windows.Forms.ComboBox
    Friend WithEvents chk申請中も対象 As System.Windows.Forms.CheckBox
    Friend WithEvents chk詳細を印刷する As System.Windows.Forms.CheckBox
    Friend WithEvents chkCSV出力 As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl判定期間 = New System.Windows.Forms.Label
        Me.cmb判定期間 = New System.Windows.Forms.ComboBox
        Me.chk申請中も対象 = New System.Windows.Forms.CheckBox
        Me.chk詳細を印刷する = New System.Windows.Forms.CheckBox
        Me.chkCSV出力 = New System.Windows.Forms.CheckBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbl判定期間.Text = "判定期間" : Me.lbl判定期間.AutoSize = True : Me.lbl判定期間.Location = New System.Drawing.Point(12, 15)
        Me.cmb判定期間.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb判定期間.Location = New System.Drawing.Point(80, 12) : Me.cmb判定期間.Size = New System.Drawing.Size(240, 20)
        Me.chk申請中も対象.Text = "要介護認定の申請中の利用者も対象にする" : Me.chk申請中も対象.AutoSize = True : Me.chk申請中も対象.Location = New System.Drawing.Point(14, 44)
        Me.chk詳細を印刷する.Text = "事業所ごとの詳細を印刷する" : Me.chk詳細を印刷する.AutoSize = True : Me.chk詳細を印刷する.Location = New System.Drawing.Point(14, 68)
        Me.chkCSV出力.Text = "CSVファイルに出力する" : Me.chkCSV出力.AutoSize = True : Me.chkCSV出力.Location = New System.Drawing.Point(14, 92)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(164, 122) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(245, 122) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(334, 156)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl判定期間, Me.cmb判定期間, Me.chk申請中も対象, Me.chk詳細を印刷する, Me.chkCSV出力, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg特定集中減算印刷"
        Me.Text = "特定事業所集中減算一覧表"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    ''' <summary>Lists the judgement periods (the current one first, back two years) and shows the last choices.</summary>
    Public Sub InitControls()
        cmb判定期間.Items.Clear()
        Dim d As Date = c印刷_特定集中減算一覧表.Get判定期間開始(Today)
        For i As Integer = 0 To 4
            Dim e As Date = d.AddMonths(6).AddDays(-1)
            Dim name As String = fc.d日付関係.和暦YM(d) & "～" & fc.d日付関係.和暦YM(e) & If(d.Month = 3, "（前期）", "（後期）")
            cmb判定期間.Items.Add(New cComboData(name, fc.d日付関係.西暦YMD(d)))
            d = d.AddMonths(-6)
        Next
        cmb判定期間.SelectedIndex = 0
        chk申請中も対象.Checked = PropIni.Is特定集中減算_申請中を含む
        chk詳細を印刷する.Checked = PropIni_.Is特定集中減算_詳細印刷
        chkCSV出力.Checked = False
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Dim cd As cComboData = TryCast(cmb判定期間.SelectedItem, cComboData)
        If cd Is Nothing Then MsgBox("判定期間を選んでください。", MsgBoxStyle.Exclamation) : Return
        c印刷_特定集中減算一覧表.CSVファイル名 = ""
        If chkCSV出力.Checked Then
            Using sd As New System.Windows.Forms.SaveFileDialog
                sd.Filter = "CSVファイル|*.csv"
                sd.FileName = "特定事業所集中減算.csv"
                If sd.ShowDialog(Me) <> DialogResult.OK Then Return
                c印刷_特定集中減算一覧表.CSVファイル名 = sd.FileName
            End Using
        End If
        c印刷_特定集中減算一覧表.判定期間開始 = DateJp.CDate(cd.内部キー)
        c印刷_特定集中減算一覧表.Is申請中も対象 = chk申請中も対象.Checked
        c印刷_特定集中減算一覧表.Is詳細を印刷する = chk詳細を印刷する.Checked
        c印刷_特定集中減算一覧表.IsCsv = chkCSV出力.Checked
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
