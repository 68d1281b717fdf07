''' <summary>The program's drop-down list (screens fill Items with cComboData and read SelectedItem / SelectedIndex).</summary>
Public Class cMyComboBox
    Inherits System.Windows.Forms.ComboBox
End Class
