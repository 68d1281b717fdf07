''' <summary>
''' Declares the class with no members, fields or behavior of its own.
''' </summary>
Public Class f登録_保険者_市町村独自加算設定

End Class
