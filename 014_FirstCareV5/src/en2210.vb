''' <summary>短期入所（生活・老健）の明細行の判定に使うサービス種類番号。</summary>
Public NotInheritable Class en2210
    Public Enum サービス種類
        move21_短期生 = 21
        move22_短期老 = 22
    End Enum
End Class
