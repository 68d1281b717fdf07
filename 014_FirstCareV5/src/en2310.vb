''' <summary>短期入所療養介護（病院・診療所・認知症疾患型はどれも種類 23）の判定に使うサービス種類番号。</summary>
Public NotInheritable Class en2310
    Public Enum サービス種類
        move23_短期病 = 23
        move23_短期診 = 23
        move23_MLG想定_短期認知症型 = 23
    End Enum
End Class
