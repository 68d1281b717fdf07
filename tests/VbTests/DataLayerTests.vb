Imports FCLib

' Test classes share FCLib's session (PropRes.SQL_DbName, fc.AdoObj_*): they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The data layer against a database made from 014's schema script, through the SQL Server stand-in that
''' app.config registers and names.
''' </summary>
Public Class DataLayerTests

    Private Shared ReadOnly Schema As String = New Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版")

    Shared Sub New()
        NewDatabase()
        mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
    End Sub

    Private Shared Sub NewDatabase()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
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
        ado.SetString("対象_サービスコード", "確定")
        ado.Update()
        mLock.CancelLockDB(ado)
        Assert.False(cAdo.Isロック中)
        fc.AdoObj_Seq.GetRs_SelectAll("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'", "")
        Assert.Equal("", fc.AdoObj_Seq.GetString("対象_サービスコード"))

        Dim stamp As New Date(2020, 1, 2, 3, 4, 5)
        ado = mLock.LockDB()
        ado.GetRs_Update("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'")
        ado.SetString("対象_サービスコード", "確定")
        ado.Update()
        mLock.UnLockDB(ado, "初期値情報_更新日", stamp)
        fc.AdoObj_Seq.GetRs_SelectAll("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'L1'", "")
        Assert.Equal("確定", fc.AdoObj_Seq.GetString("対象_サービスコード"))
        fc.AdoObj_Seq.GetRs_SelectAll("K_管理情報", "", "")
        Assert.Equal(stamp, fc.AdoObj_Seq.GetDate("初期値情報_更新日"))
    End Sub

    <Fact>
    Public Sub UpdateSqlSchema_AddsTheColumnsAnOlderDatabaseLacks()
        Dim dbName As String = PropRes.SQL_DbName
        Try
            NewDatabase()
            fc.AdoObj_Upd.ExecCmd("CREATE TABLE [dbo].[T_予定管理_居宅月間] ([更新キー] [uniqueidentifier] Default(NewID()) NOT NULL ) ON [PRIMARY]")
            mSchema.UpdateSqlSchema(Schema, Nothing, Nothing)
            Assert.Contains("ケアプラン_対象年月", fc.AdoObj_Upd.GetColumnList("T_予定管理_居宅月間"))
            Assert.Contains("K_管理情報", fc.AdoObj_Upd.GetTableList())
        Finally
            PropRes.SQL_DbName = dbName
            fc._AdoObj_CloseAll()
        End Try
    End Sub

    <Fact>
    Public Sub H27DayCarePlanContentRows_EachRowIsLoadedFromItsOwnRecord()
        ' Two stored rows of one plan, loaded while the caller's ado stands on another record (the plan's, as the plan's load passes it).
        For Each no In {1, 2}
            For Each rec As cAdo In New SelectAppend(FirstCareV5.cデータ_提供サービス計画書_H27通所介護_サービス提供内容.TBL_NAME, fc.AdoObj_Upd)
                rec.Append()
                rec.SetString("PK_通所介護計画書", "H27P1")
                rec.SetInt("サービス提供内容_No", no)
                rec.SetString("目的とケアの提供方針_内容", "内容" & no)
            Next
        Next
        AddPlan("H27M", "U27", 202001)
        fc.AdoObj_Seq.GetRs_SelectAll("T_予定管理_居宅月間", "[PK_プラン_メイン] = 'H27M'", "")
        Dim rows As New FirstCareV5.Listデータ_提供サービス計画_通所介護計画書H27_03_提供内容
        Assert.True(rows.LoadData(fc.AdoObj_Seq, "[PK_通所介護計画書] = 'H27P1'", "サービス提供内容_No"))
        Assert.Equal({"内容1", "内容2"}, rows.Select(Function(r) r.目的とケアの提供方針_内容))
    End Sub

    <Fact>
    Public Sub PriceCapHistory_SavesExactlyAThousandNewRecords()
        Dim rows As New List(Of FirstCareV5.cデータ_上限価格)
        For i = 1 To 1000
            rows.Add(New FirstCareV5.cデータ_上限価格 With {.商品コード = "P" & i, .価格適用開始年月 = "202404", .価格適用終了年月 = "999999",
                .全国平均貸与価格 = "1000", .貸与価格の上限 = "1200"})
        Next
        FirstCareV5.cデータ_上限価格.履歴の新規作成(rows, fc.AdoObj_Upd)
        Assert.Equal(1000, fc.AdoObj_Seq.GetRs_SelectCount(FirstCareV5.cデータ_上限価格.TBL_福祉用具_厚労省, "[価格適用開始年月] = '202404'"))
    End Sub

End Class
