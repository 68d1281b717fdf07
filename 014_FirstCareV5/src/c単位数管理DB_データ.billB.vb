Partial Public Class c単位数管理DB_データ

    ''' <summary>
    ''' A record of a benefit service (not a 総合事業 A* type): a 要支援 user with none of these and only 総合事業
    ''' records is handled under 介護予防ケアマネジメント (countServiceInTanisuKanri).
    ''' </summary>
    Public ReadOnly Property 対象単位数管理実績あり As Boolean
        Get
            Return Not c請求_基本.Is総合事業サービス種類(サービス種類コード)
        End Get
    End Property

End Class
