' Exports rows of three tables as JSON text and imports photo JSON produced by the bulk
' registration tool back into the binary table. Each export class overrides GetDBtoJson to select
' rows whose [レコード更新情報] is later than a given timestamp, copy each row into a new instance of its
' own class stamped with this instance's アップロード日時 and クラウドコード, then serialize the list through
' SetJsonTop, Newtonsoft.Json and DecodeCharForJson. The public Get methods only forward to
' GetDBtoJson. The photo classes ask Getバイナリ管理TableName for a table name plus a flag that chooses
' byte or text storage for データ.
Imports Newtonsoft

''' <summary>
''' アサインPro(ケアTNKI)で保持しているデータ[M_登録情報_サービス事業者] →DB[事業所情報]
''' </summary>
''' <remarks></remarks>
Public Class cデータ_アサインPro_事業所情報
    Inherits cデータ_アサインPro_基本

    ''放デイJsonとの共通項目##################################
    Public PK_サービス事業者 As String
    ''' <summary>
    ''' Each public field here becomes a JSON property of the same name and is filled from the
    ''' same-named column, so adding a field means adding both the declaration and a copy line in
    ''' GetDBtoJson.
    ''' </summary>
    Public 有効フラグ As String
    Public 名称 As String
    Public 名称_ﾌﾘｶﾞﾅ As String
    Public 住所_郵便番号 As String
    Public 住所_都道府県 As String
    Public 住所_市区町村 As String
    Public 住所_その他 As String
    Public 住所_その他2 As String
    Public TEL As String
    Public FAX As String
    Public eメール As String
    Public HomePage As String
    Public 事業所番号 As String
    Public 地域区分 As String
    Public 事業区分 As String
    Public 社会福祉法人区分 As String
    Public 種類11_名称 As String
    Public 種類13_名称 As String
    Public 種類63_介護予防訪問看護_名称 As String
    Public 種類99_保険外サービス_名称 As String
    Public 種類A1_訪問型サービスみなし_名称 As String
    Public 種類A2_訪問型サービス独自_名称 As String
    Public 種類A3_訪問型サービス独自定率_名称 As String
    Public 種類A4_訪問型サービス独自定額_名称 As String
    '放デイJsonとの共通項目##################################   

    Protected Overrides Function GetDBtoJson(ByVal アサインPro_アップロード日時 As String) As String
        ' The timestamp goes in as a quoted literal with single quotes doubled, so only rows
        ' updated strictly later are kept, and rows whose [レコード更新情報] is NULL fail the comparison.
        ' The text from FCLib.mAdo.AdoMakeSqlWhere sits between the table name and that condition,
        ' unlike the literal where used by the other queries here.
        Dim 実行SQL As String = String.Format("select * from {0} {1} {2} > '{3}'", "M_登録情報_サービス事業者", FCLib.mAdo.AdoMakeSqlWhere("", False), "[レコード更新情報]", Replace(アサインPro_アップロード日時, "'", "''"))
        Dim ado As New FCLib.cAdo(True)
        ado.GetRs(実行SQL)

        Dim list As New List(Of cデータ_アサインPro_事業所情報)
        Dim i_count As Integer
        ' With no matching rows the loop never runs and the JSON is built from an empty list.
        Do While ado.EOF = False
            Dim data As New cデータ_アサインPro_事業所情報
            data.PK_サービス事業者 = ado.GetString("PK_サービス事業者")
            data.有効フラグ = ado.GetString("有効フラグ")
            data.名称 = ado.GetString("名称")
            data.名称_ﾌﾘｶﾞﾅ = ado.GetString("名称_ﾌﾘｶﾞﾅ")
            data.住所_郵便番号 = ado.GetString("住所_郵便番号")
            data.住所_都道府県 = ado.GetString("住所_都道府県")
            data.住所_市区町村 = ado.GetString("住所_市区町村")
            data.住所_その他 = ado.GetString("住所_その他")
            data.住所_その他2 = ado.GetString("住所_その他2")
            data.TEL = ado.GetString("TEL")
            data.FAX = ado.GetString("FAX")
            data.eメール = ado.GetString("eメール")
            data.HomePage = ado.GetString("HomePage")
            data.事業所番号 = ado.GetString("事業所番号")
            data.地域区分 = ado.GetString("地域区分")
            data.事業区分 = ado.GetString("事業区分")
            data.社会福祉法人区分 = ado.GetString("社会福祉法人区分")
            data.種類11_名称 = ado.GetString("種類11_名称")
            data.種類13_名称 = ado.GetString("種類13_名称")
            data.種類63_介護予防訪問看護_名称 = ado.GetString("種類63_介護予防訪問看護_名称")
            data.種類99_保険外サービス_名称 = ado.GetString("種類99_保険外サービス_名称")
            data.種類A1_訪問型サービスみなし_名称 = ado.GetString("種類A1_訪問型サービスみなし_名称")
            data.種類A2_訪問型サービス独自_名称 = ado.GetString("種類A2_訪問型サービス独自_名称")
            data.種類A3_訪問型サービス独自定率_名称 = ado.GetString("種類A3_訪問型サービス独自定率_名称")
            data.種類A4_訪問型サービス独自定額_名称 = ado.GetString("種類A4_訪問型サービス独自定額_名称")
            ' Both values come from the instance running the export, not from the row, so the
            ' caller sets them on that instance before Get事業所情報; every row gets the same pair.
            data.アップロード日時 = アップロード日時
            data.クラウドコード = クラウドコード
            ' A Date compared with Nothing is compared with its default value (DateTime.MinValue),
            ' which becomes Nothing and so JSON null; any other value becomes text in 24-hour
            ' yyyy-MM-dd HH:mm:ss form with no fraction. GetDate is called twice per column.
            data.レコード削除情報 = If(ado.GetDate("レコード削除情報") <> Nothing, ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.レコード更新情報 = If(ado.GetDate("レコード更新情報") <> Nothing, ado.GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.レコード作成情報 = If(ado.GetDate("レコード作成情報") <> Nothing, ado.GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)

            i_count += 1

            list.Add(data)
            ado.MoveNext()
        Loop

        ' SetJsonTop wraps the list before serialization; Newtonsoft writes Nothing fields as
        ' null, and DecodeCharForJson then post-processes the whole text.
        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(list))
        Return DecodeCharForJson(jsonString)

    End Function

    ''' <summary>
    ''' アサインProデータから事業所情報のJson生成
    ''' </summary>
    Public Function Get事業所情報(ByVal アサインPro_アップロード日時 As String) As String
        Return GetDBtoJson(アサインPro_アップロード日時)
    End Function

