''' <summary>
''' Runs the October 2019 recalculation of the non-insurance service charges
''' (mMaintenance.executePatch_令和元年度10月保険外サービス_再計算) once shown, with its progress,
''' and closes when it has finished.
''' </summary>
Public Class d令和元年度10月保険外サービス金額再計算中
    Inherits System.Windows.Forms.Form

    Private ReadOnly lblメッセージ As New Label With {.Dock = DockStyle.Top, .Height = 48, .TextAlign = ContentAlignment.MiddleCenter, .Text = "令和元年10月からの保険外サービスの金額を再計算しています。しばらくお待ちください。"}
    Private ReadOnly pbar As New ProgressBar With {.Dock = DockStyle.Top, .Height = 24}
    Private ReadOnly lbl進捗 As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        Me.Text = "保険外サービス金額再計算中"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.ControlBox = False
        Me.ClientSize = New Size(520, 110)
        Me.Controls.Add(lbl進捗)
        Me.Controls.Add(pbar)
        Me.Controls.Add(lblメッセージ)
    End Sub

    Private Sub d令和元年度10月保険外サービス金額再計算中_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Refresh()
        Me.DialogResult = If(mMaintenance.executePatch_令和元年度10月保険外サービス_再計算(lbl進捗, pbar), DialogResult.OK, DialogResult.Abort)
        Me.Close()
    End Sub

End Class
