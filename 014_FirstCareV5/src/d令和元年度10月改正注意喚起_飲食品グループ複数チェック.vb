''' <summary>
''' The October 2019 revision's notice: charge codes that stood in several food groups now keep only
''' the first group by 軽減税率適用順. OK ends the notice; the second button shows it again next time.
''' </summary>
Public Class d令和元年度10月改正注意喚起_飲食品グループ複数チェック
    Inherits dメンテナンス通知

    Public Sub New()
        MyBase.New("令和元年10月改正 注意喚起", False, "次回も表示する",
                   "複数の食事グループに登録されていた課金コードがありました。",
                   "軽減税率適用順が最初の食事グループだけを残し、ほかの食事グループへの登録を削除しました。",
                   "飲食品の軽減税率の登録内容をご確認ください。")
        OK_Button.Text = "確認しました"
    End Sub

End Class
