''' <summary>
''' 新規作成_福祉用具[20]
''' </summary>
Public Class d新規作成_福祉用具
    ''' <summary>
    ''' Placeholder shown in TextBox1 while it has no real input; any text equal to it, even if
    ''' typed, is treated as empty by the handlers below.
    ''' </summary>
    Public SampleText As String = "商品コード"
    Private SampleTextColor As Color = Color.Gray
    Private DefaultTextColor As Color

    Public Sub New()
        InitializeComponent()
        Me.TextBox1.ImeMode = Windows.Forms.ImeMode.On
        Me.TextBox1.MaxLength = 20
        Me.TextBox1.Text = Me.SampleText
        ' Captured before the box is turned gray, so Enter and Leave can restore the normal
        ' colour.
        Me.DefaultTextColor = Me.TextBox1.ForeColor
        Me.TextBox1.ForeColor = Me.SampleTextColor
        Me.CheckBox1.Checked = True
        Me.OK_Button.Focus()
      End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.TextBox1.Text <> Me.SampleText Then
            ' A string passes only if its byte length, as counted by the library call, equals its
            ' character count, so any character counted as more than one byte is rejected.
            If Len(Me.TextBox1.Text) <> FCLib.fc.s文字関係.ByteLengthFromString(Me.TextBox1.Text) Then
                MsgBox("「商品コード」は半角で入力してください。")
                Exit Sub
            End If
        End If
        If Me.RadioButton1.Checked = True AndAlso Me.TextBox1.Text.Length <> 0 Then
            ' The text is all spaces exactly when its length equals its space count, e.g. "   "
            ' gives 3 = 3 and is rejected; empty text skips this check.
            If Me.TextBox1.Text.Length = Me.TextBox1.Text.Count(Function(c) c = " ") Then
                MsgBox("「商品コード」はスペース以外を入力してください。")
                Exit Sub
            End If
        End If

        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
      ' Clears the placeholder and disables the IME so the code is typed half-width.
      If Me.TextBox1.Text = Me.SampleText Then
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBox1.Text = String.Empty
        Me.TextBox1.ForeColor = Me.DefaultTextColor
      End If
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
      ' Empty text falls to the else branch, which puts the placeholder back.
      If Me.TextBox1.Text.Length > 0 AndAlso Me.TextBox1.Text <> Me.SampleText Then
        Me.TextBox1.ForeColor = Me.DefaultTextColor
      Else
        Me.TextBox1.ImeMode = System.Windows.Forms.ImeMode.On
        Me.TextBox1.Text = Me.SampleText
        Me.TextBox1.ForeColor = Me.SampleTextColor
      End If
    End Sub

    Private Sub TextBox1_VisibleChanged(sender As Object, e As EventArgs) Handles TextBox1.VisibleChanged
        If Me.TextBox1.Visible = True Then
            ' Moving focus through TextBox1 to OK_Button fires Enter then Leave, so a box emptied
            ' by RadioButton2 shows the placeholder again.
            Me.TextBox1.Focus()
            Me.OK_Button.Focus()
        End If
    End Sub

    Private Sub RadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        If Me.RadioButton1.Checked Then
            Me.TextBox1.Visible = True
            Me.Label1.Visible = True
            Me.CheckBox1.Visible = True
            Me.CheckBox1.Checked = True
        Else
            Me.TextBox1.Visible = False
            Me.Label1.Visible = False
            Me.TextBox1.Text = String.Empty
            Me.CheckBox1.Visible = False
        End If
    End Sub

End Class
