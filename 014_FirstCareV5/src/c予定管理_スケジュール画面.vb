' Handles the closing of the service-kind balloon on the schedule screen and branches on
' Run.サービス種類吹き出し_戻り値. On Cancel it only restores or drops the edited display item and refreshes
' its view. On Delete it removes matching weekly and monthly rows, plus their linked _医療 rows, and
' rebuilds the month-unit data. On Commit it merges the balloon's schedule into the weekly and
' monthly DB lists, re-derives service codes for related rows and rebuilds the month-unit and _医療
' data. Every non-Cancel result then runs a shared tail that flags the screen as changed, reruns
' calc請求計算 and redraws the active view. All edits land in m請求計算情報 and m請求計算情報_医療, whose plan or
' actual lists are picked by Me.Is実績, and rows are matched by 更新キー.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    ''' <summary>
    ''' 吹き出しが閉じられた後に、吹き出しの戻り値に応じてスケジュールを更新します。
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub サービス種類吹き出し_Closed(ByRef iスケジュールデータ_基本 As c請求_基本)

        ' These two keys become the FK values of the weekly and monthly rows created in the Commit
        ' path, so they are read once, before any list is changed.
        Dim current_Key利用者 As String = Me.mSelected利用者Key
        ' The month-unit object is looked up from the target-month combo by its 内部キー, and its
        ' PK_XXメイン is used as the main key of every new row.
        Dim current_Keyプランまたは実績_メインキー As String = c請求_月単位情報.Find(Me.mCmb対象年月リスト, Me.propSelected_Cmb対象年月.内部キー).PK_XXメイン

        ' This flag is set only when Delete actually removes a weekly or monthly row. It gates the
        ' month-unit rebuild and the final message box.
        Dim isスケジュール削除 As Boolean

        ' The after-cancel action is read only by the Cancel branch, where it decides between
        ' removing the item and restoring its pre-edit values.
        Dim キャンセル後の処理 As FCLib.en.定義_吹き出しキャンセル後の処理

        ''キャンセル後の処理　を初期化
        キャンセル後の処理 = Me.m吹き出しキャンセル後の処理
        ' The field is cleared right after it is read, so a value left by one balloon cannot leak
        ' into the next close.
        Me.m吹き出しキャンセル後の処理 = Nothing

        ' This flag is used only by the Delete branch in the provision-sheet view, to limit
        ' deletion to rows on the service days flagged in the balloon's date list.
        Dim Isフラグ_提供票で右クリックによる吹き出し表示 As Boolean
        Isフラグ_提供票で右クリックによる吹き出し表示 = Me.mIs提供票形式で右クリックによる吹き出し表示
        ' The field is reset for the same one-shot reason as m吹き出しキャンセル後の処理 above.
        Me.mIs提供票形式で右クリックによる吹き出し表示 = False

        ''管理用変数初期化（小規模通所の種別）
        Me.m小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義

        ' On Cancel nothing in the billing lists is recalculated. The only list change is dropping
        ' a tentative row created on the provision sheet; everything else is display restoration.
        If Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.Cancel Then
            ' This is filled by one of the three display modes below. The loop that follows
            ' searches it for the item whose 更新キー matches m吹き出し表示用データ.
            Dim iスケジュールリスト As List(Of c表示用スケジュール_共通) = Nothing

            ' Each display mode keeps its own list of display items, so the list that holds the
            ' edited item depends on the current mode.
            Select Case Me.mView表示形式
                Case FCLib.en.View表示形式.週間
                    iスケジュールリスト = クライアントForm.My週間ビュー1._My表示ViewManager.表示用スケジュールリスト
                ' The monthly mode has two views. The short-term/welfare-equipment view is taken
                ' as the source when any of its items is in the Checked state; otherwise the
                ' ordinary monthly view is used.
                Case FCLib.en.View表示形式.月間_期間あり福祉用具
                    '<---------月間ビューの2種類(StaticVeiwと通常ビュー)のうち、どちらから操作しているのか判断 
                    Dim toDel_Flag_月間_期間あり As Boolean = False
                    ' This list is checked first. One Checked item is enough to decide, hence the
                    ' Exit For.
                    iスケジュールリスト = クライアントForm.My月間_短期系_福祉用具ビュー1._My表示ViewManager.表示用スケジュールリスト
                    For Each iチェック済み As c表示用スケジュール_共通 In iスケジュールリスト
                        If iチェック済み.Isボタン_状態 = FCLib.en.ボタン_状態.ボタン状態_Checked Then
                            toDel_Flag_月間_期間あり = True
                            Exit For
                        End If
                    Next

                    ' Example: if no item in the short-term view is Checked, the flag stays False
                    ' and the search moves to My月間_スケジュールビュー1's list.
                    If toDel_Flag_月間_期間あり = False Then
                        iスケジュールリスト = クライアントForm.My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト
                    End If
                    '<------------------------------------------------------------
                Case FCLib.en.View表示形式.提供票表右
                    ' The provision sheet has no display-item list of its own here, so it works on
                    ' the monthly DB list, using plan or actual according to Is実績.
                    Dim iリスト = m請求計算情報.DB月間プラン_リスト
                    If Me.Is実績 Then iリスト = m請求計算情報.DB月間実績_リスト

                    ' The row with the balloon's 更新キー is found, and it is removed only when it was
                    ' a tentative new row created on the sheet. An existing row that was being
                    ' edited is left as it was.
                    For Each xスケジュールデータ As c月間DB_データ In iリスト
                        If (m吹き出し表示用データ.更新キー = xスケジュールデータ.更新キー) Then
                            If xスケジュールデータ.Is提供票で仮の新規スケジュール Then
                                iリスト.Remove(xスケジュールデータ)
                            End If
                            ' The loop exits right after the match. This also keeps the
                            ' enumeration from continuing over a list that Remove has just
                            ' changed, which would throw InvalidOperationException.
                            Exit For
                        End If
                    Next
                    クライアントForm.Myビュー_提供票1.Refresh()

                    ' An empty list makes the common loop below find nothing, because the sheet
                    ' has already been handled and refreshed above.
                    iスケジュールリスト = New List(Of c表示用スケジュール_共通)
            End Select

            ' Only the first item with the matching 更新キー is handled. The Exit For at the end of
            ' the match both ends the search and avoids enumerating after Remove.
            For Each itemR As c表示用スケジュール_共通 In iスケジュールリスト
                If (m吹き出し表示用データ.更新キー = itemR.更新キー) Then
                    ' キャンセル後の処理 equal to キャンセル discards the item outright. Any other value keeps
                    ' it and rolls back its time and weekday.
                    If キャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.キャンセル Then
                        iスケジュールリスト.Remove(itemR)
                    Else
                        With itemR
                            ' A null pre-edit start time leaves the item's current times and
                            ' weekday untouched. Otherwise start, end and weekday are restored
                            ' together so they stay consistent.
                            If (FCLib.mAdo.isNullDate(.更新直前_開始時間) = False) Then
                                '--- 新規追加された項目等
                                .サービス開始日時 = .更新直前_開始時間
                                .サービス終了日時 = .更新直前_終了時間
                                .対象_曜日 = .更新直前_曜日
                            End If

                            ' The editing flag is cleared in the restore branch so the view no
                            ' longer draws the item as being changed.
                            .Is変更中スケジュール = False
                        End With
                    End If

                    ' Only the view that holds the item is refreshed and focused. In monthly mode
                    ' this is chosen per item, because period-type and 小規模多機能 stay items are drawn
                    ' in the short-term/welfare-equipment view.
                    Select Case Me.mView表示形式
                        Case FCLib.en.View表示形式.週間
                            クライアントForm.My週間ビュー1.Refresh()
                            クライアントForm.My週間ビュー1.Focus()
                        Case FCLib.en.View表示形式.月間_期間あり福祉用具
                            '--- 期間ありスケジュールの場合
                            If itemR.Is期間あり_スケジュール = True OrElse itemR.Is小規模多機能_宿泊スケジュール = True Then
                                クライアントForm.My月間_短期系_福祉用具ビュー1.Refresh()
                                クライアントForm.My月間_短期系_福祉用具ビュー1.Focus()
                            Else
                                クライアントForm.My月間_スケジュールビュー1.Refresh()
                                クライアントForm.My月間_スケジュールビュー1.Focus()
                            End If

                        Case FCLib.en.View表示形式.提供票表右
                            クライアントForm.Myビュー_提供票1.Refresh()
                            クライアントForm.Myビュー_提供票1.Focus()
                    End Select

                    ' Exit For is required after the Remove above, and it also stops at the first
                    ' match when several items share a key.
                    Exit For

                End If
            Next
        Else
            ' Every non-Cancel value reaches this branch. Delete and Commit are tested by separate
            ' Ifs, and the shared tail after them runs for both, as well as for any other return
            ' value.
            isスケジュール削除 = False
            ' In the Delete path, rows are first collected and only then removed, so no list is
            ' changed while it is being enumerated.
            If (Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.Delete) Then

                ''削除する場合は、週間も同時に削除をする
                Dim s週間削除リスト As New List(Of c週間DB_データ)

                ''週間ビューの場合には、まず週間削除用のリストを作成する
                If Me.mView表示形式 = FCLib.en.View表示形式.週間 Then
                    ' Only the weekly view deletes weekly plan rows. Every row that
                    ' Equals_スケジュール一致 matches with the balloon data (second argument False) is
                    ' collected, so one delete can remove several weekday rows.
                    For Each 週間情報アイテム In m請求計算情報.DB週間プラン_リスト
                        If 週間情報アイテム.Equals_スケジュール一致(Run.サービス種類吹き出し_スケジュールデータ, False) Then
                            s週間削除リスト.Add(週間情報アイテム)
                        End If
                    Next

                    ' Each collected weekly row is removed together with its linked _医療_週間DB_データ,
                    ' so the _医療 weekly list never keeps an entry whose weekly row is gone.
                    For Each d In s週間削除リスト
                        m請求計算情報.DB週間プラン_リスト.Remove(d)

                        If d._医療_週間DB_データ IsNot Nothing Then
                            m請求計算情報_医療.DB週間予定_リスト.Remove(d._医療_週間DB_データ)
                        End If

                        isスケジュール削除 = True
                    Next

                End If

                ' Monthly rows to delete build up here during the loop below and are removed only
                ' after it ends.
                Dim s月間削除リスト As New List(Of c月間DB_データ)

                ' The plan or actual monthly list is both the source that is searched and the list
                ' that is later removed from.
                Dim current_月間スケジュールリスト = m請求計算情報.DB月間プラン_リスト
                If (Me.Is実績) Then current_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト

                '削除スケジュールリストの作成
                For Each 月間情報アイテム In current_月間スケジュールリスト

                    ' On the provision sheet, welfare-equipment rows are deleted one by one by
                    ' 更新キー. Other rows are matched as a sheet line through
                    ' Equals_提供票_行削除用_スケジュール一致, so one delete can remove many dated rows.
                    If Me.mView表示形式 = FCLib.en.View表示形式.提供票表右 Then
                        ''提供票の場合は、サービス種類単位で削除は困る

                        If 月間情報アイテム.Is福祉用具 Then
                            If 月間情報アイテム.更新キー = Run.サービス種類吹き出し_スケジュールデータ.更新キー Then
                                s月間削除リスト.Add(月間情報アイテム)
                            End If
                        Else
                            ' The item itself is passed as the second argument, so the comparison
                            ' runs between the balloon's schedule data and this row.
                            If 月間情報アイテム.Equals_提供票_行削除用_スケジュール一致(Run.サービス種類吹き出し_スケジュールデータ, 月間情報アイテム) Then

                                ' When the balloon was opened by right-click on the sheet, a
                                ' matched row is kept only if its start day is one of the days
                                ' flagged in the balloon's date list.
                                If Isフラグ_提供票で右クリックによる吹き出し表示 Then

                                    ''確認するスケジュールが「その月のサービス提供日」と一致するかどうか
                                    Dim flg_Check_その月のサービス提供日 As Boolean = False
                                    ' Days 1 to 31 are scanned. A row passes when サービス日(0, i_日) is
                                    ' greater than 0 for the same i_日 that fc.d日付関係.日付D_Int
                                    ' returns for the row's start. Example: if サービス日(0, 5) is 1
                                    ' and that value is 5, the row passes; if サービス日(0, 6) is 0 and
                                    ' that value is 6, it does not.
                                    For i_日 As Integer = 1 To 31
                                        If 0 < Run.サービス種類吹き出し_スケジュールデータ.日付リスト.サービス日(0, i_日) AndAlso fc.d日付関係.日付D_Int(月間情報アイテム.サービス開始日時) = i_日 Then
                                            flg_Check_その月のサービス提供日 = True
                                            Exit For
                                        End If
                                    Next

                                    If flg_Check_その月のサービス提供日 Then

                                    Else

                                        ' Continue For skips this row entirely, including the
                                        ' remaining-row copy and the 減算日割り update at the end of
                                        ' the loop body.
                                        Continue For
                                    End If
                                End If

                                ' In actual mode, day-care-type rows are deleted only when
                                ' is通所系サービス削除可 allows it for the row's start time. Otherwise the
                                ' row silently stays.
                                If Me.Is実績 AndAlso 月間情報アイテム.Is通所系スケジュール Then
                                    '// --- 実績の場合に通所系が削除可であれば削除
                                    If Me.is通所系サービス削除可(月間情報アイテム.サービス開始日時, False, "") Then
                                        s月間削除リスト.Add(月間情報アイテム)
                                    End If

                                Else
                                    s月間削除リスト.Add(月間情報アイテム) '削除する
                                End If
                            End If
                        End If
                    ElseIf Me.mView表示形式 = FCLib.en.View表示形式.週間 Then
                        ' In the weekly view, monthly rows are deleted through the weekly rows
                        ' collected above. A monthly row is added once for every deleted weekly
                        ' row that Equals_スケジュール一致 matches.
                        If s週間削除リスト.Count > 0 Then
                            For Each week In s週間削除リスト
                                If 月間情報アイテム.Equals_スケジュール一致(week) Then
                                    s月間削除リスト.Add(月間情報アイテム)
                                End If
                            Next

                        End If

                    Else '月間カレンダーの時
                        ''月間カレンダーの場合は左クリックなので、必ず１つだけ削除とする
                        If (月間情報アイテム.更新キー = Run.サービス種類吹き出し_スケジュールデータ.更新キー) Then
                            If Me.Is実績 AndAlso 月間情報アイテム.Is通所系スケジュール Then
                                '// --- 実績の場合に通所系が削除可であれば削除
                                If Me.is通所系サービス削除可(月間情報アイテム.サービス開始日時, False, "") Then
                                    s月間削除リスト.Add(月間情報アイテム)
                                End If

                            Else
                                s月間削除リスト.Add(月間情報アイテム) '削除する
                            End If
                        End If

                    End If

                    ''月間・週間共通

                    Dim instSubRemoveキャッシュリスト = New List(Of c月間DB_データ) 'コレクション更新を切り離すため

                    ' A separate copy is built because current_月間スケジュールリスト is being enumerated by
                    ' the outer loop. Removing from it here would throw.
                    For Each d In current_月間スケジュールリスト
                        instSubRemoveキャッシュリスト.Add(d) ''スケジュールリストから取得
                    Next

                    ' The copy becomes the month as it would look without the rows collected so
                    ' far, and it is passed below as the list of remaining rows.
                    For Each r In s月間削除リスト
                        instSubRemoveキャッシュリスト.Remove(r) '削除スケジュールリストから対象を除外する
                    Next

                    '--- 減算の日割用情報クラスの更新
                    Dim current_月単位情報_Pro実績 = m請求計算情報.DB月単位情報_プラン
                    If Me.Is実績 Then current_月単位情報_Pro実績 = m請求計算情報.DB月単位情報_実績

                    ' This sits inside the outer loop, so for each monthly row visited the update
                    ' is re-applied for every row collected up to that point, each time with the
                    ' current remaining-row copy.
                    For Each r In s月間削除リスト
                        current_月単位情報_Pro実績.s_Setスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(instSubRemoveキャッシュリスト, r)
                    Next

                Next

                ''■　月間スケジュールリスト(List(Of 月間情報))の削除を行う
                For Each 月間情報アイテム In s月間削除リスト
                    ' Removal happens only after enumeration has finished. Each monthly row also
                    ' drops its linked _医療 monthly row from the plan or actual _医療 list chosen by
                    ' Is実績.
                    current_月間スケジュールリスト.Remove(月間情報アイテム)

                    If 月間情報アイテム._医療_月間DB_データ IsNot Nothing Then
                        Dim current_月間スケジュールリスト_医療 = m請求計算情報_医療.DB月間予定_リスト
                        If Me.Is実績 Then current_月間スケジュールリスト_医療 = m請求計算情報_医療.DB月間実績_リスト
                        current_月間スケジュールリスト_医療.Remove(月間情報アイテム._医療_月間DB_データ)
                    End If
                    ' The flag is set for each removed monthly row as well as for each removed
                    ' weekly row. An empty collection leaves it False, so the rebuild and the
                    ' message are skipped.
                    isスケジュール削除 = True

                Next

                If isスケジュール削除 Then
                    Dim 再設定用月間リスト As List(Of c月間DB_データ)
                    Dim current_月単位情報_Pro実績 As c請求_月単位情報 = Nothing
                    Dim current_月単位情報_Pro実績_医療 As c医療_請求_月単位情報 = Nothing

                    ' Outside the weekly view, the plan or actual month-unit object is rebuilt
                    ' from the list after removal. In the weekly view this step is skipped and
                    ' current_月単位情報_Pro実績 stays Nothing.
                    If isスケジュール削除 AndAlso (Me.mView表示形式 <> FCLib.en.View表示形式.週間) Then
                        '' 月の月単位情報を再設定する
                        再設定用月間リスト = m請求計算情報.DB月間プラン_リスト
                        current_月単位情報_Pro実績 = m請求計算情報.DB月単位情報_プラン
                        If (Me.Is実績) Then
                            '//--- 実績の場合は実績情報をセット
                            再設定用月間リスト = m請求計算情報.DB月間実績_リスト
                            current_月単位情報_Pro実績 = m請求計算情報.DB月単位情報_実績
                        End If

                        current_月単位情報_Pro実績.Set月単位情報_再設定(再設定用月間リスト)
                    End If

                    ' The _医療 side is rebuilt only when IsDebug_訪問看護_医療保険 is on. The list is
                    ' sorted with cソート_医療_月間_値比較 before Set月単位情報_再設定 reads it.
                    If isスケジュール削除 AndAlso mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                        Dim current_月間予定_リスト_医療 = m請求計算情報_医療.DB月間予定_リスト
                        current_月単位情報_Pro実績_医療 = m請求計算情報_医療.DB月単位情報_予定
                        If (Me.Is実績) Then
                            current_月間予定_リスト_医療 = m請求計算情報_医療.DB月間実績_リスト
                            current_月単位情報_Pro実績_医療 = m請求計算情報_医療.DB月単位情報_実績
                        End If

                        current_月間予定_リスト_医療.Sort(New cソート_医療_月間_値比較)
                        If Me.Is実績 Then
                            '//--- 実績の場合
                            current_月単位情報_Pro実績_医療.Set月単位情報_再設定(current_月間予定_リスト_医療, FCLib.en.プランまたは実績.実績, Nothing, Nothing, Nothing)
                        Else
                            current_月単位情報_Pro実績_医療.Set月単位情報_再設定(current_月間予定_リスト_医療, FCLib.en.プランまたは実績.プラン, Nothing, Nothing, Nothing)
                        End If

                        ' The duplicate-addition check needs both month-unit objects. In the
                        ' weekly view the care-side one was never set, so the check is skipped
                        ' there.
                        If current_月単位情報_Pro実績 IsNot Nothing Then f_Check加算重複_訪問看護(current_月単位情報_Pro実績, current_月単位情報_Pro実績_医療)
                    End If
                End If

                ''通所系サービスの減算行は必要なし
                Call s_delete定期巡回_通所利用減算行()

                ''訪問看護の医療在宅減算は必要なし
                Call s_delete複合型サービス_医療特別指示書減算行()

                ''定期巡回の訪問看護在宅医療の特別減算があれば削除する
                Call s_delete訪問看護の定期巡回_特別指示減算行()

                ' The weekly view is redrawn from DB週間プラン_リスト right away, because weekly rows may
                ' have been removed above.
                If Me.mView表示形式 = FCLib.en.View表示形式.週間 Then Call dispView週間(c表示用スケジュール_共通.Create週間スケジュールリスト(m請求計算情報.DB週間プラン_リスト))
            End If

            ' The Commit path writes the balloon's schedule into the weekly and monthly lists,
            ' then re-derives dependent codes and month-unit data.
            If Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.Commit Then

                ' This integer kind is read only near the end of the Commit path, to decide
                ' whether a missing base row for kind 71 must be created.
                Dim intサービス種類 As Integer = fc.ToInt(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, False)

                ''追加される週間スケジュールがあればここに
                Dim i週間スケジュールデータ As c週間DB_データ = Nothing
                Dim str初期表示編集_対象曜日 As String = ""
                Dim str更新後編集_対象曜日 As String = ""
                Dim リスト編集_対象曜日 As New List(Of String)

                ' These two dates are set only when the weekly rows come from a _医療 nursing
                ' schedule.
                Dim d対象終了年月日 As Date = Nothing
                Dim d対象開始年月日 As Date = Nothing

                ' Period schedules covered by insurance take their own update route, and none of
                ' the weekly or monthly merge logic below runs for them.
                If Run.サービス種類吹き出し_スケジュールデータ.Is保険外サービス = False AndAlso Run.サービス種類吹き出し_スケジュールデータ.Is期間あり_スケジュール Then
                    Call サービス種類吹き出し_期間ありスケジュールの更新(iスケジュールデータ_基本)

                    ' A period schedule that is both Is夜間訪問_基本_スケジュール and Is日割タイプ recomputes the
                    ' month-unit values and the 日割 rows. Any other period schedule only spreads
                    ' its office setting over the whole month's list.
                    If Run.サービス種類吹き出し_スケジュールデータ.Is夜間訪問_基本_スケジュール AndAlso Run.サービス種類吹き出し_スケジュールデータ.Is日割タイプ Then
                        Dim temp_月単位情報 As c請求_月単位情報 = c請求_月単位情報.Find(Me.mCmb対象年月リスト, Me.propSelected_Cmb対象年月.内部キー)
                        With temp_月単位情報
                            Dim temp_月間スケジュールリスト As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                            If (Me.Is実績) Then temp_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト

                            .Set月単位情報_吹き出しClosed直後(iスケジュールデータ_基本, temp_月間スケジュールリスト)
                            If Run.サービス種類吹き出し_スケジュールデータ.Is日割タイプ Then .Make日割1_3(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, m請求計算情報, temp_月間スケジュールリスト)
                        End With
                    Else
                        Dim temp_事業所体制_月単位情報 As c請求_月単位情報 = c請求_月単位情報.Find(Me.mCmb対象年月リスト, Me.propSelected_Cmb対象年月.内部キー)
                        Dim temp_事業所体制_月間スケジュールリスト As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                        If (Me.Is実績) Then temp_事業所体制_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト

                        temp_事業所体制_月単位情報.s_Set吹き出しClosed直後の事業所体制値を月全体に反映(Run.サービス種類吹き出し_スケジュールデータ, temp_事業所体制_月間スケジュールリスト)
                    End If
                Else

                    ' In the weekly view, the pre-edit weekday is kept and the new weekday is
                    ' recorded only if it differs. If the two are equal, str更新後編集_対象曜日 stays
                    ' empty.
                    With m吹き出し表示用データ
                        If (Me.mView表示形式 = FCLib.en.View表示形式.週間) Then
                            str初期表示編集_対象曜日 = .更新直前_曜日
                            If (.更新直前_曜日 <> .対象_曜日) Then
                                str更新後編集_対象曜日 = .対象_曜日
                            End If
                        End If
                        .Is変更中スケジュール = False
                    End With

                    ''通常のスケジュール
                    i週間スケジュールデータ = New c週間DB_データ
                    With i週間スケジュールデータ
                        ._対象年月 = fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                        .更新キー = System.Guid.NewGuid.ToString
                        .FK_利用者 = current_Key利用者
                        .FK_プラン_メイン = current_Keyプランまたは実績_メインキー
                    End With

                    ' Only the weekly view rebuilds weekly rows. The other views go straight to
                    ' the monthly merge.
                    If (Me.mView表示形式 = FCLib.en.View表示形式.週間) Then
                        ''週間表示の場合、週間スケジュールは全情報を画面上から取得をする

                        Dim b共通情報更新フラグ As Boolean = False

                        ''画面の週間データを取得する.
                        ''(吹き出し入力値を反映する)
                        For Each i週間スケジュール情報 In m請求計算情報.DB週間プラン_リスト
                            ' When an existing weekly row has the edited key, the template is
                            ' cloned from it and given that row's key. The merge then refers to
                            ' the existing row rather than the fresh GUID.
                            If m吹き出し表示用データ.更新キー = i週間スケジュール情報.更新キー Then
                                i週間スケジュールデータ.Clone(i週間スケジュール情報)
                                i週間スケジュールデータ.更新キー = i週間スケジュール情報.更新キー

                                With m吹き出し表示用データ
                                    ' For a row that existed before, a change of start, end,
                                    ' service code or weekday clears the weekly row's helper
                                    ' assignment. Example: moving a visit from one weekday to
                                    ' another clears it, while reopening and committing unchanged
                                    ' keeps it.
                                    If (FCLib.mAdo.isNullDate(.更新直前_開始時間) = False) Then
                                        '--- 新規追加スケジュールじゃない場合
                                        If (.サービス開始日時 = .更新直前_開始時間 AndAlso .サービス終了日時 = .更新直前_終了時間 AndAlso .サービスコード = .更新直前_HA_サービスコード) AndAlso (.対象_曜日 = .更新直前_曜日) Then
                                            '--- 期間/サービスコード/曜日に変更がない場合
                                        Else
                                            '--- 新規追加ではないため既存のヘルパーアサインを削除する
                                            For Each week In m請求計算情報.DB週間プラン_リスト
                                                If .更新キー = week.更新キー Then
                                                    week.Clearヘルパーアサイン情報()
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    End If
                                End With

                                b共通情報更新フラグ = True
                                Exit For
                            End If
                        Next

                        '--- 新規スケジュールの週間情報を取得
                        Dim リスト_週間DB As List(Of c週間DB_データ) = Nothing

                        ' A nursing schedule that carries a _医療 schedule builds its weekly rows
                        ' from that medical data, and the first row's _医療 part gets the code and
                        ' the name looked up with the service code prefixed by 13.
                        If TypeOf (Run.サービス種類吹き出し_スケジュールデータ) Is c月間スケジュール13_訪問看護 AndAlso TryCast(Run.サービス種類吹き出し_スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール IsNot Nothing Then
                            リスト_週間DB = c医療_週間DB_データ.Makeスケジュールから週間リスト作成(TryCast(Run.サービス種類吹き出し_スケジュールデータ, c月間スケジュール13_訪問看護))

                            If 0 < リスト_週間DB.Count Then
                                With TryCast(Run.サービス種類吹き出し_スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール
                                    リスト_週間DB(0)._医療_週間DB_データ.対象_サービスコード = リスト_週間DB(0).対象_サービスコード

                                    Dim sサービス名称 = ""
                                    Dim i単位数 = 0

                                    Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(リスト_週間DB(0).サービス開始日時, "13" & リスト_週間DB(0).対象_サービスコード,
                                                                                         sサービス名称, i単位数, Date.MinValue, "")

                                    リスト_週間DB(0)._医療_週間DB_データ.対象_サービスコード名称 = sサービス名称
                                End With

                                ' The first weekly row's start and end are kept here.
                                d対象開始年月日 = リスト_週間DB(0).サービス開始日時
                                d対象終了年月日 = リスト_週間DB(0).サービス終了日時

                            End If

                        Else
                            リスト_週間DB = Run.サービス種類吹き出し_スケジュールデータ.スケジュールから週間DBデータリスト作成()
                        End If

                        '--- サービス曜日が異なる場合は対象日として週間リストに追加する
                        For Each temp週間スケジュール As c週間DB_データ In リスト_週間DB
                            ' The first character of each new row's weekday is compared with that
                            ' of the updated weekday, and differing ones are added. Example: new
                            ' rows on two weekdays with the updated weekday equal to one of them
                            ' adds only the other. With an empty updated weekday, every row's
                            ' character is added.
                            If Mid(temp週間スケジュール.対象_曜日, 1, 1) <> Mid(str更新後編集_対象曜日, 1, 1) Then
                                リスト編集_対象曜日.Add(Mid(temp週間スケジュール.対象_曜日, 1, 1))
                            End If
                        Next

                        ''今回のスケジュールと同じサービス種類の週間DBをマージする
                        c週間DB_データ.週間DBリストのマージ(i週間スケジュールデータ, リスト編集_対象曜日, m請求計算情報.DB週間プラン_リスト, リスト_週間DB)

                        ''再度のビュー表示 
                        Dim iスケジュールリスト As List(Of c表示用スケジュール_共通) = c表示用スケジュール_共通.Create週間スケジュールリスト(m請求計算情報.DB週間プラン_リスト)

                        Call dispView週間(iスケジュールリスト)

                    End If

                    ' This monthly template carries a fresh key and the current FKs. The
                    ' view-specific code below may overwrite it from the edited row before it goes
                    ' to the monthly merge.
                    Dim newスケジュールデータ As New c月間DB_データ
                    With newスケジュールデータ
                        .更新キー = System.Guid.NewGuid.ToString
                        .FK_XXメイン = current_Keyプランまたは実績_メインキー
                        .FK_利用者 = current_Key利用者
                    End With

                    Dim isフラグ_週間スケジュール_対象スケジュールあり As Boolean = False

                    Select Case Me.mView表示形式
                        Case FCLib.en.View表示形式.週間
                            ' The template is filled only when the weekly row has a non-empty
                            ' service kind. In that case key fields, times and office are copied
                            ' from the weekly row.
                            If i週間スケジュールデータ.対象_サービス種類 <> "" Then
                                With newスケジュールデータ
                                    .FK_利用者 = i週間スケジュールデータ.FK_利用者
                                    .FK_XXメイン = i週間スケジュールデータ.FK_プラン_メイン
                                    .対象_サービス種類 = i週間スケジュールデータ.対象_サービス種類
                                    .対象_サービスコード = i週間スケジュールデータ.対象_サービスコード
                                    .対象_7X_小規模多機能_サービス種別 = i週間スケジュールデータ.対象_7X_小規模多機能_サービス種別
                                    .対象_13_サービス種別 = i週間スケジュールデータ.対象_13_サービス種別
                                    .サービス開始日時 = i週間スケジュールデータ.サービス開始日時
                                    .サービス終了日時 = i週間スケジュールデータ.サービス終了日時
                                    .FK_サービス事業所 = i週間スケジュールデータ.FK_サービス事業所
                                End With
                                isフラグ_週間スケジュール_対象スケジュールあり = True
                            End If

                        Case FCLib.en.View表示形式.月間_期間あり福祉用具
                            Dim current_月間スケジュールリスト = m請求計算情報.DB月間プラン_リスト

                            If (Me.Is実績) Then current_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト

                            For Each i月間スケジュール情報 In current_月間スケジュールリスト

                                ' In monthly mode, the template is cloned from the edited monthly
                                ' row and keeps that row's 更新キー.
                                If m吹き出し表示用データ.更新キー = i月間スケジュール情報.更新キー Then
                                    newスケジュールデータ.Clone(i月間スケジュール情報)
                                    newスケジュールデータ.更新キー = i月間スケジュール情報.更新キー
                                    isフラグ_週間スケジュール_対象スケジュールあり = True
                                    Exit For
                                End If

                            Next

                        Case FCLib.en.View表示形式.提供票表右
                            Dim current_月間スケジュールリスト As List(Of c月間DB_データ)
                            current_月間スケジュールリスト = m請求計算情報.DB月間プラン_リスト
                            If (Me.Is実績) Then current_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト

                            ' Every row visited has its tentative-sheet flag cleared. Because the
                            ' loop exits at the match, rows after the edited one keep their flag.
                            For Each i月間スケジュール情報 In current_月間スケジュールリスト
                                i月間スケジュール情報.Is提供票で仮の新規スケジュール = False
                                If m吹き出し表示用データ.更新キー = i月間スケジュール情報.更新キー Then
                                    newスケジュールデータ.Clone(i月間スケジュール情報)
                                    newスケジュールデータ.更新キー = i月間スケジュール情報.更新キー
                                    isフラグ_週間スケジュール_対象スケジュールあり = True
                                    Exit For
                                End If
                            Next
                    End Select

                    Dim temp月間スケジュールリスト As List(Of c月間DB_データ) = Nothing

                    ' The new monthly rows come from the _医療 nursing schedule when one exists,
                    ' built with the template's key, the user and main keys, the balloon's start
                    ' and end and its date list. Otherwise the balloon data builds them itself.
                    If TypeOf (Run.サービス種類吹き出し_スケジュールデータ) Is c月間スケジュール13_訪問看護 AndAlso TryCast(Run.サービス種類吹き出し_スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール IsNot Nothing Then

                        temp月間スケジュールリスト = c月間スケジュール13_訪問看護.医療訪問看護_月間スケジュール_リスト作成(TryCast(Run.サービス種類吹き出し_スケジュールデータ, c月間スケジュール13_訪問看護)._医療_訪問看護スケジュール,
                                                                             newスケジュールデータ.更新キー, current_Key利用者, current_Keyプランまたは実績_メインキー,
                                                                             Run.サービス種類吹き出し_スケジュールデータ.サービス開始_日時, Run.サービス種類吹き出し_スケジュールデータ.サービス終了_日時,
                                                                             Run.サービス種類吹き出し_スケジュールデータ.日付リスト)
                    Else
                        temp月間スケジュールリスト = Run.サービス種類吹き出し_スケジュールデータ.スケジュールから月間DBデータリスト作成(current_Key利用者, current_Keyプランまたは実績_メインキー)

                        Dim temp_月間スケジュールリスト As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                        If (Me.Is実績) Then temp_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト
                    End If

                    ' 元のキャッシュリスト is the plan or actual monthly list that the merge writes into and
                    ' that all later recalculation reads.
                    Dim 元のキャッシュリスト = m請求計算情報.DB月間プラン_リスト

                    If (Me.Is実績) Then
                        元のキャッシュリスト = m請求計算情報.DB月間実績_リスト

                        '// --- 追加・更新等々で初期化してしまった課金情報リストの引継ぎ
                        For Each d In 元のキャッシュリスト
                            If d.更新キー = Run.サービス種類吹き出し_スケジュールデータ.更新キー Then

                                For Each t In temp月間スケジュールリスト
                                    t.課金情報_リスト = d.課金情報_リスト
                                Next

                                Exit For
                            End If
                        Next

                        '// 実績では常に月初になるので比較は考えなくてよい。
                        For Each b As c月間DB_データ In temp月間スケジュールリスト
                            If "" = b.課金情報_リスト OrElse b.Is単独算定可能スケジュール Then
                                Dim td_当月月初 As Integer = fc.d日付関係.西暦YM_Int(Me.propSelected_対象年月_年月日)

                                b.Set実績付帯サービス(Nothing, td_当月月初)
                            End If
                        Next
                    End If

                    If Me.Is実績 Then
                        '//-- 実績時のアサインの再設定

                        Dim current月内_月間DB実績_リスト As List(Of c月間DB_データ) = (From x In m請求計算情報.DB月間実績_リスト Where x.IsサービスDB実績_ある).ToList()

                        ' Each new row looks for the first actual row whose start falls on the
                        ' same day. Staff IDs 1 to 4 and the confirmation flag are copied only if
                        ' that first match has flag "1". Example: if the first same-day row has
                        ' "0", nothing is copied, even when a later same-day row has "1".
                        For Each s対象月間DB As c月間DB_データ In temp月間スケジュールリスト
                            For Each at実績DB As c月間DB_データ In current月内_月間DB実績_リスト
                                If fc.d日付関係.西暦YMD(s対象月間DB.サービス開始日時) = fc.d日付関係.西暦YMD(at実績DB.サービス開始日時) Then
                                    If at実績DB.アサインPro実績_確認済フラグ = "1" Then
                                        s対象月間DB.担当者_ID1 = at実績DB.担当者_ID1
                                        s対象月間DB.担当者_ID2 = at実績DB.担当者_ID2
                                        s対象月間DB.担当者_ID3 = at実績DB.担当者_ID3
                                        s対象月間DB.担当者_ID4 = at実績DB.担当者_ID4
                                        s対象月間DB.アサインPro実績_確認済フラグ = at実績DB.アサインPro実績_確認済フラグ
                                    End If
                                    Exit For
                                End If
                            Next
                        Next
                    End If

                    ' The monthly merge runs only when rows were produced. It receives the
                    ' pre-edit weekday, the template, the differing weekdays, the target list and
                    ' the new rows.
                    If 0 < temp月間スケジュールリスト.Count Then
                        ''月間DBは現在修正中の条件下で削除後追加するようにする
                        c月間DB_データ.月間DBリストのマージ(str初期表示編集_対象曜日, newスケジュールデータ, リスト編集_対象曜日, 元のキャッシュリスト, temp月間スケジュールリスト)

                    End If

                    ''医療訪問看護　の週間予定を作成する.
                    If (mWelnolio_PropIni.IsDebug_訪問看護_医療保険) Then
                        If TypeOf (iスケジュールデータ_基本) Is c月間スケジュール13_訪問看護 Then
                            If (13 = iスケジュールデータ_基本.intサービス種類) OrElse (63 = iスケジュールデータ_基本.intサービス種類) Then
                                If (Me.mView表示形式 = FCLib.en.View表示形式.週間) Then
                                    '//-- 週間DBから作成する.
                                    m請求計算情報_医療.DB週間予定_リスト.Clear()

                                    For Each i週間スケジュール情報 As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
                                        If (i週間スケジュール情報._医療_週間DB_データ IsNot Nothing) Then
                                            With i週間スケジュール情報._医療_週間DB_データ
                                                .FK_メイン = current_Keyプランまたは実績_メインキー
                                                .FK_利用者 = current_Key利用者
                                                Dim ut利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(current_Key利用者)    ''/ DB読込

                                                .氏名 = ut利用者情報.simei

                                                If "" = .更新キー Then
                                                    .更新キー = System.Guid.NewGuid.ToString
                                                End If
                                            End With

                                            m請求計算情報_医療.DB週間予定_リスト.Add(i週間スケジュール情報._医療_週間DB_データ)
                                        End If
                                    Next
                                End If

                                ' The monthly rows that carry _医療 data are the desired contents of
                                ' the _医療 monthly list.
                                Dim R月間スケジュール As New List(Of c月間DB_データ)

                                '//-- 月間から個別の時間を作成する. --------------------------
                                For Each d In 元のキャッシュリスト
                                    If (d._医療_月間DB_データ IsNot Nothing) Then
                                        R月間スケジュール.Add(d)
                                    End If
                                Next

                                '//-----------------------------------------------------
                                Dim temp月間予定_リスト_医療 = m請求計算情報_医療.DB月間予定_リスト

                                If (Me.Is実績) Then
                                    temp月間予定_リスト_医療 = m請求計算情報_医療.DB月間実績_リスト
                                End If

                                ' Every such row starts as "to add". Rows that match an existing
                                ' _医療 row by key are taken out of this list below.
                                Dim R追加_月間スケジュール = New List(Of c月間DB_データ)

                                ''追加スケジュール判定
                                For Each d In R月間スケジュール
                                    R追加_月間スケジュール.Add(d)
                                Next

                                Dim chk As Integer

                                ''まず既存にあるデータの場合、差し替え、
                                ''ないのであれば、新規作成.
                                For chk = (temp月間予定_リスト_医療.Count - 1) To 0 Step (-1)
                                    Dim rdb As c医療_月間DB_データ = temp月間予定_リスト_医療(chk)
                                    Dim Is_Update As Boolean = False
                                    For Each e In R月間スケジュール
                                        If ("" <> e.更新キー) Then

                                            If (e.更新キー = rdb.更新キー) Then

                                                '一致すればデータの更新を行う
                                                temp月間予定_リスト_医療(chk) = e._医療_月間DB_データ
                                                R追加_月間スケジュール.Remove(e)
                                                Is_Update = True
                                                Exit For

                                            End If

                                        End If
                                    Next
                                    If Is_Update = False Then
                                        temp月間予定_リスト_医療.RemoveAt(chk) ''スケジュールリストから対象を除外する
                                    End If

                                Next
                                ' Rows still left are appended as new _医療 rows, with a GUID when
                                ' their key is empty and with start and end copied from the
                                ' monthly row.
                                If 0 < R追加_月間スケジュール.Count Then
                                    ''新規追加はここ
                                    For Each d In R追加_月間スケジュール
                                        Dim temp医療 As c医療_月間DB_データ = d._医療_月間DB_データ
                                        With temp医療
                                            If "" = .更新キー Then .更新キー = System.Guid.NewGuid.ToString

                                            .サービス開始日時 = d.サービス開始日時
                                            .サービス終了日時 = d.サービス終了日時
                                        End With
                                        temp月間予定_リスト_医療.Add(temp医療)
                                    Next
                                End If
                            End If

                        End If

                    End If

                    ' The initial-addition check sees both the rows just built and the whole
                    ' merged list.
                    Call check訪問介護_初回加算(temp月間スケジュールリスト, 元のキャッシュリスト)

                    ' These locals carry settings from the balloon's concrete schedule class into
                    ' the code lookups below. A 日割日数 of Integer.MinValue is the value used when no
                    ' proration applies.
                    Dim temp_73_同一建物減算 As Integer = 0
                    Dim tempサービス種類 As String = ""
                    Dim temp新加算_サービス体制強化区分 As String = ""
                    Dim temp新加算_認知症加算 As String = ""
                    Dim temp新加算_認知症加算区分 As String = ""
                    Dim temp新加算_フラグ As Boolean = False
                    Dim temp_同一建物居住減算適用 As Boolean = False
                    Dim temp新加算_サービス体制強化 As String = ""
                    Dim temp_訪問介護費区分 As String = ""
                    Dim temp_日割日数 As Integer = Integer.MinValue
                    Dim temp_a2_パターン As Integer = 0

                    Dim tempKey_対象_XX_減算指定 As String = ""
                    Dim temp_対象XX_サービス提供体制強化 As String = ""
                    Dim temp_対象XX_介護職員処遇改善加算 As String = ""
                    Dim temp_対象XX_介護職員等特定処遇改善加算 As String = ""
                    Dim temp_同一建物居住減算_人数区分 As String = ""

                    ' Only these service kinds, plus kinds whose text starts with A1 or A2, have
                    ' their related rows' service codes re-derived.
                    If 76 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse 77 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse
                        73 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse 75 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse
                        61 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse 71 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse
                        76 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse
                        "A1" = Mid(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, 1, 2) OrElse
                        "A2" = Mid(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, 1, 2) Then

                        If 76 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 Then
                            ' With Option Strict Off the base-typed balloon data can be assigned
                            ' to the specific class. The cast is checked at run time and throws
                            ' InvalidCastException for an object of another type.
                            Dim temp76 As c月間スケジュール76_定期巡回随時訪問介護看護 = Run.サービス種類吹き出し_スケジュールデータ
                            temp_73_同一建物減算 = temp76._s市町村独自加算
                            tempサービス種類 = temp76._s資格者区分
                            temp_同一建物居住減算適用 = temp76.Is同一建物居住減算
                            temp76 = Nothing
                        ElseIf 77 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse
                            73 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse
                            75 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 Then

                        ElseIf 61 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 Then
                            Dim temp_61 As c月間スケジュール61_予防訪問介護 = Run.サービス種類吹き出し_スケジュールデータ
                            temp新加算_サービス体制強化 = temp_61._s有無_サービス提供責任者減算
                            temp_同一建物居住減算適用 = temp_61.Is同一建物居住減算
                            temp_訪問介護費区分 = temp_61._s訪問介護費区分
                            ' The proration days are end minus start plus one, or Integer.MinValue
                            ' when the start is 0. Example: 10 to 20 gives 11.
                            temp_日割日数 = CInt(IIf(0 = temp_61.日割_サービス開始日付, Integer.MinValue, temp_61.日割_サービス終了日付 - temp_61.日割_サービス開始日付 + 1))
                            temp_61 = Nothing
                        ElseIf "A1" = Mid(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, 1, 2) Then
                            Dim temp_A1 As c月間スケジュールA1_訪問型サービス = Run.サービス種類吹き出し_スケジュールデータ
                            temp新加算_サービス体制強化 = temp_A1._s有無_サービス提供責任者減算
                            temp_同一建物居住減算適用 = temp_A1.Is同一建物居住減算
                            temp_訪問介護費区分 = temp_A1._s訪問介護費区分
                            temp_日割日数 = CInt(IIf(0 = temp_A1.日割_サービス開始日付, Integer.MinValue, temp_A1.日割_サービス終了日付 - temp_A1.日割_サービス開始日付 + 1))
                            temp_A1 = Nothing ''強制メモリ解放
                        ElseIf "A2" = Mid(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, 1, 2) Then
                            Dim temp_A2 As c月間スケジュールA2_訪問型サービス独自 = Run.サービス種類吹き出し_スケジュールデータ
                            temp新加算_サービス体制強化 = temp_A2._s有無_サービス提供責任者減算
                            temp_同一建物居住減算適用 = temp_A2.Is同一建物居住減算
                            temp_訪問介護費区分 = temp_A2._s訪問介護費区分
                            temp_日割日数 = CInt(IIf(0 = temp_A2.日割_サービス開始日付, Integer.MinValue, temp_A2.日割_サービス終了日付 - temp_A2.日割_サービス開始日付 + 1))
                            ' Only A2 uses a pattern value. It is passed to Get_A2_ServiceCode in
                            ' the weekly loop.
                            temp_a2_パターン = temp_A2._sパターン
                            temp_A2 = Nothing ''強制メモリ解放
                        ElseIf 71 = Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 Then
                            Dim temp71 As c月間スケジュール71_夜間訪問介護 = Run.サービス種類吹き出し_スケジュールデータ
                            temp_73_同一建物減算 = temp71._s市町村独自加算
                            temp_訪問介護費区分 = temp71._s訪問介護費区分
                            temp_同一建物居住減算適用 = temp71.Is同一建物居住減算
                            temp_日割日数 = CInt(IIf(0 = temp71.日割_サービス開始日付, Integer.MinValue, temp71.日割_サービス終了日付 - temp71.日割_サービス開始日付 + 1))
                            ' Only kind 71 reads the 20人以上or50人以上 value here.
                            temp_同一建物居住減算_人数区分 = temp71.対象_XX_同一建物居住減算_20人以上or50人以上
                            temp71 = Nothing ''強制メモリ解放
                        End If

                        ' These four values are read for every kind in the group, whichever branch
                        ' ran above.
                        tempKey_対象_XX_減算指定 = Run.サービス種類吹き出し_スケジュールデータ.対象_XX_減算指定
                        temp_対象XX_サービス提供体制強化 = Run.サービス種類吹き出し_スケジュールデータ.対象_XX_サービス提供体制強化
                        temp_対象XX_介護職員処遇改善加算 = Run.サービス種類吹き出し_スケジュールデータ.対象_XX_介護職員処遇改善加算
                        temp_対象XX_介護職員等特定処遇改善加算 = Run.サービス種類吹き出し_スケジュールデータ.対象_XX_介護職員等特定処遇改善加算

                        ' In the weekly view, every weekly plan row of the same kind and office
                        ' takes the balloon's values and gets its code re-derived. The lookups use
                        ' the balloon's settings and the billing month end, not the row's own
                        ' fields.
                        If Me.mView表示形式 = FCLib.en.View表示形式.週間 Then
                            For Each テンポラリ_週間スケジュール In m請求計算情報.DB週間プラン_リスト
                                With テンポラリ_週間スケジュール
                                    If .Intサービス種類 <> Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse .FK_サービス事業所 <> Run.サービス種類吹き出し_スケジュールデータ.FK_事業所 Then

                                    Else

                                        ' Kind 71 stores the value in its own field, while 76 and
                                        ' 73 share the 7X field.
                                        Select Case .Intサービス種類
                                            Case 71
                                                .対象_71_夜間訪問_市町村独自加算 = temp_73_同一建物減算
                                            Case 76, 73
                                                .対象_7X_小規模多機能_市町村独自加算 = temp_73_同一建物減算
                                        End Select

                                        If 76 = .Intサービス種類 Then
                                            .対象_76_訪問介護看護_資格者区分 = tempサービス種類
                                        End If

                                        Dim sサービス名称 = ""
                                        Dim sサービスコード = ""
                                        Dim sガイドライン_特別地域加算 = ""
                                        Dim i日割日数 As Integer = Integer.MinValue
                                        Dim is日割 As Boolean = False

                                        ' The insurance card is taken at the billing month end and
                                        ' supplies the care level for the kind-76 lookup.
                                        Dim ut利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)    ''/ DB読込
                                        Dim 介護保険証情報 As cCashHokensyo = ut利用者情報.GetHokensyoInf(m請求計算情報.請求年月_月末, False, "")

                                        If 76 = .Intサービス種類 Then
                                            Dim s施設区分 As String = c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(.サービスコード名称)
                                            Dim is訪問看護サービス As Boolean = c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(.サービスコード名称)

                                            If 0 < InStr(.対象_サービスコード名称, "同一建物減算") AndAlso 0 < InStr(.対象_サービスコード名称, "日割") Then
                                                i日割日数 = Integer.MinValue
                                            End If

                                            Ver4対応_サービスコード.Get_76_ServiceCode(.対象_76_訪問介護看護_訪問介護看護費区分,
                                                                                     CType(fc.ToInt(.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別),
                                                                                     介護保険証情報.Yokaigodo, tempサービス種類, i日割日数,
                                                                                     .対象_XX_同一建物居住減算_20人以上or50人以上,
                                                                                     m請求計算情報.請求年月_月末, m請求計算情報.請求年月_月末,
                                                                                     sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                        ElseIf 77 = .Intサービス種類 OrElse 73 = .Intサービス種類 OrElse 75 = .Intサービス種類 Then

                                        ElseIf 61 = .Intサービス種類 Then
                                            Ver4対応_サービスコード.Get_61_ServiceCode(temp_訪問介護費区分, i日割日数, temp新加算_サービス体制強化,
                                                                                     m請求計算情報.請求年月_月末, m請求計算情報.請求年月_月末,
                                                                                     sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                        ElseIf "A1" = Mid(.対象_サービス種類, 1, 2) Then
                                            Ver4対応_サービスコード.Get_A1_ServiceCode(temp_訪問介護費区分, i日割日数, temp新加算_サービス体制強化,
                                                                                     temp_同一建物居住減算適用,
                                                                                     m請求計算情報.請求年月_月末, m請求計算情報.請求年月_月末,
                                                                                     sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                        ElseIf "A2" = Mid(.対象_サービス種類, 1, 2) Then
                                            Ver4対応_サービスコード.Get_A2_ServiceCode(temp_訪問介護費区分, i日割日数, temp_a2_パターン,
                                                                                     temp新加算_サービス体制強化, temp_同一建物居住減算適用,
                                                                                     m請求計算情報.請求年月_月末, m請求計算情報.請求年月_月末,
                                                                                     sサービス名称, sサービスコード, sガイドライン_特別地域加算,
                                                                                     .対象_総合事業_保険者番号)
                                        ElseIf 71 = .Intサービス種類 Then
                                            ''夜間対応型について
                                            Ver4対応_サービスコード.Get_71_ServiceCode(temp_訪問介護費区分, .対象_71_夜間訪問_サービス区分, i日割日数,
                                                                                     m請求計算情報.請求年月_月末, m請求計算情報.請求年月_月末,
                                                                                     sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                        End If

                                        ' A lookup that returns an empty code leaves the row's
                                        ' code and name unchanged, so an unmatched combination
                                        ' never blanks an existing code.
                                        If "" <> sサービスコード Then
                                            .対象_サービスコード = sサービスコード
                                            .対象_サービスコード名称 = sサービス名称
                                        End If
                                    End If
                                End With

                            Next

                        End If

                        ' Monthly rows of the same kind and office are re-coded as well, this time
                        ' from each row's own fields, its own start and end, and the insurance
                        ' card at its start.
                        Dim 対象_月間スケジュールリスト As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                        If (Me.Is実績) Then 対象_月間スケジュールリスト = m請求計算情報.DB月間実績_リスト

                        For Each テンポラリ_月間スケジュール In 対象_月間スケジュールリスト

                            With テンポラリ_月間スケジュール
                                If .Intサービス種類 <> Run.サービス種類吹き出し_スケジュールデータ.intサービス種類 OrElse .FK_サービス事業所 <> Run.サービス種類吹き出し_スケジュールデータ.FK_事業所 Then
                                    Continue For
                                End If

                                ' Initial-addition rows are excluded from re-coding.
                                If .Is地域密着型_7X_初期加算行 OrElse .Is地域密着型_7X_初期加算行 Then
                                    Continue For '- 72初期加算行に関しては対象外とする.
                                End If

                                Dim sサービス名称 = ""
                                Dim sサービスコード = ""
                                Dim sガイドライン_特別地域加算 = ""
                                ' Proration is 1 when the current code name contains 日割, else
                                ' Integer.MinValue. Example: a name with 日割 passes 1 to the
                                ' lookup.
                                Dim i日割日数 As Integer = CInt(IIf((0 < InStr(.対象_サービスコード名称, "日割")), 1, Integer.MinValue))
                                Dim is日割 As Boolean = False

                                Dim ut利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)    ''/ DB読込
                                Dim 介護保険証情報 As cCashHokensyo = ut利用者情報.GetHokensyoInf(.サービス開始日時, True, "")

                                If 76 = .Intサービス種類 Then
                                    Dim s施設区分 As String = c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(.サービスコード名称)
                                    Dim is訪問看護サービス As Boolean = c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(.サービスコード名称)
                                    ' Kind-76 rows take the same-building reduction values from
                                    ' the balloon before their lookup, so all rows of that office
                                    ' follow the latest setting.
                                    .対象_XX_同一建物居住減算 = Run.サービス種類吹き出し_スケジュールデータ.対象_XX_同一建物居住減算
                                    .対象_XX_同一建物居住減算_20人以上or50人以上 = Run.サービス種類吹き出し_スケジュールデータ.対象_XX_同一建物居住減算_20人以上or50人以上

                                    Ver4対応_サービスコード.Get_76_ServiceCode(.対象_76_訪問介護看護_訪問介護看護費区分,
                                                                             CType(fc.ToInt(.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別),
                                                                             介護保険証情報.Yokaigodo, .対象_76_訪問介護看護_資格者区分, i日割日数,
                                                                             .対象_XX_同一建物居住減算_20人以上or50人以上,
                                                                             m請求計算情報.請求年月_月末, m請求計算情報.請求年月_月末,
                                                                             sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                ElseIf 77 = .Intサービス種類 OrElse 73 = .Intサービス種類 OrElse 75 = .Intサービス種類 Then

                                ElseIf 61 = .Intサービス種類 Then
                                    Ver4対応_サービスコード.Get_61_ServiceCode(.対象_61_予防訪問介護_介護費区分, i日割日数, temp新加算_サービス体制強化,
                                                                             .サービス開始日時, .サービス終了日時,
                                                                             sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                ElseIf "A1" = Mid(.対象_サービス種類, 1, 2) Then
                                    Ver4対応_サービスコード.Get_A1_ServiceCode(.対象_A1_訪問型サービスみなし_介護費区分, i日割日数, temp新加算_サービス体制強化,
                                                                             temp_同一建物居住減算適用,
                                                                             .サービス開始日時, .サービス終了日時,
                                                                             sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                ElseIf "A2" = Mid(.対象_サービス種類, 1, 2) Then
                                    Ver4対応_サービスコード.Get_A2_ServiceCode(.対象_A2_訪問型サービス独自_介護費区分, i日割日数,
                                                                             .GetA2A6訪問型通所型サービス独自_パターン(),
                                                                             temp新加算_サービス体制強化, temp_同一建物居住減算適用,
                                                                             .サービス開始日時, .サービス終了日時,
                                                                             sサービス名称, sサービスコード, sガイドライン_特別地域加算,
                                                                             .対象_総合事業_保険者番号)
                                ElseIf 71 = .Intサービス種類 Then
                                    ''夜間対応型について
                                    If 2 = fc.ToInt(.対象_71_夜間訪問_介護費区分, False) Then
                                        ' For kind 71, only rows whose 介護費区分 converts to 2 are
                                        ' looked up again.
                                        Ver4対応_サービスコード.Get_71_ServiceCode(.対象_71_夜間訪問_介護費区分, .対象_71_夜間訪問_サービス区分, i日割日数,
                                                                                 .サービス開始日時, .サービス終了日時,
                                                                                 sサービス名称, sサービスコード, sガイドライン_特別地域加算)
                                    End If
                                End If

                                If "" <> sサービスコード Then
                                    .対象_サービスコード = sサービスコード
                                    .対象_サービスコード名称 = sサービス名称
                                End If
                            End With
                        Next

                    End If

                    ' The month-unit object is fetched afresh from the target-month combo for the
                    ' rebuild steps below.
                    Dim 仮_月単位情報_再設定 As c請求_月単位情報 = c請求_月単位情報.Find(Me.mCmb対象年月リスト, Me.propSelected_Cmb対象年月.内部キー)

                    With 仮_月単位情報_再設定
                        If (Me.mView表示形式 = FCLib.en.View表示形式.週間) Then
                            ' The weekly view first feeds the weekly list and the plan monthly
                            ' list to the month-unit object. The common steps follow, and
                            ' Set月単位情報_再設定 comes last so that it sees the results of the earlier
                            ' ones.
                            .Set月単位情報_吹き出しClosed直後_週間スケジュール(iスケジュールデータ_基本,
                                                                              m請求計算情報.DB週間プラン_リスト, m請求計算情報.DB月間プラン_リスト)

                        End If
                        .Set月単位情報_吹き出しClosed直後(iスケジュールデータ_基本, 元のキャッシュリスト)

                        If Run.サービス種類吹き出し_スケジュールデータ.Is日割タイプ Then
                            .Make日割1_3(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, m請求計算情報, 元のキャッシュリスト)
                        End If

                        .Set月単位情報_再設定(元のキャッシュリスト)

                        ' Only plan mode re-derives the codes of 73 and 75 weekly rows. Rows from
                        ' another office than the balloon's are skipped.
                        If (Me.Is実績) Then

                        Else
                            ''小規模多機能の週間予定のサービスコードを再取得する.

                            For Each w As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
                                Select Case w.Intサービス種類
                                    Case 73, 75

                                    Case Else

                                        Continue For
                                End Select
                                If iスケジュールデータ_基本.FK_事業所 <> w.FK_サービス事業所 Then
                                    Continue For '事業所が異なる限り更新を行うべきではない.
                                End If

                                Dim is設定済み = False

                                temp_日割日数 = Integer.MinValue

                                Dim s減算指定 As String = iスケジュールデータ_基本.対象_XX_減算指定
                                Dim s区分1 As String = ""
                                Dim s区分2 As String = ""
                                Dim s区分3 As String = ""

                                Select Case w.Intサービス種類
                                    Case 73

                                        ' The care level is filled per day for indexes 1 up to the
                                        ' month-end value. Days without an insured number stay
                                        ' Nothing. Example: a month-end value of 30 fills indexes
                                        ' 1 to 30 and leaves 31 empty.
                                        Dim temp_73 As New c介護保険_73小規模多機能
                                        Dim t定員区分試し(31) As String

                                        Dim ut利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(w.FK_利用者)    ''/ DB読込

                                        For day定員_loop As Integer = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(仮_月単位情報_再設定.XX_対象年月_Date))
                                            Dim ut月内介護保険証情報 As cCashHokensyo = ut利用者情報.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(仮_月単位情報_再設定.XX_対象年月_Date, day定員_loop), True, "")    ''/ DB読込
                                            If "" <> ut月内介護保険証情報.HihoNo Then
                                                t定員区分試し(day定員_loop) = ut月内介護保険証情報.Yokaigodo
                                            End If
                                        Next
                                        ' The 73 object is set from this single weekly row and the
                                        ' month-unit object, and the master lookup then supplies
                                        ' the code and name written back to the row.
                                        temp_73.s_set週間スケジュール等To介護保険情報(ut利用者情報.PK_Key, True, t定員区分試し,
                                                                                      New List(Of c週間DB_データ)(New c週間DB_データ() {w}), w, 仮_月単位情報_再設定)

                                        c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(temp_73)

                                        w.対象_サービスコード = temp_73.dbMサービスコード
                                        w.対象_サービスコード名称 = temp_73.dbMサービス名称

                                    Case 75

                                        ' Kind 75 follows the same steps with c介護保険_75介護予防小規模多機能.
                                        Dim temp_75_base As New c介護保険_75介護予防小規模多機能
                                        Dim t定員区分試し(31) As String

                                        Dim ut利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(w.FK_利用者)    ''/ DB読込

                                        For day定員_loop As Integer = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(仮_月単位情報_再設定.XX_対象年月_Date))
                                            Dim ut月内介護保険証情報 As cCashHokensyo = ut利用者情報.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(仮_月単位情報_再設定.XX_対象年月_Date, day定員_loop), True, "")    ''/ DB読込
                                            If "" <> ut月内介護保険証情報.HihoNo Then
                                                t定員区分試し(day定員_loop) = ut月内介護保険証情報.Yokaigodo
                                            End If
                                        Next
                                        temp_75_base.s_set週間スケジュール等To介護保険情報(ut利用者情報.PK_Key, True, t定員区分試し,
                                                                                      New List(Of c週間DB_データ)(New c週間DB_データ() {w}), w, 仮_月単位情報_再設定)

                                        c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(temp_75_base)

                                        w.対象_サービスコード = temp_75_base.dbMサービスコード
                                        w.対象_サービスコード名称 = temp_75_base.dbMサービス名称

                                End Select

                            Next
                        End If

                    End With

                    ' With the _医療 flag on, the _医療 monthly list is sorted, multi-visit
                    ' auto-calculation runs for the billing month, and the _医療 month-unit object
                    ' is rebuilt with the new care rows passed in.
                    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then

                        Dim temp月間予定_リスト_医療 = m請求計算情報_医療.DB月間予定_リスト
                        Dim temp月単位情報_予定_医療 = m請求計算情報_医療.DB月単位情報_予定

                        If (Me.Is実績) Then
                            temp月間予定_リスト_医療 = m請求計算情報_医療.DB月間実績_リスト
                            temp月単位情報_予定_医療 = m請求計算情報_医療.DB月単位情報_実績
                        End If

                        temp月間予定_リスト_医療.Sort(New cソート_医療_月間_値比較)

                        c月間スケジュール13_訪問看護.m_Set複数回訪問自動算定(fc.d日付関係.西暦YM_Int(m請求計算情報_医療.請求年月_月初), temp月間予定_リスト_医療)

                        If (Me.Is実績) Then
                            temp月単位情報_予定_医療.Set月単位情報_再設定(temp月間予定_リスト_医療, FCLib.en.プランまたは実績.実績,
                                                                          temp月間スケジュールリスト, Nothing, Nothing)
                        Else
                            temp月単位情報_予定_医療.Set月単位情報_再設定(temp月間予定_リスト_医療, FCLib.en.プランまたは実績.プラン,
                                                                          temp月間スケジュールリスト, Nothing, Nothing)

                        End If

                        ' Exactly one new row whose _医療 data is 精神療養費Ⅱ gets its count set for its
                        ' own start and end. Exit For limits this to the first row.
                        If 1 = temp月間スケジュールリスト.Count Then
                            For Each b In temp月間スケジュールリスト
                                If b._医療_月間DB_データ IsNot Nothing AndAlso c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = b._医療_月間DB_データ._療養費区分 Then
                                    If (Me.Is実績) Then
                                        c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(m請求計算情報_医療.DB月間実績_リスト, FCLib.en.プランまたは実績.実績, b._医療_月間DB_データ.サービス開始日時, b._医療_月間DB_データ.サービス終了日時)
                                    Else
                                        c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(m請求計算情報_医療.DB月間予定_リスト, FCLib.en.プランまたは実績.プラン, b._医療_月間DB_データ.サービス開始日時, b._医療_月間DB_データ.サービス終了日時)

                                    End If
                                End If
                                Exit For
                            Next

                        Else
                            If (Me.Is実績) Then
                                ' In every other case the counts are reset with New Date for both
                                ' bounds.
                                c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(m請求計算情報_医療.DB月間実績_リスト, FCLib.en.プランまたは実績.実績, New Date, New Date)
                            Else
                                c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(m請求計算情報_医療.DB月間予定_リスト, FCLib.en.プランまたは実績.プラン, New Date, New Date)

                            End If
                            ' In the weekly view with more than three weekly plan rows, weekly
                            ' counts are set, and then _医療 weekly entries whose 曜日 no longer
                            ' appears on any weekly plan row's _医療 data are removed.
                            If (Me.mView表示形式 = FCLib.en.View表示形式.週間) AndAlso m請求計算情報.DB週間プラン_リスト.Count > 3 Then
                                c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数_週間(m請求計算情報.DB週間プラン_リスト, m請求計算情報_医療.DB月間予定_リスト)
                                ''該当する曜日がなければ週間予定から削除する.
                                Dim tempR_週間除去用 As New List(Of c医療_週間DB_データ)
                                Dim flg精神基本療養費Ⅱが今月にもある As Boolean = False

                                ' Example: _医療 weekly entries on two weekdays while the weekly
                                ' rows' _医療 data hold only one of them leaves the other entry to
                                ' be removed. Removal waits until after the loop.
                                For Each r週間情報 In m請求計算情報_医療.DB週間予定_リスト
                                    flg精神基本療養費Ⅱが今月にもある = False
                                    For Each r月間情報 In m請求計算情報.DB週間プラン_リスト
                                        If r月間情報._医療_週間DB_データ Is Nothing Then Continue For
                                        If r週間情報.曜日 = r月間情報._医療_週間DB_データ.曜日 Then
                                            flg精神基本療養費Ⅱが今月にもある = True
                                        End If
                                    Next
                                    If flg精神基本療養費Ⅱが今月にもある = False Then
                                        tempR_週間除去用.Add(r週間情報)
                                    End If
                                Next

                                If 0 < tempR_週間除去用.Count Then
                                    For Each d In tempR_週間除去用
                                        m請求計算情報_医療.DB週間予定_リスト.Remove(d)
                                    Next
                                End If

                                Dim iスケジュールリスト As List(Of c表示用スケジュール_共通) = c表示用スケジュール_共通.Create週間スケジュールリスト(m請求計算情報.DB週間プラン_リスト)

                                Call dispView週間(iスケジュールリスト)

                            End If

                        End If

                        ' Infant and toddler auto-calculation runs on the plan or actual _医療
                        ' monthly list, and then the care and _医療 month-unit objects are checked
                        ' for duplicate additions.
                        If (Me.Is実績) Then
                            m請求計算情報_医療.m_Set乳幼児_幼児_自動算定(m請求計算情報_医療.DB月間実績_リスト)

                        Else
                            m請求計算情報_医療.m_Set乳幼児_幼児_自動算定(m請求計算情報_医療.DB月間予定_リスト)

                        End If
                        f_Check加算重複_訪問看護(仮_月単位情報_再設定, temp月単位情報_予定_医療)

                    End If

                    ' For kind 71, the rows of the balloon's office are scanned for a row of 区分 0
                    ' and for rows of 区分 1 to 3.
                    If 71 = intサービス種類 Then
                        ''夜間訪問介護の場合は、区分0の行がなければ基本行を作成する.

                        Dim ib区分0 = False
                        Dim ib区分123 = False

                        Dim ret_最大ヘルパー人数 As Integer = 0
                        Dim ret_終了月 As String = ""
                        Dim ref対象_71_基本情報 As c月間DB_データ = Nothing

                        ' Each 区分 1 to 3 row hands its values over and has its 市町村独自加算 set to 0.
                        ' ret_最大ヘルパー人数 ends up holding the value of the last such row in list
                        ' order, and the 区分 0 row receives that value.
                        For Each q In 元のキャッシュリスト

                            With q
                                If fc.ToInt(.対象_サービス種類, False) = 71 AndAlso .FK_サービス事業所 = iスケジュールデータ_基本.FK_事業所 Then
                                    If "0" = Mid(.対象_71_夜間訪問_サービス区分, 1, 1) Then
                                        ib区分0 = True
                                        ref対象_71_基本情報 = q
                                    ElseIf ("1" = Mid(.対象_71_夜間訪問_サービス区分, 1, 1) OrElse
                                            "2" = Mid(.対象_71_夜間訪問_サービス区分, 1, 1) OrElse
                                            "3" = Mid(.対象_71_夜間訪問_サービス区分, 1, 1)) Then
                                        ib区分123 = True
                                        ret_最大ヘルパー人数 = .対象_71_夜間訪問_市町村独自加算
                                        temp_対象XX_サービス提供体制強化 = .対象_XX_サービス提供体制強化加算
                                        ret_終了月 = .対象_71_夜間訪問_２４時間通報対応加算
                                        .対象_71_夜間訪問_市町村独自加算 = 0
                                        temp_対象XX_介護職員処遇改善加算 = .対象_XX_介護職員処遇改善加算

                                    End If
                                End If
                            End With
                        Next
                        If Not (ref対象_71_基本情報 Is Nothing) Then
                            With ref対象_71_基本情報
                                .対象_71_夜間訪問_市町村独自加算 = ret_最大ヘルパー人数

                            End With
                        End If

                        ' When 区分 1 to 3 rows exist without a 区分 0 row, a base kind-71 schedule is
                        ' built and sent through the period-schedule update.
                        If ib区分123 AndAlso Not ib区分0 Then

                            Dim tempフラグ_月途中変更あり As Boolean = False
                            Dim ret_開始日 As Integer = 0
                            Dim ret_適用終了日 As Integer = 0
                            Dim ref_夜間訪問傾向 As String() = New String(31) {}

                            Dim td対象月_月初 As Date = m請求計算情報.請求年月_月初

                            ' With a mid-month switch, the valid range is split at 月途中_変更日.
                            ' Example: a change day of 15 gives 1 to 14 for Is月途中_居宅_予防, and
                            ' otherwise 15 to month end with the start date moved to day 15.
                            If m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                tempフラグ_月途中変更あり = True

                                If m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                                    '開始日は月初，終了日は途中時点.
                                    ret_開始日 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月初)
                                    ret_適用終了日 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                Else
                                    '開始日は途中時点，終了日は月末.
                                    ret_開始日 = m請求計算情報.保険証情報.月途中_変更日
                                    ret_適用終了日 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)

                                    td対象月_月初 = fc.d日付関係.西暦YMD_Date日指定(td対象月_月初, ret_開始日)
                                End If

                            End If

                            Dim tut事業所情報 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(iスケジュールデータ_基本.FK_事業所)
                            ' iスケジュールデータ_基本 is ByRef, so the caller's variable now refers to the
                            ' new object, and the deduction update after this path reads its
                            ' office and dates.
                            iスケジュールデータ_基本 = New c月間スケジュール71_夜間訪問介護(71, False, Guid.NewGuid.ToString,
                                                           tut事業所情報, m請求計算情報.公費リスト,
                                                           td対象月_月初, FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(td対象月_月初) & " 23:59:59"),
                                                           "1.(Ⅰ)", "0.基本",
                                                           ret_終了月, ret_最大ヘルパー人数,
                                                           tempフラグ_月途中変更あり,
                                                           ret_開始日, ret_適用終了日,
                                                           ref_夜間訪問傾向, temp_対象XX_サービス提供体制強化, temp_対象XX_介護職員処遇改善加算, "",
                                                           current_Key利用者, temp_対象XX_介護職員等特定処遇改善加算)

                            Call サービス種類吹き出し_期間ありスケジュールの更新(iスケジュールデータ_基本)

                        End If

                    End If

                End If

            End If

            '減算情報を更新
            s_change減算行や初期加算行のFK_事業所(m吹き出し表示用データ.FK_サービス事業所,
                                                  iスケジュールデータ_基本.FK_事業所,
                                                  iスケジュールデータ_基本.日割_サービス開始日付,
                                                  iスケジュールデータ_基本.日割_サービス終了日付)

            ' Any non-Cancel close marks the screen as updated and requests a billing
            ' recalculation for the current plan or actual side.
            IsUpdate = True
            Call set状態ボタンを暫定にする()
            If (Me.Isプラン) Then
                Me.mIsNeed請求計算_プラン = True
            Else
                Me.mIsNeed請求計算_実績 = True
            End If

            ' Recalculation runs before the redraw, because the views below are rebuilt from
            ' m請求計算情報 lists.
            Call s_set日割開始_線()
            Call calc請求計算(True)

            ' In plan mode the active view is redrawn from the plan lists, and the monthly
            ' schedule list is always refreshed.
            If (Me.Isプラン) Then
                If (Me.mView表示形式 = FCLib.en.View表示形式.月間_期間あり福祉用具) Then
                    Call Me.dispView月間(c表示用スケジュール_共通.Create月間スケジュールリスト(m請求計算情報.DB月間プラン_リスト, m請求計算情報.DBサービス開始終了_記録ListOfリスト))

                ElseIf (Me.mView表示形式 = FCLib.en.View表示形式.提供票表右) Then

                    Call Me.dispView提供票(m請求計算情報.予定_提供票リスト)

                ElseIf (Me.mView表示形式 = FCLib.en.View表示形式.週間) Then
                    Call Me.dispView週間(c表示用スケジュール_共通.Create週間スケジュールリスト(m請求計算情報.DB週間プラン_リスト))

                End If
                Call Me.dispList月間スケジュール(m請求計算情報.DB月間プラン_リスト)

            Else
                ' In actual mode the monthly display list is built once and reused for the
                ' short-term/welfare-equipment view when the balloon data is a period schedule.
                ' The weekly view is not redrawn here.
                If (Me.mView表示形式 = FCLib.en.View表示形式.月間_期間あり福祉用具) Then

                    Dim temp As List(Of c表示用スケジュール_共通) =
                                c表示用スケジュール_共通.Create月間スケジュールリスト(m請求計算情報.DB月間実績_リスト, m請求計算情報.DBサービス開始終了_記録ListOfリスト)
                    Call Me.dispView月間(temp)

                    If Run.サービス種類吹き出し_スケジュールデータ.Is期間あり_スケジュール Then Call dispView月間_短期系と福祉用具(temp)

                ElseIf (Me.mView表示形式 = FCLib.en.View表示形式.提供票表右) Then

                    Call Me.dispView提供票(m請求計算情報.実績_提供票リスト)

                End If

                Call Me.dispList月間スケジュール(m請求計算情報.DB月間実績_リスト)

            End If
            ' The confirmation appears only when Delete actually removed a weekly or monthly row.
            If (isスケジュール削除) Then

                MsgBox("スケジュールを削除しました")

            End If
        End If

    End Sub

End Class
