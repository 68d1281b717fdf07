''' <summary>The page bar of the older provider-plan screens: the provider-plan page bar (basic information, user situation).</summary>
Public Class My提供_計画書PageButton
    Inherits Abstract提供サービス計画書ページ切り替えボタン
End Class
