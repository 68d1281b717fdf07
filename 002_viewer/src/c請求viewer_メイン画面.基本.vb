Partial Public Class c請求viewer_メイン画面

    ''' <summary>The viewer starts on its form's Load (クライアントForm_Myプログラム開始(sender, e)), not from a tab.</summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
