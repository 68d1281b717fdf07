''' <summary>Notice before the list of 計画書2 rows whose user key does not match their 計画書1 is opened.</summary>
Public Class d計画書2新形式_利用者FK不正データ補正削除_通知
    Inherits dメンテナンス通知

    Public Sub New()
        MyBase.New("居宅サービス計画書（2）の確認", False, Nothing,
                   "居宅サービス計画書（2）に、利用者が計画書（1）と合わないデータがあります。",
                   "この後に表示する一覧をご確認ください。確認のうえ補正・削除します。")
    End Sub

End Class
