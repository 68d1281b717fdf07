Imports FCLib
Imports FirstCareV5

''' <summary>
''' Text typed on several lines (issue 50): under Mono a multi-line text box gives Enter as a lone LF; the
''' screen's text reaches the code as CR LF, so the print's wrapping (split at CR LF) keeps the typed lines; on
''' DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub DiaryEntry_TypedWithLf_PrintsLineByLine()
        ' A 業務日誌 row as the screen reads it back, its 内容 typed a, Enter, b … as Mono's text box gives it.
        Dim gyo As New My日常業務_日誌_行
        gyo.項目.ComboBox1.Text = "訪問"
        gyo.内容.Text = "9:00 訪問" & vbLf & "10:30 会議" & vbLf & "13:00 モニタリング" & vbLf & "15:00 記録"
        gyo.Screen2Data()
        Dim diary As New cデータ_日常業務_日誌_基本 With {
            .詳細_日常業務_日誌行データ = {DirectCast(gyo.mData, cデータ_日常業務_日誌_詳細)}}

        Dim pages As New List(Of List(Of c印刷_Cell))
        diary.PrintKeikakusyoTate("事業所", pages)

        Dim texts = pages.SelectMany(Function(p) p).Select(Function(c) c.Text1).ToList()
        For Each line In {"9:00 訪問", "10:30 会議", "13:00 モニタリング", "15:00 記録"}
            Assert.Contains(line, texts)
        Next
        ' Stored as a Windows box's text is (a dialog's own EncodeChar of its box's text, or the save of a row).
        Assert.Equal("9:00 訪問&r_&l_10:30 会議&r_&l_13:00 モニタリング&r_&l_15:00 記録", fc.s文字関係.EncodeChar(gyo.内容.Text, True))
    End Sub

End Class
