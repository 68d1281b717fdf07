''' <summary>
''' The assessment block of the support plan table (one My予防支援計画_アセスメント行 per area).
''' </summary>
Public Class My予防支援計画_アセスメントパネル
    Inherits My予防計画書_行パネル_基本

    Public Sub New()
        タイトル = "アセスメント領域と現在の状況 ｜ 本人・家族の意欲・意向 ｜ 課題 有無 ｜ 領域における課題"
    End Sub

    Protected Overrides Function Create行() As IMultiRowControl
        Return New My予防支援計画_アセスメント行
    End Function
End Class
