''' <summary>Warning before the list of day-service results on days recorded as absent or cancelled is opened.</summary>
Public Class d通所系_不正実績スケジュール検出警告
    Inherits dメンテナンス通知

    Public Sub New()
        MyBase.New("通所系サービス 実績の確認", False, Nothing,
                   "欠席・キャンセルの記録がある日に、通所系サービスの実績スケジュールがあります。",
                   "この後に表示する一覧（通所系サービス_欠席日に存在する実績スケジュール.txt）をご確認ください。")
    End Sub

End Class
