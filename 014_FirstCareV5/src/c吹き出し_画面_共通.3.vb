' Shared logic for the speech-bubble schedule editor screens. It keeps the time-span and
' daily-proration labels in step with their inputs, and it controls when message boxes appear. It
' also checks an entered time range against existing day-service entries in the user's weekly plan
' and monthly list. The overlap check reads m初期データ_開始日時/終了日時, which
' s_save吹き出しを開く時の元ネタスケジュールの開始終了時間 fills from the stored record with the same 更新キー; until that
' runs, both are null dates and every day-service entry counts as a possible conflict. Shared
' functions decide whether a mid-month public-fund period rules out monthly billing, and three
' predicates map a service type and addition value to the service-provision enhancement tiers.
Option Strict On

Imports FCLib

Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本


    ''' <summary>
    ''' Runs on a change to either time box. It clears the cached input range, and only when both
    ''' boxes parse as dates does it recompute 時間数 as the minute difference and show it with a 以上/未満
    ''' suffix. Otherwise the label is blanked and _入力中_開始時間/終了時間 stay Nothing, so code reading them
    ''' sees no range while input is incomplete.
    ''' </summary>
    Public Overridable Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Cleared first so that a half-typed or invalid entry never leaves the previous valid
        ' range behind.
        Me._入力中_開始時間 = Nothing
        Me._入力中_終了時間 = Nothing
        If DateJpModule.IsDate(Me.画面_text開始時間.Text) AndAlso DateJpModule.IsDate(Me.画面_text終了時間.Text) = True Then

            Me.時間数 = CInt(DateAndTime.DateDiff(DateInterval.Minute, DateJp.CDate(Me.画面_text開始時間.Text), DateJp.CDate(Me.画面_text終了時間.Text)))
            Dim t As String = CStr(Me.時間数)
            ' A negative difference means the end falls after midnight, and adding 1440 minutes
            ' wraps it: 22:00 to 01:00 gives -1260, shown as 180. Only the label text wraps; 時間数
            ' keeps the negative value.
            If 時間数 < 0 Then
                t = CStr(Me.時間数 + 1440)
            End If
            Dim w_スケジュール_請求_基本 As c請求_基本 = スケジュール_請求_基本()

            Dim hougogai東京府中キリ保険外サービスの区分です As String = "未満"
            ' The suffix becomes 以上 for out-of-insurance services, or when the first two
            ' characters of サービス種類 pass Isサービス提供時間_以上; otherwise it stays 未満.
            If w_スケジュール_請求_基本.Is保険外サービス OrElse
                        Ver4対応_サービスコード.Isサービス提供時間_以上(Mid(w_スケジュール_請求_基本.サービス種類, 1, 2)) Then

                hougogai東京府中キリ保険外サービスの区分です = "以上"
            End If
            Me.画面_lbl時間間隔.Text = String.Format("【{0}分{1}】", t, hougogai東京府中キリ保険外サービスの区分です)

            Me._入力中_開始時間 = DateJp.CDate(Me.画面_text開始時間.Text)
            Me._入力中_終了時間 = DateJp.CDate(Me.画面_text終了時間.Text)
        Else
            Me.画面_lbl時間間隔.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Calendar date clicks push screen values into data only for schedules that have a period; for
    ''' other schedules the click changes nothing here.
    ''' </summary>
    Public Overridable Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList As Boolean())
        If Me.スケジュール_請求_基本.Is期間あり_スケジュール = False Then
        Else
            InvokeScreen2Data()
        End If

    End Sub

    ''' <summary>
    ''' Empty overridable hook that leaves isCancel as the caller passed it.
    ''' </summary>
    Public Overridable Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
    End Sub

    ''' <summary>
    ''' Produces "name ： value" with a full-width colon between item name and facility property.
    ''' </summary>
    Function Edit事業所プロパティMsg(i項目名 As String, i事業所プロパティ As String) As String
        Dim ret As String = ""
        ret = String.Format("{0} ： {1}", i項目名, i事業所プロパティ)

        Return ret
    End Function
    ''' <summary>
    ''' While set, ShowMsg drops its plain OK notices (questions still ask). The screens set it around
    ''' the code that copies saved additions onto the controls, whose change events would warn.
    ''' </summary>
    Private mIs共通コントロール_メッセージ抑止 As Boolean
    ''' <summary>
    ''' Turns suppression of plain OK notices on or off; callers must reset it to False afterwards,
    ''' or later OK-only messages stay hidden.
    ''' </summary>
    Protected Sub s_set共通コントロール_メッセージ抑止フラグ(ByVal is抑止 As Boolean)
        mIs共通コントロール_メッセージ抑止 = is抑止
    End Sub
    ''' <summary>
    ''' When suppression is on, an OK-only notice is skipped and reported as Ok, so callers that
    ''' branch on the result carry on as if it was dismissed. Questions still display.
    ''' </summary>
    Function ShowMsg(msg As String, Optional button As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        Dim ret As MsgBoxResult = MsgBoxResult.Ok
        If mIs共通コントロール_メッセージ抑止 AndAlso button = MsgBoxStyle.OkOnly Then Return ret
        Select Case button
            ' These four basic button styles get SystemModal added so the box stays above other
            ' windows; any other style value is passed to MsgBox unchanged.
            Case MsgBoxStyle.YesNo, MsgBoxStyle.YesNoCancel,
                MsgBoxStyle.OkCancel, MsgBoxStyle.OkOnly
                button = MsgBoxStyle.SystemModal Or button
        End Select

        ret = MsgBox(msg, button)

        Return ret
    End Function

    ''' <summary>
    ''' '日割り期間のコンボの初期化
    ''' </summary>
    Sub InitCombo日割(combo As ComboBox, i対象年月日 As Date)
        ' lastDay is the day number of the month end for the target date, for example 29 for
        ' February in a leap year.
        Dim lastDay As Integer _
            = FCLib.fc.d日付関係.日付D_Int(fc.d日付関係.月末(i対象年月日))
        Dim cnt As Integer
        With combo.Items
            ' The blank item at index 0 means "not chosen", so index n holds day n; the proration
            ' handler relies on this when it subtracts indexes. Items are appended, not cleared,
            ' so the combo must start empty.
            .Add("")
            For cnt = 1 To lastDay
                .Add(CStr(cnt))
            Next
        End With
    End Sub

    Public Overridable Sub クライアントForm_日割期間_SelectedChanged(sender As Object, e As System.EventArgs)
        ' Both combos need a chosen day (index above 0). The span is counted inclusively: start 10
        ' and end 15 give term 6.
        If Me.画面_cmb日割_開始日.SelectedIndex > 0 AndAlso Me.画面_cmb日割_終了日.SelectedIndex > 0 Then
            Dim term As Integer = Me.画面_cmb日割_終了日.SelectedIndex - Me.画面_cmb日割_開始日.SelectedIndex + 1

            ' If the end comes before the start, the combo the user did not just change is reset
            ' to blank. The pair is then incomplete, so the next run of this handler clears the
            ' label; the label is left as it was here.
            If term < 1 Then
                '2019/01/30 クラッシュ報告
                If sender.Equals(Me.画面_cmb日割_開始日) Then
                    Me.画面_cmb日割_終了日.SelectedIndex = 0
                Else
                    Me.画面_cmb日割_開始日.SelectedIndex = 0
                End If
                Exit Sub
            End If
            Me.画面_lbl日割_期間.Text =
                    String.Format("【{0}日間】", CStr(term))
        Else
            Me.画面_lbl日割_期間.Text = ""
        End If

    End Sub

    Public Overridable Sub クライアントForm_radio給付単位_Changed(sender As Object, e As EventArgs)
        ' The proration combos and label are enabled only while the proration radio is checked;
        ' screens without that radio skip this.
        If Me.画面_給付単位_日割り IsNot Nothing Then
            Me.画面_cmb日割_開始日.Enabled = Me.画面_給付単位_日割り.Checked
            Me.画面_cmb日割_終了日.Enabled = Me.画面_給付単位_日割り.Checked
            Me.画面_lbl日割_期間.Enabled = Me.画面_給付単位_日割り.Checked
        End If
    End Sub

    ''' <summary>
    ''' Bubble screens always ask for no shared list display.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    ''' <summary>吹き出しを開く時の元ネタスケジュールの開始終了時間(自動更新時)</summary>
    Sub s_save吹き出しを開く時の元ネタスケジュールの開始終了時間()
        Dim i_請求_基本 As c請求_基本 = Me.スケジュール_請求_基本()
        ' With no facility key, the initial times keep whatever they held before.
        If "" = i_請求_基本.FK_事業所 Then
            ' allowの場合
            Exit Sub
        End If
        ' Looks in the weekly plan list or the monthly list, depending on the screen mode, for the
        ' stored record with the same 更新キー; the first match sets both initial times and returns.
        If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            For Each i週間DB_データ As c週間DB_データ In Me.請求_利用者情報.DB週間プラン_リスト
                If i_請求_基本.更新キー = i週間DB_データ.更新キー Then
                    Me.m初期データ_開始日時 = i週間DB_データ.サービス開始日時
                    Me.m初期データ_終了日時 = i週間DB_データ.サービス終了日時
                    Exit Sub
                End If
            Next
        Else
            For Each i月間DB_データ As c月間DB_データ In Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
                If i_請求_基本.更新キー = i月間DB_データ.更新キー Then
                    Me.m初期データ_開始日時 = i月間DB_データ.サービス開始日時
                    Me.m初期データ_終了日時 = i月間DB_データ.サービス終了日時
                    Exit Sub
                End If
            Next
        End If
        ' With no stored match, for example a schedule not yet saved, the schedule's own start and
        ' end times are used.
        Me.m初期データ_開始日時 = i_請求_基本.サービス開始_日時
        Me.m初期データ_終了日時 = i_請求_基本.サービス終了_日時
    End Sub

    ''' <summary>
    ''' 時間重複チェック 吹き出し対象は通所系スケジュール+その事業所
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="iFK_事業所">事業所のID</param>
    ''' <param name="i入力中の開始時間">吹き出しで選択した時間範囲</param>
    ''' <param name="i入力中の終了時間">吹き出しで選択した時間範囲</param>
    ''' <returns>重複しなかったら空文字・重複したらその内容</returns>
    Function Is通所系スケジュールの時間重複チェックOK(iサービス種類 As String, iFK_事業所 As String, _
                i入力中の開始時間 As Date, i入力中の終了時間 As Date) As String
        ' Returns "" (no conflict) when either entered time is a null date or the facility key is
        ' empty.
        If mAdo.isNullDate(i入力中の開始時間) OrElse mAdo.isNullDate(i入力中の終了時間) Then
            Return ""
        End If
        ' Only the first two characters of the service type are compared, on both the input and
        ' the stored entries.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        ' Time-of-day values are placed on one fixed base day, so weekly entries are compared by
        ' clock time alone, whatever their stored dates.
        Dim wK_24Base As String = "2000/01/01 "
        If "" = iFK_事業所 Then
            'allowの場合
            Return ""
        End If
        Dim wDB週間 As List(Of c週間DB_データ) = New List(Of c週間DB_データ)
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            Dim w変更後の開始時間 As Date
            Dim w変更後の終了時間 As Date
            Dim w判定対象の開始時間 As Date
            Dim w判定対象の終了時間 As Date
            For Each iDB週間 As c週間DB_データ In 請求_利用者情報.DB週間プラン_リスト
                If iDB週間.Is通所系スケジュール Then
                    ' Without initial times, every weekly day-service entry becomes a candidate.
                    If mAdo.isNullDate(Me.m初期データ_開始日時) OrElse mAdo.isNullDate(Me.m初期データ_終了日時) Then
                        wDB週間.Add(iDB週間)
                    Else
                        w変更後の開始時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(Me.m初期データ_開始日時))
                        w変更後の終了時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(Me.m初期データ_終了日時))
                        w判定対象の開始時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(iDB週間.サービス開始日時))
                        w判定対象の終了時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(iDB週間.サービス終了日時))

                        ' An entry is dropped only when it has the same type, the same facility
                        ' and exactly the same clock range as the initial times, so it is treated
                        ' as the entry being edited. Entries with other types, facilities or
                        ' ranges remain candidates.
                        If Mid(iDB週間.対象_サービス種類, 1, 2) = iサービス種類 AndAlso
                            iDB週間.FK_サービス事業所 = iFK_事業所 AndAlso
                                fc.d日付関係.Isお互いの期間が重なっている(w変更後の開始時間, w変更後の終了時間, _
                                    w判定対象の開始時間, w判定対象の終了時間) Then
                            '比較対象
                            If w変更後の開始時間 = w判定対象の開始時間 AndAlso
                                w変更後の終了時間 = w判定対象の終了時間 Then
                                '同一の時間ならば重複チェック対象外
                            Else
                                wDB週間.Add(iDB週間)
                            End If
                        Else
                            '比較対象
                            wDB週間.Add(iDB週間)
                        End If
                    End If
                End If
            Next

            ' Each candidate is tested only against selected weekday buttons whose text plus "曜日"
            ' equals its 対象_曜日. The first clock overlap returns a message such as 「週間」(曜日 start ～
            ' end service name).
            For Each iDB週間 As c週間DB_データ In wDB週間
                For Each i曜日ボタン As MyButton In Me.画面_曜日ボタン
                    If i曜日ボタン Is Nothing Then
                        Continue For
                    End If
                    If i曜日ボタン._MyIs選択状態 = False Then
                        '繰り返し曜日の中の一つではない場合
                        Continue For
                    End If
                    Dim w_DBの週間の曜日 As String = i曜日ボタン._My文字列 & "曜日"
                    If w_DBの週間の曜日 <> iDB週間.対象_曜日 Then
                        Continue For
                    End If

                    w変更後の開始時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(i入力中の開始時間))
                    w変更後の終了時間 = DateJp.CDate(wK_24Base & " " & fc.d日付関係.時間HM(i入力中の終了時間))
                    w判定対象の開始時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(iDB週間.サービス開始日時))
                    w判定対象の終了時間 = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(iDB週間.サービス終了日時))
                    'あの曜日のあの時間範囲に該当している.
                    If fc.d日付関係.Isお互いの期間が重なっている(w変更後の開始時間, w変更後の終了時間, _
                        w判定対象の開始時間, w判定対象の終了時間) Then
                        Return "「週間」(" & iDB週間.対象_曜日 & " " & fc.d日付関係.時間HM(iDB週間.サービス開始日時) _
                             & " ～ " & fc.d日付関係.時間HM(iDB週間.サービス終了日時) & " " _
                                & c請求_基本.Getサービス種類名称(iDB週間.対象_サービス種類) & ")"
                    End If
                Next
            Next
        End If

        '月間のサービス指定組をリストアップ
        Dim wDB月間 As List(Of c月間DB_データ) = New List(Of c月間DB_データ)
        ' Monthly candidates are built with the same exclusion rule, and this runs in both weekly
        ' and monthly modes.
        For Each iDB月間 As c月間DB_データ In 請求_利用者情報._p予定または実績_月間DBデータ_リスト
            If iDB月間.Is通所系スケジュール Then
                '月間はどの日にちもコピーするため、常にそのサービス事業所の選択時間帯が入る。
                If mAdo.isNullDate(Me.m初期データ_開始日時) OrElse mAdo.isNullDate(Me.m初期データ_終了日時) Then
                    wDB月間.Add(iDB月間)
                Else

                    Dim w変更後の開始時間 As Date = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(Me.m初期データ_開始日時))
                    Dim w変更後の終了時間 As Date = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(Me.m初期データ_終了日時))
                    Dim w判定対象の開始時間 As Date = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(iDB月間.サービス開始日時))
                    Dim w判定対象の終了時間 As Date = DateJp.CDate(wK_24Base & fc.d日付関係.時間HM(iDB月間.サービス終了日時))

                    If Mid(iDB月間.対象_サービス種類, 1, 2) = iサービス種類 AndAlso
                        iDB月間.FK_サービス事業所 = iFK_事業所 AndAlso
                            fc.d日付関係.Isお互いの期間が重なっている(w変更後の開始時間, w変更後の終了時間, _
                                w判定対象の開始時間, w判定対象の終了時間) Then
                        '比較対象
                        If w変更後の開始時間 = w判定対象の開始時間 AndAlso
                            w変更後の終了時間 = w判定対象の終了時間 Then
                            '同一の時間ならば重複チェック対象外
                        Else
                            wDB月間.Add(iDB月間)
                        End If
                    Else
                        '比較対象
                        wDB月間.Add(iDB月間)
                    End If
                End If
            End If
        Next

        '同一事業所(終日同一)・[通所系]利用者の月間は重複する
        wDB月間 = wDB月間.Where(Function(i) True).ToList
        For Each iDB月間 As c月間DB_データ In wDB月間
            'あの月のあの日のあの時間範囲に該当している.
            Dim j As Integer
            ' The calendar selection array is read by day number, from 1 up to the billing month's
            ' last day.
            Dim DBデータがある選択された日付のList As Boolean() = Me.画面_dateカレンダー._My選択日リスト
            For j = 1 To fc.d日付関係.日付D_Int(請求_利用者情報.請求年月_月末)
                If DBデータがある選択された日付のList(j) Then

                    ' The monthly check uses real dates: the entered clock times are placed on
                    ' each selected day and compared with the stored full date-times. Day 5 at
                    ' 10:00–12:00 conflicts with a stored entry on day 5 at 11:00–13:00, but not
                    ' with the same times on day 6.
                    Dim w選択された日の日付 As Date = fc.d日付関係.西暦YMD_Date日指定(請求_利用者情報.請求年月_月初, j)
                    Dim w変更後の開始時間 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(w選択された日の日付) & " " &
                                                    fc.d日付関係.時間HM(i入力中の開始時間))
                    Dim w変更後の終了時間 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(w選択された日の日付) & " " &
                                                    fc.d日付関係.時間HM(i入力中の終了時間))
                    Dim w判定対象の開始時間 As Date = iDB月間.サービス開始日時
                    Dim w判定対象の終了時間 As Date = iDB月間.サービス終了日時

                    If fc.d日付関係.Isお互いの期間が重なっている(w変更後の開始時間, w変更後の終了時間, _
                        w判定対象の開始時間, w判定対象の終了時間) Then
                        '同一の日付に入っていたら
                        Return "「月間」(" & fc.d日付関係.和暦MM月DD日空白HH_colon_MM(iDB月間.サービス開始日時) & " ～ " _
                                   & fc.d日付関係.時間HM(iDB月間.サービス終了日時) & " " _
                                    & c請求_基本.Getサービス種類名称(Mid(iDB月間.対象_サービス種類, 1, 2)) & ")"
                    End If
                End If
            Next
        Next

        ' Empty string means no candidate overlapped on any selected weekday or day.
        Return ""
    End Function

    ''' <summary>
    ''' Integer overload that converts the service type to a string and delegates.
    ''' </summary>
    Shared Function f_Check公費月途中と月額サービス(i請求_利用者情報 As c請求_利用者情報, is日割で算定 As Boolean,
                                     iサービス種類 As Integer, iサービス種別 As String, Optional iIs月単位 As Boolean = False) As Boolean
        Return f_Check公費月途中と月額サービス(i請求_利用者情報, is日割で算定, CStr(iサービス種類), iサービス種別, iIs月単位)
    End Function

    ''' <summary>
    ''' Returns False only when a public-fund period starts or ends mid-month in the billing month,
    ''' daily proration is off, and the type/category pair is one of those listed. True means the
    ''' chosen billing unit is acceptable, and f_Show公費が月途中と月額サービス_メッセージ supplies the text for a
    ''' False result.
    ''' </summary>
    Shared Function f_Check公費月途中と月額サービス(ByVal i請求_利用者情報 As c請求_利用者情報, ByVal is日割で算定 As Boolean,
                                                    ByVal iサービス種類 As String, ByVal iサービス種別 As String,
                                                    Optional iIs月単位 As Boolean = False) As Boolean

        iサービス種類 = Mid(iサービス種類, 1, 2)
        '↓公費の期間が月間以下なのか月途中なのかを判定中

        If i請求_利用者情報 IsNot Nothing AndAlso (i請求_利用者情報.公費リスト Is Nothing OrElse
                        0 = i請求_利用者情報.公費リスト.Count) Then
            Return True
        End If

        '月途中が1つでもあったらTrue
        Dim isOK = False
        For Each i公費 As c請求_公費情報 In i請求_利用者情報.公費リスト
            ' A start counts as mid-month when it falls in the billing month on a day other than
            ' 1. An end counts when it falls in the billing month on a day other than the month
            ' end; a fund ending on the 20th of a 30-day billing month qualifies. One such fund is
            ' enough.
            If (fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月初) = fc.d日付関係.西暦YM_Int(i公費.有効期間_開始)) AndAlso
                            1 <> fc.d日付関係.日付D_Int(i公費.有効期間_開始) Then
                '月途中
                isOK = True
                Exit For
            ElseIf (fc.d日付関係.西暦YM_Int(i請求_利用者情報.請求年月_月末) = fc.d日付関係.西暦YM_Int(i公費.有効期間_終了)) AndAlso
                            (fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末) <> fc.d日付関係.日付D_Int(i公費.有効期間_終了)) Then
                '月途中
                isOK = True
                Exit For
            Else
                'OK. 月途中ではない.
            End If
        Next
        If isOK Then
            '月途中の公費があった
        Else
            Return True
        End If

        ' Daily proration is always accepted, whatever the service.
        If is日割で算定 Then
            'ならOK
        Else
            ' The A-codes match only when iIs月単位 is True. The two "76" groups combine with
            ' AndAlso, so type 76 matches every category except 4 to 7. Categories are compared as
            ' integers through fc.ToInt.
            If ("13" = iサービス種類 AndAlso 1 = fc.ToInt(iサービス種別)) OrElse
                            "61" = iサービス種類 OrElse
                            "65" = iサービス種類 OrElse
                            "66" = iサービス種類 OrElse
                            ("73" = iサービス種類 AndAlso 4 <> fc.ToInt(iサービス種別)) OrElse
                            ("75" = iサービス種類 AndAlso 4 <> fc.ToInt(iサービス種別)) OrElse
                            (("76" = iサービス種類 AndAlso 4 <> fc.ToInt(iサービス種別) AndAlso 5 <> fc.ToInt(iサービス種別)) AndAlso
                            ("76" = iサービス種類 AndAlso 6 <> fc.ToInt(iサービス種別) AndAlso 7 <> fc.ToInt(iサービス種別))) OrElse
                            ("77" = iサービス種類 AndAlso 4 <> fc.ToInt(iサービス種別) AndAlso 5 <> fc.ToInt(iサービス種別) AndAlso 9 <> fc.ToInt(iサービス種別)) OrElse
                            ("71" = iサービス種類 AndAlso (0 = fc.ToInt(iサービス種別) OrElse 2 = fc.ToInt(iサービス種別))) OrElse
                            (iサービス種類 = "A1" And iIs月単位) OrElse
                            (iサービス種類 = "A2" And iIs月単位) OrElse
                            (iサービス種類 = "A3" And iIs月単位) OrElse
                            (iサービス種類 = "A4" And iIs月単位) OrElse
                            (iサービス種類 = "A5" And iIs月単位) OrElse
                            (iサービス種類 = "A6" And iIs月単位) OrElse
                            (iサービス種類 = "A7" And iIs月単位) OrElse
                            (iサービス種類 = "A8" And iIs月単位) Then
                Return False
            Else
                Return True
            End If
        End If
        ' Reached only with daily proration on and a mid-month fund found, so isOK is True here.
        Return isOK
    End Function


    Shared Function f_Show公費が月途中と月額サービス_メッセージ(i請求_利用者情報 As c請求_利用者情報) As String
        ' The message ignores its argument and always returns the same fixed text.
        Dim ret As String = "公費が月途中開始または終了なので、給付単位を「１ヶ月間」にできません。"

        Return ret
    End Function

    ''' <summary>
    ''' Branches are tested top-down, and the first one whose type list contains the service type
    ''' decides. For types 27 or 28, value 2 means tier Ⅰイ; types in no list fall to the last
    ''' branch, which expects 5.
    ''' </summary>
    Private Shared Function isサービス提供体制強化加算_Ⅰイ(サービス種類 As String, 体制_加算値 As String) As Boolean
        If "27" = サービス種類 OrElse "28" = サービス種類 Then
            If 2 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "71" = サービス種類 Then 'A1は別
            If 4 = fc.ToInt(体制_加算値, False) OrElse
                            5 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "12" = サービス種類 OrElse
                        "62" = サービス種類 Then
            If 3 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "16" = サービス種類 OrElse
                "66" = サービス種類 OrElse
                "65" = サービス種類 OrElse
                "A5" = サービス種類 OrElse
                "A6" = サービス種類 OrElse
                "71" = サービス種類 Then
            If 4 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "72" = サービス種類 OrElse
                "74" = サービス種類 Then
            If 4 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        Else
            If 5 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' For tier Ⅰロ, types 27/28 expect 3, type 71 accepts 2 or 3, and every other type, listed or
    ''' not, expects 2.
    ''' </summary>
    Private Shared Function isサービス提供体制強化加算_Ⅰロ(サービス種類 As String, 体制_加算値 As String) As Boolean
        If "27" = サービス種類 OrElse "28" = サービス種類 Then
            If 3 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "71" = サービス種類 Then 'A1は別
            If 2 = fc.ToInt(体制_加算値, False) OrElse
                            3 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "12" = サービス種類 OrElse
                        "62" = サービス種類 Then
            If 2 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "16" = サービス種類 OrElse
                "66" = サービス種類 OrElse
                "65" = サービス種類 OrElse
                "A5" = サービス種類 OrElse
                "71" = サービス種類 Then
            If 2 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "72" = サービス種類 OrElse
                "74" = サービス種類 Then
            If 2 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        Else
            If 2 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' For tier Ⅱ, types 27/28 expect 4, and every other type, listed or not, expects 3.
    ''' </summary>
    Private Shared Function isサービス提供体制強化加算_Ⅱ(サービス種類 As String, 体制_加算値 As String) As Boolean
        If "27" = サービス種類 OrElse "28" = サービス種類 Then
            'INput値>表示 1<>2 2<>3,3<>4
            If 4 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "16" = サービス種類 OrElse
                "66" = サービス種類 OrElse
                "65" = サービス種類 OrElse
                "A5" = サービス種類 OrElse
                "71" = サービス種類 Then
            If 3 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        ElseIf "72" = サービス種類 OrElse
                "74" = サービス種類 Then
            If 3 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        Else
            If 3 = fc.ToInt(体制_加算値, False) Then
                Return True
            End If
        End If
        Return False
    End Function

End Class
