Imports FCLib
Imports FirstCareV5

''' <summary>
''' What a 要支援 user's 予定管理 needs of the office cache: a 予防 service type whose name column
''' (種類63_介護予防訪問看護_名称) stands before its flag column is still provided, so its balloon lists the office.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub OfficeCache_ProvidesThe63ItsFlagColumnGives()
        OnOwnDatabase(
            Sub()
                For Each rec As cAdo In New SelectAppend("M_登録情報_サービス事業者", fc.AdoObj_Upd)
                    rec.Append()
                    rec.SetString("PK_サービス事業者", "J063")
                    rec.SetString("事業所番号", "1310000063")
                    rec.SetString("名称", "みどり訪看")
                    rec.SetString("種類63_介護予防訪問看護", "1")
                    rec.SetString("有効フラグ", "1")
                Next
                mCashManager.ReloadCashData(True)
                Assert.True(mCashManager.Get_サービス事業所情報_PK_Key("J063").GetTantoService(63))
            End Sub)
    End Sub

End Class
