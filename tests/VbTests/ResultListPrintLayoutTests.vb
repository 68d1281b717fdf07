Imports FCLib
Imports FirstCareV5

''' <summary>
''' 実績管理 一覧's 利用者別 print (実績作成状況一覧表): its header and a row as the print lays them.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub ResultListPrint_HeadingsSideBySideWithTheRowsUnderThem()
        fc.Is居宅支援モード = True
        Dim list = DirectCast(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(c実績管理_一覧)), c実績管理_一覧)
        list.Option基準年月 = #4/1/2018#
        list.Option担当者 = ""
        Dim cells As New List(Of c印刷_Cell)
        Dim args As Object() = {cells, 2760, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(c実績管理_一覧).GetMethod("print利用者別一覧Header", flags).Invoke(list, args)
        Dim headerCount = cells.Count
        GetType(c実績管理_一覧).GetMethod("print利用者別一覧Detail", flags).Invoke(list, {cells, 2760, Nothing, args(2), False}.Concat(args.Skip(3)).ToArray())

        Dim place = Function(text As String) cells.First(Function(c) c.Text1 = text)
        Dim title = place("実績作成状況一覧表")
        Assert.InRange(place("平成30年04月分").left, 0, 2760 - 400)
        Dim heads = {"利用者名", "保・被保険者番号", "申請区分", "要介護度", "割", "状態", "担当者", "更新日時", " 予定分 : 実績分 ",
                     "国保請求", "超過分", "保険負担", "公費負担", "利用者負担"}.Select(place).ToList()
        For i = 0 To heads.Count - 1
            Dim head = heads(i)
            Assert.Equal(title.top + title.height, head.top)
            If i > 0 Then Assert.True(head.left >= heads(i - 1).left + heads(i - 1).width, head.Text1 & " left of " & heads(i - 1).Text1)
            Assert.Contains(cells.Skip(headerCount), Function(c) c.left = head.left AndAlso c.top = head.top + head.height)   ' the row's cell under it
        Next
        Assert.True(heads.Last().left + heads.Last().width <= 2760)
    End Sub

End Class
