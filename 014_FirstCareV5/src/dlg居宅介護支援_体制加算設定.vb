' Dialog that reports OK or Cancel through DialogResult, with OK enabled only while ComboBox23's
' selected item carries a non-empty 内部キー.
Imports FirstCareV5.FCLib

Public Class dlg居宅介護支援_体制加算設定

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ComboBox23_Click(sender As Object, e As System.EventArgs) Handles ComboBox23.SelectedIndexChanged
        Dim obj As cComboData = CType(CType(sender, ComboBox).SelectedItem, cComboData)

        ' With no selected item, the OK button keeps its current enabled state.
        If obj Is Nothing Then
            Return
        End If

        ' An empty 内部キー disables OK, so that selection cannot be confirmed.
        Me.OK_Button.Enabled = Not (obj.内部キー = "")
    End Sub


End Class
