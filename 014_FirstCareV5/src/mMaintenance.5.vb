' Runs one-off data maintenance patches over the care-management database through cAdo record
' sets. Most patches take the shared cAdo object, a status label and a progress bar and return a
' Boolean; the public execute subs pass such a patch to execMaintenaceWithロックあり together with a
' management field name. Each patch selects only the rows still needing repair, rewrites fields on
' the current record, calls Update and moves on, so rows already fixed drop out of later runs.
' Some patches also write a text listing, open it in Notepad and ask the user through a dialog
' before returning or deleting anything.
Imports FCLib

Partial Module mMaintenance
#Region "公費情報_データ修正"
    ''' <summary> 公費情報にサービス種類の制度が複数ある場合のデータ更新 </summary>
    Private Function Patch_公費情報_データ修正(ByVal adoObj As cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        ' Filled per row by GetKohiSeido with the service types the public expense system covers
        ' on the row's expiry date.
        Dim kinf As m公費情報.KOHI_INF
        ' Selects only rows whose system is neither '12:1' nor '25:1' and whose every service-type
        ' flag, including the two A3_A4 and A7_A8 columns, is still NULL; rows with any flag
        ' already set are never touched.
        Dim wh = " ( [制度] <> '12:1' AND [制度] <> '25:1') "
        wh += " AND [種類11_訪問介護] IS NULL"
        wh += " AND [種類12_訪問入浴] IS NULL"
        wh += " AND [種類13_訪問看護] IS NULL"
        wh += " AND [種類14_訪問リハ] IS NULL"
        wh += " AND [種類15_通所介護] IS NULL"
        wh += " AND [種類16_通所リハ] IS NULL"
        wh += " AND [種類17_福祉用具] IS NULL"
        wh += " AND [種類21_短期生活] IS NULL"
        wh += " AND [種類22_短期老健] IS NULL"
        wh += " AND [種類23_短期医療] IS NULL"
        wh += " AND [種類27_短期特定] IS NULL"
        wh += " AND [種類28_短期地域特定] IS NULL"
        wh += " AND [種類31_療養指導] IS NULL"
        wh += " AND [種類38_短期GH] IS NULL"
        wh += " AND [種類71_夜間訪問介護] IS NULL"
        wh += " AND [種類72_認知通所] IS NULL"
        wh += " AND [種類73_小規模多機能] IS NULL"
        wh += " AND [種類76_定期巡回] IS NULL"
        wh += " AND [種類77_看護小規模] IS NULL"
        wh += " AND [種類78_地域通所] IS NULL"
        wh += " AND [種類A3_A4_訪問型サービス_独自定率定額] IS NULL"
        wh += " AND [種類A7_A8_通所型サービス_独自定率定額] IS NULL"
        With adoObj
            .GetRs_Update("M_利用者情報_公費", wh)
            Do Until .EOF
                'チェックの入ってないサービスの種類を上書きする
                kinf = New m公費情報.KOHI_INF
                ' A fresh KOHI_INF is created per row so flags from the previous row cannot carry
                ' over; lookup uses the row's system code and end of validity period.
                m公費情報.GetKohiSeido(.GetString("制度"), .GetDate("有効期間_終了"), kinf, en.公費情報取得タイプ.利用者指定_モニタリング以外)
                ' The old log text is read before any change so the new entries can be appended to
                ' it rather than replace it.
                Dim preLog As String = .GetString("ログ更新情報")
                Dim goukiLog As List(Of String) = New List(Of String)
                ' The header entry is always present, so every selected row gets its log rewritten
                ' and is updated even when no flag becomes True.
                goukiLog.Add("<メンテナンスで更新>")
                ' Each service code the system covers turns its NULL column into True and records
                ' the change; codes it does not cover leave their column NULL.
                If kinf.service("11") Then
                    .SetBoolean("種類11_訪問介護", True)
                    goukiLog.Add("種類11_訪問介護=NULL→True")
                End If
                If kinf.service("12") Then
                    .SetBoolean("種類12_訪問入浴", True)
                    goukiLog.Add("種類12_訪問入浴=NULL→True")
                End If
                If kinf.service("13") Then
                    .SetBoolean("種類13_訪問看護", True)
                    goukiLog.Add("種類13_訪問看護=NULL→True")
                End If
                If kinf.service("14") Then
                    .SetBoolean("種類14_訪問リハ", True)
                    goukiLog.Add("種類14_訪問リハ=NULL→True")
                End If
                If kinf.service("15") Then
                    .SetBoolean("種類15_通所介護", True)
                    goukiLog.Add("種類15_通所介護=NULL→True")
                End If
                If kinf.service("16") Then
                    .SetBoolean("種類16_通所リハ", True)
                    goukiLog.Add("種類16_通所リハ=NULL→True")
                End If
                If kinf.service("17") Then
                    .SetBoolean("種類17_福祉用具", True)
                    goukiLog.Add("種類17_福祉用具=NULL→True")
                End If
                If kinf.service("21") Then
                    .SetBoolean("種類21_短期生活", True)
                    goukiLog.Add("種類21_短期生活=NULL→True")
                End If
                If kinf.service("22") Then
                    .SetBoolean("種類22_短期老健", True)
                    goukiLog.Add("種類22_短期老健=NULL→True")
                End If
                If kinf.service("23") Then
                    .SetBoolean("種類23_短期医療", True)
                    goukiLog.Add("種類23_短期医療=NULL→True")
                End If
                If kinf.service("27") Then
                    .SetBoolean("種類27_短期特定", True)
                    goukiLog.Add("種類27_短期特定=NULL→True")
                End If
                If kinf.service("28") Then
                    .SetBoolean("種類28_短期地域特定", True)
                    goukiLog.Add("種類28_短期地域特定=NULL→True")
                End If
                If kinf.service("31") Then
                    .SetBoolean("種類31_療養指導", True)
                    goukiLog.Add("種類31_療養指導=NULL→True")
                End If
                If kinf.service("38") Then
                    .SetBoolean("種類38_短期GH", True)
                    goukiLog.Add("種類38_短期GH=NULL→True")
                End If
                If kinf.service("71") Then
                    .SetBoolean("種類71_夜間訪問介護", True)
                    goukiLog.Add("種類71_夜間訪問介護=NULL→True")
                End If
                If kinf.service("72") Then
                    .SetBoolean("種類72_認知通所", True)
                    goukiLog.Add("種類72_認知通所=NULL→True")
                End If
                If kinf.service("73") Then
                    .SetBoolean("種類73_小規模多機能", True)
                    goukiLog.Add("種類73_小規模多機能=NULL→True")
                End If
                If kinf.service("76") Then
                    .SetBoolean("種類76_定期巡回", True)
                    goukiLog.Add("種類76_定期巡回=NULL→True")
                End If
                If kinf.service("77") Then
                    .SetBoolean("種類77_看護小規模", True)
                    goukiLog.Add("種類77_看護小規模=NULL→True")
                End If
                If kinf.service("78") Then
                    .SetBoolean("種類78_地域通所", True)
                    goukiLog.Add("種類78_地域通所=NULL→True")
                End If
                ' Joins the previous log with the collected entries; the combined text replaces
                ' the log column.
                Dim log As String = cデータ_基本.f_Appendログ更新情報(preLog, goukiLog)
                .SetString("ログ更新情報", log)
                ' Update must come before MoveNext so the changed flags and log are written for
                ' the current row.
                .Update()
                .MoveNext()
            Loop
        End With

        ' Returns True whether or not any row matched.
        Return True
    End Function
#End Region
#Region "総合事業の独自定率定額をオプションサービスコードに格納"
    Public Sub executePatch_総合事業独自定率定額_予定実績メンテナンス()
        ' The second argument names the management field that this patch is recorded under; no
        ' label or progress bar is supplied.
        execMaintenaceWithロックあり(AddressOf Patch_総合事業独自定率定額_予定実績メンテナンス, "データ更新情報_独自定率定額_予定実績", Nothing, Nothing)
    End Sub
    Public Sub executePatch_総合事業独自_予定実績_適用開始年月セット()
        execMaintenaceWithロックあり(AddressOf Patch_総合事業独自_予定実績_適用開始年月セット, "データ更新情報_総合事業独自_予定実績_適用開始年月", Nothing, Nothing)
    End Sub
    Private Function Patch_総合事業独自定率定額_予定実績メンテナンス(ByVal adoObj As cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        With adoObj
            For Each tableName As String In New String() {"T_予定管理_居宅週間", "T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                ' Targets every row of the three schedule and actual tables whose service type
                ' starts A3, A4, A7 or A8 and which already has an option service code string.
                .GetRs_Update(tableName, " SUBSTRING([対象_サービス種類],1,2) in ('A3','A4','A7','A8') AND [対象_総合事業_オプションサービスコード] IS NOT NULL ")
                Do Until .EOF
                    Dim service種類 As String = .GetString("対象_サービス種類")
                    Dim サービスコード As String = .GetString("対象_サービスコード")
                    Dim 保険者番号 As String = .GetString("対象_総合事業_保険者番号")
                    Dim サービス開始日時 As Date = .GetDate("サービス開始日時")
                    Dim 総合事業Option As String = .GetString("対象_総合事業_オプションサービスコード")

                    ' Looks up the service definition for the row's own service code at its
                    ' service start; rows where this returns Nothing are left unchanged.
                    Dim 旧独自定率定額サービス As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(保険者番号, サービス開始日時, Mid(service種類, 1, 2), サービスコード)
                    If 旧独自定率定額サービス IsNot Nothing Then
                        Dim 予実OP_List As List(Of String) = New List(Of String)
                        ' The option string holds "/"-separated tokens; empty tokens and tokens
                        ' longer than 10 characters are skipped and so are absent from the
                        ' rewritten string.
                        For Each optionコード As String In Split(総合事業Option, "/")
                            If "" = optionコード Then
                                Continue For
                            End If
                            If optionコード.Length > 10 Then
                                Continue For
                            End If
                            ' A 10-character token is split as 4 characters of code plus a 6-digit
                            ' year-month, e.g. "XXXX201810" gives code "XXXX" and "201810", first
                            ' day 2018/10/01.
                            Dim 適用開始年分 As String = Mid(optionコード, 1, 4)
                            Dim 適用開始年月 As String = Mid(optionコード, 5, 6)
                            Dim 適用開始日 As Date = DateJp.CDate(Mid(適用開始年月, 1, 4) & "/" & Mid(適用開始年月, 5, 2) & "/01")
                            Dim 日回数 As String = "00"
                            Dim 月回数 As String = "00"
                            ' Looks up the service definition for the token's own code at its
                            ' start month, to compare its calculation unit with the row's service.
                            Dim 新独自定率定額サービス As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(保険者番号, 適用開始日, Mid(service種類, 1, 2), 適用開始年分)
                            If 新独自定率定額サービス Is Nothing = False Then
                                ' Day count becomes "01" only when both the token's service and
                                ' the row's service use calculation unit 2.
                                If fc.ToInt(新独自定率定額サービス.算定単位, False) = 2 Then
                                    If fc.ToInt(旧独自定率定額サービス.算定単位, False) = 2 Then
                                        日回数 = "01"
                                    End If
                                End If
                                ' Month count becomes "01" when the token's service uses
                                ' calculation unit 1; if the lookup fails both counts stay "00".
                                If fc.ToInt(新独自定率定額サービス.算定単位, False) = 1 Then
                                    月回数 = "01"
                                End If
                            End If
                            ' Rebuilds the token as 14 characters, e.g. "XXXX201810" with unit 1
                            ' becomes "XXXX2018100001".
                            Dim 予実OP_str As String = 適用開始年分 & 適用開始年月 & 日回数 & 月回数
                            予実OP_List.Add(予実OP_str)
                        Next
                        ' The rebuilt tokens replace the whole column, joined with "/" in their
                        ' original order.
                        .SetString("対象_総合事業_オプションサービスコード", String.Join("/", 予実OP_List))
                        .Update()
                    End If
                    .MoveNext()
                Loop
            Next
        End With

        Return True
    End Function
    Private Function Patch_総合事業独自_予定実績_適用開始年月セット(ByVal adoObj As cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        With adoObj
            For Each tableName As String In New String() {"T_予定管理_居宅月間", "T_実績管理_居宅_月間"}
                ' Only monthly schedule and actual rows of type A2 or A6 that have no start month
                ' yet and are not marked deleted are selected.
                .GetRs_Update(tableName, " SUBSTRING([対象_サービス種類],1,2) in ('A2','A6') AND [対象_総合事業_適用開始年月] IS NULL AND [レコード削除情報] is null")
                Do Until .EOF
                    Dim service種類 As String = .GetString("対象_サービス種類")
                    Dim サービスコード As String = .GetString("対象_サービスコード")
                    Dim 保険者番号 As String = .GetString("対象_総合事業_保険者番号")
                    Dim サービス開始日時 As Date = .GetDate("サービス開始日時")
                    Dim サービスSET As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(保険者番号, サービス開始日時, Mid(service種類, 1, 2), サービスコード)
                    If サービスSET IsNot Nothing Then
                        Dim 適用開始年月 As String = サービスSET.適用開始年月
                        Dim 適用開始日 As Date = Nothing
                        ' The definition's start year-month, e.g. "201904", is turned into
                        ' 2019/04/01; if parsing fails the row stays NULL and is picked up again
                        ' on the next run.
                        If DateJp.TryParse(Mid(適用開始年月, 1, 4) & "/" & Mid(適用開始年月, 5, 2) & "/01", 適用開始日) Then
                            .SetDate("対象_総合事業_適用開始年月", 適用開始日)
                            .Update()
                        End If
                    End If
                    .MoveNext()
                Loop
            Next
        End With
        Return True
    End Function

#End Region


#Region "住所地特例適用仕様の変更"
    ''' <summary>マスタ「被保険者証」に住所地特例を適用するレコードが存在するかをチェックし、
    ''' 存在する場合は注意喚起表示を行ったあとテキスト出力します。</summary>
    Public Sub executePatch_住所地特例仕様変更()
        execMaintenaceWithロックあり(AddressOf Patch_住所地特例仕様変更, "データ更新情報_住所地特例仕様変更", Nothing, Nothing)
    End Sub
    Private Function Patch_住所地特例仕様変更(ByVal adoObj As cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        Dim safeList As New List(Of String)
        With adoObj
            ' Reads, without updating, every insurance-card row that applies the residence
            ' exception, ordered by user and newest certification start first.
            .GetRs_SelectAll("M_利用者情報_被保険者証", "[住所地特例を適用する] = '1'", "[FK_利用者],[認定の有効期間_開始] DESC")
            Do Until .EOF
                Dim data被保 As New cデータ_利用者_被保
                data被保.LoadData_Ado(adoObj)
                ' Name comes from the cached user information keyed by the card's user foreign
                ' key.
                Dim data利用者 As cCashRiyosya = mCashManager.Get利用者情報(data被保.FK_利用者)
                ' Each line holds name, insured number, insurer number and the certification
                ' period in Japanese era dates.
                Dim str As String = data利用者.Sei & " " & data利用者.Mei & _
                    "さん " & data被保.被保険者番号 & " " & data被保.保険者番号 & " " & _
                    fc.d日付関係.和暦YMD(data被保.認定の有効期間_開始, False) & "～" & fc.d日付関係.和暦YMD(data被保.認定の有効期間_終了, False)
                safeList.Add(str)
                .MoveNext()
            Loop
        End With
        If safeList.Count > 0 Then
            Dim resultStr As Windows.Forms.DialogResult
            ' The list is written next to the running executable, and this path is shown in the
            ' notice dialog before writing.
            Dim safeProgDirPath As String = fc.aシステム関係.実行時のEXEパス()
            Dim dlg As New d住所地特例_仕様変更通知ダイアログ()
            dlg.lbl保存場所.Text = "保存場所　" & safeProgDirPath
            resultStr = dlg.ShowDialog()
            Dim safeStr As String = "住所地特例利用者一覧.txt"
            ' Overwrites any earlier list file with the same name, then it is opened in Notepad
            ' without waiting.
            Using sw As New IO.StreamWriter(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(safeStr), False)
                For Each str As String In safeList
                    sw.WriteLine(str)
                Next
                sw.Flush()
            End Using
            Call fc.aシステム関係.プログラムの起動("notepad.exe """ & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(safeStr) & """", False, AppWinStyle.NormalFocus)
            ' The result follows the dialog's "don't show again" checkbox; with no matching rows
            ' the result is True without any dialog.
            Return dlg.chk再表示しない.Checked
        Else
            Return True
        End If

    End Function
#End Region
    Public Sub Patch_平成30年度4月報酬改定_請求再計算(Optional ByVal lblMsg As Label = Nothing, Optional ByVal pbar As ProgressBar = Nothing)
        ' Label and progress bar are optional here and passed through to the patch.
        execMaintenaceWithロックあり(AddressOf Patch_平成30年4月_請求再計算, TBL管理情報_フィールド名_平成30年4月_一括請求計算, lblMsg, pbar)
    End Sub
    Private Function Patch_平成30年4月_請求再計算(ByVal adoObj As cAdo, ByVal lblMsg As Label, ByVal pbar As ProgressBar) As Boolean
        Try
            ' The label is written without a null check, and any exception in the block makes the
            ' patch return False.
            lblMsg.Text = "スケジュールの更新を行っています..."
            lblMsg.Refresh()
            FCLib.fc._DoEvents()

            Dim 利用者情報List As New cSqlString
            Dim 日付List As New cSqlString
            Dim プランメインList As New cSqlString
            Dim wh As String = ""
            ' Collects plan key, user key and target year-month for every monthly schedule row
            ' from '201804' on; the text comparison works because the months are six-digit
            ' strings.
            For Each ado As cAdo In New SelectUpdate("T_予定管理_月単位情報", "[ケアプラン_対象年月] >= '201804'", adoObj)
                プランメインList.Add(ado.GetString("PK_プラン_メイン"), True, "'", ",", "")
                利用者情報List.Add(ado.GetString(Field_モニタリング_FK_利用者), True, "'", ",", "")
                日付List.Add(ado.GetString("ケアプラン_対象年月"), True, "'", ",", "")
            Next
            ' With no such rows nothing is recalculated and the patch still returns True.
            If 日付List.IsEmpty Then
                ' 対象なし
            Else
                If pbar IsNot Nothing Then
                    lblMsg.Text = "請求計算を行います..."
                    lblMsg.Refresh()
                    With pbar
                        .Minimum = 0
                        .Value = 0
                        ' The bar's range is the number of collected users.
                        .Maximum = 利用者情報List.Count
                        .Refresh()
                    End With
                End If
                ' Processes the collected months from the front of the list.
                Dim forThAry As New cFor(Of String)(日付List.List, cFor(Of String).en処理順.先頭から)
                For Each s年月 As String In forThAry
                    ' A month string such as "201805" becomes the date 2018/05/01 for the
                    ' recalculation call.
                    Dim 年月 As Date = fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(s年月, False))
                    ' Recalculates billing for all collected users in this month, covering both
                    ' schedule and actual data.
                    c請求_ReCalculator.s_Calc請求計算(利用者情報List.List, 年月, -1, Nothing, c請求_ReCalculator.月展開モード_予定または両方.予定と実績, lblMsg, pbar)
                Next
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function


    Private Function Patch_不正な職員レコード削除() As Boolean
        ' Removes every staff master row whose staff code is NULL in a single delete command.
        fc.AdoObj_Upd.ExeCmd_Delete("M_登録情報_職員", "職員コード IS NULL")
    End Function

    Public Function Patch_計画書2新形式_利用者FK不正データ補正削除(ByVal parentDlg As Windows.Forms.Form) As Boolean
        '計画書の利用者IDのFKが正常に設定できていない不整合データがあるため、データを特定してリストアップ、通知してテキスト出力したあと、確認のうえ削除する。
        Dim 課題ado As cAdo = fc.AdoObj_Upd
        課題ado.GetRs_Update("T_サービス計画_居宅_計画書2_詳細01_課題", String.Format("NOT EXISTS (SELECT 1 FROM [{0}] WHERE [FK_利用者] = [{1}].[FK_利用者] AND [FK_計画_基準] = [{1}].[FK_計画_基準])", mAdo.TBL_KEIKAKUSYO_1, "T_サービス計画_居宅_計画書2_詳細01_課題"))
        ' Returns False at once when no issue row lacks a matching plan 1 row, so no dialog or
        ' file appears.
        If 課題ado.EOF = True Then Return False
        Dim dataList As New List(Of Tuple(Of cデータ_計画書2_詳細01_課題, cデータ_計画書_計画書1))
        Do Until 課題ado.EOF = True
            Dim data計画1 As New cデータ_計画書_計画書1
            Dim ado As cAdo = fc.AdoObj_Seq
            ' Finds plan 1 by the base plan key alone, ignoring the user key that failed to match.
            ado.GetRs_SelectAll(mAdo.TBL_KEIKAKUSYO_1, String.Format("[FK_計画_基準] = {0}", 課題ado.GetInt("FK_計画_基準")), "")
            ' When plan 1 is found, its user key and the cached user's name are copied into the
            ' issue record; otherwise the pair carries an empty plan 1 object.
            If Not ado.EOF Then
                data計画1.LoadData_Ado(ado)
                Dim 利用者ID As String = data計画1.FK_利用者

                課題ado.SetString(Field_モニタリング_FK_利用者, 利用者ID)
                課題ado.SetString("姓名", mCashManager.Get利用者情報(利用者ID).simei)
            End If
            Dim data課題1 As New cデータ_計画書2_詳細01_課題
            data課題1.LoadData_Ado(課題ado)
            dataList.Add(New Tuple(Of cデータ_計画書2_詳細01_課題, cデータ_計画書_計画書1)(data課題1, data計画1))
            課題ado.MoveNext()
        Loop
        ' Sorted by plan number, then base plan key, then issue detail number, which fixes the
        ' order of the text listing and of deletion.
        dataList = dataList.OrderBy(Function(item) item.Item2.計画書番号).ThenBy(Function(item) item.Item2.FK_計画_基準).ThenBy(Function(item) item.Item1.課題_詳細番号).ToList

        '通知してテキストに書き出す
        Using dlg As New d計画書2新形式_利用者FK不正データ補正削除_通知()
            dlg.ShowDialog(parentDlg)
        End Using
        Dim sb As New Text.StringBuilder
        For Each data As Tuple(Of cデータ_計画書2_詳細01_課題, cデータ_計画書_計画書1) In dataList
            Dim 課題 As cデータ_計画書2_詳細01_課題 = data.Item1
            Dim 計画１ As cデータ_計画書_計画書1 = data.Item2
            ' Header per issue: user key, name, two-digit plan number and plan change date in
            ' Japanese era form.
            sb.AppendFormat("▼{0}：{1} 様　{2:00} {3}", 課題.FK_利用者, 課題.姓名, 計画１.計画書番号, fc.d日付関係.和暦YMD(計画１.S計画変更日, False)).AppendLine()
            sb.AppendLine()
            sb.AppendLine("[課題]")
            sb.AppendFormat("{0}", 課題.課題).AppendLine()
            sb.AppendLine()
            ' Writes the nested hierarchy below each issue: long-term goals, short-term goals,
            ' support content and service kinds, each level indented by one more full-width space.
            For Each データ長期目標 As cデータ_計画書2_詳細02_長期目標 In 課題.長期目標List
                sb.AppendLine("　[長期目標]")
                sb.AppendFormat("　{0}", データ長期目標.長期目標).AppendLine()
                sb.AppendLine("　[長期目標期間]")
                sb.AppendFormat("　{0}", データ長期目標.長期目標_期間).AppendLine()
                sb.AppendLine()
                For Each データ短期目標 As cデータ_計画書2_詳細03_短期目標 In データ長期目標.短期目標List
                    sb.AppendLine("　　[短期目標]")
                    sb.AppendFormat("　　{0}", データ短期目標.短期目標).AppendLine()
                    sb.AppendLine("　　[短期目標期間]")
                    sb.AppendFormat("　　{0}", データ短期目標.短期目標_期間).AppendLine()
                    sb.AppendLine()
                    For Each データ援助内容 As cデータ_計画書2_詳細04_援助内容 In データ短期目標.援助内容List
                        sb.AppendLine("　　　[援助内容]")
                        sb.AppendFormat("　　　{0}", データ援助内容.サービス内容).AppendLine()
                        sb.AppendLine()
                        For Each データサービス種別 As cデータ_計画書2_詳細05_サービス種別 In データ援助内容.サービス種別List
                            sb.AppendLine("　　　　[保険対象]")
                            sb.AppendFormat("　　　　{0}", データサービス種別.保険対象).AppendLine()
                            sb.AppendLine("　　　　[サービス種別]")
                            sb.AppendFormat("　　　　{0}", データサービス種別.サービス種別).AppendLine()
                            sb.AppendLine("　　　　[サービス事業所]")
                            sb.AppendFormat("　　　　{0}", データサービス種別.提供事業所).AppendLine()
                            sb.AppendLine("　　　　[頻度]")
                            sb.AppendFormat("　　　　{0}", データサービス種別.頻度).AppendLine()
                            sb.AppendLine("　　　　[期間]")
                            sb.AppendFormat("　　　　{0}", データサービス種別.期間).AppendLine()
                            sb.AppendLine()
                        Next
                    Next
                Next
            Next
        Next
        '非表示データをテキスト出力する
        Dim targetFpath As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory), "居宅サービス計画書（2）非表示データ.txt")
        Dim outputFpath As String
        Dim counter As Integer
        Dim isCreate As Boolean = True
        outputFpath = targetFpath
        ' If a file with identical text already exists it is reused without writing; otherwise
        ' names are tried as base, base_1, base_2 and so on until one is free or matches.
        Do While IO.File.Exists(outputFpath)
            Dim fileText As String = IO.File.ReadAllText(outputFpath)
            If fileText = sb.ToString Then
                isCreate = False
                Exit Do
            End If
            '同名のファイルがある場合は a.txt a_1.txt a_2.txt のように連番を付ける
            counter += 1
            ' The suffix is always built from the original base name, so names become base_2, not
            ' base_1_2.
            outputFpath = IO.Path.Combine(IO.Path.GetDirectoryName(outputFpath), String.Format("{0}_{1}.txt", IO.Path.GetFileNameWithoutExtension(targetFpath), counter))
        Loop
        If isCreate Then
            IO.File.WriteAllText(outputFpath, sb.ToString)
        End If
        ' Waits until Notepad is closed before showing the follow-up dialog.
        Using p As Process = Process.Start("notepad.exe", outputFpath)
            p.WaitForExit()
        End Using
        Using dlg As New d計画書2新形式_利用者FK不正データ補正削除_次回表示確認(IO.Path.GetFileName(outputFpath))
            dlg.ShowDialog(parentDlg)
            ' If the user chooses to show the notice again, nothing is deleted and False is
            ' returned.
            If dlg.表示するSelected Then Return False
        End Using
        ' Each listed issue is saved through its data object and then removed with DeleteData.
        For Each data As Tuple(Of cデータ_計画書2_詳細01_課題, cデータ_計画書_計画書1) In dataList
            Dim 課題 As cデータ_計画書2_詳細01_課題 = data.Item1
            課題.SaveData(False, "", "")
            課題.DeleteData("", "")
        Next
        Return True
    End Function
    ''' <summary>
    ''' Gives issues with display order 0 a number after the highest existing order in their base
    ''' plan.
    ''' </summary>
    Private Sub Patch_計画書2新形式_表示順補填()
        With fc.AdoObj_Upd
            ' Rows are handled by base plan key and detail number, so zero rows of one plan are
            ' numbered in detail-number order.
            .GetRs_Update("T_サービス計画_居宅_計画書2_詳細01_課題", "[表示順] = 0 ORDER BY [FK_計画_基準], [課題_詳細番号]")
            Do Until .EOF
                ' The maximum is queried afresh for every row, so an earlier update counts; a plan
                ' whose issues are all 0 gets 1, 2, 3 in turn.
                Dim sqlstr As String = String.Format("SELECT MAX([表示順]) AS Max表示順 FROM [{0}] WHERE [FK_計画_基準] = {1}", "T_サービス計画_居宅_計画書2_詳細01_課題", .GetInt("FK_計画_基準"))
                Dim maxOrderNo As Integer
                With fc.AdoObj_Seq
                    .GetRs(sqlstr)
                    maxOrderNo = .GetInt("Max表示順")
                End With
                ' Maximum plus one, e.g. orders 0, 0, 3 in one plan become 4 and 5 for the two
                ' zero rows.
                .SetInt("表示順", maxOrderNo + 1)
                .Update()
                .MoveNext()
            Loop
        End With
    End Sub
End Module
