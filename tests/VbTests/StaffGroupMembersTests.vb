Imports FCLib
Imports FirstCareV5

''' <summary>
''' 職員グループ's save keeps every member of a group: each new member is a row of its own (the save appends on one
''' recordset), on DataLayerTests' database and the never-shown frame OtherInfoPagesTests opens its screens on.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub StaffGroupScreen_SavesEveryMemberOfANewGroup()
        Try
            OpenOtherInfo("-1", en.画面PageNo_登録情報_その他情報.職員グループ)
            Dim screen = DirectCast(Run.クライアントClass, c登録_職員グループ画面)
            ' The screen's data as InvokeScreen2Data leaves it for a new group of two members.
            Dim data As Object = GetType(c登録_職員グループ画面).GetField("mData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(screen)
            data.グループ名 = "連絡班"
            data.コメント = "朝の連絡"
            data.職員コード_リスト = New List(Of String) From {"G001", "G002"}
            Assert.True(screen.InvokeSaveData(True))
            Dim codes As New List(Of String)
            For Each row As cAdo In New SelectAll(c登録_職員グループ画面.DB_TBL_NAME, "[グループ名] = '連絡班'")
                codes.Add(row.GetString("職員コード"))
            Next
            Assert.Equal({"G001", "G002"}, codes.OrderBy(Function(c) c))
        Finally
            CloseOtherInfo()
        End Try
    End Sub

End Class
