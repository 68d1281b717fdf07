''' <summary>
''' Declares a public class with no members, so it defines no behavior of its own.
''' </summary>
Public Class f実績管理_事業者_折れ線グラフ

End Class
