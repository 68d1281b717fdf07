''' <summary>
''' Declares a public class; its body defines no members, state or behavior.
''' </summary>
Public Class f登録_総合事業単価設定

End Class
