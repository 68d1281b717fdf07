' Written from its caller (c提供サービス計画_訪問看護Renew_画面_基本Class lists the care-management offices by it); the number is the service type of 居宅介護支援.
''' <summary>Service information shared by the screens.</summary>
Public Class cServiceInfo
    ''' <summary>The service types an office is asked about (cCashJigyosyo.GetTantoService / GetKobetuMeisyo).</summary>
    Public Enum pサービス種類
        ''' <summary>Care managers: 居宅介護支援 (43).</summary>
        介護支援専門員 = 43
    End Enum
End Class
