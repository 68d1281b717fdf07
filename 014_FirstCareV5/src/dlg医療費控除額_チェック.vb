' Written from its one caller (the user-invoice screen's 医療費控除再計算 handler: ShowDialog, then the Shared Is画面_再計算が必要 disables CSV and printing) and the year list of its sibling dlg訪問介護初回加算_チェック (initControls).

''' <summary>
''' Asks for the year whose 医療費控除 amounts are to be worked out again. OK marks the invoice screen as
''' needing a new calculation (Is画面_再計算が必要, with 対象年月 the chosen year's first month), so its
''' CSV and print buttons stay off until the charges are calculated again; Cancel changes nothing.
''' </summary>
Public Class dlg医療費控除額_チェック
    Inherits System.Windows.Forms.Form

    Public Shared Is画面_再計算が必要 As Boolean
    Public Shared 対象年月 As Date

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents lblメッセージ As System.Windows.Forms.Label
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.lblメッセージ = New System.Windows.Forms.Label
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.Label1.Text = "対象年" : Me.Label1.AutoSize = True : Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Location = New System.Drawing.Point(70, 12) : Me.ComboBox1.Size = New System.Drawing.Size(120, 20)
        Me.lblメッセージ.Text = "選択した年の医療費控除額を再計算します。" & vbCrLf & "再計算が済むまでCSV出力と印刷はできません。"
        Me.lblメッセージ.Location = New System.Drawing.Point(12, 44) : Me.lblメッセージ.Size = New System.Drawing.Size(300, 36)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(156, 88) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(237, 88) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(324, 122)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.ComboBox1, Me.lblメッセージ, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlg医療費控除額_チェック"
        Me.Text = "医療費控除額の再計算"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dlg医療費控除額_チェック_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same years as the sibling check offers, a debug setting overriding the last one.
        Dim i開始年月日 As Date = fc.d日付関係.翌月または前月(#4/1/2018#, -3)
        Dim i終了年月日 As Date = fc.d日付関係.月初(fc.d日付関係.翌月または前月(fc.d日付関係.翌年または前年(#4/1/2018#, 3), 8))
        If Not mAdo.isNullDate(PropIni.IsDebug_利用者請求書_医療費控除対象者チェック_最終対象年月) Then
            i終了年月日 = PropIni.IsDebug_利用者請求書_医療費控除対象者チェック_最終対象年月
        End If
        ComboBox1.Items.Clear()
        Dim D As Date = i開始年月日
        While D <= i終了年月日
            ComboBox1.Items.Add(New cComboData(fc.d日付関係.和暦Y(D) & "", fc.d日付関係.西暦YMD(D)))
            D = fc.d日付関係.翌月または前月(D, 12)
        End While
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim cd As cComboData = TryCast(ComboBox1.SelectedItem, cComboData)
        If cd Is Nothing Then Return
        対象年月 = DateJp.CDate(cd.内部キー)
        Is画面_再計算が必要 = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
