''' <summary>
''' A number box: TextBox1 takes digits only, and a period or a leading minus sign where
''' Isピリオドを許可する / Isマイナスを許可する allow it. Text is the box's text.
''' </summary>
Public Class MyNumeric
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents TextBox1 As New TextBox
    Private ReadOnly mToolTip As New ToolTip()
    Private mToolTipText As String = ""
    Private mLastValid As String = ""

    Public Property Isピリオドを許可する As Boolean
    Public Property Isマイナスを許可する As Boolean

    Public Sub New()
        TextBox1.Dock = DockStyle.Fill
        TextBox1.TextAlign = HorizontalAlignment.Right
        TextBox1.ImeMode = ImeMode.Disable
        Controls.Add(TextBox1)
        Me.Height = TextBox1.Height
    End Sub

    Public Property _MyToolTip() As String
        Get
            Return mToolTipText
        End Get
        Set(ByVal value As String)
            mToolTipText = If(value, "")
            mToolTip.SetToolTip(TextBox1, mToolTipText)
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

    Public Overrides Property BackColor() As Color
        Get
            Return TextBox1.BackColor
        End Get
        Set(ByVal value As Color)
            TextBox1.BackColor = value
            MyBase.BackColor = value
        End Set
    End Property

    ''' <summary>True when s may stand in the box: digits, at most one period (if allowed), a minus only in front (if allowed).</summary>
    Public Shared Function Is入力可能(ByVal s As String, ByVal isPeriod As Boolean, ByVal isMinus As Boolean) As Boolean
        If s Is Nothing Then Return True
        Dim periods As Integer = 0
        For i As Integer = 0 To s.Length - 1
            Dim ch As Char = s(i)
            If ch >= "0"c AndAlso ch <= "9"c Then Continue For
            If ch = "."c AndAlso isPeriod Then
                periods += 1
                If periods > 1 Then Return False
                Continue For
            End If
            If ch = "-"c AndAlso isMinus AndAlso i = 0 Then Continue For
            Return False
        Next
        Return True
    End Function

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Char.IsControl(e.KeyChar) Then Exit Sub
        Dim s As String = TextBox1.Text
        Dim candidate As String = s.Substring(0, TextBox1.SelectionStart) & e.KeyChar & s.Substring(TextBox1.SelectionStart + TextBox1.SelectionLength)
        If Not Is入力可能(candidate, Isピリオドを許可する, Isマイナスを許可する) Then e.Handled = True
    End Sub

    ''' <summary>Pasted or set text that breaks the rule is put back to the last valid text.</summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Not Is入力可能(TextBox1.Text, Isピリオドを許可する, Isマイナスを許可する) Then
            TextBox1.Text = mLastValid
            TextBox1.SelectionStart = TextBox1.TextLength
            Exit Sub
        End If
        mLastValid = TextBox1.Text
        OnTextChanged(e)
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        OnClick(e)
    End Sub

End Class
