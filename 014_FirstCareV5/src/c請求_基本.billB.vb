Partial Public Class c請求_基本

    ''' <summary>
    ''' A total row that carries units outside the category limit (slot 0): the rows whose excess
    ''' s_Calc支給限度対象外加算_超過分 works out, group by group.
    ''' </summary>
    Public ReadOnly Property Is向精神薬モニタリング加算区分限度額対象外単位数有 As Boolean
        Get
            Return 0 < 公費含む区分支給限度対象外_単位数(0)
        End Get
    End Property

    ''' <summary>The service name the row is matched by against the plan's schedules (c月間DB_データ.サービス名).</summary>
    Public Function Get突合_計画上のサービス名() As String
        Return サービス名称
    End Function

End Class
