''' <summary>
''' Declares the class with an empty body, adding no members or behavior here.
''' </summary>
Public Class Dlg提供サービス計画書_印刷_通所介護

End Class
