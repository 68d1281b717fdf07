''' <summary>The October 2019 revision's warning: an active rental item has no price from October 2019.</summary>
Public Class d令和元年度10月改正注意喚起_福祉用具
    Inherits dメンテナンス通知

    Public Sub New()
        MyBase.New("令和元年10月改正 注意喚起", False, Nothing,
                   "令和元年10月提供分からの価格（価格_201910）が登録されていない福祉用具があります。",
                   "福祉用具の登録情報で、令和元年10月からの価格を登録してください。")
    End Sub

End Class
