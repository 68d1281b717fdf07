''' <summary>
''' _MyTextChanged: raised after each accepted change of the box's text (the amount screens
''' recompute their tax-inclusive amount from it).
''' </summary>
Partial Public Class MyNumeric

    Public Event _MyTextChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub MyNumeric_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        RaiseEvent _MyTextChanged(Me, e)
    End Sub

End Class
