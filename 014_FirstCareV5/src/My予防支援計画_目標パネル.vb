''' <summary>
''' The goal block of the support plan table (one My予防支援計画_目標行 per issue).
''' </summary>
Public Class My予防支援計画_目標パネル
    Inherits My予防計画書_行パネル_基本

    Public Sub New()
        タイトル = "総合的課題 ｜ 具体策についての意向・提案 ｜ 本人・家族の意向 ｜ 目標"
    End Sub

    Protected Overrides Function Create行() As IMultiRowControl
        Return New My予防支援計画_目標行
    End Function
End Class
