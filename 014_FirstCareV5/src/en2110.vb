''' <summary>通所リハの明細行の判定に使うサービス種類番号。</summary>
Public NotInheritable Class en2110
    Public Enum サービス種類
        move16_通所リハ = 16
    End Enum
End Class