End Class


''' <summary>
''' アサインPro(ケアTNKI)で保持しているデータ[M_登録情報_保険外サービス] →DB[保険外マスタ]
''' </summary>
''' <remarks></remarks>
Public Class cデータ_アサインPro_保険外マスタ
    Inherits cデータ_アサインPro_基本

    '放デイ.jsonと共通の項目 
    Public 有効フラグ As String
    Public 課金コード As String
    Public 名称カナ As String
    Public 課金名称 As String
    Public 分類 As String    'KASANNSYURUI
    Public FK_サービス事業者 As String
    ''' <summary>
    ''' 金額 is the only non-string field in these classes; as Nullable(Of Integer) it serializes
    ''' either as a JSON number or as null, depending on what GetNullableOfInt returns.
    ''' </summary>
    Public 金額 As Nullable(Of Integer)
    Public 料金計算単位 As String
    Public 刻み単位 As String
    Public 備考 As String
    Public 保険外単独専用_サービス種類 As String
    Public 更新ユーザー情報 As String
    '放デイ.jsonと共通の項目 

    Protected Overrides Function GetDBtoJson(ByVal アサインPro_アップロード日時 As String) As String
        ' The update-time condition alone decides the rows here, with the timestamp quote-doubled
        ' as in the other exports.
        Dim 実行SQL As String = String.Format("select * from {0} where {1} > '{2}'", "M_登録情報_保険外サービス", "[レコード更新情報]", Replace(アサインPro_アップロード日時, "'", "''"))
        Dim ado As New FCLib.cAdo(True)
        ado.GetRs(実行SQL)

        Dim list As New List(Of cデータ_アサインPro_保険外マスタ)
        Dim i_count As Integer
        Do While ado.EOF = False
            Dim data As New cデータ_アサインPro_保険外マスタ
            data.レコード削除情報 = If(ado.GetDate("レコード削除情報") <> Nothing, ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.レコード更新情報 = If(ado.GetDate("レコード更新情報") <> Nothing, ado.GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.有効フラグ = ado.GetString("有効フラグ")
            data.課金コード = ado.GetString("課金コード")
            data.名称カナ = ado.GetString("名称カナ")
            data.課金名称 = ado.GetString("課金名称")
            data.分類 = ado.GetString("分類")
            data.FK_サービス事業者 = ado.GetString("FK_サービス事業者")
            data.金額 = GetNullableOfInt(ado, "金額")
            data.料金計算単位 = ado.GetString("料金計算単位")
            data.刻み単位 = ado.GetString("刻み単位")
            data.備考 = ado.GetString("備考")
            data.保険外単独専用_サービス種類 = ado.GetString("保険外単独専用_サービス種類")
            data.更新ユーザー情報 = ado.GetString("更新ユーザー情報")
            data.レコード作成情報 = If(ado.GetDate("レコード作成情報") <> Nothing, ado.GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)

            ' Copied from the running instance, as in the other exports, so every row carries the
            ' same pair.
            data.アップロード日時 = アップロード日時
            data.クラウドコード = クラウドコード

            i_count += 1
            list.Add(data)
            ado.MoveNext()
        Loop

        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(list))
        Return DecodeCharForJson(jsonString)

    End Function

    ''' <summary>
    ''' アサインProデータから保険外マスタのJson生成
    ''' </summary>
    Public Function Get保険外マスタ(ByVal アサインPro_アップロード日時 As String) As String
        Return GetDBtoJson(アサインPro_アップロード日時)
    End Function

End Class

''' <summary>
''' アサインPro(ケアTNKI)で保持しているデータ[M_写真データ_サービス事業者] →DB[利用者や職員の写真データ.json 用]
''' </summary>
''' <remarks></remarks>
Public Class cデータ_アサインPro_写真データ
    Inherits cデータ_アサインPro_基本

    '放デイ.jsonと共通の項目
    Public ファイル名 As String
    ''' <summary>
    ''' キー is the column the photo query filters on; データ always holds Base64 text in the JSON,
    ''' whichever storage the table uses.
    ''' </summary>
    Public キー As String
    Public データ As String
    Public 更新ユーザー情報 As String

    Protected Overrides Function GetDBtoJson(ByVal メインキー As List(Of String), ByVal アサインPro_アップロード日時 As String) As String
        ' Builds an SQL IN list. The keys are joined with commas, single quotes are doubled, each
        ' comma becomes quote-comma-quote, and the whole is wrapped in quotes, so keys A1 and B2
        ' give 'A1','B2'. メインキー must not be Nothing, since ToArray is called on it.
        Dim inString As String = "'" & String.Join(",", メインキー.ToArray()).Replace("'", "''").Replace(",", "','") & "'"

        Dim list As New List(Of cデータ_アサインPro_写真データ)
        Dim i_count As Integer
        Dim fc写真ファイルはDBに入っている As Boolean

        ' The Boolean is handed over together with the request for the table name, and its value
        ' after this call decides below whether データ is read as bytes or as text.
        Dim tbl名 As String = cデータ_バイナリ管理.Getバイナリ管理TableName(fc写真ファイルはDBに入っている)

        ' A row must match one of the keys and also be updated after the timestamp, so a listed
        ' photo that has not changed since then is not exported.
        Dim 実行SQL As String = String.Format("select * from {0} where {1} in ({2}) AND {3} > '{4}'", tbl名, "[キー]", inString, "[レコード更新情報]", Replace(アサインPro_アップロード日時, "'", "''"))
        Dim ado As New FCLib.cAdo(True)
        ado.GetRs(実行SQL)

        Do While ado.EOF = False
            Dim data As New cデータ_アサインPro_写真データ

            data.レコード削除情報 = If(ado.GetDate("レコード削除情報") <> Nothing, ado.GetDate("レコード削除情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.レコード更新情報 = If(ado.GetDate("レコード更新情報") <> Nothing, ado.GetDate("レコード更新情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)
            data.ファイル名 = ado.GetString("ファイル名")
            data.キー = ado.GetString("キー")

            ' For byte storage a NULL column is replaced by an empty array, so Base64 yields an
            ' empty string instead of an exception. Text storage goes through ConvertByteArray
            ' first, so both branches emit Base64 of bytes.
            If fc写真ファイルはDBに入っている Then
                data.データ = Convert.ToBase64String(If(ado.GetBytes("データ"), New Byte() {}))
            Else
                data.データ = Convert.ToBase64String(ConvertByteArray(ado.GetString("データ")))
            End If

            data.更新ユーザー情報 = ado.GetString("更新ユーザー情報")
            data.レコード作成情報 = If(ado.GetDate("レコード作成情報") <> Nothing, ado.GetDate("レコード作成情報").ToString("yyyy-MM-dd HH:mm:ss"), Nothing)

            data.アップロード日時 = アップロード日時
            data.クラウドコード = クラウドコード

            i_count += 1

            list.Add(data)
            ado.MoveNext()
        Loop

        Dim jsonString As String = Newtonsoft.Json.JsonConvert.SerializeObject(SetJsonTop(list))
        Return DecodeCharForJson(jsonString)

    End Function

    ''' <summary>
    ''' アサインProデータから写真データのJson生成
    ''' </summary>
    Public Function Get写真データ(ByVal 写真データキーList As List(Of String), ByVal アサインPro_アップロード日時 As String) As String
        Return GetDBtoJson(写真データキーList, アサインPro_アップロード日時)
    End Function

End Class

''' <summary>
''' アサインPro(ケアTNKI)で請求書・証明書のデータ JsonをExportする実行ファイル(一括登録ツール). の写真データ.xls→Json→FcData管理[M_バイナリ管理]    SaveData() を実行
''' </summary>
''' <remarks></remarks>
Public Class cデータ_アサインPro_写真データ_写真記録
    Inherits cデータ_アサインPro_基本

    '一括登録ツールで作成した写真データ.json 切り出し項目.
    Public UNIQ_KEY As String
    ''' <summary>
    ''' These fields mirror one object of the tool's 写真データ.json. SaveListToDB reads them only from
    ''' the entries of 写真データリスト, never from the instance that holds the list.
    ''' </summary>
    Public DELETED_DATE As String
    Public UPD_DATE As String
    Public FILE_NAME As String
    Public USER_SIGNATURE_DATA_KEY As String
    Public BASE_64 As String
    Public UPD_USER As String
    Public CREATED_DATE As String
    ''' <summary>
    ''' Filled by the caller before Save写真データリストToDB; with an empty list nothing is appended.
    ''' </summary>
    Public 写真データリスト As New List(Of cデータ_アサインPro_写真データ_写真記録)


    Protected Overrides Sub SaveListToDB()
        Dim fc写真ファイルはDBに入っている As Boolean

        ' Same table and flag lookup as the photo export, so a photo written here is stored in the
        ' form that cデータ_アサインPro_写真データ.GetDBtoJson reads back.
        Dim tbl名 As String = cデータ_バイナリ管理.Getバイナリ管理TableName(fc写真ファイルはDBに入っている)

        Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Upd
        ' Uses the shared update object FCLib.fc.AdoObj_Upd rather than a new cAdo, and opens the
        ' table before any row is appended.
        ado.GetRs_Update(tbl名, "")

        For Each obj In 写真データリスト
            ado.Append()

            ' UNIQ_KEY goes to 更新キー and USER_SIGNATURE_DATA_KEY to キー, the column the photo export
            ' filters by; the three date fields are written as the strings the JSON holds.
            ado.SetString("更新キー", obj.UNIQ_KEY)
            ado.SetString("レコード削除情報", obj.DELETED_DATE)
            ado.SetString("レコード更新情報", obj.UPD_DATE)
            ado.SetString("ファイル名", obj.FILE_NAME)
            ado.SetString("キー", obj.USER_SIGNATURE_DATA_KEY)

            If fc写真ファイルはDBに入っている Then
                ' Byte storage takes the decoded Base64 directly. The text branch stores the same
                ' bytes through ConvertByte2String, while the export reads text storage through
                ' ConvertByteArray.
                ado.SetBytes("データ", Convert.FromBase64String(If(obj.BASE_64, "")))
            Else
                ' A null BASE_64 is read as an empty string here too, as in the other
                ' branch. Malformed Base64 throws in both branches.
                ado.SetString("データ", ConvertByte2String(Convert.FromBase64String(If(obj.BASE_64, ""))))  'Convert.FromBase64String() は Base64String文字列 から バイトコードへの変換する命令だ.
            End If

            ado.SetString("更新ユーザー情報", obj.UPD_USER)
            ado.SetString("レコード作成情報", obj.CREATED_DATE)

            ado.Update()        '１行ごとに実DBへ反映する.

        Next

    End Sub

    ''' <summary>
    ''' 一括登録ツールで作成される写真データ.jsonからFcDataへSave  
    ''' </summary>
    Public Sub Save写真データリストToDB()

        ' Only runs SaveListToDB, which works on the list the caller filled.
        SaveListToDB()

    End Sub

End Class
