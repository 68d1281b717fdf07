' Written from its caller (c予定管理_スケジュール画面 on 確定: it sets プランの確定方法 ("1" changed only, "2" no actuals, "3" re-create) and 確定のロック, reads the radio checked and CheckBox1 after OK).

''' <summary>
''' Confirms a plan: how the actual records follow (only the changed schedules, none, or all made again
''' from the plan) and whether the confirmation is locked.
''' </summary>
Public Class dlgプランの確定

    ''' <summary>The way preselected: "1" changed schedules only, "2" confirm without actuals, "3" re-create.</summary>
    Public プランの確定方法 As String = "1"
    ''' <summary>The lock preselected.</summary>
    Public 確定のロック As Boolean

    Private Sub dlgプランの確定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Select Case プランの確定方法
            Case "2" : radio確定_実績は変更せず.Checked = True
            Case "3" : radio確定_再作成.Checked = True
            Case Else
                If radio確定_変更があるスケジュールのみ更新.Enabled Then
                    radio確定_変更があるスケジュールのみ更新.Checked = True
                Else
                    radio確定_再作成.Checked = True
                End If
        End Select
        CheckBox1.Checked = 確定のロック
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
