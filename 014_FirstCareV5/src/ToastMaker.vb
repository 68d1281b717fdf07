' Written from its caller (d利用者情報_各種登録情報のアップロード shows "started" and "finished" notices with it and awaits them).
''' <summary>
''' Short notices shown at the lower right of the screen for a given time: a borderless top-most
''' window with a caption and a message. The returned task ends when the notice has closed.
''' </summary>
Public Module ToastMaker

    ''' <summary>A "working" notice (owner: the form it is shown over, Nothing for none).</summary>
    Public Function Show処理中(ByVal milliseconds As Integer, ByVal message As String, ByVal owner As Form, Optional ByVal caption As String = "") As Task
        Return Show(milliseconds, message, caption, Color.FromArgb(255, 250, 205), owner)
    End Function

    ''' <summary>An information notice.</summary>
    Public Function ShowInfomation(ByVal milliseconds As Integer, ByVal message As String, Optional ByVal owner As Form = Nothing, Optional ByVal caption As String = "") As Task
        Return Show(milliseconds, message, caption, Color.FromArgb(224, 255, 224), owner)
    End Function

    Private Async Function Show(ByVal milliseconds As Integer, ByVal message As String, ByVal caption As String, ByVal back As Color, ByVal owner As Form) As Task
        Dim f As New Form With {
            .FormBorderStyle = FormBorderStyle.None,
            .ShowInTaskbar = False,
            .TopMost = True,
            .StartPosition = FormStartPosition.Manual,
            .BackColor = back,
            .Size = New Size(320, 90)}
        Dim lblCaption As New Label With {.Text = If(caption, ""), .Dock = DockStyle.Top, .Height = 22, .Font = New Font(f.Font, FontStyle.Bold)}
        Dim lblMessage As New Label With {.Text = If(message, ""), .Dock = DockStyle.Fill}
        f.Controls.Add(lblMessage)
        f.Controls.Add(lblCaption)
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        f.Location = New Point(area.Right - f.Width - 8, area.Bottom - f.Height - 8)
        If owner IsNot Nothing Then f.Show(owner) Else f.Show()
        Try
            Await Task.Delay(Math.Max(0, milliseconds))
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Function

End Module
