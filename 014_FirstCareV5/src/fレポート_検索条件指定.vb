''' <summary>
''' Declares a public class whose body holds no members or behavior.
''' </summary>
Public Class fレポート_検索条件指定

End Class
