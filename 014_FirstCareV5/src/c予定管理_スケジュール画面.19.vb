' Builds the medical home-nursing data shown in schedule balloons, handles clicks and changes on
' the client form's weekly schedule, and checks whether a click on a date button of the provision
' sheet may go ahead. The two balloon helpers fill the ByRef medical schedule and office values
' and then run the multiple-visit add-on calculation. The pre-click handler runs a chain of checks
' that each show a message box and set the ByRef isCancel flag. Those checks cover the own and
' other care-support office periods, the care level, the insurance cards, mixing of monthly and
' daily-rate schedules, and overlapping day-care schedules. The two day-care predicates at the end
' decide from the closing and stop/cancel records whether actual records may be deleted or
' registered.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc.d日付関係
Imports FirstCareV5.c請求_基本

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    'クライアントから

    Private Sub Show吹き出し_週間スケジュールExtractedFor医療(ByRef w医療_訪問看護スケジュール As c医療_月間DB_データ, _
                                                  ByVal clickObj As c表示用スケジュール_共通, _
                                                  ByVal wWeekPlan As c週間DB_データ, _
                                                  ByVal WeekPlan As c週間DB_データ, _
                                                  ByVal is介護_スケジュール作成可能 As Boolean, _
                                                  ByVal is医療_訪問看護スケジュール作成可能 As Boolean, _
                                                  ByRef jjV2 As cCashJigyosyo, _
                                                  ByVal jjV2_医療事業所 As cCashJigyosyo)
        ' The outer With has no effect on the member accesses, because the inner With makes each
        ' leading dot refer to wWeekPlan. The ByRef arguments w医療_訪問看護スケジュール and jjV2 are the
        ' outputs, and either is left as passed when no branch assigns it.
        With clickObj
            With wWeekPlan
                ' A fresh empty medical schedule is made only when both the weekly plan and its
                ' medical part are absent. If WeekPlan is Nothing but the medical part exists,
                ' control takes the Else branch and converts that part.
                If WeekPlan Is Nothing AndAlso ._医療_週間DB_データ Is Nothing Then
                    If Not is介護_スケジュール作成可能 Then
                        w医療_訪問看護スケジュール = New c医療_月間DB_データ(.FK_利用者, .FK_プラン_メイン)
                    End If
                    If Is提供モード Then
                        If is医療_訪問看護スケジュール作成可能 Then
                            jjV2 = jjV2_医療事業所
                        End If
                    End If
                Else
                    If ._医療_週間DB_データ Is Nothing Then
                    Else
                        ' The stored weekly medical data is turned into monthly form, and the
                        ' medical office replaces whatever office jjV2 held.
                        w医療_訪問看護スケジュール = ._医療_週間DB_データ.Create週間スケジュールから月間スケジュール()
                        jjV2 = jjV2_医療事業所
                    End If
                End If
                ' The add-on initial values are computed only for balloons of the
                ' medical-insurance kind. They are computed against the weekly plan's target month
                ' and the weekly medical plan list.
                If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                    Dim 加算計算 As New c医療_複数回訪問加算_初期値計算(wWeekPlan._対象年月)
                    加算計算.calculate週間(wWeekPlan, m請求計算情報_医療.DB週間予定_リスト, w医療_訪問看護スケジュール)
                End If
            End With
        End With
    End Sub

    ''' <summary>
    ''' The monthly counterpart of the weekly helper. It also folds the month-unit add-ons of the
    ''' other monthly schedules into the result, for each flagged date.
    ''' </summary>
    Private Sub Show吹き出し_月間スケジュールExtractedFor医療(ByRef w医療_訪問看護スケジュール As c医療_月間DB_データ, _
                                                  ByVal clickObj As c表示用スケジュール_共通, _
                                                  ByVal wMonthPlan As c月間DB_データ, _
                                                  ByVal monthPlan As c月間DB_データ, _
                                                  ByVal is介護_スケジュール作成可能 As Boolean, _
                                                  ByVal is医療_訪問看護スケジュール作成可能 As Boolean, _
                                                  ByRef jjV2 As cCashJigyosyo, _
                                                  ByVal jjV2_医療事業所 As cCashJigyosyo, _
                                                  ByVal w日付リスト As Integer(), _
                                                  ByVal wList As List(Of c月間DB_データ))
        With clickObj
            With wMonthPlan
                ' Only a missing monthPlan leads to a new empty schedule. When monthPlan exists
                ' but wMonthPlan has no medical part, both outputs stay as passed in.
                If monthPlan Is Nothing Then
                    If Not is介護_スケジュール作成可能 Then
                        w医療_訪問看護スケジュール = New c医療_月間DB_データ(.FK_利用者, .FK_XXメイン)
                    End If
                    If Is提供モード Then
                        If is医療_訪問看護スケジュール作成可能 Then
                            jjV2 = jjV2_医療事業所
                        End If
                    End If
                Else
                    If ._医療_月間DB_データ Is Nothing Then
                    Else
                        ' The medical part is assigned directly, so the add-ons merged below are
                        ' applied to the object that wMonthPlan refers to.
                        w医療_訪問看護スケジュール = ._医療_月間DB_データ
                        jjV2 = jjV2_医療事業所
                        If w日付リスト IsNot Nothing Then
                            For 日 As Integer = 0 To UBound(w日付リスト)
                                ' Only positive entries of w日付リスト count. The array index is
                                ' compared with 西暦D_Int of each schedule's start. For example, a
                                ' value of 1 at index 5 merges the add-ons of every schedule in
                                ' wList whose start gives 5 and that has medical data.
                                If 0 < w日付リスト(日) Then
                                    For Each w月間スケジュール As c月間DB_データ In wList
                                        If 日 = 西暦D_Int(w月間スケジュール.サービス開始日時) _
                                          AndAlso w月間スケジュール._医療_月間DB_データ IsNot Nothing Then
                                            s_SetOn医療_月単位加算(w医療_訪問看護スケジュール, w月間スケジュール._医療_月間DB_データ)
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    End If
                End If
                ' The add-on calculation uses the actual-record list when the screen is in actuals
                ' mode, and the plan list otherwise. The month comes from the first day of the
                ' billing month.
                If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                    Dim w医療リスト As List(Of c医療_月間DB_データ) = m請求計算情報_医療.DB月間予定_リスト
                    If Is実績 Then
                        w医療リスト = m請求計算情報_医療.DB月間実績_リスト
                    End If
                    Dim 加算計算 As New c医療_複数回訪問加算_初期値計算(西暦YM_Int(m請求計算情報_医療.請求年月_月初))
                    加算計算.calculate月間(wMonthPlan, w医療リスト, w医療_訪問看護スケジュール)
                End If
            End With
        End With
    End Sub

    'スケジュールをクリック

    Private Sub クライアントForm_Click週間スケジュール _
      (ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通)
        ' Under the small-scale multifunction edition, every click resets the selected service
        ' kind before the list is redrawn.
        If fc.Is小規模多機能版_認証済み Then
            m小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義 ' 空白は「未定義」と同じ扱いにする
        End If

        Me.クライアントForm.lst種類別_月間スケジュール.Refresh()

    End Sub

    ''' <summary>
    ''' A change is handled by the same code as a double-click, so the changed schedule goes through
    ''' that handler by reference before the monthly list is redrawn.
    ''' </summary>
    Private Sub クライアントForm_Changed週間スケジュール(ByVal sender As Object, ByRef 変更スケジュール As c表示用スケジュール_共通)
        クライアントForm_DoubleClick週間スケジュール(sender, 変更スケジュール)
        Me.クライアントForm.lst種類別_月間スケジュール.Refresh()

    End Sub

    ''' <summary>
    ''' Returns False only when the clicked schedule's daily-rate type differs from the daily-rate
    ''' flag recorded for its service kind in the month-unit information. The caller then refuses to
    ''' mix monthly and daily-rate schedules.
    ''' </summary>
    Private Function is月単位_日割スケジュールチェック(ByVal clickObj As c請求_基本) As Boolean
        Dim is日割 As Boolean
        Dim wサービス種類 As Integer = fc.ToInt(clickObj.サービス種類, False)
        ' Kinds 61, 65, 66, 73 and 75 fall through to the comparison below. Independent flat-rate
        ' or fixed-amount 総合事業 kinds return True at once. Other 総合事業 kinds, tested on their first
        ' character, fall through. Everything else returns True.
        If 61 = wサービス種類 OrElse 65 = wサービス種類 OrElse 66 = wサービス種類 _
          OrElse 73 = wサービス種類 OrElse 75 = wサービス種類 Then
        ElseIf c請求_基本.is総合事業_独自定率サービス(Mid(clickObj.サービス種類, 1, 2)) _
          OrElse c請求_基本.is総合事業_独自定額サービス(Mid(clickObj.サービス種類, 1, 2)) Then
            Return True
        ElseIf c請求_基本.Is総合事業サービス種類(Mid(clickObj.サービス種類, 1, 1)) Then
        Else
            Return True
        End If

        ' Small-scale multifunction period schedules and the kind-73 end-of-life coordination
        ' add-on are always accepted.
        If clickObj.Is小規模多機能_期間_スケジュール OrElse clickObj.Is小規模多機能_73_看取り連携体制加算 Then
            Return True
        Else
            Dim w月単位情報 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
            If Is実績 Then
                w月単位情報 = m請求計算情報.DB月単位情報_実績
            End If
            is日割 = False
            ' AndAlso binds tighter than OrElse, so each line pairs one service kind with its own
            ' flag. For example, kind 65 with 対象_65_給付単位_日割有無 set gives is日割 = True. A kind that
            ' matches no line leaves it False.
            If 61 = wサービス種類 AndAlso w月単位情報.対象_61_給付単位_日割有無 _
              OrElse 65 = wサービス種類 AndAlso w月単位情報.対象_65_給付単位_日割有無 _
              OrElse 66 = wサービス種類 AndAlso w月単位情報.対象_66_給付単位_日割有無 _
              OrElse 73 = wサービス種類 AndAlso w月単位情報.対象_73_給付単位_日割有無 _
              OrElse 75 = wサービス種類 AndAlso w月単位情報.対象_75_給付単位_日割有無 _
              OrElse "A1" = Mid(clickObj.サービス種類, 1, 2) AndAlso w月単位情報.対象_A1_給付単位_日割有無 _
              OrElse "A2" = Mid(clickObj.サービス種類, 1, 2) AndAlso w月単位情報.対象_A2_給付単位_日割有無 _
              OrElse "A5" = Mid(clickObj.サービス種類, 1, 2) AndAlso w月単位情報.対象_A5_給付単位_日割有無 _
              OrElse "A6" = Mid(clickObj.サービス種類, 1, 2) AndAlso w月単位情報.対象_A6_給付単位_日割有無 Then
                is日割 = True
            End If
            ' For example, a kind-65 schedule whose Is日割タイプ is False, while the month info marks
            ' 65 as daily-rate, returns False.
            If clickObj.Is日割タイプ <> is日割 Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Runs before a date button acts, and stops it by setting isCancel to True. Most failures also
    ''' show a message box. Later checks assume that earlier ones passed, because most failures
    ''' return at once.
    ''' </summary>
    Private Sub クライアントForm_Click提供票_日付ボタン_クリック直前(sender As Object, _
                                      clickObj As c請求_基本, action As en.提供票_日付ボタン, _
                            ByRef isCancel As Boolean)
        ' Day-care schedules of the own office check the closing records first. Deletion is
        ' checked only in actuals mode, while the registration check itself passes outside actuals
        ' mode.
        If clickObj.Is通所系スケジュール Then
            If clickObj.Is自社事業所 Then
                If action = en.提供票_日付ボタン.削除 Then
                    If Me.Is実績 Then
                        If Me.is通所系サービス削除可(clickObj.サービス開始_日時, True, "") = False Then
                            isCancel = True
                            Exit Sub
                        End If
                    End If
                ElseIf action = en.提供票_日付ボタン.新規 _
                  OrElse action = en.提供票_日付ボタン.吹き出し表示_新規 Then
                    If Me.is通所系サービス登録可(clickObj.サービス開始_日時, True) = False Then
                        isCancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If
        ' A delete action needs none of the remaining checks.
        If action = en.提供票_日付ボタン.削除 Then
            Exit Sub
        End If

        Dim 自社の事業所期間である = False
        Dim 自社の居宅支援事業所期間である = False
        With clickObj
            Dim action_intサービス種類 = fc.ToInt(.サービス種類, False)
            Dim action_開始日 = 日付D_Int(.サービス開始_日時)
            If is複合型サービス版_認証済み _
              OrElse fc.Is小規模多機能版_認証済み Then
                ' A small-scale short-term-use schedule may not be placed on a date that lies in
                ' the own care-support office's period.
                If is小規模系短期利用スケジュール(action_intサービス種類) Then
                    If Me.m請求計算情報.保険証情報.月内_自社の居宅支援事業所マップ(action_開始日) Then
                        MsgBox("自社の居宅介護支援事業所の期間なので、「" & action_開始日 & "日」はクリックできません。")
                        isCancel = True
                        Exit Sub
                    End If
                ElseIf 73 = .intサービス種類 _
                  OrElse 75 = .intサービス種類 _
                  OrElse 77 = .intサービス種類 Then
                    ' This flag becomes True only in care-support mode, when the user's card for
                    ' the billing month says that small-scale services of other offices are also
                    ' billed by the own office.
                    Dim b居宅支援事業所対象月 As Boolean = False
                    If fc.Is居宅支援モード Then
                        If mCashManager.Get利用者情報(mSelected利用者Key).GetHokensyoInf(m請求計算情報.請求年月_月初, False, "").Is小規模多機能系_他社分も自社給付管理(m請求計算情報.保険証情報.Is月途中_自他小規模) Then
                            b居宅支援事業所対象月 = True
                        End If
                    End If
                    ' For another office's kind 73/75/77 service in such a month, the office must
                    ' be the one registered under the care-support office active on that date.
                    ' Otherwise the date must lie in the own care-support office's period.
                    If b居宅支援事業所対象月 _
                      AndAlso .Is自社事業所 = False Then
                        '別の居宅支援事業所のサービスコード（の対象月）
                        Dim サービス事業所コード As String = ""
                        Dim サービス事業所名 As String = ""
                        Dim 居宅支援事業所コード As String = m請求計算情報.保険証情報.月内_居宅支援事業所マップ(action_開始日)
                        Dim w文字列1 As String = ""
                        Dim w文字列2 As String = ""
                        ' Fills the service office code and name by reference from the service
                        ' kind and the care-support office code. Only the code is compared below.
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(action_intサービス種類, 居宅支援事業所コード, サービス事業所コード, サービス事業所名, False, w文字列1, w文字列2, True)

                        If サービス事業所コード = .FK_事業所 Then
                        Else
                            MsgBox("別の居宅介護支援事業所の期間なので、「" & action_開始日 & "日」はクリックできません。")
                            isCancel = True
                            Exit Sub
                        End If
                    Else
                        '自社の居宅支援事業所の期間ならOK
                        If Me.m請求計算情報.保険証情報.月内_自社の居宅支援事業所マップ(action_開始日) = False Then
                            '他社の居宅支援事業所のサービスコード（の対象月）
                            MsgBox("他社の居宅介護支援事業所の期間なので、「" & action_開始日 & "日」はクリックできません。")
                            isCancel = True
                            Exit Sub
                        End If
                    End If
                End If
            End If

            '要介護度チェック、2017.06.09 追加
            If 13 = action_intサービス種類 OrElse 63 = action_intサービス種類 Then
                ' Kinds 13 and 63 have their own path, which ends with Exit Sub. Because of that,
                ' the insurance-card and care-level checks further down never run for them.
                Dim 要介護度 As String
                Dim 要介護度フラグ初期値 As Boolean
                要介護度 = Me.m請求計算情報.保険証情報.要介護リスト(日付D_Int(.サービス開始_日時))
                要介護度フラグ初期値 = InStr(要介護度, "事業対象者") > 0
                ' Here the care-level failure sets isCancel without returning, so the medical-card
                ' check still runs. The later steps are then skipped through isCancel.
                If 要介護度フラグ初期値 Then
                    MsgBox("要介護度が異なるので、" & 日付D_Int(clickObj.サービス開始_日時) & "日は、クリックできません。")
                    isCancel = True
                End If

                If mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                    Dim cu As cCashRiyosya = mCashManager.Get利用者情報(mSelected利用者Key)
                    Dim mk As cデータ_利用者_医療保険_被保 = cu.GetHokensyoInf_Iryo(clickObj.サービス開始_日時, True, "")
                    ' A medical home-nursing code needs a medical insured card number on the start
                    ' date, or at least one public-expense record. With neither, the message names
                    ' the date and, when the lookup with a far-future date finds a card, that
                    ' card's range.
                    If mk.記号_番号 = "" Then
                        Dim kp As List(Of cデータ_利用者_医療保険_公費) = cu.Get医療公費_n件分リスト(.サービス開始_日時, .サービス開始_日時)
                        If kp.Count = 0 Then
                            Dim 創作 As cデータ_利用者_医療保険_被保 = cu.GetHokensyoInf_Iryo(New Date(2099, 12, 31), False, "")
                            Dim 限度額認定証の有効期限切れ As Boolean = (Not 創作.記号_番号 = "")
                            MsgBox(和暦YMD(clickObj.サービス開始_日時, False) & _
                                   "の医療被保険者証がありません" & _
                                   IIf(限度額認定証の有効期限切れ, _
                                       vbCr & " 最新の被保険者証(" & _
                                       和暦YMD(創作.kaisiBi(False), False) & _
                                       " ～ " & _
                                       和暦YMD(創作.syuryoBi(False), False) & _
                                       ")", ""))
                            isCancel = True
                        End If
                    End If
                End If

                If Not isCancel Then
                    If action = en.提供票_日付ボタン.新規 _
                   OrElse action = en.提供票_日付ボタン.吹き出し表示_新規 Then
                        Dim mDate As New c請求_日付
                        ' Marks the clicked day in slot 0 of a new date object, so that the
                        ' same-day check between care insurance and medical insurance sees this
                        ' one day.
                        mDate.サービス日(0, 日付D_Int(clickObj.サービス開始_日時)) = 1

                        Call c吹き出し_月間_13_訪問看護.check訪問看護_介護と医療_同日算定( _
                            Me.List月間スケジュール, clickObj, mDate, isCancel)
                        ' Once the same-day check passes, a medical code is tested against basic
                        ' fees already assigned in the plan list or the actual list. The single
                        ' add-on same-day check then runs only if that test passes too.
                        If Not isCancel And mAdo_Welnolio.Is医療訪問看護_サービスコード(.サービス種類, .サービスコード) Then
                            Dim wList As List(Of c医療_月間DB_データ) = m請求計算情報_医療.DB月間予定_リスト
                            If Me.Is実績 Then
                                wList = m請求計算情報_医療.DB月間実績_リスト
                            End If
                            Dim str基本療養費_割当済み As String = Lib医療訪問看護.check基本療養費_割当済み_At予定スケジュール画面(wList, clickObj)
                            If String.IsNullOrEmpty(str基本療養費_割当済み) = False Then
                                MsgBox(日付D_Int(clickObj.サービス開始_日時) & "日は、「" & str基本療養費_割当済み & "」が割り当て済みです")
                                isCancel = True
                            End If
                            If Not isCancel Then
                                Call c医療_単独加算_同日算定チェック.showMessageAt提供票Clicked(Me.Is実績, m請求計算情報.DB月間プラン_リスト, m請求計算情報.DB月間実績_リスト, clickObj, isCancel)
                            End If


                        End If
                    End If
                End If
                ' Kinds 13 and 63 always end here, whether or not they were cancelled.
                Exit Sub
            End If
            ' For independent 総合事業 services, the care level on the start date must be one that the
            ' service-code registration allows.
            If .is総合事業_独自定率 OrElse .is総合事業_独自定額 Then
                Dim 要介護度 As String = Me.m請求計算情報.保険証情報.要介護リスト(日付D_Int(.サービス開始_日時))

                Dim srv_要介護度配列 As cデータ_登録情報_総合事業サービスコード
                srv_要介護度配列 = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(._対象_総合事業_保険者番号, .サービス開始_日時, Mid(.サービス種類, 1, 2), .サービスコード)
                ' The lambda only forwards to is被保険者要介護度が対象である, so the same test can run on the
                ' main code and on each add-on code.
                Dim is要介護度フラグ As Func(Of String, cデータ_登録情報_総合事業サービスコード, Boolean) = _
                  Function(_被保険者要介護度 As String, _
                           _要介護度チェック項目 As cデータ_登録情報_総合事業サービスコード) _
                    As Boolean

                      Return _要介護度チェック項目.is被保険者要介護度が対象である(_被保険者要介護度)
                  End Function
                If Not is要介護度フラグ(要介護度, srv_要介護度配列) Then
                    MsgBox("要介護度が異なるので、" & 日付D_Int(clickObj.サービス開始_日時) & "日は、クリックできません。")
                    isCancel = True
                End If
                If Not isCancel Then
                    ' Entries are separated by "/" and empty entries are skipped. Each entry holds
                    ' a 4-character calculation code followed by a 6-character year and month.
                    For Each str加算行_算定コード_適用開始年月 In Split(._対象_総合事業_加算行_算定コード_適用開始年月_リスト, "/")
                        If "" = str加算行_算定コード_適用開始年月 Then
                            Continue For
                        End If
                        ' For example, "ABCD202104" gives the code "ABCD" and the month "202104",
                        ' which is parsed as 2021/04/01.
                        Dim 算定コード As String = Mid(str加算行_算定コード_適用開始年月, 1, 4)
                        Dim 適用開始年月Str As String = Mid(str加算行_算定コード_適用開始年月, 5, 6)
                        Dim 適用開始年月Date As New Date
                        'Day is dummy
                        If DateJp.TryParse(Mid(適用開始年月Str, 1, 4) & "/" & Mid(適用開始年月Str, 5, 2) & "/" & "01", 適用開始年月Date) Then
                            ' Each add-on code is looked up as of its own start month. A code with
                            ' no registration found is not checked.
                            srv_要介護度配列 = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(._対象_総合事業_保険者番号, 適用開始年月Date, Mid(.サービス種類, 1, 2), 算定コード)
                            If Not (srv_要介護度配列 Is Nothing) Then
                                If Not is要介護度フラグ(要介護度, srv_要介護度配列) Then
                                    MsgBox("要介護度が異なるので、" & 日付D_Int(clickObj.サービス開始_日時) & "日は、クリックできません。")
                                    isCancel = True
                                End If
                            End If
                        End If
                    Next
                End If
            End If
            Dim 介護被保険者証 As cCashRiyosya = mCashManager.Get利用者情報(mSelected利用者Key)
            Dim 介護保険証 As cCashHokensyo = 介護被保険者証.GetHokensyoInf(clickObj.サービス開始_日時, True, "")

            ' Without a care insurance number on the start date, kind 99 can still go ahead if it
            ' has a medical card or a public-expense record. Every other kind is cancelled at
            ' once.
            If 介護保険証.HihoNo = "" Then
                Dim 最新の介護保険証 As cCashHokensyo = 介護被保険者証.GetHokensyoInf(New Date(2099, 12, 31), False, "")
                If 99 = action_intサービス種類 Then
                    Dim cHo As cデータ_利用者_医療保険_被保 = 介護被保険者証.GetHokensyoInf_Iryo(clickObj.サービス開始_日時, True, "")
                    If cHo.記号_番号 = "" Then
                        Dim kp As List(Of cデータ_利用者_医療保険_公費) = 介護被保険者証.Get医療公費_n件分リスト(.サービス開始_日時, .サービス開始_日時)
                        If kp.Count = 0 Then
                            Dim 創作 As cデータ_利用者_医療保険_被保 = 介護被保険者証.GetHokensyoInf_Iryo(New Date(2099, 12, 31), False, "")
                            Dim 限度額認定証の有効期限切れ As Boolean = (Not 創作.記号_番号 = "")
                            ' The message may name both the latest care card and the latest
                            ' medical card, each found by a lookup with a far-future date. Each is
                            ' shown only when found.
                            MsgBox(和暦YMD(clickObj.サービス開始_日時, False) & _
                                   "の被保険者証がありません" & _
                                   IIf(Not (最新の介護保険証.HihoNo = ""), _
                                       vbCr & " 最新の被保険者証(" & _
                                       和暦YMD(最新の介護保険証.hyojiKaisiBi, False) & _
                                       " ～ " & _
                                       和暦YMD(最新の介護保険証.hyojiSyuryoBi, False) & _
                                       ")", "") & _
                                   IIf(限度額認定証の有効期限切れ, _
                                       vbCr & " 最新の医療被保険者証(" & _
                                       和暦YMD(創作.kaisiBi(False), False) & _
                                       " ～ " & _
                                       和暦YMD(創作.syuryoBi(False), False) & _
                                       ")", ""))

                            isCancel = True
                        End If
                    End If
                Else
                    MsgBox(和暦YMD(clickObj.サービス開始_日時, False) & _
                           "の被保険者証がありません" & _
                           IIf(Not (最新の介護保険証.HihoNo = ""), _
                                    vbCr & " 最新の被保険者証(" & _
                                    和暦YMD(最新の介護保険証.hyojiKaisiBi, False) & _
                                    " ～ " & _
                                    和暦YMD(最新の介護保険証.hyojiSyuryoBi, False) & _
                                    ")", ""))

                    isCancel = True
                    Exit Sub
                End If
            Else
                ' Care-level compatibility: a "支援" level needs a preventive or 総合事業 kind. A
                ' "事業対象者" level needs a 総合事業 kind. Any other level must not be used with a
                ' preventive kind unless that kind is also 総合事業.
                Dim b予防 As Boolean = Is予防サービス種類(clickObj.サービス種類)
                Dim b総合事業 As Boolean = Is総合事業サービス種類(clickObj.サービス種類)
                If 99 <> action_intサービス種類 Then
                    Dim 要介護度 As String = Me.m請求計算情報.保険証情報.要介護リスト(日付D_Int(.サービス開始_日時))
                    Dim 要介護度フラグ初期値 As Boolean = InStr(要介護度, "支援") > 0
                    Dim 要介護度フラグ事業対象者 As Boolean = InStr(要介護度, "事業対象者") > 0
                    If 要介護度フラグ初期値 = True AndAlso b予防 = False AndAlso b総合事業 = False _
                      OrElse 要介護度フラグ事業対象者 = True AndAlso b総合事業 = False _
                      OrElse 要介護度フラグ初期値 = False AndAlso 要介護度フラグ事業対象者 = False AndAlso b予防 = True AndAlso b総合事業 = False Then
                        MsgBox("要介護度が異なるので、" & 日付D_Int(clickObj.サービス開始_日時) & "日は、クリックできません。")
                        isCancel = True
                        Exit Sub
                    End If

                    ' Only kinds other than 99 that have a valid care card reach the
                    ' monthly/daily-rate mixing check.
                    If Not is月単位_日割スケジュールチェック(clickObj) Then
                        MsgBox("月単位と日割のスケジュールは、混在して登録できません")
                        isCancel = True
                        Exit Sub
                    End If

                End If
            End If
            ' Catches cancellations that were set without returning, such as those from the 総合事業
            ' care-level checks or the kind-99 card check.
            If isCancel Then
                Exit Sub
            End If

            ' A day-care click is refused when its time range overlaps any day-care schedule in
            ' the plan list or the actual list, whichever matches the mode.
            If clickObj.Is通所系スケジュール Then
                Dim wList As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                If Me.Is実績 Then
                    wList = m請求計算情報.DB月間実績_リスト
                End If
                Dim w月間スケジュール As c月間DB_データ
                For Each w月間スケジュール In _
                  From m As c月間DB_データ In wList _
                    Where m.Is通所系スケジュール
                    If w月間スケジュール.Is通所系スケジュール Then
                        If Isお互いの期間が重なっている(clickObj.サービス開始_日時, _
                                                clickObj.サービス終了_日時, _
                                                w月間スケジュール.サービス開始日時, _
                                                w月間スケジュール.サービス終了日時, True) Then
                            ' Overlap is tolerated when an existing balloon is being shown, so
                            ' only new placements are blocked. The loop stops at the first
                            ' conflict found.
                            If action = en.提供票_日付ボタン.吹き出し表示_既存 Then
                            Else
                                MsgBox("同日に通所系のスケジュールが存在するので、クリックできません。" & vbCr & "　" & _
                                        "(" & 和暦MM月DD日空白HH_colon_MM(w月間スケジュール.サービス開始日時) & _
                                        " ～ " & 時間HM(w月間スケジュール.サービス終了日時, False) & _
                                        " " & c請求_基本.Getサービス種類名称(w月間スケジュール.サービス種類, en.Getサービス種類名称_オプション.番号つき, False) & ")")
                                isCancel = True
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Deletion is refused only when a closing (〆) record exists for the date and no stop-or-cancel
    ''' record exists. With no closing record, or with both records present, it returns True.
    ''' </summary>
    Private Function is通所系サービス削除可(ByVal i対象年月日 As Date, _
                                Optional ByVal isメッセージあり As Boolean = True, _
                                Optional ByVal iメッセージPrefix As String = "") As Boolean
        Dim 終了記録 As cデータ_サービス開始終了記録
        終了記録 = Me.m請求計算情報.f_Findサービス〆記録(i対象年月日)
        If 終了記録 Is Nothing Then
        Else
            終了記録 = Me.m請求計算情報.f_Findサービス中止かキャンセル記録(i対象年月日)
            If 終了記録 IsNot Nothing Then
            Else
                If isメッセージあり Then
                    MsgBox(String.Format("「〆({0})」記録があるので、削除できません。({1}{2})", _
                                         en.サービス開始終了記録.終了.ToString, _
                                         iメッセージPrefix, _
                                         和暦MD(i対象年月日, False)), _
                             MsgBoxStyle.Exclamation)
                End If
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Outside actuals mode, registration is always allowed. In actuals mode it is refused only
    ''' when both a closing record and a stop-or-cancel record exist for the date.
    ''' </summary>
    Private Function is通所系サービス登録可(ByVal i対象年月日 As Date, _
                          Optional ByVal isメッセージあり As Boolean = True) As Boolean
        If Is実績 = False Then
            Return True 'スケジュールの記録はOK
        End If

        Dim 終了記録 As cデータ_サービス開始終了記録
        終了記録 = Me.m請求計算情報.f_Findサービス〆記録(i対象年月日)
        If 終了記録 Is Nothing Then
        Else
            終了記録 = Me.m請求計算情報.f_Findサービス中止かキャンセル記録(i対象年月日)
            If 終了記録 Is Nothing Then
            Else
                If isメッセージあり Then
                    ' The message shows the record category of the stop-or-cancel record that was
                    ' found, not the closing record.
                    MsgBox(String.Format("「〆({0})」記録があるので、登録できません。({1})", _
                                         終了記録._p記録区分.ToString, _
                                         和暦MD(i対象年月日, False)), _
                             MsgBoxStyle.Exclamation)
                End If
                Return False
            End If
        End If

        Return True
    End Function

End Class
