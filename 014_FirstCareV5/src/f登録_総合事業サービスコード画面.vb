''' <summary>
''' Declares a public class that defines no members, state or behavior.
''' </summary>
Public Class f登録_総合事業サービスコード画面

End Class
