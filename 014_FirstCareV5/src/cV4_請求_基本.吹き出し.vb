' cV4_請求_基本's list of the 重度療養管理加算 利用者の状態 (the 摘要 letters イ～リ), written from the 通所リハ balloon that fills its combo with it.
Partial Public Class cV4_請求_基本
    ''' <summary>
    ''' The states that qualify for 重度療養管理加算, keyed by the 摘要 letter the claim line carries (イ～リ);
    ''' the text is the state as the 厚生労働大臣が定める状態 words it.
    ''' </summary>
    Public Shared Function f_make重度療養管理加算_摘要() As List(Of cComboData)
        Dim states()() As String = {
            New String() {"イ", "常時頻回の喀痰吸引を実施している状態"},
            New String() {"ロ", "呼吸障害等により人工呼吸器を使用している状態"},
            New String() {"ハ", "中心静脈注射を実施している状態"},
            New String() {"ニ", "人工腎臓を実施しており、かつ、重篤な合併症を有する状態"},
            New String() {"ホ", "重篤な心機能障害、呼吸障害等により常時モニター測定を実施している状態"},
            New String() {"ヘ", "膀胱又は直腸の機能障害が身体障害者障害程度等級表の４級以上で、かつ、ストーマの処置を実施している状態"},
            New String() {"ト", "経鼻胃管や胃瘻等の経腸栄養が行われている状態"},
            New String() {"チ", "褥瘡に対する治療を実施している状態"},
            New String() {"リ", "気管切開が行われている状態"}}
        Dim ret As New List(Of cComboData)
        For Each s As String() In states
            ret.Add(New cComboData(s(0) & "．" & s(1), s(0)))
        Next
        Return ret
    End Function
End Class
