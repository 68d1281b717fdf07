Partial Class Dlg印刷_日常業務_レポート

End Class
