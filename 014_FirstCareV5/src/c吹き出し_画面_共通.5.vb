' Fills the shared balloon editing screen from the schedule entry being edited. It copies the
' caller's day flags into the calendar, narrows which days can be chosen, and checks the entry's
' start and end against those days. It then loads the times, the business name, the day-split
' choices and every add-on or deduction control that the concrete screen has. Each control block
' is skipped when its control is Nothing, so one routine serves screens that show only some of
' them. Values are written before the CheckedChanged or SelectedIndexChanged handlers are attached
' to 値ChangedSub, and attaching is skipped while _13_Is保険区分Changing is True. The last step selects
' the entry's business in the business list, or its out-of-insurance service on the 保険外 screen.
Imports FCLib

Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本

#Region "一時ローカル変数"

#End Region


    ''' <summary>
    ''' Expects i提供票用_日付リスト to be indexable from 1 to 31, one flag per day of the month; index 0 is
    ''' never read. The method reads and may change the entry returned by スケジュール_請求_基本, and it
    ''' writes into shared fields such as カレンダ_日付List, jjv2 and Is自社スケジュール that other members of the
    ''' class use.
    ''' </summary>
    Sub 初期表示_共通(ByRef i提供票用_日付リスト() As Boolean)
        ' Marks the balloon's result as still open before any loading, so a caller that reads
        ' サービス種類吹き出し_戻り値 during setup does not see a finished result.
        Run.サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.開かれたまま

        画面_OK_ボタン.Enabled = False
        画面_dateカレンダー._Myデフォルト年月 = 請求_利用者情報.請求年月_月初
        画面_dateカレンダー._Myデフォルト年月 = Nothing

        Dim i日付 As Integer
        Dim strサービス種類 As String
        Dim cDatポイント As c請求_基本

        ' Index used for both day-split combo boxes when the entry carries the special start day
        ' 99.
        Const set_default As Integer = 0

        ' Copies each day flag one by one into カレンダ_日付List; days 1 to 31 are copied whatever the
        ' month's length.
        For i日付 = 1 To 31
            カレンダ_日付List(i日付) = i提供票用_日付リスト(i日付)
        Next

        ' cDatポイント is the entry that the rest of the routine reads and, in several places,
        ' overwrites: its start time, business key and business name.
        cDatポイント = Me.スケジュール_請求_基本()
        ' Runs before the range checks below can set サービス開始_日時 to the certification start or to
        ' Nothing, so what it saves comes from the entry as loaded.
        Call s_save吹き出しを開く時の元ネタスケジュールの開始終了時間()

        ' Marks calendar days outside the care-level period for this service type, so the day
        ' checks below see the restricted calendar.
        Call s_Setカレンダー無効日_指定要介護度の期間外(cDatポイント.サービス種類)
        ' Only in the composite or small-multifunction editions, and only for service types not
        ' starting with "99", further limits the days by the period of the own home-support
        ' business. It passes the short-term flag and an insurance-card check for this user in the
        ' billing month.
        If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then
            If Mid(cDatポイント.サービス種類, 1, 2) <> "99" Then
                Call s_Setカレンダー無効日_自社の居宅支援事業所の期間(
                                    cDatポイント.Is小規模系短期利用スケジュール,
                                    mCashManager.Get利用者情報(請求_利用者情報.FK_利用者).GetHokensyoInf(請求_利用者情報.請求年月_月初, False, "").Is小規模多機能系_他社分も自社給付管理(請求_利用者情報.Is月途中_小規模_小規模(請求_利用者情報.FK_利用者, 請求_利用者情報.請求年月_月初)))
            End If
        End If

        ' Both the start and end checks apply only to types that start with neither "99" nor "A".
        If Mid(cDatポイント.サービス種類, 1, 2) <> "99" Then
            If Mid(cDatポイント.サービス種類, 1, 1) <> "A" Then

                Dim n開始 As Integer
                Dim n終了 As Integer
                Dim Is範囲外_開始日 As Boolean
                Dim Is範囲外_終了日 As Boolean
                Dim sBF要介護度 As String
                Dim sAF要介護度 As String

                ' Day-of-month numbers of the start and end, used as indexes into the calendar's
                ' _My無効日付リスト.
                n開始 = FCLib.fc.d日付関係.日付D_Int(cDatポイント.サービス開始_日時)
                n終了 = FCLib.fc.d日付関係.日付D_Int(cDatポイント.サービス終了_日時)
                Is範囲外_開始日 = False
                Is範囲外_終了日 = False

                ' A null start date is never checked, so an entry with no start cannot be flagged
                ' as out of range.
                If Not mAdo.isNullDate(FCLib.fc.d日付関係.西暦YMD_Date(cDatポイント.サービス開始_日時)) Then
                    ' The flag is set when the calendar's _My無効日付リスト entry for that day is False.
                    If Not Me.画面_dateカレンダー._My無効日付リスト(n開始) Then
                        Is範囲外_開始日 = True
                    End If
                End If

                If Not mAdo.isNullDate(FCLib.fc.d日付関係.西暦YMD_Date(cDatポイント.サービス終了_日時)) Then
                    If Not Me.画面_dateカレンダー._My無効日付リスト(n終了) Then
                        Is範囲外_終了日 = True
                    End If
                End If

                ' Only for types starting with 17 or 67, with a care-level change partway through
                ' the month, and with no service code yet. Here the care level of the day before
                ' the change is compared with that of the change day. Example: a change day of 15
                ' reads 要介護リスト(14) and 要介護リスト(15).
                If Mid(cDatポイント.サービス種類, 1, 2) = "17" _
                    OrElse Mid(cDatポイント.サービス種類, 1, 2) = "67" Then
                    If 請求_利用者情報.保険証情報.月途中_変更日 > 0 Then
                        If cDatポイント.サービスコード Is Nothing Then
                            sBF要介護度 = 請求_利用者情報.保険証情報.要介護リスト(請求_利用者情報.保険証情報.月途中_変更日 - 1)
                            sAF要介護度 = 請求_利用者情報.保険証情報.要介護リスト(請求_利用者情報.保険証情報.月途中_変更日)
                            ' With no level before the change, both range flags are cleared and
                            ' the start moves to the certification start date, so no warning
                            ' appears.
                            If sBF要介護度 = "" Then
                                Is範囲外_開始日 = False
                                Is範囲外_終了日 = False
                                cDatポイント.サービス開始_日時 = 請求_利用者情報.保険証情報.認定有効期間_開始
                            ElseIf sBF要介護度 = "事業対象者" Then
                                If (InStr(sAF要介護度, "要介護") > 0) OrElse (InStr(sAF要介護度, "要支援") > 0) Then
                                    Is範囲外_開始日 = False
                                    Is範囲外_終了日 = False
                                    cDatポイント.サービス開始_日時 = 請求_利用者情報.保険証情報.認定有効期間_開始
                                End If
                            End If
                        End If
                    End If
                End If

                ' Only one message is shown: when both dates are out of range, the start-date
                ' message wins.
                If Is範囲外_開始日 = True Then
                    MsgBox("開始日がスケジュール可能な期間外です。")
                ElseIf Is範囲外_終了日 = True Then
                    MsgBox("終了日がスケジュール可能な期間外です。")
                End If

                ' Either failure clears the start date, which then also blocks the calendar
                ' marking below, because a cleared Date has year 1.
                If Is範囲外_開始日 OrElse Is範囲外_終了日 Then
                    cDatポイント.サービス開始_日時 = Nothing
                End If
            End If
        End If

        ' The first two characters of the service type filter the business list before it is
        ' rebuilt.
        strサービス種類 = Mid(cDatポイント.サービス種類, 1, 2)
        m事業所リスト.Is包括支援_委託先事業所指定 = False
        m事業所リスト.JigyosyoListOptionSyurui = strサービス種類
        Call m事業所リスト.Renew事業所リスト(True)

        ' Weekly mode leaves the calendar as passed in.
        If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
            '省略
        Else
            ' A Date left at Nothing has year 1, so this test, together with the null check, skips
            ' entries with no real start. Otherwise the start day is marked selected, and for
            ' period schedules the end day is marked too.
            If 1 <> FCLib.fc.d日付関係.西暦Y_Int(cDatポイント.サービス開始_日時) AndAlso Not mAdo.isNullDate(cDatポイント.サービス開始_日時) Then
                カレンダ_日付List(FCLib.fc.d日付関係.日付D_Int(cDatポイント.サービス開始_日時)) = True
                If cDatポイント.Is期間あり_スケジュール Then
                    カレンダ_日付List(FCLib.fc.d日付関係.日付D_Int(cDatポイント.サービス終了_日時)) = True
                End If
            End If
        End If

        ' The calendar shows the merged selection; the weekly branch further down reads it back
        ' after the weekday button has changed it.
        Me.画面_dateカレンダー._My選択日リスト = カレンダ_日付List

        ' Period schedules show start and end dates in labels; all others show HH:MM times in the
        ' two text boxes.
        If cDatポイント.Is期間あり_スケジュール Then
            ' Only the start-date label is tested for Nothing, so this branch assumes the end-date
            ' label exists whenever the start-date label does.
            If Me.画面_lbl開始日 IsNot Nothing Then
                If FCLib.mAdo.isNullDate(cDatポイント.サービス開始_日時) Then
                    Me.画面_lbl開始日._My文字列 = ""
                Else
                    Me.画面_lbl開始日._My文字列 = FCLib.fc.d日付関係.日付D(cDatポイント.サービス開始_日時)
                End If

                If FCLib.mAdo.isNullDate(cDatポイント.サービス終了_日時) Then
                    Me.画面_lbl終了日._My文字列 = ""
                Else
                    Me.画面_lbl終了日._My文字列 = FCLib.fc.d日付関係.日付D(cDatポイント.サービス終了_日時)
                End If
            End If
        Else
            Dim E As Date = cDatポイント.サービス終了_日時
            Me.画面_text開始時間.Text = FCLib.fc.d日付関係.時間HM(cDatポイント.サービス開始_日時, False)
            Me.画面_text終了時間.Text = FCLib.fc.d日付関係.時間HM(E, False)

            ' In weekly mode with no weekday given, the times are blanked if either one is 00:00.
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                If 週間データ用_曜日 = "" Then
                    If "00:00" = FCLib.fc.d日付関係.時間HM(cDatポイント.サービス開始_日時, False) _
                            OrElse "00:00" = FCLib.fc.d日付関係.時間HM(cDatポイント.サービス終了_日時, False) Then
                        '全曜日時間指定の場合
                        Me.画面_text開始時間.Text = ""
                        Me.画面_text終了時間.Text = ""
                    End If
                Else
                    '個別曜日指定の場合,初期呼び出しの場合
                End If
            Else
                ' In monthly mode the times are blanked only when the start is null or both times
                ' are 00:00. Example: 09:00 to 00:00 keeps its times here, but the weekly all-day
                ' case above would blank them.
                If mAdo.isNullDate(cDatポイント.サービス開始_日時) OrElse ("00:00" = FCLib.fc.d日付関係.時間HM(cDatポイント.サービス開始_日時, False) AndAlso "00:00" = FCLib.fc.d日付関係.時間HM(cDatポイント.サービス終了_日時, False)) Then
                    Me.画面_text開始時間.Text = ""
                    Me.画面_text終了時間.Text = ""
                End If
            End If
        End If

        'strサービス種類優先で事業所名を表示するように変更
        strサービス種類 = cDatポイント.サービス種類用_事業所名
        ' From here strサービス種類 holds the business name, not the type code; the debug block below
        ' compares cached names with it. Entries with no business name, or whose type converts to
        ' 99, skip the whole business block.
        If "" = cDatポイント.サービス種類用_事業所名 OrElse 99 = fc.ToInt(cDatポイント.サービス種類, False) Then   'サービス種類
            '事業所名称無し（選択していない）場合の処理なし
        Else
            ' In service-provision mode the entry's business key is compared with the own business
            ' key configured for this service type. On a mismatch the key is logged and replaced.
            If fc.Isサービス提供モード Then
                Dim s事業所KEYby認証対象にペア種類 As String
                s事業所KEYby認証対象にペア種類 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(cDatポイント.サービス種類)
                If cDatポイント.FK_事業所 <> s事業所KEYby認証対象にペア種類 Then
                    Dim strMsg As String = "現在のFK_事業所番号 " & cDatポイント.FK_事業所 & " " & cDatポイント.サービス種類用_事業所名 & " を<" & s事業所KEYby認証対象にペア種類 & ">に再設定します"
                    PropLog.SqlLogPut(strMsg, True)
                    ' jjv2 is a shared field; it is loaded again further down from the entry's
                    ' final business key.
                    jjv2 = mCashManager.Get_サービス事業所情報_PK_Key(s事業所KEYby認証対象にペア種類)
                    ' When the lookup returns a record with a different key, the problem is logged
                    ' and shown. The entry is still overwritten with whatever record came back, so
                    ' it can end up with that record's key and name.
                    If jjv2.PK_サービス事業者 <> s事業所KEYby認証対象にペア種類 Then
                        strMsg = "事業所情報の取得不可 <" & s事業所KEYby認証対象にペア種類 & "> Err[" & jjv2.PK_サービス事業者 & " " & jjv2.GetKobetuMeisyo(cDatポイント.サービス種類) & "]"
                        PropLog.SqlLogPut(strMsg, True)
                        MsgBox(strMsg)
                    End If
                    cDatポイント.FK_事業所 = jjv2.PK_サービス事業者
                    cDatポイント.サービス種類用_事業所名 = jjv2.GetKobetuMeisyo(cDatポイント.サービス種類)
                End If
            End If

            Me.画面_lbl事業所名称.Text = cDatポイント.サービス種類用_事業所名


            ' Diagnostic block that runs only when a debug setting is on and a specific business
            ' key has been configured for investigation.
            If PropIni_.IsDebug_神奈川ケアさま Then
                If fc.Isサービス提供モード Then
                    If "" <> m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 Then
                        ' Holding Shift while the screen opens logs and shows the current business
                        ' key and name.
                        If My.Computer.Keyboard.ShiftKeyDown = True Then
                            Dim strMsg1 As String = "神奈川ケアさま<30>：現在のFK_事業所番号 " & cDatポイント.FK_事業所 & " " & cDatポイント.サービス種類用_事業所名
                            PropLog.SqlLogPut(strMsg1, True)
                            MsgBox(strMsg1)
                        End If
                    End If
                    '********************************************************
                    If "" <> m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 Then
                        ' No message is raised only when the entry's key equals the configured
                        ' key, its first ten characters equal the literal in the condition, and
                        ' its name contains the literal text. Any other combination builds the
                        ' report below.
                        If m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 = cDatポイント.FK_事業所 AndAlso "1470200146" = Mid(cDatポイント.FK_事業所, 1, 10) AndAlso InStr(cDatポイント.サービス種類用_事業所名, "selmelix") <> 0 Then
                        Else
                            Dim iIDX As Integer
                            Dim strMsg1 As String
                            strMsg1 = "神奈川ケアさま<3>:自社の事業所情報が違います" & vbCr &
                                        " org:" & m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 &
                                        " sel:" & mFirstCare_共通情報.Selected事業所Key & vbCr &
                                        " sd:" & cDatポイント.FK_事業所 &
                                        " 名称:" & cDatポイント.サービス種類用_事業所名
                            ' Scans the whole business cache and adds two kinds of entries to the
                            ' report: those whose key equals the configured key, and those whose
                            ' name or GetKobetuMeisyo(11) equals the business name held in
                            ' strサービス種類. Empty slots are skipped.
                            For iIDX = 0 To mCashManager.mJigyosyoJoho_V2.Length - 1
                                If mCashManager.mJigyosyoJoho_V2(iIDX) IsNot Nothing Then
                                    If mCashManager.mJigyosyoJoho_V2(iIDX).PK_サービス事業者 = m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 Then
                                        strMsg1 = strMsg1 &
                                                        vbCr &
                                                        vbCr &
                                                        "==Cash Idx:" & iIDX &
                                                        " Key:" & m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 &
                                                        " " & mCashManager.mJigyosyoJoho_V2(iIDX).GetKobetuMeisyo(11) &
                                                        " 更新キー:" & mCashManager.mJigyosyoJoho_V2(iIDX).更新キー
                                    End If
                                    If mCashManager.mJigyosyoJoho_V2(iIDX).名称 = strサービス種類 OrElse mCashManager.mJigyosyoJoho_V2(iIDX).GetKobetuMeisyo(11) = strサービス種類 Then
                                        strMsg1 = strMsg1 &
                                                        vbCr &
                                                        vbCr &
                                                        "<>Cash Idx:" & iIDX &
                                                        " Key:" & mCashManager.mJigyosyoJoho_V2(iIDX).PK_サービス事業者 &
                                                        " " & mCashManager.mJigyosyoJoho_V2(iIDX).GetKobetuMeisyo(11) &
                                                        " 更新キー:" & mCashManager.mJigyosyoJoho_V2(iIDX).更新キー
                                    End If
                                End If
                            Next
                            PropLog.SqlLogPut(strMsg1, True)
                            MsgBox(strMsg1)
                        End If
                    End If
                End If
            End If
        End If
        ' Any error text carried by the entry is shown as is; the same text decides below whether
        ' units are displayed.
        Me.画面_lblMsg.Text = cDatポイント.ErrMsg

        Dim oBtn As MyButton
        ' For a weekly entry tied to a weekday, the weekday click handler is replayed first, then
        ' the matching weekday button is marked selected. The button is matched on the first
        ' character of 週間データ用_曜日, and the scan stops at the first match.
        If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
            If "" <> 週間データ用_曜日 Then
                Call btn曜日_Click処理(週間データ用_曜日, True)
                '再度選択方式の曜日情報をセットしなおす処理
                '画面_dateカレンダー._My選択日リスト() が更新されてる
                For Each oBtn In 画面_曜日ボタン
                    If oBtn IsNot Nothing Then
                        If oBtn._My文字列 = Mid(週間データ用_曜日, 1, 1) Then
                            oBtn._MyIs選択状態 = True
                            Exit For
                        End If
                    End If
                Next
                カレンダ_日付List = Me.画面_dateカレンダー._My選択日リスト
            End If
        End If

        ' The units label is cleared first and filled only when the entry has no error message, so
        ' an entry with an error shows no stale units.
        Me.画面_lbl単位数.Text = ""

        If cDatポイント.ErrMsg = "" Then
            クライアントForm_Show単位数(cDatポイント)

        End If


        ' The business name turns dark red when the entry has no business key, or when its type
        ' converts to 99 and it has no out-of-insurance code; otherwise it is blue.
        If "" = cDatポイント.FK_事業所 OrElse ((99 = fc.ToInt(cDatポイント.サービス種類, False) AndAlso "" = cDatポイント.保険外コード)) Then
            画面_lbl事業所名称.ForeColor = Color.FromArgb(192, 0, 0)
        Else
            画面_lbl事業所名称.ForeColor = Color.Blue
        End If

        ' Day-split controls are loaded only in monthly mode; weekly mode always selects the
        ' whole-month option.
        If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
            If Me.画面_給付単位_１ヶ月 IsNot Nothing Then
                If cDatポイント.Is日割タイプ Then
                    Me.画面_給付単位_日割り.Checked = True
                    ' A start day of 99 puts both combo boxes at set_default. Otherwise the start
                    ' index equals the stored day, and the end index is capped at the last item.
                    ' Example: an end day of 31 with 31 items, indexes 0 to 30, selects index 30.
                    If 99 = cDatポイント.日割_サービス開始日付 Then
                        Me.画面_cmb日割_開始日.SelectedIndex = set_default
                        Me.画面_cmb日割_終了日.SelectedIndex = set_default
                    Else
                        Me.画面_cmb日割_開始日.SelectedIndex = FCLib.mAdo.Null2Int(cDatポイント.日割_サービス開始日付)
                        If FCLib.mAdo.Null2Int(cDatポイント.日割_サービス終了日付) < Me.画面_cmb日割_終了日.Items.Count Then
                            Me.画面_cmb日割_終了日.SelectedIndex = FCLib.mAdo.Null2Int(cDatポイント.日割_サービス終了日付)
                        Else
                            Me.画面_cmb日割_終了日.SelectedIndex = Me.画面_cmb日割_終了日.Items.Count - 1
                        End If
                    End If
                Else
                    Me.画面_給付単位_１ヶ月.Checked = True
                End If
            End If
        Else
            If Me.画面_給付単位_１ヶ月 IsNot Nothing Then
                Me.画面_給付単位_１ヶ月.Checked = True
            End If
        End If

        ' Is自社スケジュール is reset here. The Enabled lines below read it, so any change to how it is
        ' set also changes which add-on controls the user can edit.
        Me.Is自社スケジュール = False

        ' jjv2 is refreshed to the entry's business before the shared business-setup routine runs,
        ' replacing whatever the service-provision branch above loaded.
        If "" <> スケジュール_請求_基本().FK_事業所 Then
            jjv2 = mCashManager.Get_サービス事業所情報_PK_Key(スケジュール_請求_基本().FK_事業所)
            Call 事業所選択後の共通の事業所情報セット()

            If スケジュール_請求_基本().FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(cDatポイント.サービス種類) Then
                '何もしない,自社は何もしない, 通所系はVBB指定をそのままDBに登録する
                Me.Is自社スケジュール = False
            End If
        End If

        ' A debug setting forces Is自社スケジュール off no matter what happened above.
        If FCLib.PropIni.IsDebug_提供_加減算設定画面を保留 Then
            Me.Is自社スケジュール = False
        End If

        ' The five multiple-selective-service options are driven by one code: 1 or less selects
        ' なし, 2 Ⅰ１, 3 Ⅰ２, 4 Ⅰ３ and 5 Ⅱ. Example: a stored "3" checks only Ⅰ２.
        If Me.画面_選択的サービス複数実施加算_なし IsNot Nothing Then
            Me.画面_選択的サービス複数実施加算_なし.Checked = 1 >= fc.ToInt(cDatポイント.対象_XX_通所_選択的サービス複数実施加算, False)
            ' Handlers are attached only after Checked is set, so loading the value does not run
            ' 値ChangedSub. Each AddHandler adds one more subscription, and the _13_Is保険区分Changing
            ' test skips attaching while that flag is True.
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_選択的サービス複数実施加算_なし.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_選択的サービス複数実施加算_Ⅰ１ IsNot Nothing Then
            Me.画面_選択的サービス複数実施加算_Ⅰ１.Checked = 2 = fc.ToInt(cDatポイント.対象_XX_通所_選択的サービス複数実施加算, False)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_選択的サービス複数実施加算_Ⅰ１.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_選択的サービス複数実施加算_Ⅰ２ IsNot Nothing Then
            Me.画面_選択的サービス複数実施加算_Ⅰ２.Checked = 3 = fc.ToInt(cDatポイント.対象_XX_通所_選択的サービス複数実施加算, False)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_選択的サービス複数実施加算_Ⅰ２.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_選択的サービス複数実施加算_Ⅰ３ IsNot Nothing Then
            Me.画面_選択的サービス複数実施加算_Ⅰ３.Checked = 4 = fc.ToInt(cDatポイント.対象_XX_通所_選択的サービス複数実施加算, False)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_選択的サービス複数実施加算_Ⅰ３.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_選択的サービス複数実施加算_Ⅱ IsNot Nothing Then
            Me.画面_選択的サービス複数実施加算_Ⅱ.Checked = 5 = fc.ToInt(cDatポイント.対象_XX_通所_選択的サービス複数実施加算, False)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_選択的サービス複数実施加算_Ⅱ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If


        If Me.画面_同一建物居住減算 IsNot Nothing Then
            Me.画面_同一建物居住減算.Checked = cDatポイント.Is同一建物居住減算

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_同一建物居住減算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_同一建物居住減算_なし IsNot Nothing Then
            ' The three same-building deduction options are set together from one value by
            ' cVal.ToRadioButton_なし_Ⅰ_Ⅱ; all three need handlers, because any of them can change.
            Call cVal.ToRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上, cDatポイント.対象_XX_同一建物居住減算_20人以上or50人以上)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_同一建物居住減算_なし.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_同一建物居住減算_20人以上.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_同一建物居住減算_50人以上.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        '-------------------------------------

        If Me.画面_通所_送迎減算 IsNot Nothing Then
            ' The single pickup-deduction checkbox is checked for 送迎 or 迎えのみ. The なし option covers
            ' なし and 不明. 送りのみ checks neither of these and has its own option below.
            Me.画面_通所_送迎減算.Checked = If(cDatポイント.val通所_送迎減算 = en.送迎減算.送迎 OrElse cDatポイント.val通所_送迎減算 = en.送迎減算.迎えのみ, True, False)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_通所_送迎減算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_通所_送迎減算_なし IsNot Nothing Then
            Me.画面_通所_送迎減算_なし.Checked = If(cDatポイント.val通所_送迎減算 = en.送迎減算.なし OrElse cDatポイント.val通所_送迎減算 = en.送迎減算.不明, True, False)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_通所_送迎減算_なし.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_通所_送迎減算_送迎 IsNot Nothing Then
            Me.画面_通所_送迎減算_送迎.Checked = (cDatポイント.val通所_送迎減算 = en.送迎減算.送迎)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_通所_送迎減算_送迎.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_通所_送迎減算_迎えのみ IsNot Nothing Then
            Me.画面_通所_送迎減算_迎えのみ.Checked = (cDatポイント.val通所_送迎減算 = en.送迎減算.迎えのみ)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_通所_送迎減算_迎えのみ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_通所_送迎減算_送りのみ IsNot Nothing Then
            Me.画面_通所_送迎減算_送りのみ.Checked = (cDatポイント.val通所_送迎減算 = en.送迎減算.送りのみ)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_通所_送迎減算_送りのみ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        '-------------------------------------

        If Me.画面_介護職員処遇改善加算_なし IsNot Nothing Then
            ' Code 1 means none for the staff treatment add-on. Levels Ⅰ to Ⅴ are decided by the
            ' is処遇改善加算…_算定 helpers from the same value.
            Me.画面_介護職員処遇改善加算_なし.Checked = (1 = fc.ToInt(cDatポイント.対象_XX_介護職員処遇改善加算, False))

            画面_介護職員処遇改善加算_なし.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_介護職員処遇改善加算_なし.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_介護職員処遇改善加算_Ⅰ IsNot Nothing Then
            Me.画面_介護職員処遇改善加算_Ⅰ.Checked = Me.is処遇改善加算Ⅰ_算定(cDatポイント.対象_XX_介護職員処遇改善加算)
            画面_介護職員処遇改善加算_Ⅰ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_介護職員処遇改善加算_Ⅰ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_介護職員処遇改善加算_Ⅱ IsNot Nothing Then
            Me.画面_介護職員処遇改善加算_Ⅱ.Checked = Me.is処遇改善加算Ⅱ_算定(cDatポイント.対象_XX_介護職員処遇改善加算)
            画面_介護職員処遇改善加算_Ⅱ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_介護職員処遇改善加算_Ⅱ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_介護職員処遇改善加算_Ⅲ IsNot Nothing Then
            Me.画面_介護職員処遇改善加算_Ⅲ.Checked = Me.is処遇改善加算Ⅲ_算定(cDatポイント.対象_XX_介護職員処遇改善加算)
            画面_介護職員処遇改善加算_Ⅲ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_介護職員処遇改善加算_Ⅲ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_介護職員処遇改善加算_Ⅳ IsNot Nothing Then
            Me.画面_介護職員処遇改善加算_Ⅳ.Checked = Me.is処遇改善加算Ⅳ_算定(cDatポイント.対象_XX_介護職員処遇改善加算)
            画面_介護職員処遇改善加算_Ⅳ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_介護職員処遇改善加算_Ⅳ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_介護職員処遇改善加算_Ⅴ IsNot Nothing Then
            Me.画面_介護職員処遇改善加算_Ⅴ.Checked = Me.is処遇改善加算Ⅴ_算定(cDatポイント.対象_XX_介護職員処遇改善加算)
            画面_介護職員処遇改善加算_Ⅴ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_介護職員処遇改善加算_Ⅴ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If


        If Me.画面_介護職員等特定処遇改善加算 IsNot Nothing Then
            ' The specific treatment add-on is loaded only when the billing month, as a YYYYMM
            ' integer, is at or after the fixed year-month in the test. Earlier months leave these
            ' controls untouched and without handlers.
            If fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) >= 201910 Then
                If Me.画面_介護職員等特定処遇改善加算_なし IsNot Nothing Then
                    ' Codes 1, 2 and 3 select なし, Ⅰ and Ⅱ.
                    Me.画面_介護職員等特定処遇改善加算_なし.Checked = (1 = fc.ToInt(cDatポイント.対象_XX_介護職員等特定処遇改善加算, False))

                    画面_介護職員等特定処遇改善加算_なし.Enabled = Not (Is自社スケジュール)

                    If _13_Is保険区分Changing = True Then
                    Else
                        AddHandler Me.画面_介護職員等特定処遇改善加算_なし.CheckedChanged, AddressOf 値ChangedSub
                    End If
                End If
                If Me.画面_介護職員等特定処遇改善加算_Ⅰ IsNot Nothing Then

                    Me.画面_介護職員等特定処遇改善加算_Ⅰ.Checked = (2 = fc.ToInt(cDatポイント.対象_XX_介護職員等特定処遇改善加算, False))
                    画面_介護職員等特定処遇改善加算_Ⅰ.Enabled = Not (Is自社スケジュール)

                    If _13_Is保険区分Changing = True Then
                    Else
                        AddHandler Me.画面_介護職員等特定処遇改善加算_Ⅰ.CheckedChanged, AddressOf 値ChangedSub
                    End If
                End If
                If Me.画面_介護職員等特定処遇改善加算_Ⅱ IsNot Nothing Then

                    Me.画面_介護職員等特定処遇改善加算_Ⅱ.Checked = (3 = fc.ToInt(cDatポイント.対象_XX_介護職員等特定処遇改善加算, False))
                    画面_介護職員等特定処遇改善加算_Ⅱ.Enabled = Not (Is自社スケジュール)

                    If _13_Is保険区分Changing = True Then
                    Else
                        AddHandler Me.画面_介護職員等特定処遇改善加算_Ⅱ.CheckedChanged, AddressOf 値ChangedSub
                    End If
                End If
            End If
        End If

        If Me.画面_サービス提供強化加算 IsNot Nothing Then
            ' The single service-system checkbox is checked for code 2. Its Enabled state is left
            ' alone on the assignment-results tab but follows Is自社スケジュール everywhere else.
            Me.画面_サービス提供強化加算.Checked = (2 = fc.ToInt(cDatポイント.対象_XX_サービス提供体制強化, False))

            'アサインprov実績管理だけは無効にしない
            If Run.MinorNo = en.タブシート_番号.実績管理_アサインPro実績 Then
            Else
                画面_サービス提供強化加算.Enabled = Not (Is自社スケジュール)
            End If

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_サービス提供強化加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_サービス提供強化加算_なし IsNot Nothing Then
            Me.画面_サービス提供強化加算_なし.Checked = (1 = fc.ToInt(cDatポイント.対象_XX_サービス提供体制強化, False))

            画面_サービス提供強化加算_なし.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_サービス提供強化加算_なし.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_サービス提供強化加算_Ⅰイ IsNot Nothing Then
            ' Levels Ⅰイ, Ⅰロ, Ⅱ and Ⅲ are decided by helpers that take both the two-character type
            ' and the stored code, so the same code can map to different levels per type.
            Me.画面_サービス提供強化加算_Ⅰイ.Checked = isサービス提供体制強化加算_Ⅰイ(Mid(cDatポイント.サービス種類, 1, 2), cDatポイント.対象_XX_サービス提供体制強化)

            画面_サービス提供強化加算_Ⅰイ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_サービス提供強化加算_Ⅰイ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_サービス提供強化加算_Ⅰロ IsNot Nothing Then
            Me.画面_サービス提供強化加算_Ⅰロ.Checked = isサービス提供体制強化加算_Ⅰロ(Mid(cDatポイント.サービス種類, 1, 2), cDatポイント.対象_XX_サービス提供体制強化)

            画面_サービス提供強化加算_Ⅰロ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_サービス提供強化加算_Ⅰロ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_サービス提供強化加算_Ⅱ IsNot Nothing Then
            Me.画面_サービス提供強化加算_Ⅱ.Checked = isサービス提供体制強化加算_Ⅱ(Mid(cDatポイント.サービス種類, 1, 2), cDatポイント.対象_XX_サービス提供体制強化)

            画面_サービス提供強化加算_Ⅱ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_サービス提供強化加算_Ⅱ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If
        If Me.画面_サービス提供強化加算_Ⅲ IsNot Nothing Then
            Me.画面_サービス提供強化加算_Ⅲ.Checked = isサービス提供体制強化加算_Ⅲ(Mid(cDatポイント.サービス種類, 1, 2), cDatポイント.対象_XX_サービス提供体制強化)

            画面_サービス提供強化加算_Ⅲ.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_サービス提供強化加算_Ⅲ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_中山間地域事業所 IsNot Nothing Then
            ' When the business already appears in an existing schedule, the flag comes from the
            ' prepared check list for that business. Otherwise it comes from the entry's own code,
            ' with 2 meaning checked.
            If Is既存スケジュール内に存在する(cDatポイント.FK_事業所) Then
                Me.画面_中山間地域事業所.Checked = Isチェック用リストに存在する(チェック用中山間地域事業所リスト, cDatポイント.FK_事業所)
            Else
                Me.画面_中山間地域事業所.Checked = (2 = fc.ToInt(cDatポイント.対象_XX_中山間地域事業所, False))
            End If

            画面_中山間地域事業所.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_中山間地域事業所.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_中山間地域利用者 IsNot Nothing Then
            ' Same rule for the mountain-area user flag. This control, unlike the business flag
            ' above, is never disabled here.
            If Is既存スケジュール内に存在する(cDatポイント.FK_事業所) Then
                Me.画面_中山間地域利用者.Checked = Isチェック用リストに存在する(チェック用中山間地域利用者リスト, cDatポイント.FK_事業所)
            Else
                Me.画面_中山間地域利用者.Checked = (2 = fc.ToInt(cDatポイント.対象_XX_中山間地域利用者, False))
            End If

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_中山間地域利用者.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_若年性認知症利用者受入加算 IsNot Nothing Then
            Me.画面_若年性認知症利用者受入加算.Checked = (2 = fc.ToInt(cDatポイント.対象_XX_若年性認知症利用者受入加算, False))

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_若年性認知症利用者受入加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        ' なし is checked first as the fallback. 職員欠員 is checked for that exact word or for a value
        ' whose first character is a, b or c; 定員超過 needs an exact match.
        If Me.画面_減算指定_なし IsNot Nothing Then
            Me.画面_減算指定_なし.Checked = True
            Me.画面_減算指定_職員欠員.Checked = ("職員欠員" = cDatポイント.対象_XX_減算指定 OrElse "a" = Mid(cDatポイント.対象_XX_減算指定, 1, 1) OrElse "b" = Mid(cDatポイント.対象_XX_減算指定, 1, 1) OrElse "c" = Mid(cDatポイント.対象_XX_減算指定, 1, 1))
            Me.画面_減算指定_定員超過.Checked = ("定員超過" = cDatポイント.対象_XX_減算指定)


            画面_減算指定_なし.Enabled = Not (Is自社スケジュール)
            画面_減算指定_職員欠員.Enabled = Not (Is自社スケジュール)
            画面_減算指定_定員超過.Enabled = Not (Is自社スケジュール)

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_減算指定_なし.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_減算指定_職員欠員.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_減算指定_定員超過.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_居住の種類 IsNot Nothing Then
            ' The list is cleared before the four fixed choices are added, so repeated loading
            ' does not duplicate them. Their order must match the stored numbers, because the
            ' index below is that number minus one.
            With Me.画面_短期_居住の種類.Items
                .Clear()
                .Add(New cComboData("1.従来型個室", "1.従来型個室"))
                .Add(New cComboData("2.多床室", "2.多床室"))
                .Add(New cComboData("3.ユニット型個室", "3.ユニット型個室"))
                .Add(New cComboData("4.ユニット型個室的多床室", "4.ユニット型個室的多床室"))
            End With

            Dim i療養年月 As Integer
            i療養年月 = 0
            ' Despite its name, i療養年月 holds the residence-kind number. The If lines are
            ' independent, so if an entry matched more than one class, the last match would win.
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then i療養年月 = fc.ToInt((CType(cDatポイント, c月間スケジュール21_短期生活)._s居住の種類), False)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then i療養年月 = fc.ToInt((CType(cDatポイント, c月間スケジュール23_短期医療)._s居住の種類), False)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then i療養年月 = fc.ToInt((CType(cDatポイント, c月間スケジュール24_予防短期生活)._s居住の種類), False)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then i療養年月 = fc.ToInt((CType(cDatポイント, c月間スケジュール26_予防短期医療)._s居住の種類), False)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then i療養年月 = fc.ToInt((CType(cDatポイント, c月間スケジュール2A_短期介護院)._s居住の種類), False)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then i療養年月 = fc.ToInt((CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s居住の種類), False)

            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then i療養年月 = fc.ToInt((CType(cDatポイント, cNew月間スケジュール22_短期老健)._s居住の種類), False)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then i療養年月 = fc.ToInt((CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s居住の種類), False)

            ' Example: a kind that converts to 2 selects index 1, "2.多床室". Classes not listed
            ' leave 0, giving index -1, which leaves the ComboBox with no selection.
            Me.画面_短期_居住の種類.SelectedIndex = i療養年月 - 1
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_居住の種類.SelectedIndexChanged, AddressOf 値ChangedSub
            End If
        End If


        '----------------------------------------------------------------------------
        'デフォルト設定
        If Me.画面_送迎加算_なし IsNot Nothing Then
            ' Short-stay schedule classes supply their stored pickup value; every other class
            ' keeps "1.なし". Only the first character is read: 2 pickup only, 3 drop-off only, 4
            ' both.
            Dim s送迎 As String = "1.なし"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s送迎 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s送迎)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s送迎 = (CType(cDatポイント, c月間スケジュール23_短期医療)._s送迎)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s送迎 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s送迎)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then s送迎 = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._s送迎)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s送迎 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s送迎)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then s送迎 = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s送迎)

            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s送迎 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s送迎)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s送迎 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s送迎)


            ' なし is set first so that it remains the choice when the first character matches none
            ' of 2, 3 or 4.
            Me.画面_送迎加算_なし.Checked = True

            Me.画面_送迎加算_迎えのみ.Checked = ("2" = Mid(s送迎, 1, 1))
            Me.画面_送迎加算_送りのみ.Checked = ("3" = Mid(s送迎, 1, 1))

            Me.画面_送迎加算_送迎.Checked = ("4" = Mid(s送迎, 1, 1))

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_送迎加算_なし.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_送迎加算_迎えのみ.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_送迎加算_送りのみ.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_送迎加算_送迎.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_療養食加算 IsNot Nothing Then
            ' Values default to "1.非該当", and the add-on counts as taken only when the first
            ' character is 2.
            Dim s療養食 As String = "1.非該当"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s療養食 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s療養食)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s療養食 = (CType(cDatポイント, c月間スケジュール23_短期医療)._s療養食)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s療養食 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s療養食)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then s療養食 = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._s療養食)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s療養食 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s療養食)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then s療養食 = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s療養食)


            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s療養食 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s療養食)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s療養食 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s療養食)

            Me.画面_短期_療養食加算.Checked = ("2" = Mid(s療養食, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_療養食加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_30日超スケジュール IsNot Nothing Then
            ' The over-30-day flag comes from a wider set of classes, including the group-home and
            ' specific-facility short-stay schedules. The specific-facility class stores it under
            ' _有無_30日超過 instead of _s有無_30日超過.
            Dim s30日超スケジュール As String = "1.非該当"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール21_短期生活)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール23_短期医療)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s有無_30日超過)

            If TypeOf (cDatポイント) Is c月間スケジュール38_GH短期 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール38_GH短期)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール39_予防GH短期 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール39_予防GH短期)._s有無_30日超過)
            If TypeOf (cDatポイント) Is c月間スケジュール27_特定施設短期 Then s30日超スケジュール = (CType(cDatポイント, c月間スケジュール27_特定施設短期)._有無_30日超過)

            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s30日超スケジュール = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s有無_30日超過)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s30日超スケジュール = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s有無_30日超過)

            Me.画面_短期_30日超スケジュール.Checked = ("2" = Mid(s30日超スケジュール, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_30日超スケジュール.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_ユニットケア未体制 IsNot Nothing Then
            ' The unit-care shortfall flag also reads only the first character, 2 meaning checked.
            Dim sユニットケア体制未整備 As String = "1.非該当"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then sユニットケア体制未整備 = (CType(cDatポイント, c月間スケジュール21_短期生活)._sユニットケア体制未整備)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then sユニットケア体制未整備 = (CType(cDatポイント, c月間スケジュール23_短期医療)._sユニットケア体制未整備)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then sユニットケア体制未整備 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._sユニットケア体制未整備)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then sユニットケア体制未整備 = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._sユニットケア体制未整備)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then sユニットケア体制未整備 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._sユニットケア体制未整備)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then sユニットケア体制未整備 = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._sユニットケア体制未整備)

            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then sユニットケア体制未整備 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._sユニットケア体制未整備)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then sユニットケア体制未整備 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._sユニットケア体制未整備)

            Me.画面_短期_ユニットケア未体制.Checked = ("2" = Mid(sユニットケア体制未整備, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_ユニットケア未体制.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_認知症緊急対応加算 IsNot Nothing Then
            ' Group-home short-stay classes also supply this emergency dementia value; 2 as the
            ' first character checks the box.
            Dim s認知症行動心理症状緊急対応 As String = "1.なし"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール23_短期医療)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール38_GH短期 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール38_GH短期)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is c月間スケジュール39_予防GH短期 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, c月間スケジュール39_予防GH短期)._s認知症行動心理症状緊急対応)

            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s認知症行動心理症状緊急対応)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s認知症行動心理症状緊急対応 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s認知症行動心理症状緊急対応)

            Me.画面_短期_認知症緊急対応加算.Checked = ("2" = Mid(s認知症行動心理症状緊急対応, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_認知症緊急対応加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_夜勤職員の勤務条件_基準型 IsNot Nothing Then
            Dim s夜勤勤務条件基準外 As String = "1.基準型"
            Dim _6減算型 As Boolean

            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール23_短期医療)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール38_GH短期 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール38_GH短期)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is c月間スケジュール39_予防GH短期 Then s夜勤勤務条件基準外 = (CType(cDatポイント, c月間スケジュール39_予防GH短期)._s夜勤勤務条件基準外)

            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s夜勤勤務条件基準外 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s夜勤勤務条件基準外)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s夜勤勤務条件基準外 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s夜勤勤務条件基準外)


            '-----------------------------------
            _6減算型 = ("6" = Mid(s夜勤勤務条件基準外, 1, 1))
            Me.画面_短期_夜勤職員の勤務条件_基準型.Checked = Not (_6減算型)
            Me.画面_短期_夜勤職員の勤務条件_減算型.Checked = _6減算型

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_夜勤職員の勤務条件_基準型.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_夜勤職員の勤務条件_減算型.CheckedChanged, AddressOf 値ChangedSub
            End If

            ' Only 加算型Ⅰ is tested for Nothing, so Ⅱ to Ⅳ are assumed to exist with it. Ⅰ needs
            ' first character 2 and the word 加算 in the value; Ⅱ, Ⅲ and Ⅳ need 3, 7 and 5.
            If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅰ IsNot Nothing Then
                Me.画面_短期_夜勤職員の勤務条件_加算型Ⅰ.Checked = ("2" = Mid(s夜勤勤務条件基準外, 1, 1) AndAlso 0 < InStr(s夜勤勤務条件基準外, "加算"))
                Me.画面_短期_夜勤職員の勤務条件_加算型Ⅱ.Checked = ("3" = Mid(s夜勤勤務条件基準外, 1, 1))
                Me.画面_短期_夜勤職員の勤務条件_加算型Ⅲ.Checked = ("7" = Mid(s夜勤勤務条件基準外, 1, 1))
                Me.画面_短期_夜勤職員の勤務条件_加算型Ⅳ.Checked = ("5" = Mid(s夜勤勤務条件基準外, 1, 1))

                If _13_Is保険区分Changing = True Then
                Else
                    AddHandler Me.画面_短期_夜勤職員の勤務条件_加算型Ⅰ.CheckedChanged, AddressOf 値ChangedSub
                    AddHandler Me.画面_短期_夜勤職員の勤務条件_加算型Ⅱ.CheckedChanged, AddressOf 値ChangedSub
                    AddHandler Me.画面_短期_夜勤職員の勤務条件_加算型Ⅲ.CheckedChanged, AddressOf 値ChangedSub
                    AddHandler Me.画面_短期_夜勤職員の勤務条件_加算型Ⅳ.CheckedChanged, AddressOf 値ChangedSub
                End If
            End If
        End If


        '-----------------------------------
        If Me.画面_短期_夜勤職員配置加算 IsNot Nothing Then
            ' Only the two geriatric-health short-stay classes carry this value, so every other
            ' class shows it unchecked.
            Dim s夜勤職員配置加算 As String = "1.なし"
            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s夜勤職員配置加算 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s夜勤職員配置加算)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s夜勤職員配置加算 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s夜勤職員配置加算)

            Me.画面_短期_夜勤職員配置加算.Checked = ("2" = Mid(s夜勤職員配置加算, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_夜勤職員配置加算.CheckedChanged, AddressOf 値ChangedSub
            End If
            ' The control is hidden when the schedule's service type converts to 24. The type is
            ' read from スケジュール_請求_基本 again, not from cDatポイント.
            Me.画面_短期_夜勤職員配置加算.Visible = Not (24 = fc.ToInt(スケジュール_請求_基本.サービス種類, False))
        End If


        '-----------------------------------
        If Me.画面_短期_日帰りショート IsNot Nothing Then
            Dim s有無_日帰りショート As String = "1.非該当"
            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s有無_日帰りショート = (CType(cDatポイント, c月間スケジュール23_短期医療)._s有無_日帰りショート)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s有無_日帰りショート = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s有無_日帰りショート)
            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s有無_日帰りショート = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s有無_日帰りショート)


            ' The stored value converts to hours. 4, 6 and 8 check the matching length option, and
            ' any value of 4 or more checks the day-return box. Example: 6 checks the box and
            ' 6H未満; a value below 4 leaves all four unchecked.
            Me.画面_短期_日帰りショート.Checked = (4 <= FCLib.fc.ToInt(s有無_日帰りショート, False))
            Me.画面_短期_日帰り_4H未満.Checked = (4 = FCLib.fc.ToInt(s有無_日帰りショート, False))
            Me.画面_短期_日帰り_6H未満.Checked = (6 = FCLib.fc.ToInt(s有無_日帰りショート, False))
            Me.画面_短期_日帰り_8H未満.Checked = (8 = FCLib.fc.ToInt(s有無_日帰りショート, False))

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_日帰りショート.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_日帰り_4H未満.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_日帰り_6H未満.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_日帰り_8H未満.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_認知症専門ケア加算_なし IsNot Nothing Then
            Dim s認知症専門ケア加算 As String = "1.なし"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s認知症専門ケア加算 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s認知症専門ケア加算)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s認知症専門ケア加算 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s認知症専門ケア加算)
            If TypeOf (cDatポイント) Is cNew月間スケジュール22_短期老健 Then s認知症専門ケア加算 = (CType(cDatポイント, cNew月間スケジュール22_短期老健)._s認知症専門ケア加算)
            If TypeOf (cDatポイント) Is cNew月間スケジュール25_予防短期老健 Then s認知症専門ケア加算 = (CType(cDatポイント, cNew月間スケジュール25_予防短期老健)._s認知症専門ケア加算)

            If TypeOf (cDatポイント) Is c月間スケジュール23_短期医療 Then s認知症専門ケア加算 = (CType(cDatポイント, c月間スケジュール23_短期医療)._s認知症専門ケア加算)
            If TypeOf (cDatポイント) Is c月間スケジュール26_予防短期医療 Then s認知症専門ケア加算 = (CType(cDatポイント, c月間スケジュール26_予防短期医療)._s認知症専門ケア加算)
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s認知症専門ケア加算 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s認知症専門ケア加算)
            If TypeOf (cDatポイント) Is c月間スケジュール2B_予防短期介護院 Then s認知症専門ケア加算 = (CType(cDatポイント, c月間スケジュール2B_予防短期介護院)._s認知症専門ケア加算)

            ' なし is the fallback; first character 2 or 3 selects Ⅰ or Ⅱ.
            Me.画面_短期_認知症専門ケア加算_なし.Checked = True
            Me.画面_短期_認知症専門ケア加算_Ⅰ.Checked = ("2" = Mid(s認知症専門ケア加算, 1, 1))
            Me.画面_短期_認知症専門ケア加算_Ⅱ.Checked = ("3" = Mid(s認知症専門ケア加算, 1, 1))

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_認知症専門ケア加算_なし.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_認知症専門ケア加算_Ⅰ.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_認知症専門ケア加算_Ⅱ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_短期_重度認知症疾患療養体制加算_なし IsNot Nothing Then
            Dim s重度認知症疾患療養体制加算 As String = "1.なし"
            ' Only the long-term-care medical short-stay class supplies this value; others keep
            ' "1.なし".
            If TypeOf (cDatポイント) Is c月間スケジュール2A_短期介護院 Then s重度認知症疾患療養体制加算 = (CType(cDatポイント, c月間スケジュール2A_短期介護院)._s重度認知症疾患療養体制加算)

            Me.画面_短期_重度認知症疾患療養体制加算_なし.Checked = True
            Me.画面_短期_重度認知症疾患療養体制加算_Ⅰ.Checked = ("2" = Mid(s重度認知症疾患療養体制加算, 1, 1))
            Me.画面_短期_重度認知症疾患療養体制加算_Ⅱ.Checked = ("3" = Mid(s重度認知症疾患療養体制加算, 1, 1))

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_短期_重度認知症疾患療養体制加算_なし.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_重度認知症疾患療養体制加算_Ⅰ.CheckedChanged, AddressOf 値ChangedSub
                AddHandler Me.画面_短期_重度認知症疾患療養体制加算_Ⅱ.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        ' Only the handler is attached here; this routine never sets the terminal-care value.
        If Me.画面_ターミナルケア加算 IsNot Nothing Then
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_ターミナルケア加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_生活機能向上連携加算 IsNot Nothing Then
            ' The daily-living link add-on is read from short-stay, group-home and day-service
            ' classes; 2 as the first character means taken.
            Dim s生活機能向上連携加算 As String = "1.なし"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール38_GH短期 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール38_GH短期)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール39_予防GH短期 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール39_予防GH短期)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール72_認知症通所介護 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール72_認知症通所介護)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール74_予防認知症通所介護 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール74_予防認知症通所介護)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール15_通所介護 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール15_通所介護)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュール78_地域密着型通所介護 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュール78_地域密着型通所介護)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュールA5_通所型サービス Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュールA5_通所型サービス)._s生活機能向上連携加算)
            If TypeOf (cDatポイント) Is c月間スケジュールA6_通所型サービス独自 Then s生活機能向上連携加算 = (CType(cDatポイント, c月間スケジュールA6_通所型サービス独自)._s生活機能向上連携加算)

            Me.画面_生活機能向上連携加算.Checked = ("2" = Mid(s生活機能向上連携加算, 1, 1))

            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_生活機能向上連携加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_生活相談員配置等加算 IsNot Nothing Then
            ' Only the four listed classes supply the counselor-staffing value.
            Dim s生活相談員配置等 As String = "1.なし"
            If TypeOf (cDatポイント) Is c月間スケジュール21_短期生活 Then s生活相談員配置等 = (CType(cDatポイント, c月間スケジュール21_短期生活)._s生活相談員配置等加算)
            If TypeOf (cDatポイント) Is c月間スケジュール24_予防短期生活 Then s生活相談員配置等 = (CType(cDatポイント, c月間スケジュール24_予防短期生活)._s生活相談員配置等加算)
            If TypeOf (cDatポイント) Is c月間スケジュール15_通所介護 Then s生活相談員配置等 = (CType(cDatポイント, c月間スケジュール15_通所介護)._s生活相談員配置等加算)
            If TypeOf (cDatポイント) Is c月間スケジュール78_地域密着型通所介護 Then s生活相談員配置等 = (CType(cDatポイント, c月間スケジュール78_地域密着型通所介護)._s生活相談員配置等加算)

            Me.画面_生活相談員配置等加算.Checked = ("2" = Mid(s生活相談員配置等, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_生活相談員配置等加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_栄養スクリーニング加算 IsNot Nothing Then
            ' Nutrition screening applies to day-service and day-rehabilitation classes. The
            ' previous-claim month and the meal add-on count further down are shown by separate
            ' helpers, only when their labels exist.
            Dim s栄養スクリーニング加算 As String = "1.なし"
            If TypeOf (cDatポイント) Is c月間スケジュール72_認知症通所介護 Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュール72_認知症通所介護)._s栄養スクリーニング加算)
            If TypeOf (cDatポイント) Is c月間スケジュール15_通所介護 Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュール15_通所介護)._s栄養スクリーニング加算)
            If TypeOf (cDatポイント) Is c月間スケジュール78_地域密着型通所介護 Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュール78_地域密着型通所介護)._s栄養スクリーニング加算)
            If TypeOf (cDatポイント) Is c月間スケジュール16_通所リハ Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュール16_通所リハ)._s栄養スクリーニング加算)
            If TypeOf (cDatポイント) Is c月間スケジュール66_予防通所リハ Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュール66_予防通所リハ)._s栄養スクリーニング加算)
            If TypeOf (cDatポイント) Is c月間スケジュールA5_通所型サービス Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュールA5_通所型サービス)._s栄養スクリーニング加算)
            If TypeOf (cDatポイント) Is c月間スケジュールA6_通所型サービス独自 Then s栄養スクリーニング加算 = (CType(cDatポイント, c月間スケジュールA6_通所型サービス独自)._s栄養スクリーニング加算)

            Me.画面_栄養スクリーニング加算.Checked = ("2" = Mid(s栄養スクリーニング加算, 1, 1))
            If _13_Is保険区分Changing = True Then
            Else
                AddHandler Me.画面_栄養スクリーニング加算.CheckedChanged, AddressOf 値ChangedSub
            End If
        End If

        If Me.画面_栄養スクリーニング前回算定年月 IsNot Nothing Then
            Call show栄養スクリーニング_前回算定年月()
        End If
        If Me.画面_lbl短期系_療養食加算回数 IsNot Nothing Then
            Call show短期系_療養食加算_合計数()
        End If

        ' On the out-of-insurance screen, the billing month is formatted as yyyyMM and compared as
        ' a string. This matches numeric order because both sides have six digits. Later months
        ' select from the newer service list, and earlier months from the old one, each by the
        ' record's 更新キー.
        If TypeOf Me Is c吹き出し_月間_99_保険外 Then
            Dim s対象年月 As String = 請求_利用者情報.請求年月_月初.ToString("yyyyMM")

            If s対象年月 >= (201910).ToString Then
                Dim c保険外サービス情報_201910 As cデータ_登録_保険外サービス_201910
                c保険外サービス情報_201910 = mCashManager.Get保険外サービス情報_201910(DirectCast(cDatポイント, c月間スケジュール99_保険外).保険外コード)
                m保険外サービスリスト.SelectHokengaiList(c保険外サービス情報_201910.更新キー)
            Else
                Dim c旧保険外サービス As cデータ_登録_保険外サービス
                c旧保険外サービス = mCashManager.Get保険外サービス情報(DirectCast(cDatポイント, c月間スケジュール99_保険外).保険外コード)
                m旧保険外サービスリスト.SelectHokengaiList(c旧保険外サービス.更新キー)
            End If
        Else
            ' The flag is set only around the selection, so handlers fired by SelectJigyosyoList
            ' can tell not to apply business defaults while this routine runs. It is cleared right
            ' after.
            mIs初期表示_共通処理中のため事業所デフォルトをセットしない = True
            m事業所リスト.SelectJigyosyoList(cDatポイント.FK_事業所)
            mIs初期表示_共通処理中のため事業所デフォルトをセットしない = False
        End If
    End Sub
End Class
