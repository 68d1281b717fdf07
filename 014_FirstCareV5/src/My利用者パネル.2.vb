Partial Public Class My利用者パネル

    ''' <summary>Shows the user (PK key) as of the month 対象年月 (yyyymm) through m利用者パネル情報.</summary>
    Public Sub s_Set利用者情報(ByVal PK_Key As String, ByVal 対象年月 As Integer)
        Dim 対象年月日 As Date = Nothing
        If 対象年月 > 0 Then 対象年月日 = New Date(対象年月 \ 100, 対象年月 Mod 100, 1)
        Set利用者パネル情報(Me, mCashManager.Get利用者情報(PK_Key), 対象年月日)
    End Sub

End Class
