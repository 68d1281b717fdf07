' Written from its caller (the schedule screen: Yes goes on to save, anything else stops).

''' <summary>Asks whether the changes are saved (Yes / No).</summary>
Public Class d保存確認

    Private Sub btnはい_Click(sender As Object, e As EventArgs) Handles btnはい.Click
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub btnいいえ_Click(sender As Object, e As EventArgs) Handles btnいいえ.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

End Class
