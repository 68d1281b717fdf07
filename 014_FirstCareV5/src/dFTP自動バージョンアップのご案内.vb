' Written from its caller (mFTPによる自動バージョンアップ: the notice shown before the server is asked for a newer version; OK goes on, CheckBox1 keeps the check from running again).
''' <summary>
''' The notice before the automatic version-up check: OK asks the server now, Cancel does not.
''' CheckBox1 ("do not check automatically") is saved by the caller either way.
''' </summary>
Public Class dFTP自動バージョンアップのご案内

    Private Sub dFTP自動バージョンアップのご案内_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckBox1.Checked = PropIni.IsFTPによる自動バージョンアップを行わない
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
