Partial Public Class c画面_国保連or包括

    ''' <summary>
    ''' The claim screen lists its own target users, so no category list is shown, as on the
    ''' medical claim screen.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
