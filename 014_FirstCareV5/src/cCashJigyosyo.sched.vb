Partial Public Class cCashJigyosyo

    ''' <summary>
    ''' The 通所介護 (15) office's 施設区分 on the day when it is a large-scale one (6.大規模型事業所（Ⅰ） or
    ''' 7.大規模型事業所（Ⅱ）), else "".
    ''' </summary>
    Public ReadOnly Property 詳細_通所介護_大規模事業所(ByVal i対象年月日 As Date) As String
        Get
            Dim s施設区分 As String = 詳細_通所介護_施設区分(i対象年月日, False)
            Select Case Mid(s施設区分, 1, 1)
                Case "6", "7" : Return s施設区分
                Case Else : Return ""
            End Select
        End Get
    End Property
End Class
