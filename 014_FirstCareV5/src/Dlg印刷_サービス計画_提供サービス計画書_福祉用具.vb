''' <summary>
''' Declares the class with an empty body, adding no members or behavior.
''' </summary>
Public Class Dlg印刷_サービス計画_提供サービス計画書_福祉用具

End Class
