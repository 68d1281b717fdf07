Partial Public Class cCashJigyosyo

    ''' <summary>the service types callers name to ask whether the office serves them (GetTantoService)</summary>
    Public Enum EnmTantoService
        介護予防支援 = 46
    End Enum

End Class
