''' <summary>
''' Declares a public class that has no fields, methods or behavior.
''' </summary>
Public Class f予定管理_提供モード_利用者_事業者別_一覧

End Class
