''' <summary>
''' Asks whether to run the batch recalculation now: the buttons set DialogResult to OK (now) or
''' Cancel (later) and close, and Load puts the short version number in place of "@" in a label.
''' </summary>
Public Class d平成30年度版一括請求計算表示

    Private Sub btn一括計算を行う_Click(sender As Object, e As EventArgs) Handles btn一括計算を行う.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn後で行う_Click(sender As Object, e As EventArgs) Handles btn後で行う.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub d平成27年度版一括請求計算表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblバージョン番号あり.Text = Replace(Me.lblバージョン番号あり.Text, "@", FCLib.fc.aシステム関係.バージョン番号_簡易())
    End Sub
End Class
