Partial Public Class c請求_利用者情報

    ''' <summary>The bath-record filter f_Find入浴介助記録 passes to LastOrDefault: with cfs, day-service records only.</summary>
    Private Class ko
        Public cfs As Boolean

        Public Function cft(ByVal i記録 As cデータ_入浴記録) As Boolean
            If Not cfs Then Return True
            Return c請求_基本.Is通所系OrNot(i記録.サービス種類)
        End Function
    End Class

End Class
