''' <summary>
''' The coded values the program stores for its 加算/減算 settings: "番号.名称" strings (the number first, as the
''' lists and print code read them with Mid(値, 1, 1)). Only the values and two-way converters its callers name so far.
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

    ''' <summary>A two-way value is あり when its number is 2 (as the lists print it); なし is 1 or empty.</summary>
    Public Shared Function Isあり(ByVal value As String) As Boolean
        Return Mid(value, 1, 1) = "2"
    End Function
    Public Shared Function Isなし(ByVal value As String) As Boolean
        Return "" = value OrElse Mid(value, 1, 1) = "1"
    End Function
    Public Shared Function Is該当(ByVal value As String) As Boolean
        Return Mid(value, 1, 1) = "2"
    End Function

    Public Shared Function To_1なし_or_2あり(ByVal isあり As Boolean) As String
        Return If(isあり, _2あり, _1なし)
    End Function
    Public Shared Function To_1非該当_or_2該当(ByVal is該当 As Boolean) As String
        Return If(is該当, _2該当, _1非該当)
    End Function

    Public Shared Function FromCheckBox_あり(ByVal chk As CheckBox) As String
        Return To_1なし_or_2あり(chk.Checked)
    End Function
    Public Shared Function FromCheckBox_該当(ByVal chk As CheckBox) As String
        Return To_1非該当_or_2該当(chk.Checked)
    End Function
    Public Shared Sub ToCheckBox_あり(ByVal chk As CheckBox, ByVal value As String)
        chk.Checked = Isあり(value)
    End Sub
End Class
