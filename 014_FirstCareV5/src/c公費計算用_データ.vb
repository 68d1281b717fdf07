Partial Public Class c請求_基本

    ''' <summary>
    ''' 利用票別表の公費請求額の計算に使う値（給付率・割合・対象単位数・請求額）。
    ''' </summary>
    Public Class c公費計算用_データ
        Public 第一公費給付率 As Integer
        Public 第二公費給付率 As Integer
        Public 第三公費給付率 As Integer
        Public 第一公費用保険給付率 As Integer
        Public 第二公費用保険給付率 As Integer
        Public 第三公費用保険給付率 As Integer
        Public 第一公費割合 As Integer
        Public 第二公費割合 As Integer
        Public 第三公費割合 As Integer
        Public 第一と第二混合公費割合 As Integer

        Public 保険対象全体の単位数 As Integer
        Public 第一公費のみの対象単位数 As Integer
        Public 第二公費のみの対象単位数 As Integer
        Public 第一と第二公費の対象単位数 As Integer
        Public 公費対象外単位数 As Integer

        Public 保険分請求額 As Integer
        Public 第一公費請求額 As Integer
        Public 第二公費請求額 As Integer
        Public 第二公費請求額_保険併用分 As Integer
        Public 第一と第二公費請求額_併用分 As Integer
    End Class

End Class
