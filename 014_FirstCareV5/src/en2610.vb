''' <summary>介護予防短期入所療養介護（病院・診療所・認知症疾患型はどれも種類 26）のサービス種類番号。</summary>
Public NotInheritable Class en2610
    Public Enum サービス種類
        予防23_短期病 = 26
        予防23_短期診 = 26
        予防23_MLG想定_短期認知症型 = 26
    End Enum
End Class
