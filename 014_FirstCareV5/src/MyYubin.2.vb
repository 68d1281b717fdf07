Partial Public Class MyYubin

    ''' <summary>The address from the program's postcode dictionary (fc_.fcDll郵便番号辞書: prefecture, city and area, tab-separated).</summary>
    Private Sub Find住所(ByVal code As String, ByRef addr As Yubin_Address)
        If fc_.fcDll郵便番号辞書 Is Nothing Then Exit Sub
        Dim parts() As String = Split(fc_.fcDll郵便番号辞書.GetJusyo(code, ""), vbTab)
        parts = FCLib.fc.s文字関係.RedimPreserve(parts, 2)
        If parts(0) & parts(1) & parts(2) = "" Then Exit Sub
        addr = New Yubin_Address With {.PrefectureKanji = parts(0), .CityKanji = parts(1), .AreaKanji = parts(2)}
    End Sub

End Class
