''' <summary>介護予防短期入所療養介護（老健）のサービス種類番号。</summary>
Public NotInheritable Class en2510
    Public Enum サービス種類
        予防22_短期老 = 25
    End Enum
End Class
