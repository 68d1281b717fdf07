' Written from its caller (MyComboButton: the "(直接入力)" item asks for a value of its own).
''' <summary>
''' Asks for a value typed directly instead of picked from a combo button's list: a number box of at most
''' 桁数 digits followed by the unit (単位). OK hands the text back in Value.
''' </summary>
Public Class dlgComboButton

    ''' <summary>The value shown when the dialog opens and the one typed when it closes with OK.</summary>
    Public Property Value As String
        Get
            Return txtValue.Text
        End Get
        Set(ByVal v As String)
            txtValue.Text = If(v, "")
        End Set
    End Property

    ''' <summary>The unit shown after the box.</summary>
    Public Property 単位 As String
        Get
            Return lbl単位.Text
        End Get
        Set(ByVal v As String)
            lbl単位.Text = If(v, "")
        End Set
    End Property

    ''' <summary>The most digits the box takes (0: no limit).</summary>
    Public Property 桁数 As Integer
        Get
            Return txtValue.MaxLength
        End Get
        Set(ByVal v As Integer)
            txtValue.MaxLength = If(v > 0, v, 32767)
        End Set
    End Property

    Private Sub txtValue_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValue.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    Private Sub dlgComboButton_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtValue.SelectAll()
        txtValue.Focus()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
