''' <summary>
''' Declares a public class; this declaration adds no fields, methods or behaviour.
''' </summary>
Public Class f実績管理_事業者_利用者別_一覧

End Class
