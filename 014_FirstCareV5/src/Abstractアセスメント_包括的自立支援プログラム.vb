' Printing of the 包括的自立支援プログラム assessment, written from its caller in Dlg印刷_アセスメント (GoPrint with the chosen 在宅の検討 record, then the cell preview of m印刷処理.PrintDataListOfList) and the data classes' PrintKeikakusyo and related-sheet list (ケアチェック表1 to 7 by 登録Seq番号).
Public MustInherit Class Abstractアセスメント_包括的自立支援プログラム

    ''' <summary>
    ''' Adds the base sheet of the assessment and then its seven care-check sheets to
    ''' m印刷処理.PrintDataListOfList; a sheet without a record or a print layout adds nothing.
    ''' </summary>
    Public Shared Sub GoPrint(ByVal K As cデータ_包括的自立支援プログラム_在宅の検討)
        If K Is Nothing Then Return
        If m印刷処理.PrintDataListOfList Is Nothing Then m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim printWidth As Integer = m印刷処理.PrintableSize.Width
        K.PrintKeikakusyo(printWidth, K)

        Dim related As New List(Of cデータ_基本)
        K.Create新規作成時_関連データリストインスタンス(related, Nothing)
        For Each d As cデータ_基本 In related
            Dim sheet As Abstractデータ_アセスメント_包括的自立支援プログラム = TryCast(d, Abstractデータ_アセスメント_包括的自立支援プログラム)
            If sheet Is Nothing Then Continue For
            If Not sheet.LoadData("", sheet.SQL_Find, "") Then Continue For
            sheet.PrintKeikakusyo(printWidth, K)
        Next
    End Sub

End Class
