''' <summary>
''' Abstract base whose override always returns en.XXリスト表示.利用者情報リスト for the shared list, whatever
''' tab or category is selected.
''' </summary>
Public MustInherit Class c画面_基本_利用者リストあり
    Inherits c画面_基本

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

End Class
