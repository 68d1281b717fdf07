''' <summary>
''' A multi-line text box without a frame that grows by whole lines: its height is fontHeight times
''' the larger of 行数 (the rows it always shows), the rows its text takes (入力行数) and the row
''' count of its group (グループ最大行数, set by screens that line several boxes up; ChangeHeight applies it).
''' _hasMaxHeight keeps it at 行数 rows (the text scrolls).
''' </summary>
Public Class TransTextbox
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents TextBox1 As New TextBox
    Friend ToolTip1 As New ToolTip
    Private m行数 As Integer = 1
    Private mグループ最大行数 As Integer = 0
    Private m入力行数 As Integer = 0
    Private mHasMaxHeight As Boolean

    Public Sub New()
        TextBox1.Multiline = True
        TextBox1.WordWrap = True
        TextBox1.BorderStyle = BorderStyle.None
        TextBox1.ScrollBars = ScrollBars.None
        TextBox1.Dock = DockStyle.Fill
        Controls.Add(TextBox1)
    End Sub

    Public Property _MyText() As String
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Overrides Property Text() As String
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As String)
            TextBox1.Text = value
        End Set
    End Property

    Public Property MaxLength() As Integer
        Get
            Return TextBox1.MaxLength
        End Get
        Set(ByVal value As Integer)
            TextBox1.MaxLength = value
        End Set
    End Property

    Public Property ScrollBars() As ScrollBars
        Get
            Return TextBox1.ScrollBars
        End Get
        Set(ByVal value As ScrollBars)
            TextBox1.ScrollBars = value
        End Set
    End Property

    Public Property _BackColor() As Color
        Get
            Return TextBox1.BackColor
        End Get
        Set(ByVal value As Color)
            TextBox1.BackColor = value
        End Set
    End Property

    Public Property _ReadOnly() As Boolean
        Get
            Return TextBox1.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            TextBox1.ReadOnly = value
        End Set
    End Property

    Public Property _hasMaxHeight() As Boolean
        Get
            Return mHasMaxHeight
        End Get
        Set(ByVal value As Boolean)
            mHasMaxHeight = value
            ChangeHeight()
        End Set
    End Property

    ''' <summary>The rows the box always shows.</summary>
    Public Property 行数() As Integer
        Get
            Return m行数
        End Get
        Set(ByVal value As Integer)
            m行数 = Math.Max(1, value)
            ChangeHeight()
        End Set
    End Property

    ''' <summary>The rows of the tallest box in the group the screen lines this box up with (0: none).</summary>
    Public Property グループ最大行数() As Integer
        Get
            Return mグループ最大行数
        End Get
        Set(ByVal value As Integer)
            mグループ最大行数 = value
        End Set
    End Property

    ''' <summary>The height of one line of text.</summary>
    Public ReadOnly Property fontHeight() As Integer
        Get
            Return TextBox1.Font.Height
        End Get
    End Property

    ''' <summary>The rows the text takes at the box's width (its own line breaks and the wrapped lines), at
    ''' least the rows the designer sets for the box.</summary>
    Public Property 入力行数() As Integer
        Set(ByVal value As Integer)
            m入力行数 = Math.Max(0, value)
        End Set
        Get
            Dim width As Integer = TextBox1.ClientSize.Width
            If width <= 0 Then width = Me.Width
            Dim rows As Integer = 0
            For Each line As String In TextBox1.Text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)
                Dim w As Integer = TextRenderer.MeasureText(line, TextBox1.Font, New Size(Integer.MaxValue, Integer.MaxValue), TextFormatFlags.NoPadding).Width
                rows += Math.Max(1, CInt(Math.Ceiling(w / Math.Max(1, width))))
            Next
            Return Math.Max(rows, m入力行数)
        End Get
    End Property

    ''' <summary>Sets the height to the rows the box needs (see the class summary).</summary>
    Public Sub ChangeHeight()
        Dim rows As Integer = m行数
        If Not mHasMaxHeight Then rows = Math.Max(rows, Math.Max(入力行数, mグループ最大行数))
        Dim h As Integer = fontHeight * rows
        If Me.Height <> h Then Me.Height = h
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ChangeHeight()
        OnTextChanged(e)
    End Sub

    ''' <summary>Mono gives the inner box its one-line height when its window is made inside a box already
    ''' shown (a row added to a visible list): it fills the box again.</summary>
    Private Sub TextBox1_HandleCreated(sender As Object, e As EventArgs) Handles TextBox1.HandleCreated
        PerformLayout()
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        OnClick(e)
    End Sub

End Class
