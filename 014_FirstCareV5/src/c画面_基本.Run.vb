''' <summary>
''' The frame's side of c画面_基本: the side list (user list, staff list, ...) that Run shows next to
''' the screen is refreshed, unselected, shown or hidden on the screen's notice.
''' </summary>
Partial Public MustInherit Class c画面_基本

    Private Sub OnNotifyカテゴリ別共通リスト_Refresh()
        Run.クライアントClass_Invokeカテゴリ別共通リスト_Refresh()
    End Sub

    Private Sub OnNotifyカテゴリ別共通リスト_非選択状態()
        Run.クライアントClass_Invokeカテゴリ別共通リスト_非選択状態()
    End Sub

    Private Sub Onカテゴリ別共通リスト_表示切替(ByVal isVisible As Boolean)
        If isVisible Then
            Run.クライアントClass_Invokeカテゴリ別共通リスト_表示()
        Else
            Run.Show共通一覧リスト(選択タブとカテゴリ別_共通リスト表示(), False)
        End If
    End Sub

End Class
