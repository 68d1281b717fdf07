' Builds home-care service record and staff lists from the database and writes them to CSV files.
' Shared Dlg fields hold the export dialog's choices and must be set before 訪問介護実績DataTable出力
' runs, because sql_条件_生成 reads them while it builds the WHERE clause and also fills the date
' range by reference. The record flow is: select columns, add conditions, fetch the table, then
' 訪問介護実績データ加工 rewrites each row in place (names, birth date, care level, insurer). CSVデータ_書出し then
' turns the rows into a header line plus one line per row. Is担当職員割り当てOK reuses the same conditions
' in a count-only mode.
Imports System.Text
Imports FCLib

Public Class cCSV_訪問介護実績データ

    ''' <summary>
    ''' Period, month, user and active-user switches from the export dialog; sql_条件_生成 reads them as
    ''' shared state, so they apply to every instance.
    ''' </summary>
    Public Shared DlgCsvSiteiKikan As Boolean
    Public Shared DlgCsvSiteiNengetu As Boolean
    Public Shared DlgCsvSiteiKijitu As Boolean
    Public Shared DlgCsvNengetu As Date
    Public Shared DlgCsvKaisiBi As Date
    Public Shared DlgCsvSyuryoBi As Date
    Public Shared DlgCsvSiteiRiyosya As Boolean
    Public Shared DlgCsvRiyosya As String
    Public Shared DlgCsvSiteiYuko As Boolean

    Public Shared DlgOutputHoumonJissekiCSV As Boolean
    Public Shared DlgOutputHoumonShokuinCSV As Boolean

    ''' <summary>
    ''' Index of 開始日 in the column order from sql_CSV出力項目_生成; the first three columns (サービス開始日時 and
    ''' the two hex name columns) come before it.
    ''' </summary>
    Public Shared ReadOnly 訪問介護実績CSV項目開始位置 As Integer = 3

    ''' <summary>
    ''' Returns every non-deleted staff row whose 職員区分11 is set to something other than empty or
    ''' 'なし'. Each row carries a constant 11 as 担当サービス and rows are sorted by surname and then
    ''' given-name reading.
    ''' </summary>
    Public Function 訪問介護職員情報DataTable出力() As List(Of DataRow)

        Dim sqlSb As New StringBuilder
        sqlSb.AppendLine("select ")
        sqlSb.AppendLine("職員コード,")
        sqlSb.AppendLine("有効フラグ,")
        sqlSb.AppendLine("職員名称_姓 as 姓,")
        sqlSb.AppendLine("職員名称_名 as 名,")
        sqlSb.AppendLine("職員名称_姓F as 姓ﾌﾘｶﾞﾅ,")
        sqlSb.AppendLine("職員名称_名F as 名ﾌﾘｶﾞﾅ,")
        sqlSb.AppendLine("性別,")
        sqlSb.AppendLine("11 as 担当サービス")
        sqlSb.AppendLine("from M_登録情報_職員")
        sqlSb.AppendLine("where レコード削除情報 Is NULL")
        sqlSb.AppendLine("and 職員区分11 is not null and 職員区分11 != '' and 職員区分11 != 'なし'")
        sqlSb.AppendLine("order by 姓ﾌﾘｶﾞﾅ,名ﾌﾘｶﾞﾅ")

        Dim ado As cAdo = fc.AdoObj_Seq 'DBへのアクセス
        Dim dataTable_CSV項目 As New DataTable

        Dim 職員情報rows = ado.GetDataTable(sqlSb.ToString()).Rows.Cast(Of DataRow)().ToList()

        Return 職員情報rows

    End Function

    '2021_01_08
    Public Function 訪問介護実績DataTable出力(progressDlg As d印刷中) As List(Of DataRow)
        ' Both dates start empty and are passed by reference, so sql_条件_生成 leaves the chosen
        ' period in them. They stay empty when no period is selected or when no office matches.
        Dim 開始日 As Date = Nothing
        Dim 終了日 As Date = Nothing
        Dim sql_項目 As StringBuilder = sql_CSV出力項目_生成()
        Dim sql_条件 As StringBuilder = sql_条件_生成(開始日, 終了日, False)

        Dim sql As String = sql_項目.ToString() + sql_条件.ToString()

        Dim dataTable_CSV項目 As New DataTable
        Dim ado As cAdo = fc.AdoObj_Seq 'DBへのアクセス

        dataTable_CSV項目 = ado.GetDataTable(sql)

        ' The processed rows are the same DataRow objects as in the fetched table. The result is
        ' Nothing if the user cancels in the progress dialog.
        Dim data2 As List(Of DataRow) = 訪問介護実績データ加工(progressDlg, dataTable_CSV項目, 開始日, 終了日)


        Return data2
    End Function

    ''' <summary>
    ''' The column order here fixes the DataTable layout that 訪問介護実績データ加工 and the CSV writer rely
    ''' on. 利用者名 and 要介護度 are selected as empty placeholders and are filled in later per row.
    ''' </summary>
    Private Function sql_CSV出力項目_生成() As StringBuilder
        Dim sb As New StringBuilder
        sb.AppendLine("select")
        sb.AppendLine("T_実績管理_居宅_月間.サービス開始日時,")
        sb.AppendLine("M_利用者_個人.姓_16進文字列,")
        sb.AppendLine("M_利用者_個人.名_16進文字列,")
        ' Style 21 renders 'yyyy-mm-dd hh:mi:ss.mmm', so characters 1–10 give the date and 12–16
        ' give hh:mi. For example '2021-03-05 09:30:00.000' yields '2021-03-05' and '09:30'.
        sb.AppendLine("SubString(CONVERT(VARCHAR, サービス開始日時, 21),1,10) as 開始日,")
        sb.AppendLine("SubString(CONVERT(VARCHAR, サービス開始日時, 21),12,5) as 開始時刻,")
        sb.AppendLine("SubString(CONVERT(VARCHAR, サービス終了日時, 21),1,10) as 終了日,")
        sb.AppendLine("SubString(CONVERT(VARCHAR, サービス終了日時, 21),12,5) as 終了時刻,")
        ' 休日 is '1' for weekday 1, for weekday 7 when the Saturday-as-holiday setting is '1', or
        ' when a non-deleted holiday row has the same yyyymmdd (style 112) date. Otherwise it is
        ' empty.
        sb.AppendLine("case when (SELECT DATEPART(WEEKDAY,サービス開始日時)) = 1 or ((SELECT DATEPART(WEEKDAY,サービス開始日時)) = 7 and (select 賃金計算基礎情報_土曜日を休日扱い from M_初期値情報) = '1')")
        sb.AppendLine("then '1'")
        sb.AppendLine("when (SELECT COUNT(*) from M_登録情報_祝祭日 as tableA where CONVERT(VARCHAR, 年月日, 112) = CONVERT(VARCHAR, サービス開始日時, 112) and レコード削除情報 is null ) > 0")
        sb.AppendLine("then '1'")
        sb.AppendLine("else ''")
        sb.AppendLine("end as 休日,")
        '20200529 保険者番号の抽出条件を変更
        sb.AppendLine("T_実績管理_居宅_月間.対象_総合事業_保険者番号 as 保険者番号,")
        sb.AppendLine("M_登録情報_保険者.保険者名 as 保険者名,")

        ' The code is the first two characters of the service type followed by the service code.
        sb.AppendLine("Substring(対象_サービス種類,1,2) + T_実績管理_居宅_月間.対象_サービスコード as サービスコード,")
        sb.AppendLine("対象_サービスコード名称 as サービス名称,")

        ' AND binds tighter than OR, so '1' means either '同一' appears in the name of an A1–A4
        ' service, or the XX field is '2.1'. The value '3.2' gives '2' and anything else gives
        ' '0'.
        sb.AppendLine("case when CHARINDEX('同一',対象_サービスコード名称) > 0 and")
        sb.AppendLine("(Substring(対象_サービス種類,1,2) = 'A1' or Substring(対象_サービス種類,1,2) = 'A2'")
        sb.AppendLine("or Substring(対象_サービス種類,1,2) = 'A3' or Substring(対象_サービス種類,1,2) = 'A4')")
        sb.AppendLine("or 対象_XX_同一建物減算_1or2 = '2.1' then '1'")
        sb.AppendLine("when 対象_XX_同一建物減算_1or2 = '3.2' then '2'")
        sb.AppendLine("else '0'")
        sb.AppendLine("end as 同一建物減算,")

        '20200601 番号法対応のため、個人番号等関連の情報は出力しないようにする
        sb.AppendLine("FK_利用者 as 利用者キー,")
        sb.AppendLine("'' as 利用者名,")
        sb.AppendLine("M_利用者_個人.姓_ﾌﾘｶﾞﾅ + ' ' + M_利用者_個人.名_ﾌﾘｶﾞﾅ as フリガナ,")
        sb.AppendLine("'' as 要介護度,")
        sb.AppendLine("CONVERT(varchar, M_利用者_個人.生年月日, 21) as 生年月日,")
        sb.AppendLine("M_登録情報_サービス事業者.事業所番号 as 事業所番号,")
        sb.AppendLine("M_登録情報_サービス事業者.名称 as 事業所名,")
        sb.AppendLine("担当者_ID1 as 担当者1_職員キー,")
        ' Each assignee name is a correlated lookup by staff code. A missing staff code gives
        ' NULL, and so does a NULL name part, since + concatenation propagates NULL.
        sb.AppendLine("(select 職員名称_姓 + ' ' + 職員名称_名 from M_登録情報_職員 where T_実績管理_居宅_月間.担当者_ID1 = 職員コード) as 担当者1_職員名,")
        sb.AppendLine("担当者_ID2 as 担当者2_職員キー,")
        sb.AppendLine("(select 職員名称_姓 + ' ' + 職員名称_名 from M_登録情報_職員 where T_実績管理_居宅_月間.担当者_ID2 = 職員コード) as 担当者2_職員名,")
        sb.AppendLine("担当者_ID3 as 担当者3_職員キー,")
        sb.AppendLine("(select 職員名称_姓 + ' ' + 職員名称_名 from M_登録情報_職員 where T_実績管理_居宅_月間.担当者_ID3 = 職員コード) as 担当者3_職員名,")
        sb.AppendLine("担当者_ID4 as 担当者4_職員キー,")
        sb.AppendLine("(select 職員名称_姓 + ' ' + 職員名称_名 from M_登録情報_職員 where T_実績管理_居宅_月間.担当者_ID4 = 職員コード) as 担当者4_職員名")
        Return sb
    End Function
    ''' <summary>
    ''' Builds the FROM/JOIN/WHERE part shared by the export query and the count query. When
    ''' Is取り込みエラーになる件数のみ取得 is True, the office join and ORDER BY are left out and only rows without
    ''' a first assignee are kept.
    ''' </summary>
    Private Function sql_条件_生成(Optional ByRef 開始日 As Date = Nothing, _
                                 Optional ByRef 終了日 As Date = Nothing, _
                                 Optional ByVal Is取り込みエラーになる件数のみ取得 As Boolean = False _
                                 ) As StringBuilder

        Dim sb条件 As New StringBuilder
        sb条件.AppendLine("from T_実績管理_居宅_月間")

        If Is取り込みエラーになる件数のみ取得 = False Then
            sb条件.AppendLine("left join M_登録情報_サービス事業者 on T_実績管理_居宅_月間.FK_サービス事業所 = M_登録情報_サービス事業者.PK_サービス事業者")
        End If

        sb条件.AppendLine("left join M_利用者_個人 on T_実績管理_居宅_月間.FK_利用者 = M_利用者_個人.PK_利用者")
        ' This join is what the '99' branch below filters on through 保険外単独専用_サービス種類.
        sb条件.AppendLine("left join M_登録情報_保険外サービス_201910 on T_実績管理_居宅_月間.対象_サービスコード = M_登録情報_保険外サービス_201910.課金コード")
        sb条件.AppendLine("left join M_登録情報_保険者 on T_実績管理_居宅_月間.対象_総合事業_保険者番号 = M_登録情報_保険者.保険者番号")
        sb条件.AppendLine("where T_実績管理_居宅_月間.レコード削除情報 is NULL")


        ' Only these two-character service types can produce an office clause; other keys from the
        ' office list are skipped.
        Dim pサービス種類 As New HashSet(Of String)()
        '20210804 宿泊「99」課金コードが対象外だったので追加
        pサービス種類.Add("11") '11:住宅改修
        pサービス種類.Add("A1") 'A1:介護
        pサービス種類.Add("A2") 'A2:予防
        pサービス種類.Add("A3") 'A3:総合事業
        pサービス種類.Add("A4") 'A4:総合事業
        pサービス種類.Add("99") '99:宿泊

        Dim pServiceIn As String = ""
        ' Each own office with a non-empty authorised FK adds one clause joined by Or. The result
        ' is "And (clause Or clause ...", closed by the ")" line appended after the loop.
        For Each kvp As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()

            Dim pサービス種類_or_保険外サービス種類 As String = kvp.Key
            Dim pFK_事業所 As String = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(pサービス種類_or_保険外サービス種類)


            If String.IsNullOrEmpty(pFK_事業所) Then Continue For

            If pサービス種類.Contains(pサービス種類_or_保険外サービス種類) Then
                If String.IsNullOrEmpty(pServiceIn) Then
                    pServiceIn &= "And ("
                Else
                    pServiceIn &= " Or"
                End If

                If pサービス種類_or_保険外サービス種類 = "99" Then
                    pServiceIn &= "(SubString(対象_サービス種類, 1, 2) = '" & pサービス種類_or_保険外サービス種類 & "' And M_登録情報_保険外サービス_201910.保険外単独専用_サービス種類 = '11' And FK_サービス事業所 = '" & pFK_事業所.Replace("'", "''") & "')"
                Else
                    pServiceIn &= "(SubString(対象_サービス種類, 1, 2) = '" & pサービス種類_or_保険外サービス種類 & "' And FK_サービス事業所 = '" & pFK_事業所.Replace("'", "''") & "')"
                End If

            End If
        Next

        ' If no office qualified, "1 = 2" makes the query return no rows. The early return also
        ' skips the period, user and active filters and the ORDER BY.
        If Not String.IsNullOrEmpty(pServiceIn) Then
            sb条件.AppendLine(pServiceIn)
            sb条件.AppendLine(")")
        Else
            sb条件.AppendLine("And 1 = 2")
            Return sb条件
        End If

        If DlgCsvSiteiKikan Then
            ' 期間で出力する場合
            If DlgCsvSiteiNengetu = True Then

                'DlgCsvNengetuが実績管理での、設定締日を含んだ日計算とする
                Dim 範囲Tuple = get年月範囲(DlgCsvNengetu, 1)

                開始日 = 範囲Tuple.Item1
                終了日 = 範囲Tuple.Item2
            Else
                開始日 = DlgCsvKaisiBi
                終了日 = DateJp.CDate(fc.d日付関係.西暦YMD(DlgCsvSyuryoBi) & " 23:59:59")
            End If
            sb条件.AppendLine(String.Format(" And (サービス開始日時 Between '{0}' And '{1}')", 開始日, 終了日))
        End If

        If DlgCsvSiteiRiyosya = True Then
            If DlgCsvRiyosya <> "" Then
                ' Single quotes are doubled before the key is placed in the literal. An empty
                ' selected user adds no filter at all.
                sb条件.AppendLine(String.Format("And ([FK_利用者] = '{0}')", DlgCsvRiyosya.Replace("'", "''")))
            Else
                ' 利用者が選択されてない場合
            End If
        End If

        If DlgCsvSiteiYuko = True Then
            sb条件.AppendLine("And M_利用者_個人.有効フラグ = '1' and (M_利用者_個人.レコード削除情報 is null)")
        End If

        If Is取り込みエラーになる件数のみ取得 Then
            sb条件.AppendLine("And (担当者_ID1 is null or 担当者_ID1 = '')")
        Else
            ' Sorting by reading, then key, then start time keeps each user's records together in
            ' time order.
            sb条件.AppendLine("Order by M_利用者_個人.姓_ﾌﾘｶﾞﾅ,M_利用者_個人.名_ﾌﾘｶﾞﾅ,FK_利用者,サービス開始日時")
        End If

        Return sb条件
    End Function

    ''' <summary>
    ''' Rewrites the fetched rows in place and updates the progress dialog after each row. Column
    ''' positions are looked up by name first. A name that is not present leaves its index at 0, so
    ''' the writes below would then hit the first column.
    ''' </summary>
    Private Function 訪問介護実績データ加工(progressDlg As d印刷中, dataTable_CSV項目 As DataTable, _
                                           開始日 As DateTime, 終了日 As DateTime) As List(Of DataRow)
        'CSVの文字コード変換の必要がある項目(姓,名) と生年月日をインデックスで取る
        Dim liList請求_月単位情報 As New HashSet(Of c請求_月単位情報)(cCSV_実績データ.makeList請求_月単位情報(開始日, 終了日))

        Dim DT_CSV項目_インデックス_生年月日 As Integer = 0
        Dim DT_CSV項目_インデックス_利用者キー As Integer = 0
        Dim DT_CSV項目_インデックス_姓_16進文字列 As Integer = 0
        Dim DT_CSV項目_インデックス_名_16進文字列 As Integer = 0
        Dim DT_CSV項目_インデックス_利用者名 As Integer = 0

        Dim DT_CSV項目_インデックス_サービス開始年月 As Integer = 0

        Dim DT_CSV項目_インデックス_要介護度 As Integer = 0
        Dim DT_CSV項目_インデックス_保険者番号 As Integer = 0
        Dim DT_CSV項目_インデックス_保険者名 As Integer = 0

        Dim カラム位置 As Integer = 0

        For Each col As DataColumn In dataTable_CSV項目.Columns

            Select Case col.ColumnName
                Case = "生年月日"
                    DT_CSV項目_インデックス_生年月日 = カラム位置
                Case = "利用者キー"
                    DT_CSV項目_インデックス_利用者キー = カラム位置
                Case = "姓_16進文字列"
                    DT_CSV項目_インデックス_姓_16進文字列 = カラム位置
                Case = "名_16進文字列"
                    DT_CSV項目_インデックス_名_16進文字列 = カラム位置
                Case = "利用者名"
                    DT_CSV項目_インデックス_利用者名 = カラム位置
                Case = "サービス開始日時"
                    DT_CSV項目_インデックス_サービス開始年月 = カラム位置
                Case = "要介護度"
                    DT_CSV項目_インデックス_要介護度 = カラム位置
                Case = "保険者番号"
                    DT_CSV項目_インデックス_保険者番号 = カラム位置
                Case = "保険者名"
                    DT_CSV項目_インデックス_保険者名 = カラム位置
            End Select
            カラム位置 += 1
        Next

        '(1)DataTable -> list(DataRow)に変換
        Dim list_CSV項目 As List(Of DataRow) = dataTable_CSV項目.Rows.Cast(Of DataRow)().ToList()
        Dim count As Integer = list_CSV項目.Count
        If progressDlg.pbar進行状況 IsNot Nothing Then
            progressDlg.pbar進行状況.Value = 0
            progressDlg.pbar進行状況.Maximum = count
        End If
        For Each STR_CSV項目_行 As DataRow In list_CSV項目

            '生年月日を和暦に変換
            Dim 生年月日 As DateTime
            ' If the text does not parse, 生年月日 keeps DateTime's default value and that value is
            ' what gets converted.
            DateTime.TryParse(STR_CSV項目_行(DT_CSV項目_インデックス_生年月日).ToString, 生年月日)
            Dim 生年月日_和暦 As String = fc.d日付関係.和暦YMD_YearAsNumber(生年月日)

            STR_CSV項目_行(DT_CSV項目_インデックス_生年月日) = 生年月日_和暦

            ' (3)利用者名
            Dim sei16 As String = fc.s文字関係.DecodeChar(STR_CSV項目_行(DT_CSV項目_インデックス_姓_16進文字列).ToString, True)
            Dim sei_UTF8 As String = Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(sei16))

            Dim mei16 As String = fc.s文字関係.DecodeChar(STR_CSV項目_行(DT_CSV項目_インデックス_名_16進文字列).ToString, True)
            Dim mei_UTF8 As String = Text.Encoding.UTF8.GetString(fc.ToByteArrayFrom16進数文字列(mei16))

            STR_CSV項目_行(DT_CSV項目_インデックス_利用者名) = sei_UTF8 & " " & mei_UTF8

            '要介護度
            Dim サービス開始年月dt As DateTime
            DateTime.TryParse(STR_CSV項目_行(DT_CSV項目_インデックス_サービス開始年月).ToString, サービス開始年月dt)
            Dim 利用者キー As String = STR_CSV項目_行(DT_CSV項目_インデックス_利用者キー).ToString

            Dim cashRiyosya = mCashManager.Get利用者情報(利用者キー)
            ' The care level comes from the cached user's insurance information valid on the
            ' service start date.
            Dim HokensyoInf = cashRiyosya.GetHokensyoInf(DateJp.CDate(fc.d日付関係.西暦YMD(サービス開始年月dt)), True)
            STR_CSV項目_行(DT_CSV項目_インデックス_要介護度) = HokensyoInf.Yokaigodo

            '要介護状態区分(保険者番号+要介護度)
            If String.IsNullOrEmpty(STR_CSV項目_行(DT_CSV項目_インデックス_保険者番号).ToString) Then

                STR_CSV項目_行(DT_CSV項目_インデックス_保険者番号) = HokensyoInf.HokensyaNo
                Dim 保険者Enum = From n In New List(Of cデータ_保険者)(mCashManager.mHokensyaJoho) Where n.保険者番号 = HokensyoInf.HokensyaNo

                If 保険者Enum.Count <> 0 Then
                    Dim 保険者 = 保険者Enum(0)

                    STR_CSV項目_行(DT_CSV項目_インデックス_保険者名) = 保険者.保険者名
                End If

            End If

            ' Cancelling abandons the whole run, and the caller receives Nothing rather than a
            ' partial list.
            If progressDlg IsNot Nothing Then
                If progressDlg.Isキャンセル Then
                    Return Nothing
                End If
                progressDlg.pbar進行状況.Value += 1
                progressDlg.pbar進行状況.Refresh()
                progressDlg.lblMsg.Text = "(" & fc.s文字関係.To文字列_半角文字数桁固定(progressDlg.pbar進行状況.Value, 6) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(progressDlg.pbar進行状況.Maximum, 6) & ") [ " & sei_UTF8 & " " & mei_UTF8 & " ] を処理しています..."
                progressDlg.lblMsg.Refresh()
            End If
            ' Lets pending UI messages run, so the cancel button and progress updates respond
            ' during a long loop.
            fc._DoEvents()

        Next

        Return list_CSV項目
    End Function

    ''' <summary>
    ''' An empty list shows a message and writes nothing. Otherwise the folder is created if needed
    ''' and the whole file is written as UTF-8. Both column indexes 0 means all columns. An end
    ''' index of 0 also means "through the last column", so 0 alone cannot select only the first
    ''' column.
    ''' </summary>
    Public Sub CSVデータ_書出し(rows As Generic.List(Of DataRow), folderPath As String, fullFilePath As String, Optional startColumnIndex As Integer = 0, Optional endColumnIndex As Integer = 0)

        If rows.Count = 0 Then
            MsgBox("出力データがありません。")
            Return
        End If

        If IO.Directory.Exists(folderPath) = False Then
            IO.Directory.CreateDirectory(folderPath)
        End If

        Dim cols As DataColumnCollection = rows(0).Table.Columns


        Dim rowIndex As Integer = 0

        ' An upper bound of rows.Count gives rows.Count + 1 slots: slot 0 holds the header and
        ' slots 1 onward hold the rows in order.
        Dim csvLine_s() As String = New String(rows.Count) {}

        If startColumnIndex = 0 AndAlso endColumnIndex = 0 Then
            csvLine_s(0) = GetCSVHeader(cols)
        Else
            csvLine_s(0) = GetCSVHeader(cols, startColumnIndex, endColumnIndex)
        End If

        For Each row As DataRow In rows
            rowIndex += 1
            ' The body uses the same start and end range as the header, so the fields line up with
            ' the column names.
            csvLine_s(rowIndex) = GetCSVBody(row, cols.Count, startColumnIndex, endColumnIndex)
        Next

        ' A False result is reported as the file being open elsewhere, and nothing else is
        ' retried.
        If cCsvFile.WriteAll(csvLine_s, fullFilePath, Encoding.UTF8) = False Then
            MsgBox("CSVファイルの書き出しに失敗しました。同じ名前のCSVファイルを閉じてから再度実行してください。")
        End If

    End Sub
    ''' <summary>
    ''' Joins every column name with commas and drops the trailing comma.
    ''' </summary>
    Private Function GetCSVHeader(columns As DataColumnCollection) As String
        Dim sb As New StringBuilder

        For Each column As DataColumn In columns
            sb.Append(column.ColumnName & ",")
        Next
        Return sb.ToString().TrimEnd(",")

    End Function

    ''' <summary>
    ''' Same as the full header, but limited to columns startColumnIndex..endColumnIndex inclusive.
    ''' An end of 0 is replaced by the last column.
    ''' </summary>
    Private Function GetCSVHeader(columns As DataColumnCollection, Optional startColumnIndex As Integer = 0, Optional endColumnIndex As Integer = 0) As String
        Dim sb As New StringBuilder

        If endColumnIndex = 0 Then
            endColumnIndex = columns.Count - 1
        End If

        For i As Integer = startColumnIndex To endColumnIndex
            sb.Append(columns(i).ColumnName & ",")
        Next
        Return sb.ToString().TrimEnd(",")

    End Function

    ''' <summary>
    ''' Values are written with ToString and joined by commas with no quoting. Removing one
    ''' character takes off the final comma.
    ''' </summary>
    Private Function GetCSVBody(row As DataRow, columnCount As Integer, Optional startColumnIndex As Integer = 0, Optional endColumnIndex As Integer = 0) As String
        Dim sb As New StringBuilder

        If endColumnIndex = 0 Then
            endColumnIndex = columnCount - 1
        End If

        For i As Integer = startColumnIndex To endColumnIndex
            sb.Append(row(i).ToString() & ",")
        Next
        If sb.Length > 0 Then sb.Length -= 1
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Returns the start and end of 期間数 months ending in 年月. With a closing day set, each period
    ''' runs from the day after the previous close to the close day at 23:59:59. For example,
    ''' closing day 31 and March gives Mar 1 to Mar 31 23:59:59, because neither month end is past
    ''' 31. With no closing day, the period starts on the first of the month and the end comes from
    ''' 翌月または前月.
    ''' </summary>
    Private Function get年月範囲(年月 As DateTime, 期間数 As Integer) As Tuple(Of DateTime, DateTime)

        Dim 締日 As Integer = get締日()

        Dim 開始日dt As DateTime = Nothing
        Dim 終了日dt As DateTime = Nothing

        If 締日 > 0 Then
            Dim 対象年月の前月の末日 As DateTime

            ' January needs the previous year's December, because Month - 1 would be 0.
            If 年月.Month = 1 Then '対象月が1月の場合は前月は12月なので計算を変える
                対象年月の前月の末日 = New DateTime(年月.Year - 1, 12, DateTime.DaysInMonth(年月.Year - 1, 12))
            Else
                対象年月の前月の末日 = New DateTime(年月.Year, 年月.Month - 1, DateTime.DaysInMonth(年月.Year, 年月.Month - 1))
            End If

            ' If the previous month is shorter than the closing day, for example February with day
            ' 30, the period starts the day after that month's end.
            If 対象年月の前月の末日.Day > 締日 Then
                開始日dt = New DateTime(対象年月の前月の末日.Year, 対象年月の前月の末日.Month, 締日).AddDays(1)
            Else
                開始日dt = 対象年月の前月の末日.AddDays(1)
            End If

            ' Example with 締日 20 and March 2021: the previous month ends on Feb 28, and 28 > 20,
            ' so the start is Feb 21. Adding one month to Feb 28 gives March, and March ends on the 31st,
            ' so the end is Mar 20 23:59:59.
            Dim 対象月締日基準 = 対象年月の前月の末日.AddMonths(期間数)
            Dim 対象終了年月の末日 As New Date(対象月締日基準.Year, 対象月締日基準.Month, DateTime.DaysInMonth(対象月締日基準.Year, 対象月締日基準.Month), 23, 59, 59)

            If 対象終了年月の末日.Day > 締日 Then
                終了日dt = New Date(対象終了年月の末日.Year, 対象終了年月の末日.Month, 締日, 23, 59, 59)
            Else
                終了日dt = 対象終了年月の末日
            End If
        Else
            開始日dt = fc.d日付関係.月初(年月)
            終了日dt = fc.d日付関係.翌月または前月(開始日dt, 期間数)
        End If

        Return Tuple.Create(Of DateTime, DateTime)(開始日dt, 終了日dt)

    End Function

    ''' <summary>
    ''' Returns 0, meaning calendar months, unless the "use closing day" setting is "1". A value
    ''' that does not parse also leaves 0.
    ''' </summary>
    Public Shared Function get締日() As Integer

        Dim ado As cAdo = fc.AdoObj_Seq
        '締日の取得
        ado.GetRs("select 賃金計算基礎情報_賃金計算締日を基準,賃金計算基礎情報_賃金計算締日 from M_初期値情報")
        Dim 締日 As Integer = 0
        Dim 締日を基準 As String = ado.GetString("賃金計算基礎情報_賃金計算締日を基準")
        If Not String.IsNullOrEmpty(締日を基準) AndAlso 締日を基準 = "1" Then
            ' 55日は0が入ってる場合あり
            Integer.TryParse(ado.GetString("賃金計算基礎情報_賃金計算締日"), 締日)
        End If

        Return 締日

    End Function

    ''' <summary>
    ''' Counts the rows the export would select that have no first assignee, and returns False when
    ''' any exist. When no office qualifies the count is 0, so the result is True.
    ''' </summary>
    Public Function Is担当職員割り当てOK() As Boolean

        Dim ado As cAdo = fc.AdoObj_Seq
        Dim sqlSb As New StringBuilder
        sqlSb.AppendLine("select count(1)")
        Dim 条件分Sb As StringBuilder = sql_条件_生成(Nothing, Nothing, True)

        Dim dt As DataTable = ado.GetDataTable(sqlSb.ToString + 条件分Sb.ToString)
        ' A nonzero Rows.Count converts to True here, so the first cell is read only when a row
        ' exists.
        If dt IsNot Nothing AndAlso dt.Rows.Count Then
            Dim count As Integer = Integer.Parse(dt.Rows(0)(0).ToString)
            If count <> 0 Then
                Return False
            End If
        End If

        Return True
    End Function

End Class
