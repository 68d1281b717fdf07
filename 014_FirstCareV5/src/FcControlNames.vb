' Screens written when the program's input parts sat in other namespaces name them there
' (CustomControl.MyButton, CustomControls.MyHistoryCombo,
' libmy3Dパネル.My3Dパネル). These names are the program's own controls (the rest in FcControlNames.2.vb).

Namespace libmy3Dパネル
    Public Class My3Dパネル
        Inherits Global.FirstCareV5.My3Dパネル
    End Class
End Namespace
