''' <summary>
''' Issue 35/41 items on DataLayerTests' database: the side 利用者リスト's users in kana order, the 利用票 pages
''' titled as 利用票, and a user made 無効 left out where its readers test 有効フラグ.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub UserCache_IsInKanaOrder()
        ' Saved as たなか, さとう, あおき: make利用者リスト puts each under its kana heading as it walks mRiyosya.
        OnOwnDatabase(
            Sub()
                AddUserWithCard("KN000001", "たなか", "1000000021")
                AddUserWithCard("KN000002", "さとう", "1000000022")
                AddUserWithCard("KN000003", "あおき", "1000000023")
                FCLib.mCashManager.ReloadCashData(True)
                Assert.Equal({"KN000003", "KN000002", "KN000001"}, FCLib.mCashManager.mRiyosya.Where(Function(r) r IsNot Nothing).Select(Function(r) r.PK_Key))
            End Sub)
    End Sub

    <Fact>
    Public Sub UsageSlip_IsTitledAsTheUsageSlip()
        ' 予定管理's print passes 利用票 for pages 1-2; the header titles by サービス利用票.
        Dim cells As New List(Of FirstCareV5.c印刷_Cell)
        FirstCareV5.c印刷_利用提供票_別表.s_Print利用提供票_ヘッダ(FCLib.en.プランまたは実績.プラン, FCLib.en.利用票または提供票.利用票, New FirstCareV5.c請求_利用者情報, cells, False, False, False, "", "")
        Assert.Contains(cells, Function(c) c.Text1 IsNot Nothing AndAlso c.Text1.StartsWith("サービス利用票"))
    End Sub

    <Fact>
    Public Sub InvalidUser_IsLeftOutWhereItsReadersTestTheFlag()
        ' 利用者 基本's 無効 box (有効フラグ, inverted) ticked: the CSV, TOP lists and FAX count keep [有効フラグ] Is Not Null.
        OnOwnDatabase(
            Sub()
                For Each valid In {True, False}
                    Dim user As New FirstCareV5.cデータ_利用者_基本
                    user.ClearData()
                    user.姓 = If(valid, "有効", "無効")
                    user.有効フラグ = valid
                    user.SaveData(True)
                Next
                Dim names As New List(Of String)
                FCLib.fc.AdoObj_Seq.GetRs_SelectAll("M_利用者_個人", "[有効フラグ] Is Not Null", "")
                Do Until FCLib.fc.AdoObj_Seq.EOF
                    names.Add(FCLib.fc.AdoObj_Seq.GetDecodeString("姓"))
                    FCLib.fc.AdoObj_Seq.MoveNext()
                Loop
                Assert.Equal({"有効"}, names)
            End Sub)
    End Sub

End Class
