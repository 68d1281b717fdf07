' Written from its callers (the schedule screen: which community-based service a new schedule is, read from the radio checked after OK; Cancel keeps nothing).

''' <summary>Asks which community-based service (71, 72, 73, 76 or 77) a new schedule is.</summary>
Public Class dlg地域密着型サービス種類選択

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
