' Builds the print cells for the special visiting-nursing instruction sheet. Four text sections
' are each wrapped into one c複数行 inside a fresh list. They are passed to m_PrintShizisyoBody3 in
' order: 病状・主訴, 留意事項及び指示事項, 点滴注射指示内容 and 緊急時の連絡先等. Every call gets the same RefTop, i書き込み行 and
' 印刷可. The 指示欄 block is added last, on a new list when RefTop has reached 2100. PrintHeader then
' numbers and stamps every stored page and the current one.
Imports FCLib.m印刷処理

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書

    '初入院や退院（院内・院外）におけるカンファレンス等、様々な場面で情報と方針の共有が重要となります。指示内容の徹底や事故防止等に十分ご配慮ください。
    Private Sub Print特別Shizisyo(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                          ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell),
                          ByRef RefTop As Integer, 印刷種別 As Integer,
                          ByVal iIsヘッダー印刷なし As Boolean)
        Dim 印刷可 As List(Of List(Of c印刷_Cell)) = New List(Of List(Of c印刷_Cell))
        Dim lst印刷すべきデータ2 As List(Of List(Of c複数行)) = New List(Of List(Of c複数行))
        Dim iList印刷すべき複数行 As List(Of c複数行) = New List(Of c複数行)
        Dim oneStrTemp As c複数行 = New c複数行

        Dim MaxCount As Integer = 0
        Dim ary印刷すべき行数(0) As Integer '空の配列を作る

        MaxCount = 0
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        Dim i書き込み行 As Integer = 0
        ' The shared write-line counter is zeroed before the first section is laid out.
        Int1ページ目書き込み行 = 0
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))

#Region "病状・主訴"
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence(" 病状・主訴", 6, vbCrLf, False)
        ' This first body gets a fixed 5, while each later section passes a value computed from
        ' the remaining space.
        oneStrTemp.本文 = 行指定MakeSentence(特別_病状主訴, 55, 5)
        ' ReDim Preserve keeps the wrapped lines and sets the body array's upper bound to 行数.
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, False, False)
#End Region
        Dim i書き込み可能行数 As Integer = 0
        Dim i印刷可能行数 As Integer = 0


#Region "指示内容"
        ' One is subtracted before the zero check here. Example: a result of 4 gives 3; a result
        ' of 1 gives 0, which is replaced by Int2ページ目以降行数 and then clamped to at most 5.
        i書き込み可能行数 = Me.Int書き込み可能行数(i書き込み行)
        i書き込み可能行数 -= 1
        If i書き込み可能行数 <= 0 Then
            i書き込み可能行数 = Int2ページ目以降行数
        End If

        i印刷可能行数 = Math.Max(1, i書き込み可能行数)
        i印刷可能行数 = Math.Min(5, i印刷可能行数)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence(" 留意事項及び指示事項", 11, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(特別_留意事項及び指示事項, 55, i印刷可能行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, False, False)
#End Region


#Region "点滴注射指示内容"

        ' Here the zero check runs before subtracting one. A result of 1 becomes 0 and clamps up
        ' to 1. A result of 0 becomes Int2ページ目以降行数 minus one, capped at 5.
        i書き込み可能行数 = Me.Int書き込み可能行数(i書き込み行)
        If i書き込み可能行数 <= 0 Then
            i書き込み可能行数 = Int2ページ目以降行数
        End If

        i書き込み可能行数 = i書き込み可能行数 - 1

        i印刷可能行数 = Math.Max(1, i書き込み可能行数)
        i印刷可能行数 = Math.Min(5, i印刷可能行数)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence(" 点滴注射指示内容（投与薬剤・投与量・投与方法等）", 25, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(特別_点滴注射指示内容, 55, i印刷可能行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, False, False)
#End Region

#Region "緊急時の連絡先等"

        i書き込み可能行数 = Me.Int書き込み可能行数(i書き込み行)
        If i書き込み可能行数 <= 0 Then
            i書き込み可能行数 = Int2ページ目以降行数
        End If

        i書き込み可能行数 = i書き込み可能行数 - 1

        i印刷可能行数 = Math.Max(1, i書き込み可能行数)
        i印刷可能行数 = Math.Min(5, i印刷可能行数)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence(" 緊急時の連絡先等", 9, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(特別_緊急時の連絡先, 55, i印刷可能行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        ' Only this last section passes True as the eighth argument.
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, True, False, False)
#End Region

        ' printDataList is ByRef, so the caller also receives the new list that holds the 指示欄.
        If RefTop >= 2100 Then
            RefTop = 200
            PrintDataListOfList.Add(printDataList)
            印刷可.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If

        PrintShizisyo指示欄(printDataList, RefTop, printWidth, kd)

        ' Stored pages are numbered 1, 2, … in 印刷可 order, and the current list gets the next
        ' number; two stored pages make it page 3.
        Dim CurPage As Integer = 1
        For Each l印刷 In 印刷可
            PrintHeader(kd, printWidth, l印刷, CurPage, 印刷種別, iIsヘッダー印刷なし)
            CurPage += 1
        Next
        PrintHeader(kd, printWidth, printDataList, CurPage, 印刷種別, iIsヘッダー印刷なし)

    End Sub

End Class
