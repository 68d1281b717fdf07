' d実時間数: the dialog the 訪問介護 balloon opens for the actual service minutes, written from its use in c吹き出し_月間_11_訪問介護.
''' <summary>
''' Asks for the actual service time in minutes. The caller sets the Shared 入力時間数 (the start value),
''' 最小時間 and 最大時間 before ShowDialog, and reads 入力時間数 back after OK; Cancel leaves it unchanged.
''' </summary>
Public Class d実時間数
    Public Shared 入力時間数 As Integer
    Public Shared 最小時間 As Integer
    Public Shared 最大時間 As Integer

    Private Sub d実時間数_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.num実時間数.Minimum = 最小時間
        Me.num実時間数.Maximum = Math.Max(最小時間, 最大時間)
        Me.num実時間数.Value = Math.Min(Math.Max(入力時間数, Me.num実時間数.Minimum), Me.num実時間数.Maximum)
        Me.lbl範囲.Text = String.Format("{0}～{1}分", Me.num実時間数.Minimum, Me.num実時間数.Maximum)
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        入力時間数 = CInt(Me.num実時間数.Value)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
