' Pulls staff records from the provider API and mirrors them into [M_登録情報_職員], showing progress
' and a result message in the dialog. The load step marks every active row as deleted with the
' mSVR_NOW stamp, then hands the response to the BackgroundWorker bw. For each staff member, the
' worker picks the staff code for mCLOUD_ID, runs the validators in a fixed order and writes the
' record with MakeSql. The SQL clears the stamp on that code's row, updates it or inserts a new
' row. Rows not written again keep the stamp, and Terminate shows the outcome.
Option Strict Off
Imports FCLib
Imports System.Text
Public Class dlg職員情報_登録更新

    Private mCLOUD_CODE As String   '　クラウドコード
    ''' <summary>
    ''' bw_DoWork compares this with each cloud_staff_list entry to choose the staff code; a member
    ''' with no matching entry is reported and skipped.
    ''' </summary>
    Private mCLOUD_ID As String     '　クラウドID
    Private mUPDATE_USER As String  '　更新者名
    ''' <summary>
    ''' MakeSql puts this text in front of the log column, followed by "&lt;更新&gt;" for updates or
    ''' "&lt;新規&gt;" for new rows.
    ''' </summary>
    Private mLOG_INFO As String     '　更新ログ情報（この情報を元に画面を更新するか判定します）
    ''' <summary>
    ''' Set only by the cancel button while the worker is idle, so the load step can stop after its
    ''' awaited API call instead of going on to the database.
    ''' </summary>
    Private mCancelRequested As Boolean

    ' The older import flow: dlg住所録_Shown (the .13 part) runs the import now, so this one is not wired to Load
    ' (both would start bw). mSVR_NOW is the stamp it writes.
    Private mSVR_NOW As String
    ''' <summary>
    ''' Runs the whole import: fetch the staff list, check the status code, soft-delete the active
    ''' rows under a lock, then start bw with the response. Every failure before bw starts ends in
    ''' Terminate or an on-screen message with the close button.
    ''' </summary>
    Private Async Sub dlg職員情報_登録更新_Load(sender As Object, e As EventArgs)

        'エラー時に内容を出力するため、例外エラーは自前で処理を行います。
        Dim r As FcTmgProvider.RenkeiModels.GetStaffInfo_Response
        ' The body runs once: success leaves by Exit Do, and an exception leaves the Sub from the
        ' Catch, so r is always assigned after the loop.
        Do
            Try
                r = Await GetStaffInfoResponse()
            Catch ex As Exception
                '例外が発生した時の処理
                Dim cst As New cDateTime
                Dim msg As String = ""
                ' The message is a bullet, the current year-month and time as formatted by
                ' cDateTime, a fixed failure text and the exception message on a second line.
                msg = "・" + cst.JpDateStr(cst.NowDate.ToString("yyyyMM")) _
                + cst.NowTime.ToString("HH:mm") _
                + "　FirstCareへの職員情報の反映に失敗しました。" _
                + vbCrLf _
                + "　　（エラーメッセージ：" + ex.Message + "）"

                txtMsg.Text = msg

                ' Repaints the textbox at once so the error shows before anything else runs on the
                ' UI thread.
                txtMsg.Update()

                btnClose.Visible = True
                btnCancel.Visible = False
                Exit Sub
            End Try

            'API呼び出し成功時
            Exit Do
        Loop

        ' Cancel may be pressed while the API call is awaited; Terminate has already run, so
        ' nothing further must touch the database.
        If mCancelRequested Then Exit Sub

        'APIの結果ステータスコードが0以外の場合
        If r.status_code <> "0" Then
            ' A non-"0" status code is treated as an API error, and the code and message are shown
            ' in red with the close button.
            Terminate("【ステータスコード：" + r.status_code + "】" + r.status_message, True)
            Exit Sub
        End If

        '[M_登録情報_職員] データクリア処理実行
        Dim LockObj As cAdo = mLock.LockDB(FCLib.en.LOCK_TYPE.INSERT_LOCK)
        ' Stamps every active row with mSVR_NOW. MakeSql later clears this stamp only for staff
        ' codes it writes, so anyone missing from the response, or failing validation, stays
        ' marked deleted.
        Dim sSql As String = "UPDATE [M_登録情報_職員] SET [レコード削除情報] = '" & mSVR_NOW & "' WHERE [レコード削除情報] IS NULL"

        Try
            LockObj.ExecCmd(sSql)
        Catch ex As Exception
            ' On failure the lock is released through CancelLockDB rather than UnLockDB, and the
            ' SQL text itself is shown as the error.
            mLock.CancelLockDB(LockObj)
            MessageBox.Show("DB更新に失敗しました。" & vbCrLf & vbCrLf & "データをクリアできませんでした。(" & ex.Message & ")")
            Terminate(sSql, True)
            Return
        End Try

        ' The lock is released before bw starts, because bw_DoWork takes its own INSERT_LOCK.
        mLock.UnLockDB(LockObj, "", DateTime.MinValue)

        '[M_登録情報_職員] データ更新用の非同期処理スレッド起動
        prg.Maximum = r.staff_list.Count
        ' Maximum is the total number of staff members. Progress is reported only for written
        ' records, so skipped members leave the bar short of the total.
        bw.RunWorkerAsync(r)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' While bw runs, cancellation is only requested; the worker notices it before its next
        ' record, and RunWorkerCompleted shows the cancel message.
        If bw.IsBusy Then
            bw.CancelAsync()
        Else
            ' With no worker running, the flag tells the pending load step to stop, and Terminate
            ' closes the dialog after its pause.
            mCancelRequested = True
            Terminate("キャンセルされました。", False)
        End If
    End Sub

    '非同期処理スレッド

    Private Sub bw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) _
    Handles bw.DoWork

        ' Runs on the worker thread and touches no controls; it reports through ReportProgress and
        ' e.Result. Validation problems are collected and the loop goes on, but a database
        ' exception stops the whole run at once.
        Dim w As System.ComponentModel.BackgroundWorker
        w = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim r As FcTmgProvider.RenkeiModels.GetStaffInfo_Response = CType(e.Argument, FcTmgProvider.RenkeiModels.GetStaffInfo_Response)

        ' One lock covers the whole loop and must be released on every exit: CancelLockDB for
        ' cancel or failure, UnLockDB after the last record.
        Dim LockObj As cAdo = mLock.LockDB(FCLib.en.LOCK_TYPE.INSERT_LOCK)
        Dim llErrorMes As New LinkedList(Of String)

        For Each s As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel In r.staff_list

            ' Checked once per staff member, so a cancel takes effect between records, never in
            ' the middle of a write.
            If w.CancellationPending Then
                mLock.CancelLockDB(LockObj)
                e.Cancel = True
                Exit Sub
            End If

            '職員コード取得
            Dim staffId As String = String.Empty
            ' The first entry whose cloud_id equals mCLOUD_ID wins; later entries for the same
            ' cloud are ignored.
            For Each cloudStaff As FcTmgProvider.RenkeiModels.CloudStaffModel In s.cloud_staff_list
                If cloudStaff.cloud_id = mCLOUD_ID Then
                    staffId = cloudStaff.staff_id
                    Exit For
                End If
            Next

            ' Null and empty both count as not found.
            If String.IsNullOrEmpty(staffId) Then
                llErrorMes.AddLast("・職員コード：クラウドID（" + mCLOUD_ID + "）に対応する職員コードが見つかりませんでした。（tm_staff_id：" + s.tm_staff_id + "）")
                Continue For
            End If

            '必須エラーチェック
            Dim requireError As Boolean = SetRequireError(staffId, s, llErrorMes)

            ' Checks run in the order required, date, sex, zip, length, and the first failing
            ' group skips the record. A member with a bad date and an over-long name is reported
            ' only for the date.
            If requireError Then
                Continue For
            End If

            '日付型エラーチェック
            Dim dateError As Boolean = SetDateTypeError(staffId, s, llErrorMes)

            If dateError Then
                Continue For
            End If

            '性別エラーチェック
            Dim sexError As Boolean = SetSexError(staffId, s, llErrorMes)

            If sexError Then
                Continue For
            End If

            '郵便番号エラーチェック
            Dim zipError As Boolean = SetZipError(staffId, s, llErrorMes)

            If zipError Then
                Continue For
            End If

            '文字列長エラーチェック
            Dim lenError As Boolean = SetOverLengthError(staffId, s, llErrorMes)

            If lenError Then
                Continue For
            End If

            Dim updateSql As String

            ' A record reaches this point only after passing every check, so values such as
            ' update_datetime are non-empty and convertible here.
            Try
                'SQL生成
                updateSql = MakeSql(staffId, s, s.update_datetime)

                'SQL実行
                LockObj.ExecCmd(updateSql, False, False, True, Nothing)
            Catch ex As Exception
                ' Records already executed stay written. The run stops here, and this message
                ' replaces any collected validation messages, which are lost.
                mLock.CancelLockDB(LockObj)
                e.Result = "DB更新に失敗しました。（" + ex.Message + "）"
                Exit Sub
            End Try

            '画面進捗表示用
            w.ReportProgress(1)
        Next

        '結果を返す
        mLock.UnLockDB(LockObj, "", DateTime.MinValue)

        ' With no collected messages, e.Result stays Nothing, and RunWorkerCompleted reads that as
        ' success.
        If llErrorMes.Count > 0 Then
            e.Result = String.Join(vbCrLf, llErrorMes)
        End If

    End Sub

    '進行状況が変わった時の処理
    Private Sub bw_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
    Handles bw.ProgressChanged
        ' ReportProgress(1) arrives as ProgressPercentage 1, so each written record adds one.
        prg.Value += e.ProgressPercentage
        ' Value may not exceed Maximum, so at the top the maximum is raised first to give room for
        ' the one-up, one-down step, then lowered back.
        If prg.Value = prg.Maximum Then
            prg.Maximum += 1
            prg.Value += 1
            prg.Value -= 1
            prg.Maximum -= 1
        Else
            prg.Value += 1
            prg.Value -= 1
        End If
        ' The label shows written records against the total, for example "8 / 10 件 完了" when two of
        ' ten members were skipped.
        lblProgress.Text = prg.Value & " / " & prg.Maximum & " 件 完了"
        lblProgress.Update()
    End Sub

    '非同期処理が完了した時の処理
    Private Sub bw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
    Handles bw.RunWorkerCompleted
        ' Order matters: cancellation first, then an exception thrown by the worker, then a
        ' message in e.Result. Only a run with none of these counts as success and auto-closes.
        Dim isError As Boolean = False
        Dim msg As String = String.Empty

        '中止ボタンが押された時
        If e.Cancelled Then
            msg = "キャンセルされました。"

            '例外（エラー）が発生した時
        ElseIf e.Error IsNot Nothing Then
            msg = "【例外エラー】" + e.Error.Message
            isError = True

            '処理結果が存在する場合
        ElseIf e.Result IsNot Nothing Then
            ' Both the database failure text and the joined validation messages arrive here, so
            ' either keeps the dialog open in red.
            msg = e.Result.ToString
            isError = True

            '処理が成功したとき
        Else
            msg = "処理が完了しました。"

        End If

        '処理終了
        Terminate(msg, isError)

    End Sub

    ''' <summary>
    ''' 性別の入力法則に外れる値が入った際のエラーメッセージを設定します。
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="llErrorMes">エラー文字列格納用</param>
    ''' <returns>エラーがある場合はTrue、ない場合はFalseを返します。</returns>
    ''' <remarks></remarks>
    Private Function SetSexError(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, ByRef llErrorMes As LinkedList(Of String)) As Boolean

        ' Only a non-empty value outside the two accepted strings is an error; a missing value
        ' passes and is written as NULL.
        Dim sex As String = staff.seibetsu

        If String.IsNullOrEmpty(sex) Then
            Return False
        End If

        '性別が制限値だった場合
        If sex = "男性" OrElse sex = "女性" Then
            Return False

        Else
            llErrorMes.AddLast("・性別：不正な値が入力されています。（氏名：" + staff.shimei.sei + " " + staff.shimei.mei + "、staffId：" + staffId + "、入力値：" + sex + "）" + vbCrLf _
                + "トータルマネージメント管理者に連絡し、エラーのある職員情報の修正を依頼してください。")

            Return True
        End If

    End Function

    ''' <summary>
    ''' 郵便番号が入力法則に反していた場合にエラーメッセージを設定する
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="llErrorMes">エラー文字列格納用</param>
    ''' <returns>エラーがある場合はTrue、ない場合はFalseを返します。</returns>
    ''' <remarks></remarks>
    Private Function SetZipError(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, ByRef llErrorMes As LinkedList(Of String)) As Boolean

        ' The value must be exactly three digits, a hyphen and four digits: "123-4567" passes,
        ' while "1234567" or full-width digits fail. Empty passes.
        Dim zip As String = staff.renrakusaki.zip
        If String.IsNullOrEmpty(zip) Then
            Return False
        End If

        '入力形式が「3桁 + "-" + 4桁」だった場合
        If System.Text.RegularExpressions.Regex.IsMatch(zip, "^[0-9]{3}-[0-9]{4}$") Then
            Return False

        Else
            llErrorMes.AddLast("・郵便番号：3桁 + ""-"" + 4桁で入力してください。（氏名：" + staff.shimei.sei + " " + staff.shimei.mei + "、staffId：" + staffId + "、入力値：" + zip + "）")
            Return True
        End If

    End Function

    ''' <summary>
    ''' 必須エラーのエラーメッセージを設定します。
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="llErrorMes">エラー文字列格納用</param>
    ''' <returns>エラーがある場合はTrue、ない場合はFalseを返します。</returns>
    ''' <remarks></remarks>
    Private Function SetRequireError(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, ByRef llErrorMes As LinkedList(Of String)) As Boolean


        ' Each group check records the list size first and reports an error only when its
        ' sub-checks added messages, so earlier messages never count.
        Dim currentCount As Integer = llErrorMes.Count

        '必須項目でエラーがある場合はエラーメッセージを設定
        SetRequireError_Sub(staffId, staff, staff.update_datetime, "更新日時", llErrorMes)

        Return currentCount < llErrorMes.Count

    End Function

    ''' <summary>
    ''' 必須エラーチェック
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="kmkName">項目名</param>
    ''' <param name="inputValue">入力値</param>
    ''' <param name="llErrorMes">エラー内容を設定する文字列リスト</param>
    Private Sub SetRequireError_Sub(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, inputValue As String, kmkName As String, ByRef llErrorMes As LinkedList(Of String))
        ' Whitespace-only counts as missing here, unlike the other checks, which skip only null or
        ' empty values.
        If String.IsNullOrWhiteSpace(inputValue) Then
            llErrorMes.AddLast("・" + kmkName + "：必須入力です。（氏名：" + staff.shimei.sei + " " + staff.shimei.mei + "、staffId：" + staffId + "）")
        End If
    End Sub

    ''' <summary>
    ''' DB型の日付型に対応した値であるかをチェックします。
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="llErrorMes">エラー文字列格納用</param>
    ''' <returns>エラーがある場合はTrue、ない場合はFalseを返します。</returns>
    Private Function SetDateTypeError(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, ByRef llErrorMes As LinkedList(Of String)) As Boolean

        ' All three dates are checked even after one fails, so one record can add up to three
        ' messages.
        Dim currentCount As Integer = llErrorMes.Count

        '日付フィールドに入る文字列を1つずつチェック
        SetDateTypeError_Sub(staffId, staff, staff.seinen_gappi, "生年月日", llErrorMes)
        SetDateTypeError_Sub(staffId, staff, staff.saiyonen_gappi, "採用年月日", llErrorMes)
        SetDateTypeError_Sub(staffId, staff, staff.update_datetime, "更新日時", llErrorMes)

        Return currentCount < llErrorMes.Count

    End Function

    ''' <summary>
    ''' 日付型エラーチェック
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="kmkName">項目名</param>
    ''' <param name="inputValue">入力値</param>
    ''' <param name="llErrorMes">エラー内容を設定する文字列リスト</param>
    Private Sub SetDateTypeError_Sub(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, inputValue As String, kmkName As String, ByRef llErrorMes As LinkedList(Of String))

        ' An empty date passes, and MakeParmValue later writes it as NULL.
        If String.IsNullOrEmpty(inputValue) Then
            Return
        End If

        '日付型に変換できない場合はエラー
        If DateJpModule.IsDate(inputValue) Then
            Return
        Else
            llErrorMes.AddLast("・" + kmkName + "：日付型に変換できませんでした。（氏名：" + staff.shimei.sei + " " + staff.shimei.mei + "、staffId：" + staffId + "、入力値：" + inputValue + "）")
            Return
        End If

    End Sub

    ''' <summary>
    ''' DBサイズを超えた際に文字列切り捨てエラーが出るため、ここでチェックします。
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="llErrorMes">エラー文字列格納用</param>
    ''' <returns>エラーがある場合はTrue、ない場合はFalseを返します。</returns>
    ''' <remarks></remarks>
    Private Function SetOverLengthError(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, ByRef llErrorMes As LinkedList(Of String)) As Boolean

        ' Limits are Shift_JIS byte counts, not character counts: 26 full-width characters are 52
        ' bytes and fail a limit of 50.
        Dim currentCount As Integer = llErrorMes.Count

        SetOverLengthError_Sub(staffId, staff, staff.shimei.sei, 50, "姓", llErrorMes)
        ' Kana are narrowed before counting because MakeSql writes the narrowed form; half-width
        ' katakana take one byte each in Shift_JIS.
        SetOverLengthError_Sub(staffId, staff, StrConv(staff.shimei.sei_kana, vbNarrow), 50, "姓カナ", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, staff.shimei.mei, 50, "名", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, StrConv(staff.shimei.mei_kana, vbNarrow), 50, "名カナ", llErrorMes)

        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.jusho_1, 50, "住所１", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.jusho_2, 50, "住所２", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.jusho_sonota_1, 50, "住所その他１", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.jusho_sonota_2, 50, "住所その他２", llErrorMes)

        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.tel, 20, "電話番号", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.mobile, 20, "携帯電話番号", llErrorMes)
        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.fax, 20, "FAX番号", llErrorMes)

        SetOverLengthError_Sub(staffId, staff, staff.renrakusaki.email, 255, "Eメールアドレス", llErrorMes)

        Return currentCount < llErrorMes.Count

    End Function

    ''' <summary>
    ''' DBサイズを超えた際に文字列切り捨てエラーが出るため、ここでチェックします。
    ''' </summary>
    ''' <param name="staffId">職員コード</param>
    ''' <param name="staff">APIで取得した職員情報</param>
    ''' <param name="inputValue">入力値</param>
    ''' <param name="lenDB">DBで定義している文字数</param>
    ''' <param name="kmkName">項目名</param>
    ''' <param name="llErrorMes">エラー文字列格納用</param>
    ''' <remarks></remarks>
    Private Sub SetOverLengthError_Sub(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, inputValue As String, lenDB As Integer, kmkName As String, ByRef llErrorMes As LinkedList(Of String))

        If String.IsNullOrEmpty(inputValue) Then
            Return
        End If

        ' Empty values return early, so a missing field never fails the length check.
        Dim getLen As Integer = Encoding.GetEncoding("Shift_JIS").GetByteCount(inputValue)

        '文字数がDBの定義を超えていない場合
        If getLen <= lenDB Then
            Return

        Else
            llErrorMes.AddLast("・" + kmkName + "：文字列が長すぎるため更新できませんでした。（氏名：" + staff.shimei.sei + " " + staff.shimei.mei + "、staffId：" + staffId + "、DBの長さ：" + CStr(lenDB) + "、入力値の長さ：" + CStr(getLen) + "）")

        End If

    End Sub

    Private Function MakeSql(staffId As String, staff As FcTmgProvider.RenkeiModels.GetStaffInfoResultModel, update_datetime As String) As String

        ' Slashes become hyphens so the value matches the text already stored in the update column
        ' and compared by the MERGE.
        If Not String.IsNullOrEmpty(update_datetime) Then
            update_datetime = update_datetime.Replace("/", "-")
        End If

        Dim sqlstr As New StringBuilder
        sqlstr.Append(" BEGIN")
        ' Restores the row this run's load step stamped for this staff code. Rows deleted in
        ' earlier runs carry another stamp and stay deleted.
        sqlstr.Append("     UPDATE [M_登録情報_職員] SET [レコード削除情報] = NULL WHERE [職員コード] = " + MakeParmValue(staffId) + " AND [レコード削除情報] = '" & mSVR_NOW & "';")

        '[M_登録情報_職員] スタッフコード存在チェック
        sqlstr.Append("     MERGE INTO")
        ' The first MERGE updates only an active row whose stored update info differs, so a record
        ' with an unchanged timestamp is left alone.
        sqlstr.Append("         [M_登録情報_職員] a")
        sqlstr.Append("     USING ")
        sqlstr.Append("         (SELECT " + MakeParmValue(staffId) + " [職員コード], " + MakeParmValue(update_datetime) + " [レコード更新情報]) b")
        sqlstr.Append("     ON")
        sqlstr.Append("         (")
        sqlstr.Append("                a.[職員コード] = b.[職員コード]")
        sqlstr.Append("           AND  a.[レコード削除情報] is null")
        sqlstr.Append("           AND  a.[レコード更新情報] != b.[レコード更新情報]")
        sqlstr.Append("         )")

        '[M_登録情報_職員] スタッフコードが存在する場合は更新
        sqlstr.Append("     WHEN MATCHED THEN ")
        sqlstr.Append("         UPDATE SET")
        sqlstr.Append("             [職員名称_姓] = " + MakeParmValue(staff.shimei.sei) + ",")
        sqlstr.Append("             [職員名称_姓F] = " + MakeParmValue(staff.shimei.sei_kana, False, True) + ",")
        sqlstr.Append("             [職員名称_名] = " + MakeParmValue(staff.shimei.mei) + ",")
        sqlstr.Append("             [職員名称_名F] = " + MakeParmValue(staff.shimei.mei_kana, False, True) + ",")
        sqlstr.Append("             [生年月日] = " + MakeParmValue(staff.seinen_gappi, True) + ",")
        sqlstr.Append("             [性別] = " + MakeParmValue(staff.seibetsu) + ",")
        sqlstr.Append("             [採用年月日] = " + MakeParmValue(staff.saiyonen_gappi, True) + ",")
        sqlstr.Append("             [郵便番号] = " + MakeParmValue(staff.renrakusaki.zip) + ",")
        sqlstr.Append("             [都道府県] = " + MakeParmValue(staff.renrakusaki.jusho_1) + ",")
        sqlstr.Append("             [市区町村] = " + MakeParmValue(staff.renrakusaki.jusho_2) + ",")
        sqlstr.Append("             [住所] = " + MakeParmValue(staff.renrakusaki.jusho_sonota_1) + ",")
        sqlstr.Append("             [住所その他2] = " + MakeParmValue(staff.renrakusaki.jusho_sonota_2) + ",")
        sqlstr.Append("             [自宅電話番号] = " + MakeParmValue(staff.renrakusaki.tel) + ",")
        sqlstr.Append("             [携帯電話番号] = " + MakeParmValue(staff.renrakusaki.mobile) + ",")
        sqlstr.Append("             [ＦＡＸ番号] = " + MakeParmValue(staff.renrakusaki.fax) + ",")
        sqlstr.Append("             [eメール] = " + MakeParmValue(staff.renrakusaki.email) + ",")
        sqlstr.Append("             [更新ユーザー情報] = " + MakeParmValue(mUPDATE_USER) + ",")
        sqlstr.Append("             [レコード更新情報] = " + MakeParmValue(update_datetime) + ",")
        ' The new log text is put in front of the old one, and the result is cut to 1000
        ' characters, so the oldest entries drop off the end.
        sqlstr.Append("             [ログ更新情報] = CONVERT(VARCHAR(1000), " + MakeParmValue(mLOG_INFO + "<更新>  ") + "+ [ログ更新情報]);")

        'スタッフコードが存在しない場合は登録
        sqlstr.Append("     MERGE INTO")
        ' The second MERGE matches on staff code alone, whether deleted or not, so it inserts only
        ' when the code has never been stored.
        sqlstr.Append("         [M_登録情報_職員] c")
        sqlstr.Append("     USING ")
        sqlstr.Append("         (SELECT " + MakeParmValue(staffId) + " [職員コード]) d")
        sqlstr.Append("     ON")
        sqlstr.Append("         (c.[職員コード] = d.[職員コード])")

        sqlstr.Append("     WHEN NOT MATCHED THEN ")
        sqlstr.Append("         INSERT")
        sqlstr.Append("            (")
        sqlstr.Append("             [職員コード],")
        sqlstr.Append("             [職員名称_姓],")
        sqlstr.Append("             [職員名称_姓F],")
        sqlstr.Append("             [職員名称_名],")
        sqlstr.Append("             [職員名称_名F],")
        sqlstr.Append("             [生年月日],")
        sqlstr.Append("             [性別],")
        sqlstr.Append("             [採用年月日],")
        sqlstr.Append("             [郵便番号],")
        sqlstr.Append("             [都道府県],")
        sqlstr.Append("             [市区町村],")
        sqlstr.Append("             [住所],")
        sqlstr.Append("             [住所その他2],")
        sqlstr.Append("             [自宅電話番号],")
        sqlstr.Append("             [携帯電話番号],")
        sqlstr.Append("             [ＦＡＸ番号],")
        sqlstr.Append("             [eメール],")
        sqlstr.Append("             [有効フラグ],")
        sqlstr.Append("             [更新ユーザー情報],")
        sqlstr.Append("             [レコード作成情報],")
        sqlstr.Append("             [レコード更新情報],")
        sqlstr.Append("             [ログ更新情報]")
        sqlstr.Append("            )")
        sqlstr.Append("         VALUES")
        sqlstr.Append("            (")
        sqlstr.Append("         " + MakeParmValue(staffId, False) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.shimei.sei, False) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.shimei.sei_kana, False, True) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.shimei.mei, False) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.shimei.mei_kana, False, True) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.seinen_gappi, True, False) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.seibetsu) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.saiyonen_gappi, True, False) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.zip) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.jusho_1) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.jusho_2) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.jusho_sonota_1) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.jusho_sonota_2) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.tel) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.mobile) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.fax) + ",")
        sqlstr.Append("         " + MakeParmValue(staff.renrakusaki.email) + ",")
        ' New rows start with the valid flag set to '1', and the creation and update info are both
        ' set to the API timestamp.
        sqlstr.Append("         " + MakeParmValue("1") + ",")
        sqlstr.Append("         " + MakeParmValue(mUPDATE_USER) + ",")
        sqlstr.Append("         " + MakeParmValue(update_datetime) + ",")
        sqlstr.Append("         " + MakeParmValue(update_datetime) + ",")
        sqlstr.Append("         " + MakeParmValue(mLOG_INFO + "<新規>"))
        sqlstr.Append("            );")
        sqlstr.Append(" END")

        Return sqlstr.ToString

    End Function
    Private Function MakeParmValue(beforeValue As String, Optional isDate As Boolean = False, Optional isHankaku As Boolean = False) As String

        ' Null or empty becomes the bare SQL NULL, unquoted, for every kind of value.
        If String.IsNullOrEmpty(beforeValue) Then
            Return "NULL"
        End If

        Dim afterValue As String = beforeValue

        '日付型の場合は日付型変換する。
        If isDate Then
            ' Dates go in as CONVERT style 121 after slashes become hyphens, so a value like
            ' yyyy/MM/dd is read as yyyy-MM-dd. The narrowing option is never applied to dates.
            afterValue = "CONVERT(DateTime, '" + (afterValue).Replace("/", "-").Replace("'", "''") + "', 121)"
            Return afterValue
        End If

        If isHankaku Then
            ' Converts full-width characters to half-width before quoting.
            afterValue = StrConv(afterValue, VbStrConv.Narrow)
        End If

        ' Single quotes are doubled and the value is wrapped in quotes: O'Neil becomes 'O''Neil'.
        afterValue = afterValue.Replace("'", "''")
        afterValue = "'" + afterValue + "'"

        Return afterValue

    End Function

    Private Function GetCloudId(cloudCode As String) As String

        ' Codes shorter than five characters give an empty string; longer ones keep the first
        ' five, so ABCDE123 gives ABCDE.
        If cloudCode.Length < 5 Then
            Return String.Empty
        End If

        Return cloudCode.Substring(0, 5)

    End Function

    ''' <summary>
    ''' エラー・警告・正常終了時の処理
    ''' </summary>
    ''' <param name="msg">表示するメッセージ</param>
    ''' <param name="isError">エラーかどうか</param>
    ''' <remarks></remarks>
    Private Sub Terminate(msg As String, isError As Boolean)

        ' Hidden on every ending so a finished run cannot be cancelled again.
        btnCancel.Visible = False

        txtMsg.Text = msg

        txtMsg.Update()

        '閉じるボタンを表示する。
        If isError Then
            btnClose.Visible = True
            txtMsg.ForeColor = Color.Red
        Else
            ' Errors keep the dialog open with the close button. Otherwise the UI thread sleeps
            ' 1867 ms and closes, and the message painted by the Update call above stays visible
            ' during the pause.
            Threading.Thread.Sleep(1867)
            Me.Close()
        End If

    End Sub

End Class
