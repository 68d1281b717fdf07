' Dialog that puts the short version number into its label text and closes with an OK result.
Imports FCLib.fc

Public Class d令和元年度10月保険外サービス金額計算表示
    Private Sub 令和元年度10月保険外サービス金額計算表示_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Replace swaps every "@" in the label's existing text for the version number.
        lblバージョン番号あり.Text = Replace(lblバージョン番号あり.Text, "@", aシステム関係.バージョン番号_簡易())
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
