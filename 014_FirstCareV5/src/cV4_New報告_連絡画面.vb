''' <summary>
''' Screen whose page-button click routes to カテゴリ別共通リスト_Clicking, passing the cancel flag along.
''' </summary>
Public Class cV4_New報告_連絡画面
    Inherits c日常業務_報告連絡

    Private Sub クライアントForm_画面PageButton_Clicking(sender As MyButton, ByRef isCancel As Boolean)
        カテゴリ別共通リスト_Clicking(isCancel)
    End Sub



End Class
