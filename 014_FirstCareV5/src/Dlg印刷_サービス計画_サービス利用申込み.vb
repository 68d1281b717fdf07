''' <summary>
''' Declares the class, with no members of its own in this declaration.
''' </summary>
Public Class Dlg印刷_サービス計画_サービス利用申込み

End Class
