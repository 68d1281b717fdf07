''' <summary>
''' Declares a public class with no members, so it adds no behavior here.
''' </summary>
Public Class Dlg提供サービス計画書_印刷_訪問看護
End Class
