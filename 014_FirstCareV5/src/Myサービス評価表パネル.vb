''' <summary>
''' The rows of the preventive service evaluation table (one My予防計画書_サービス評価表_行 per goal).
''' </summary>
Public Class Myサービス評価表パネル
    Inherits My予防計画書_行パネル_基本

    Public Sub New()
        タイトル = "目標 ｜ 評価期間 ｜ 目標達成状況 ｜ 達成 ｜ 本人・家族の意見 ｜ 計画作成者の評価 ｜ 今後の方針"
    End Sub

    Protected Overrides Function Create行() As IMultiRowControl
        Return New My予防計画書_サービス評価表_行
    End Function
End Class
