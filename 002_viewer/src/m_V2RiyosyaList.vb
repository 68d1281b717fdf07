''' <summary>The users read for the prints (m共通情報.FC利用者情報データ).</summary>
Module m_V2RiyosyaList
    ''' <summary>Has the users read again at the next lookup (the shared recordset is about to be re-queried).</summary>
    Public Sub InvalidateRiyosyaList()
        If m共通情報.FC利用者情報データ IsNot Nothing Then m共通情報.FC利用者情報データ.Invalidate()
    End Sub
End Module
