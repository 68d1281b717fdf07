''' <summary>
''' The coded values the program stores for its 加算/減算 settings: "番号.名称" strings (the number first, as the
''' lists and print code read them with Mid(値, 1, 1)). Only the values its callers name so far.
''' </summary>
Public NotInheritable Class cVal
    Public Shared ReadOnly Property _1なし As String = "1.なし"
    Public Shared ReadOnly Property _2あり As String = "2.あり"
    Public Shared ReadOnly Property _1非該当 As String = "1.非該当"
    Public Shared ReadOnly Property _2該当 As String = "2.該当"
    Public Shared ReadOnly Property _2加算Ⅰ As String = "2.加算Ⅰ"
    Public Shared ReadOnly Property _2加算Ⅱ As String = "2.加算Ⅱ"
    Public Shared ReadOnly Property _1対応不可 As String = "1.対応不可"
    Public Shared ReadOnly Property _2対応可 As String = "2.対応可"
    Public Shared ReadOnly Property _1減算なし As String = "1.減算なし"
    Public Shared ReadOnly Property _2減算あり As String = "2.減算あり"
    Public Shared ReadOnly Property _1市町村独自加算なし As String = "1.市町村独自加算なし"
End Class
