''' <summary>The viewer's main window: the screen on the left, the users of the last print on the right.</summary>
Public Class f請求viewer_メインフレーム
    Inherits Form

    Public ReadOnly pnlクライアント As New Panel
    Public ReadOnly ListView_利用者 As New ListView

    Public Sub New()
        Text = "請求viewer"
        ClientSize = New Size(760, 480)
        StartPosition = FormStartPosition.CenterScreen
        With ListView_利用者
            .Dock = DockStyle.Right
            .Width = 330
            .View = View.Details
            .FullRowSelect = True
            .GridLines = True
            .Columns.Add("利用者", 120)
            .Columns.Add("様式", 90)
            .Columns.Add("年月", 60)
            .Columns.Add("ページ", 50, HorizontalAlignment.Right)
        End With
        pnlクライアント.Dock = DockStyle.Fill
        Controls.Add(pnlクライアント)
        Controls.Add(ListView_利用者)
    End Sub

End Class
