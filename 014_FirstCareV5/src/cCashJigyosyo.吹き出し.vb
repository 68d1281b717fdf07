' cCashJigyosyo's 医療訪問看護 あり/なし tests, written from the 医療訪問看護 balloon that asks them of the own office.
Partial Public Class cCashJigyosyo
    ''' <summary>The office's 医療 緊急時訪問看護加算 setting is あり ("2.あり").</summary>
    Public ReadOnly Property has訪問看護_医療_緊急時訪問看護加算 As Boolean
        Get
            Return cVal.Isあり(詳細_訪問看護_医療_緊急時訪問看護加算)
        End Get
    End Property
    ''' <summary>The office's 医療 特別管理加算 setting is あり.</summary>
    Public ReadOnly Property has訪問看護_医療_特別管理加算 As Boolean
        Get
            Return cVal.Isあり(詳細_訪問看護_医療_特別管理加算)
        End Get
    End Property
    ''' <summary>The office's 医療 精神科重症患者早期集中支援管理連携加算 setting is あり.</summary>
    Public ReadOnly Property has訪問看護_医療_精神科重症患者早期集中支援管理連携加算 As Boolean
        Get
            Return cVal.Isあり(詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算)
        End Get
    End Property
End Class
