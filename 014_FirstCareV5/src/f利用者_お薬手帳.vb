''' <summary>
''' Responds to Timer1 ticks with an empty handler, so a tick changes nothing.
''' </summary>
Public Class f利用者_お薬手帳

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

    End Sub
End Class
