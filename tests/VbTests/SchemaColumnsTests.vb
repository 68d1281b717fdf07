Imports FCLib

''' <summary>
''' 005's export and 006's import through their SqlLib on DataLayerTests' database (014's schema through the SQL
''' Server stand-in): the columns and tables they read and write by name.
''' </summary>
Partial Public Class DataLayerTests

    Private Shared Sub AddRow(table As String, ParamArray values As Object())
        For Each rec As cAdo In New SelectAppend(table, fc.AdoObj_Upd)
            rec.Append()
            For i As Integer = 0 To values.Length - 1 Step 2
                If TypeOf values(i + 1) Is Date Then rec.SetDate(CStr(values(i)), CDate(values(i + 1))) Else rec.SetString(CStr(values(i)), CStr(values(i + 1)))
            Next
        Next
    End Sub

    <Fact>
    Public Sub CsvExport_ReadsTheProgressRecordsOfTheDateRangeAndTheEparkTables()
        For Each at In {#3/31/2024 11:00:00 PM#, #4/1/2024 9:00:00 AM#, #4/30/2024 11:59:00 PM#, #5/1/2024#}
            AddRow("T_経過記録", "記録日時", at)
        Next
        FcCsvExport.SqlLib._Db = PropRes.SQL_DbName
        FcCsvExport.SqlLib._DateTime_From = "2024/04/01"
        FcCsvExport.SqlLib._DateTime_To = "2024/04/30"
        FcCsvExport.SqlLib._Error = ""
        Try
            Dim records As DataTable = FcCsvExport.SqlLib.GetDataTable_T_経過記録()

            Assert.Equal("", FcCsvExport.SqlLib._Error)
            Assert.Equal({#4/1/2024 9:00:00 AM#, #4/30/2024 11:59:00 PM#}, records.Rows.Cast(Of DataRow)().Select(Function(r) CDate(r("記録日時"))).OrderBy(Function(d) d))
            For Each read As Func(Of DataTable) In New Func(Of DataTable)() {
                    AddressOf FcCsvExport.SqlLib.GetDataTable_M_EPARKお薬手帳連携_ユーザー情報, AddressOf FcCsvExport.SqlLib.GetDataTable_M_EPARKお薬手帳連携_薬局情報,
                    AddressOf FcCsvExport.SqlLib.GetDataTable_M_EPARKお薬手帳連携_患者情報, AddressOf FcCsvExport.SqlLib.GetDataTable_T_EPARKお薬手帳連携_お薬手帳詳細情報,
                    AddressOf FcCsvExport.SqlLib.GetDataTable_T_EPARKお薬手帳連携_処方箋情報, AddressOf FcCsvExport.SqlLib.GetDataTable_T_EPARKお薬手帳連携_薬剤情報,
                    AddressOf FcCsvExport.SqlLib.GetDataTable_T_EPARKお薬手帳連携_くすりのしおり情報, AddressOf FcCsvExport.SqlLib.GetDataTable_T_EPARKお薬手帳連携_処方医師情報}
                Assert.True(read().Columns.Count > 0, FcCsvExport.SqlLib._Error)
            Next
        Finally
            FcCsvExport.SqlLib._DateTime_From = ""
            FcCsvExport.SqlLib._DateTime_To = ""
        End Try
    End Sub

    <Fact>
    Public Sub CsvImport_OfVitalsReplacesTheDaysRowsOfItsSource()
        AddRow("M_連携", "連携先ID", "R1", "連携ファイルID", "F1", "取込先", "T_日常業務_バイタル")
        AddRow("M_利用者_個人", "PK_利用者", "CSV1", "姓", "山田", "名", "花子")
        ' 006's SqlLib asks DbProviderFactories for "System.Data.SqlClient" by name; Mono's provider table keeps that
        ' name for SQL Server's own provider whatever a .config says, so for these calls it names the stand-in.
        Common.DbProviderFactories.GetFactoryClasses()
        Dim row As DataRow = CType(GetType(Common.DbProviderFactories).GetField("_providerTable", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), DataTable).Rows.Find("System.Data.SqlClient")
        Dim sqlClient As Object = row("AssemblyQualifiedName")
        row.Table.Columns("AssemblyQualifiedName").ReadOnly = False
        row("AssemblyQualifiedName") = GetType(SqlServerStandIn.SqlServerStandInFactory).AssemblyQualifiedName
        Try
            Dim importer = New FcCsvImport.SqlLib With {._Ds = "", ._Db = PropRes.SQL_DbName}
            Dim header As New List(Of String) From {"利用者", "記録日", "記録時刻", "職員コード", "脈拍"}
            Dim reading = Function(pulse As String)
                              Dim m As New FcCsvImport.T_記録_共通Model With {.PK_利用者 = "CSV1", .記録日時 = "2024/04/01 08:00", .職員コード = "S01"}
                              m.dic独自項目.Add("01", pulse)
                              Return New List(Of FcCsvImport.T_記録_共通Model) From {m}
                          End Function

            Assert.Equal("T_日常業務_バイタル", importer.GetDataTable_M_連携("R1", "F1").Rows(0)("取込先"))
            Assert.Equal("", importer.DeleteInsert_T_日常業務_バイタル(reading("72"), "2024/04/01", "R1", "F1", "", header))
            Assert.Equal("", importer.DeleteInsert_T_日常業務_バイタル(reading("80"), "2024/04/01", "R1", "F1", "", header))

            fc.AdoObj_Seq.GetRs_SelectAll("T_日常業務_バイタル", "[連携先ID] = 'R1'", "")
            Assert.Equal(1, fc.AdoObj_Seq.RecordCount)
            Assert.Equal("80", fc.AdoObj_Seq.GetString("脈拍"))
            Assert.Equal("山田 花子", fc.AdoObj_Seq.GetString("氏名"))
        Finally
            row("AssemblyQualifiedName") = sqlClient
        End Try
    End Sub

End Class
