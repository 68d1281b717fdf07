' Written from its callers (c予定管理_スケジュール画面: the care level changes in the month; they set the texts of RadioButton1/2 and read which is checked after OK).

''' <summary>
''' Asks which care level a schedule of a month with a level change is registered under: the first level
''' (RadioButton1) or the level from the change day (RadioButton2). The caller sets both texts.
''' </summary>
Public Class dlg要介護度確認

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
