Module mAdo_Telrivia
    ''' <summary>
    ''' Table name for visiting-nursing care records. It must match the database table exactly.
    ''' </summary>
    Public Const TBL_居宅ケア記録_訪問看護 As String = "訪問看護_ケア記録TBL"
End Module
