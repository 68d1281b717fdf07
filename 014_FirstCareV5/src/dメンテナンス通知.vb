''' <summary>
''' The shape the start-up maintenance notices share: messages (one label a line) over an optional
''' read-only list, and an OK button (DialogResult.OK) with an optional second button (Cancel).
''' </summary>
Public Class dメンテナンス通知
    Inherits System.Windows.Forms.Form

    Protected ReadOnly pnlメッセージ As New FlowLayoutPanel With {.Dock = DockStyle.Top, .FlowDirection = FlowDirection.TopDown, .AutoSize = True, .WrapContents = False, .Padding = New Padding(12)}
    Protected ReadOnly txtリスト As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False}
    Protected ReadOnly pnlボタン As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 44, .Padding = New Padding(8)}
    Public ReadOnly OK_Button As New Button With {.Text = "OK", .Size = New Size(120, 28), .DialogResult = DialogResult.OK}
    Public ReadOnly Cancel_Button As New Button With {.Size = New Size(160, 28), .DialogResult = DialogResult.Cancel}

    ''' <param name="isリスト">shows the list box under the messages</param>
    ''' <param name="cancelText">the second button's text; Nothing for none</param>
    Public Sub New(ByVal title As String, ByVal isリスト As Boolean, ByVal cancelText As String, ByVal ParamArray messages() As String)
        Me.Text = title
        Me.StartPosition = FormStartPosition.CenterParent
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(640, If(isリスト, 420, 200))
        Me.Font = New Font("MS UI Gothic", 10.0!)
        For Each m As String In messages
            Add行(m)
        Next
        pnlボタン.Controls.Add(OK_Button)
        If cancelText IsNot Nothing Then
            Cancel_Button.Text = cancelText
            pnlボタン.Controls.Add(Cancel_Button)
            Me.CancelButton = Cancel_Button
        End If
        Me.AcceptButton = OK_Button
        If isリスト Then Me.Controls.Add(txtリスト)
        Me.Controls.Add(pnlボタン)
        Me.Controls.Add(pnlメッセージ)
    End Sub

    Protected Function Add行(ByVal text As String) As Label
        Dim l As New Label With {.Text = text, .AutoSize = True, .MaximumSize = New Size(610, 0), .Margin = New Padding(0, 2, 0, 2)}
        pnlメッセージ.Controls.Add(l)
        Return l
    End Function

End Class
