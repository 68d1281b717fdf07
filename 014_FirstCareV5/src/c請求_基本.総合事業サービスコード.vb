Partial Public Class c請求_基本

    ''' <summary>
    ''' 登録済みの総合事業サービスコードから、サービス種類・サービスコードが合い、年月（yyyyMM）に適用中の行を返す。
    ''' 保険者番号を渡せばその保険者の行だけ。
    ''' </summary>
    Private Shared Function get事業サービスコードList(ByVal iサービス種類 As String, ByVal iサービスコード As String, ByVal iYYYYMM As String, Optional ByVal i保険者番号 As String = "") As List(Of cデータ_登録情報_総合事業サービスコード)
        Dim rtn As New List(Of cデータ_登録情報_総合事業サービスコード)
        If cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ Is Nothing Then Return rtn
        For Each c As cデータ_登録情報_総合事業サービスコード In cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ
            If c.サービス種類コード <> iサービス種類 OrElse c.サービス項目コード <> iサービスコード Then Continue For
            If Not String.IsNullOrEmpty(i保険者番号) AndAlso c.証記載保険者番号 <> i保険者番号 Then Continue For
            If 0 < String.CompareOrdinal(c.適用開始年月, iYYYYMM) Then Continue For
            If Not String.IsNullOrEmpty(c.適用終了年月) AndAlso String.CompareOrdinal(c.適用終了年月, iYYYYMM) < 0 Then Continue For
            rtn.Add(c)
        Next
        Return rtn
    End Function

    ''' <summary>支給限度額の対象外（支給限度額対象区分 2）のサービスコードか。</summary>
    Private Shared Function 医療保険外or保険者独自適用あり(ByVal iサービスコードマスタ As cデータ_登録情報_総合事業サービスコード) As Boolean
        Return "2" = Mid(iサービスコードマスタ.支給限度額対象区分, 1, 1)
    End Function

End Class
