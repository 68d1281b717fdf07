' Part of the user-add dialog: tools that shift total-test data to new months and rebuild the
' schedules that hang off them. The setup routine creates one checkbox per entry in
' mトータルテスト年月更新データ and stores each table name in its Tag, and the copy button matches entries to
' checkboxes by that Tag, so the setup must run first. The button then runs updateトータルテスト用データの年月
' under a DB lock, reloads mCashManager, and rebuilds unit-count data through billing
' recalculation for each month recorded on the plan monthly-unit entry. The helpers copy monthly
' and weekly schedules from one month into the next inside their own mLock lock, or delete a
' month's rows across twelve plan, actual and medical tables.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

#Region "トータルテスト年月更新に関するプロパティ設定サブルーチン"

    ''' <summary>
    ''' Builds the total-test panel: moves the toggle checkbox onto the form, shows where actual
    ''' data begins, and adds one checkbox per table with its current row count.
    ''' </summary>
    Private Sub execトータルテスト更新_前準備()
        Me.grpトータルテスト年月更新.BringToFront()
        ' The toggle must leave the group, because hiding the group would also hide its child
        ' controls and the panel could never be shown again.
        Me.grpトータルテスト年月更新.Controls.Remove(Me.chkトータルテスト年月更新_表示)
        Me.Controls.Add(Me.chkトータルテスト年月更新_表示)
        Me.chkトータルテスト年月更新_表示.BringToFront()
        ' Sits on the group's top edge 6 px in, where a group caption would be.
        Me.chkトータルテスト年月更新_表示.Location = New Point(Me.grpトータルテスト年月更新.Left + 6, Me.grpトータルテスト年月更新.Top)
        Me.chkトータルテスト年月更新_表示.ForeColor = Color.Maroon
        Me.grpトータルテスト年月更新.Visible = False

        Me.GroupBox5.Visible = False

        ' Stays as the default when the query below returns no row.
        Me.lbl実績開始年月.Text = "(実績なし)"
        Dim ado As cAdo
        ' Rows are sorted by month, and Exit For keeps only the first, so the label shows the
        ' earliest actual month from 201204 on.
        For Each ado In New SelectAll("T_実績管理_月単位情報", "[実績_対象年月] >= 201204", "[実績_対象年月]", fc.AdoObj_Seq)
            Dim i実績対象年月 As Integer = ado.GetInt("実績_対象年月")
            Me.lbl実績開始年月.Text = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i実績対象年月), False) & "から"
            Exit For
        Next

        '複写処理のコントロールのLocation調整
        Dim chk As CheckBox
        ' The hidden template checkbox gives the starting Top and the Left for every generated
        ' checkbox.
        Dim i As Integer = Me.chkテーブル名称1.Top
        For Each nowData As cトータルテスト年月更新 In mトータルテスト年月更新データ
            chk = New CheckBox
            Me.grpトータルテスト年月更新.Controls.Add(chk)
            chk.Location = New Point(Me.chkテーブル名称1.Left, i)
            chk.Width = Me.grpトータルテスト年月更新.Width - chk.Left - 2
            ' Each next checkbox is placed 5 px less than its height below the previous one, so
            ' they overlap slightly; a height of 24 gives a step of 19.
            i = i + (chk.Height + 0 - 5)
            ' The click handler finds the matching entry through this Tag, so it must equal the
            ' entry's table name exactly.
            chk.Tag = nowData.テーブル名
            chk.Text = nowData.画面表示_名称
            chk.ForeColor = Color.Black
            Dim i件数 As Integer = fc.AdoObj_Seq.GetRs_SelectCount(nowData.テーブル名, "", "", False)
            ' A table is preselected only when it has at least one row.
            chk.Checked = (0 < i件数)
            chk.Text = chk.Text & " ( " & Format(i件数, "#,##0") & " 件)"

            ' Grows the group once a checkbox starts below its bottom edge, leaving 2 px under
            ' that checkbox.
            If chk.Top > Me.grpトータルテスト年月更新.Height Then Me.grpトータルテスト年月更新.Height = chk.Top + chk.Height + 2
        Next
        Me.chkテーブル名称1.Visible = False

    End Sub

    ''' <summary>
    ''' Shows or hides the whole panel with the toggle that was moved outside it.
    ''' </summary>
    Private Sub chkトータルテスト年月更新Checked(sender As Object, e As EventArgs) Handles chkトータルテスト年月更新_表示.CheckedChanged

        Me.grpトータルテスト年月更新.Visible = Me.chkトータルテスト年月更新_表示.Checked

    End Sub

    ''' <summary>
    ''' Runs the month update for the checked tables, recalculates unit-count data for every updated
    ''' plan month, then reports the row count per table.
    ''' </summary>
    Private Sub btnトータルテストデータ複写_Click(sender As Object, e As EventArgs) Handles btnトータルテストデータ複写.Click

        Dim i対象数 As Integer = fc.ToInt(Me.txt複写月数.Text, True)

        ' A month count of 0 stops here with a prompt before any data is touched.
        If i対象数 = 0 Then
            MsgBox("トータルテストのXXヶ月を入力してください。", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation)
            Me.txt複写月数.Focus()
            Exit Sub
        End If

        If MsgBoxResult.No = MsgBox("年月を更新しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) Then
            Exit Sub
        End If

        Dim nowコントロール As Control
        Dim nowChk As CheckBox

        Dim i更新テーブル数 As Integer = 0
        ' Per-run state on each entry is reset first, so counts and month lists from an earlier
        ' click are not reported again.
        For Each nowData As cトータルテスト年月更新 In mトータルテスト年月更新データ
            nowData.Is更新チェックあり = False
            nowData.更新レコード件数 = 0
            nowData.更新年月Int_リスト = New List(Of Integer)
            '変数にコントロールのタグの値（テーブル名称）をセット
            For Each nowコントロール In Me.grpトータルテスト年月更新.Controls
                If TypeOf nowコントロール Is CheckBox Then
                    nowChk = CType(nowコントロール, CheckBox)
                    If nowData.テーブル名 = fc.ToStr(nowChk.Tag) Then
                        If nowChk.Checked Then
                            i更新テーブル数 = i更新テーブル数 + 1
                            nowData.Is更新チェックあり = True
                        End If
                        Exit For
                    End If
                End If
            Next
        Next

        Dim b更新成功 As Boolean = False
        dlg進行状況 = New d請求計算_進行状況
        ' The dialog's total is reused here as the number of checked tables.
        dlg進行状況.Total利用者数 = i更新テーブル数
        dlg進行状況.Show(Me)
        '----------------------------------------
        fc._DoEvents()
        fc._Sleep(1)
        fc._DoEvents()

        ' The update callback runs inside the DB lock; recalculation and the summary happen only
        ' if it reports success.
        b更新成功 = fc.AdoObj_Upd.LockありのDB更新(AddressOf updateトータルテスト用データの年月)

        '----------------------------------------
        dlg進行状況.Close()

        'キャッシュ再読込
        If b更新成功 Then
            ' The cache is reloaded first, so the user list taken next reflects the data just
            ' updated.
            mCashManager.ReloadCashData(True)

            Dim i利用者PK_Key_リスト As New List(Of String)
            Dim nowCash利用者 As cCashRiyosya
            For Each nowCash利用者 In mCashManager.mRiyosya
                If Not nowCash利用者 Is Nothing Then
                    i利用者PK_Key_リスト.Add(nowCash利用者.PK_Key)
                End If
            Next

            Dim nowData As cトータルテスト年月更新
            For Each nowData In mトータルテスト年月更新データ
                ' Only the plan monthly-unit entry triggers recalculation, and the Exit For below
                ' handles it once.
                If nowData.テーブル名 = "T_予定管理_月単位情報" Then
                    Dim nowDlg請求計算 As d請求計算_進行状況
                    ' The list was emptied before the update, so only months recorded during this
                    ' run are recalculated.
                    For Each i計算年月 As Integer In nowData.更新年月Int_リスト
                        nowDlg請求計算 = New d請求計算_進行状況
                        '----------------------------------------
                        nowDlg請求計算.Total利用者数 = i利用者PK_Key_リスト.Count
                        nowDlg請求計算.Show(Me)
                        fc._DoEvents()
                        fc._Sleep(1)
                        fc._DoEvents()

                        For Each nowTableのwork As String In {"T_予定管理_単位数管理", "T_実績管理_単位数管理"}

                            Dim ado As cAdo
                            ' Both plan and actual unit-count rows for the month are deleted
                            ' first, so the recalculation, run in the mode that creates unit-count
                            ' data anew, starts from an empty month.
                            For Each ado In New SelectUpdate(nowTableのwork, "[年月] = '" & (i計算年月) & "'", fc.AdoObj_Upd)
                                ado.Delete()
                                ado.Update()
                            Next
                        Next
                        '--------------------------------

                        c請求_ReCalculator.s_Calc請求計算(i利用者PK_Key_リスト.ToArray(), fc.d日付関係.西暦YM_Int2Date月初(i計算年月), -1, nowDlg請求計算, c請求_ReCalculator.月展開モード_予定または両方.単位数管理データを新規作成, Nothing, Nothing)
                        '----------------------------------------
                        nowDlg請求計算.Close()
                        ' A fresh progress dialog is created and closed for each recalculated
                        ' month.
                        nowDlg請求計算 = Nothing
                    Next
                    Exit For
                End If
            Next

            '結果表示
            Dim s表示 As String = "以下のテーブルを更新しました。" & vbCr
            For Each nowData In mトータルテスト年月更新データ
                ' Every entry is listed, so unchecked tables appear with 0 件.
                s表示 = fc.s文字関係.connect文字列(s表示, "＜" & nowData.画面表示_名称 & "＞ " & Format(nowData.更新レコード件数, "##,##0") & " 件", vbCr)
            Next
            MsgBox(s表示, MsgBoxStyle.Information)

        End If

    End Sub

#End Region

#Region "トータルテスト専用：月間スケジュール"

    ''' <summary>
    ''' Copies one month's plan monthly schedules into i翌月, writing each copy to both the plan and
    ''' the actual monthly tables.
    ''' </summary>
    Private Sub create月間スケジュール複写_当月から翌月へ(ByVal adoObj As cAdo, ByVal i翌月 As Integer, ByVal dlg進行状況 As d請求計算_進行状況)

        '進行状況
        If Not dlg進行状況 Is Nothing Then
            With dlg進行状況
                .pbar進行状況.Minimum = 0
                .pbar進行状況.Value = .pbar進行状況.Minimum
                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i翌月), False) & "分】月間スケジュールを当月から翌月へ複写します..."
            End With
            fc._DoEvents()
        End If

        '-----------------------------------------------

        Dim i当月 As Integer = fc.d日付関係.西暦YM_Int翌月または前月(i翌月, -1)

        ' The previous month of i翌月 is the source month; the search key for its rows is built from
        ' it.
        Dim s検索キー As String = makeショートや日割などの月間スケジュール_検索キー(i当月)

        Dim sql利用者 As New cSqlString
        Dim list月間DATA As New List(Of c月間DB_データ)
        Dim data月間 As c月間DB_データ

        Dim nowAdo月間 As cAdo
        ' Source rows are read through the passed connection before the lock is taken.
        For Each nowAdo月間 In New SelectUpdate("T_予定管理_居宅月間", s検索キー, adoObj)
            sql利用者.Add(nowAdo月間.GetString("FK_利用者"), True, "'", ",", "") 'キーの自動Distinct
            data月間 = New c月間DB_データ
            data月間.LoadData_Ado(nowAdo月間, en.プランまたは実績.プラン)
            list月間DATA.Add(data月間)
        Next

        '-----------------------------------------------
        '進行状況
        If Not dlg進行状況 Is Nothing Then
            ' The bar counts distinct users, not schedule rows.
            dlg進行状況.pbar進行状況.Maximum = sql利用者.Count
            fc._DoEvents()
        End If

        '-----------------------------------------------

        adoObj = mLock.LockDB()

        ' From here all writes go through the connection returned by LockDB, which replaces the
        ' parameter; success ends with UnLockDB and any exception with CancelLockDB.
        Try
            Dim s利用者 As String
            For Each s利用者 In sql利用者.List

                '-----------------------------------------------
                Dim nowCash利用者 As cCashRiyosya
                ' The cache lookup for the user's name happens only when a dialog is shown.
                If Not dlg進行状況 Is Nothing Then
                    nowCash利用者 = mCashManager.Get利用者情報(s利用者)
                    With dlg進行状況
                        .pbar進行状況.Minimum = 0
                        .pbar進行状況.Value = Math.Min(.pbar進行状況.Value + 1, .pbar進行状況.Maximum)
                        .pbar進行状況.Refresh()
                        .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i翌月), False) & "分】月間スケジュールを複写しています... (" & .pbar進行状況.Value & "/" & .pbar進行状況.Maximum & ")  " & nowCash利用者.simei & " さん"
                        .lblMsg.Refresh()
                    End With
                    fc._DoEvents()
                End If
                '-----------------------------------------------


                '-----------------------------------------------
                Dim list月間DATAの1人分 As New List(Of c月間DB_データ)
                ' The loaded objects are changed in place, so each object is retargeted once, by
                ' the user it belongs to.
                For Each data月間 In list月間DATA
                    If data月間.FK_利用者 = s利用者 Then
                        With data月間
                            .更新キー = Guid.NewGuid().ToString()
                            ' A user key U and a target month N give the parent key "U_N_0".
                            .FK_XXメイン = s利用者 & "_" & i翌月 & "_" & "0"
                            ' Only year and month change: day of month and HH:mm are kept, so day
                            ' 15 at 09:30 becomes day 15 at 09:30 in i翌月.
                            .サービス開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(i翌月, fc.d日付関係.日付D_Int(.サービス開始日時))) & " " & fc.d日付関係.時間HM(.サービス開始日時, False))
                            .サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date日指定(i翌月, fc.d日付関係.日付D_Int(.サービス終了日時))) & " " & fc.d日付関係.時間HM(.サービス終了日時, False))
                        End With
                        list月間DATAの1人分.Add(data月間)
                    End If
                Next


                '月間DBに追加
                Dim nowAdoから月間 As cAdo
                ' Each pass of the inner loop appends one row, fills it as plan data and writes
                ' it.
                For Each data月間 In list月間DATAの1人分
                    For Each nowAdoから月間 In New SelectAppend("T_予定管理_居宅月間", adoObj)
                        nowAdoから月間.Append()
                        data月間.SaveData_Ado(nowAdoから月間, en.プランまたは実績.プラン)
                        nowAdoから月間.Update()
                    Next
                Next

                '実績月間DBに追加
                Dim nowAdoへの月間実績 As cAdo
                ' The same objects are saved again as actual data, so the new month's actuals
                ' start equal to its plan.
                For Each data月間 In list月間DATAの1人分
                    For Each nowAdoへの月間実績 In New SelectAppend("T_実績管理_居宅_月間", adoObj)
                        nowAdoへの月間実績.Append()
                        data月間.SaveData_Ado(nowAdoへの月間実績, en.プランまたは実績.実績)
                        nowAdoへの月間実績.Update()
                    Next
                Next

            Next
            mLock.UnLockDB(adoObj, "", DateTime.MinValue)

        Catch ex As Exception
            MsgBox("create当月スケジュール複写_当月から翌月へ()：エラー発生！ " & ex.Message)
            mLock.CancelLockDB(adoObj)
        End Try

    End Sub

    ''' <summary>
    ''' Copies one month's weekly plans and plan monthly-unit rows into i翌月 inside a DB lock.
    ''' </summary>
    Private Sub create週間スケジュール複写_当月から翌月へ(ByVal adoObj As cAdo, ByVal i翌月 As Integer, ByVal dlg進行状況 As d請求計算_進行状況)

        '進行状況
        If Not dlg進行状況 Is Nothing Then
            With dlg進行状況
                .pbar進行状況.Minimum = 0
                .pbar進行状況.Value = .pbar進行状況.Minimum
                .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i翌月), False) & "分】週間プランを当月から翌月へ複写します..."
            End With
            fc._DoEvents()
        End If

        '-----------------------------------------------

        Dim i当月 As Integer = fc.d日付関係.西暦YM_Int翌月または前月(i翌月, -1)

        'T_予定管理_居宅月間　検索キー作成
        Dim s検索キー As String = "[FK_プラン_メイン] Like 'KY%_" & i当月 & "_0%'"

        Dim sql利用者 As New cSqlString

        'T_予定管理_居宅週間DB
        Dim list週間DATA As New List(Of c週間DB_データ)
        ' The key matches plan keys starting with KY that contain "_<source month>_0", i.e. the
        ' source month's branch-0 plans.
        Dim data週間 As c週間DB_データ
        Dim nowAdo週間 As cAdo
        For Each nowAdo週間 In New SelectUpdate("T_予定管理_居宅週間", s検索キー, adoObj)
            sql利用者.Add(nowAdo週間.GetString("FK_利用者"), True, "'", ",", "") 'Keyの自動Distinct
            data週間 = New c週間DB_データ
            data週間.LoadData_Ado(nowAdo週間)
            ' Weekly rows carry no month of their own, so the source month is stamped onto each
            ' loaded object.
            data週間._対象年月 = i当月
            list週間DATA.Add(data週間)
        Next

        'T_予定管理_居宅月間DB
        Dim list月間DATA As New List(Of c月間DB_データ)
        Dim data月間 As c月間DB_データ
        Dim nowAdo月間 As cAdo
        For Each nowAdo月間 In New SelectUpdate("T_予定管理_居宅月間", s検索キー, adoObj)
            sql利用者.Add(nowAdo月間.GetString("FK_利用者"), True, "'", ",", "") 'Keyの自動Distinct
            data月間 = New c月間DB_データ
            data月間.LoadData_Ado(nowAdo月間, en.プランまたは実績.プラン)
            list月間DATA.Add(data月間)
        Next

        'T_予定管理_月単位情報検索キー作成
        Dim s検索キー_月単位 As String = "[PK_プラン_メイン] Like 'KY%_" & i当月 & "_0%'"

        'T_予定管理_月単位情報
        Dim dic月単位DATA As New Dictionary(Of String, c請求_月単位情報)
        Dim data月単位 As c請求_月単位情報
        Dim nowAdo月単位 As cAdo
        ' Monthly-unit rows are keyed by user; a second row for the same user raises an assert and
        ' is not loaded, so the first one wins.
        For Each nowAdo月単位 In New SelectUpdate("T_予定管理_月単位情報", s検索キー_月単位, adoObj)
            Dim s利用者PkKey = nowAdo月単位.GetString("FK_利用者")
            data月単位 = Nothing
            If dic月単位DATA.TryGetValue(s利用者PkKey, data月単位) Then
                fc._Assert(False, "月単位情報が2件以上存在する？ - " & s検索キー_月単位 & " 利用Key=" & s利用者PkKey)
            Else
                data月単位 = New c請求_月単位情報(s利用者PkKey, i当月)
                data月単位.LoadData_Ado(nowAdo月単位, en.プランまたは実績.プラン)
                dic月単位DATA.Add(s利用者PkKey, data月単位)
            End If
        Next

        '-----------------------------------------------
        adoObj = mLock.LockDB()

        ' Writes run inside the lock; an exception shows a message and cancels the lock.
        Try

            '----------------------
            ' 月単位情報: 翌月を作成
            For Each p1 In dic月単位DATA
                data月単位 = p1.Value
                With data月単位
                    .更新キー = Guid.NewGuid().ToString()
                    ' The new key "<user>_<i翌月>_0" becomes the parent key of the weekly rows
                    ' copied below.
                    .PK_XXメイン = .FK_利用者 & "_" & i翌月 & "_" & "0"
                    .XX_対象年月 = i翌月
                    ' Every copied month starts confirmed, with the confirm-lock flag taken from
                    ' the plan initial settings.
                    .XX_状態 = "確定"
                    .確定済フラグ = mCashManager.m初期値情報.予定_初期値_確定ロック
                End With
                Dim nowAdoから月単位 As cAdo
                For Each nowAdoから月単位 In New SelectAppend("T_予定管理_月単位情報", adoObj)
                    nowAdoから月単位.Append()
                    data月単位.SaveData_Ado(nowAdoから月単位, en.プランまたは実績.プラン)
                Next
            Next

            '----------------------
            ' 週間DB: 翌月を作成
            '進行状況
            If Not dlg進行状況 Is Nothing Then
                ' The bar counts users that have a monthly-unit row.
                dlg進行状況.pbar進行状況.Maximum = dic月単位DATA.Count
                fc._DoEvents()
            End If

            '-----------------------------------------------

            For Each p1 In dic月単位DATA
                ' Only users with a monthly-unit row are walked, so weekly rows of any other user
                ' are not copied.
                data月単位 = p1.Value

                '-----------------------------------------------
                Dim nowCash利用者 As cCashRiyosya
                If Not dlg進行状況 Is Nothing Then
                    nowCash利用者 = mCashManager.Get利用者情報(p1.Key)
                    With dlg進行状況
                        .pbar進行状況.Minimum = 0
                        .pbar進行状況.Value = Math.Min(.pbar進行状況.Value + 1, .pbar進行状況.Maximum)
                        .pbar進行状況.Refresh()
                        .lblMsg.Text = "【" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i翌月), False) & "分】週間プランを複写しています... (" & .pbar進行状況.Value & "/" & .pbar進行状況.Maximum & ")  " & nowCash利用者.simei & " さん"
                        .lblMsg.Refresh()
                    End With
                    fc._DoEvents()
                End If
                '-----------------------------------------------


                '-----------------------------------------------

                Dim list週間DATAの1人分 As New List(Of c週間DB_データ)
                For Each data週間 In list週間DATA
                    If data週間.FK_利用者 = data月単位.FK_利用者 Then
                        With data週間
                            .更新キー = Guid.NewGuid().ToString()
                            ' Points the copy at the new monthly-unit key built above for the same
                            ' user.
                            .FK_プラン_メイン = data月単位.FK_利用者 & "_" & i翌月 & "_" & "0"
                        End With
                        list週間DATAの1人分.Add(data週間)
                    End If
                Next

                '週間DBに追加
                Dim nowAdoから週間 As cAdo
                For Each data週間 In list週間DATAの1人分
                    For Each nowAdoから週間 In New SelectAppend("T_予定管理_居宅週間", adoObj)
                        nowAdoから週間.Append()
                        data週間.SaveData_Ado(nowAdoから週間)
                        nowAdoから週間.Update()
                    Next
                Next

            Next
            mLock.UnLockDB(adoObj, "", DateTime.MinValue)


        Catch ex As Exception
            MsgBox("create週間スケジュール複写_当月から翌月へ()：エラー発生！ " & ex.Message)
            mLock.CancelLockDB(adoObj)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every plan, actual and medical schedule row of one month, returning False if any
    ''' delete throws.
    ''' </summary>
    Private Function clear週間_月間_スケジュール(ByVal adoObj As cAdo, ByVal i作成年月 As Integer) As Boolean

        ' The result starts as True, and only the Catch below changes it.
        clear週間_月間_スケジュール = True     '先に結果を設定しておく

        ' The pattern matches keys starting with KY that contain "_<month>_", whatever the branch
        ' number after it.
        Dim s検索キー As String = "KY%_" & i作成年月 & "_%"

        Try
            Dim aryテーブル As String()
            ' Each pair gives a table name and the key column that the pattern is matched against.
            For Each aryテーブル In {New String() {"T_予定管理_月単位情報", "PK_プラン_メイン"},
                                     New String() {"T_実績管理_月単位情報", "PK_実績_メイン"},
                                     New String() {"T_予定管理_居宅週間", "FK_プラン_メイン"},
                                     New String() {"T_予定管理_居宅月間", "FK_プラン_メイン"},
                                     New String() {"T_実績管理_居宅_月間", "FK_実績_メイン"},
                                     New String() {"T_予定管理_単位数管理", "FK_メイン"},
                                     New String() {"T_実績管理_単位数管理", "FK_メイン"},
                                     New String() {c医療_週間DB_データ._TBL名, "FK_メイン"},
                                     New String() {c医療_請求_月単位情報._TBL名(en.プランまたは実績.プラン), "FK_メイン"},
                                     New String() {c医療_請求_月単位情報._TBL名(en.プランまたは実績.実績), "FK_メイン"},
                                     New String() {c医療_月間DB_データ._TBL名(en.プランまたは実績.プラン), "FK_メイン"},
                                     New String() {c医療_月間DB_データ._TBL名(en.プランまたは実績.実績), "FK_メイン"}
                                     }

                ' The pattern is built only from a fixed prefix and the integer month.
                Dim sSQL As String = "Delete From [" & aryテーブル(0) & "] Where [" & aryテーブル(1) & "] Like '" & s検索キー & "'"
                adoObj.ExecCmd(sSQL, False)

            Next


        Catch ex As Exception
            ' The loop stops at the first failing table; deletes already run are not undone by
            ' this method.
            clear週間_月間_スケジュール = False

        End Try

    End Function

#End Region

End Class
