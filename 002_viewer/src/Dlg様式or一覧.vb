''' <summary>After loading: print the forms or the list.</summary>
Public Class Dlg様式or一覧
    Inherits Form

    Public IsClick一覧 As Boolean = False
    Private ReadOnly btn様式 As New Button With {.Text = "様式印刷", .Location = New Point(20, 50), .Size = New Size(110, 32), .DialogResult = DialogResult.OK}
    Private ReadOnly btn一覧 As New Button With {.Text = "一覧印刷", .Location = New Point(150, 50), .Size = New Size(110, 32), .DialogResult = DialogResult.OK}

    Public Sub New()
        Text = "印刷"
        ClientSize = New Size(280, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(New Label With {.Text = "印刷する形式を選んでください。", .Location = New Point(20, 15), .AutoSize = True})
        Controls.AddRange(New Control() {btn様式, btn一覧})
        AddHandler btn一覧.Click, Sub() IsClick一覧 = True
    End Sub

End Class
