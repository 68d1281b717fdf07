' Prompt dialog that returns OK when the user chooses to run the check now and Cancel when they
' defer it.
Imports FCLib

Public Class d平成31年度4月版一括請求計算表示
  Private Sub btn後で行う_Click(sender As Object, e As EventArgs) Handles btn後で行う.Click
    Me.DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub d平成31年度4月版一括請求計算表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    ' Replaces each "@" in the label's text with the string returned by バージョン番号_簡易.
    Me.lblバージョン番号あり.Text = Replace(Me.lblバージョン番号あり.Text, "@", fc.aシステム関係.バージョン番号_簡易())
  End Sub

  Private Sub btn確認を行う_Click(sender As Object, e As EventArgs) Handles btn確認を行う.Click
    Me.DialogResult = DialogResult.OK
    Me.Close()
  End Sub
End Class
