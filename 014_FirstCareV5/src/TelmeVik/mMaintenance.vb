' Maintenance patches for the care billing database, each returning True or False to report its
' outcome. Most take a cAdo connection, a label and a progress bar, and walk rows with
' SelectUpdate or raw SQL, writing changed fields back per row. The April 2019 patch reads
' module-level lists of plan keys, target months and users, which must be filled before it runs.
' It first rewrites service codes in the plan and actual tables, then reruns billing for those
' months and users. Other patches seed new columns, report A5/A6 rows through a dialog and a text
' file, and copy room-reservation defaults into _201910 columns.
Imports FirstCareV5
Imports FCLib

Partial Module mMaintenance


    ''' <summary>
    ''' 平成31年4月報酬改定に際し、請求再計算を実施する。
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="lblMsg"></param>
    ''' <param name="pbar"></param>
    ''' <returns></returns>
    Private Function Patch_平成31年度4月報酬改定_請求再計算(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean

        ' Any exception in the code rewrite or in the recalculation stops the remaining tables and
        ' months and makes the function return False.
        Try

            'プランメインのサービス提供責任者減算を最新化する。
            For Each tableName As String In {"T_予定管理_居宅週間", "T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                ' Each table gets its own condition: the weekly plan table is limited to the
                ' listed plan keys, and the two monthly tables are limited by start date. The
                ' suffix and service-type conditions below are then appended to it with AND.
                Dim where As String = ""
                If tableName = "T_予定管理_居宅週間" Then
                    ' An empty plan-key list would leave no usable condition for the weekly table,
                    ' so that table is skipped entirely.
                    If m平成31年4月プラン_メインList.Count > 0 Then
                        where = m平成31年4月プラン_メインList.Text("FK_プラン_メイン", False, False)
                    Else
                        Continue For
                    End If

                Else
                    ' The monthly plan and actual tables are limited to rows whose start time is
                    ' on or after the value 月初(201904) returns.
                    where = String.Format("[サービス開始日時] >= '{0}'", fc.d日付関係.月初(201904))
                End If
                where &= String.Format(" AND [対象_サービスコード名称] Like '%・{0}%'", m平成31年4月サービス提供責任者減算_文字列)
                where &= " AND (SUBSTRING([対象_サービス種類], 1, 2) in ('11','A1','A2'))"

                ' SelectUpdate positions adoRow on each matching row in turn, and SetString plus
                ' Update write changes back to that same row.
                For Each adoRow As cAdo In New SelectUpdate(tableName, where, adoObj)
                    Dim plan As Boolean = (tableName = "T_予定管理_居宅週間")
                    Dim kind As String = Mid(adoRow.GetString("対象_サービス種類"), 1, 2)
                    ' Monthly rows take their year-month from the service start time. Weekly plan
                    ' rows instead read six characters from position 10 of FK_プラン_メイン. For
                    ' example, a key holding "201904" at positions 10 to 15 gives nengetsu 201904.
                    Dim nengetsu As Integer = fc.d日付関係.西暦YM_Int(adoRow.GetDate("サービス開始日時"))
                    If plan = True Then
                        nengetsu = fc.ToInt(Mid(adoRow.GetString("FK_プラン_メイン"), 10, 6), False)
                    End If

                    '現在のサービスコード名
                    Dim name As String = adoRow.GetString("対象_サービスコード名称")
                    Dim code As String = adoRow.GetString("対象_サービスコード")

                    '総合事業独自単位の場合、別保険者の場合がありうるのでサービス名称を取得する
                    If kind = "A2" Then
                        ' For A2, the current name is refreshed from the month's master entries
                        ' whose first 10 characters equal the stored code. The name is taken from
                        ' character 12 onward. If no entry matches, the stored name is kept.
                        Dim fine As String = Ver4対応_サービスコード.Get介護保険マスタ(fc.d日付関係.西暦YM_Int2Date月初(nengetsu), kind).Where(Function(n) code = Mid(n, 1, 10)).FirstOrDefault
                        If fine IsNot Nothing Then name = Mid(fine, 12)
                    End If

                    ' Only names that still contain the reduction text are rewritten. The SQL LIKE
                    ' matched the stored name, but the A2 refresh above can return a name without
                    ' it.
                    If InStr(name, m平成31年4月サービス提供責任者減算_文字列) > 0 Then
                        '      ↑ 置き換え対象が存在する 
                        Dim name1 As String = ""
                        ' The new code is looked up from the name with "・" plus the reduction text
                        ' removed, for the same month and kind. An empty result skips the row,
                        ' leaving its code and name unchanged.
                        Dim newCode As String = ""
                        '・置き換え
                        name1 = Replace(name, "・" & m平成31年4月サービス提供責任者減算_文字列, "")
                        'サービス名称からサービスコードを算出
                        newCode = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(nengetsu), kind, name1)
                        '11, A1の場合、サービスコードが見つからない場合はスキップ(2019.03.21)
                        If String.IsNullOrEmpty(newCode) Then Continue For

                        '総合事業（独自）の場合はサービス名称を更新しなければならない（2018.11.29）
                        If kind = "A2" Then
                            ' For A2 the displayed name must come from the insurer's own code
                            ' list. The cache entry is matched on the row's insurer number and on
                            ' type code plus item code equal to newCode. Without a match, the
                            ' stripped name is used as is.
                            Dim hokenshaNo As String = adoRow.GetString("対象_総合事業_保険者番号")

                            Dim dataInfo = cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ.Where(Function(n) (n.証記載保険者番号 = hokenshaNo) AndAlso (n.サービス種類コード & n.サービス項目コード = newCode)).FirstOrDefault
                            If dataInfo IsNot Nothing Then
                                name1 = dataInfo.サービス名称
                            End If
                        End If

                        ' Rows whose code and name would not change are skipped, so no Update is
                        ' issued for them.
                        If newCode = code And name1 = name Then
                            Continue For
                        End If
                        '実際の更新処理
                        adoRow.SetString("対象_サービスコード名称", name1)
                        adoRow.SetString("対象_サービスコード", newCode)
                        ' Name and code are written in one Update so the row never holds a new
                        ' code with an old name.
                        adoRow.Update()

                    End If
                Next
            Next

            '請求計算する
            If pbar IsNot Nothing Then
                ' The label and bar are used only when a bar is passed, so any caller passing a
                ' bar must also pass a label.
                lblMsg.Text = "請求計算を行います..."
                lblMsg.Refresh()

                With pbar
                    .Minimum = 0
                    .Value = 0

                    ' The bar's range is the number of users, and the same bar is handed to
                    ' s_Calc請求計算 on each pass over a month.
                    .Maximum = m平成31年4月請求再計算用_FK_利用者List.List.Count
                    .Refresh()
                End With
            End If

            ' The months are processed in list order from the head. Each string, such as "201904",
            ' is converted to an integer and then to that month's first day.
            Dim cFor_年月 As New cFor(Of String)(m平成31年4月請求再計算用_対象年月List.List, cFor(Of String).en処理順.先頭から)
            For Each 年月 As String In cFor_年月
                Dim yyyyMM As DateTime = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(年月, False))
                ' Every listed user is recalculated for the month, in the mode that covers both
                ' plan and actual records.
                Call c請求_ReCalculator.s_Calc請求計算(m平成31年4月請求再計算用_FK_利用者List.List, yyyyMM, -1, Nothing, c請求_ReCalculator.月展開モード_予定または両方.予定と実績, lblMsg, pbar)
            Next

        Catch ex As Exception
            ' Failure is reported only through the return value. Rows already updated above are
            ' not undone by this code.
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Every provider row gets cVal._1なし in each treatment-improvement detail column whose matching
    ''' service-type flag is true. Columns for unflagged types are left untouched. There is no Try,
    ''' so any exception propagates to the caller.
    ''' </summary>
    Private Function Patch_R01年10月_介護職員等特定処遇改善加算_初期値設定(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean

        For Each ad1 As cAdo In New SelectUpdate("M_登録情報_サービス事業者", "", adoObj)
            If ad1.GetBoolean("種類11_訪問介護") = True Then ad1.SetString("詳細_訪問介護_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類A1_訪問型サービスみなし") = True Then ad1.SetString("詳細_訪問型サービスA1_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類A2_訪問型サービス独自") = True Then ad1.SetString("詳細_訪問型サービスA2_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類12_訪問入浴") = True Then ad1.SetString("詳細_訪問入浴_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類62_介護予防訪問入浴") = True Then ad1.SetString("詳細_介護予防訪問入浴_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類15_通所介護") = True Then ad1.SetString("詳細_通所介護_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類72_地域密着通所介護") = True Then ad1.SetString("詳細_地域密着通所介護_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類74_地域密着通所介護") = True Then ad1.SetString("詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類16_通所リハ") = True Then ad1.SetString("詳細_通所リハ_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類66_介護予防通所リハ") = True Then ad1.SetString("詳細_介護予防通所リハ_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類21_短期生活") = True Then ad1.SetString("詳細_短期生活_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類24_介護予防短期生活") = True Then ad1.SetString("詳細_介護予防短期生活_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類22_短期老健") = True Then ad1.SetString("詳細_短期老健_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類25_介護予防短期老健") = True Then ad1.SetString("詳細_介護予防短期老健_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類23_短期医療") = True Then ad1.SetString("詳細_短期医療_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類26_介護予防短期医療") = True Then ad1.SetString("詳細_介護予防短期医療_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類2A_短期医療") = True Then ad1.SetString("詳細_短期介護医療院_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類2B_介護予防短期医療") = True Then ad1.SetString("詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類27_短期特定施設") = True Then ad1.SetString("詳細_短期特定施設_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類28_短期地域密着型特定施設") = True Then ad1.SetString("詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類38_短期痴呆共同") = True Then ad1.SetString("詳細_短期痴呆共同_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類39_介護予防短期痴呆共同") = True Then ad1.SetString("詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類71_夜間対応型訪問介護") = True Then ad1.SetString("詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類73_小規模多機能") = True Then ad1.SetString("詳細_小規模多機能_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類75_介護予防小規模多機能") = True Then ad1.SetString("詳細_介護予防小規模多機能_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類76_定期巡回随時訪問介護看護") = True Then ad1.SetString("詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類77_複合型サービス") = True Then ad1.SetString("詳細_複合型サービス_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類68_短期小規模") = True Then ad1.SetString("詳細_短期小規模_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類69_介護予防短期小規模") = True Then ad1.SetString("詳細_介護予防短期小規模_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類79_短期看護小規模") = True Then ad1.SetString("詳細_短期看護小規模_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類A5_通所型サービスみなし") = True Then ad1.SetString("詳細_通所型サービスA5_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類A6_通所型サービス独自") = True Then ad1.SetString("詳細_通所型サービスA6_介護職員等特定処遇改善加算", cVal._1なし)
            If ad1.GetBoolean("種類78_地域密着型通所介護") = True Then ad1.SetString("詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算", cVal._1なし)

            ' Update is called on every row, including rows where no flag was set and nothing
            ' changed.
            ad1.Update()
        Next

        Return True

    End Function


    ''' <summary>
    '''	総合事業A5A6生活機能向上連携加算の総点検を実施する
    ''' </summary>
    Public Sub executePatch_総合事業A5A6生活機能向上連携加算_データ確認()
        ' The check runs under the maintenance lock, keyed by the given name. No label or bar is
        ' passed, and the check does not use them.
        Call execMaintenaceWithロックあり(AddressOf Patch_総合事業A5A6生活機能向上連携加算_データ確認, "データ更新情報_総合事業A5A6生活機能向上連携加算_データ確認", Nothing, Nothing)
    End Sub

    Private Function Patch_総合事業A5A6生活機能向上連携加算_データ確認(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean
        Dim tables() As String = {"T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
        Dim targetTbl() As String = {"予定", "実績"}
        ' The check runs only when at least one of the two company settings is non-empty. If both
        ' are Nothing or "", it returns True without querying.
        Dim 実績には記載しない対象者 = cデータ_登録_自社情報.自社情報.加算対象外_生活機能向上連携
        Dim 届出State = cデータ_登録_自社情報.自社情報.届出_総合事業A6生活機能向上連携
        If 実績には記載しない対象者 Is Nothing OrElse 実績には記載しない対象者 = "" Then
            If 届出State Is Nothing OrElse 届出State = "" Then
                Return True
            End If
        End If

        Dim messages As New System.Text.StringBuilder
        For index As Integer = 0 To 1
            Dim userList As New List(Of c月間DB_データ)
            Dim sql As New System.Text.StringBuilder
            ' The same query runs against the plan table (index 0) and the actual table (index 1).
            ' The label printed for each pass comes from targetTbl at the same index.
            sql.AppendFormat("SELECT * FROM [{0}] ", tables(index))
            sql.Append(" WHERE [レコード削除情報] Is NULL")
            sql.Append("   AND [サービス開始日時] >= '2018-10-01'")
            sql.Append("   AND SUBSTRING([対象_サービス種類],1,2) in ('A5','A6')")
            sql.Append("   AND SUBSTRING([対象_個別項目21], 4, 1) = '2'")
            ' Rows are selected when they are not deleted, start on or after 2018-10-01, have kind
            ' A5 or A6, and match the listed characters at position 4 of the two individual item
            ' fields.
            sql.Append("   AND SUBSTRING([対象_個別項目06], 4, 1) in ('2','3','5')")
            '条件に該当する利用者をすべてメモリにもってくる
            adoObj.GetRs(sql.ToString())
            ' Every matching row is loaded into memory. LoadData_Ado reads it as a plan or actual
            ' record, depending on which table is being scanned.
            Do Until adoObj.EOF
                Dim user As New c月間DB_データ
                If index = 0 Then '予定'
                    user.LoadData_Ado(adoObj, en.プランまたは実績.プラン)
                Else
                    user.LoadData_Ado(adoObj, en.プランまたは実績.実績)
                End If
                userList.Add(user)
                adoObj.MoveNext()
            Loop
            '対象ごとにグループ化
            If userList.Count > 0 Then
                ' One line is written per user, ordered by user key. For example, three plan rows
                ' for user U1 produce the single line "| 予定 | U1 |".
                Dim line As String = String.Join(vbCrLf, userList.GroupBy(Function(x) (x.FK_利用者)) _
                  .OrderBy(Function(x) x.Key) _
                  .ThenBy(Function(y) y.Select(Function(z) z.サービス開始日時).First) _
                  .Select(Function(g) String.Format("| {0} | {1} |", targetTbl(index), g.Key)) _
                  .ToArray())
                messages.AppendLine(line)
            End If
        Next

        ' When no row matched in either table, no dialog is shown and no file is written.
        If String.IsNullOrEmpty(messages.ToString) Then Return True

        ' The dialog is modal, so the file below is written only after the user closes it.
        Using frm As New d総合事業_A5A6生活機能向上連携加算_不正データ_通知()
            frm.txt対象リスト.Text = messages.ToString
            frm.ShowDialog()
        End Using

        '"生活機能向上連携加算チェック一覧.txt"を作成
        Dim b As Boolean = True '書き込む？
        ' The list is saved next to the executable. If a file already holds identical text,
        ' nothing is written. Otherwise the name is suffixed _2, _3 and so on until a free or
        ' identical file is found. For example, if the base file exists with different text and _2
        ' does not exist, the list goes to _2.
        Dim path = fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("生活機能向上連携加算チェック一覧.txt")
        Dim savePath = path
        Dim cnt As Integer = 1
        Do While IO.File.Exists(savePath)
            Dim val = IO.File.ReadAllText(savePath)
            If val = messages.ToString Then
                '書き込み不要
                b = False
                Exit Do
            End If
            ' cnt starts at 1 and is incremented before it is used, so the first suffixed name is
            ' _2.
            cnt += 1
            savePath = IO.Path.Combine(IO.Path.GetDirectoryName(savePath), String.Format("{0}_{1}.txt", IO.Path.GetFileNameWithoutExtension(path), cnt))
        Loop
        If b = True Then '書き込む
            IO.File.WriteAllText(savePath, messages.ToString)
        End If
        Return True

    End Function

    Private Function Patch_R01年10月_保険外サービス_初期値設定(adoObj As cAdo, lblMsg As Label, pbar As ProgressBar) As Boolean

        ' These are the array positions in each pair below: position 0 holds the source column and
        ' position 1 holds its _201910 destination.
        Const _1 As Integer = 0
        Const _2 As Integer = 1

        Dim target As New List(Of String())        '↓変換元
        target.Add(New String() {"通所_課金情報", "通所_課金情報_201910"})
        target.Add(New String() {"短期_課金情報", "短期_課金情報_201910"})
        target.Add(New String() {"通所_65_課金情報", "通所_65_課金情報_201910"})
        target.Add(New String() {"通所_72_課金情報", "通所_72_課金情報_201910"})
        target.Add(New String() {"通所_74_課金情報", "通所_74_課金情報_201910"})
        target.Add(New String() {"短期_24_課金情報", "短期_24_課金情報_201910"})
        target.Add(New String() {"その他_99_課金情報", "その他_99_課金情報_201910"})
        target.Add(New String() {"介護_11_課金情報", "介護_11_課金情報_201910"})
        target.Add(New String() {"介護_61_課金情報", "介護_61_課金情報_201910"})
        target.Add(New String() {"入浴_12_課金情報", "入浴_12_課金情報_201910"})
        target.Add(New String() {"入浴_62_課金情報", "入浴_62_課金情報_201910"})
        target.Add(New String() {"看護_13_課金情報", "看護_13_課金情報_201910"})
        target.Add(New String() {"看護_63_課金情報", "看護_63_課金情報_201910"})
        target.Add(New String() {"訪問_14_課金情報", "訪問_14_課金情報_201910"})
        target.Add(New String() {"訪問_64_課金情報", "訪問_64_課金情報_201910"})
        target.Add(New String() {"通所_16_課金情報", "通所_16_課金情報_201910"})
        target.Add(New String() {"用具_17_課金情報", "用具_17_課金情報_201910"})
        target.Add(New String() {"用具_67_課金情報", "用具_67_課金情報_201910"})
        target.Add(New String() {"療養_31_課金情報", "療養_31_課金情報_201910"})
        target.Add(New String() {"療養_34_課金情報", "療養_34_課金情報_201910"})
        target.Add(New String() {"通所_66_課金情報", "通所_66_課金情報_201910"})
        target.Add(New String() {"地域_71_課金情報", "地域_71_課金情報_201910"})
        target.Add(New String() {"地域_73_課金情報", "地域_73_課金情報_201910"})
        target.Add(New String() {"地域_75_課金情報", "地域_75_課金情報_201910"})
        target.Add(New String() {"地域_73_課金情報_通い", "地域_73_課金情報_通い_201910"})
        target.Add(New String() {"地域_75_課金情報_通い", "地域_75_課金情報_通い_201910"})
        target.Add(New String() {"地域_73_課金情報_訪問", "地域_73_課金情報_訪問_201910"})
        target.Add(New String() {"地域_75_課金情報_訪問", "地域_75_課金情報_訪問_201910"})
        target.Add(New String() {"地域_73_課金情報_短期利用", "地域_73_課金情報_短期利用_201910"})
        target.Add(New String() {"地域_75_課金情報_短期利用", "地域_75_課金情報_短期利用_201910"})
        target.Add(New String() {"地域_77_課金情報_看護", "地域_77_課金情報_看護_201910"})
        target.Add(New String() {"地域_76_課金情報", "地域_76_課金情報_201910"})
        target.Add(New String() {"通所_A5_課金情報", "通所_A5_課金情報_201910"})
        target.Add(New String() {"通所_A6_課金情報", "通所_A6_課金情報_201910"})
        target.Add(New String() {"通所_A7_課金情報", "通所_A7_課金情報_201910"})
        target.Add(New String() {"通所_A8_課金情報", "通所_A8_課金情報_201910"})
        target.Add(New String() {"介護_A1_課金情報", "介護_A1_課金情報_201910"})
        target.Add(New String() {"介護_A2_課金情報", "介護_A2_課金情報_201910"})
        target.Add(New String() {"介護_A3_課金情報", "介護_A3_課金情報_201910"})
        target.Add(New String() {"介護_A4_課金情報", "介護_A4_課金情報_201910"})
        target.Add(New String() {"通所_78_課金情報", "通所_78_課金情報_201910"})
        target.Add(New String() {"施設_課金情報", "施設_課金情報_201910"})
        target.Add(New String() {"施設_予防_課金情報", "施設_予防_課金情報_201910"})
        target.Add(New String() {"施設_短期系_課金情報", "施設_短期系_課金情報_201910"})
        target.Add(New String() {"施設_短期系_予防_課金情報", "施設_短期系_予防_課金情報_201910"})
        target.Add(New String() {"地域通所_課金情報", "地域通所_課金情報_201910"})
        ' Every row of M_初期値情報 is checked against all column pairs before its single Update.
        For Each ad1 As cAdo In New SelectUpdate("M_初期値情報", "", adoObj)
            For Each v1 In target
                Dim v2 As String = ad1.GetString(v1(_1))
                Dim v3 As String = ad1.GetString(v1(_2))
                Dim item As String = v1(_2)
                ' A value is copied only when the destination is blank or whitespace and the
                ' source is not. Values already set in _201910 columns are never overwritten, so
                ' running this again changes nothing further.
                If String.IsNullOrWhiteSpace(v3) AndAlso Not String.IsNullOrWhiteSpace(v2) Then
                    '上記で移行元に設定があり、上記と同名の値が201910値に無かったので設定する
                    ad1.SetString(item, v2)
                End If
            Next
            ' Update is issued for every row, including rows where no column was copied.
            ad1.Update()
        Next
        Return True
    End Function

    ''' <summary>
    ''' This patch takes its own normal lock instead of receiving a connection, and does all of its
    ''' work in one UPDATE statement.
    ''' </summary>
    Public Function Patch_R01年10月_部屋予約_新マスタ切替() As Boolean
        Dim adoObj As cAdo = LockDB(en.LOCK_TYPE.通常)
        ' Rows written here get batch info starting with "2". The WHERE clause excludes such rows,
        ' so each reservation is converted at most once.
        Const keyValue As String = "2"
        Dim tbl As String = "T_入居管理_入居期間管理_部屋予約情報"
        ' This is a SQL expression evaluated per row. It yields "2^room code^user^start date". For
        ' example, room R1, user U1 and start date 2019-10-05 give "2^R1^U1^2019-10-05".
        Dim insStr As String = String.Format("'{0}' + '^' + [FK_部屋コード] + '^' + [FK_利用者] + '^' + FORMAT([開始日], 'yyyy-MM-dd')", keyValue)
        Dim sql As New System.Text.StringBuilder
        Dim prms As New List(Of System.Data.SqlClient.SqlParameter)

        sql = New System.Text.StringBuilder
        sql.AppendFormat(" UPDATE {0}", tbl)
        sql.AppendFormat("   SET [レコード更新情報] = FORMAT(SYSDATETIME(), 'yyyy-MM-dd HH:mm:ss'),")
        sql.AppendFormat("   　　[更新ユーザー情報] = @UpdateUser,")
        ' The update user is passed as a parameter, and the update time comes from the server
        ' clock.
        prms.Add(New System.Data.SqlClient.SqlParameter("@UpdateUser", adoObj.Get更新ユーザー情報))
        ' Items 01 to 50 are each copied into their _201910 counterparts. The two-digit format
        ' makes names such as 初期値項目01_201910.
        For index As Integer = 1 To 50
            sql.AppendFormat("   [初期値項目{0}_201910] = [初期値項目{0}],", index.ToString("00"))
        Next
        sql.AppendFormat("   　　[一括作成情報] = {0}", insStr)
        sql.AppendFormat(" WHERE [レコード削除情報] IS NULL")
        sql.AppendFormat("   AND ([一括作成情報] IS NULL OR SUBSTRING([一括作成情報], 1, 1) <> '2')")
        ' Only reservations ending on or after the value 月初(201910) returns are converted.
        sql.AppendFormat("   AND [終了日] >= '{0}'", fc.d日付関係.月初(201910))
        ' A row qualifies only if all fifty _201910 items are still NULL, so rows that already
        ' have any new value are left alone.
        For index As Integer = 1 To 50
            sql.AppendFormat("   AND [初期値項目{0}_201910] is NULL", index.ToString("00"))
        Next
        adoObj.ExecCmd(sql.ToString(), False, False, False, prms)
        ' The lock taken at entry is released after the statement runs. The function returns True
        ' whenever execution reaches this point.
        UnLockDB(adoObj, "", DateTime.MinValue)
        Return True
    End Function

End Module
