' Containers the code reads above a control (a balloon's office label: c吹き出し_画面_共通.Showツールチップ; the mail
' screen's staff combo: its Parent is shown to administrators only), for the forms written for the build.
Friend Module m枠に入れる
    ''' <summary>Nests the control in 段数 panels at its place and size; gives back the outermost, for the form to add.</summary>
    Friend Function 枠に入れる(ByVal c As Control, ByVal 段数 As Integer) As Control
        For i As Integer = 1 To 段数
            Dim p As New Panel With {.Location = c.Location, .Size = c.Size}
            c.Location = Point.Empty : p.Controls.Add(c) : c = p
        Next
        Return c
    End Function
End Module
