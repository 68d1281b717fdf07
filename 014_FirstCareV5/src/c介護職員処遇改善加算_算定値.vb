''' <summary>
''' 処遇改善加算関連クラス
''' </summary>
Public Class c介護職員処遇改善加算_算定値
    Public Shared Function is算定(value As String, targetYearMonth As DateTime, kubun As 処遇改善加算_区分) As Boolean
        ' The 201704 cutoff picks which string set to compare against: from that month the current
        ' strings are used, and before it the strings suffixed H2903以前 are used. For example, 加算Ⅱ
        ' in 201703 matches "2.加算Ⅱ" or "2.Ⅱ", while in 201704 it matches "5.加算Ⅱ" or "5.Ⅱ".
        If FCLib.fc.d日付関係.西暦YM_Int(targetYearMonth) >= 201704 Then
            Select Case kubun
                Case 処遇改善加算_区分.加算Ⅰ
                    Return value = 処遇改善加算_算定値_Ⅰ Or value = 処遇改善加算_算定値_Ⅰ_小規模多機能or複合型
                Case 処遇改善加算_区分.加算Ⅱ
                    Return value = 処遇改善加算_算定値_Ⅱ Or value = 処遇改善加算_算定値_Ⅱ_小規模多機能or複合型
                Case 処遇改善加算_区分.加算Ⅲ
                    Return value = 処遇改善加算_算定値_Ⅲ Or value = 処遇改善加算_算定値_Ⅲ_小規模多機能or複合型
                Case 処遇改善加算_区分.加算Ⅳ
                    Return value = 処遇改善加算_算定値_Ⅳ Or value = 処遇改善加算_算定値_Ⅳ_小規模多機能or複合型
                Case 処遇改善加算_区分.加算Ⅴ
                    Return value = 処遇改善加算_算定値_Ⅴ Or value = 処遇改善加算_算定値_Ⅴ_小規模多機能or複合型
            End Select
        Else
            ' The earlier period has no 加算Ⅴ case, so asking for Ⅴ before the cutoff falls through
            ' to False.
            Select Case kubun
                Case 処遇改善加算_区分.加算Ⅰ
                    Return value = 処遇改善加算_算定値_Ⅰ_H2903以前 Or value = 処遇改善加算_算定値_Ⅰ_小規模多機能or複合型_H2903以前
                Case 処遇改善加算_区分.加算Ⅱ
                    Return value = 処遇改善加算_算定値_Ⅱ_H2903以前 Or value = 処遇改善加算_算定値_Ⅱ_小規模多機能or複合型_H2903以前
                Case 処遇改善加算_区分.加算Ⅲ
                    Return value = 処遇改善加算_算定値_Ⅲ_H2903以前 Or value = 処遇改善加算_算定値_Ⅲ_小規模多機能or複合型_H2903以前
                Case 処遇改善加算_区分.加算Ⅳ
                    Return value = 処遇改善加算_算定値_Ⅳ_H2903以前 Or value = 処遇改善加算_算定値_Ⅳ_小規模多機能or複合型_H2903以前
            End Select
        End If
        Return False

    End Function
    ''' <summary>
    ''' Returns only the standard string, never the 小規模多機能or複合型 variant. It uses the same month
    ''' cutoff as is算定, so 加算Ⅴ before 201704 gives String.Empty.
    ''' </summary>
    Public Shared Function get算定値(targetYearMonth As DateTime, kubun As 処遇改善加算_区分) As String
        If FCLib.fc.d日付関係.西暦YM_Int(targetYearMonth) >= 201704 Then
            Select Case kubun
                Case 処遇改善加算_区分.加算Ⅰ
                    Return 処遇改善加算_算定値_Ⅰ
                Case 処遇改善加算_区分.加算Ⅱ
                    Return 処遇改善加算_算定値_Ⅱ
                Case 処遇改善加算_区分.加算Ⅲ
                    Return 処遇改善加算_算定値_Ⅲ
                Case 処遇改善加算_区分.加算Ⅳ
                    Return 処遇改善加算_算定値_Ⅳ
                Case 処遇改善加算_区分.加算Ⅴ
                    Return 処遇改善加算_算定値_Ⅴ
            End Select
        Else
            Select Case kubun
                Case 処遇改善加算_区分.加算Ⅰ
                    Return 処遇改善加算_算定値_Ⅰ_H2903以前
                Case 処遇改善加算_区分.加算Ⅱ
                    Return 処遇改善加算_算定値_Ⅱ_H2903以前
                Case 処遇改善加算_区分.加算Ⅲ
                    Return 処遇改善加算_算定値_Ⅲ_H2903以前
                Case 処遇改善加算_区分.加算Ⅳ
                    Return 処遇改善加算_算定値_Ⅳ_H2903以前
            End Select
        End If
        Return String.Empty
    End Function
    ''' <summary>
    ''' Maps each earlier-period value one tier down to the current standard string, so old Ⅰ
    ''' becomes Ⅱ and old Ⅳ becomes Ⅴ. Both the standard and the 小規模多機能or複合型 forms map to the
    ''' standard string. No current string equals an earlier one, so anything else, including
    ''' current values and "1.なし", comes back unchanged. Converting twice therefore gives the same
    ''' result as converting once.
    ''' </summary>
    Public Shared Function convert処遇改善加算算定値_H2904以降(originalValue As String) As String
        Dim workValue As String = originalValue
        Select Case workValue
            Case 処遇改善加算_算定値_Ⅰ_H2903以前
                Return 処遇改善加算_算定値_Ⅱ
            Case 処遇改善加算_算定値_Ⅰ_小規模多機能or複合型_H2903以前
                Return 処遇改善加算_算定値_Ⅱ
            Case 処遇改善加算_算定値_Ⅱ_H2903以前
                Return 処遇改善加算_算定値_Ⅲ
            Case 処遇改善加算_算定値_Ⅱ_小規模多機能or複合型_H2903以前
                Return 処遇改善加算_算定値_Ⅲ
            Case 処遇改善加算_算定値_Ⅲ_H2903以前
                Return 処遇改善加算_算定値_Ⅳ
            Case 処遇改善加算_算定値_Ⅲ_小規模多機能or複合型_H2903以前
                Return 処遇改善加算_算定値_Ⅳ
            Case 処遇改善加算_算定値_Ⅳ_H2903以前
                Return 処遇改善加算_算定値_Ⅴ
            Case 処遇改善加算_算定値_Ⅳ_小規模多機能or複合型_H2903以前
                Return 処遇改善加算_算定値_Ⅴ
            Case Else
                Return originalValue
        End Select
    End Function


    ''' <summary>
    ''' The leading digit of a given tier differs between periods; for example, "2." is Ⅲ now but
    ''' was Ⅱ before. The roman numeral and the period together identify the tier, not the digit
    ''' alone.
    ''' </summary>
    Public Const 処遇改善加算_算定値_なし As String = "1.なし"
    Public Const 処遇改善加算_算定値_Ⅰ As String = "6.加算Ⅰ"
    Public Const 処遇改善加算_算定値_Ⅱ As String = "5.加算Ⅱ"
    Public Const 処遇改善加算_算定値_Ⅲ As String = "2.加算Ⅲ"
    Public Const 処遇改善加算_算定値_Ⅳ As String = "3.加算Ⅳ"
    Public Const 処遇改善加算_算定値_Ⅴ As String = "4.加算Ⅴ"
    Public Const 処遇改善加算_算定値_Ⅰ_H2903以前 As String = "5.加算Ⅰ"
    Public Const 処遇改善加算_算定値_Ⅱ_H2903以前 As String = "2.加算Ⅱ"
    Public Const 処遇改善加算_算定値_Ⅲ_H2903以前 As String = "3.加算Ⅲ"
    Public Const 処遇改善加算_算定値_Ⅳ_H2903以前 As String = "4.加算Ⅳ"

    ''' <summary>
    ''' Each variant keeps the digit of its standard counterpart but drops 加算.
    ''' </summary>
    Public Const 処遇改善加算_算定値_Ⅰ_小規模多機能or複合型 As String = "6.Ⅰ"
    Public Const 処遇改善加算_算定値_Ⅱ_小規模多機能or複合型 As String = "5.Ⅱ"
    Public Const 処遇改善加算_算定値_Ⅲ_小規模多機能or複合型 As String = "2.Ⅲ"
    Public Const 処遇改善加算_算定値_Ⅳ_小規模多機能or複合型 As String = "3.Ⅳ"
    Public Const 処遇改善加算_算定値_Ⅴ_小規模多機能or複合型 As String = "4.Ⅴ"
    Public Const 処遇改善加算_算定値_Ⅰ_小規模多機能or複合型_H2903以前 As String = "5.Ⅰ"
    Public Const 処遇改善加算_算定値_Ⅱ_小規模多機能or複合型_H2903以前 As String = "2.Ⅱ"
    Public Const 処遇改善加算_算定値_Ⅲ_小規模多機能or複合型_H2903以前 As String = "3.Ⅲ"
    Public Const 処遇改善加算_算定値_Ⅳ_小規模多機能or複合型_H2903以前 As String = "4.Ⅳ"
    Public Enum 処遇改善加算_区分
        加算Ⅰ
        加算Ⅱ
        加算Ⅲ
        加算Ⅳ
        加算Ⅴ
    End Enum
