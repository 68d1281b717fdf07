Imports FCLib
Imports FirstCareV5

''' <summary>
''' 利用者一覧 印刷's rules (issue 53 item 3) and the FAX連絡票's drive list (issue 54 item 2).
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub UserList_EachRuleBelowItsOwnRowsText()
        Dim print As New c印刷_利用者一覧()
        Dim cells As New List(Of c印刷_Cell)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(c印刷_利用者一覧).GetMethod("print利用者一覧_ヘッダ", flags).Invoke(print, New Object() {cells, 0})
        For Each name In {"山田 太郎", "佐藤 花子"}
            Dim user As New cCashRiyosya() With {.simei = name, .印刷ソート用_保険者_被保番号 = "131000_0000000001", .birth = #1/1/1940#}
            GetType(c印刷_利用者一覧).GetMethod("print利用者一覧_明細", flags).Invoke(print, New Object() {user, cells, 0, name = "佐藤 花子", Nothing})
        Next

        ' The header's rule, then each row's, lies under its own text and above the next row's.
        Dim rules = cells.Where(Function(c) c.AttrLine).ToList()
        Dim rows = {"担当者", "山田 太郎", "佐藤 花子"}.Select(Function(t) cells.First(Function(c) c.Text1 = t)).ToList()
        For i = 0 To 1
            Assert.InRange(rules(i).top, rows(i).top + rows(i).height, rows(i + 1).top)
        Next
        Assert.True(rules(2).top >= rows(2).top + rows(2).height)
        Assert.True(cells.First(Function(c) c.Text1 = "1名").top >= rules(2).top)   ' the count under the last rule
    End Sub

    <Fact>
    Public Sub GetDriveType_OfADriveThatDoesNotExistIsNoneOfTheListedKinds()
        Dim used = IO.DriveInfo.GetDrives().Select(Function(d) d.Name.ToUpper()).ToList()
        Dim letter = "ZYXWVUTSRQPONMLKJIHGFEDCBA".First(Function(c) Not used.Contains(c & ":\"))
        Assert.DoesNotContain(fc.aシステム関係.GetDriveType(letter & ":"),
                              {en.DriveType.Removable_2, en.DriveType.CDROM_5, en.DriveType.Network_4, en.DriveType.HardDisk_3})
    End Sub

End Class
