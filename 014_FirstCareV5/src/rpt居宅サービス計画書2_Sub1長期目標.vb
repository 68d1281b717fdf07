' The long-term goal sub-report of care plan sheet 2 (written for the build), from its caller rpt居宅サービス計画書2
' (New(plan sheet 1, the row's goal list), cast to rpt居宅サービス計画書2Base): each goal and its period, then its
' short-term goals, their periods and their support contents with the services (rpt居宅サービス計画書2_Sub行).
Public Class rpt居宅サービス計画書2_Sub1長期目標
    Inherits rpt居宅サービス計画書2_Sub行

    Public Sub New(ByVal arg計画書1 As cデータ_計画書_計画書1, ByVal arg長期目標 As List(Of cデータ_計画書2_詳細02_長期目標))
        MyBase.New(arg長期目標, 9.551182!, {New 列("Bound_長期目標", 0, 1.220473!), New 列("Bound_長期目標_期間_略形式", 1.220473!, 0.72126!)},
                   "短期目標List", 1.941733!, AddressOf New計画書2_短期目標)
    End Sub

End Class
