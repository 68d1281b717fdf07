Partial Public Class cCashJigyosyo
    ''' <summary>Whether the office gives the service type (its TantoService), in the method form the office lists call.</summary>
    Public Function GetTantoService(ByVal iサービス種類 As Integer) As Boolean
        Return TantoService(iサービス種類)
    End Function
End Class
