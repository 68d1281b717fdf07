' mCashManager's staff list for the staff combo boxes, written from its callers in dlg利用提供票別表印刷 (Get職員_氏名リスト(True, True, False): the care managers in charge, the caller adding its own "（指定なし）" row).

Namespace Global.FCLib
    Partial Public Module mCashManager
        ''' <summary>
        ''' The staff as combo items (text 氏名, key 職員コード) in kana order: only valid staff when
        ''' is有効のみ, only care managers (職種_介護支援専門員) when isケアマネのみ, with an empty first item
        ''' when is先頭に空行.
        ''' </summary>
        Public Function Get職員_氏名リスト(ByVal is有効のみ As Boolean, ByVal isケアマネのみ As Boolean, ByVal is先頭に空行 As Boolean) As cComboData()
            EnsureLoaded()
            Dim list As New List(Of Global.FirstCareV5.cデータ_ログイン)
            For Each w As Global.FirstCareV5.cデータ_ログイン In mSyokuinJoho
                If w Is Nothing OrElse String.IsNullOrEmpty(w.SyokuinCode) Then Continue For
                If is有効のみ AndAlso Not w.IsYuko Then Continue For
                If isケアマネのみ AndAlso Not w.職種_介護支援専門員 Then Continue For
                list.Add(w)
            Next
            list.Sort(Function(a, b) String.CompareOrdinal(a.SeiFurigana & " " & a.MeiFurigana & a.SyokuinCode, b.SeiFurigana & " " & b.MeiFurigana & b.SyokuinCode))
            Dim r As New List(Of cComboData)
            If is先頭に空行 Then r.Add(New cComboData("", ""))
            For Each w As Global.FirstCareV5.cデータ_ログイン In list
                r.Add(New cComboData(w.氏名, w.SyokuinCode))
            Next
            Return r.ToArray()
        End Function
    End Module
End Namespace
