''' <summary>
''' The side lists' and screens' method-form lookups of an office: whether it provides a service type
''' (TantoService) and, as its default property, what its settings for a service type still lack
''' (_pエラー情報).
''' </summary>
Partial Public Class cCashJigyosyo

    Public Function GetTantoService(ByVal iサービス種類 As Integer) As Boolean
        Return TantoService(iサービス種類)
    End Function

    Public Function GetTantoService(ByVal iサービス種類 As String) As Boolean
        Return TantoService(iサービス種類)
    End Function

    Default Public ReadOnly Property Item(ByVal iサービス種類 As String) As List(Of String)
        Get
            Return _pエラー情報(iサービス種類)
        End Get
    End Property

End Class
