' Recalculates a care user's billing data month by month after the dates on an insurance
' certificate or a cost adjustment change, and writes the results back to the plan and actual
' unit-count tables. calc請求再計算_被保証関連 widens the changed and previous date ranges into one span.
' 変更後の請求再計算処理 walks that span one month at a time behind a progress dialog. For each month it
' calls s_Calc請求計算, which loads the user's data, runs the per-service proration checks and
' rebuilds and saves the unit-count rows. Cancellation moves through the dialog's Is強制終了 flag,
' which both the month loop and the per-user loop read.
Imports FCLib

Public Class c請求_ReCalculator
    ''' <summary>
    ''' Selects which sides s_Calc請求計算 rebuilds. プランのみ covers plan only and 実績のみ covers actual only.
    ''' 予定と実績 and 単位数管理データを新規作成 cover both. The two multi-side modes differ only in how rows are
    ''' saved: update-and-delete versus append.
    ''' </summary>
    Public Enum 月展開モード_予定または両方
        予定と実績 = -1
        プランのみ = 0
        単位数管理データを新規作成 = 1
        実績のみ = 2
    End Enum

    ''' <summary>
    ''' Is True only in development mode while IsDebug_被保険者証更新後_再計算あり is False. Outside development
    ''' mode it is always False.
    ''' </summary>
    Public Shared ReadOnly Property is請求計算実行inDebug As Boolean
        Get
            If PropIni.Is開発モード = False OrElse PropIni_.IsDebug_被保険者証更新後_再計算あり = True Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' 被保険者証保存する際に２行が更新された場合、再計算も行う必要あり
    ''' </summary>
    ''' <param name="riyosyaKey"></param>
    ''' <param name="startDate"></param>
    ''' <param name="endDate"></param>
    ''' <param name="defaultStartDate"></param>
    ''' <param name="defaultEndDate"></param>
    ''' <remarks></remarks>
    Public Shared Sub calc請求再計算_被保証関連(ByVal riyosyaKey As String, ByVal startDate As DateTime, ByVal endDate As DateTime, ByVal defaultStartDate As DateTime, ByVal defaultEndDate As DateTime)
        ' Collects up to four dates and passes on only their earliest and latest. One
        ' recalculation therefore covers both the new and the previous range. The previous range
        ' counts only when both of its ends are set. End dates go through searchEndDate first.
        Dim targetDates As New List(Of DateTime)
        targetDates.Add(startDate)
        targetDates.Add(searchEndDate(endDate))
        If Not mAdo.isNullDate(defaultStartDate) AndAlso Not mAdo.isNullDate(defaultEndDate) Then
            targetDates.Add(defaultStartDate)
            targetDates.Add(searchEndDate(defaultEndDate))
        End If

        変更後の請求再計算処理(riyosyaKey, targetDates.Min(), targetDates.Max())
    End Sub

    ''' <summary>
    ''' 日付がない時に適切な値に置き換える
    ''' </summary>
    ''' <param name="targetDate"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function searchEndDate(ByVal targetDate As DateTime) As DateTime
        ' A null end date or the far date 2099-12-31 is replaced by a fixed date. Without this,
        ' the month loop in 変更後の請求再計算処理 would run up to that far date.
        If mAdo.isNullDate(targetDate) OrElse targetDate = New DateTime(2099, 12, 31) Then
            Return New DateTime(2023, 4, 30)
        Else
            Return targetDate
        End If
    End Function

    ''' <summary>
    ''' 被保険者証、利用者調整費の　開始、終了年月日変更後の請求再計算
    ''' </summary>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i開始年月日"></param>
    ''' <param name="i終了年月日"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function 変更後の請求再計算処理(ByVal iFK_利用者 As String, i開始年月日 As DateTime, i終了年月日 As DateTime) As Boolean
        ' The recalculation runs only when IsDebug請求_再計算あり is True. Otherwise the function returns
        ' True without touching any data. When the flag is on, the user is told first, and holding
        ' Shift while closing that message skips the work but still reports True.
        If PropIni.IsDebug請求_再計算あり = True Then
            Dim is_riyosya As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
            MsgBox(is_riyosya.simei + " さんの単位数・利用者負担額などの再計算を行います。")
            If My.Computer.Keyboard.ShiftKeyDown Then
                Return True
            End If
        Else
            Return True
        End If

        Dim dlg As d請求計算_進行状況 = Nothing
        Dim isOK As Boolean = False
        Try
            Using (New cWaitカーソル(Run.メインフレームForm, True))

                ' Clears any cancel request left from an earlier run, so the new run does not stop
                ' on its first check.
                d請求計算_進行状況.Is強制終了 = False

                dlg = New d請求計算_進行状況
                dlg.Show()

                ' Both bounds are moved to the first of their month, and a null bound is replaced
                ' by a fixed date. For example, 2023-01-15 becomes 2023-01-01.
                If mAdo.isNullDate(i開始年月日) Then
                    i開始年月日 = New DateTime(2018, 4, 1)
                Else
                    i開始年月日 = fc.d日付関係.月初(i開始年月日)
                End If
                If mAdo.isNullDate(i終了年月日) Then
                    i終了年月日 = fc.d日付関係.月初(New DateTime(2023, 4, 30))
                Else
                    i終了年月日 = fc.d日付関係.月初(i終了年月日)
                End If
                Dim i対象年月 As DateTime = i開始年月日

                With dlg.pbar進行状況
                    .Value = 0
                    ' The maximum is the inclusive month count. From 2023-01-01 to 2023-03-01,
                    ' DateDiff gives 2, so Maximum is 3.
                    .Maximum = DateDiff(DateInterval.Month, i開始年月日, i終了年月日) + 1
                    .Refresh()
                End With

                ' The loop runs from 0 to Maximum, but the pass where Value reaches Maximum exits
                ' before calculating. With Maximum 3, passes 0, 1 and 2 compute January, February
                ' and March, and pass 3 stops.
                For i_SubCount As Integer = 0 To dlg.pbar進行状況.Maximum

                    dlg.pbar進行状況.Value = i_SubCount

                    Call fc._DoEvents()
                    If dlg.pbar進行状況.Value = dlg.pbar進行状況.Maximum Then Exit For

                    ' Each month is recalculated for this single user in 予定と実績 mode. i_SubCount +
                    ' 1 is passed as the step number shown in the dialog.
                    s_Calc請求計算({iFK_利用者}, i対象年月, i_SubCount + 1, dlg, 月展開モード_予定または両方.予定と実績, Nothing, Nothing)

                    i対象年月 = fc.d日付関係.翌月または前月(i対象年月, 1)

                    ' A cancel request is confirmed with the user. Answering No clears the flag
                    ' and continues with the next month.
                    If dlg.Is強制終了 Then
                        If MsgBox("請求計算をキャンセルしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            Exit For
                        Else
                            dlg.Is強制終了 = False
                        End If
                    End If
                Next
                If dlg.Is強制終了 Then
                    MsgBox("請求計算をキャンセルしました")
                    d請求計算_進行状況.Is強制終了 = False
                Else
                    MsgBox("請求再計算が終了しました")
                End If
                ' Reaching this point counts as success even after a cancel. Only an exception
                ' leaves isOK False; it is shown to the user and not rethrown.
                isOK = True
            End Using
        Catch ex As Exception
            MsgBox("請求再計算でエラーが発生しました。 - " & ex.Message & vbCr & ex.StackTrace)
        Finally
            dlg.Close()
        End Try
        Return isOK
    End Function

    ''' <summary>
    ''' iFK_利用者List holds the user keys to process for one month, and i対象年月_1日 is expected to be the
    ''' first day of that month. Progress is shown on dlg if it is given, or else on the maintenance
    ''' label and bar if both are given. A negative msgCount makes the step number the running count
    ''' of users.
    ''' </summary>
    Public Shared Sub s_Calc請求計算(ByVal iFK_利用者List() As String,
                              ByVal i対象年月_1日 As DateTime,
                              ByVal msgCount As Integer,
                              ByVal dlg As d請求計算_進行状況,
                              Optional ByVal i月展開モード_予定または両方 As 月展開モード_予定または両方 = 月展開モード_予定または両方.予定と実績,
                              Optional ByVal iメンテナンスからのlblMsg As Label = Nothing,
                              Optional ByVal iメンテナンスからのpbar進行状況 As ProgressBar = Nothing
        )
        Dim msgPrefix As String = fc.d日付関係.和暦YM(i対象年月_1日, False) & "分"
        If Not dlg Is Nothing Then
            dlg.lblMsg.Text = ""
            Call dlg.lblMsg.Refresh()
        End If

        Dim calcCount As Integer = 0
        ' Each user gets a fresh c請求_利用者情報. Nothing is carried from one user to the next except
        ' the counter.
        For Each iFK_利用者 As String In iFK_利用者List

            calcCount += 1

            Dim c As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
            With c
                Dim is_riyosya As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
                Dim is_hokensya As cCashHokensyo = is_riyosya.GetHokensyoInf(i対象年月_1日, False, "")


                ' The cancel flag is checked once per user, before that user's data is loaded. A
                ' cancelled run stops the remaining users but keeps the users already written.
                If Not dlg Is Nothing Then
                    If dlg.Is強制終了 Then
                        Exit For
                    End If
                    Dim stepCount As Integer = msgCount
                    If stepCount < 0 Then stepCount = calcCount
                    With dlg
                        .lblMsg.Text = msgPrefix & " (" & fc.s文字関係.To文字列_半角文字数桁固定(stepCount, 3, False) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(dlg.pbar進行状況.Maximum, 3, False) & ")  " & is_riyosya.simei & " さんを計算中です..."
                        Call .lblMsg.Refresh()
                        ' The value is clamped to Maximum because a WinForms ProgressBar throws
                        ' when Value exceeds Maximum.
                        .pbar進行状況.Value = Math.Min(stepCount, .pbar進行状況.Maximum)
                        Call .pbar進行状況.Refresh()
                        Call fc._DoEvents()
                    End With
                ElseIf Not iメンテナンスからのlblMsg Is Nothing AndAlso Not iメンテナンスからのpbar進行状況 Is Nothing Then
                    Dim stepCount As Integer = msgCount
                    If stepCount < 0 Then stepCount = calcCount

                    iメンテナンスからのlblMsg.Text = msgPrefix & " (" & fc.s文字関係.To文字列_半角文字数桁固定(stepCount, 3, False) & "/" & fc.s文字関係.To文字列_半角文字数桁固定(iメンテナンスからのpbar進行状況.Maximum, 3, False) & ")  " & is_riyosya.simei & " さんを計算中です..."
                    Call iメンテナンスからのlblMsg.Refresh()
                    iメンテナンスからのpbar進行状況.Value = Math.Min(stepCount, iメンテナンスからのpbar進行状況.Maximum)
                    Call iメンテナンスからのpbar進行状況.Refresh()
                    Call fc._DoEvents()

                End If


                ' The billing month must be set before InitLoad. Make公費情報 and Make負担額減額 then work
                ' from the month end that c derives.
                .請求年月_月初 = i対象年月_1日
                .InitLoad(iFK_利用者, .請求年月_月初, en.請求_初期DB読込み_オプション.すべて, True)
                .Make公費情報(.請求年月_月末, Nothing)
                .Make負担額減額(.請求年月_月末, Nothing)

                Dim isOK As Boolean = False
                ' Runs the proration check for every monthly service type. It applies only on the
                ' certificate tab, and on the public-expense tab when that expense changes
                ' mid-month. Plan is checked first, and actual only if the plan check returned no
                ' messages. Only the first message of a list is shown.
                For Each o As Object In System.Enum.GetValues(GetType(en.月単位_サービス種類))
                    Dim id As Integer = CInt(o)

                    Dim checkMsg As String = fc.d日付関係.和暦YM(.請求年月_月初, False) & "分 【" & c請求_基本.Getサービス種類名称(id, en.Getサービス種類名称_オプション.番号つき, False) & "】" & vbCr & vbCr

                    If Run.MinorNo = en.タブシート_番号.利用者情報_被保 Then
                        '被保険者証画面

                        Dim msgList1 As List(Of String) = .DB月単位情報_プラン.f_Check日割期間_月単位サービス(id, .DB月間プラン_リスト, .保険証情報, 0, c請求_月単位情報.enチェックオプション_月単位サービス.被保険者証タブ画面でのチェック, Nothing, False)
                        If 0 < msgList1.Count Then
                            Dim dlg2 As New MsgBox_FC("【予定】" & checkMsg & msgList1(0), MsgBoxStyle.OkOnly, "請求計算", "", "", "閉じる", True)
                            Call dlg2.ShowDialog(Run.クライアントForm)
                            isOK = True
                        Else
                            Dim msgList2 As List(Of String) = .DB月単位情報_実績.f_Check日割期間_月単位サービス(id, .DB月間実績_リスト, .保険証情報, 0, c請求_月単位情報.enチェックオプション_月単位サービス.被保険者証タブ画面でのチェック, Nothing, False)
                            If 0 < msgList2.Count Then
                                Dim dlg2 As New MsgBox_FC("【実績】" & checkMsg & msgList2(0), MsgBoxStyle.OkOnly, "請求計算", "", "", "閉じる", True)
                                Call dlg2.ShowDialog(Run.クライアントForm)
                                isOK = True
                            End If
                        End If
                    End If
                    If Run.MinorNo = en.タブシート_番号.利用者情報_公費 Then
                        Dim tikuji As Integer = c請求_公費情報.f_Get公費月途中_日付(.公費リスト, .請求年月_月初) '月初を除く あれば01日以降の日付 なけれは0
                        If 0 < tikuji Then
                            Dim msgList1 As List(Of String) = .DB月単位情報_プラン.f_Check日割期間_月単位サービス(id, .DB月間プラン_リスト, .保険証情報, tikuji, c請求_月単位情報.enチェックオプション_月単位サービス.公費情報タブ画面でのチェック, Nothing, False)
                            If 0 < msgList1.Count Then
                                Dim dlg2 As New MsgBox_FC("【予定】" & checkMsg & msgList1(0), MsgBoxStyle.OkOnly, "請求計算", "", "", "閉じる", True)
                                Call dlg2.ShowDialog(Run.クライアントForm)
                                isOK = True
                            Else
                                Dim msgList2 As List(Of String) = .DB月単位情報_実績.f_Check日割期間_月単位サービス(id, .DB月間実績_リスト, .保険証情報, tikuji, c請求_月単位情報.enチェックオプション_月単位サービス.公費情報タブ画面でのチェック, Nothing, False)
                                If 0 < msgList2.Count Then
                                    Dim dlg2 As New MsgBox_FC("【実績】" & checkMsg & msgList2(0), MsgBoxStyle.OkOnly, "請求計算", "", "", "閉じる", True)
                                    Call dlg2.ShowDialog(Run.クライアントForm)
                                    isOK = True
                                End If
                            End If
                        End If
                    End If
                    ' isOK is set once a message has been shown for this user, so the remaining
                    ' service types are not checked. The recalculation itself still goes on.
                    If isOK Then
                        Exit For
                    End If
                Next

                ' These six lists are parallel. Plan entries are appended before actual entries,
                ' and each pass of the table loop reads them through _pInt処理中Index. In 実績のみ mode
                ' only the actual entries exist, so actual sits at index 0.
                Dim ikukiminList As New List(Of FCLib.en.プランまたは実績)
                Dim iList_月間 As New List(Of List(Of c月間DB_データ))
                Dim i月単位情報 As New List(Of c請求_月単位情報)
                Dim iTableName月単位情報 As New List(Of String)
                Dim iList_単位数管理 As New List(Of List(Of c単位数管理DB_データ))
                Dim iTableNameList As New List(Of String)

                Select Case i月展開モード_予定または両方
                    Case 月展開モード_予定または両方.プランのみ, 月展開モード_予定または両方.単位数管理データを新規作成, 月展開モード_予定または両方.予定と実績

                        iTableNameList.Add("T_予定管理_単位数管理")

                        ikukiminList.Add(FCLib.en.プランまたは実績.プラン)
                        iList_月間.Add(.DB月間プラン_リスト)
                        i月単位情報.Add(.DB月単位情報_プラン)
                        iTableName月単位情報.Add("T_予定管理_月単位情報")
                        iList_単位数管理.Add(.DB単位数管理プラン_リスト)
                End Select
                Select Case i月展開モード_予定または両方
                    Case 月展開モード_予定または両方.単位数管理データを新規作成, 月展開モード_予定または両方.実績のみ, 月展開モード_予定または両方.予定と実績

                        iTableNameList.Add("T_実績管理_単位数管理")

                        ikukiminList.Add(FCLib.en.プランまたは実績.実績)
                        iList_月間.Add(.DB月間実績_リスト)
                        i月単位情報.Add(.DB月単位情報_実績)
                        iTableName月単位情報.Add("T_実績管理_月単位情報")
                        iList_単位数管理.Add(.DB単位数管理実績_リスト)

                End Select
                Dim tableCount As New cFor(Of String)(iTableNameList, cFor(Of String).en処理順.先頭から)
                For Each tableName単位数管理 As String In tableCount

                    ' A side with no monthly records is marked for clearing. The stored actual
                    ' rows are deleted only in 実績のみ mode, and only when the actual monthly info
                    ' has a user, a main key and a month.
                    Dim isSet登録削除 As Boolean = False

                    Select Case tableName単位数管理
                        Case "T_予定管理_単位数管理"

                            If c.DB月間プラン_リスト.Count = 0 Then
                                isSet登録削除 = True
                            End If

                        Case "T_実績管理_単位数管理"
                            If c.DB月間実績_リスト.Count = 0 Then
                                isSet登録削除 = True
                            End If
                    End Select

                    If isSet登録削除 Then
                        If i月展開モード_予定または両方 = 月展開モード_予定または両方.実績のみ AndAlso "" <> c.DB月単位情報_実績.FK_利用者 AndAlso "" <> c.DB月単位情報_実績.PK_XXメイン AndAlso 0 <> c.DB月単位情報_実績.XX_対象年月 Then

                            ' Appends an empty log entry before Delete. Every 単位数管理 row for this
                            ' user and main key goes, so nothing from earlier calculations
                            ' remains.
                            For Each sql_delete As cAdo In New SelectUpdate("T_実績管理_単位数管理", String.Format("[FK_利用者] = '{0}' And [FK_メイン] = '{1}'", c.DB月単位情報_実績.FK_利用者.Replace("'", "''"), c.DB月単位情報_実績.PK_XXメイン.Replace("'", "''")), fc.AdoObj_Upd)
                                Dim ログ更新情報 As String = sql_delete.GetString("ログ更新情報")
                                ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(ログ更新情報, "")
                                Call sql_delete.SetString("ログ更新情報", ログ更新情報)
                                Call sql_delete.Delete()
                                Call sql_delete.Update()
                            Next
                        End If
                    End If
                    ' Schedules are built from the monthly records first. The unit-count list, the
                    ' 提供票 list and the 別表 list are then derived in that order, each from the
                    ' result of the step before.
                    For Each i予定管理_月間DB As c月間DB_データ In iList_月間(tableCount._pInt処理中Index)
                        Call c.Makeサービス種類別スケジュール_リスト追加(i月単位情報(tableCount._pInt処理中Index), i予定管理_月間DB, ikukiminList(tableCount._pInt処理中Index), False, False)
                    Next
                    Dim isUriToke加算あり As Boolean = False

                    Call .Makeサービス種類別単位数リスト初期化(iList_月間(tableCount._pInt処理中Index), i月単位情報(tableCount._pInt処理中Index), iList_単位数管理(tableCount._pInt処理中Index))

                    Call .Make提供票リスト(en.ソート_請求_基本.印刷用_事業所別_時間順_短期系_用具_特地加算, ikukiminList(tableCount._pInt処理中Index), False)

                    Dim 別表リスト As New List(Of c請求_基本)
                    Try
                        ' The shared flag stays on only while the 別表 is built and is reset in
                        ' Finally, so an exception cannot leave it set. If Make別表リスト throws, the
                        ' error is logged and 別表リスト stays the empty list, so the sums below total
                        ' nothing.
                        c請求_基本._p利用票別表印刷のための計算中 = True
                        別表リスト = c.Make別表リスト(ikukiminList(tableCount._pInt処理中Index), isUriToke加算あり, False, False)
                    Catch ex As Exception

                        Call PropLog.PutLog("E", "請求計算(別表方式)", "請求計算エラー発生:" & c.氏名 & " 年月:" & fc.d日付関係.和暦YM(c.請求年月_月初, False) & " エラー内容:" & ex.Message, "")
                    Finally
                        c請求_基本._p利用票別表印刷のための計算中 = False
                    End Try

                    Dim is単位数合計 As Integer = 0
                    Dim is金額合計 As Integer = 0
                    Dim is_請求額 As Integer = 0
                    Dim is_利用者負担額合計 As Integer = 0
                    Dim is_利用者分請求額 As Integer = 0
                    Dim is回数合計 As Integer = 0
                    Dim is実保険対象以外の請求額 As Integer = 0
                    Dim is実保険対象以外の利用者負担額 As Integer = 0
                    Dim is実保険対象以外の請求額_利用者分 As Integer = 0
                    Dim is保険対象外額合計 As Integer = 0
                    Dim is利用者請求額 As Integer = 0


                    Dim ssCheck請求額_単位数確認 As New _SS(Of Integer)(True)
                    Dim 単位数管理リスト As List(Of c単位数管理DB_データ) = iList_単位数管理(tableCount._pInt処理中Index)
                    ' Fills the unit-count list for this side from the 別表 lists. The totals are
                    ' returned through the ByRef variables declared above.
                    Call .Sum単位数_金額(別表リスト, ssCheck請求額_単位数確認, 単位数管理リスト, is単位数合計, is金額合計, is_請求額, is_利用者負担額合計, is_利用者分請求額, is回数合計, is実保険対象以外の請求額, is実保険対象以外の利用者負担額, is実保険対象以外の請求額_利用者分, is保険対象外額合計, is利用者請求額, False, Integer.MinValue, Nothing)
                    .実績_別表リスト = 別表リスト

                    ' Builds a 更新キー condition from the keys of the recalculated rows, so that only
                    ' those stored rows are selected for update.
                    Dim s As New cSqlString
                    For Each i単位数管理DB_データ As c単位数管理DB_データ In 単位数管理リスト
                        Call s.Add(i単位数管理DB_データ.更新キー, "'", ",", "")
                    Next
                    ' In 実績のみ and 予定と実績 modes, stored rows are updated in place and stale actual
                    ' rows are deleted. プランのみ and 単位数管理データを新規作成 append every row as new instead.
                    Select Case i月展開モード_予定または両方
                        Case 月展開モード_予定または両方.実績のみ, 月展開モード_予定または両方.予定と実績

                            If 0 < 単位数管理リスト.Count Then
                                For Each sql As cAdo In New SelectUpdate(tableName単位数管理, s.Text("更新キー", False, False), fc.AdoObj_Upd)
                                    Dim db_保存前 As New c単位数管理DB_データ("", "", Nothing, "", "", "", Nothing, "")
                                    Call sql.Load_1レコード(db_保存前, Nothing)

                                    For Each db_loop As c単位数管理DB_データ In 単位数管理リスト
                                        ' Matches each stored row to its recalculated row by 更新キー.
                                        ' A log of old-versus-new field values, headed
                                        ' "<請求再計算時の更新>", is recorded before saving. Stored rows
                                        ' with no match are left unchanged.
                                        If db_保存前.更新キー = db_loop.更新キー Then
                                            Dim アップデート = cデータ_基本.IsUpdate_フィールド新旧値リスト作成(db_保存前, db_loop)
                                            アップデート.Insert(0, "<請求再計算時の更新>")
                                            db_loop.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(db_loop.ログ更新情報, アップデート)
                                            Call db_loop.SaveData_Ado(sql)
                                            Call sql.Update()
                                            Exit For
                                        End If
                                    Next
                                Next
                            End If
                            ' Deletes actual 単位数管理 rows for this user and main key whose FK_メイン is
                            ' not among the recalculated actual rows. It runs on every table pass
                            ' in these two modes.
                            If c.DB月単位情報_実績.FK_利用者 <> "" AndAlso c.DB月単位情報_実績.PK_XXメイン <> "" AndAlso 0 <> c.DB月単位情報_実績.XX_対象年月 Then

                                For Each sql_delete As cAdo In New SelectUpdate("T_実績管理_単位数管理", String.Format("[FK_利用者] = '{0}' And [FK_メイン] = '{1}'", c.DB月単位情報_実績.FK_利用者.Replace("'", "''"), c.DB月単位情報_実績.PK_XXメイン.Replace("'", "''")), fc.AdoObj_Upd)
                                    Dim iFK_メイン月単位情報 As String = sql_delete.GetString("FK_メイン")
                                    Dim sqlありFlg As Boolean = False
                                    For Each db_loop As c単位数管理DB_データ In c.DB単位数管理実績_リスト
                                        If db_loop.FK_メイン = iFK_メイン月単位情報 Then
                                            sqlありFlg = True
                                            Exit For
                                        End If
                                    Next
                                    If sqlありFlg = False Then
                                        Dim ログ更新情報 As String = sql_delete.GetString("ログ更新情報")
                                        ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(ログ更新情報, "")
                                        Call sql_delete.SetString("ログ更新情報", ログ更新情報)
                                        Call sql_delete.Delete()
                                        Call sql_delete.Update()
                                    End If
                                Next
                            End If

                        Case Else

                            ' Appends one new row per recalculated entry, each tagged
                            ' "<請求再計算時の追加>" in its log. Nothing existing is matched or removed
                            ' here.
                            For Each sql As cAdo In New SelectAppend(tableName単位数管理, fc.AdoObj_Upd)
                                For Each sql_insert As c単位数管理DB_データ In 単位数管理リスト
                                    Call sql.Append()
                                    sql_insert.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(sql_insert.ログ更新情報, "<請求再計算時の追加>")

                                    Call sql_insert.SaveData_Ado(sql)
                                    Call sql.Update()
                                Next
                            Next
                    End Select

                    '請求再計算
                    If 0 < 単位数管理リスト.Count Then

                        ' Once this side has rows, every monthly-info record in the parallel list
                        ' that has a 更新キー gets an appended log entry. Its 更新キー is then written
                        ' back with the value it was found by. Records with an empty key are
                        ' skipped.
                        For i As Integer = 0 To i月単位情報.Count - 1
                            If "" = i月単位情報(i).更新キー Then Continue For
                            For Each sql As cAdo In New SelectUpdate(iTableName月単位情報(i), "[更新キー] = '" & i月単位情報(i).更新キー.Replace("'", "''") & "'", fc.AdoObj_Upd)

                                Dim ログ更新情報 As String = sql.GetString("ログ更新情報")
                                ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型(ログ更新情報, "")
                                Call sql.SetString("ログ更新情報", ログ更新情報)

                                Call sql.SetString("更新キー", i月単位情報(i).更新キー)
                                Call sql.Update()
                            Next
                        Next
                    End If
                Next

            End With
        Next
    End Sub
End Class
