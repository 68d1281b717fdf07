''' <summary>
''' Declares a public class whose body here contains no members or logic.
''' </summary>
Public Class Dlg印刷_日常業務_報告連絡管理

End Class
