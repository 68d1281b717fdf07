' Partial class part adding a public response result field.
Partial Public Class cアサインPro_予定情報アップロード
    Inherits cアサインPro_連携基本

    Public responseResult As cデータ_アサインPro_レスポンス
End Class
