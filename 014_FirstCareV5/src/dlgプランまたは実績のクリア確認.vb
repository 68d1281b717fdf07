' Written from its caller (c予定管理_スケジュール画面: clearing a month's plan or actuals; it sets the message, CheckBox1's text and tooltip, and reads CheckBox1 after OK).

''' <summary>Confirms clearing a month's schedules; CheckBox1 also removes the residence services assigned.</summary>
Public Class dlgプランまたは実績のクリア確認

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
