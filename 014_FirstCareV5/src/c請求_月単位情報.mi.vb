Partial Public Class c請求_月単位情報

    ''' <summary>One argument, one result: how Set月単位情報_吹き出しClosed直後 hands mi.cln around.</summary>
    Private Delegate Function mk(Of T, TResult)(ByVal arg As T) As TResult

    ''' <summary>The month's schedules Set月単位情報_吹き出しClosed直後 works on (clm).</summary>
    Private Class mi
        Public clm As List(Of c月間DB_データ)

        ''' <summary>
        ''' True when the month holds a pro-rated schedule (one with a 日割 start day) of the service type (first 2
        ''' characters): the month-unit 日割有無 stays set while one is left.
        ''' </summary>
        Public Function cln(ByVal iサービス種類 As String) As Boolean
            If clm Is Nothing Then Return False
            Return clm.Exists(Function(m) Mid(m.対象_サービス種類, 1, 2) = Mid(iサービス種類, 1, 2) AndAlso 0 < m.対象_XX_日割開始日)
        End Function
    End Class

End Class
