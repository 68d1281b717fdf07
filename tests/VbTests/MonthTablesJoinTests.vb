Imports FCLib

''' <summary>
''' The 月単位情報 tables of 014's schema joined with their 単位数管理 tables as 実績管理 一覧表示 joins them (サービス提供
''' mode): the plan-unit sum of make一覧_補助情報リスト with its office clause, and Make初期データリスト's M.*, K.* read by name.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AddMonthAndUnits(prefix As String, state As String, main As String, user As String)
        For Each rec As cAdo In New SelectAppend("T_" & prefix & "_月単位情報", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString(If(prefix = "予定管理", "PK_プラン_メイン", "PK_実績_メイン"), main)
            rec.SetString("FK_利用者", user)
            rec.SetInt(If(prefix = "予定管理", "ケアプラン_対象年月", "実績_対象年月"), 202103)
            rec.SetString(state, "確定")
        Next
        For Each rec As cAdo In New SelectAppend("T_" & prefix & "_単位数管理", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("FK_メイン", main)
            rec.SetString("FK_利用者", user)
            rec.SetString("サービス種類コード", "11.訪問介護")
            rec.SetString("FK_サービス提供事業所番号", "1370100022_0")
            rec.SetInt("年月", 202103)
            rec.SetInt("訪通_当月単位数", 200)
        Next
    End Sub

    <Fact>
    Public Sub MonthTables_JoinTheirUnitTablesAsTheResultsListDoes()
        AddMonthAndUnits("予定管理", "ケアプラン_状態", "MJ1_202103_0", "MJ1")
        AddMonthAndUnits("実績管理", "実績_状態", "MJ1_202103_0", "MJ1")

        Dim ado As cAdo = fc.AdoObj_Seq
        ado.GetRs("Select KK.[FK_利用者], Sum([訪通_当月単位数]) As [計画単位数] From [T_予定管理_単位数管理] KK Inner Join [T_予定管理_月単位情報] MM On " _
            & "MM.[レコード削除情報] Is Null And MM.[ケアプラン_対象年月] = '202103' And MM.[FK_利用者] = KK.[FK_利用者] And MM.[ケアプラン_状態] <> '試算' And MM.[ケアプラン_状態] <> '' " _
            & "Where KK.[FK_メイン] = MM.[PK_プラン_メイン] And ((SubString([サービス種類コード], 1, 2) = '11' And [FK_サービス提供事業所番号] = '1370100022_0')) Group By KK.[FK_利用者]")
        Assert.Equal(200, ado.GetInt("計画単位数"))

        ado.GetRs("Select M.*, K.*, K.[更新キー] As [実績単位数TBL_更新キー], M.[FK_利用者] As [利用者], M.[レコード更新情報] As [最新更新日時] " _
            & " From T_実績管理_月単位情報 M Left Outer Join T_実績管理_単位数管理 K On K.[レコード削除情報] Is Null And K.[年月] = [実績_対象年月] And K.[FK_利用者] = M.[FK_利用者] Where [実績_対象年月] = '202103' And M.[FK_利用者] = 'MJ1'")
        Assert.Equal({"MJ1", "11.訪問介護", "1370100022_0"}, {ado.GetString("利用者"), ado.GetString("サービス種類コード"), ado.GetString("FK_サービス提供事業所番号")})
    End Sub
End Class
