''' <summary>
''' The RichTextBox the record rows show their text in. KaigyoMode says whether the Enter key
''' starts a new line (True) or is left to the form (False).
''' </summary>
Public Class myRichTextBox
    Inherits System.Windows.Forms.RichTextBox

    Public Property KaigyoMode As Boolean = True

    Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
        If (keyData And Keys.KeyCode) = Keys.Enter AndAlso Not KaigyoMode Then Return False
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso Not KaigyoMode Then e.SuppressKeyPress = True
        MyBase.OnKeyDown(e)
    End Sub
End Class
