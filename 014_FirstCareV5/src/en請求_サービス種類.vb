''' <summary>
''' Service kinds as the billing code numbers them where the care enum has no entry: medical-insurance
''' home nursing is kind 03 (Ver4対応_サービスコード reads its codes under "03").
''' </summary>
Public Enum en請求_サービス種類
    訪問看護_医療 = 3
End Enum
