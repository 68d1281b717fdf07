''' <summary>
''' 総合事業単価の検索条件：基準年月に適用中の設定（対象保険者番号を指定すればその保険者のものだけ）。
''' </summary>
Public Class cデータ_登録情報_総合事業単価_Selector
    Public Property 基準年月 As Date
    Public Property 対象保険者番号 As String = ""
End Class

Partial Public Class cデータ_登録情報_総合事業単価
    ''' <summary>基準年月の時点で適用が始まっている設定で、保険者の指定があればその保険者の設定か。</summary>
    Public Function is対象(ByVal s As cデータ_登録情報_総合事業単価_Selector) As Boolean
        If 適用開始年月 > s.基準年月 Then Return False
        If Not String.IsNullOrEmpty(s.対象保険者番号) AndAlso 保険者番号 <> s.対象保険者番号 Then Return False
        Return True
    End Function
End Class
