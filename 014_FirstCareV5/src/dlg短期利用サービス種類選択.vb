' Dialog whose OK and Cancel buttons each set DialogResult and then close, so the caller reads the
' choice from ShowDialog's return value; the header comments list the short-term service kinds it
' applies to.
Option Strict On
Public Class dlg短期利用サービス種類選択

    '************* 特定施設入居者生活介護（短期利用）
    '************** 27.特定施設入居者生活介護（短期利用）
    '************** 28.地域密着型特定施設（短期利用）
    '************** 68.小規模多機能居宅介護(短期利用)　29.介護予防小規模多機能居宅介護は短期利用の仕組みがない
    '************** 79.看護小規模多機能居宅介護(短期利用)
    '************** 38.グループホーム(認知症対応型共同生活介護)

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg試算の時の要介護度_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub
End Class
