' Phone-number entry built on a single text box. The Text property, which _My電話番号 also goes
' through, turns a null into a string when read. On assignment it keeps the value only if every
' character passes telValidFormat. KeyDown limits typing to digits, separators and editing keys,
' and the first mouse press after the box gains focus selects all of its text.
Imports FCLib

Public Class MyTel
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property _My電話番号() As String
        Get
            Return Me.Text()
        End Get
        Set(ByVal Value As String)
            Me.Text = Value
        End Set
    End Property

    Overrides Property Text() As String
        Get
            Return fc.s文字関係.Null2String(Me.TextBox1.Text)
        End Get
        Set(ByVal Value As String)
            Me.TextBox1.Text = telValidFormat(fc.s文字関係.Null2String(Value))
        End Set
    End Property

    ''' <summary>
    ''' Checks each character, counting from 1 with Mid. Any character that Is数値 rejects and that is
    ''' not '-', '.' or ',' empties the whole result, so "03-1234-5678" is kept and "03(1234)5678"
    ''' becomes "". An empty value skips the loop and comes back empty.
    ''' </summary>
    Private Function telValidFormat(ByVal value As String) As String
        For i As Integer = 1 To value.Length
            If fc.s文字関係.Is数値(Mid(value, i, 1), True, True) = False Then
                If Mid(value, i, 1) = "-" _
                    Or Mid(value, i, 1) = "." _
                    Or Mid(value, i, 1) = "," Then
                Else
                    Return ""
                End If
            End If
        Next

        Return value
    End Function

    '--------------------------------------------------------------------------
    Private mIsGotFocus As Boolean = False

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        mIsGotFocus = True
    End Sub

    Private Sub TextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox1.MouseDown
        With Me.TextBox1
            ' The flag limits select-all to the first click after focus arrives; later clicks
            ' place the caret normally.
            If mIsGotFocus Then
                Debug.Print("MyTel TextBox GotFocus!!!!!!")
                .SelectionStart = 0
                .SelectionLength = .Text.Length
                mIsGotFocus = False
            End If
        End With
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Dim bOK As Boolean = False

        ' Top-row digits count only without Shift, while numpad digits count regardless.
        If System.Windows.Forms.Keys.D0 <= e.KeyCode And e.KeyCode <= System.Windows.Forms.Keys.D9 And Not e.Shift Then
            bOK = True
        ElseIf System.Windows.Forms.Keys.NumPad0 <= e.KeyCode And e.KeyCode <= System.Windows.Forms.Keys.NumPad9 Then
            bOK = True

        ElseIf e.KeyCode = System.Windows.Forms.Keys.Delete Or e.KeyCode = System.Windows.Forms.Keys.Back Or e.KeyCode = System.Windows.Forms.Keys.Right Or e.KeyCode = System.Windows.Forms.Keys.Left Then
            Exit Sub

        ElseIf e.KeyCode = System.Windows.Forms.Keys.Subtract Or e.KeyCode = System.Windows.Forms.Keys.OemMinus Or e.KeyCode = System.Windows.Forms.Keys.Oemcomma Or e.KeyCode = System.Windows.Forms.Keys.Decimal Or e.KeyCode = System.Windows.Forms.Keys.OemPeriod Then
            Exit Sub
        Else
            ' Any key not matched above, such as a letter, is suppressed before it reaches the
            ' text box.
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub MyTel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
