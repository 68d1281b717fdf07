''' <summary>
''' Dialog whose OK button returns DialogResult.OK to its caller, then closes.
''' </summary>
Public Class dlg機能訓練_記録無し実績有りチェック

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
