''' <summary>
''' Print dialog of the H27 provider plan: which form is printed (the free title only for その他),
''' the consent and delivery boxes with their texts, the delivery date, manager and explainer, and
''' the office name printed. The printing class fills and reads the controls.
''' </summary>
Public Class Dlg提供サービス計画書_印刷_H27通所介護

    Private Sub rb帳票種類_その他_CheckedChanged(sender As Object, e As EventArgs) Handles rb帳票種類_その他.CheckedChanged
        txtその他タイトル.Enabled = rb帳票種類_その他.Checked
    End Sub
End Class
