Partial Public Class c請求_利用者情報

    ''' <summary>The slots of a row's per-part counts and units (公費含む回数, 日付リスト.サービス日) the limit-excess calculation names.</summary>
    Private NotInheritable Class 日付クラス

        ''' <summary>The insurance part and the parts of the first, second and third public fund (公費リスト rows 0 to 2).</summary>
        Public Enum partサービス日_公費含むデータ_保険者別
            保険者変更 = 0
            公費限度額対象 = 1
            公費上限額超過 = 2
            公費上限対象外 = 3
        End Enum

        Public Enum part回数リスト
            ''' <summary>The row's count over all parts (slot 8); with day 0, the month's total.</summary>
            計画一ヶ月単位の上限回数 = 8
        End Enum

    End Class

End Class
