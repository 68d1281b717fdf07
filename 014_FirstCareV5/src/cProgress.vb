''' <summary>
''' Offers Show, SetMax and SetMessage, but none of them changes any state or display.
''' </summary>
Public Class cProgress
    Public Sub Show(Optional ByVal msg As String = "準備中です...", Optional ByVal isDisableButton As Boolean = False)
    End Sub

    Public Sub SetMax(ByVal value As Integer)

    End Sub

    Public Sub SetMessage(ByVal incValue As Long, ByVal msg As String)

    End Sub
End Class
