' Checks a month's schedule rows for overlapping time ranges and asks the user about each clash,
' and handles several schedule-screen form events. The overlap check compares every eligible row
' against every other and widens or narrows each row's range by its kind before testing. It passes
' each overlapping pair to the message builder, and the user's answer decides whether the check
' reports an error. The event handlers refresh the target-month combo, toggle the category list
' and set the service-type mode from the button that raised the event.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    'pap固有情報 

    '=============================================================================
    '予定管理_スケジュール画面 （ver7)  
    '       
    '   2015/1/27    Ver6   福祉用具・小規模多機能のスケジュール対応分は今のところ無視。マイナスがとりあえず
    '                Ver6   福祉用具・小規模多機能のスケジュール対応分をプラスでカウントするにはどうしたらよい？
    '
    '=============================================================================
#Region "期間重複チェック"
    ''' <summary>
    ''' Returns True only when the user answers No to an overlap prompt; if the user answers Yes to
    ''' every prompt, or nothing overlaps, it returns False. With iIs小規模_宿泊_初期加算チェック False,
    ''' initial-addition and overnight rows are skipped as the outer row.
    ''' </summary>
    Private Function f_Is期間のAll重複チェック(ByVal i月間DB_リスト As List(Of c月間DB_データ), Optional ByVal iIs小規模_宿泊_初期加算チェック As Boolean = False) As Boolean
        Debug.Print("期間の重複チェックでは、他の期間ものもチェックから除外すべき？")

        ' Outer rows already finished are kept here, so each pair is compared once and not again
        ' in reverse order.
        Dim pチェック済み_スケジュール_リスト As New List(Of c月間DB_データ)

        Dim p期間スケジュール As c月間DB_データ = Nothing
        Dim p期間スケジュール1 As c月間DB_データ = Nothing

        '対象月内の期間データを、それ以外のすべての（期間？）データと突き合わせる。
        For Each p月間期間スケジュール In (From d In i月間DB_リスト Where d.Is福祉用具 = False AndAlso d.Is夜間訪問_基本 = False)

            If p月間期間スケジュール.Is福祉用具 OrElse p月間期間スケジュール.Is夜間訪問_基本 OrElse
               (Not iIs小規模_宿泊_初期加算チェック And (p月間期間スケジュール.Is地域密着型_7X_初期加算行 OrElse p月間期間スケジュール.Is小規模多機能_宿泊スケジュール)) Then
                Continue For
            End If

            ' Service type 99 rows take part only when the first character of their time-overlap
            ' setting is "2".
            If 99 = ToInt(p月間期間スケジュール.対象_サービス種類) AndAlso "2" <> Mid(p月間期間スケジュール.対象_99_時間重複チェック, 1, 1) Then
                Continue For
            End If

            Dim pTargetS日時 As Date = p月間期間スケジュール.サービス開始日時
            Dim pTargetE日時 As Date = p月間期間スケジュール.サービス終了日時

            ' A period row is narrowed to its inner days, from the day after the start at 00:00 to
            ' the day before the end at 23:59:59. DateSerial rolls day overflow into the next or
            ' previous month.
            If p月間期間スケジュール.Is期間あり_スケジュール Then
                pTargetS日時 = DateSerial(d日付関係.西暦Y_Int(p月間期間スケジュール.サービス開始日時), d日付関係.西暦M_Int(p月間期間スケジュール.サービス開始日時), d日付関係.日付D_Int(p月間期間スケジュール.サービス開始日時) + 1)
                pTargetE日時 = DateJp.CDate(DateSerial(d日付関係.西暦Y_Int(p月間期間スケジュール.サービス終了日時), d日付関係.西暦M_Int(p月間期間スケジュール.サービス終了日時), d日付関係.日付D_Int(p月間期間スケジュール.サービス終了日時) - 1) & " 23:59:59")
                ' Short periods invert when narrowed. For a start on the 5th and an end on the
                ' 6th, the range becomes the 6th 00:00 to the 5th 23:59:59, so it collapses to a
                ' single instant at the original start.
                If pTargetS日時 > pTargetE日時 Then
                    pTargetS日時 = p月間期間スケジュール.サービス開始日時
                    pTargetE日時 = pTargetS日時
                End If
            End If

            ' A 通院乗降 row is treated as lasting 5 minutes from its start, whatever its stored end.
            If p月間期間スケジュール.Is通院乗降 Then
                pTargetE日時 = DateAdd(DateInterval.Minute, 5, pTargetS日時)
            End If

            '新地域密着対応 対象期間の開始終了を０時０分の単位にする
            If p月間期間スケジュール.Is地域密着型_7X_初期加算行 Then
                ' Initial-addition rows span whole calendar days, from the start day at 00:00 to
                ' the end day at 23:59:59.
                pTargetS日時 = DateSerial(d日付関係.西暦Y_Int(p月間期間スケジュール.サービス開始日時), d日付関係.西暦M_Int(p月間期間スケジュール.サービス開始日時), d日付関係.日付D_Int(p月間期間スケジュール.サービス開始日時))
                pTargetE日時 = DateJp.CDate(DateSerial(d日付関係.西暦Y_Int(p月間期間スケジュール.サービス終了日時), d日付関係.西暦M_Int(p月間期間スケジュール.サービス終了日時), d日付関係.日付D_Int(p月間期間スケジュール.サービス終了日時)) & " 23:59:59")
            End If


            For Each p月間比較スケジュール In (From d In i月間DB_リスト Where d.Is福祉用具 = False AndAlso d.Is夜間訪問_基本 = False)

                ' Skipping finished outer rows and the same 更新キー keeps a row from being compared
                ' with itself or checked twice.
                If f_Is月間DB存在チェック(p月間比較スケジュール, pチェック済み_スケジュール_リスト) Then
                    Continue For
                End If

                If p月間期間スケジュール.更新キー = p月間比較スケジュール.更新キー Then
                    Continue For
                End If

                If p月間比較スケジュール.Is福祉用具 OrElse p月間比較スケジュール.Is夜間訪問_基本 Then
                    Continue For
                End If

                'iIs小規模_宿泊_初期加算チェックが True の初期加算同士、または宿泊同士はチェック対象
                If iIs小規模_宿泊_初期加算チェック And (p月間期間スケジュール.Is地域密着型_7X_初期加算行 And p月間比較スケジュール.Is地域密着型_7X_初期加算行) OrElse
                   (p月間期間スケジュール.Is小規模多機能_宿泊スケジュール And p月間比較スケジュール.Is小規模多機能_宿泊スケジュール) Then

                    '新地域密着は訪問通所の重複関連はチェック対象外
                ElseIf p月間期間スケジュール.Is地域密着型_7X_初期加算行 OrElse p月間期間スケジュール.Is小規模多機能_宿泊スケジュール OrElse
                   p月間比較スケジュール.Is地域密着型_7X_初期加算行 OrElse p月間比較スケジュール.Is小規模多機能_宿泊スケジュール OrElse
                   p月間期間スケジュール.Is地域密着型_7X_減算独立行 OrElse p月間比較スケジュール.Is地域密着型_7X_減算独立行 OrElse
                   cVal.Isあり(p月間期間スケジュール.対象_73_小規模多機能_看取り連携体制加算) OrElse
                   cVal.Isあり(p月間比較スケジュール.対象_73_小規模多機能_看取り連携体制加算) Then
                    ' And binds tighter than OrElse, so pairs reach the overlap test when both are
                    ' initial-addition rows with the flag set, or both are overnight rows.
                    ' Otherwise, any pair with an initial-addition, overnight,
                    ' standalone-reduction or 看取り row on either side is skipped.
                    Continue For
                End If

                If 99 = ToInt(p月間比較スケジュール.対象_サービス種類) AndAlso "2" <> Mid(p月間比較スケジュール.対象_99_時間重複チェック, 1, 1) Then
                    Continue For
                End If

                Dim pRefS日時 As DateTime = p月間比較スケジュール.サービス開始日時
                Dim pRefE日時 As DateTime = p月間比較スケジュール.サービス終了日時

                ' The comparison side's period row is not narrowed. It covers full days from the
                ' start day at 00:00 to the end day at 23:59:59, unlike the outer row's inner-day
                ' range.
                If p月間比較スケジュール.Is期間あり_スケジュール Then
                    pRefS日時 = DateSerial(d日付関係.西暦Y_Int(p月間比較スケジュール.サービス開始日時), d日付関係.西暦M_Int(p月間比較スケジュール.サービス開始日時), d日付関係.日付D_Int(p月間比較スケジュール.サービス開始日時))
                    pRefE日時 = DateJp.CDate(DateSerial(d日付関係.西暦Y_Int(p月間比較スケジュール.サービス終了日時), d日付関係.西暦M_Int(p月間比較スケジュール.サービス終了日時), d日付関係.日付D_Int(p月間比較スケジュール.サービス終了日時)) & " 23:59:59")
                    If pRefS日時 > pRefE日時 Then
                        pRefS日時 = p月間比較スケジュール.サービス開始日時
                        pRefE日時 = pRefS日時
                    End If
                End If

                If p月間比較スケジュール.Is通院乗降 Then
                    pRefE日時 = DateAdd(DateInterval.Minute, 5, pRefS日時)
                End If

                '新地域密着対応 対象期間の開始終了を０時０分の単位にする
                If p月間比較スケジュール.Is地域密着型_7X_初期加算行 Then
                    pRefS日時 = DateSerial(d日付関係.西暦Y_Int(p月間比較スケジュール.サービス開始日時), d日付関係.西暦M_Int(p月間比較スケジュール.サービス開始日時), d日付関係.日付D_Int(p月間比較スケジュール.サービス開始日時))
                    pRefE日時 = DateJp.CDate(DateSerial(d日付関係.西暦Y_Int(p月間比較スケジュール.サービス終了日時), d日付関係.西暦M_Int(p月間比較スケジュール.サービス終了日時), d日付関係.日付D_Int(p月間比較スケジュール.サービス終了日時)) & " 23:59:59")
                End If

                ' Ranges that only touch do not count as overlapping. For a target of 10:00–11:00
                ' and a reference of 11:00–12:00, none of the three tests holds, because each end
                ' comparison is strict, so the pair is skipped.
                If (pRefS日時 <= pTargetS日時 AndAlso pTargetS日時 < pRefE日時) OrElse (pRefS日時 < pTargetE日時 AndAlso pTargetE日時 <= pRefE日時) Then
                    '上記１行　：　期間の開始日が含まれる
                    '   または
                    '期間の終了が含まれる
                ElseIf (pTargetS日時 <= pRefS日時 AndAlso pRefS日時 < pTargetE日時) Then
                    '比較側の開始が期間内に含まれる
                Else
                    Continue For
                End If

                p期間スケジュール = p月間期間スケジュール
                p期間スケジュール1 = p月間比較スケジュール

                ' Answering Yes continues with the remaining pairs, and answering No stops the
                ' whole check at once.
                If Not f_Call重複メッセージ(p月間期間スケジュール, p月間比較スケジュール) Then
                    Return True '重複エラー
                End If

            Next p月間比較スケジュール

            ' A row is marked finished only after all its comparisons, so later outer rows no
            ' longer pair with it.
            pチェック済み_スケジュール_リスト.Add(p月間期間スケジュール)

        Next p月間期間スケジュール

        Return False    '重複していない

    End Function

    ''' <summary>
    ''' Linear search by 更新キー; returns False for an empty list.
    ''' </summary>
    Private Function f_Is月間DB存在チェック _
        (ByVal i月間DB_データ As c月間DB_データ, ByVal i月間DB_リスト As List(Of c月間DB_データ)) As Boolean

        Dim pDB As c月間DB_データ
        For Each pDB In i月間DB_リスト
            If i月間DB_データ.更新キー = pDB.更新キー Then
                Return True
            End If
        Next
        Return False

    End Function


    ''' <summary>
    ''' Builds a two-line description of both schedules and shows it. With isNew True, it shows an
    ''' OK-only message and always returns True. Otherwise it returns False only when the user
    ''' answers No.
    ''' </summary>
    Private Function f_Call重複メッセージ _
        (ByVal i重複1_スケジュール As c月間DB_データ, ByVal i重複2_スケジュール As c月間DB_データ _
            , Optional ByVal isNew As Boolean = False) As Boolean


        Dim pスケジュール1 As String = "スケジュール1："
        ' Period rows show a date-and-weekday range without times. Other rows show one date and
        ' weekday followed by start and end times.
        If i重複1_スケジュール.Is期間あり_スケジュール Then
            pスケジュール1 = pスケジュール1 & _
                             d日付関係.和暦MD(i重複1_スケジュール.サービス開始日時) & _
                             "(" & d日付関係.曜日_String(i重複1_スケジュール.サービス開始日時) & ")"

            pスケジュール1 = pスケジュール1 & _
                                "～" & d日付関係.和暦MD(i重複1_スケジュール.サービス終了日時) & _
                                "(" & d日付関係.曜日_String(i重複1_スケジュール.サービス終了日時) & ")"

        Else
            pスケジュール1 = pスケジュール1 & _
                             d日付関係.和暦MD(i重複1_スケジュール.サービス開始日時) & _
                             "(" & d日付関係.曜日_String(i重複1_スケジュール.サービス開始日時) & ")" & _
                             d日付関係.時間HM(i重複1_スケジュール.サービス開始日時)
            pスケジュール1 = pスケジュール1 & _
                             "～" & d日付関係.時間HM(i重複1_スケジュール.サービス終了日時)
        End If

        Dim p請求のあるサービス事業_1 As cCashJigyosyo = _
            mCashManager.Get_サービス事業所情報_PK_Key(i重複1_スケジュール.FK_サービス事業所)

        ' Service types 73, 75 and 77 get a label for their small-scale multifunction subtype. The
        ' overnight subtype replaces the whole line with only the start date, weekday and "(宿泊)".
        Select Case i重複1_スケジュール.Intサービス種類
            Case 73, 75, 77
                Select Case c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(i重複1_スケジュール.対象_7X_小規模多機能_サービス種別)
                    Case en.小規模多機能サービス種別.通所
                        pスケジュール1 &= "(通い) "
                    Case en.小規模多機能サービス種別.訪問
                        If Is複合型サービス版_認証済み Then pスケジュール1 &= "(訪問介護) " Else pスケジュール1 &= "(訪問) "
                    Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                        pスケジュール1 &= "(訪問看護) "
                    Case en.小規模多機能サービス種別.宿泊
                        pスケジュール1 = "スケジュール1：" & d日付関係.和暦MD(i重複1_スケジュール.サービス開始日時) & _
                             "(" & d日付関係.曜日_String(i重複1_スケジュール.サービス開始日時) & ")" & "(宿泊)"
                    Case en.小規模多機能サービス種別.初期加算
                        pスケジュール1 &= "(初期)"
                End Select
        End Select


        ' The service name comes from the cached office data for the row's office key, looked up
        ' by the row's service type.
        pスケジュール1 &= " " & p請求のあるサービス事業_1.GetKobetuMeisyo(i重複1_スケジュール.対象_サービス種類)


        Dim pスケジュール2 As String = "スケジュール2："
        If i重複2_スケジュール.Is期間あり_スケジュール Then
            pスケジュール2 = pスケジュール2 & _
                             d日付関係.和暦MD(i重複2_スケジュール.サービス開始日時) & _
                             "(" & d日付関係.曜日_String(i重複2_スケジュール.サービス開始日時) & ")"

            pスケジュール2 = pスケジュール2 & _
                             "～" & d日付関係.和暦MD(i重複2_スケジュール.サービス終了日時) & _
                             "(" & d日付関係.曜日_String(i重複2_スケジュール.サービス終了日時) & ")"

        Else
            pスケジュール2 = pスケジュール2 & _
                             d日付関係.和暦MD(i重複2_スケジュール.サービス開始日時) & _
                             "(" & d日付関係.曜日_String(i重複2_スケジュール.サービス開始日時) & ")" & _
                             d日付関係.時間HM(i重複2_スケジュール.サービス開始日時)

            pスケジュール2 = pスケジュール2 & _
                            "～" & d日付関係.時間HM(i重複2_スケジュール.サービス終了日時)
        End If

        Dim p請求のあるサービス事業_2 As cCashJigyosyo = _
            mCashManager.Get_サービス事業所情報_PK_Key(i重複2_スケジュール.FK_サービス事業所)

        Select Case i重複2_スケジュール.Intサービス種類
            Case 73, 75, 77
                ' Schedule 2 selects its label by the raw subtype codes 1, 2, 6, 3 and 4, not
                ' through the enum cast used for schedule 1.
                Select Case ToInt(i重複2_スケジュール.対象_7X_小規模多機能_サービス種別)
                    Case 1
                        pスケジュール2 &= "(通い) "
                    Case 2
                        If Is複合型サービス版_認証済み Then pスケジュール2 &= "(訪問介護) " Else pスケジュール2 &= "(訪問) "
                    Case 6
                        pスケジュール2 &= "(訪問看護) "
                    Case 3
                        pスケジュール2 = "スケジュール2：" & d日付関係.和暦MD(i重複2_スケジュール.サービス開始日時) & _
                             "(" & d日付関係.曜日_String(i重複2_スケジュール.サービス開始日時) & ")" & "(宿泊)"
                    Case 4
                        pスケジュール2 &= "(初期)"
                End Select
        End Select

        pスケジュール2 &= " " & p請求のあるサービス事業_2.GetKobetuMeisyo(i重複2_スケジュール.対象_サービス種類)

        ' vbCr separators put the two schedules on their own lines beneath the message text.
        Dim pScheduleStr As String = vbCr & vbCr & pスケジュール1 & vbCr & pスケジュール2

        If isNew Then
            PropMsg.Show("7310", MsgBoxStyle.OkOnly, pScheduleStr)
        Else
            If (PropMsg.Show("3532", MsgBoxStyle.YesNo, pScheduleStr) = MsgBoxResult.No) Then
                Return False
            End If
        End If
        Return True

    End Function

#End Region

#Region "イベント"
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Visible form means the category list is shown normally, and a hidden form hides it.
        If (Me.クライアントForm Is Nothing) Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Runs the category list's own click handling first; a cancel there skips both the focus
    ''' rewiring and the reload.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)

        With クライアントForm

            'オブジェクトの値に従って再描画
            カテゴリ別共通リスト_Clicking(isCancel)

            If Not isCancel Then
                AddHandler_Focusイベント() 'フォーカス再設定
            End If

            ' Re-reads the previously selected month from the plan table, or from T_実績管理_月単位情報
            ' when showing 実績, so its combo text reflects saved data.
            If Not isCancel AndAlso Not mOldSelected_Cmb対象年月 Is Nothing Then
                Dim pプランまたは実績 As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.プラン
                Dim pTbl As String = DB_TBL_NAME
                If Me.Is実績 Then
                    pプランまたは実績 = FCLib.en.プランまたは実績.実績
                    pTbl = "T_実績管理_月単位情報"
                End If

                Dim pAdo As cAdo = AdoObj_Seq
                ' Single quotes in the key are doubled so the value stays inside the SQL string
                ' literal.
                Dim pWhere As String = String.Format("[更新キー] = '{0}'", Replace(mOldSelected_Cmb対象年月.内部キー, "'", "''"))
                pAdo.GetRs_SelectAll(pTbl, pWhere, "")

                If Not pAdo.EOF Then
                    Dim p選択対象年月 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, mOldSelected_Cmb対象年月.内部キー)

                    If Not p選択対象年月 Is Nothing Then
                        p選択対象年月.LoadData_Ado(pAdo, pプランまたは実績)
                        Dim cd As cComboData = p選択対象年月.MakeCombo行情報()

                        ' The matching combo item is replaced with the freshly built entry, found
                        ' by the same 内部キー.
                        For i As Integer = 0 To .cmb対象年月.Items.Count - 1
                            If DirectCast(.cmb対象年月.Items(i), cComboData).内部キー = mOldSelected_Cmb対象年月.内部キー Then

                                .cmb対象年月.Visible = False

                                .cmb対象年月.Items(i) = cd
                                .cmb対象年月.Visible = True
                                Exit For

                            End If
                        Next

                        ' The stored selection is pointed at the new entry so later comparisons
                        ' use the replaced item.
                        mOldSelected_Cmb対象年月 = cd
                    End If
                End If
            End If

        End With

    End Sub

    Private Sub クライアントForm_Setサービス種類_モード(ByVal sender As Object, ByVal e As EventArgs)
        Dim p As MyButton = DirectCast(sender, MyButton)
        ' The last two characters of the button name become the service type. For a button named
        ' "btn11", Mid(name, 4, 2) gives "11".
        Dim pName As String = Mid(p.Name, p.Name.Length - 1, 2)

        Me.mサービス種類 = pName
        Me.dispボタン_サービス種類()
    End Sub

    Private Sub クライアントForm_Focusサービス種類_ボタン(ByVal sender As MyButton, ByVal isOn As Boolean)
        ' Forwards the button and its on/off state to set the drag-start position for service-type
        ' dragging.
        Me.set座標_開始_btnドラッグ中サービス種類(sender, isOn)
    End Sub
#End Region

End Class
