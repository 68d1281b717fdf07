''' <summary>
''' Empty dialog class with no members or behaviour of its own.
''' </summary>
Public Class Dlg印刷_アセスメント_全社協ガイドライン

End Class
