' Generates test data and, for a given year-month, copies or derives care-plan data from the plan
' (予定) tables into the actual (実績) tables and runs the billing unit calculation. Each worker
' method first reads its source rows through the adoObj passed in and gathers one object per row
' or per user. It then replaces adoObj with the connection returned by mLock.LockDB under an input
' lock and writes the gathered objects through SelectAppend. Success ends with UnLockDB; any
' exception shows a message box and calls CancelLockDB. The progress dialog is optional, and every
' progress update is skipped when it is Nothing. Months are yyyymm integers such as 201504, which
' are placed into the 'KY%_yyyymm_0%' key pattern used to select rows.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' After a Yes/No confirmation, records which checkboxes in GroupBox6 are checked and passes
    ''' those flags with the fixed month 201504 to s_createテストデータ_平成26年度4月版.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        If MsgBox("テストデータを自動生成しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim i作成年月_月末 As Integer = 201504
        ' VB array bounds give the upper index, so this array has slots 0 to 100, one per
        ' two-digit number read from a checkbox caption.
        Dim bool作成済() As Boolean = New Boolean(100) {}

        Dim ctl As Control
        For Each ctl In GroupBox6.Controls
            If TypeOf ctl Is CheckBox Then
                If CType(ctl, CheckBox).Checked Then
                    ' The first two characters of the caption become the index. For example, a
                    ' caption starting with "21" sets bool作成済(21). Controls in the group that are
                    ' not checkboxes are ignored.
                    Dim swSC As Integer = fc.ToInt(Mid(ctl.Text, 1, 2), False)
                    bool作成済(swSC) = True
                End If
            End If
        Next

        Rem *** テストデータを作成
        s_createテストデータ_平成26年度4月版(i作成年月_月末, bool作成済)

        MsgBox("テストデータを自動生成しました。")

    End Sub

    ''' <summary>
    ''' Copies the monthly plan schedule rows chosen by makeショートや日割などの月間スケジュール_検索キー into
    ''' T_実績管理_居宅_月間. Each row is loaded as plan data and saved as actual data under a new update
    ''' key.
    ''' </summary>
    Private Sub create実績スケジュールを予定から作成(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, ByVal dlg進行状況 As d請求計算_進行状況)
        If (Not dlg進行状況 Is Nothing) Then
            With dlg進行状況
                .pbar進行状況.Minimum = 0
                .pbar進行状況.Value = .pbar進行状況.Minimum
                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】実績　月間スケジュールを作成します..."
            End With
            fc._DoEvents()
        End If


        ' Only the monthly schedules that match the service-type and name filter built by that
        ' function are copied, not every row of the month.
        Dim sqlWhere As String = makeショートや日割などの月間スケジュール_検索キー(i作成年月)
        Dim w利用者KEY As String
        Dim w月間DB_データ As c月間DB_データ
        ' Rows are buffered here, so all reading finishes before the lock is taken and appending
        ' starts.
        Dim list月間プラン = New List(Of c月間DB_データ)

        For Each v As cAdo In New SelectUpdate("T_予定管理_居宅月間", sqlWhere, adoObj)
            w利用者KEY = v.GetString("FK_利用者")

            w月間DB_データ = New c月間DB_データ()
            w月間DB_データ.LoadData_Ado(v, FCLib.en.プランまたは実績.プラン)
            list月間プラン.Add(w月間DB_データ)
        Next

        If (Not dlg進行状況 Is Nothing) Then
            dlg進行状況.pbar進行状況.Maximum = list月間プラン.Count
            fc._DoEvents()
        End If

        '実績へ
        adoObj = mLock.LockDB(FCLib.en.LOCK_TYPE.入力ロック)
        ' From here adoObj is the connection returned by LockDB. The connection passed in was only
        ' used for the reads above.
        Try
            ' When no source rows were found, nothing is appended, but the lock is still released
            ' below.
            If 0 < list月間プラン.Count Then
                For Each v As cAdo In New SelectAppend("T_実績管理_居宅_月間", adoObj)
                    For Each w月間DB_データ In list月間プラン
                        v.Append()
                        With w月間DB_データ
                            ' A fresh GUID is set before saving, so each appended actual row gets
                            ' its own update key rather than whatever LoadData_Ado loaded from the
                            ' plan row.
                            .更新キー = System.Guid.NewGuid.ToString()
                        End With
                        w月間DB_データ.SaveData_Ado(v, FCLib.en.プランまたは実績.実績)
                        v.Update()
                    Next
                Next
            End If
            mLock.UnLockDB(adoObj, "", Nothing)
        Catch ex As Exception
            Call MsgBox("create実績スケジュールを予定から作成()：エラー発生！ " & ex.Message)
            ' On failure the error text is shown, and CancelLockDB is called instead of UnLockDB.
            mLock.CancelLockDB(adoObj)
        End Try

    End Sub

    ''' <summary>
    ''' Copies each user's planned month-unit information for the month into T_実績管理_月単位情報. Each copy
    ''' gets a new update key and the state 確定.
    ''' </summary>
    Private Sub create実績月単位情報を予定から作成(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, ByVal dlg進行状況 As d請求計算_進行状況)
        If (Not dlg進行状況 Is Nothing) Then
            With dlg進行状況
                .pbar進行状況.Minimum = 0
                .pbar進行状況.Value = .pbar進行状況.Minimum
                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】実績　月単位情報を作成します..."
            End With
            fc._DoEvents()
        End If


        Dim sqlWhere As String = "[FK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"
        ' Although named as an order, this string is the filter actually passed to SelectUpdate.
        ' For 201504 it matches PK_プラン_メイン against 'KY%_201504_0%', where SQL LIKE treats % as any
        ' run of characters and _ as any single character.
        Dim sqlOrder As String = "[PK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"

        Dim w利用者KEY As String
        Dim w請求_月単位情報 As c請求_月単位情報

        Rem 選択条件を作成。(利用者KEY, PK_月単位施設算定情報)をセット
        Dim keyWhere As New Dictionary(Of String, c請求_月単位情報)
        For Each v As cAdo In New SelectUpdate("T_予定管理_月単位情報", sqlOrder, adoObj)

            w利用者KEY = v.GetString("FK_利用者")

            w請求_月単位情報 = Nothing
            ' Only one record is kept per user. If a second row with the same FK_利用者 appears, the
            ' assertion reports it and that row is skipped, so the first row read wins.
            If (keyWhere.TryGetValue(w利用者KEY, w請求_月単位情報)) Then
                fc._Assert(False, "(予定)月単位情報が2件以上存在する？ - " & sqlOrder & " 利用Key=" & w利用者KEY)
                Continue For
            End If

            w請求_月単位情報 = New c請求_月単位情報(w利用者KEY, i作成年月)
            w請求_月単位情報.LoadData_Ado(v, FCLib.en.プランまたは実績.プラン)
            keyWhere.Add(w利用者KEY, w請求_月単位情報)
        Next

        If (Not dlg進行状況 Is Nothing) Then
            ' The progress maximum is the number of distinct users collected, not the number of
            ' rows read.
            dlg進行状況.pbar進行状況.Maximum = keyWhere.Count
            fc._DoEvents()
        End If

        '実績へ
        adoObj = mLock.LockDB(FCLib.en.LOCK_TYPE.入力ロック)
        Try
            If 0 < keyWhere.Count Then
                For Each v As cAdo In New SelectAppend("T_実績管理_月単位情報", adoObj)
                    For Each vPair As KeyValuePair(Of String, c請求_月単位情報) In keyWhere
                        w請求_月単位情報 = vPair.Value
                        If (Not dlg進行状況 Is Nothing) Then
                            With dlg進行状況
                                ' Value is capped at Maximum. The label shows the position and the
                                ' user's name looked up through mCashManager by FK_利用者.
                                .pbar進行状況.Value = Math.Min(.pbar進行状況.Value + 1, .pbar進行状況.Maximum)
                                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】実績 月単位情報を作成しています... (" & .pbar進行状況.Value & "/" & .pbar進行状況.Maximum & ") " & mCashManager.Get利用者情報(w請求_月単位情報.FK_利用者).simei
                                .pbar進行状況.Refresh()
                                .lblMsg.Refresh()
                            End With
                            fc._DoEvents()
                        End If

                        v.Append()
                        With w請求_月単位情報
                            .更新キー = System.Guid.NewGuid.ToString()
                            ' These values are set only on the object being saved as actual data.
                            ' The plan row read earlier is not written back.
                            .XX_状態 = "確定"
                        End With
                        w請求_月単位情報.SaveData_Ado(v, FCLib.en.プランまたは実績.実績)
                    Next
                Next
            End If
            mLock.UnLockDB(adoObj, "", Nothing)
        Catch ex As Exception
            Call MsgBox("create実績月単位情報を予定から作成()：エラー発生！ " & ex.Message)
            mLock.CancelLockDB(adoObj)
        End Try

    End Sub


    ''' <summary>
    ''' Runs the billing unit calculation for every user who has planned month-unit information in
    ''' the month. It makes one pass for the plan side and one for the actual side, appending the
    ''' resulting unit-management records to T_予定管理_単位数管理 and T_実績管理_単位数管理 respectively.
    ''' </summary>
    Private Sub do請求計算(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, ByVal dlg進行状況 As d請求計算_進行状況)
        If (Not dlg進行状況 Is Nothing) Then
            With dlg進行状況
                .pbar進行状況.Minimum = 0
                .pbar進行状況.Value = .pbar進行状況.Minimum
                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】請求計算します..."
            End With
            fc._DoEvents()
        End If


        Dim sqlWhere As String = "[FK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"
        Dim sqlOrder As String = "[PK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"

        Dim w利用者KEY As String
        Dim w請求_月単位情報 As c請求_月単位情報

        Rem 選択条件を作成。(利用者KEY, PK_月単位施設算定情報)をセット
        Dim keyWhere As New Dictionary(Of String, c請求_月単位情報)
        ' Users are selected the same way as in create実績月単位情報を予定から作成, with duplicate user rows
        ' asserted and skipped.
        For Each v As cAdo In New SelectUpdate("T_予定管理_月単位情報", sqlOrder, adoObj)

            w利用者KEY = v.GetString("FK_利用者")

            w請求_月単位情報 = Nothing
            If (keyWhere.TryGetValue(w利用者KEY, w請求_月単位情報)) Then
                fc._Assert(False, "(予定)月単位情報が2件以上存在する？ - " & sqlOrder & " 利用Key=" & w利用者KEY)
                Continue For
            End If

            w請求_月単位情報 = New c請求_月単位情報(w利用者KEY, i作成年月)
            w請求_月単位情報.LoadData_Ado(v, FCLib.en.プランまたは実績.プラン)
            keyWhere.Add(w利用者KEY, w請求_月単位情報)
        Next

        If (Not dlg進行状況 Is Nothing) Then
            dlg進行状況.pbar進行状況.Maximum = keyWhere.Count
            fc._DoEvents()
        End If

        '実績へ
        adoObj = mLock.LockDB(FCLib.en.LOCK_TYPE.入力ロック)
        Try
            ' These accumulators are passed to Sum単位数_金額. They are reset to zero at the start of
            ' every plan/actual pass, so totals do not carry over between passes or users.
            Dim ss単位数について As _SS(Of Integer)
            Dim i単位数_地域加算_単独 As Integer
            Dim i単位数_地域加算_併設 As Integer
            Dim i単位数_地域加算_医療連携 As Integer
            Dim i単位数_緊急短期 As Integer
            Dim i単位数_運動機能向上 As Integer
            Dim i単位数_栄養改善 As Integer
            Dim i単位数_初回加算 As Integer
            Dim i単位数_退院時_カンフ As Integer
            Dim i単位数_身体拘束廃止未実施減算 As Integer
            Dim i単位数_口腔機能向上 As Integer
            Dim i単位数_栄養スクリーニング加算 As Integer
            Dim bln予定か As Boolean

            For Each vPair As KeyValuePair(Of String, c請求_月単位情報) In keyWhere
                w請求_月単位情報 = vPair.Value

                Dim w請求_利用者情報 As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
                ' The month-unit and monthly-schedule members read below are not assigned in this
                ' method, so they come from this load with the 作成済データを読込み option.
                w請求_利用者情報.InitLoad(w請求_月単位情報.FK_利用者, fc.d日付関係.西暦YM_Int2Date月初(i作成年月), FCLib.en.請求_初期DB読込み_オプション.作成済データを読込み, True)

                If (Not dlg進行状況 Is Nothing) Then
                    With dlg進行状況
                        .pbar進行状況.Minimum = 0
                        .pbar進行状況.Value = Math.Min(.pbar進行状況.Value + 1, .pbar進行状況.Maximum)
                        .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】請求計算しています... (" & .pbar進行状況.Value & "/" & .pbar進行状況.Maximum & ") " & w請求_利用者情報.氏名
                        .pbar進行状況.Refresh()
                        .lblMsg.Refresh()
                    End With
                    fc._DoEvents()
                End If

                w請求_利用者情報.Make公費情報(w請求_利用者情報.請求年月_月末, Nothing)
                w請求_利用者情報.Make負担額減額(w請求_利用者情報.請求年月_月末, Nothing)

                w請求_利用者情報.請求年月_月初 = fc.d日付関係.西暦YM_Int2Date月初(i作成年月)
                w請求_利用者情報.請求年月_月末 = fc.d日付関係.西暦YM_Int2Date月末(i作成年月)

                With w請求_利用者情報
                    ' Both unit-management lists are replaced with empty ones before the arrays
                    ' below are built. Those arrays hold references to the lists, and Sum単位数_金額
                    ' fills the list it is given, so reversing this order would collect results in
                    ' lists the user object no longer holds.
                    .DB単位数管理プラン_リスト = New List(Of c単位数管理DB_データ)
                    .DB単位数管理実績_リスト = New List(Of c単位数管理DB_データ)
                End With

                ' These four arrays are parallel: index 0 is the plan side and index 1 the actual
                ' side. o._pInt処理中Index selects the matching entry while cFor walks w処理区分.
                Dim w処理区分() As FCLib.en.プランまたは実績 = {FCLib.en.プランまたは実績.プラン, FCLib.en.プランまたは実績.実績}
                Dim w月単位情報リスト() As c請求_月単位情報 = {w請求_利用者情報.DB月単位情報_プラン, w請求_利用者情報.DB月単位情報_実績}
                Dim w月間DB_データ_list() As List(Of c月間DB_データ) = {w請求_利用者情報.DB月間プラン_リスト, w請求_利用者情報.DB月間実績_リスト}
                Dim w単位数管理DB_データ_list() As List(Of c単位数管理DB_データ) = {w請求_利用者情報.DB単位数管理プラン_リスト, w請求_利用者情報.DB単位数管理実績_リスト}
                Dim o As New cFor(Of FCLib.en.プランまたは実績)(w処理区分, cFor(Of FCLib.en.プランまたは実績).en処理順.先頭から)

                For Each e処理中 As FCLib.en.プランまたは実績 In o

                    i単位数_地域加算_単独 = 0
                    i単位数_地域加算_併設 = 0
                    i単位数_地域加算_医療連携 = 0
                    i単位数_緊急短期 = 0
                    i単位数_運動機能向上 = 0
                    i単位数_栄養改善 = 0
                    i単位数_初回加算 = 0
                    i単位数_退院時_カンフ = 0
                    i単位数_身体拘束廃止未実施減算 = 0
                    i単位数_口腔機能向上 = 0
                    i単位数_栄養スクリーニング加算 = 0
                    ' A new _SS is created for each pass, so unit information gathered for the
                    ' plan side is not reused for the actual side.
                    ss単位数について = New _SS(Of Integer)(True)

                    Rem サービス種類別スケジュールの取得
                    For Each w月間DB_データ As c月間DB_データ In w月間DB_データ_list(o._pInt処理中Index)
                        ' Each monthly schedule of the current side is added to the service-type
                        ' schedule list together with that side's month-unit information.
                        w請求_利用者情報.Makeサービス種類別スケジュール_リスト追加(w月単位情報リスト(o._pInt処理中Index), w月間DB_データ, e処理中, False, False)
                    Next
                    bln予定か = False

                    Rem サービス種類単位によるリストを作成
                    w請求_利用者情報.Makeサービス種類別単位数リスト初期化(w月間DB_データ_list(o._pInt処理中Index), w月単位情報リスト(o._pInt処理中Index), w単位数管理DB_データ_list(o._pInt処理中Index))

                    Rem 提供票に必要なデータを作成する
                    w請求_利用者情報.Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, e処理中, False)

                    ' The 別表 list built here is the input for the sums below. It is built with
                    ' bln予定か set to False on both passes.
                    Dim c請求_基本_List As List(Of c請求_基本) = w請求_利用者情報.Make別表リスト(e処理中, bln予定か, False, False)

                    Rem サービス種類別単位数リストのDBレコードを作成する
                    w請求_利用者情報.Sum単位数_金額(
                        c請求_基本_List,
                        ss単位数について,
                        w単位数管理DB_データ_list(o._pInt処理中Index),
                        i単位数_地域加算_単独,
                        i単位数_地域加算_併設,
                        i単位数_地域加算_医療連携,
                        i単位数_緊急短期,
                        i単位数_運動機能向上,
                        i単位数_栄養改善,
                        i単位数_初回加算,
                        i単位数_退院時_カンフ,
                        i単位数_身体拘束廃止未実施減算,
                        i単位数_口腔機能向上,
                        i単位数_栄養スクリーニング加算,
                        False,
                        Integer.MinValue,
                        Nothing)


                    ' Each unit-management record produced for this side is appended to the table
                    ' with the same index. For example, in the 実績 pass (index 1) it goes to
                    ' T_実績管理_単位数管理.
                    For Each w単位数管理DB_データ As c単位数管理DB_データ In w単位数管理DB_データ_list(o._pInt処理中Index)
                        Dim sTableName() As String = {"T_予定管理_単位数管理", "T_実績管理_単位数管理"}

                        For Each v2 As cAdo In New SelectAppend(sTableName(o._pInt処理中Index), adoObj)
                            v2.Append()
                            w単位数管理DB_データ.SaveData_Ado(v2)
                            v2.Update()
                        Next
                    Next
                Next
            Next

            ' The lock is released once after all users. An exception for any user goes straight
            ' to CancelLockDB, and later users are not processed.
            mLock.UnLockDB(adoObj, "", Nothing)
        Catch ex As Exception
            Call MsgBox("do請求計算()：エラー発生！ " & ex.Message)
            mLock.CancelLockDB(adoObj)
        End Try

    End Sub


    ''' <summary>
    ''' Expands each user's planned weekly schedule for the month into monthly schedules. It appends
    ''' them to T_予定管理_居宅月間 as plan rows and to T_実績管理_居宅_月間 as actual rows.
    ''' </summary>
    Private Sub create週間から月間へ展開(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, ByVal dlg進行状況 As d請求計算_進行状況)
        If (Not dlg進行状況 Is Nothing) Then
            With dlg進行状況
                .pbar進行状況.Minimum = 0
                .pbar進行状況.Value = .pbar進行状況.Minimum
                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】 週間から月間へ展開します..."
            End With
            fc._DoEvents()
        End If


        Dim sqlOrder As String = "[FK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"
        Dim cSql利用者KEY条件 As New cSqlString
        Dim w利用者KEY As String

        Dim w週間DB_データ As c週間DB_データ
        Dim list週間DB_データ As New List(Of c週間DB_データ)
        For Each v As cAdo In New SelectUpdate("T_予定管理_居宅週間", sqlOrder, adoObj)
            w利用者KEY = v.GetString("FK_利用者")
            ' Each weekly row's user key is added to cSql利用者KEY条件, quoted and comma-separated. The
            ' entry count of its List becomes the progress maximum.
            cSql利用者KEY条件.Add(w利用者KEY, True, "'", ",", "")

            w週間DB_データ = New c週間DB_データ()
            w週間DB_データ.LoadData_Ado(v)
            ' Each weekly record is tagged with the month being built before it is stored for
            ' expansion.
            w週間DB_データ._対象年月 = i作成年月
            list週間DB_データ.Add(w週間DB_データ)
        Next

        Dim sqlWhere As String = "[PK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"

        Dim keyWhere As New Dictionary(Of String, c請求_月単位情報)

        Dim w請求_月単位情報 As c請求_月単位情報

        ' Only users found here are processed below. Weekly rows belonging to users without
        ' month-unit information are never expanded.
        For Each v As cAdo In New SelectUpdate("T_予定管理_月単位情報", sqlWhere, adoObj)
            w利用者KEY = v.GetString("FK_利用者")

            w請求_月単位情報 = Nothing
            If (keyWhere.TryGetValue(w利用者KEY, w請求_月単位情報)) Then
                fc._Assert(False, "(予定)月単位情報が2件以上存在する？ - " & sqlWhere & " 利用Key=" & w利用者KEY)
                Continue For
            End If

            w請求_月単位情報 = New c請求_月単位情報(w利用者KEY, i作成年月)
            w請求_月単位情報.LoadData_Ado(v, FCLib.en.プランまたは実績.プラン)
            keyWhere.Add(w利用者KEY, w請求_月単位情報)

        Next

        If (Not dlg進行状況 Is Nothing) Then
            dlg進行状況.pbar進行状況.Maximum = cSql利用者KEY条件.List.Length
            fc._DoEvents()
        End If

        '実績へ
        adoObj = mLock.LockDB(FCLib.en.LOCK_TYPE.入力ロック)
        Try
            For Each vPair As KeyValuePair(Of String, c請求_月単位情報) In keyWhere
                w請求_月単位情報 = vPair.Value

                Dim w請求_利用者情報 As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
                ' This loads with Null_作成済データを消去して読込み, a different option from the one do請求計算
                ' uses.
                w請求_利用者情報.InitLoad(w請求_月単位情報.FK_利用者, fc.d日付関係.西暦YM_Int2Date月初(i作成年月), FCLib.en.請求_初期DB読込み_オプション.Null_作成済データを消去して読込み, True)

                If (Not dlg進行状況 Is Nothing) Then
                    With dlg進行状況
                        .pbar進行状況.Minimum = 0
                        .pbar進行状況.Value = Math.Min(.pbar進行状況.Value + 1, .pbar進行状況.Maximum)
                        .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分】週間から(予定)月間スケジュールへ展開します... (" & .pbar進行状況.Value & "/" & .pbar進行状況.Maximum & ") " & w請求_利用者情報.氏名
                        .pbar進行状況.Refresh()
                        .lblMsg.Refresh()
                    End With
                    fc._DoEvents()
                End If

                w請求_利用者情報.Make公費情報(w請求_利用者情報.請求年月_月末, Nothing)
                w請求_利用者情報.Make負担額減額(w請求_利用者情報.請求年月_月末, Nothing)

                w請求_利用者情報.請求年月_月初 = fc.d日付関係.西暦YM_Int2Date月初(i作成年月)
                w請求_利用者情報.請求年月_月末 = fc.d日付関係.西暦YM_Int2Date月末(i作成年月)

                ' Every plan and actual list is replaced with an empty list, so only the records
                ' expanded below end up in them.
                With w請求_利用者情報
                    .DB週間プラン_リスト = New List(Of c週間DB_データ)
                    .DB月間プラン_リスト = New List(Of c月間DB_データ)

                    .DB単位数管理プラン_リスト = New List(Of c単位数管理DB_データ)

                    .DB月間実績_リスト = New List(Of c月間DB_データ)
                    .DB単位数管理実績_リスト = New List(Of c単位数管理DB_データ)
                End With

                Rem 作成 - サービス種類別のDB内容を作成
                With w請求_利用者情報
                    If (.DB週間プラン_リスト Is Nothing) Then
                        .DB週間プラン_リスト = New List(Of c週間DB_データ)
                    End If

                    For Each w週間DB_データ_X As c週間DB_データ In list週間DB_データ
                        Dim list月間DB_データ As List(Of c月間DB_データ)
                        Dim w月間DB_データ As c月間DB_データ
                        ' The whole weekly list is scanned once per user, and rows of other users
                        ' are skipped.
                        If (w週間DB_データ_X.FK_利用者 <> w請求_月単位情報.FK_利用者) Then
                            Continue For
                        End If

                        Rem この週間データをDB登録用に作成する
                        With w週間DB_データ_X
                            .更新キー = System.Guid.NewGuid.ToString()
                            ' For user key U and month 201504 this sets U_201504_0. The search
                            ' patterns in this file match it only when U starts with KY.
                            .FK_プラン_メイン = w請求_月単位情報.FK_利用者 & "_" & i作成年月 & "_0"
                        End With
                        .DB週間プラン_リスト.Add(w週間DB_データ_X)

                        ' Do週月展開 turns one weekly record into a list of monthly records for this
                        ' user.
                        list月間DB_データ = c月間DB_データ.Do週月展開(w週間DB_データ_X, w請求_利用者情報)
                        For Each w月間DB_データ In list月間DB_データ
                            .DB月間プラン_リスト.Add(w月間DB_データ)
                            ' The same monthly object goes into both lists. The write loop below
                            ' saves it once per side, passing that side as e処理中.
                            .DB月間実績_リスト.Add(w月間DB_データ)
                        Next
                    Next
                End With


                Dim w処理区分() As FCLib.en.プランまたは実績 = {FCLib.en.プランまたは実績.プラン, FCLib.en.プランまたは実績.実績}
                Dim w月間DB_データ_list() As List(Of c月間DB_データ) = {w請求_利用者情報.DB月間プラン_リスト, w請求_利用者情報.DB月間実績_リスト}
                Dim o As New cFor(Of FCLib.en.プランまたは実績)(w処理区分, cFor(Of FCLib.en.プランまたは実績).en処理順.先頭から)
                For Each e処理中 As FCLib.en.プランまたは実績 In o
                    For Each w月間DB_データ As c月間DB_データ In w月間DB_データ_list(o._pInt処理中Index)
                        ' Index 0 (plan) writes to T_予定管理_居宅月間 and index 1 (actual) writes to
                        ' T_実績管理_居宅_月間.
                        Dim sTableName() As String = {"T_予定管理_居宅月間", "T_実績管理_居宅_月間"}

                        For Each v2 As cAdo In New SelectAppend(sTableName(o._pInt処理中Index), adoObj)
                            v2.Append()
                            w月間DB_データ.SaveData_Ado(v2, e処理中)
                            v2.Update()
                        Next
                    Next
                Next
            Next
            mLock.UnLockDB(adoObj, "", Nothing)
        Catch ex As Exception
            Call MsgBox("create週間から月間へ展開()：エラー発生！ " & ex.Message)
            mLock.CancelLockDB(adoObj)
        End Try

    End Sub


    ''' <summary>
    ''' Builds the WHERE clause used to pick, from the month's planned monthly schedules, those
    ''' whose service type or service-code name falls in a fixed set of cases.
    ''' </summary>
    Private Function makeショートや日割などの月間スケジュール_検索キー(ByVal i作成年月 As Integer) As String
        Dim sqlWhere As String = "[FK_プラン_メイン] Like 'KY%_" & i作成年月 & "_0%'"
        Dim sqlin対象サービス種類 As String = ""
        Dim s二桁 As String
        ' Each of the ten service-type codes is quoted, for example '21', and joined with commas
        ' to form the IN list.
        For Each v In New Integer() {21, 22, 23, 24, 25, 26, 27, 28, 38, 39}
            s二桁 = "'" & v & "'"
            sqlin対象サービス種類 = fc.s文字関係.connect文字列(sqlin対象サービス種類, s二桁, ",")
        Next


        Dim sql対象_サービスコード名称 As String = ""
        ' Only the first two characters of 対象_サービス種類 are compared, so any type beginning with a
        ' listed code matches.
        If "" <> sqlin対象サービス種類 Then sql対象_サービスコード名称 = sql対象_サービスコード名称 & "(SubString([対象_サービス種類], 1, 2) In (" & sqlin対象サービス種類 & "))"

        sql対象_サービスコード名称 = fc.s文字関係.connect文字列(sql対象_サービスコード名称, "([対象_サービスコード名称] Like '%・日割')", " Or ")
        ' The three alternatives are joined with Or. A row matches if its type begins with a
        ' listed code, or its name ends with ・日割, or its type begins with 71 and its name contains
        ' 基本.
        sql対象_サービスコード名称 = fc.s文字関係.connect文字列(sql対象_サービスコード名称, "(SubString([対象_サービス種類], 1, 2) = '71' And  [対象_サービスコード名称] Like '%基本%')", " Or ")
        ' The alternatives are parenthesized and combined with And, so for 201504 a row must also
        ' match the 'KY%_201504_0%' key pattern.
        If "" <> sql対象_サービスコード名称 Then sqlWhere = fc.s文字関係.connect文字列(sqlWhere, "(" & sql対象_サービスコード名称 & ")", " And ")

        Return sqlWhere
    End Function

End Class
