''' <summary>
''' Declares the public class, adding no members in this declaration.
''' </summary>
Public Class f利用者_住所地特例

End Class
