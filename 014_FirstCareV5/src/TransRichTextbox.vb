''' <summary>
''' Read-only rich text that grows to show all its lines (the body of a FAX 連絡票 search result,
''' where found words are coloured through RichTextBox1).
''' </summary>
Public Class TransRichTextbox
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents RichTextBox1 As New RichTextBox

    Public Sub New()
        With RichTextBox1
            .Dock = DockStyle.Fill
            .ReadOnly = True
            .BorderStyle = BorderStyle.None
            .ScrollBars = RichTextBoxScrollBars.None
        End With
        Controls.Add(RichTextBox1)
    End Sub

    ''' <summary>The text; the control's height follows its line count.</summary>
    Public Property _Text() As String
        Get
            Return RichTextBox1.Text
        End Get
        Set(value As String)
            RichTextBox1.Text = If(value, "")
            Dim lines As Integer = Math.Max(1, RichTextBox1.Text.Replace(vbCr, "").Split(CChar(vbLf)).Length)
            Height = lines * (RichTextBox1.Font.Height + 1) + 6
        End Set
    End Property
End Class
