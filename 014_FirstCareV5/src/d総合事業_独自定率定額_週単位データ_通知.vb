''' <summary>
''' Notice before the list of weekly 総合事業 独自定率・定額 schedules is opened. OK ends the notice;
''' the second button shows it again next time.
''' </summary>
Public Class d総合事業_独自定率定額_週単位データ_通知
    Inherits dメンテナンス通知

    Public Sub New()
        MyBase.New("総合事業 独自定率・定額 週単位データの確認", False, "次回も表示する",
                   "総合事業独自定率・定額のサービスコードで週単位のスケジュールが登録されています。",
                   "この後に表示する一覧をご確認ください。")
        OK_Button.Text = "確認しました"
    End Sub

End Class
