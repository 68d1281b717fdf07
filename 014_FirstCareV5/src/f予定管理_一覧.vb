''' <summary>
''' Declares a public class whose body here holds no fields, methods or logic.
''' </summary>
Public Class f予定管理_一覧

End Class
