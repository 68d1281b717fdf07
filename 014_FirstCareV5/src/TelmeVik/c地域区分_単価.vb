' Looks up a per-unit rate for a service code and an area class. Codes are cut to two characters
' and sorted into one of three groups. Each group picks one of three tables, which is then indexed
' directly by the numeric value of the area enum. A few codes skip the tables and return fixed
' values. The unknown area gives 0. Overloads accept integer codes and area strings, and the enum
' helpers format names for display.
Imports FirstCareV5
Imports FCLib

Public Class c地域区分_単価
#Region "地域区分(en)地域区分の値として「地域区分_不明」を指定するのは極力避けるように [for debug]"
    ''' <summary>
    ''' The values run from 0 in order except 地域区分_７級地, which is fixed at 9, so 8 has no member.
    ''' f_Get地域区分_単価 uses these values as table indexes, so the order must not change.
    ''' </summary>
    Enum en地域区分
        地域区分_不明         '・地域区分変換対象サービス以外の場合に使用可能
        地域区分_１級地
        地域区分_４級地
        地域区分_５級地
        地域区分_６級地
        地域区分_その他
        地域区分_２級地
        地域区分_３級地
        地域区分_７級地 = 9
    End Enum
    ''' <summary>
    ''' Joining an enum with &amp; gives its numeric value, so 地域区分_７級地 becomes "9.７級地".
    ''' </summary>
    Public Shared Function en地域区分_番号付き文字列(ByVal i地域区分 As en地域区分) As String
        Return i地域区分 & "." & Replace(i地域区分.ToString, "地域区分_", "")
    End Function
    Public Shared Function en地域区分_番号なし文字列(ByVal i地域区分 As en地域区分) As String
        Return Replace(i地域区分.ToString, "地域区分_", "")
    End Function
    ''' <summary>
    ''' Formats the integer code as two digits, so 3 becomes "03", and hands it to the String
    ''' overload.
    ''' </summary>
    Public Shared Function f_Get地域区分_単価(ByVal iサービス種類 As Integer, ByVal i地域区分 As en地域区分) As Integer
        '地域区分を指定しなきゃいけないサービスは今のところ
        'ない。しかし、請求帳票フォーマットに指定されたサービスを出力する時の制御に
        '地域区分を使用するのであえて指定する。

        Return f_Get地域区分_単価(Format(iサービス種類, "00"), i地域区分)
    End Function
    Public Shared Function f_Get地域区分_単価(ByVal iサービス種類 As String, ByVal i地域区分 As en地域区分) As Integer
        ' Only the first two characters count, so "1111" becomes "11". Letter codes such as "A1"
        ' or "2A" are matched as strings below.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        Dim iPos As Integer = fc.ToInt(iサービス種類, False)
        ' Code 3 gives 0 for any area.
        If iPos = 3 Then Return 0

        ' Codes 17, 67, 31 and 34 return 1000 before the area is checked, so they need no area
        ' set.
        If iPos = 17 OrElse iPos = 67 OrElse iPos = 31 OrElse iPos = 34 Then
            Return 1000
        ElseIf i地域区分 = en地域区分.地域区分_不明 Then
            If fc.Is施設系 Then
                If iPos = 43 OrElse iPos = 46 Then
                    Return 0
                End If
            End If
            Return 0
        End If

        ' s_i picks one of three tables by service group. If it stays at -1, the code is not in
        ' any group.
        Dim s_i As Integer = -1
        If iPos = 11 OrElse iPos = 61 OrElse _
            iサービス種類 = "A1" OrElse _
            iサービス種類 = "A2" OrElse _
            iサービス種類 = "A3" OrElse _
            iサービス種類 = "A4" OrElse _
            iPos = 12 OrElse iPos = 62 OrElse _
            iPos = 13 OrElse iPos = 63 OrElse _
            iPos = 71 OrElse iPos = 76 OrElse _
            iPos = 43 OrElse iPos = 46 OrElse _
            iサービス種類 = "AF" Then
            s_i = 0

        ElseIf iPos = 14 OrElse iPos = 64 OrElse _
            iPos = 16 OrElse iPos = 66 OrElse iPos = 72 OrElse iPos = 74 OrElse _
            iPos = 73 OrElse iPos = 75 OrElse iPos = 77 OrElse _
            iPos = 68 OrElse iPos = 69 OrElse iPos = 79 OrElse _
            iPos = 21 OrElse iPos = 24 Then
            s_i = 1

        ElseIf iPos = 15 OrElse iPos = 65 OrElse _
            iサービス種類 = "A5" OrElse _
            iサービス種類 = "A6" OrElse _
            iサービス種類 = "A7" OrElse _
            iサービス種類 = "A8" OrElse _
            iPos = 22 OrElse iPos = 25 OrElse _
            iPos = 23 OrElse iPos = 26 OrElse _
            iサービス種類 = "2A" OrElse iサービス種類 = "2B" OrElse _
            iPos = 32 OrElse iPos = 37 OrElse iPos = 38 OrElse iPos = 39 OrElse _
            iPos = 33 OrElse iPos = 35 OrElse iPos = 27 OrElse iPos = 36 OrElse iPos = 28 OrElse _
            iPos = 51 OrElse iPos = 52 OrElse iPos = 53 OrElse iPos = 54 OrElse iPos = 78 Then
            s_i = 2

            '34 006		地域密着型老人福祉施設入所者生活介護
        ElseIf iPos = 17 OrElse iPos = 67 OrElse iPos = 31 OrElse iPos = 34 Then
            Return 1000
        End If

        ' Each table has ten entries, indexed by the enum value. For example, code "15" with
        ' 地域区分_２級地 (6) sets s_i to 2 and returns s_t海(6), which is 1072.
        If 0 <= s_i Then
            Dim s_t国内() As Integer = {70, 1140, 1084, 1070, 1042, 1000, _
                                      1112, 1105, 0, 1021}
            Dim s_t沖() As Integer = {55, 1110, 1066, 1055, 1033, 1000, _
                                      1088, 1083, 0, 1017}
            Dim s_t海() As Integer = {45, 1090, 1054, 1045, 1027, 1000, _
                                       1072, 1068, 0, 1014}

            Dim s_t()() As Integer = {s_t国内, s_t沖, s_t海}

            Return s_t(s_i)(i地域区分)
        Else
            ' Codes not in any group return 0, and the assertion passes only for code 99.
            fc._Assert(iPos = 99, "[c地域区分_単価.f_Get地域区分_単価()]不明なサービス種類 - " & iPos)
            Return 0
        End If
    End Function
    Public Shared Function f_Get地域区分_単価(ByVal iサービス種類 As Integer, ByVal i地域区分 As String) As Integer
        Return f_Get地域区分_単価(iサービス種類, f_Convert地域区分_Str2int(i地域区分))
    End Function

    ''' <summary>
    ''' The string becomes a number that is cast to the enum without a check, so "6" maps to
    ''' 地域区分_２級地.
    ''' </summary>
    Public Shared Function f_Convert地域区分_Str2int(ByVal i文字列_地域区分 As String) As en地域区分
        'マスターDBの項目名に依存してます
        Return fc.ToInt(i文字列_地域区分, False)
    End Function
#End Region
End Class
