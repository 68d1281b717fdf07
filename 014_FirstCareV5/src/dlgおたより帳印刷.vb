' Written from its caller (c日常業務_サービス提供_通所系日付別設定's おたより帳印刷 button: 対象年月日 and 表示利用者_リスト in; on OK the list holds the users to print).

''' <summary>
''' Chooses whose おたより帳 (contact notebook) of the month is printed: the day's users, all ticked first.
''' OK replaces 表示利用者_リスト with the ticked users.
''' </summary>
Public Class dlgおたより帳印刷
    Inherits System.Windows.Forms.Form

    Public 対象年月日 As Date
    Public 表示利用者_リスト As List(Of c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet)

    Friend WithEvents lbl対象年月 As System.Windows.Forms.Label
    Friend WithEvents lst利用者 As System.Windows.Forms.CheckedListBox
    Friend WithEvents btn全選択 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Private ReadOnly mItems As New List(Of c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl対象年月 = New System.Windows.Forms.Label
        Me.lst利用者 = New System.Windows.Forms.CheckedListBox
        Me.btn全選択 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lbl対象年月.AutoSize = True : Me.lbl対象年月.Location = New System.Drawing.Point(12, 12)
        Me.lst利用者.CheckOnClick = True
        Me.lst利用者.Location = New System.Drawing.Point(12, 34) : Me.lst利用者.Size = New System.Drawing.Size(300, 260)
        Me.btn全選択.Text = "全選択／解除" : Me.btn全選択.Location = New System.Drawing.Point(320, 34) : Me.btn全選択.Size = New System.Drawing.Size(100, 23)
        Me.OK_Button.Text = "印刷" : Me.OK_Button.Location = New System.Drawing.Point(264, 304) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(345, 304) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(432, 338)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl対象年月, Me.lst利用者, Me.btn全選択, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgおたより帳印刷"
        Me.Text = "おたより帳印刷"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub dlgおたより帳印刷_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl対象年月.Text = "対象年月：" & fc.d日付関係.和暦YM(対象年月日)
        mItems.Clear()
        lst利用者.Items.Clear()
        If 表示利用者_リスト Is Nothing Then Return
        For Each d In 表示利用者_リスト
            If d Is Nothing OrElse d.利用者キャッシュ Is Nothing Then Continue For
            mItems.Add(d)
            lst利用者.Items.Add(d.利用者キャッシュ.simei, True)
        Next
    End Sub

    Private Sub btn全選択_Click(sender As Object, e As EventArgs) Handles btn全選択.Click
        Dim isAll As Boolean = lst利用者.CheckedItems.Count = lst利用者.Items.Count
        For i As Integer = 0 To lst利用者.Items.Count - 1
            lst利用者.SetItemChecked(i, Not isAll)
        Next
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If lst利用者.CheckedIndices.Count = 0 Then MsgBox("利用者を選択してください。") : Return
        Dim selected As New List(Of c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet)
        For Each idx As Integer In lst利用者.CheckedIndices
            selected.Add(mItems(idx))
        Next
        表示利用者_リスト = selected
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
