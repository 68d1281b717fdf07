''' <summary>
''' Declares a public class whose body is empty, adding no members.
''' </summary>
Public Class fケア記録_検索条件指定

End Class
