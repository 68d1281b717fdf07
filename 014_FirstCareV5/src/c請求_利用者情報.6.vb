' Reconciles day-service monthly schedules with the service start/end records and prepares billing
' inputs for a user. Two methods walk the schedule list and keep only day-service rows whose
' office is the company office for that service type. One removes rows that have a stop or cancel
' record, and the other rewrites start and end times from an end record that carries a time
' change. Both first show a list of at most ten affected rows and then apply the change unless
' Shift is held. Other methods build per-schedule daily-proration data and look up the latest
' nutrition-screening claim in the prior year.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c請求_利用者情報

    Public Function f_Remove月間スケジュール_リストByサービス開始終了_記録データ(ByVal i月間スケジュールリスト As List(Of c月間DB_データ), ByVal 対象年月 As DateTime, Optional ByVal isメッセージを表示する As Boolean = True) As Boolean
        Dim i変数_月間 As New List(Of c月間DB_データ)

        Dim tmp開始終了記録等 As New List(Of String)
        ' Rows that are skipped keep their list position and are not touched. Matched rows are
        ' collected in i変数_月間 first so that i月間スケジュールリスト is never changed while it is being
        ' enumerated.
        For Each W変数 In i月間スケジュールリスト
            If Not W変数.Is通所系スケジュール Then Continue For
            '-------------------------------------------------------------
            '　利用者が主担当でなかった為削除 ▼
            '-------------------------------------------------------------
            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(W変数.対象_サービス種類) <> W変数.FK_サービス事業所 Then Continue For
            '-------------------------------------------------------------
            '　利用者が主担当でなかった為削除 ▲
            '-------------------------------------------------------------
            W変数._記録ステータス = ""
            ' The record type is derived from the schedule and the target month, and it can differ
            ' from 対象_サービス種類.
            Dim s種類 As String = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(W変数, 対象年月)

            Dim dbサービス開始終了記録変数 As cデータ_サービス開始終了記録 = f_Findサービス中止かキャンセル記録(W変数.サービス開始日時)
            If dbサービス開始終了記録変数 Is Nothing Then Continue For
            ' A kind mismatch skips the row except for one pairing. A record of type "78" still
            ' matches a schedule whose derived type is "15", while "78" against "16" is skipped.
            If dbサービス開始終了記録変数.サービス種類 <> s種類 _
                AndAlso (dbサービス開始終了記録変数.サービス種類 <> "78" OrElse s種類 <> "15") Then Continue For

            If dbサービス開始終了記録変数 IsNot Nothing Then
                i変数_月間.Add(W変数)
                ' The record category text is saved on the row so that the message loop below can
                ' show it without another lookup.
                W変数._記録ステータス = dbサービス開始終了記録変数._p記録区分.ToString
            End If
        Next
        If 0 < i変数_月間.Count Then
            Dim tmpMsg = ""
            Dim l制限付き_Max表示件数 = 10
            Dim cFor変数 As New cFor(Of c月間DB_データ)(i変数_月間, cFor(Of c月間DB_データ).en処理順.先頭から)
            For Each W変数 In cFor変数
                If tmpMsg <> "" Then tmpMsg &= vbCr & vbCr
                ' Once the index reaches ten, the rest are summarized as Count minus the current
                ' index. For example, 12 matched rows give a tail such as "以下、2 件".
                If l制限付き_Max表示件数 <= cFor変数._pInt処理中Index Then
                    tmpMsg &= "  ... 以下、" & (i変数_月間.Count - cFor変数._pInt処理中Index) & " 件"
                    Exit For
                End If

                Dim dbサービス開始終了記録変数 = f_Findサービス中止かキャンセル記録(W変数.サービス開始日時)
                tmpMsg &= String.Format("{0} {1}-{2} (記録が「{3}」のため)", _
                                        fc.d日付関係.和暦MD(W変数.サービス開始日時, False), _
                                        fc.d日付関係.時間HM(W変数.サービス開始日時, False), _
                                        fc.d日付関係.時間HM(W変数.サービス終了日時, False), _
                                        W変数._記録ステータス)
            Next
            If tmpMsg <> "" Then
                tmpMsg = "記録から以下のスケジュールを削除します。" & vbCr & vbCr & tmpMsg
                Dim Is表示済みqIsOK = True

                ' With the message turned off, the removal runs without any prompt. With it on,
                ' holding Shift when the box is closed cancels the removal and the method returns
                ' False.
                If isメッセージを表示する Then
                    Call MsgBox(tmpMsg, MsgBoxStyle.Exclamation)
                    If My.Computer.Keyboard.ShiftKeyDown Then
                        Call MsgBox("スケジュールの削除は行いません。", MsgBoxStyle.Exclamation)
                        Is表示済みqIsOK = False
                    End If
                End If

                If Is表示済みqIsOK Then
                    For Each W変数 In i変数_月間
                        ' Rows are removed by reference from the caller's list, so the caller sees
                        ' the change directly.
                        i月間スケジュールリスト.Remove(W変数)
                    Next
                    Return True
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the first record of the given day whose category is 終了 and whose two time-change
    ''' fields both parse as dates. If none does, it returns Nothing.
    ''' </summary>
    Private Function f_find記録から_終了かつ時間変更あり(ByVal i日付 As Integer) As cデータ_サービス開始終了記録
        Dim dbサービス開始終了記録変数 As cデータ_サービス開始終了記録
        For Each W変数 In DBサービス開始終了_記録ListOfリスト(i日付)
            dbサービス開始終了記録変数 = W変数
            If dbサービス開始終了記録変数._p記録区分 = en.サービス開始終了記録.終了 AndAlso IsDate(dbサービス開始終了記録変数.時間変更_開始時間) AndAlso IsDate(dbサービス開始終了記録変数.時間変更_終了時間) Then Return dbサービス開始終了記録変数
        Next
        Return Nothing
    End Function
    Public Function f_Change月間スケジュール開始終了時間_リストByサービス開始終了_記録データ(ByVal i月間スケジュールリスト As List(Of c月間DB_データ), Optional ByVal isメッセージを表示する As Boolean = True) As Boolean
        Dim i変数_月間 As New List(Of c月間DB_データ)

        For Each W変数 In i月間スケジュールリスト
            If Not W変数.Is通所系スケジュール Then Continue For
            If mCashManager.認証適用後のサービス種類別自社FK_事業所List(W変数.対象_サービス種類) <> W変数.FK_サービス事業所 Then Continue For

            ' The lookup is by day only, so every qualifying schedule on the same day receives the
            ' same changed times.
            Dim dbサービス開始終了記録変数 As cデータ_サービス開始終了記録 = f_find記録から_終了かつ時間変更あり(fc.d日付関係.日付D_Int(W変数.サービス開始日時))
            If dbサービス開始終了記録変数 IsNot Nothing Then
                i変数_月間.Add(W変数)
            End If
        Next
        If 0 < i変数_月間.Count Then
            Dim tmpMsg = ""
            Dim l制限付き_Max表示件数 = 10
            Dim cFor変数 As New cFor(Of c月間DB_データ)(i変数_月間, cFor(Of c月間DB_データ).en処理順.先頭から)
            For Each W変数 In cFor変数
                If tmpMsg <> "" Then tmpMsg &= vbCr & vbCr
                If l制限付き_Max表示件数 <= cFor変数._pInt処理中Index Then
                    tmpMsg &= "  ... 以下、" & (i変数_月間.Count - cFor変数._pInt処理中Index) & " 件"
                    Exit For
                End If

                Dim dbサービス開始終了記録変数 = f_find記録から_終了かつ時間変更あり(fc.d日付関係.日付D_Int(W変数.サービス開始日時))
                tmpMsg &= String.Format("{0} {1}-{2} (記録が「{3}」のため)", _
                                        fc.d日付関係.和暦MD(W変数.サービス開始日時, False), _
                                        fc.d日付関係.時間HM(W変数.サービス開始日時, False), _
                                        fc.d日付関係.時間HM(W変数.サービス終了日時, False), _
                                        dbサービス開始終了記録変数._p記録区分.ToString & "(" & dbサービス開始終了記録変数.時間変更_開始時間 & "-" & dbサービス開始終了記録変数.時間変更_終了時間 & ")")
            Next
            If tmpMsg <> "" Then
                tmpMsg = "記録から以下のスケジュールの開始・終了時間を変更します。" & vbCr & vbCr & tmpMsg
                Dim Is表示済みqIsOK = True

                If isメッセージを表示する Then
                    Call MsgBox(tmpMsg, MsgBoxStyle.Exclamation)
                    If My.Computer.Keyboard.ShiftKeyDown Then
                        Call MsgBox("開始・終了時間の変更は行いません。", MsgBoxStyle.Exclamation)
                        Is表示済みqIsOK = False
                    End If
                End If

                ' Each record is looked up again here; the earlier guard means it cannot be
                ' Nothing for these rows.
                If Is表示済みqIsOK Then
                    For Each W変数 In i変数_月間
                        Dim dbサービス開始終了記録変数 = f_find記録から_終了かつ時間変更あり(fc.d日付関係.日付D_Int(W変数.サービス開始日時))
                        ' The schedule keeps its own calendar date, and only the time of day comes
                        ' from the record. The end time uses the end date-time's own date, so a
                        ' schedule that ends on a later day stays on that day.
                        W変数.サービス開始日時 = DateJp.[CDate](fc.d日付関係.西暦YMD(W変数.サービス開始日時) & " " & dbサービス開始終了記録変数.時間変更_開始時間)
                        W変数.サービス終了日時 = DateJp.[CDate](fc.d日付関係.西暦YMD(W変数.サービス終了日時) & " " & dbサービス開始終了記録変数.時間変更_終了時間)
                        ' Appends to the status instead of replacing it, so any text already
                        ' present is kept.
                        W変数._記録ステータス &= " " & dbサービス開始終了記録変数._p記録区分.ToString & "(" & dbサービス開始終了記録変数.時間変更_開始時間 & "-" & dbサービス開始終了記録変数.時間変更_終了時間 & ")"
                    Next
                    Return True
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary> 事業所カレンダーの休日設定を基に、日割日数を作成する </summary>
    Public Sub Make初期_日割情報(ByVal i月間リスト As List(Of c月間DB_データ), ByVal i月単位情報 As c請求_月単位情報)

        '------------------------------------------------------------------
        '  作業バッファをクリア
        '------------------------------------------------------------------
        Dim t日割する除外曜日 As String() = Nothing

        '------------------------------------------------------------------
        '   日割計算を行う場合の除外曜日を設定する（未使用）
        '------------------------------------------------------------------
        For Each 月間明細 As c月間DB_データ In i月間リスト
            ' Each row is passed together with the whole list, the month-level data and a Nothing
            ' excluded-weekday array, so no weekdays are excluded.
            Call c月間DB_データ.Make日割情報(False, Me, 月間明細, i月間リスト, t日割する除外曜日, i月単位情報, 0, 0)
        Next

    End Sub

    ''' <summary>
    ''' Both results are cleared first, so every early return leaves a cleared state rather than
    ''' values from an earlier call.
    ''' </summary>
    Public Sub Make栄養スクリーニング_前回算定情報(ByVal isプランまたは実績 As FCLib.en.プランまたは実績)
        栄養スクリーニング_前回算定年月 = Nothing : 栄養スクリーニング_６月以内の算定 = False

        '   必要な値がそろっているか？
        If String.IsNullOrEmpty(FK_利用者) Then Return
        If mAdo.isNullDate(請求年月_月初) Then Return

        ' Selects the plan table or the actual-results table; the columns used by the query are
        ' the same for both.
        Dim tableName As String = "T_予定管理_居宅月間"
        If isプランまたは実績 = FCLib.en.プランまたは実績.実績 Then tableName = "T_実績管理_居宅_月間"

        ' Finds the newest undeleted row whose 対象_個別項目22, with any "栄養：" prefix removed, equals
        ' cVal._2あり. The window runs from the first day of the month twelve months before the
        ' billing month to the last day of the month before it. Quotes in FK_利用者 are doubled so
        ' they do not break the literal.
        Dim sqlStmt = String.Format(" Select Top 1 * From [{0}] " _
                    & "    Where [FK_利用者] = '{1}' " _
                    & "     And [レコード削除情報] is NULL " _
                    & "     And replace ([対象_個別項目22], '栄養：', '') = '{2}' " _
                    & "     And [サービス開始日時] Between '{3}' And '{4}'" _
                    & " Order By [サービス開始日時] Desc" _
                    , tableName _
                    , FK_利用者.Replace("'", "''") _
                    , cVal._2あり _
                    , fc.d日付関係.月初(請求年月_月初.AddYears(-1)) _
                    , fc.d日付関係.月末(請求年月_月初.AddMonths(-1)) _
                    )
        With (fc.AdoObj_Seq)
            Call .GetRs(sqlStmt)
            If Not .EOF Then
                If Not mAdo.isNullDate(.GetDate("サービス開始日時")) Then
                    栄養スクリーニング_前回算定年月 = .GetDate("サービス開始日時")
                    ' The six-month flag counts the billing month itself. For billing month 7, the
                    ' threshold is the first day of month 2, so a claim in months 2 through 6 sets
                    ' it.
                    If 栄養スクリーニング_前回算定年月 >= fc.d日付関係.月初(請求年月_月初.AddMonths(-5)) Then 栄養スクリーニング_６月以内の算定 = True
                End If
            End If
        End With
    End Sub

End Class
