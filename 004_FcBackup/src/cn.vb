''' <summary>
''' 値と表示文字列の組 (コンボボックスの項目)
''' </summary>
Public Class cn(Of TValue, TText)
    Public Sub New(value As TValue, text As TText)
        Me.Value = value
        Me.Text = text
    End Sub
    Public ReadOnly Property Value As TValue
    Public ReadOnly Property Text As TText
End Class
