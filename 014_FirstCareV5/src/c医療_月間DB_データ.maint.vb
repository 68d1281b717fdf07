Partial Public Class c医療_月間DB_データ

    ''' <summary>The Sunday that starts the week of the visit.</summary>
    Private ReadOnly Property 算定週の初日 As Date
        Get
            Return サービス開始日時.Date.AddDays(-(サービス開始日時.DayOfWeek))
        End Get
    End Property

    ''' <summary>This visit carries the long-visit addition in the same week (Sunday to Saturday) and for the same user as item.</summary>
    Public Function 同じ週に長時間訪問看護加算が存在する(ByVal item As c医療_月間DB_データ) As Boolean
        Return 長時間訪問看護加算 AndAlso FK_利用者 = item.FK_利用者 AndAlso 算定週の初日 = item.算定週の初日
    End Function

    ''' <summary>
    ''' This visit carries the long-visit addition in the same week and for the same user as item but
    ''' belongs to another schedule (the other month's schedule of a week across the month end).
    ''' </summary>
    Public Function 同じ週に長時間訪問看護加算_曜日指定なし_調整が存在する(ByVal item As c医療_月間DB_データ) As Boolean
        Return 同じ週に長時間訪問看護加算が存在する(item) AndAlso FK_メイン <> item.FK_メイン
    End Function

End Class
