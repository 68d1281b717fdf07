''' <summary>
''' Declares a public class whose body here adds no members or behaviour.
''' </summary>
Public Class f実績管理_利用者_事業者別_一覧

End Class
