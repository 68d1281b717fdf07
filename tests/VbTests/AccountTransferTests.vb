Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 64.2, on DataLayerTests' database: 売掛入金管理's 口座振替 with the 汎用 agent, called after the licence check as
''' the screen calls it: the request file the writer makes, and the bank's reply read back against the users.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary>
    ''' Two users paying by 口座自動引落 (keys as the program makes them), their bills of 2021/06 as 売掛入金管理へ反映
    ''' posts them, and the request file written for them (its messages closed).
    ''' </summary>
    Private Shared Sub OnTransferFile(test As Action(Of List(Of cV4_データ_売掛入金), String, Boolean))
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        Try
            For Each key In {"KY000061", "KY000062"}.Where(Function(k) mCashManager.Get利用者情報(k).PK_Key <> k)
                For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_利用者", key)
                    rec.SetString("姓", "振替")
                    rec.SetString("名", key)
                    rec.SetBoolean("有効フラグ", True)
                    rec.SetString("支払方法", "口座自動引落")
                    rec.SetDate("口座振替_開始日", #4/1/2021#)
                    rec.SetString("引落とし銀行番号", "0005")
                    rec.SetString("引落とし銀行名_カナ", "ﾐﾂﾋﾞｼ")
                    rec.SetString("引落とし銀行支店番号", "123")
                    rec.SetString("引落とし銀行支店名_カナ", "ｼﾝｼﾞﾕｸ")
                    rec.SetString("預金科目", "1")
                    rec.SetString("口座番号", Right(key, 2) & "00000")
                    rec.SetString("預金者名_カナ", "ﾌﾘｶｴ ﾀﾛｳ")
                Next
            Next
            mCashManager.ReloadCashData(True)
            mCashManager.mJisyaJoho = New cデータ_登録_自社情報 With {.集金代行会社 = "汎用", .委託者コード = "1234567890", .委託者名上 = "ｶ)ﾃｽﾄｶｲｺﾞ",
                .取引銀行番号 = "0001", .取引銀行名 = "ﾃｽﾄｷﾞﾝｺｳ", .取引支店番号 = "001", .取引支店名 = "ﾎﾝﾃﾝ", .預金科目 = "1", .口座番号 = "1234567",
                .振替日 = 27, .集金代行会社_汎用_コード区分 = "0", .集金代行会社_汎用_新規コード = "0", .集金代行会社_汎用_顧客番号上14桁 = "12345678901234"}
            Dim bills As New List(Of cV4_データ_売掛入金)
            For Each bill In {("KY000061", 12000), ("KY000062", 7134)}
                Dim u As New cV4_データ_売掛入金()
                u.Set初期設定(mCashManager.Get利用者情報(bill.Item1), "", "", 202106, #7/10/2021#, 27, bill.Item2, 0)
                bills.Add(u)
            Next
            Dim written As Boolean
            DataFilesTests.ShownText(Sub() written = cV4_データ_売掛入金.Write口座振替用テキストデータ(bills, #8/27/2021#, path))
            test(bills, path, written)
        Finally
            mCashManager.ReloadCashData(True)
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub AccountTransfer_TheFileWrittenPassesItsOwnCheck()
        OnTransferFile(
            Sub(bills, path, written)
                Assert.True(written)
                Assert.Equal(5 * 122, New IO.FileInfo(path).Length)   ' header, two data records, trailer, end: 120 bytes and CRLF each
            End Sub)
    End Sub

    <Fact>
    Public Sub AccountTransfer_TheBanksReplyClearsThePaidBillAgainstItsUserAndLeavesTheOtherOpen()
        OnTransferFile(
            Sub(bills, path, written)
                ' The bank's reply: the request with result 0 (debited) for the first user and 1 (資金不足) for the second.
                Dim sjis = Text.Encoding.GetEncoding("shift_jis")
                Dim lines = IO.File.ReadAllLines(path, sjis)
                lines(1) = Left(lines(1), 111) & "0" & Mid(lines(1), 113)
                lines(2) = Left(lines(2), 111) & "1" & Mid(lines(2), 113)
                lines(3) = Left(lines(3), 19) & "000001000000012000000001000000007134" & Space(65)   ' 1 debited 12,000 yen, 1 not 7,134 yen
                IO.File.WriteAllText(path, String.Join(vbCrLf, lines) & vbCrLf, sjis)
                For Each bill In bills
                    bill._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報出力済み
                Next

                Dim cleared As List(Of cV4_データ_売掛入金) = Nothing
                Dim read As Boolean
                DataFilesTests.ShownText(Sub() read = cV4_データ_売掛入金.Read口座振替消し込み用テキストデータ(6, bills, path, cleared, False))

                Assert.True(read)
                Assert.Equal({c集金代行業者_0基本.en振替結果.振替済み, c集金代行業者_0基本.en振替結果.資金不足}, bills.Select(Function(b) b._p自動引落し_振替結果).ToArray())
                Assert.Equal({12000, 0}, bills.Select(Function(b) b._p自動引落し_回収済み金額).ToArray())
            End Sub)
    End Sub

End Class
