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
