' The support-content sub-report of the evaluation sheet (written for the build), from its caller rpt計画書_評価表,
' which sets DataSource to the row's list of cデータ_計画書2_詳細04_援助内容 and casts it to rpt居宅サービス計画書2Base:
' each サービス内容, then its services with their results and comments (rpt居宅サービス計画書2_Sub行).
Public Class rpt計画書_評価表_Sub援助内容
    Inherits rpt居宅サービス計画書2_Sub行

    Public Sub New()
        MyBase.New(Nothing, 8.700788!, {New 列("Bound_サービス内容", 0, 1.973622!)}, "サービス種別List", 1.973622!, AddressOf New評価表_サービス種別)
    End Sub

End Class
