''' <summary>
''' Abstract base whose override always returns en.XXリスト表示.リスト表示なし for the shared list, whatever tab
''' or category is selected.
''' </summary>
Public MustInherit Class c画面_基本_XXリストなし
    Inherits c画面_基本

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function
End Class
