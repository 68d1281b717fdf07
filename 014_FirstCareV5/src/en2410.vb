''' <summary>介護予防短期入所生活介護のサービス種類番号。</summary>
Public NotInheritable Class en2410
    Public Enum サービス種類
        予防21_短期生 = 24
    End Enum
End Class
