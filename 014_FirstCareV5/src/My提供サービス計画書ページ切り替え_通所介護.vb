''' <summary>
''' Adds btn通所介護計画書, btn機能訓練計画書 and btnH27フォーマット to ButtonList, in that order, after whatever the
''' base AddButtonList registers.
''' </summary>
Public Class My提供サービス計画書ページ切り替え_通所介護

    Private Sub btn_MyClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim btn As MyButton
        btn = DirectCast(sender, MyButton)

    End Sub

    Protected Overrides Sub AddButtonList()

        MyBase.AddButtonList()

        ButtonList.Add(Me.btn通所介護計画書)
        ButtonList.Add(Me.btn機能訓練計画書)
        ButtonList.Add(Me.btnH27フォーマット)

    End Sub

End Class