End Class
''' <summary>
''' Holds one service kind's codes and rates for each tier, looked up from a 算定値 string.
''' </summary>
Public Class c介護職員処遇改善加算_コード
    Public サービス種類 As String
    Public 加算Ⅰコード As String
    Public 加算Ⅱコード As String
    Public 加算Ⅲコード As String
    Public 加算Ⅳコード As String
    Public 加算Ⅴコード As String
    Public 施設区分 As List(Of String)
    Public 加算率Ⅰ As Integer
    Public 加算率Ⅱ As Integer
    Public 加算率Ⅲ As Integer
    Public Overrides Function ToString() As String
        Return MyBase.ToString() + " " + サービス種類 + ":" + 加算Ⅰコード + "," + 加算Ⅱコード + "," + 加算Ⅲコード + "," + 加算Ⅳコード
    End Function
    ''' <summary>
    ''' Because f is True, each test holds exactly when value contains that numeral. Ⅰ to Ⅴ are
    ''' distinct single Unicode characters, so "Ⅳ" does not match "Ⅰ". The numeral, not the digit,
    ''' decides the result, so an earlier-period value must go through convert処遇改善加算算定値_H2904以降
    ''' first to get the current tier's code. For example, "2.Ⅲ" gives 加算Ⅲコード and "1.なし" gives
    ''' String.Empty. A Nothing value throws on Contains.
    ''' </summary>
    Public Function getコードFrom算定値(value As String) As String
        Dim f = True
        If f = value.Contains("Ⅰ") Then
            Return 加算Ⅰコード
        ElseIf f = value.Contains("Ⅱ") Then
            Return 加算Ⅱコード
        ElseIf f = value.Contains("Ⅲ") Then
            Return 加算Ⅲコード
        ElseIf f = value.Contains("Ⅳ") Then
            Return 加算Ⅳコード
        ElseIf f = value.Contains("Ⅴ") Then
            Return 加算Ⅴコード
        End If
        Return String.Empty
    End Function
    ''' <summary>
    ''' Only three rates exist, so Ⅲ, Ⅳ and Ⅴ all return 加算率Ⅲ; for example, "4.加算Ⅴ" gives 加算率Ⅲ. A
    ''' value with no numeral gives 0.
    ''' </summary>
    Public Function get加算率From区分(value As String) As Integer
        Dim f = True
        If f = value.Contains("Ⅰ") Then
            Return 加算率Ⅰ
        ElseIf f = value.Contains("Ⅱ") Then
            Return 加算率Ⅱ
        ElseIf f = value.Contains("Ⅲ") OrElse f = value.Contains("Ⅳ") OrElse f = value.Contains("Ⅴ") Then
            Return 加算率Ⅲ
        End If
        Return 0
    End Function
End Class
