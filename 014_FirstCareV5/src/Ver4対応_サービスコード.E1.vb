' Written from c医療_請求_利用者情報 (plan rows), which passes Ver4対応_サービスコード.en訪問先区_医療.居宅 as the number-of-persons argument of Get_03_ServiceCode_医療.
Option Strict Off
Option Explicit On

Partial Module Ver4対応_サービスコード
    ''' <summary>
    ''' Where a medical nursing visit is made, as the count Get_03_ServiceCode_医療 takes: a visit to
    ''' the patient's own home counts as one person.
    ''' </summary>
    Public Enum en訪問先区_医療 As Integer
        居宅 = 1
    End Enum
End Module
