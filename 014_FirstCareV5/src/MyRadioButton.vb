''' <summary>The program's radio button (screens set it like a RadioButton and read Checked / handle CheckedChanged).</summary>
Public Class MyRadioButton
    Inherits System.Windows.Forms.RadioButton
End Class
