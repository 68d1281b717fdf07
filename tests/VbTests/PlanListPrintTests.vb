''' <summary>
''' 予定管理 一覧表示's print (予定作成状況一覧表, 利用者別): the header as its code lays it out.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub PlanListPrint_HeaderColumnsSideBySideWithinThePage()
        Dim list = DirectCast(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(FirstCareV5.c予定管理_一覧)), FirstCareV5.c予定管理_一覧)
        list.Option基準年月 = #4/1/2018#
        FCLib.fc.Is居宅支援モード = True   ' the start mode: 担当 on the title row
        Dim cells As New List(Of FirstCareV5.c印刷_Cell)
        Dim args As Object() = {cells, 2760, 0, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing}
        list.GetType().GetMethod("print利用者別一覧Header", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, args)

        Dim place = Function(text As String) cells.First(Function(c) c.Text1.StartsWith(text))
        Dim heads = {"利用者名", "保・被保険者番号", "申請区分", "要介護度", "割", "状態", "担当者", "週月スケジュール", "確定・再確定日時", "予定分", "国保請求", "超過分"}.Select(place).ToList()
        For i = 1 To heads.Count - 1
            Assert.Equal(heads(i - 1).left + heads(i - 1).width, heads(i).left)   ' the next column, on the same row
            Assert.Equal(heads(0).top, heads(i).top)
        Next
        Assert.True(heads.Last().left + heads.Last().width <= 2760)
        Assert.Equal(heads(0).top + heads(0).height, CInt(args(2)))   ' the users' rows start under the headings
        Dim printed = FCLib.fc.d日付関係.和暦YMD(FCLib.fc.d日付関係.当日(False), False)
        For Each title In {"平成30年04月分", "担当：", printed}   ' the title row's texts start on the page, above the headings
            Assert.True(place(title).left >= -100 AndAlso place(title).left < 2000 AndAlso place(title).top + place(title).height <= heads(0).top, title)
        Next
        Assert.True(place(printed).left + place(printed).width <= 2760)   ' the print date ends on the page (right-aligned)
    End Sub
End Class
