' Written from its caller (c提供サービス計画書_訪問看護計画書: adding and editing a problem/solution entry of the plan).
''' <summary>
''' One problem/solution entry of a visiting-nursing plan: its date, the problem, the solution and the
''' evaluation. m_SetData fills it for editing; OK hands the values back through the controls.
''' </summary>
Public Class dlg訪問看護計画書_問題点解決策

    ''' <summary>Shows an entry to edit (texts as they are shown, not encoded).</summary>
    Public Sub m_SetData(ByVal i日付 As Date, ByVal i問題点 As String, ByVal i解決策 As String, ByVal i評価 As String)
        MyD日付_問題点解決策._My日付 = i日付
        Ttxt問題点.Text = i問題点
        Ttxt解決策.Text = i解決策
        Ttxt評価.Text = i評価
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If FCLib.mAdo.isNullDate(MyD日付_問題点解決策._My日付) Then
            MsgBox("日付を入力してください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
