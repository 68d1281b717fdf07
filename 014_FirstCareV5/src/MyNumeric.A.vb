''' <summary>
''' _MyTextChanged: raised after each accepted change of the box's text, with the inner text box as
''' sender (the amount screens recompute their tax-inclusive amount from it and find this box as its Parent).
''' </summary>
Partial Public Class MyNumeric

    Public Event _MyTextChanged(ByVal sender As Object, ByVal e As EventArgs)

    Private Sub MyNumeric_TextChanged(sender As Object, e As EventArgs) Handles Me.TextChanged
        RaiseEvent _MyTextChanged(TextBox1, e)
    End Sub

End Class
