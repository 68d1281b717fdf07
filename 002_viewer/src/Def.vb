''' <summary>
''' The 給付管理票's 居宅サービス計画作成区分コード (1 居宅介護支援事業所作成, 2 自己作成, 3 介護予防支援事業所・
''' 地域包括支援センター作成, the one that names a 委託先, as 014's 給付管理票 check reads them).
''' </summary>
Public Class Def居宅S計画作成区分コード
    ''' <summary>Chosen: no file fixes it; 3 is the code that carries the 委託先 office.</summary>
    Public Const 計画委託 As String = "3"
End Class

''' <summary>The service types the 総括票 looks for.</summary>
Public Class Def
    ''' <summary>Chosen (no file fixes them): the care-management types of 予防 (46 介護予防支援) and of the 総合事業 (AF 介護予防ケアマネジメント).</summary>
    Public Const F55_新予防コード As String = "46"
    Public Const F56_新総合事業コード As String = "AF"
End Class
