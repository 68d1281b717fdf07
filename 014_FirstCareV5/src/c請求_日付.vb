Partial Public Class c請求_基本

    ''' <summary>
    ''' 明細行の日付別の回数・単位数。サービス日(区分, 日)：区分 0=全体の回数、1～7=公費の組合せ別の回数
    ''' (1=第一のみ、2=第二のみ、3=第三のみ、4=第一+第二、5=第一+第三、6=第二+第三、7=すべて)、8=単位数。
    ''' 日 1～31 が各日、0 が月合計。
    ''' </summary>
    Public Class c請求_日付
        Public サービス日(8, 31) As Integer
    End Class

End Class
