''' <summary>
''' Declares an empty class that holds no fields, methods or state.
''' </summary>
Public Class Dlg提供サービス計画書_印刷_訪問介護指示書

End Class
