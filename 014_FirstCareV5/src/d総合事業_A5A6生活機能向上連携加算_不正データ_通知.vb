''' <summary>Lists the A5/A6 schedules whose 生活機能向上連携加算 does not fit the office's notification.</summary>
Public Class d総合事業_A5A6生活機能向上連携加算_不正データ_通知
    Inherits dメンテナンス通知

    Public ReadOnly Property txt対象リスト As TextBox
        Get
            Return txtリスト
        End Get
    End Property

    Public Sub New()
        MyBase.New("総合事業 生活機能向上連携加算の確認", True, Nothing,
                   "総合事業（A5・A6）の予定・実績に、生活機能向上連携加算の設定が届出と合わないものがあります。",
                   "下記の予定・実績をご確認ください。")
    End Sub

End Class
