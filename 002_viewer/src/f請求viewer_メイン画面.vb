''' <summary>The viewer's screen: load CSVs, print the forms or the list, the print settings and the list of forms loaded.</summary>
Public Class f請求viewer_メイン画面
    Inherits Form

    Public ReadOnly btnデータ読み込み As New Button With {.Name = "btnデータ読み込み", .Text = "データ読み込み", .Location = New Point(12, 12), .Size = New Size(120, 30)}
    Public ReadOnly btn様式印刷 As New Button With {.Name = "btn様式印刷", .Text = "様式印刷", .Location = New Point(12, 55), .Size = New Size(120, 30)}
    Public ReadOnly btn一覧印刷 As New Button With {.Name = "btn一覧印刷", .Text = "一覧印刷", .Location = New Point(12, 98), .Size = New Size(120, 30)}
    Public ReadOnly btn印刷設定 As New Button With {.Name = "btn印刷設定", .Text = "印刷設定", .Location = New Point(12, 141), .Size = New Size(120, 30)}
    Public ReadOnly ListView_様式 As New ListView With {.Location = New Point(145, 12), .Size = New Size(270, 440), .MultiSelect = False, .HideSelection = False}

    Public Sub New()
        Text = "請求viewer"
        ClientSize = New Size(430, 465)
        Controls.AddRange(New Control() {btnデータ読み込み, btn様式印刷, btn一覧印刷, btn印刷設定, ListView_様式})
    End Sub

End Class
