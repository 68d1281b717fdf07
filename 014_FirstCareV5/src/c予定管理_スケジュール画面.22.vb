' Handles deletion, click and drag-change events from the client form on the schedule screen. It
' works on the plan or actual (実績) lists in m請求計算情報, chosen by Is実績, and, when IsDebug_訪問看護_医療保険
' is set, on the matching medical lists in m請求計算情報_医療. Each delete path first collects the
' matching rows and stops with nothing removed if a day-care actual row may not be deleted. It
' then removes the rows and their linked medical rows, rebuilds the monthly unit information,
' drops the derived reduction rows, recalculates billing and redraws the view. A change in actual
' mode is refused when a closing record exists; otherwise it is passed to the double-click
' handler.
Imports FCLib
Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

#Region "メンバー変数"



#End Region
#Region "プロパティ"
#End Region


#Region "リスト取得関係"

    ''' <summary>
    ''' Turns a per-day count array into a 32-slot flag array: slot i (1 to 31) is True when
    ''' dayList(i) is above zero, and slot 0 stays False. dayList needs at least 32 elements or
    ''' indexing throws. Example: dayList(5)=2 and dayList(6)=0 give bList(5)=True and
    ''' bList(6)=False.
    ''' </summary>
    Private Function make提供票_日付リスト(ByRef dayList() As Integer) As Boolean()
        ' A missing day list returns Nothing rather than an all-False array, so callers must check
        ' for Nothing.
        If dayList Is Nothing Then
            Return Nothing
        End If
        Dim bList(31) As Boolean
        For i As Integer = 1 To 31 Step 1
            bList(i) = dayList(i) > 0
        Next
        Return bList
    End Function

#End Region

#Region "クライアントフォーム"

