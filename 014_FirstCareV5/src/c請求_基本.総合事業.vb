Partial Public Class c請求_基本

#Region "総合事業 独自定率・独自定額の合計行"

    ''' <summary>サービス種類＋サービスコード（6 桁）が総合事業の独自定率・独自定額（A3,A4,A7,A8）か。</summary>
    Private Shared Function is総合事業_サービスコード(ByVal iサービス種類_サービスコード As String) As Boolean
        Return is総合事業_独自定率サービス(iサービス種類_サービスコード) OrElse is総合事業_独自定額サービス(iサービス種類_サービスコード)
    End Function

    ''' <summary>合計行をまとめる単位：サービス種類(2 桁)＋事業所番号(10 桁)＋保険者番号(6 桁)。</summary>
    Private Shared Function 総合事業_サービスIGroupKeys(ByVal i明細行 As c請求_基本) As String
        With i明細行
            Return Mid(.サービス種類, 1, 2).PadRight(2) & Left(.事業所番号, 10).PadRight(10) & Left(._対象_総合事業_保険者番号 & "", 6).PadRight(6)
        End With
    End Function

    ''' <summary>独自定率の明細行の給付率が行ごとに違うか。</summary>
    Private Shared Function is独自定率_給付率相違あり(ByVal i明細行List As List(Of c請求_基本)) As Boolean
        Return 1 < i明細行List.Select(Function(p) p.総合事業_独自定率_給付率).Distinct.Count
    End Function

    ''' <summary>明細行から複写した合計行の単位数・金額を 0 にする（この後 Sum… で明細行の合計を入れる）。</summary>
    Private Sub Clear総合事業_独自定率()
        For i As Integer = 0 To 8
            公費含むサービス単位数_金額(i) = 0
            公費含む種類支給限度基準内単位数(i) = 0
            公費含む区分支給限度対象外_単位数(i) = 0
            公費含む区分支給限度基準内単位数(i) = 0
            支給限度対象外サービスの超過分_回数(i) = 0
            公費含む公費別請求額(i) = 0
            公費含む利用者負担額(i) = 0
        Next
        For i As Integer = 0 To 2
            公費請求額(i) = 0
            公費本人負担額(i) = 0
        Next
        利用者全額負担分単位数 = 0
        種類支給限度基準を超える単位数 = 0
        区分支給限度基準を超える単位数 = 0
        支給限度対象外サービスの超過分_単位数 = 0
        費用総額 = 0
        保険給付額 = 0
        利用者負担額_保険対象分 = 0
        利用者負担額_全額自費分 = 0
    End Sub

    ''' <summary>明細行の単位数だけを合計する。</summary>
    Private Sub Sum総合事業_独自定率定額_全て_単位数のみ(ByVal i明細行List As List(Of c請求_基本))
        For lm As Integer = 0 To 8
            公費含むサービス単位数_金額(lm) = i明細行List.Sum(Function(a) a.公費含むサービス単位数_金額(lm))
            公費含む種類支給限度基準内単位数(lm) = i明細行List.Sum(Function(a) a.公費含む種類支給限度基準内単位数(lm))
            公費含む区分支給限度対象外_単位数(lm) = i明細行List.Sum(Function(a) a.公費含む区分支給限度対象外_単位数(lm))
            公費含む区分支給限度基準内単位数(lm) = i明細行List.Sum(Function(a) a.公費含む区分支給限度基準内単位数(lm))
            支給限度対象外サービスの超過分_回数(lm) = i明細行List.Sum(Function(a) a.支給限度対象外サービスの超過分_回数(lm))
        Next
        利用者全額負担分単位数 = i明細行List.Sum(Function(a) a.利用者全額負担分単位数)
        種類支給限度基準を超える単位数 = i明細行List.Sum(Function(a) a.種類支給限度基準を超える単位数)
        区分支給限度基準を超える単位数 = i明細行List.Sum(Function(a) a.区分支給限度基準を超える単位数)
        支給限度対象外サービスの超過分_単位数 = i明細行List.Sum(Function(a) a.支給限度対象外サービスの超過分_単位数)
    End Sub

    ''' <summary>限度額管理の対象の明細行（限度基準対象外でない行）の単位数だけを合計する。</summary>
    Private Sub Sum総合事業_独自定率定額_限度額管理対象内単位数のみ(ByVal i明細行List As List(Of c請求_基本))
        Sum総合事業_独自定率定額_全て_単位数のみ(i明細行List.Where(Function(p) Not p.Is明細行の限度基準対象外サービス).ToList)
    End Sub

    ''' <summary>明細行の単位数と金額（費用総額・保険給付額・公費請求額・利用者負担額）を合計する。</summary>
    Private Sub Sum総合事業_独自定率定額_全て(ByVal i明細行List As List(Of c請求_基本), ByVal iサービス種類 As String, ByVal i別表_集計タイプ As en.別表_集計タイプ)
        Sum総合事業_独自定率定額_全て_単位数のみ(i明細行List)
        費用総額 = i明細行List.Sum(Function(a) a.費用総額)
        保険給付額 = i明細行List.Sum(Function(a) a.保険給付額)
        利用者負担額_保険対象分 = i明細行List.Sum(Function(a) a.利用者負担額_保険対象分)
        利用者負担額_全額自費分 = i明細行List.Sum(Function(a) a.利用者負担額_全額自費分)
        For i As Integer = 0 To 2
            公費請求額(i) = i明細行List.Sum(Function(a) a.公費請求額(i))
            公費本人負担額(i) = i明細行List.Sum(Function(a) a.公費本人負担額(i))
        Next
        For i As Integer = 0 To 8
            公費含む公費別請求額(i) = i明細行List.Sum(Function(a) a.公費含む公費別請求額(i))
            公費含む利用者負担額(i) = i明細行List.Sum(Function(a) a.公費含む利用者負担額(i))
        Next
    End Sub

    ''' <summary>給付率ごとの合計行をさらに合計する。</summary>
    Private Sub Sum総合事業_独自定率定額_全て_給付率相違あり(ByVal i給付率別合計行List As List(Of c請求_基本), ByVal iサービス種類 As String, ByVal i別表_集計タイプ As en.別表_集計タイプ)
        Sum総合事業_独自定率定額_全て(i給付率別合計行List, iサービス種類, i別表_集計タイプ)
    End Sub

    ''' <summary>
    ''' 限度額管理の対象の明細行だけの単位数と金額を合計する。o公費適用保険給付率別 には公費の区分（0～8）ごとの
    ''' 保険給付額を返す。
    ''' </summary>
    Private Sub Sum総合事業_独自定率定額_限度額管理対象内のみ(ByVal i明細行List As List(Of c請求_基本), ByVal iサービス種類 As String, ByVal i別表_集計タイプ As en.別表_集計タイプ, ByVal o公費適用保険給付率別() As Integer)
        Dim 対象 As List(Of c請求_基本) = i明細行List.Where(Function(p) Not p.Is明細行の限度基準対象外サービス).ToList
        Sum総合事業_独自定率定額_全て(対象, iサービス種類, i別表_集計タイプ)
        If o公費適用保険給付率別 IsNot Nothing Then
            For i As Integer = 0 To Math.Min(8, o公費適用保険給付率別.Length - 1)
                Dim k As Integer = i
                o公費適用保険給付率別(i) = 対象.Where(Function(p) 0 < p.公費含む区分支給限度基準内単位数(k) + p.公費含む区分支給限度対象外_単位数(k)).Sum(Function(p) p.保険給付額)
            Next
        End If
    End Sub

#End Region

End Class
