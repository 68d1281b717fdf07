' Written from its callers (the schedule screen and the アサインPro actuals: 訪問看護 under care or medical insurance) and its sibling dlg短期医療サービス種類選択_医療施設と介護医療院.

''' <summary>
''' Asks whether a 訪問看護 visit goes under the care insurance (介護) or the medical insurance (医療).
''' The choice is in selected選択サービス after an OK result.
''' </summary>
Public Class dlg訪問看護サービス選択_介護と医療

    Enum 選択サービス
        介護
        医療
    End Enum

    ''' <summary>
    ''' Defaults to 介護, the first member, so read it only after an OK result.
    ''' </summary>
    Public selected選択サービス As 選択サービス

    ''' <summary>The resident uses 定期巡回 (the care choice is then the 定期巡回 nursing); shown in the title.</summary>
    Public is定期巡回 As Boolean = False

    Private Sub dlg訪問看護サービス選択_介護と医療_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If is定期巡回 Then Me.Text = "訪問看護（定期巡回の利用者）"
    End Sub

    Private Sub btn介護__MyClick(sender As Object, e As EventArgs) Handles btn介護._MyClick
        Me.DialogResult = DialogResult.OK
        Me.selected選択サービス = 選択サービス.介護
    End Sub

    Private Sub btn医療__MyClick(sender As Object, e As EventArgs) Handles btn医療._MyClick
        Me.DialogResult = DialogResult.OK
        Me.selected選択サービス = 選択サービス.医療
    End Sub

    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
