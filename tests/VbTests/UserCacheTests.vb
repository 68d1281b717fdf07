Imports FCLib
Imports FirstCareV5

''' <summary>
''' mCashManager's user cache (mRiyosya) and the certificate loader it hands the users to, on DataLayerTests'
''' database: every cached user gets its 被保険者証, the first one too.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AddUserWithCard(key As String, kana As String, insuredNo As String)
        For Each rec As cAdo In New SelectAppend("M_利用者_個人", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_利用者", key)
            rec.SetString("姓", "利用者")
            rec.SetString("名", key)
            rec.SetString("姓_ﾌﾘｶﾞﾅ", kana)
            rec.SetString("有効フラグ", "1")
        Next
        For Each rec As cAdo In New SelectAppend("M_利用者情報_被保険者証", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("FK_利用者", key)
            rec.SetString("PK_被保険者証", key & "_131011_" & insuredNo)
            rec.SetString("保険者番号", "131011")
            rec.SetString("被保険者番号", insuredNo)
            rec.SetString("要介護状態区分等", "要介護１")
            rec.SetDate("認定の有効期間_開始", #4/1/2020#)
            rec.SetDate("認定の有効期間_終了", #12/31/2099#)
            rec.SetDate("表示_有効期間_開始", #4/1/2020#)
            rec.SetDate("表示_有効期間_終了", #12/31/2099#)
        Next
    End Sub

    <Fact>
    Public Sub UserCache_TheFirstUserHasItsCardAsTheOthersDo()
        ' A database of its own, so that these are the only users and the first of them leads the cache.
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            AddUserWithCard("UC000001", "あ", "1000000001")
            AddUserWithCard("UC000002", "い", "1000000002")

            mCashManager.ReloadCashData(True)

            Dim cached = mCashManager.mRiyosya.Where(Function(r) r IsNot Nothing AndAlso "" <> r.PK_Key).ToList()
            Assert.Equal({"UC000001", "UC000002"}, cached.Select(Function(r) r.PK_Key))
            For Each r In cached
                Assert.Equal("10000000" & Right(r.PK_Key, 2), r.GetHokensyoInf(#3/1/2021#, False, "").HihoNo)
            Next
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
            mCashManager.ReloadCashData(True)
        End Try
    End Sub

End Class
