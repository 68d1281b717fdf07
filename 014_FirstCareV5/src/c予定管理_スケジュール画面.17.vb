' Checks and applies changes to the monthly plan or actual-record state (試算, 暫定, 確定) on the
' schedule screen, and handles clicks in the per-office unit list. The Clicking handler runs the
' checks, may delete stored plan and actual rows, asks the user to confirm, and reports a refusal
' through isCancel. The Click handler then writes the new state and either creates a trial plan or
' saves. If the save fails it rolls the state back, and it rebuilds the month combo box, whose
' items stay index-for-index parallel with mCmb対象年月リスト. Helper functions for small multi-function
' services and visiting nursing return a go/no-go answer or a message.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc

Partial Public Class c予定管理_スケジュール画面
    Inherits FirstCareV5.c画面_基本


#Region " 定数・メンバー定義 "

#End Region


    ''' <summary>
    ''' Warns when one small multi-function type service (type 73, 75 or 77) at one office has
    ''' prorated periods both with and without the same-building reduction in the same month.
    ''' Returns False only when the user answers No to a warning. With no mixed group, or Yes to
    ''' every warning, it returns True. One dialog is shown for each mixed service-office group.
    ''' </summary>
    Private Function f_IsWarning小規模多機能系サービスで同一建物減算が混在も続行する() As Boolean
        Dim att対象月間DBデータ_リスト As List(Of c月間DB_データ)

        ' Plan rows are the default source; the actual-record list replaces them when the screen
        ' is in actual mode.
        att対象月間DBデータ_リスト = m請求計算情報.DB月間プラン_リスト
        If Me.Is実績 Then
            att対象月間DBデータ_リスト = m請求計算情報.DB月間実績_リスト
        End If

        ' Groups rows under a key made of service type and office, such as "73." followed by the
        ' office key, so the reduction flag is compared only within one service at one office.
        Dim attサービス事業所毎の分割集計 As Dictionary(Of String, List(Of c月間DB_データ))
        attサービス事業所毎の分割集計 = New Dictionary(Of String, List(Of c月間DB_データ))

        For Each att月間data As c月間DB_データ In att対象月間DBデータ_リスト
            Select Case att月間data.Intサービス種類
                ' The empty Case body lets these three types through to the grouping below; every
                ' other service type is skipped.
                Case 73, 75, 77
                Case Else
                    Continue For
            End Select
            ' Initial-addition rows and standalone reduction rows are left out, so only ordinary
            ' service rows are compared.
            If att月間data.Is地域密着型_7X_初期加算行 Then Continue For
            If att月間data.Is地域密着型_7X_減算独立行 Then Continue For

            ' Only rows with a prorated start day above zero are grouped; a row with zero there
            ' takes no part in the comparison.
            If 0 < att月間data.対象_XX_日割開始日 Then
                Dim list事業所毎 As List(Of c月間DB_データ) = Nothing
                Dim key As String = att月間data.Intサービス種類 & "." & att月間data.FK_サービス事業所
                ' TryGetValue creates the group list on the first row with a key and reuses it for
                ' later rows with the same key.
                If Not attサービス事業所毎の分割集計.TryGetValue(key, list事業所毎) Then
                    list事業所毎 = New List(Of c月間DB_データ)
                    attサービス事業所毎の分割集計.Add(key, list事業所毎)
                End If
                list事業所毎.Add(att月間data)
            End If
        Next

        For Each kvp As KeyValuePair(Of String, List(Of c月間DB_データ)) In attサービス事業所毎の分割集計
            Dim attサービス事業所毎の分割集計_data_list As List(Of c月間DB_データ) = kvp.Value
            Dim strサービスの種類 As String = ""
            Dim str同一建物居住減算あり As String = ""
            Dim str同一建物居住減算なし As String = ""

            ' Scans a group until it has seen one row of each kind. Each text keeps the first row
            ' of its kind. The service name is filled only when the second kind appears, which
            ' marks the group as mixed and ends the scan. Example: for rows [with, with, without],
            ' row 1 sets the with-text, row 2 is skipped, and row 3 sets the without-text and the
            ' name.
            For Each DBdata As c月間DB_データ In attサービス事業所毎の分割集計_data_list
                If cVal.Isあり(DBdata.対象_XX_同一建物居住減算) Then
                    If "" = str同一建物居住減算あり Then
                        ' Mid from position 3 drops the first two characters of the service-kind
                        ' text. Placeholders 2 and 3 show the prorated day range, and 0 shows the
                        ' service start date in Japanese era form.
                        str同一建物居住減算あり = String.Format("　減算する日割期間　({2}日～{3}日)：{0} 《{1}》 ", _
                                                                d日付関係.和暦YMD(DBdata.サービス開始日時, False), _
                                                                Mid(DBdata.対象_7X_小規模多機能_サービス種別, 3), _
                                                                DBdata.対象_XX_日割開始日, _
                                                                DBdata.対象_XX_日割終了日)
                    End If
                    If "" <> str同一建物居住減算なし Then
                        strサービスの種類 = c請求_基本.Getサービス種類名称(DBdata.対象_サービス種類, en.Getサービス種類名称_オプション.番号つき, False)
                        Exit For
                    End If
                Else
                    If "" = str同一建物居住減算なし Then
                        str同一建物居住減算なし = String.Format("　減算しない日割期間({2}日～{3}日)：{0} 《{1}》 ", _
                                                                d日付関係.和暦YMD(DBdata.サービス開始日時, False), _
                                                                Mid(DBdata.対象_7X_小規模多機能_サービス種別, 3), _
                                                                DBdata.対象_XX_日割開始日, _
                                                                DBdata.対象_XX_日割終了日)
                    End If
                    If "" <> str同一建物居住減算あり Then
                        strサービスの種類 = c請求_基本.Getサービス種類名称(DBdata.対象_サービス種類, en.Getサービス種類名称_オプション.番号つき, False)
                        Exit For
                    End If
                End If

            Next
            ' An empty name means the group had only one kind, so no dialog is shown for it.
            If "" <> strサービスの種類 Then
                If MsgBox(strサービスの種類 & "サービスの「同一建物居住減算」が" & vbCr & _
                          "一月の中で混在しています。" & vbCr & _
                          vbCr & _
                          str同一建物居住減算あり & vbCr & _
                          str同一建物居住減算なし & vbCr & _
                          vbCr & _
                          "続行しますか？", vbYesNo) = vbNo Then
                    ' The first No answer skips any remaining groups and reports a refusal.
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' 状態遷移 クリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="isCancel"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_btnプラン状態_Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        '       状態：空白--->[試算]--->クリック-->[状態レコード削除]-->(初期プランから作成)---画面初期化-->[更新＆確定]

        ' プラン状態を確定にする操作のクリックを受け取った。
        mプランの確定方法 = CType(Nothing, en.プランの確定方法)

        ' サービス計画(月間DB 日割データ、週間テーブル)に重複所がないかをチェックします。
        If f_Is期間のAll重複チェック(m請求計算情報._p予定または実績_月間DBデータ_リスト, False) Then
            ' An overlap in the monthly or weekly schedule blocks every state change; setting
            ' isCancel tells the caller not to go ahead with the click.
            isCancel = True
            Exit Sub
        End If

        ' Set only after the overlap check passes; the Click handler resets it to False after its
        ' save attempt.
        mIs期間の重複チェック済み = True

        ' 試算、暫定、確定のボタンをクリックしたとき

        ' もとの状態が、試算か？(ボタンの文字列！=レコードの状態であることに注意！）
        Dim Is試算か As Boolean = False

        ' 表示の対象年月は、存在するか？
        If クライアントForm.cmb対象年月.SelectedIndex < 0 Then
            ' With no month selected, the record list cannot be indexed, so the change is refused
            ' without a message.
            isCancel = True
            Exit Sub
        End If



        '--------------------------------------------------------------------------------------
        ' 更新時競合チェック
        '--------------------------------------------------------------------------------------
        ' 「他のユーザに更新されているか」をチェックする。更新されていた場合は、中止

        Dim strUpPC As String = ""      ' 最後に上書きしたPCコンピュータ名を保存
        ' Filled only by the check below, and displayed only when that check returns True.
        Dim date更新日 As Date          ' 最後に上書きした日付を保存

        ' The two ByRef values receive the last updater's PC name and time, which message 1811
        ' shows before the change is cancelled.
        If Is他のユーザにすでに更新されているかのチェック(strUpPC, date更新日) = True Then
            PropMsg.Show("1811", MsgBoxStyle.OkOnly, String.Format("更新したPC[ {0} ], 更新時間：{1}", strUpPC, d日付関係.和暦YMDHM(date更新日)))
            isCancel = True
            Exit Sub
        End If


        ' 状態の遷移を調べる
        ' 次の状態にする
        Dim str次の状態 As String = sender._My文字列

        '--------------------------------------------------------------------------------------
        ' 対象年月のXX メインデータ
        '--------------------------------------------------------------------------------------
        ' 希望の状態になる直前のデータ
        Dim targ As c請求_月単位情報 = Nothing

        '--------------------------------------------------------------------------------------
        ' [試算] の場合
        '--------------------------------------------------------------------------------------
        If "試算" = str次の状態 Then

            '「プラン」と「試算」は常に１対１である。「試算」が、リストの中に存在する場合は、中止する。

            ' 試算月情報を取得する。(対象年月から) 
            targ = c請求_月単位情報.Find(mCmb対象年月リスト, Me.m請求計算情報.請求年月_月初, en.プラン_状態.試算)
            ' SelectedIndex is used directly as an index into mCmb対象年月リスト, which depends on that
            ' list and the combo items being kept in the same order.
            Dim att選択された対象年月 As c請求_月単位情報 = mCmb対象年月リスト(Me.クライアントForm.cmb対象年月.SelectedIndex)

            ' Trial and plan are one-to-one, so an existing trial record for the billing month
            ' blocks a second one. If the selected row is that trial, the click is cancelled
            ' without a message; otherwise message 3502 names the requested state.
            If Not targ Is Nothing _
                AndAlso "試算" = att選択された対象年月.XX_状態 Then
                ' 更新先は存在し、画面上の対象年月は本来の更新先である場合(="試算")、処理を行わずに抜ける。
                isCancel = True
                Exit Sub

            ElseIf Not targ Is Nothing Then
                ' 更新先が存在し、しかし更新が不正な場合は中止。処理を行わずに抜ける。
                PropMsg.Show("3502", MsgBoxStyle.OkOnly, str次の状態)
                isCancel = True
                Exit Sub
            End If

            '--------------------------------------------------------------------------------------
            ' [暫定] の場合
            '--------------------------------------------------------------------------------------
        ElseIf "暫定" = str次の状態 Then

            ' The 暫定 branch works on the record behind the row currently selected in the combo
            ' box, found by its internal key.
            targ = c請求_月単位情報.Find(mCmb対象年月リスト, propSelected_Cmb対象年月.内部キー)

            ' Pressing 暫定 when the record is already 暫定 does nothing; from that state only 確定 goes
            ' further.
            If "暫定" = targ.XX_状態 Then
                ' 「確定」を押されたときのみ更新する この処理に来る段階で抜ける
                isCancel = True
                Exit Sub

            ElseIf "試算" = targ.XX_状態 Then

                ' ----------------------------------------------------------------
                ' [暫定] --> [試算] の場合に、矛盾がないかをチェック
                targ = c請求_月単位情報.Find(mCmb対象年月リスト, Me.m請求計算情報.請求年月_月初, en.プラン_状態.確定)

                ' If the month also has a record found as 確定, going back to trial first needs that
                ' record's stored rows removed. A record whose state reads 確定 is refused with
                ' message 7302.
                If Not targ Is Nothing Then
                    ' 矛盾を発見！ 現在は、「暫定」であり、すべて削除してから状態 [試算] にする。

                    If "確定" = targ.XX_状態 Then
                        ' まず、[塗りなおし] で塗りなおしをしてもらう。
                        PropMsg.Show("7302", MsgBoxStyle.OkOnly, "")
                        isCancel = True
                        Exit Sub
                    End If

                    ' 実績管理にデータがある場合、コンティニューしていいか聞く。
                    Dim adoAdoRemainScheduleCount As cAdo = Fc.AdoObj_Seq
                    ' Monthly rows are looked up first, and weekly rows only when no monthly row
                    ' exists; rows in either table are enough to count as stored data.
                    adoAdoRemainScheduleCount.GetRs_SelectAll("T_予定管理_居宅月間", String.Format("[FK_プラン_メイン] = '{0}'", Replace(targ.PK_XXメイン, "'", "''")), "")

                    ' If neither table has rows, the flag stays False and control falls through to
                    ' the shared confirmation further down.
                    Dim flagDataCommit As Boolean = False
                    If Not adoAdoRemainScheduleCount.EOF Then
                        flagDataCommit = True
                    Else
                        adoAdoRemainScheduleCount.GetRs_SelectAll("T_予定管理_居宅週間", String.Format("[FK_プラン_メイン] = '{0}'", Replace(targ.PK_XXメイン, "'", "''")), "")
                        If Not adoAdoRemainScheduleCount.EOF Then
                            flagDataCommit = True
                        End If
                    End If

                    If flagDataCommit Then
                        ' Message 7303 lets the user stop before anything is deleted.
                        If PropMsg.Show("7303", MsgBoxStyle.YesNo, "") = MsgBoxResult.No Then
                            isCancel = True
                            Exit Sub
                        End If
                        '--------------------------------------------------------------------------------------
                        ' 実績も存在するときは、実績も削除する
                        '--------------------------------------------------------------------------------------

                        ' 実績KEY
                        Dim att実績KEY As String = ""

                        With adoAdoRemainScheduleCount
                            ' Looks up the actual-record main key by user and target month. An
                            ' empty key means there is no actual data, and the actual-record
                            ' deletes are skipped.
                            .GetRs(String.Format("Select [PK_実績_メイン] From [{0}] {1} [FK_利用者] = '{2}' And [実績_対象年月] = '{3}'", _
                                  "T_実績管理_月単位情報", _
                                  FCLib.mAdo.AdoMakeSqlWhere("", False), _
                                  Replace(targ.FK_利用者, "'", "''"), _
                                  targ.XX_対象年月))
                            If Not .EOF Then
                                att実績KEY = .GetString("PK_実績_メイン")
                            End If
                        End With

                        ' データベースに保存する(ロックも)
                        Dim Committed As Boolean = False
                        ' All deletes run on the object returned by LockDB, under the lock it
                        ' holds.
                        Dim adoAdoRemainScheduleCommitting As cAdo = mLock.LockDB(en.LOCK_TYPE.要介護度一覧_単数)
                        Try

                            ' 確定プランから、試算プランに変更にかかわると思われるテーブル(月間DB,週間DB)から、該当行を削除する。 初期化を行う。
                            adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [PK_プラン_メイン] = '{2}'", DB_TBL_NAME, mAdo.AdoMakeSqlWhere("", False), Replace(targ.PK_XXメイン, "'", "''")), False)
                            adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [FK_プラン_メイン] = '{2}'", "T_予定管理_居宅週間", mAdo.AdoMakeSqlWhere("", False), Replace(targ.PK_XXメイン, "'", "''")), False)
                            adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [FK_プラン_メイン] = '{2}'", "T_予定管理_居宅月間", mAdo.AdoMakeSqlWhere("", False), Replace(targ.PK_XXメイン, "'", "''")), False)
                            adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [FK_メイン] = '{2}'", "T_予定管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), Replace(targ.PK_XXメイン, "'", "''")), False)

                            '--------------------------------------------------------------------------------------
                            ' 実績が存在するときは、実績も削除する
                            '--------------------------------------------------------------------------------------

                            If "" <> att実績KEY Then
                                ' The actual data for the same user and month is removed the same
                                ' way: main row, monthly rows, then unit-count rows.
                                adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [PK_実績_メイン] = '{2}'", "T_実績管理_月単位情報", mAdo.AdoMakeSqlWhere("", False), Replace(att実績KEY, "'", "''")), False)
                                adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [FK_実績_メイン] = '{2}'", "T_実績管理_居宅_月間", mAdo.AdoMakeSqlWhere("", False), Replace(att実績KEY, "'", "''")), False)
                                adoAdoRemainScheduleCommitting.ExecCmd(String.Format("Delete From [{0}] {1} [FK_メイン] = '{2}'", "T_実績管理_単位数管理", mAdo.AdoMakeSqlWhere("", False), Replace(att実績KEY, "'", "''")), False)
                            End If

                            ' Reached only when every delete returned without throwing; the
                            ' Finally block uses it to decide between releasing and cancelling the
                            ' lock.
                            Committed = True
                        Catch ex As Exception
                            ' A failed delete is logged and cancels the click.
                            PropLog.ErrCatchMsg = "DBエラー発生 - " & ex.Message & vbCr & vbCr & ex.StackTrace
                            isCancel = True
                        Finally
                            If Committed Then
                                ' LOCKを開放
                                Call mLock.UnLockDB(adoAdoRemainScheduleCommitting, "", Date.MinValue)
                            Else
                                ' On failure the lock is cancelled rather than released, and the
                                ' plan key and user are written to the exception log.
                                mLock.CancelLockDB(adoAdoRemainScheduleCommitting)
                                PropLog.ExceptionLog("プラン状態Clicking()：P=" & targ.PK_XXメイン & _
                                                     ", FK_利用者=" & targ.FK_利用者 & " ")
                            End If
                        End Try

                        ' After the deletes succeed, the handler leaves here without setting isCancel.
                        Exit Sub
                    End If

                End If

            End If

            '--------------------------------------------------------------------------------------
            ' [確定] の場合
            '--------------------------------------------------------------------------------------
        ElseIf "確定" = str次の状態 Then

            ' The 確定 branch also targets the record behind the selected combo row.
            targ = c請求_月単位情報.Find(mCmb対象年月リスト, propSelected_Cmb対象年月.内部キー)

            ' チェックＯＫの場合は、続行
            If Me.Isプラン Then
                ' 訪問看護データが指示書期間内かのチェック
                If is医療訪問看護_期間内チェックOK() = False Then
                    ' Each visiting-nursing check can be overridden by holding Shift while
                    ' clicking; without Shift the click is cancelled.
                    MsgBox("医療訪問看護スケジュールが指示書の期間外のため、確定できません")
                    ' ただし、シフト＋クリックした場合は確定できる
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        isCancel = True
                        Exit Sub
                    End If
                End If

                If f_Is介護と医療加算OK_訪問看護() = False Then
                    MsgBox("【訪問看護】重複算定不可の加算が介護と医療の両方で算定されているため、確定できません。")
                    If My.Computer.Keyboard.ShiftKeyDown = False Then
                        isCancel = True
                        Exit Sub
                    End If
                End If

                ' When the month's actual data is locked, the user can only confirm the schedule
                ' without regenerating actual data. A Yes answer sets that mode and leaves early,
                ' so the confirmation dialog further down is not shown.
                If m請求計算情報.DB月単位情報_プラン.確定済フラグ Then
                    If MsgBox("対象年月の実績は「ロック」状態のため、実績に対する上書きはできません。" & vbCr & _
                              vbCr & _
                              "スケジュールの確定のみ行いますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' 「実績」に対する操作不可
                        mプランの確定方法 = FCLib.en.プランの確定方法.確定は変更するが_実績は生成しない
                        Exit Sub
                    Else
                        isCancel = True
                        Exit Sub
                    End If

                Else
                    Dim msg事業所の地域区分_未設定 As String = ""

                    ' The region-classification check runs only when the insurance card has an
                    ' insured number; a non-empty result is shown and cancels the click.
                    If "" <> m請求計算情報.保険証情報.被保険者番号 Then
                        ' 地域区分が未設定のチェック
                        msg事業所の地域区分_未設定 = c地域区分_未設定チェック.Check事業所の地域区分(en.プランまたは実績.プラン, m請求計算情報, True)

                        If "" <> msg事業所の地域区分_未設定 Then
                            MsgBox(msg事業所の地域区分_未設定, MsgBoxStyle.Exclamation)
                            isCancel = True
                            Exit Sub
                        End If
                    End If

                    '--------------------------------------------------------------------------------------
                    '　実績データ未入力チェック
                    '--------------------------------------------------------------------------------------
                    For Each 単位_r As c単位数管理DB_データ In m請求計算情報.DB単位数管理実績_リスト
                        With 単位_r
                            ' If any unit-count row has a collected-actual value in either field,
                            ' message 3582 or 3583 asks whether to confirm without generating
                            ' actual data. Yes leaves with that mode and No cancels; the first
                            ' such row decides.
                            If "" <> .実績回収 Then
                                If PropMsg.Show("3582", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                                    ' 「実績」に対する操作不可
                                    mプランの確定方法 = FCLib.en.プランの確定方法.確定は変更するが_実績は生成しない
                                    Exit Sub
                                Else
                                    isCancel = True
                                    Exit Sub
                                End If
                            End If

                            If "" <> .サービス提供_実績回収 Then
                                If PropMsg.Show("3583", MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
                                    ' 「実績」に対する操作不可
                                    mプランの確定方法 = FCLib.en.プランの確定方法.確定は変更するが_実績は生成しない
                                    Exit Sub
                                Else
                                    isCancel = True
                                    Exit Sub
                                End If
                            End If
                        End With
                    Next

                    ' The last plan check is the mixed same-building-reduction warning; a No
                    ' answer cancels.
                    If Not f_IsWarning小規模多機能系サービスで同一建物減算が混在も続行する() Then
                        isCancel = True
                        Exit Sub
                    End If
                End If


            End If

            ' いきなり確定は禁止
            If "確定" = targ.XX_状態 Then
                ' A record that is already 確定 cannot be confirmed again, and a trial record must
                ' pass through 暫定 first (message 7301). So 確定 continues only from other states,
                ' such as 暫定.
                isCancel = True
                Exit Sub
            End If

            If "試算" = targ.XX_状態 Then
                PropMsg.Show("7301", MsgBoxStyle.OkOnly, "")
                isCancel = True
                Exit Sub
            End If
        End If

        Dim プランまたは実績 As String = "プラン"
        If Me.Is実績 Then
            プランまたは実績 = "実績"
        End If


        ' Final confirmation for every branch that gets this far; the label reads プラン or 実績
        ' depending on the mode.
        If MsgBox(String.Format(プランまたは実績 & "状態を『{0}』にしますか？", str次の状態), MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            ' 取り消された
            isCancel = True
            Exit Sub

        ElseIf "確定" = str次の状態 Then

            ' Confirmation starts from the normal mode. For plans the dialog below may replace it;
            ' for actual records it stays as is.
            mプランの確定方法 = en.プランの確定方法.初期値_通常


            ' ただし、プランの場合に限る
            If Me.Isプラン Then

                Dim dlg As New dlgプランの確定
                With dlg

                    ' The dialog defaults to option "3". Unless the office only does home-care
                    ' support, option "1" becomes the default and the changed-schedules-only radio
                    ' button is enabled.
                    .プランの確定方法 = "3"
                    If fc_.Is居宅介護支援のみ = False Then
                        .radio確定_変更があるスケジュールのみ更新.Enabled = True
                        .プランの確定方法 = "1"
                    End If
                    ' The lock checkbox starts from the cached initial setting when one exists,
                    ' and is unchecked otherwise.
                    .確定のロック = False
                    If mCashManager.m初期値情報 IsNot Nothing Then
                        If mCashManager.m初期値情報.予定_初期値_確定ロック Then
                            .確定のロック = True
                        End If
                    End If

                    ' 確定を押されたときに表示
                    If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                        ' Maps the chosen radio button to a confirmation mode; if none of the
                        ' three is checked, the normal mode set above remains.
                        If .radio確定_変更があるスケジュールのみ更新.Checked Then
                            mプランの確定方法 = en.プランの確定方法.予定_変更だけ更新
                        ElseIf .radio確定_実績は変更せず.Checked Then
                            mプランの確定方法 = en.プランの確定方法.確定は変更するが_実績は生成しない
                        ElseIf .radio確定_再作成.Checked Then
                            mプランの確定方法 = en.プランの確定方法.すべて更新_実績を再作成
                        End If

                        ' ロックが変化していたら、更新する
                        If Me.m請求計算情報.DB月単位情報_プラン IsNot Nothing Then
                            ' The lock checkbox value is copied to the plan's confirmed flag, so
                            ' the lock follows whatever the user left in the dialog.
                            Me.m請求計算情報.DB月単位情報_プラン.確定済フラグ = .CheckBox1.Checked
                        End If
                    Else
                        ' Closing the dialog without OK cancels the whole state change.
                        MsgBox("『確定』は、取り消されました。")
                        isCancel = True
                        Exit Sub
                    End If

                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' 「訪問看護」のスケジュールが、利用者の定期巡回の区分と合っているかチェックする。
    ''' </summary>
    ''' <param name="i月間スケジュール_リスト"></param>
    ''' <returns>エラーメッセージ(エラーがないときは空文字)</returns>
    ''' <remarks></remarks>
    Private Function f_do訪問看護_妥当性エラー_メッセージ(ByVal i月間スケジュール_リスト As List(Of c月間DB_データ)) As String
        ' Only the last problem found is returned, because each mismatch overwrites the message;
        ' an empty string means every checked type-13 row matches the user's regular-visit
        ' category.
        Dim att訪問看護_エラーメッセージ As String = ""
        Dim objCashRiyosyaJohoCurrent As cCashRiyosya
        objCashRiyosyaJohoCurrent = mCashManager.Get利用者情報(mSelected利用者Key)

        ' Rows linked to medical monthly data are skipped, and only type-13 rows are checked.
        For Each DBdata As c月間DB_データ In i月間スケジュール_リスト
            With DBdata
                ' 医療の月間データを持つ行は対象にしない
                If ._医療_月間DB_データ IsNot Nothing Then

                ElseIf 13 = .Intサービス種類 Then

                    ' A nonzero number parsed from the service-kind field marks a regular-visit
                    ' (定期巡回) nursing schedule, and zero marks an ordinary one. Example: a value of
                    ' 2 for a user who is not a regular-visit user produces the first message.
                    Dim i回数 As Integer = FCLib.fc.ToInt(.対象_13_サービス種別, False)

                    If 0 <> i回数 Then

                        If objCashRiyosyaJohoCurrent.Is定期巡回の利用者 Then
                        Else
                            att訪問看護_エラーメッセージ = "通常の利用者に対し「訪問看護(定期巡回)」のスケジュールが存在します。"
                        End If

                    Else
                        If objCashRiyosyaJohoCurrent.Is定期巡回の利用者 Then
                            att訪問看護_エラーメッセージ = "定期巡回の利用者に対し「通常の訪問看護」のスケジュールが存在します。"
                        End If
                    End If

                End If
            End With
        Next

        Return att訪問看護_エラーメッセージ

    End Function

    ''' <summary>
    ''' Applies the state named on the clicked button. The cache is reloaded first so the save works
    ''' on current data.
    ''' </summary>
    Private Sub クライアントForm_btnプラン状態_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mCashManager.ReloadCashData(False)

        Dim clickedButton As MyButton = CType(sender, MyButton)

        ' コンボボックスで操作されている項目で、現在選択されているコンボボックスデータ
        With クライアントForm

            Dim selectedComboItem As cComboData = TryCast(.cmb対象年月.SelectedItem, cComboData)
            ' Both lookups assert and stop if the combo box has no selection or its record is
            ' missing from the list.
            If selectedComboItem Is Nothing Then
                Fc._Assert(selectedComboItem IsNot Nothing, "cmb対象年月 が未選択なのに、プラン状態がクリックされた")
                Exit Sub
            End If

            Dim March As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, selectedComboItem.内部キー)

            If March Is Nothing Then
                Fc._Assert(March IsNot Nothing, "XXメイン データがList内に存在しない - " & selectedComboItem.表示テキスト情報(0).表示テキスト)
                Exit Sub
            End If

            ' コンボ項目の設定を変更する。これにより、プログラムによる変更を抑制
            Me.RemoveHanlder_cmb対象年月()


            ' プラン又は実績の状態の遷移を決める。
            mプラン状態の遷移 = en.プラン状態の遷移.データ無し

            ' The 試算 button counts as undoing a confirmation, and a change away from a trial
            ' record counts as a trial with updates; anything else stays データ無し. This value decides
            ' both the rollback after a failed save and how the combo rows are rebuilt.
            If "試算" = clickedButton._My文字列 Then
                ' 「試算」ボタン押し
                mプラン状態の遷移 = en.プラン状態の遷移.確定をキャンセル
            ElseIf "試算" = March.XX_状態 Then
                ' もとの状態が、試算の場合
                mプラン状態の遷移 = en.プラン状態の遷移.試算から更新あり
            End If


            ' 状態の変更
            March.XX_状態 = clickedButton._My文字列


            ' データベースに保存する？
            Dim Isデータベースを更新しました As Boolean = False
            Dim flagシフトＫＥＹを押された As Boolean = False

            '　「試算」の 時は、初期プランをつくる
            If "試算" = March.XX_状態 Then

                ' A trial state builds the initial plan instead of saving; on success the flag is
                ' set that later leaves IsUpdate False.
                Isデータベースを更新しました = createプラン_試算()
                If Isデータベースを更新しました Then flagシフトＫＥＹを押された = True

            Else
                ' Every other state is saved; a successful save to 確定 records the 暫定-to-確定
                ' transition.
                Isデータベースを更新しました = InvokeSaveData(False)

                If Isデータベースを更新しました Then
                    If "確定" = March.XX_状態 Then mプラン状態の遷移 = en.プラン状態の遷移.暫定から更新あり
                Else
                    ' 保存されなかった
                    If mプラン状態の遷移 = en.プラン状態の遷移.データ無し Then
                        ' 状態を正常な状態に戻す
                        March.XX_状態 = "暫定"

                    ElseIf mプラン状態の遷移 = en.プラン状態の遷移.試算から更新あり Then
                        ' After a failed save the record's state is put back: to 暫定 when there was
                        ' no special transition, and to 試算 when it had been a trial. An undone
                        ' confirmation gets no rollback.
                        March.XX_状態 = "試算"
                    End If
                End If
            End If

            ' Cleared after the save attempt whether or not it succeeded, so the flag set by the
            ' Clicking handler does not carry over to the next click.
            mIs期間の重複チェック済み = False


            ' Combo events were detached before the state change and are reattached on both exit
            ' paths, so the list edits below do not fire the selection handler.
            If Not Isデータベースを更新しました Then

                ' コンボ項目の設定を変更する。
                AddHandler_cmb対象年月()
                Exit Sub
            End If


            ' コンボボックスの項目の内容がかわるので、選択された項目を MakeCombo行情報 したもので上書きする。

            If Isデータベースを更新しました Then

                Dim selData As cComboData
                selData = March.MakeCombo行情報()

                For idx年月_Ttl_i As Integer = 0 To .cmb対象年月.Items.Count - 1
                    selData = CType(.cmb対象年月.Items(idx年月_Ttl_i), cComboData)

                    ' The row is matched on the record's update key, then replaced at the same
                    ' index by a fresh combo item whose text shows the new state, and selected.
                    ' The combo stays hidden while it is being edited.
                    If selData.内部キー = March.更新キー Then

                        .cmb対象年月.Visible = False

                        ' 現在選択肢にはいっている項目を削除する。
                        .cmb対象年月.Items.Remove(selData)

                        selData = March.MakeCombo行情報()

                        ' XXメインを再作成する。
                        .cmb対象年月.Items.Insert(idx年月_Ttl_i, selData)        ' 挿入する

                        .cmb対象年月.SelectedItem = selData



                        ' After a return to trial, a blank "(なし)" row for the billing month is
                        ' inserted at the same index in both the record list and the combo, which
                        ' moves the trial row down one place. The blank record has an empty update
                        ' key.
                        If Me.mプラン状態の遷移 = en.プラン状態の遷移.確定をキャンセル Then ' 試算を押されたとき
                            ' この場合は、空白の対象年月を作成する

                            March = New c請求_月単位情報(mSelected利用者Key, Fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初))

                            ' 空白の対象年月を作成
                            March.XX_対象年月 = Fc.d日付関係.西暦YM_Int(Me.m請求計算情報.請求年月_月初)
                            March.更新キー = ""   ' 空白の行は''



                            ' 行を作成する。
                            selData = New cComboData(String.Format("{0}       (なし)", d日付関係.和暦YM(March.XX_対象年月_Date, False)), "")


                            ' XXメインのリストを作成する。
                            mCmb対象年月リスト.Insert(idx年月_Ttl_i + 0, March)
                            .cmb対象年月.Items.Insert(idx年月_Ttl_i + 0, selData) ' 行を挿入する


                        ElseIf Me.mプラン状態の遷移 = en.プラン状態の遷移.試算から更新あり Then
                            ' 今、ボタンを押した対象年月と同じ月があれば、不必要な行を削除する

                            If 0 < idx年月_Ttl_i AndAlso _
                                mCmb対象年月リスト(idx年月_Ttl_i - 1).XX_対象年月 = March.XX_対象年月 AndAlso _
                                 "試算" <> mCmb対象年月リスト(idx年月_Ttl_i - 1).XX_状態 Then

                                ' 不必要な行を削除する
                                mCmb対象年月リスト.RemoveAt(idx年月_Ttl_i - 1)     '   削除する
                                ' When a trial record is updated, a leftover non-trial row for the
                                ' same month next to it is removed from both lists, checking the
                                ' row above first and then the row below. Example: with a (なし) row
                                ' at index 4 and the record at 5, index 4 is removed and the
                                ' selection moves to 4, where the updated row now sits.
                                .cmb対象年月.Items.RemoveAt(idx年月_Ttl_i - 1)     '   削除する
                                .cmb対象年月.SelectedIndex = idx年月_Ttl_i - 1

                            ElseIf idx年月_Ttl_i < .cmb対象年月.Items.Count - 1 AndAlso _
                                mCmb対象年月リスト(idx年月_Ttl_i - 0).XX_対象年月 = March.XX_対象年月 AndAlso _
                                "試算" <> mCmb対象年月リスト(idx年月_Ttl_i - 0).XX_状態 Then

                                ' Asserts that the row after the updated one has the same month
                                ' before removing it; the selection stays on the updated row.
                                Fc._Assert(mCmb対象年月リスト(idx年月_Ttl_i - 0).XX_対象年月 = mCmb対象年月リスト(idx年月_Ttl_i + 1).XX_対象年月, _
                                           "「試算」のプランの直後に同一対象年月の「(なし)」行が存在しない" & _
                                           " - " & d日付関係.西暦YMD(mCmb対象年月リスト(idx年月_Ttl_i).XX_対象年月_Date) & " <> " & d日付関係.西暦YMD(mCmb対象年月リスト(idx年月_Ttl_i + 1).XX_対象年月_Date))

                                ' 不必要な行を削除する
                                mCmb対象年月リスト.RemoveAt(idx年月_Ttl_i + 1)     '   削除する
                                .cmb対象年月.Items.RemoveAt(idx年月_Ttl_i + 1)         '   削除する
                                .cmb対象年月.SelectedIndex = idx年月_Ttl_i
                            End If

                        End If
                        .cmb対象年月.Visible = True

                        If Isデータベースを更新しました Then

                            If Me.mプラン状態の遷移 = en.プラン状態の遷移.暫定から更新あり Then
                                ' A 暫定-to-確定 save also leaves IsUpdate False below.
                                flagシフトＫＥＹを押された = True
                            End If

                        End If

                        Exit For
                    End If
                Next

                ' プラン状態を表示する
                dispボタン_プラン状態()

                ' IsUpdate becomes False after a trial is created, after a 暫定-to-確定 save, or
                ' whenever the 確定 button was pressed; every other successful change sets it True.
                If flagシフトＫＥＹを押された OrElse clickedButton._My文字列 = "確定" Then
                    Me.IsUpdate = False
                Else
                    Me.IsUpdate = True
                End If

            End If


            ' XXメインの情報を変更する
            If Me.Isプラン Then
                ' The new state is copied onto the plan or actual month record held in the billing
                ' data. Only a 暫定-to-確定 change stamps today as the last confirmation date,
                ' recalculates billing, redraws the view and reinitialises the buttons.
                m請求計算情報.DB月単位情報_プラン.XX_状態 = clickedButton._My文字列

                If Me.mプラン状態の遷移 = en.プラン状態の遷移.暫定から更新あり Then   ' 暫定 --> 確定
                    m請求計算情報.DB月単位情報_プラン.最終確定日時 = FCLib.fc.d日付関係.当日(False)
                    calcInit請求計算(False)
                    calc請求計算(True)
                    dispViewMain()

                    initボタン(m請求計算情報.DB月単位情報_プラン, False)
                End If
            Else
                m請求計算情報.DB月単位情報_実績.XX_状態 = clickedButton._My文字列
            End If


            ' コンボ項目の設定を変更する。
            AddHandler_cmb対象年月()


            '' -- プラン状態の表示
            Dim プランまたは実績 As String = "プラン"
            If Me.Is実績 Then
                プランまたは実績 = "実績"

                ' In actual mode the not-billed label is shown only while the state is 暫定.
                .lbl請求対象外.Visible = (clickedButton._My文字列 = "暫定")
            End If

            ' ステータス初期化
            Me.mプラン状態の遷移 = CType(Nothing, en.プラン状態の遷移)

            ' 状態に応じた画面構成の作成を行う
            isA1A2A5A6_月単位と回数単位が混在_実績用()

        End With
    End Sub


    ''' <summary>
    ''' Selects, in the current view, the schedule that matches the clicked office unit entry. The
    ''' combo item's internal key is parsed as an index into m事業所別_表示用単位数リスト, and the month-schedule
    ''' list selection is cleared first.
    ''' </summary>
    Private Sub クライアントForm_事業所別単位数リストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        クライアントForm.lst種類別_月間スケジュール.ListIndex = -1

        Dim sel単位数 As c表示用_事業所別単位数 = m事業所別_表示用単位数リスト(FCLib.fc.ToInt(obj.内部キー, False))

        With sel単位数

            ' The schedule view selects by service type, office, service code, start month and
            ' insurer number, and also refreshes the short-term and welfare-equipment view; the
            ' calendar view only selects. For any other view format nothing is selected, but the
            ' list is still refreshed.
            Select Case mView表示形式
                Case en.View表示形式.スケジュール
                    クライアントForm.My月間_スケジュールビュー1.SelectSchedule(.サービス種類, .FK_事業所番号, .サービスコード, .適用開始年月, .証記載保険者番号)
                    クライアントForm.My月間_短期系_福祉用具ビュー1.Refresh()
                Case en.View表示形式.カレンダー
                    クライアントForm.Myビュー_月間_カレンダー1.SelectSchedule(.サービス種類, .FK_事業所番号, .サービスコード, .適用開始年月, .証記載保険者番号)
            End Select
            クライアントForm.lst種類別_月間スケジュール.Refresh()
        End With
    End Sub

End Class
