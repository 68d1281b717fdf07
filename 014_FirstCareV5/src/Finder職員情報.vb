''' <summary>
''' Narrows the staff a search combo lists (MyCombo職員情報_検索._InitCombo検索): a staff member is
''' listed when 条件 accepts it; with no 条件 everyone is.
''' </summary>
Public Class Finder職員情報

    Public Property 条件 As Func(Of cデータ_ログイン, Boolean)

    Public Sub New(Optional ByVal 条件 As Func(Of cデータ_ログイン, Boolean) = Nothing)
        Me.条件 = 条件
    End Sub

    Public Function IsMatch(ByVal rd As cデータ_ログイン) As Boolean
        Return 条件 Is Nothing OrElse 条件(rd)
    End Function

End Class
