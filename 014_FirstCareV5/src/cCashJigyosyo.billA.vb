''' <summary>
''' The per-service-type lookups the billing lines (c請求_基本 and the c月間スケジュールXX classes) call in method form.
''' </summary>
Partial Public Class cCashJigyosyo

    ''' <summary>提供票に載せる事業所名。</summary>
    Public Function GetMeisyoByService() As String
        Return 名称
    End Function

    Public Function GetKobetuMeisyo(ByVal iサービス種類 As Integer) As String
        Return KobetuMeisyo(iサービス種類)
    End Function
    Public Function GetKobetuMeisyo(ByVal iサービス種類 As String) As String
        Return KobetuMeisyo(iサービス種類)
    End Function

    Public Function GetKobetuWaribiki(ByVal iサービス種類 As Integer) As Double
        Return KobetuWaribiki(iサービス種類)
    End Function
    Public Function GetKobetuWaribiki(ByVal iサービス種類 As String) As Double
        Return KobetuWaribiki(iサービス種類)
    End Function

    ''' <summary>サービス種類の特別地域加算の体制が「あり」の事業所か。</summary>
    Public Function GetKobetuTokutiKasan(ByVal iサービス種類 As Integer) As Boolean
        Return GetKobetuTokutiKasan(Format(iサービス種類, "00"))
    End Function
    Public Function GetKobetuTokutiKasan(ByVal iサービス種類 As String) As Boolean
        Dim s特別地域 As String
        Select Case Mid(iサービス種類, 1, 2)
            Case "11" : s特別地域 = 詳細_訪問介護_特別地域
            Case "12" : s特別地域 = 詳細_訪問入浴_特別地域
            Case "13" : s特別地域 = 詳細_訪問看護_特別地域
            Case "14" : s特別地域 = 詳細_訪問リハ_特別地域
            Case "17" : s特別地域 = 詳細_福祉用具_特別地域
            Case "31" : s特別地域 = 詳細_療養指導_特別地域
            Case "43" : s特別地域 = 詳細_サービス計画_特別地域
            Case "61" : s特別地域 = 詳細_介護予防訪問介護_特別地域
            Case "62" : s特別地域 = 詳細_介護予防訪問入浴_特別地域
            Case "63" : s特別地域 = 詳細_介護予防訪問看護_特別地域
            Case "64" : s特別地域 = 詳細_介護予防訪問リハ_特別地域
            Case "67" : s特別地域 = 詳細_介護予防福祉用具_特別地域
            Case "34" : s特別地域 = 詳細_介護予防療養指導_特別地域
            Case "76" : s特別地域 = 詳細_定期巡回随時訪問介護看護_特別地域
            Case "A1" : s特別地域 = 詳細_訪問型サービスA1_特別地域
            Case "A2" : s特別地域 = 詳細_訪問型サービスA2_特別地域
            Case Else : Return False
        End Select
        Return cVal.Isあり(s特別地域)
    End Function

End Class
