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

    ''' <summary>
    ''' 区分支給限度基準額の管理を受ける介護給付サービスの記録（限度対象外の加算の超過分を合計行へ割り振る対象）。
    ''' 保険外（99）、居宅療養管理指導（31・34、限度額の対象外）、総合事業の独自定率・定額（別の処理
    ''' s_Calc_総合事業独自定率定額_支給限度対象外_超過 で扱う）は除く。
    ''' </summary>
    Public ReadOnly Property Is支給限度対象外加算サービス As Boolean
        Get
            Dim w種類 As String = Left(サービス種類コード, 2)
            If "99" = w種類 OrElse "31" = w種類 OrElse "34" = w種類 Then Return False
            If c請求_基本.is総合事業_独自定率サービス(w種類) OrElse c請求_基本.is総合事業_独自定額サービス(w種類) Then Return False
            Return "" <> w種類
        End Get
    End Property

    ''' <summary>
    ''' The record of a monthly schedule row: the same matching as the other isEqualスケジュール overloads, with the row's
    ''' provider, type, code, 総合事業 start month and insurer number.
    ''' </summary>
    Public Function isEqualスケジュール(ByVal td As c月間DB_データ) As Boolean
        Return isEqualスケジュール(td.FK_サービス事業所, td.対象_サービス種類, td.対象_サービスコード, td.対象_総合事業_適用開始年月, td.対象_総合事業_保険者番号)
    End Function

    ''' <summary>
    ''' The record of an option code of a 総合事業 row: the same service code and the same start year-month.
    ''' </summary>
    Public Shared Function IsEqualオプション(ByVal td As c単位数管理DB_データ, ByVal iオプションコード As String, ByVal i適用開始年月 As Date) As Boolean
        Return td.サービスコード = iオプションコード AndAlso fc.d日付関係.西暦YM_Int(td.適用開始年月) = fc.d日付関係.西暦YM_Int(i適用開始年月)
    End Function

    ''' <summary>総合事業の独自定率・定額サービス（A3/A4/A7/A8）の記録。</summary>
    Public ReadOnly Property Is定率定額サービス As Boolean
        Get
            Dim w種類 As String = Left(サービス種類コード, 2)
            Return c請求_基本.is総合事業_独自定率サービス(w種類) OrElse c請求_基本.is総合事業_独自定額サービス(w種類)
        End Get
    End Property

End Class
