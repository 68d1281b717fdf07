Imports FCLib

''' <summary>
''' The data layer against a database made from 014's schema script, through the SQL Server stand-in that
''' app.config registers and names.
''' </summary>
Public Class DataLayerTests

    Shared Sub New()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        Dim schema As String = New Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV5")).GetString("CreateTable_SQL_V6_居宅版")
        Assert.True(mSchema.CreateFirstCareTables(schema))
    End Sub

    Private Shared Sub AddPlan(key As String, user As String, month As Integer)
        For Each rec As cAdo In New SelectAppend("T_予定管理_居宅月間", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("PK_プラン_メイン", key)
            rec.SetString("FK_利用者", user)
            rec.SetInt("ケアプラン_対象年月", month)
        Next
    End Sub

    <Fact>
    Public Sub SelectAll_LeavesOutDeletedRowsAndKeepsTheOrder()
        AddPlan("A1", "U1", 201905)
        AddPlan("A2", "U1", 201904)
        AddPlan("A3", "U1", 201906)
        AddPlan("B1", "U2", 201901)
        fc.AdoObj_Upd.ReflectDeleteToDB("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'A3'")

        Dim keys As New List(Of String)
        For Each rec As cAdo In New SelectAll("T_予定管理_居宅月間", "[FK_利用者] = 'U1'", "[ケアプラン_対象年月] Desc", Nothing)
            keys.Add(rec.GetString("PK_プラン_メイン"))
        Next
        Assert.Equal({"A1", "A2"}, keys)
    End Sub

    <Fact>
    Public Sub LockDB_CancelKeepsTheRowAndUnlockWritesItAndTheStamp()
        AddPlan("L1", "U9", 202001)
        Dim ado As cAdo = mLock.LockDB()
        ado.GetRs_Update("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'")
        ado.SetString("ケアプラン_状態", "確定")
        ado.Update()
        mLock.CancelLockDB(ado)
        Assert.False(cAdo.Isロック中)
        fc.AdoObj_Seq.GetRs_SelectAll("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'", "")
        Assert.Equal("", fc.AdoObj_Seq.GetString("ケアプラン_状態"))

        Dim stamp As New Date(2020, 1, 2, 3, 4, 5)
        ado = mLock.LockDB()
        ado.GetRs_Update("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'")
        ado.SetString("ケアプラン_状態", "確定")
        ado.Update()
        mLock.UnLockDB(ado, "初期値情報_更新日", stamp)
        fc.AdoObj_Seq.GetRs_SelectAll("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'", "")
        Assert.Equal("確定", fc.AdoObj_Seq.GetString("ケアプラン_状態"))
        fc.AdoObj_Seq.GetRs_SelectAll("K_管理情報", "", "")
        Assert.Equal(stamp, fc.AdoObj_Seq.GetDate("初期値情報_更新日"))
    End Sub

End Class
