' The program's own controls under the namespaces older screens name them in (see FcControlNames.vb).

Namespace CustomControl
    Public Class MyButton
        Inherits Global.FirstCareV5.MyButton
    End Class
End Namespace

Namespace CustomControls
    Public Class MyHistoryCombo
        Inherits Global.FirstCareV5.MyHistoryCombo
    End Class
End Namespace

Namespace My.FcInputParts
    Public Class MyButton
        Inherits Global.FirstCareV5.MyButton
    End Class
    Public Class MyDate
        Inherits Global.FirstCareV5.MyDate
    End Class
    Public Class MyHistoryCombo
        Inherits Global.FirstCareV5.MyHistoryCombo
    End Class
End Namespace
