''' <summary>
''' Declares the class with an empty body, adding no members or behavior here.
''' </summary>
Public Class Dlg印刷_サービス計画_予防サービス計画

End Class
