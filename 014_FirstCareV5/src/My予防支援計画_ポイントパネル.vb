''' <summary>
''' The support point block of the support plan table (one My予防支援計画_ポイント行 per support).
''' </summary>
Public Class My予防支援計画_ポイントパネル
    Inherits My予防計画書_行パネル_基本

    Public Sub New()
        タイトル = "支援のポイント ｜ インフォーマルサービス ｜ 介護保険サービス ｜ サービス種別 ｜ 事業所 ｜ 期間"
    End Sub

    Protected Overrides Function Create行() As IMultiRowControl
        Return New My予防支援計画_ポイント行
    End Function
End Class
