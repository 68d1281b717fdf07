Partial Public Class cCashJigyosyo

    ''' <summary>The office's name for the service type (KobetuMeisyo), as the billing rows take it.</summary>
    Public Function GetKobetuMeisyo(ByVal iサービス種類 As Integer) As String
        Return KobetuMeisyo(iサービス種類)
    End Function
    Public Function GetKobetuMeisyo(ByVal iサービス種類 As String) As String
        Return KobetuMeisyo(iサービス種類)
    End Function

    ''' <summary>The office's discount rate for the service type (KobetuWaribiki).</summary>
    Public Function GetKobetuWaribiki(ByVal iサービス種類 As Integer) As Double
        Return KobetuWaribiki(iサービス種類)
    End Function
    Public Function GetKobetuWaribiki(ByVal iサービス種類 As String) As Double
        Return KobetuWaribiki(iサービス種類)
    End Function

    ''' <summary>The name the service-provision sheets show: the schedule short name when set, else 名称.</summary>
    Public Function GetMeisyoByService() As String
        If "" <> 略称_表示_ｽｹｼﾞｭｰﾙ Then Return 略称_表示_ｽｹｼﾞｭｰﾙ
        Return 名称
    End Function

    ''' <summary>
    ''' Whether the office takes the special-area (特別地域) add-on for the service type: its 詳細_*_特別地域
    ''' setting is "2.あり". Types without that setting never take it.
    ''' </summary>
    Public Function GetKobetuTokutiKasan(ByVal iサービス種類 As Integer) As Boolean
        Return GetKobetuTokutiKasan(Format(iサービス種類, "00"))
    End Function
    Public Function GetKobetuTokutiKasan(ByVal iサービス種類 As String) As Boolean
        Dim s As String
        Select Case Mid(iサービス種類, 1, 2)
            Case "11" : s = 詳細_訪問介護_特別地域
            Case "12" : s = 詳細_訪問入浴_特別地域
            Case "13" : s = 詳細_訪問看護_特別地域
            Case "14" : s = 詳細_訪問リハ_特別地域
            Case "17" : s = 詳細_福祉用具_特別地域
            Case "31" : s = 詳細_療養指導_特別地域
            Case "34" : s = 詳細_介護予防療養指導_特別地域
            Case "43" : s = 詳細_サービス計画_特別地域
            Case "61" : s = 詳細_介護予防訪問介護_特別地域
            Case "62" : s = 詳細_介護予防訪問入浴_特別地域
            Case "63" : s = 詳細_介護予防訪問看護_特別地域
            Case "64" : s = 詳細_介護予防訪問リハ_特別地域
            Case "67" : s = 詳細_介護予防福祉用具_特別地域
            Case "76" : s = 詳細_定期巡回随時訪問介護看護_特別地域
            Case "A1" : s = 詳細_訪問型サービスA1_特別地域
            Case "A2" : s = 詳細_訪問型サービスA2_特別地域
            Case "03" : s = 詳細_訪問看護_医療_特別地域
            Case Else : s = ""
        End Select
        Return cVal.Isあり(s)
    End Function
End Class