#Region "提供票スケジュール"

    ''' <summary>
    ''' Deletes the clicked provision-sheet row together with the rows generated from the same
    ''' schedule. Rows are gathered into List_delete and removed only afterwards, so an early Return
    ''' leaves every list untouched and no list is changed while it is being enumerated.
    ''' </summary>
    Private Sub クライアントForm_Delete提供票スケジュール(sender As Object, clickObj As c請求_基本)

        ' Actual mode works on the actual list and plan mode on the plan list; List_main further
        ' down picks the same list by the same rule.
        Dim DB月間_リスト As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        If Is実績 Then
            DB月間_リスト = m請求計算情報.DB月間実績_リスト
        End If
        Dim Val_Year As Integer = CInt(fc.d日付関係.西暦YM_Int(clickObj.サービス開始_日時) / 100)
        Dim Val_Month As Integer = fc.d日付関係.西暦YM_Int(clickObj.サービス開始_日時) Mod 100
        Dim clone As c請求_基本 = c請求_基本.Clone完全(clickObj)
        Dim c_workFrom As String = fc.d日付関係.時間HM(clone.サービス開始_日時, False)
        Dim c_workTo As String = fc.d日付関係.時間HM(clone.サービス終了_日時, False)
        Dim adr_targetData As c月間DB_データ = Nothing

        '①- スケジュールデータを特定
        For Each work As c月間DB_データ In DB月間_リスト
            If clickObj.更新キー = work.更新キー Then adr_targetData = work : Exit For
        Next

        ' If no stored row has this 更新キー, nothing is deleted. Initial-addition and independent
        ' reduction rows are ignored silently, and a type 76 row shows a message pointing to the
        ' reduction row instead.
        If adr_targetData Is Nothing Then
            If clickObj.Is地域密着型_7X_初期加算行 OrElse clickObj.Is地域密着型_7X_減算独立行 Then  '3行目を削除した場合のスケジュールデータは2行目なので、削除不可にしてました。
            ElseIf 76 = clickObj.intサービス種類 Then
                MsgBox("この行ではなく「定期巡回通所利用減算XX」行を削除してください。")
            End If
            Return
        End If

        Dim List_delete As New List(Of c月間DB_データ)

        '②- 月間リストから 削除するデーターアドレス検索
        For Each work As c月間DB_データ In DB月間_リスト

            ' Welfare equipment rows match by 更新キー alone; all other rows go through the full-match
            ' comparison against the found schedule.
            If clickObj.Is福祉用具 = True Then
                If clickObj.更新キー = work.更新キー Then  '更新キーで比較するなら、複数行削除の時、削除できない。
                    List_delete.Add(work)
                End If
            Else

                If adr_targetData.Equals_提供票行削除専用_完全一致(work, True) Then '前提条件の完全一致は済

                    ' For types 73, 75 and 77 a full match is not enough: the service code and the
                    ' small multi-function service kind must also equal the target's.
                    If 73 = fc.ToInt(work.対象_サービス種類, False) OrElse 75 = fc.ToInt(work.対象_サービス種類, False) OrElse 77 = fc.ToInt(work.対象_サービス種類, False) Then
                        If work.対象_サービスコード = adr_targetData.対象_サービスコード Then '大事！！ パラメータは変わっても、同じサービス内容。同じスケジュールを生成するようになる
                            If fc.ToInt(work.対象_7X_小規模多機能_サービス種別, False) = fc.ToInt(adr_targetData.対象_7X_小規模多機能_サービス種別, False) Then
                                List_delete.Add(work)
                            End If
                        End If
                    Else
                        ' For type 76 the row must also agree with the target on the
                        ' independent-reduction-row flag and on the service kind.
                        If 76 = fc.ToInt(work.対象_サービス種類, False) Then

                            If adr_targetData.Is地域密着型_7X_減算独立行 = work.Is地域密着型_7X_減算独立行 Then
                                If fc.ToInt(work.対象_7X_小規模多機能_サービス種別, False) = fc.ToInt(adr_targetData.対象_7X_小規模多機能_サービス種別, False) Then
                                    List_delete.Add(work)
                                End If
                            End If
                        Else

                            '通所系実績リンク確認
                            If Is実績 AndAlso work.Is通所系スケジュール AndAlso Not Me.is通所系サービス削除可(work.サービス開始日時, True, "") Then
                                ' In actual mode, one day-care row that may not be deleted for its
                                ' start date cancels the whole deletion; nothing has been removed
                                ' yet.
                                Return
                            End If

                            List_delete.Add(work)
                        End If
                    End If
                End If

            End If

        Next


        '医療
        If IsDebug_訪問看護_医療保険 Then
            ' Each deleted row's linked medical entry is removed from the medical list for the
            ' current mode. Only the first equal entry is removed, and Exit For stops enumerating
            ' a list that was just changed.
            Dim 月間_リスト_医療 As List(Of c医療_月間DB_データ) = m請求計算情報_医療.DB月間予定_リスト
            If Is実績 Then
                月間_リスト_医療 = m請求計算情報_医療.DB月間実績_リスト
            End If
            For Each work As c月間DB_データ In List_delete
                If work._医療_月間DB_データ IsNot Nothing Then
                    For Each item_医療 As c医療_月間DB_データ In 月間_リスト_医療
                        If item_医療.Equals(work._医療_月間DB_データ) Then
                            月間_リスト_医療.Remove(item_医療)
                            Exit For
                        End If
                    Next
                End If
            Next
        End If


        '削除実行
        For Each item As c月間DB_データ In List_delete
            DB月間_リスト.Remove(item)
        Next

        ' Follow-up work runs only when something was deleted, so an unmatched click sets no flags
        ' and starts no recalculation.
        If List_delete.Count > 0 Then
            Dim b_Main As c請求_月単位情報
            Dim List_main As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
            b_Main = m請求計算情報.DB月単位情報_プラン
            If Is実績 Then
                List_main = m請求計算情報.DB月間実績_リスト
                b_Main = m請求計算情報.DB月単位情報_実績
            End If
            ' The type 77 medical-nursing reduction proration is recomputed from the list without
            ' the deleted rows, before the monthly information is rebuilt from that list.
            b_Main.s_Setスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(List_main, clickObj)
            b_Main.Set月単位情報_再設定(List_main)

            If IsDebug_訪問看護_医療保険 Then
                Dim List_main_医療 = m請求計算情報_医療.DB月間予定_リスト
                Dim b_main_医療 As c医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_予定
                If Is実績 Then
                    List_main_医療 = m請求計算情報_医療.DB月間実績_リスト
                    b_main_医療 = m請求計算情報_医療.DB月単位情報_実績
                End If

                ' Medical rows are sorted before the medical monthly information is rebuilt; care
                ' and medical monthly data are then checked together for duplicate additions.
                List_main_医療.Sort(New cソート_医療_月間_値比較)
                If Is実績 Then
                    b_main_医療.Set月単位情報_再設定(List_main_医療, FCLib.en.プランまたは実績.実績, Nothing, Nothing, Nothing)
                Else
                    b_main_医療.Set月単位情報_再設定(List_main_医療, FCLib.en.プランまたは実績.プラン, Nothing, Nothing, Nothing)
                End If


                f_Check加算重複_訪問看護(b_Main, b_main_医療)
            End If

            ' The derived reduction rows are removed after the rebuild here, while the
            ' monthly-schedule delete removes them before its rebuild.
            s_delete定期巡回_通所利用減算行()
            s_delete複合型サービス_医療特別指示書減算行()
            s_delete訪問看護の定期巡回_特別指示減算行()

            ' Marks the screen as changed and the current mode's billing as stale, recalculates,
            ' and forces a redraw before confirming to the user.
            IsUpdate = True
            If Me.Isプラン Then
                mIsNeed請求計算_プラン = True
            Else
                mIsNeed請求計算_実績 = True
            End If
            calc請求計算(True)
            mIsNeedRefreshView = True
            Me.dispViewMain()
            MsgBox("削除しました")
        End If
        Exit Sub

    End Sub
#End Region
#Region "月間スケジュール"
    ''' <summary>
    ''' Deletes the items in delList from the weekly or monthly schedule, depending on mView表示形式,
    ''' and reports the count. Any other view deletes nothing and shows no message.
    ''' </summary>
    Private Sub クライアントForm_Delete月間スケジュール(sender As Object, delList As List(Of c表示用スケジュール_共通))

        Dim c削除件数 As Integer = 0
        Select Case mView表示形式

            Case FCLib.en.View表示形式.週間スケジュール
                ' The weekly view touches only the weekly plan list, whatever Is実績 is. Matching is
                ' by 更新キー, and rows are collected first so the list is not changed during
                ' enumeration.
                Dim list_週間Del As New List(Of c週間DB_データ)
                For Each item_週間 As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
                    For Each work_del As c表示用スケジュール_共通 In delList
                        If work_del.更新キー = item_週間.更新キー Then
                            list_週間Del.Add(item_週間)
                            Exit For
                        End If
                    Next
                Next
                For Each item_週間 As c週間DB_データ In list_週間Del
                    m請求計算情報.DB週間プラン_リスト.Remove(item_週間)
                    If item_週間._医療_週間DB_データ IsNot Nothing Then
                        m請求計算情報_医療.DB週間予定_リスト.Remove(item_週間._医療_週間DB_データ)
                    End If


                    ' Removes every monthly plan row that matches this weekly row. Each removal
                    ' restarts the scan, because removing inside For Each would throw; the loop
                    ' ends after a full pass with no match. Example: four generated rows take five
                    ' passes.
                    Dim b1 As Boolean = False
                    Do
                        b1 = False
                        For Each item_月間 As c月間DB_データ In m請求計算情報.DB月間プラン_リスト
                            If item_月間.Equals_スケジュール一致(item_週間) Then  '②-1 一致するスケジュールが見つかった時の処理
                                m請求計算情報.DB月間プラン_リスト.Remove(item_月間)
                                If item_月間._医療_月間DB_データ IsNot Nothing Then
                                    m請求計算情報_医療.DB月間予定_リスト.Remove(item_月間._医療_月間DB_データ)
                                End If
                                b1 = True
                                Exit For
                            End If
                        Next
                    Loop While (b1)
                Next
                ' The count is of weekly rows, not of the monthly rows removed along with them.
                c削除件数 = list_週間Del.Count


            Case FCLib.en.View表示形式.月間スケジュール
                Dim list_月間Del As New List(Of c月間DB_データ)
                Dim list_月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                If Is実績 Then
                    list_月間 = m請求計算情報.DB月間実績_リスト
                End If
                For Each item_月間 As c月間DB_データ In list_月間
                    For Each work_del As c表示用スケジュール_共通 In delList
                        If work_del.更新キー = item_月間.更新キー Then
                            ' One day-care actual row that may not be deleted aborts the whole
                            ' batch before anything is removed.
                            If Is実績 AndAlso item_月間.Is通所系スケジュール AndAlso Not Me.is通所系サービス削除可(item_月間.サービス開始日時, True, "") Then
                                Return
                            End If

                            list_月間Del.Add(item_月間) '削除リスト
                            Exit For
                        End If
                    Next
                Next


                ' A copy of the list without the deleted rows, so that the type 77 proration can
                ' be recomputed for each deleted row while list_月間 still holds them.
                Dim List_main As New List(Of c月間DB_データ)
                For Each work_data In list_月間
                    List_main.Add(work_data)
                Next
                For Each work_data In list_月間Del
                    List_main.Remove(work_data)
                Next

                Dim b_Main As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
                If Is実績 Then
                    b_Main = m請求計算情報.DB月単位情報_実績
                End If
                For Each item As c月間DB_データ In list_月間Del
                    b_Main.s_Setスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(List_main, item)
                Next

                If IsDebug_訪問看護_医療保険 Then
                    Dim List_main_医療 = m請求計算情報_医療.DB月間予定_リスト
                    If Is実績 Then
                        List_main_医療 = m請求計算情報_医療.DB月間実績_リスト
                    End If
                    For Each work_del As c月間DB_データ In list_月間Del
                        If work_del._医療_月間DB_データ IsNot Nothing Then
                            For Each item_医療 As c医療_月間DB_データ In List_main_医療
                                If item_医療.Equals(work_del._医療_月間DB_データ) Then
                                    List_main_医療.Remove(item_医療)
                                    Exit For
                                End If
                            Next
                        End If
                    Next
                End If


                For Each item In list_月間Del
                    list_月間.Remove(item)
                Next
                c削除件数 = list_月間Del.Count

        End Select

        If c削除件数 > 0 Then
            s_delete定期巡回_通所利用減算行()
            s_delete複合型サービス_医療特別指示書減算行()
            s_delete訪問看護の定期巡回_特別指示減算行()



            Dim list_main_月間 = m請求計算情報.DB月間プラン_リスト
            Dim b_Main_月間 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
            If Is実績 Then
                list_main_月間 = m請求計算情報.DB月間実績_リスト
                b_Main_月間 = m請求計算情報.DB月単位情報_実績
            End If
            b_Main_月間.Set月単位情報_再設定(list_main_月間)
            ' After the rebuild, the type 76 day-proration information is set again from the same
            ' list.
            b_Main_月間.s_再Set日割情報(76, list_main_月間)



            If IsDebug_訪問看護_医療保険 Then
                Dim List_main_医療 = m請求計算情報_医療.DB月間予定_リスト
                Dim b_main_医療 As c医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_予定
                If Is実績 Then
                    List_main_医療 = m請求計算情報_医療.DB月間実績_リスト
                    b_main_医療 = m請求計算情報_医療.DB月単位情報_実績
                End If

                List_main_医療.Sort(New cソート_医療_月間_値比較)
                If Is実績 Then
                    b_main_医療.Set月単位情報_再設定(List_main_医療, FCLib.en.プランまたは実績.実績, Nothing, Nothing, Nothing)
                Else
                    b_main_医療.Set月単位情報_再設定(List_main_医療, FCLib.en.プランまたは実績.プラン, Nothing, Nothing, Nothing)
                End If


                f_Check加算重複_訪問看護(b_Main_月間, b_main_医療)
            End If
            IsUpdate = True
            If Me.Isプラン Then
                mIsNeed請求計算_プラン = True
            Else
                mIsNeed請求計算_実績 = True
            End If
            calc請求計算(True)
            mIsNeedRefreshView = True
            Me.dispViewMain()
            MsgBox(c削除件数 & " 件、削除しました")
        End If
    End Sub

    ''' <summary>
    ''' In calendar view, marks only the clicked item (by 更新キー) as selected. When that item has a
    ''' calendar origin key, its schedule is also selected in the calendar view. A Nothing click
    ''' resets every item to normal.
    ''' </summary>
    Private Sub クライアントForm_Click月間スケジュール(sender As Object, clickObj As c表示用スケジュール_共通)
        With クライアントForm
            If mView表示形式 = FCLib.en.View表示形式.月間カレンダー Then
                Dim service_type As String = ""
                Dim jigyosyounote As String = ""
                Dim code_cd As String = ""
                Dim YM_cd As Date
                Dim hokenja_no As String = ""

                For Each item_disp As c表示用スケジュール_共通 In .My月間_スケジュールビュー1._My表示ViewManager.表示用スケジュールリスト
                    item_disp.Isボタン_状態 = FCLib.en.ボタン_状態.通常
                    If clickObj IsNot Nothing Then
                        If clickObj.更新キー = item_disp.更新キー Then
                            item_disp.Isボタン_状態 = FCLib.en.ボタン_状態.選択中
                        End If

                        ' The values are read from clickObj, not item_disp, so every pass writes
                        ' the same values. An empty origin key leaves service_type empty, and
                        ' SelectSchedule is skipped.
                        If "" <> clickObj.カレンダー用_Org_更新キー Then
                            service_type = Mid(clickObj.対象_サービス種類, 1, 2)
                            jigyosyounote = clickObj.FK_サービス事業所
                            code_cd = clickObj.サービスコード
                            YM_cd = clickObj.適用開始年月
                            hokenja_no = clickObj.証記載保険者番号
                        End If

                    End If
                Next
                If "" <> service_type Then
                    .Myビュー_月間_カレンダー1.SelectSchedule(service_type, jigyosyounote, code_cd, YM_cd, hokenja_no)
                End If
            End If

            ' Clearing both list selections and resetting the small multi-function kind happen in
            ' every view mode.
            .lst事業所別_単位数.ListIndex = -1
            .lst種類別_月間スケジュール.ListIndex = -1
            If mView表示形式 = FCLib.en.View表示形式.月間スケジュール Then
                .My月間_スケジュールビュー1.Refresh()
                .My月間_短期系_福祉用具ビュー1.Refresh()
            End If


            If fc.Is小規模多機能版_認証済み Then
                m小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
            End If
            .lst種類別_月間スケジュール.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Acts only in actual mode; in plan mode a change does nothing here.
    ''' </summary>
    Private Sub クライアントForm_Changed月間スケジュール(sender As Object, ByRef 変更スケジュール As c表示用スケジュール_共通)
        Dim service_type As String = Mid(変更スケジュール.対象_サービス種類, 1, 2)
        If Me.Is実績 Then
            If 変更スケジュール.Is通所系スケジュール Then '通所系なら、〆があったら移動不能
                ' Only the company's own office for this service type is checked; rows of other
                ' offices skip the closing check.
                If 変更スケジュール.FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(service_type) Then '自社の場合のみ対象。そうでない場合は、最後まで全てのタイミングでの判定を見送り

                    If Me.m請求計算情報.f_Findサービス〆記録(変更スケジュール.更新直前_開始時間) IsNot Nothing Then

                        Const c_formet As String = "「〆(終了)」記録があるので、{0}できません。({1})"
                        Dim ErrMsg As String = "移動"
                        ' The message says 時間変更 when the new start falls on the same 日付D_Int as
                        ' the pre-change start, and 移動 otherwise. The date shown is the pre-change
                        ' start.
                        If fc.d日付関係.日付D_Int(変更スケジュール.サービス開始日時) = fc.d日付関係.日付D_Int(変更スケジュール.更新直前_開始時間) Then
                            ErrMsg = "時間変更"
                        End If
                        MsgBox(String.Format(c_formet, ErrMsg, fc.d日付関係.和暦MD(変更スケジュール.更新直前_開始時間, False)))

                        ' The change is handled as a cancelled balloon: the return value is set to
                        ' cancel, and no balloon is shown afterwards. A dummy 請求_基本 carrying only
                        ' the service type is passed to サービス種類吹き出し_Closed.
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.吹き出し表示しない
                        Dim nullDate As Date
                        Dim dummy_基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", 変更スケジュール.対象_サービス種類, "", nullDate, "", nullDate, Nothing, Integer.MinValue)

                        ' m吹き出し表示用データ holds the changed schedule only for the duration of the
                        ' Closed call and is cleared right after it.
                        m吹き出し表示用データ = 変更スケジュール
                        サービス種類吹き出し_Closed(dummy_基本)
                        m吹き出し表示用データ = Nothing

                        Exit Sub
                    End If
                End If
            End If
            ' With no blocking closing record, the change is handled as a double click on the
            ' changed item.
            Me.クライアントForm_DoubleClick月間スケジュール(Nothing, 変更スケジュール)
            Exit Sub

        End If

    End Sub
#End Region

#End Region

End Class
