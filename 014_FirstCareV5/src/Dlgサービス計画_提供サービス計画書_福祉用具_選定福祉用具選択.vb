''' <summary>
''' Declares the equipment selection dialog class; this body adds no members, fields or behavior.
''' </summary>
Public Class Dlgサービス計画_提供サービス計画書_福祉用具_選定福祉用具選択

End Class
