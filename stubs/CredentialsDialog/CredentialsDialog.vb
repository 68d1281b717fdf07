' Stand-in for System.Windows.Forms.CredentialsDialog (Windows credential prompt, CredUI), which
' is not to be had here: a plain form asking the user name and password, members as 004 calls them.
Namespace System.Windows.Forms
    Public Class CredentialsDialog
        Implements IDisposable

        Private ReadOnly form_ As New Form
        Private ReadOnly userBox_ As New TextBox With {.Left = 12, .Top = 52, .Width = 300}
        Private ReadOnly passwordBox_ As New TextBox With {.Left = 12, .Top = 80, .Width = 300, .UseSystemPasswordChar = True}
        Private ReadOnly saveBox_ As New CheckBox With {.Left = 12, .Top = 106, .Width = 300, .Text = "資格情報を保存する"}

        Public Sub New(caption As String, message As String, userName As String)
            Me.Caption = caption
            form_.Text = caption
            form_.ClientSize = New System.Drawing.Size(324, 170)
            form_.FormBorderStyle = FormBorderStyle.FixedDialog
            form_.StartPosition = FormStartPosition.CenterScreen
            Dim ok As New Button With {.Text = "OK", .Left = 156, .Top = 134, .DialogResult = DialogResult.OK}
            Dim cancel As New Button With {.Text = "キャンセル", .Left = 237, .Top = 134, .DialogResult = DialogResult.Cancel}
            userBox_.Text = userName
            form_.Controls.AddRange({New Label With {.Left = 12, .Top = 8, .Width = 300, .Height = 40, .Text = message}, userBox_, passwordBox_, saveBox_, ok, cancel})
            form_.AcceptButton = ok
            form_.CancelButton = cancel
        End Sub

        Public ReadOnly Property Caption As String
        Public Property ValidatePassword As Boolean

        Public Property SaveChecked As Boolean
            Get
                Return saveBox_.Checked
            End Get
            Set(value As Boolean)
                saveBox_.Checked = value
            End Set
        End Property

        Public ReadOnly Property UserName As String
            Get
                Return userBox_.Text
            End Get
        End Property

        Public ReadOnly Property Password As String
            Get
                Return passwordBox_.Text
            End Get
        End Property

        Public Function ShowDialog() As DialogResult
            Do
                Dim result = form_.ShowDialog()
                If result <> DialogResult.OK OrElse Not ValidatePassword OrElse Password.Length > 0 Then Return result
            Loop
        End Function

        ''' <summary>Windows keeps confirmed credentials in its store; nothing is stored here.</summary>
        Public Sub ConfirmCredentials(confirm As Boolean)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            form_.Dispose()
        End Sub
    End Class
End Namespace
