''' <summary>
''' Enums naming add-on charges and transport options; 不明 is the zero default.
''' </summary>
Public Class c利用者_プロパティ
    Public Enum enum加減算名称
        送迎加算
        初期加算
        緊急短期入所受入加算
    End Enum
    Public Enum enum送迎加算
        不明
        なし
        送迎
        迎えのみ
        送りのみ
    End Enum
End Class
