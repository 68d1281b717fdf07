' The service-type codes by which dlg利用提供票別表印刷 picks the 地域包括支援センター offices for its "by support center" batch print, written from that caller (GetTantoService / GetKobetuMeisyo with 総合相談業務 and 介護予防ケアマネジメント) and the office screen's per-type groups (grp46_予防居宅介護支援, grpAF_介護予防ケアマネジメント): a center is registered as the 介護予防支援 (46) office, its 総合事業 care management as AF.
Public NotInheritable Class enサービス種類

    ''' <summary> The center's own work (介護予防支援, type 46). </summary>
    Public Const 総合相談業務 As String = "46"

    ''' <summary> 介護予防ケアマネジメント of the 総合事業 (type AF). </summary>
    Public Const 介護予防ケアマネジメント As String = "AF"

    Private Sub New()
    End Sub

End Class
