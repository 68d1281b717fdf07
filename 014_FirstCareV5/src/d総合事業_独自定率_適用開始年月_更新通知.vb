''' <summary>Asks before the 総合事業 独自定率 unit-count records get the application start month of their plans (OK updates).</summary>
Public Class d総合事業_独自定率_適用開始年月_更新通知
    Inherits dメンテナンス通知

    Public Sub New()
        MyBase.New("総合事業 独自定率 単位数管理の更新", False, "更新しない",
                   "総合事業独自定率サービスの単位数管理に、適用開始年月が計画と合わないデータがあります。",
                   "計画の適用開始年月に合わせて更新します。")
        OK_Button.Text = "更新する"
    End Sub

End Class
