' Written from its caller (c日常業務_デイスケジュール: sets 開始日/終了日 to the day shown, prints the span chosen after OK).

''' <summary>Asks the span of days the day schedule prints (開始日 to 終了日).</summary>
Public Class dディスケジュール印刷

    Public 開始日 As Date
    Public 終了日 As Date

    Private Sub dディスケジュール印刷_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtp開始日.Value = If(FCLib.mAdo.isNullDate(開始日), Date.Today, 開始日)
        dtp終了日.Value = If(FCLib.mAdo.isNullDate(終了日), dtp開始日.Value, 終了日)
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If dtp終了日.Value.Date < dtp開始日.Value.Date Then
            MsgBox("終了日は開始日より後にしてください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        開始日 = dtp開始日.Value.Date
        終了日 = dtp終了日.Value.Date
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
