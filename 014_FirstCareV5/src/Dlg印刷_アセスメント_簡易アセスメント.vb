Partial Class Dlg印刷_アセスメント_簡易アセスメント

End Class
