''' <summary>List printing for facilities: the usual list or the list of the medical part.</summary>
Public Class dlg一覧印刷選択
    Inherits Form

    Public Is選択_従来の一覧印刷 As Boolean = True
    Private ReadOnly btn従来 As New Button With {.Text = "従来の一覧印刷", .Location = New Point(20, 50), .Size = New Size(130, 32), .DialogResult = DialogResult.OK}
    Private ReadOnly btn医療分 As New Button With {.Text = "医療分一覧印刷", .Location = New Point(170, 50), .Size = New Size(130, 32), .DialogResult = DialogResult.OK}

    Public Sub New()
        Text = "一覧印刷"
        ClientSize = New Size(320, 100)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(New Label With {.Text = "印刷する一覧を選んでください。", .Location = New Point(20, 15), .AutoSize = True})
        Controls.AddRange(New Control() {btn従来, btn医療分})
        AddHandler btn医療分.Click, Sub() Is選択_従来の一覧印刷 = False
    End Sub

End Class
