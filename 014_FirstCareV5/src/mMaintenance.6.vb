' Maintenance routines that scan the care database for records matching particular conditions,
' list each hit as one line of text, show a notice dialog, and open the list in Notepad. The check
' routines query through a cAdo recordset, walk it with EOF/MoveNext, and load each row into a
' data object before formatting it. Patch_ functions share the signature (cAdo, Label,
' ProgressBar) As Boolean and are handed to execMaintenaceWithロックあり together with a field-name
' string. The April 2019 routine fills module-level lists that are shared with the rest of the
' module.
Imports FCLib
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json.Linq
Imports FcBackup
Imports System.IO
Imports Newtonsoft.Json
Imports System.Text
Imports GrapeCity.ActiveReports.Interop._DSerDef
Imports System.Reflection
Imports 一括登録ツール

Partial Module mMaintenance

    Public Sub executePatch_欠席キャンセル記録が存在する実績スケジュールを抽出(ByVal parentDlg As System.Windows.Forms.Form)
        ' Both the 15 and 78 office keys must be set, otherwise the check is skipped entirely.
        If String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_15) Then
            Exit Sub
        End If

        If String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_78) Then
            Exit Sub
        End If

        Dim adoObj As cAdo = fc.AdoObj_Seq
        ' Builds a quoted, comma-separated list of the distinct non-empty office keys for 65 and
        ' A5–A8, e.g. 'X','Y'; Distinct runs before the empty filter, so repeated keys appear
        ' once.
        Dim 事業所一覧 As String
        事業所一覧 = Join(
                                    (From 事業所FK As String In {
                                            mCashManager.mJisyaJoho.自己_PK_事業所_65,
                                            mCashManager.mJisyaJoho.自己_PK_事業所_A5,
                                            mCashManager.mJisyaJoho.自己_PK_事業所_A6,
                                            mCashManager.mJisyaJoho.自己_PK_事業所_A7,
                                            mCashManager.mJisyaJoho.自己_PK_事業所_A8}
                                    Select 事業所FK Distinct
                                    Where Not String.IsNullOrEmpty(事業所FK)
                                    Select "'" & 事業所FK & "'").ToArray, ",")

        ' No qualifying office means nothing to query, and an empty IN () list would be invalid
        ' SQL.
        If String.IsNullOrEmpty(事業所一覧) Then
            Exit Sub
        End If

        ' Colons in the numbered service-type names are replaced with periods so the names can be
        ' compared against 対象_サービス種類 in the IN clause below.
        Dim サービス種類一覧 As String
        サービス種類一覧 = Join((From サービス種類 As String In {
                                 Replace(c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False), ":", "."),
                                 Replace(c請求_基本.Getサービス種類名称("A5", en.Getサービス種類名称_オプション.番号つき, False), ":", "."),
                                 Replace(c請求_基本.Getサービス種類名称("A6", en.Getサービス種類名称_オプション.番号つき, False), ":", "."),
                                 Replace(c請求_基本.Getサービス種類名称("A7", en.Getサービス種類名称_オプション.番号つき, False), ":", "."),
                                 Replace(c請求_基本.Getサービス種類名称("A8", en.Getサービス種類名称_オプション.番号つき, False), ":", ".")}
                                 Select "'" & サービス種類 & "'").ToArray, ",")

        Dim sql As New StringBuilder

        sql.AppendFormat("Select　* From {0} As j", "T_実績管理_居宅_月間")
        sql.Append(" Where j.レコード削除情報 Is NULL")
        sql.AppendFormat(" And FK_サービス事業所 IN ({0})", 事業所一覧)
        sql.AppendFormat(" And 対象_サービス種類 IN ({0})", サービス種類一覧)

        ' Correlated check against the start/end record table for the same user. Style 111 turns
        ' the start datetime into yyyy/mm/dd text to match 対象年月日. The day qualifies only with
        ' exactly one '6.〆' record and at least one cancel, absence or stop record.
        sql.Append(" And Exists")
        sql.AppendFormat(" (Select * From {0} As k", cデータ_サービス開始終了記録._TBL名)
        sql.Append(" Where Convert(nvarchar, j.[サービス開始日時], 111) = k.対象年月日")
        sql.Append(" And k.FK_利用者 = j.FK_利用者")
        sql.Append(" And k.レコード削除情報 Is NULL")
        sql.Append(" Group by k.対象年月日")
        sql.Append(" Having")
        sql.Append(" Count(Case When k.記録区分 = '6.〆' Then 記録区分 Else NULL End) = 1")
        sql.Append(" And")
        sql.Append(" Count(Case WHEN k.記録区分 In ('2.キャンセル', '3.欠席', '4.中止') Then 記録区分 Else NULL End) >= 1")
        sql.Append(" )")

        sql.Append(" Order by j.サービス開始日時")

        ' Rows come back ordered by start time, so the text file lists hits chronologically.
        adoObj.GetRs(sql.ToString)

        Dim msgList As New List(Of String)
        Dim item As c月間DB_データ

        While adoObj.EOF = False
            item = New c月間DB_データ
            item.LoadData_Ado(adoObj, FCLib.en.プランまたは実績.実績)
            ' Each hit becomes one tab-separated line: user name, era year-month, start～end,
            ' two-character service-type prefix plus service code, and code name.
            msgList.Add(String.Format("{0} 様" & vbTab & "{1}" & vbTab & "{2}～{3}" & vbTab & "{4}" & vbTab & "{5}",
                            mCashManager.Get利用者情報(item.FK_利用者).simei,
                            fc.d日付関係.和暦YM(item.サービス開始日時, False),
                            fc.d日付関係.和暦YMDHM(item.サービス開始日時),
                            fc.d日付関係.和暦YMDHM(item.サービス終了日時),
                            Left(item.対象_サービス種類, 2) & item.対象_サービスコード,
                            item.対象_サービスコード名称))
            adoObj.MoveNext()
        End While

        ' The dialog and file are produced only when at least one schedule matched.
        If msgList.Count = 0 Then
            Exit Sub
        End If

        Dim dlg As New d通所系_不正実績スケジュール検出警告()
        dlg.ShowDialog(parentDlg)

        ' The file sits next to the executable and is overwritten on every run (append is False).
        Using sw As New StreamWriter(FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("通所系サービス_欠席日に存在する実績スケジュール.txt"), False)
            For Each msg As String In msgList
                sw.WriteLine(msg)
            Next

            sw.Flush()
        End Using

        fc.aシステム関係.プログラムの起動("notepad.exe """ & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("通所系サービス_欠席日に存在する実績スケジュール.txt") & """", False, AppWinStyle.NormalFocus)

    End Sub

    Public Sub executebatch_訪問看護医療_月1週目の長時間訪問を不正に算定(ByVal parentDlg As System.Windows.Forms.Form)
        ' An INI setting suppresses this whole check.
        If PropIni_.is医療訪問看護_長時間訪問看護_不正データチェック_MSG抑制 = True Then Exit Sub

        Dim list As New List(Of c医療_月間DB_データ)

        ' Loads every medical monthly actual record into memory, because the adjustment count
        ' below searches across all records rather than a single group.
        For Each adoObj As cAdo In New SelectAll(c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績), "", "", Nothing)
            Dim item As New c医療_月間DB_データ
            adoObj.Load_1レコード(item, Nothing)
            list.Add(item)
        Next
        If list.Count = 0 Then Exit Sub

        Dim 不正データ As New List(Of c医療_月間DB_データ)

        ' Records are grouped by FK_メイン and the groups are processed in key order.
        For Each groupedItemList As IGrouping(Of String, c医療_月間DB_データ) In
                    list.GroupBy(Function(x) x.FK_メイン).OrderBy(Function(grp) grp.Key)

            Dim 長時間項目の複数回算定 = From Item In groupedItemList Where Item.長時間訪問看護加算

            For Each item In 長時間項目の複数回算定
                ' Moves back to the Sunday that starts the item's week, since Sunday's DayOfWeek
                ' is 0. A visit on the 2nd falling on a Tuesday (DayOfWeek 2) gives a week start
                ' on the previous month's last day.
                Dim 算定週 As Date = item.サービス開始日時.AddDays(-(item.サービス開始日時.DayOfWeek))

                ' Only items whose week began in the previous month, i.e. the month's first
                ' partial week, are examined. A Wednesday the 10th has its week start on the 7th
                ' of the same month and is skipped.
                If item.サービス開始日時.AddMonths(-1).Year <> 算定週.Year OrElse item.サービス開始日時.AddMonths(-1).Month <> 算定週.Month Then
                    Continue For
                End If

                ' Skips when the group's earliest record by start time itself carries the
                ' long-visit addition. The group is never empty here because the item came from
                ' it.
                If (From x In groupedItemList Order By x.サービス開始日時).FirstOrDefault.長時間訪問看護加算 = True Then
                    Continue For
                End If

                ' X counts records in this group for which 同じ週に長時間訪問看護加算が存在する(item) is true.
                Dim 前月に長時間項目がX回存在する As Integer = (From x In groupedItemList Where x.同じ週に長時間訪問看護加算が存在する(item)).Count
                ' Y is searched across the whole list, not just this group.
                Dim 調整加算がY回存在する As IEnumerable(Of c医療_月間DB_データ) = From x In list Where x.同じ週に長時間訪問看護加算_曜日指定なし_調整が存在する(item)
                Dim 調整加算がY回存在する_回数 As Integer = (調整加算がY回存在する).Count

                ' Without any adjustment record the item is never flagged.
                If 調整加算がY回存在する_回数 = 0 Then
                    Continue For
                End If

                ' The allowed total is 1, raised to 3 when the user is under 15 on the service
                ' date.
                Dim ZMAX As Integer = 1

                If fc.d日付関係.年齢(Get利用者情報(item.FK_利用者).birth, item.サービス開始日時) < 15 Then
                    ZMAX = 3 '15歳未満の場合 3回
                End If

                ' Flags the item when X + Y exceeds the limit; for an adult, X = 1 and Y = 1 gives
                ' 2 > 1, which is flagged.
                If 前月に長時間項目がX回存在する + 調整加算がY回存在する_回数 > ZMAX Then
                    Debug.Print(item.ToString)

                    不正データ.Add(item)
                End If
            Next

        Next

        If 不正データ.Count > 0 Then
            Using dlg As New d医療訪問看護_長時間訪問看護_不正算定チェック
                ' Rows are grouped by FK_メイン, with smaller groups first and then by key.
                ' Each group's rows are listed by start time, one per line.
                dlg.TextBox1.Text = Join((From GItem_ID In (From Item In 不正データ
                                       Group By key = Item.FK_メイン
                                       Into Group
                                       Order By Group.Count, key)
                                      From Item In (From Item In GItem_ID.Group
                                                    Order By Item.サービス開始日時)
                                      Select s = Item.ToString).ToArray, vbCrLf)
                ' The dialog is shown modally over the caller's window.
                dlg.ShowDialog(parentDlg)
            End Using
        End If
    End Sub

    Public Sub executePatch_給付制限入力チェック変更()
        ' Passes the patch function and the management field name to execMaintenaceWithロックあり, with
        ' no label or progress bar.
        execMaintenaceWithロックあり(AddressOf Patch_給付制限入力チェック変更, "データ更新情報_給付制限入力チェック変更", Nothing, Nothing)
    End Sub
    Public Sub executePatch_総合事業独自定率定額_週単位_データ確認()
        ' Same pattern as above for the weekly-unit check, with its own field name.
        execMaintenaceWithロックあり(AddressOf Patch_総合事業独自定率定額_週単位_データ確認, "データ更新情報_独自定率定額_週単位_データ確認", Nothing, Nothing)
    End Sub
    Private Function Patch_給付制限入力チェック変更(adoObj As cAdo, lblMsg As Windows.Forms.Label, pbar As Windows.Forms.ProgressBar) As Boolean

        Dim 検査対象のデータリストを作成 As New List(Of String)

        With adoObj
            Dim sql As New StringBuilder

            ' Finds insurance-certificate rows where two benefit-restriction slots (1&2, 1&3 or
            ' 2&3) overlap. The earlier-numbered slot is a 70% reduction or reimbursement, and the
            ' later slot is an 80% reduction. The earlier slot's period lies strictly inside the
            ' later slot's, the later slot ends on or after '20180401', and both 給付内容 are NULL.
            sql.AppendFormat("Select * From {0} ", "M_利用者情報_被保険者証")
            ' Dates are compared as yyyymmdd text, so the string comparison follows calendar
            ' order.
            sql.Append(" Where ((給付制限_内容2終了日付 >= '20180401'")
            sql.Append("   And 給付制限_内容1開始日付 > 給付制限_内容2開始日付")
            sql.Append("   And ((給付制限_区分1 like '%減額%' And 給付制限_給付率1 = 70) Or (給付制限_区分1 like '%償還払い%'))")
            sql.Append("   And (給付制限_区分2 like '%減額%' And 給付制限_給付率2 = 80)")
            sql.Append("   And 給付制限_内容1開始日付 > 給付制限_内容2開始日付")
            sql.Append("   And 給付制限_内容1開始日付 < 給付制限_内容2終了日付")
            sql.Append("   And 給付制限_内容1終了日付 > 給付制限_内容2開始日付")
            sql.Append("   And 給付制限_内容1終了日付 < 給付制限_内容2終了日付")
            sql.Append("   And 給付制限_給付内容1 Is NULL")
            sql.Append("   And 給付制限_給付内容2 Is NULL)")

            sql.Append("    Or (給付制限_内容3終了日付 >= '20180401'")
            sql.Append("   And ((給付制限_区分1 like '%減額%' And 給付制限_給付率1 = 70) Or (給付制限_区分1 like '%償還払い%'))")
            sql.Append("   And (給付制限_区分3 like '%減額%' And 給付制限_給付率3 = 80)")
            sql.Append("   And 給付制限_内容1開始日付 > 給付制限_内容3開始日付")
            sql.Append("   And 給付制限_内容1開始日付 < 給付制限_内容3終了日付")
            sql.Append("   And 給付制限_内容1終了日付 > 給付制限_内容3開始日付")
            sql.Append("   And 給付制限_内容1終了日付 < 給付制限_内容3終了日付")
            sql.Append("   And 給付制限_給付内容1 Is NULL")
            sql.Append("   And 給付制限_給付内容3 Is NULL)")

            sql.Append("    Or (給付制限_内容3終了日付 >= '20180401'")
            sql.Append("   And ((給付制限_区分2 like '%減額%' And 給付制限_給付率2 = 70) Or (給付制限_区分2 like '%償還払い%'))")
            sql.Append("   And (給付制限_区分3 like '%減額%' And 給付制限_給付率3 = 80)")
            sql.Append("   And 給付制限_内容2開始日付 > 給付制限_内容3開始日付")
            sql.Append("   And 給付制限_内容2開始日付 < 給付制限_内容3終了日付")
            sql.Append("   And 給付制限_内容2終了日付 > 給付制限_内容3開始日付")
            sql.Append("   And 給付制限_内容2終了日付 < 給付制限_内容3終了日付")
            sql.Append("   And 給付制限_給付内容2 Is NULL")
            sql.Append("   And 給付制限_給付内容3 Is NULL))")

            sql.Append("   And レコード削除情報 Is NULL")
            ' Ordered by user, then newest certification period first.
            sql.Append(" Order by FK_利用者, 認定の有効期間_開始 DESC")


            .GetRs(sql.ToString)
            While .EOF = False
                Dim item As New cデータ_利用者_被保
                item.LoadData_Ado(adoObj)
                Dim 利用者データ = Get利用者情報(item.FK_利用者)

                ' One line per hit: full name, insured number, insurer number and certification
                ' period in era format.
                Dim msg As String = 利用者データ.Sei & " " & 利用者データ.Mei & "様 " _
                    & item.被保険者番号 & " " & item.保険者番号 & " " _
                    & fc.d日付関係.和暦YMD(item.認定の有効期間_開始, False) & "～" & fc.d日付関係.和暦YMD(item.認定の有効期間_終了, False)
                検査対象のデータリストを作成.Add(msg)
                .MoveNext()
            End While
        End With

        If 検査対象のデータリストを作成.Count > 0 Then
            Using dlg As New d被保険者証給付制限_入力順不正データ_通知()
                dlg.ShowDialog()

            End Using

            ' The output file's text is built first so it can be compared with existing files.
            Dim sb As New StringBuilder

            For Each item In 検査対象のデータリストを作成
                sb.AppendLine(item)
            Next

            Dim basefn As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "給付制限入力エラーデータ.txt")
            Dim fn As String = basefn
            Dim 新規登録 As Boolean = True
            Dim cnt As Integer

            ' Reuses an existing desktop file whose content is identical; otherwise it tries
            ' base_1.txt, base_2.txt and so on until one is free or matching. Example: the base
            ' file has other text and _1 matches, so _1 is reused without rewriting.
            While File.Exists(fn)
                If File.ReadAllText(fn) = sb.ToString Then
                    新規登録 = False
                    Exit While
                Else
                    cnt += 1
                    ' The suffix is always built from basefn's name, so suffixes never stack into
                    ' names like _1_2.
                    fn = Path.Combine(Path.GetDirectoryName(fn), $"{Path.GetFileNameWithoutExtension(basefn)}_{cnt}.txt")
                End If
            End While

            If 新規登録 Then
                System.IO.File.WriteAllText(fn, sb.ToString)
            End If

            ' Blocks until Notepad is closed, so the follow-up question appears only after the
            ' user has seen the list.
            Using proc = Diagnostics.Process.Start("notepad.exe", fn)
                proc.WaitForExit()
            End Using

            Using dlg2 As New d被保険者証給付制限_入力順不正データ_次回表示確認(Path.GetFileName(fn))
                dlg2.ShowDialog()
                ' Returns False when the user chooses to show the notice again; every other path
                ' returns True.
                If dlg2.表示するSelected Then
                    Return False
                End If
            End Using

        End If
        Return True
    End Function

    Private Function Patch_H30年10月事業所体制値_初期値登録(adoObj As cAdo, lblMsg As Windows.Forms.Label, pbar As Windows.Forms.ProgressBar) As Boolean
        ' Iterates the office registration rows through SelectUpdate with an empty filter.
        For Each adoObj1 As cAdo In New SelectUpdate("M_登録情報_サービス事業者", "", adoObj)
            Dim flag As Boolean = False

            ' Pairs each service-type flag column with the detail column to set and the value to
            ' write.
            Dim items As New List(Of String())
            items.Add({"種類A5_通所型サービスみなし", "詳細_通所型サービスA5_生活機能向上連携加算", cVal._1なし})
            items.Add({"種類A6_通所型サービス独自", "詳細_通所型サービスA6_生活機能向上連携加算", cVal._1なし})

            For Each item In items
                ' For each enabled A5 or A6 service, the 生活機能向上連携加算 detail is set to cVal._1なし.
                If adoObj1.GetBoolean(item(0)) = True Then
                    adoObj1.SetString(item(1), item(2))
                    flag = True
                End If
            Next

            ' Writes the row back only if at least one column was changed.
            If flag Then
                adoObj1.Update()
            End If
        Next

        Return True
    End Function
    Private Function Patch_総合事業独自定率定額_週単位_データ確認(adoObj As cAdo, lblMsg As Windows.Forms.Label, pbar As Windows.Forms.ProgressBar) As Boolean
        Dim flag As Boolean = False
        '①サービスコードマイリストを取得（適用開始年月201801以降）
        'M_登録情報_総合事業サービスコード
        '限定しない canオプション廃止 null allow
        '限定しない canオプション終了年月fin null allow
        '限定しない canオプション適用年月ast null allow
        '限定しない レコード削除情報del null allow
        'FIELD_適用開始年月 = ast201810以降
        'FIELD_サービス種類コード = HEAD(A3|A4)
        With adoObj
            Dim sql As New StringBuilder
            ' Existence check only: weekly-unit codes for A3, A4, A7 or A8 effective from 201810.
            ' The rows themselves are not read.
            sql.AppendFormat("SELECT * FROM [{0}] ", "M_登録情報_総合事業サービスコード")
            sql.Append(" WHERE [レコード削除情報] Is NULL")
            sql.Append("   AND [適用開始年月] >= '201810'")
            sql.Append("   AND [サービス種類コード] in ('A3','A4','A7','A8')")
            ' The unit is matched in both plain and two-digit zero-padded form, so a stored value
            ' n or 0n both qualify.
            sql.AppendFormat("   AND [算定単位] in ('{0}', '{1}')", Val(en.総合事業独自_算定単位.一週間につき), Val(en.総合事業独自_算定単位.一週間につき).ToString("00"))
            .GetRs(sql.ToString)
            ' No such code means there is nothing to report, and the function returns True.
            If .EOF Then
                Return True
            End If
        End With

        With adoObj
            '② 10月以降に、①の①原価が存在し、利用があればリストにしてエクセル出力(fix事業所)
            Dim sql As New StringBuilder
            ' Reads planned monthly schedules for those service types from October 2018 onward.
            ' Only items where Is総合事業独自定率定額_週単位 is true are kept.
            sql.AppendFormat("SELECT * FROM [{0}] ", "T_予定管理_居宅月間")
            sql.Append(" WHERE [レコード削除情報] Is NULL")
            sql.Append("   AND SUBSTRING([対象_サービス種類],1,2) in ('A3','A4','A7','A8')")
            sql.Append("   AND [サービス開始日時] >= '2018-10-01'")
            .GetRs(sql.ToString)
            Dim list As New List(Of c月間DB_データ)
            Do While .EOF = False
                Dim item As New c月間DB_データ
                item.LoadData_Ado(adoObj, FCLib.en.プランまたは実績.予定)
                If item.Is総合事業独自定率定額_週単位 = True Then
                    list.Add(item)
                End If
                .MoveNext()
            Loop
            If list.Count = 0 Then
                Return True
            End If
            ' Sorted by office and then start time for the report.
            list = (From item In list Order By item.FK_サービス事業所, item.サービス開始日時).ToList
            'ダイアログ表示＝データ差分更新のフラグ立て
            Using dlg As New d総合事業_独自定率定額_週単位データ_通知()
                dlg.ShowDialog()
                ' Only an OK result sets the returned flag; closing the dialog any other way
                ' returns False.
                If dlg.DialogResult = DialogResult.OK Then
                    flag = True
                End If
            End Using
            'そのデータをデスクトップに表出力
            Dim sb As New Text.StringBuilder
            For Each item As c月間DB_データ In list
                Dim SERVICEmsg As String = String.Format("{0} 様" & vbTab & "{1}" & vbTab & "{2}～{3}" & vbTab & "{4}" & vbTab & "{5}",
                                                         mCashManager.Get利用者情報(item.FK_利用者).simei,
                                                         fc.d日付関係.和暦YM(item.サービス開始日時, False),
                                                         fc.d日付関係.和暦YMDHM(item.サービス開始日時),
                                                         fc.d日付関係.和暦YMDHM(item.サービス終了日時),
                                                         Left(item.対象_サービス種類, 2) & item.対象_サービスコード,
                                                         item.対象_サービスコード名称
                                                         )
                sb.AppendLine(SERVICEmsg)
            Next
            ' Same content-matching file naming as the restriction check above, under a different
            ' base name.
            Dim basefn As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "総合事業独自定率定額_週単位データ.txt")
            Dim fn As String = basefn
            Dim 新規登録 As Boolean = True
            Dim cnt As Integer
            While File.Exists(fn)
                If File.ReadAllText(fn) = sb.ToString Then
                    新規登録 = False
                    Exit While
                Else
                    cnt += 1
                    fn = Path.Combine(Path.GetDirectoryName(fn), $"{Path.GetFileNameWithoutExtension(basefn)}_{cnt}.txt")
                End If
            End While
            If 新規登録 Then
                System.IO.File.WriteAllText(fn, sb.ToString)
            End If
            Using proc = Diagnostics.Process.Start("notepad.exe", fn)
                proc.WaitForExit()
            End Using
            'dbを更新するかは呼び出し元に戻す(mainから) 更新する場合はtrueで戻す
            Return flag
        End With

    End Function


    ''' <summary>
    ''' 平成31年4月最初の取得/更新処理
    ''' </summary>
    ''' <param name="lblMsg"></param>
    ''' <param name="pbar"></param>
    Public Sub Patch_平成31年度4月報酬改定_請求再計算(Optional lblMsg As Windows.Forms.Label = Nothing, Optional pbar As Windows.Forms.ProgressBar = Nothing)
        ' The label is optional, so the message is written only when a label was supplied.
        If lblMsg IsNot Nothing Then
            lblMsg.Text = "スケジュールの確認を行っています..."
            lblMsg.Refresh()
        End If
        ' Lets the UI repaint the message before the queries block.
        fc._DoEvents()

        ' Stores the reduction text for April 2019 in module state; the queries below match code
        ' names containing '・' followed by it.
        m平成31年4月サービス提供責任者減算_文字列 = Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(fc.d日付関係.月初(201904))

        Dim adoObj As cAdo = fc.AdoObj_Seq

        For Each TBL名 In New String() {"T_予定管理_居宅週間", "T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
            Dim sql As New System.Text.StringBuilder
            Dim メインのカラム名 As String = String.Empty

            ' The actual table keys its records by FK_実績_メイン, and the plan tables by FK_プラン_メイン.
            If TBL名 = "T_実績管理_居宅_月間" Then
                メインのカラム名 = "FK_実績_メイン"
            Else
                メインのカラム名 = "FK_プラン_メイン"
            End If

            sql.AppendFormat("SELECT *, ")
            ' Six characters from position 10 of the main key are returned as 対象年月.
            sql.AppendFormat("  SUBSTRING([{0}], 10, 6) as 対象年月", メインのカラム名)
            sql.AppendFormat("  FROM [{0}] ", TBL名)
            sql.AppendFormat(" WHERE [レコード削除情報] Is NULL")
            sql.AppendFormat("   AND SUBSTRING([対象_サービス種類], 1, 2) in ('11','A1','A2')")
            sql.AppendFormat("   AND [対象_サービスコード名称] Like '%・{0}%'", m平成31年4月サービス提供責任者減算_文字列)

            ' The weekly plan table is filtered on the month taken from the key, because it is not
            ' filtered by start datetime. The other two tables use start dates on or after the
            ' first day of 201904.
            If TBL名 = "T_予定管理_居宅週間" Then
                sql.AppendFormat("   AND SUBSTRING([FK_プラン_メイン], 10, 6) >= '{0}'", 201904)
            Else
                sql.AppendFormat("   AND [サービス開始日時] >= '{0}'", fc.d日付関係.月初(201904))
            End If

            adoObj.GetRs(sql.ToString)

            While adoObj.EOF = False
                ' Users and target months are collected from all three tables into module-level
                ' lists; plan main keys come only from the weekly table.
                m平成31年4月請求再計算用_FK_利用者List.Add(adoObj.GetString(Field_モニタリング_FK_利用者), True, "'", ",", "")
                m平成31年4月請求再計算用_対象年月List.Add(adoObj.GetString("対象年月"), True, "'", ",", "")

                If TBL名 = "T_予定管理_居宅週間" Then
                    m平成31年4月プラン_メインList.Add(adoObj.GetString("FK_プラン_メイン"), True, "'", ",", "")
                End If
                adoObj.MoveNext()
            End While
        Next

        ' With all three lists empty, the field is marked "済" directly and no recalculation runs.
        If m平成31年4月プラン_メインList.IsEmpty _
            AndAlso m平成31年4月請求再計算用_FK_利用者List.IsEmpty _
            AndAlso m平成31年4月請求再計算用_対象年月List.IsEmpty Then
            MsgBox("対象となるスケジュールはありませんでした。")

            With fc.AdoObj_Upd
                .SetString(TBL管理情報_フィールド名_平成31年4月_一括請求計算, "済")
                .Update()
            End With

        Else
            If MsgBox("平成31年4月以降にサービス提供責任者体制の減算を算定しているスケジュールが" & vbCrLf & _
                      "見つかりました。" & vbCrLf & _
                      vbCrLf & _
                      "このままスケジュールの一括更新を行う場合は、「はい」を選択してください。" & vbCrLf & _
                      "更新前に利用票・提供票などで確認を行う場合は、「いいえ」を選択してください。", _
                      MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' Choosing No leaves the field unmarked.
                Exit Sub
            Else
                ' Hands the recalculation to execMaintenaceWithロックあり, with the same management
                ' field name and the caller's label and progress bar.
                execMaintenaceWithロックあり(AddressOf Patch_平成31年度4月報酬改定_請求再計算, TBL管理情報_フィールド名_平成31年4月_一括請求計算, lblMsg, pbar)
            End If
        End If

    End Sub

End Module
