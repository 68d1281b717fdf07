' Reads every row of the own-company registration table that has no deletion time, copies each
' office-code column into a new instance, and returns the rows as one JSON string. Get登録情報_自社 is
' the public entry and calls the parameterless GetDBtoJson override; the other inherited overloads
' still return Nothing. Each row takes the exporting instance's アップロード日時 and クラウドコード, so all rows
' from one call share one timestamp and cloud code. The record timestamps are stripped before
' serialization, so each JSON object holds the office codes plus those two shared fields.
Imports FirstCareV5
Imports log4net

''' <summary>
''' Own-company office codes. Each field name matches its column name and becomes the JSON key, so
''' adding a code means adding both the field and its assignment below.
''' </summary>
Public Class cデータ_アサインPro_登録情報_自社
    Inherits cデータ_アサインPro_基本

    ''' <summary>
    ''' The declaration order is not numeric: 24 to 26, 46, 34 and later codes come after 69. The
    ''' assignment list below follows the same order, so keeping both lists aligned makes a missing
    ''' pair easy to spot.
    ''' </summary>
    Public 自己_PK_事業所_11 As String
    Public 自己_PK_事業所_12 As String
    Public 自己_PK_事業所_13 As String
    Public 自己_PK_事業所_14 As String
    Public 自己_PK_事業所_15 As String
    Public 自己_PK_事業所_16 As String
    Public 自己_PK_事業所_17 As String
    Public 自己_PK_事業所_21 As String
    Public 自己_PK_事業所_22 As String
    Public 自己_PK_事業所_23 As String
    Public 自己_PK_事業所_31 As String
    Public 自己_PK_事業所_32 As String
    Public 自己_PK_事業所_33 As String
    Public 自己_PK_事業所_38 As String
    Public 自己_PK_事業所_43 As String
    Public 自己_PK_事業所_51 As String
    Public 自己_PK_事業所_52 As String
    Public 自己_PK_事業所_53 As String
    Public 自己_PK_事業所_61 As String
    Public 自己_PK_事業所_62 As String
    Public 自己_PK_事業所_63 As String
    Public 自己_PK_事業所_64 As String
    Public 自己_PK_事業所_65 As String
    Public 自己_PK_事業所_66 As String
    Public 自己_PK_事業所_67 As String
    Public 自己_PK_事業所_68 As String
    Public 自己_PK_事業所_69 As String
    Public 自己_PK_事業所_24 As String
    Public 自己_PK_事業所_25 As String
    Public 自己_PK_事業所_26 As String
    Public 自己_PK_事業所_46 As String
    Public 自己_PK_事業所_34 As String
    Public 自己_PK_事業所_71 As String
    Public 自己_PK_事業所_72 As String
    Public 自己_PK_事業所_73 As String
    Public 自己_PK_事業所_74 As String
    Public 自己_PK_事業所_37 As String
    Public 自己_PK_事業所_35 As String
    Public 自己_PK_事業所_39 As String
    Public 自己_PK_事業所_75 As String
    Public 自己_PK_事業所_76 As String
    Public 自己_PK_事業所_77 As String
    Public 自己_PK_事業所_78 As String
    Public 自己_PK_事業所_79 As String
    Public 自己_PK_事業所_99 As String
    ''' <summary>
    ''' The codes from A1 on are alphanumeric, so every code stays a String and no numeric sorting
    ''' or parsing is applied to these names.
    ''' </summary>
    Public 自己_PK_事業所_A1 As String
    Public 自己_PK_事業所_A2 As String
    Public 自己_PK_事業所_A3 As String
    Public 自己_PK_事業所_A4 As String
    Public 自己_PK_事業所_A5 As String
    Public 自己_PK_事業所_A6 As String
    Public 自己_PK_事業所_A7 As String
    Public 自己_PK_事業所_A8 As String
    Public 自己_PK_事業所_AF As String


    ''' <summary>
    ''' Full export of rows that are not deleted, with no upload-time filter.
    ''' </summary>
    Protected Overrides Function GetDBtoJson() As String

        ' There is no ORDER BY, so the JSON array follows whatever row order the database returns.
        ' Because deleted rows are filtered out here, a deletion shows up only as a row missing
        ' from the next full export, never as a deletion time.
        Dim strSQL As String = $"select * from M_登録情報_自社 Where [レコード削除情報] Is Null"
        Dim adoObj As New FCLib.cAdo(True)
        adoObj.GetRs(strSQL)

        Dim dataList As New List(Of cデータ_アサインPro_登録情報_自社)
        Dim itemCount As Integer
        Dim data As cデータ_アサインPro_登録情報_自社

        ' The loop reads the current row and then advances. If the query returns no rows, dataList
        ' stays empty and the method returns {"value":[]}, which is the exact text IsNoDataJson
        ' recognises.
        With adoObj
            Do Until .EOF

                data = New cデータ_アサインPro_登録情報_自社
                ' Each value is read by the column name that matches the field. Renaming a field
                ' without renaming the column breaks this pairing, and the JSON key changes with
                ' the field name.
                data.自己_PK_事業所_11 = .GetString("自己_PK_事業所_11")
                data.自己_PK_事業所_12 = .GetString("自己_PK_事業所_12")
                data.自己_PK_事業所_13 = .GetString("自己_PK_事業所_13")
                data.自己_PK_事業所_14 = .GetString("自己_PK_事業所_14")
                data.自己_PK_事業所_15 = .GetString("自己_PK_事業所_15")
                data.自己_PK_事業所_16 = .GetString("自己_PK_事業所_16")
                data.自己_PK_事業所_17 = .GetString("自己_PK_事業所_17")
                data.自己_PK_事業所_21 = .GetString("自己_PK_事業所_21")
                data.自己_PK_事業所_22 = .GetString("自己_PK_事業所_22")
                data.自己_PK_事業所_23 = .GetString("自己_PK_事業所_23")
                data.自己_PK_事業所_31 = .GetString("自己_PK_事業所_31")
                data.自己_PK_事業所_32 = .GetString("自己_PK_事業所_32")
                data.自己_PK_事業所_33 = .GetString("自己_PK_事業所_33")
                data.自己_PK_事業所_38 = .GetString("自己_PK_事業所_38")
                data.自己_PK_事業所_43 = .GetString("自己_PK_事業所_43")
                data.自己_PK_事業所_51 = .GetString("自己_PK_事業所_51")
                data.自己_PK_事業所_52 = .GetString("自己_PK_事業所_52")
                data.自己_PK_事業所_53 = .GetString("自己_PK_事業所_53")
                data.自己_PK_事業所_61 = .GetString("自己_PK_事業所_61")
                data.自己_PK_事業所_62 = .GetString("自己_PK_事業所_62")
                data.自己_PK_事業所_63 = .GetString("自己_PK_事業所_63")
                data.自己_PK_事業所_64 = .GetString("自己_PK_事業所_64")
                data.自己_PK_事業所_65 = .GetString("自己_PK_事業所_65")
                data.自己_PK_事業所_66 = .GetString("自己_PK_事業所_66")
                data.自己_PK_事業所_67 = .GetString("自己_PK_事業所_67")
                data.自己_PK_事業所_68 = .GetString("自己_PK_事業所_68")
                data.自己_PK_事業所_69 = .GetString("自己_PK_事業所_69")
                data.自己_PK_事業所_24 = .GetString("自己_PK_事業所_24")
                data.自己_PK_事業所_25 = .GetString("自己_PK_事業所_25")
                data.自己_PK_事業所_26 = .GetString("自己_PK_事業所_26")
                data.自己_PK_事業所_46 = .GetString("自己_PK_事業所_46")
                data.自己_PK_事業所_34 = .GetString("自己_PK_事業所_34")
                data.自己_PK_事業所_71 = .GetString("自己_PK_事業所_71")
                data.自己_PK_事業所_72 = .GetString("自己_PK_事業所_72")
                data.自己_PK_事業所_73 = .GetString("自己_PK_事業所_73")
                data.自己_PK_事業所_74 = .GetString("自己_PK_事業所_74")
                data.自己_PK_事業所_37 = .GetString("自己_PK_事業所_37")
                data.自己_PK_事業所_35 = .GetString("自己_PK_事業所_35")
                data.自己_PK_事業所_39 = .GetString("自己_PK_事業所_39")
                data.自己_PK_事業所_75 = .GetString("自己_PK_事業所_75")
                data.自己_PK_事業所_76 = .GetString("自己_PK_事業所_76")
                data.自己_PK_事業所_77 = .GetString("自己_PK_事業所_77")
                data.自己_PK_事業所_78 = .GetString("自己_PK_事業所_78")
                data.自己_PK_事業所_79 = .GetString("自己_PK_事業所_79")
                data.自己_PK_事業所_99 = .GetString("自己_PK_事業所_99")
                data.自己_PK_事業所_A1 = .GetString("自己_PK_事業所_A1")
                data.自己_PK_事業所_A2 = .GetString("自己_PK_事業所_A2")
                data.自己_PK_事業所_A3 = .GetString("自己_PK_事業所_A3")
                data.自己_PK_事業所_A4 = .GetString("自己_PK_事業所_A4")
                data.自己_PK_事業所_A5 = .GetString("自己_PK_事業所_A5")
                data.自己_PK_事業所_A6 = .GetString("自己_PK_事業所_A6")
                data.自己_PK_事業所_A7 = .GetString("自己_PK_事業所_A7")
                data.自己_PK_事業所_A8 = .GetString("自己_PK_事業所_A8")
                data.自己_PK_事業所_AF = .GetString("自己_PK_事業所_AF")

                ' Every row carries this instance's upload time and cloud code.
                data.アップロード日時 = アップロード日時
                data.クラウドコード = クラウドコード
                itemCount += 1
                ' Rows are added in query order, so the list order matches the read order.
                dataList.Add(data)

                .MoveNext()
            Loop
        End With

        ' Strips the record timestamps. This method never sets them, and deleted rows are already
        ' excluded by the query.
        Dim retList As List(Of Newtonsoft.Json.Linq.JObject) = DeleteExtraItem(Of cデータ_アサインPro_登録情報_自社)(dataList, True)

        ' Produces {"value":[...]}, then converts escape markers in the text.
        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(retList))
        ' Marker sequences inside any office code are rewritten after serialization. For example,
        ' a stored value A&c_B is sent as A,B, and a raw vertical tab becomes \r\n.
        Return DecodeCharForJson(jsonString)

    End Function

    ''' <summary>
    ''' Takes no upload time, unlike the precautions and holiday exporters, because this export
    ''' always sends the full set of live rows.
    ''' </summary>
    Public Function Get登録情報_自社() As String
        Return GetDBtoJson()
    End Function

End Class
