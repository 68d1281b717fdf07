''' <summary>
''' Dialog where each service button stores its choice in selected選択サービス and sets DialogResult to
''' OK, which closes the modal form; cancel sets Cancel, and selected選択サービス then keeps its default,
''' the enum's first member.
''' </summary>
Public Class dlg短期医療サービス種類選択_医療施設と介護医療院

    Enum 選択サービス
        療養型医療施設
        介護医療院
    End Enum

    Public selected選択サービス As 選択サービス

    Public is定期巡回 As Boolean = False
    Private Sub btn療養型医療施設__MyClick(sender As Object, e As EventArgs) Handles btn医療施設._MyClick
        Me.DialogResult = DialogResult.OK
        Me.selected選択サービス = 選択サービス.療養型医療施設
    End Sub

    Private Sub btn介護医療院__MyClick(sender As Object, e As EventArgs) Handles btn介護医療院._MyClick, btn介護医療院._MyClick
        Me.DialogResult = DialogResult.OK
        Me.selected選択サービス = 選択サービス.介護医療院
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
