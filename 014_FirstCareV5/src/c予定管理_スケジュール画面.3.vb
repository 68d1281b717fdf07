' Handles a click on a weekly-schedule cell and opens the matching service-type balloon for it,
' using the clicked schedule object, the screen's billing state for the selected month and the
' office cache. The flow first decides the user's care classification for the clicked weekday,
' then runs a chain of refusal checks: missing insurance card, a mid-month change of
' classification, a type not allowed for the user, or no in-house office. Each refusal shows a
' message and calls サービス種類吹き出し_Closed directly with an empty billing object. Otherwise it may
' rewrite the clicked service type depending on the licensed edition, and builds an edit copy of
' the weekly row matched by 更新キー. It then fills that copy's office, times and addition defaults,
' builds the per-type monthly schedule object and passes a per-type balloon to Run.Showサービス種類吹き出し.
' The two shared predicates at the end pick the first A5 or A6 row from the monthly plan list.
Option Strict Off
Option Explicit On

Imports FirstCareV5.FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits FirstCareV5.c画面_基本

#Region "基本情報 吹き出し表示 （訪問介護）"
    ''' <summary>
    ''' Runs in a fixed order: insurance and classification checks, then service-type remapping,
    ''' then the mid-month check, then the per-type refusals, and only then the row and balloon
    ''' build-up. The remapping must come before the mid-month and dispatch steps, because those
    ''' steps read the rewritten clickObj.対象_サービス種類. clickObj belongs to the caller and is changed
    ''' in place: its service type, and for day-care types its start and end times.
    ''' </summary>
    Private Sub Show吹き出し_週間スケジュール(sender As Object, clickObj As c表示用スケジュール_共通)

        ' Saved on the shared Run object before any early return, so the balloon-closed path and
        ' the types 73, 75 and 77 further down can read it. Those types only force the small-multi
        ' service kind when this flag is True.
        Run.吹き出し表示直前の_スケジュールは新規吹き出し = clickObj.Isサービス種類ボタンのクリックによる新規作成

        Dim WBflg As Boolean

        ' Can only become True for types 13 and 63. It is read later in three places: to skip the
        ' missing-classification refusal, to exclude the click from the mid-month check, and by
        ' the user-type check and the medical helper.
        WBflg = False '訪問看護（ワムネット行 or ワムネットⅡ行)
        ' Stays Nothing unless the type is 13 or 63 and an in-house office is registered under key
        ' 13. It is handed unchanged to the medical helper for types 13 and 63.
        Dim cAuthSer As cCashJigyosyo = Nothing

        ' Service types are strings such as "73.小規模多機能". This Select, like every numeric
        ' comparison below, compares them as integers through FCLib.fc.ToInt.
        Select Case FCLib.fc.ToInt(clickObj.対象_サービス種類, False)
            Case 13, 63 '訪問看護サービス
                ' Key 13 is used for both 13 and 63, so a type-63 click is judged by the type-13
                ' office's special-area setting.
                If mCashManager.認証適用後のサービス種類別自社FK_事業所List(13) <> "" Then
                    cAuthSer = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(13))
                    If cAuthSer.PK_サービス事業者 <> "" AndAlso cAuthSer.詳細_訪問看護_医療_特別地域 <> "" Then '登録事業所を選択されていて（１つ目は必ず実施事業所）、その事業所に特別地域加算(ワムネット)が設定されている
                        If Me.m請求計算情報_医療.Is医療保険証が存在_一ヶ月間() Then
                            WBflg = True
                        End If

                    End If

                End If
        End Select


        ' Starts True and is cleared in two cases: when the click goes on without a care
        ' classification, and when a nursing balloon is for medical insurance. It only matters as
        ' an argument to the medical helper for types 13 and 63.
        Dim isバルク As Boolean = True

        ' Month-level values such as emergency visits, special management and discharge dates are
        ' read from this object later. It is located by the internal key of the selected
        ' year-month combo entry.
        Dim val月単位情報 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, propSelected_Cmb対象年月.内部キー)

        '===================================================
        'サービス種別に基づく処理 form_click()から引数で受け取り (切り出したここから)
        '===================================================

        '【要介護度に応じて振り分け】現在の要介護状態区分から判断 (要介護、要支援のサービスコードを判断)
        Dim val利用者要支援度No As Integer
        ' The care classification on the date found below. An empty string after the helper call
        ' means none was found, which triggers the refusal block.
        Dim val利用者要介護区分 As String = "" 'サービス種類から求める
        ' Defaults to day 1 when no day of the month matches the clicked weekday.
        Dim val対象日 As Integer = 1
        Dim val利用者要介護度No As Integer '要介護度のコードNoが入る

        ' Finds the first day of the target month whose weekday string equals the clicked one. If
        ' the month starts on a Wednesday and the cell is Monday, the loop stops at day 6. A
        ' weekday string that matches any day matches within days 1 to 7, so later days are rarely
        ' reached.
        For i As Integer = 1 To 31
            If FCLib.fc.d日付関係.曜日_String(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(val月単位情報.XX_対象年月, i)) = clickObj.対象_曜日 Then
                val対象日 = i
                Exit For
            End If
        Next
        ' Both numbers are reset to 0 right before the helper call, so a value not set by the
        ' helper stays 0.
        val利用者要介護度No = 0
        val利用者要支援度No = 0

        '対象日付の要介護度を取得する
        set吹き出し直前のサービス種類と要介護度決定(val対象日, clickObj, val利用者要介護区分, val利用者要介護度No, val利用者要支援度No)

        ' With no classification on that date, only two cases continue, and both have isバルク
        ' cleared. One is a WBflg nursing click whose balloon is not the care-insurance one. The
        ' other is type 99. Every other type is refused inside the Else and returns.
        If val利用者要介護区分 = "" Then
            If WBflg AndAlso clickObj._p吹き出し_訪問看護_サービス別 <> c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用 Then
                '処理しない
            ElseIf FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 99 Then
                '処理しない 表示は、"99.保険外"は介護保険料器のみの対応とするため。
            Else
                ' The insurance card is fetched for the month's date to choose which of the two
                ' messages explains the refusal.
                Dim cRiyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Dim c保険証 As cCashHokensyo = cRiyosya.GetHokensyoInf(val月単位情報.XX_対象年月_Date, False, "")

                ' The notification-date message is used only when a card with an insured number
                ' exists and its SiteiJigyosyoNo43_KaisiBi is a null date. Otherwise message 7306
                ' is shown with the user's name.
                If c保険証.HihoNo <> "" AndAlso FCLib.mAdo.isNullDate(c保険証.SiteiJigyosyoNo43_KaisiBi) Then
                    ' Shows the latest filled date of three: _3 first, then _2, then _1. If all
                    ' three are null dates, the last one read is shown anyway.
                    Dim dt43 As Date = c保険証.JigyosyoNo43_KaisiBi_3
                    If FCLib.mAdo.isNullDate(dt43) Then
                        dt43 = c保険証.JigyosyoNo43_KaisiBi_2
                        If FCLib.mAdo.isNullDate(dt43) Then
                            dt43 = c保険証.JigyosyoNo43_KaisiBi_1

                        End If
                    End If

                    MsgBox("被保険者証の届出年月日が当月ではありません。" + vbCr + _
                           "届出年月日：" + FCLib.fc.d日付関係.和暦YMD(dt43, False))
                Else
                    PropMsg.Show("7306", MsgBoxStyle.OkOnly, m請求計算情報.氏名)
                End If

                ' Marks the balloon as closed and, by default, asks the after-cancel handling to
                ' only redisplay.
                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.閉じる
                m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.表示のみ

                ' When 更新直前_曜日 is set, the row already exists and the mode stays 表示のみ. Only an
                ' empty value switches it to Close_AfterUpdate.
                If clickObj.更新直前_曜日 = "" Then
                    '登録してから表示すること！
                    '曜日で手繰るとき、まだレコードが登録されていない。新規なら新規、修正ならDBコピーの保存は必要
                    m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.Close_AfterUpdate
                End If

                ' An otherwise empty billing record that carries only the service type, so the
                ' closed handler has a type to work with. The same construction is repeated on
                ' every refusal path below.
                Dim c請求基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
                ' The shared display field is set only for the duration of the closed-handler call
                ' and is reset to Nothing afterwards. On the success path further down it is left
                ' set while the balloon is open.
                m吹き出し表示用データ = clickObj
                Call サービス種類吹き出し_Closed(c請求基本)
                m吹き出し表示用データ = Nothing
                Return
            End If
            ' Reached only by the WBflg non-care-insurance case and by type 99, since the Else
            ' above always returns.
            isバルク = False
        End If

        ' Applies only when the small-multi edition is licensed, a small-multi kind is selected on
        ' the screen, and the composite edition is not licensed. Pairs of types are then folded
        ' into 73 or 75: 11, 15 and 21 become "73.小規模多機能", and 61, 65 and 24 become "75.予防小規模多機能".
        If FCLib.fc.Is小規模多機能版_認証済み AndAlso m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
            '小規模多機能がセットされていなければ、変更する必要なし
            If Not fc_.Is複合型サービス版_認証済み Then
                ' Each pair keeps its first member's mapping to 73 and its second member's mapping
                ' to 75. Any type outside the six is left unchanged.
                If FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 11 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 61 Then
                    If FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 11 Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If

                ElseIf FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 15 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 65 Then
                    If FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 15 Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If

                ElseIf FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 21 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 24 Then
                    If FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 21 Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If

                End If
            End If
        End If


        ' Runs after the block above, but that block is skipped whenever this edition flag is set,
        ' so here the original type is always seen. Any of 11, 61, 15, 65, 21, 24, 13, 63, 78 or
        ' 75 is replaced by the numbered name of type 77, which then selects Case 77 in the
        ' dispatch.
        If fc_.Is複合型サービス版_認証済み Then
            If FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 11 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 61 _
                OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 15 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 65 _
                OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 21 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 24 _
                OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 13 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 63 _
                OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 78 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 75 _
                Then
                clickObj.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)

            End If

        End If

        ' Non-insurance schedules skip the mid-month classification check entirely.
        If Not clickObj.Is保険外 Then
            ' False only for a WBflg nursing click whose balloon is not the care-insurance one.
            ' Such a click is never refused for a mid-month change.
            Dim is介護保険対象 As Boolean = Not (WBflg AndAlso clickObj._p吹き出し_訪問看護_サービス別 <> c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用)
            ' Checked only for A-prefixed (総合事業) types. For them, a mid-month 予防 to 予防 change also
            ' blocks weekly scheduling, while for other types that change alone does not.
            Dim is総合事業_予防予防 As Boolean = Mid(clickObj.対象_サービス種類, 1, 1) = "A" AndAlso m請求計算情報.保険証情報.Is月途中_予防_予防

            If is介護保険対象 Then
                ' Any of the five mid-month change flags sends the click to the refusal below. A
                ' weekly pattern cannot be applied across a month whose classification changes
                ' partway.
                If m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅 _
                    OrElse m請求計算情報.保険証情報.Is月途中_事業_居宅 OrElse m請求計算情報.保険証情報.Is月途中_事業_予防 _
                    OrElse is総合事業_予防予防 Then

                    If is介護保険対象 Then
                        ' The defaults cover the 居宅 to 予防 change. Each later flag overrides the
                        ' labels, and the first true flag in this order wins. For example, with
                        ' Is月途中_事業_予防 true the message reads "総合事業 → 予防給付".
                        Dim str変更前 As String = "介護給付"
                        Dim str変更後 As String = "予防給付"
                        If m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                            str変更前 = "予防給付"
                            str変更後 = "介護給付"
                        ElseIf m請求計算情報.保険証情報.Is月途中_事業_居宅 Then
                            str変更前 = "総合事業"
                            str変更後 = "介護給付"
                        ElseIf m請求計算情報.保険証情報.Is月途中_事業_予防 Then
                            str変更前 = "総合事業"
                            str変更後 = "予防給付"
                        ElseIf m請求計算情報.保険証情報.Is月途中_予防_予防 Then
                            str変更前 = "予防給付"
                            str変更後 = "予防給付"
                        End If
                        ' {0} receives "before → after". {1} is filled only in the A-series 予防 to
                        ' 予防 case: the type name in brackets followed by "は". In every other case
                        ' it is empty, so the sentence has no subject prefix.
                        MessageBox.Show(String.Format("被保険者証の要介護状態区分が月途中で変更[{0}]になっているので、{1}週間形式設定でスケジュールを作成できません。" & vbCrLf & "月間形式設定・提供票形式設定にて作成します。",
                                                      str変更前 & " → " & str変更後,
                                                      If(is総合事業_予防予防, String.Format("[{0}]は", clickObj.対象_サービス種類), "")))
                        ' Unlike the missing-classification path, this refusal always uses
                        ' Close_AfterUpdate, regardless of 更新直前_曜日.
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.閉じる
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.Close_AfterUpdate
                        Dim c請求基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
                        m吹き出し表示用データ = clickObj
                        Call サービス種類吹き出し_Closed(c請求基本)
                        m吹き出し表示用データ = Nothing
                        Return
                    End If
                    isバルク = False
                End If
            End If
        End If

        '===================================================
        ' サービス種別に基づく処理 form_click()から引数で受け取り (切り出したここまで)
        '===================================================


        '===================================================
        ' Form_DoubleClick()処理 (切り出しのため、drag_stateは内容から削除)
        '===================================================

        If is事業対象者_作成不可スケジュール(clickObj.対象_サービス種類, val利用者要介護区分 = "事業対象者", WBflg, clickObj._p吹き出し_訪問看護_サービス別) Then
            ' Reached when the helper rules that a 事業対象者 user cannot schedule this type. The
            ' helper is given the classification, WBflg and the nursing balloon kind. This path
            ' builds the empty billing record from mSyuruiFocusNo instead of the clicked type.
            ' Because it sits in an If/Else, it needs no Return.
            MsgBox("事業対象の利用者は、スケジュールできないサービス種類です。")
            Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.閉じる
            m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.Close_AfterUpdate
            Dim c請求基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", mSyuruiFocusNo, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
            m吹き出し表示用データ = clickObj
            Call サービス種類吹き出し_Closed(c請求基本)
            m吹き出し表示用データ = Nothing
        Else
            ' Types 71, 76 and 77 are refused for a 予防 user. The one exception is a month where
            ' the card changes from 居宅 to 予防 partway through.
            If FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 71 OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 76 _
                OrElse FCLib.fc.ToInt(clickObj.対象_サービス種類, False) = 77 Then
                If m請求計算情報.保険証情報.Is予防 AndAlso Not m請求計算情報.保険証情報.Is月途中_居宅_予防 Then
                    MsgBox("介護予防の利用者は、" & c請求_基本.Getサービス種類名称(clickObj.対象_サービス種類, en.Getサービス種類名称_オプション.番号つき, False) & "をスケジュールできません。")
                    Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.閉じる
                    m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.Close_AfterUpdate
                    Dim c請求基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
                    m吹き出し表示用データ = clickObj
                    Call サービス種類吹き出し_Closed(c請求基本)
                    m吹き出し表示用データ = Nothing
                    Return
                End If
            End If

            ' From here on the click counts as accepted. The shared display field stays set while
            ' the per-type balloon is shown.
            m吹き出し表示用データ = clickObj
            Dim is新規 As Boolean = False
            Dim 既存週間データ As c週間DB_データ = Nothing
            ' The existing weekly row is found by 更新キー. The row in the list has its own _対象年月
            ' stamped with the billing month before it is used as the clone source.
            For Each 週間データ As c週間DB_データ In m請求計算情報.DB週間プラン_リスト
                If 週間データ.更新キー = clickObj.更新キー Then
                    週間データ._対象年月 = FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                    既存週間データ = 週間データ
                    Exit For
                End If
            Next
            ' Edits go into a fresh object, not into the row in DB週間プラン_リスト. For an existing row,
            ' Clone copies its values in. For a new row, only the year-month and update key are
            ' set.
            Dim 編集週間データ As New c週間DB_データ()
            編集週間データ._対象年月 = FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
            If 既存週間データ IsNot Nothing Then 編集週間データ.Clone(既存週間データ)
            ' is新規 feeds the 13 定期巡回, 71, 73, 75 and 77 paths. Other cases test 既存週間データ Is Nothing
            ' directly, which is the same condition.
            is新規 = 既存週間データ Is Nothing
            編集週間データ.更新キー = clickObj.更新キー

            With 編集週間データ
                ' The clicked type (possibly remapped above) and the service code name always
                ' override whatever the cloned row held.
                .対象_サービス種類 = clickObj.対象_サービス種類
                .対象_サービスコード名称 = clickObj.サービスコード名称

                Dim cJigyosyo As cCashJigyosyo = Nothing
                ' Stays whatever ToInt gives for A-prefixed types. Those types are matched later
                ' by the two-character prefix of the type string, not by this number.
                Dim 種類No As Integer = FCLib.fc.ToInt(.対象_サービス種類, False)

                ' The office is resolved here in two cases: outside 居宅支援 mode when no office is
                ' set yet, or always for types 73, 75 and 77 under the small-multi edition. In
                ' every other case the row's existing office is simply looked up, in the Else
                ' branch.
                If (Not FCLib.fc.Is居宅支援モード AndAlso .FK_サービス事業所 = "") _
                    OrElse (FCLib.fc.Is小規模多機能版_認証済み AndAlso (種類No = 73 OrElse 種類No = 75 OrElse 種類No = 77)) Then

                    ' The fallback is the in-house office keyed by the first two characters of the
                    ' type, e.g. "73" or "A5".
                    If .FK_サービス事業所 = "" Then .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2))
                    ' An empty office is refused unless the screen's selected type caption is the
                    ' other-company type-73 button's string. In that one case the click goes on
                    ' with no office.
                    If .FK_サービス事業所 = "" AndAlso mSyuruiCaption <> クライアントForm.btn種類_他社_73._My文字列 Then
                        MsgBox("自社で、「" & c請求_基本.Getサービス種類名称(Mid(.対象_サービス種類, 1, 2), en.Getサービス種類名称_オプション.番号つき, False) & "」のサービス提供を行っていないのでスケジュールできません。")
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.閉じる
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.Close_AfterUpdate
                        Dim c請求基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Nothing, "", Nothing, Nothing, Integer.MinValue)
                        m吹き出し表示用データ = clickObj
                        Call サービス種類吹き出し_Closed(c請求基本)
                        m吹き出し表示用データ = Nothing
                        Return
                    End If
                    cJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)

                    ' Default day-care hours, used when the office has no matching time set. Each
                    ' branch replaces start and end independently, so an office with only a start
                    ' time keeps the 17:00 end.
                    Dim str開始時刻 As String = "9:00"
                    Dim str終了時刻 As String = "17:00"
                    If 種類No = 15 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所介護_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所介護_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所介護_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所介護_終了時間, False)
                    ElseIf 種類No = 16 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所リハ_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所リハ_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所リハ_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所リハ_終了時間, False)
                    ElseIf 種類No = 65 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_介護予防通所介護_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_介護予防通所介護_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_介護予防通所介護_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_介護予防通所介護_終了時間, False)
                    ElseIf Mid(.対象_サービス種類, 1, 2) = "A5" Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA5_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA5_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA5_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA5_終了時間, False)
                    ElseIf Mid(.対象_サービス種類, 1, 2) = "A6" Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA6_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA6_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA6_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA6_終了時間, False)
                    ElseIf Mid(.対象_サービス種類, 1, 2) = "A7" Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA7_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA7_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA7_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA7_終了時間, False)
                    ElseIf Mid(.対象_サービス種類, 1, 2) = "A8" Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA8_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA8_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_通所型サービスA8_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_通所型サービスA8_終了時間, False)
                    ElseIf 種類No = 66 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_介護予防通所リハ_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_介護予防通所リハ_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_介護予防通所リハ_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_介護予防通所リハ_終了時間, False)
                    ElseIf 種類No = 72 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_地域密着通所介護_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_地域密着通所介護_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_地域密着通所介護_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_地域密着通所介護_終了時間, False)
                    ElseIf 種類No = 74 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_介護予防地域密着通所介護_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_介護予防地域密着通所介護_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_介護予防地域密着通所介護_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_介護予防地域密着通所介護_終了時間, False)
                    ElseIf 種類No = 78 Then
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_78_地域密着型通所介護_開始時間) Then str開始時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_78_地域密着型通所介護_開始時間, False)
                        If Not FCLib.mAdo.isNullDate(cJigyosyo.詳細_78_地域密着型通所介護_終了時間) Then str終了時刻 = FCLib.fc.d日付関係.時間HM(cJigyosyo.詳細_78_地域密着型通所介護_終了時間, False)
                    End If

                    ' For the listed day-care types, the clicked object's times are always
                    ' replaced by the office hours, whether or not a start time was already
                    ' present. The date part is the fixed 2099-01-01 and only the time of day
                    ' carries meaning.
                    If 種類No = 15 OrElse 種類No = 16 OrElse 種類No = 65 _
                        OrElse Mid(.対象_サービス種類, 1, 2) = "A5" OrElse Mid(.対象_サービス種類, 1, 2) = "A6" _
                        OrElse Mid(.対象_サービス種類, 1, 2) = "A7" OrElse Mid(.対象_サービス種類, 1, 2) = "A8" _
                        OrElse 種類No = 66 OrElse 種類No = 72 OrElse 種類No = 74 OrElse 種類No = 78 Then
                        If FCLib.mAdo.isNullDate(clickObj.サービス開始日時) Then
                            clickObj.サービス開始日時 = FCLib.DateJp.CDate("2099-01-01 " & str開始時刻)
                            clickObj.サービス終了日時 = FCLib.DateJp.CDate("2099-01-01 " & str終了時刻)
                        Else
                            clickObj.サービス開始日時 = FCLib.DateJp.CDate("2099-01-01 " & str開始時刻)
                            clickObj.サービス終了日時 = FCLib.DateJp.CDate("2099-01-01 " & str終了時刻)
                        End If
                    End If

                    ' Municipal additions are pulled from the office's settings for the billing
                    ' month only when the row still holds 0, so a value saved on the row is kept.
                    If 種類No = 71 Then
                        If .対象_71_夜間訪問_市町村独自加算 = 0 Then .対象_71_夜間訪問_市町村独自加算 = FCLib.fc.ToInt(cJigyosyo.f_Get事象優先_事業所体制_地域密着_市町村独自加算(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False)
                    End If
                    If 種類No = 73 OrElse 種類No = 76 OrElse 種類No = 77 Then
                        If .対象_7X_小規模多機能_市町村独自加算 = 0 Then .対象_7X_小規模多機能_市町村独自加算 = FCLib.fc.ToInt(cJigyosyo.f_Get事象優先_事業所体制_地域密着_市町村独自加算(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False)
                    End If
                Else
                    ' Rows that already name an office, in 居宅支援 mode or outside the small-multi
                    ' override, just load that office. None of the defaults above are applied.
                    cJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                End If

                ' A change counts only when the row already had a start time. For 通院乗降 rows only
                ' the start is compared. Only Case 11 uses the flag: it clears the service code so
                ' a new code is chosen for the new times.
                Dim isサービス時間変更 As Boolean = False
                If Not FCLib.mAdo.isNullDate(.サービス開始日時) Then
                    If .Is通院乗降 Then
                        If .サービス開始日時 <> clickObj.サービス開始日時 Then isサービス時間変更 = True
                    Else
                        If .サービス開始日時 <> clickObj.サービス開始日時 OrElse .サービス終了日時 <> clickObj.サービス終了日時 Then isサービス時間変更 = True
                    End If
                End If
                ' The row takes the clicked times after the comparison above, so the comparison
                ' sees the cloned or previous values.
                .サービス開始日時 = clickObj.サービス開始日時
                .サービス終了日時 = clickObj.サービス終了日時
                .対象_曜日 = clickObj.対象_曜日

                ' All four lists are keyed by the first two characters of the type, e.g. "13" from
                ' "13.訪問看護" or "A5" for 総合事業 types.
                Dim list中山間地域事業所 As List(Of String) = make週間_中山間地域事業所リスト(Mid(.対象_サービス種類, 1, 2))
                Dim list中山間地域利用者 As List(Of String) = make週間_中山間地域利用者リスト(Mid(.対象_サービス種類, 1, 2))
                Dim listスケジュール事業所 As List(Of String) = make週間_スケジュール事業所リスト(Mid(.対象_サービス種類, 1, 2))
                Dim list月間スケジュール事業所 As List(Of String) = make月間スケジュール事業所リスト(Mid(編集週間データ.対象_サービス種類, 1, 2))
                Dim str減算状況 As String = ""
                Dim str減算指定 As String = ""
                Dim strサービス提供体制 As String = ""
                Dim str中山間事業所 As String = ""
                Dim is中山間地域事業所 As Boolean = False
                Dim is中山間地域利用者 As Boolean = False

                ' Both improvement additions are filled from office settings only when they are
                ' empty on the row and the row's office is the in-house office for this type. Rows
                ' with another company's office keep an empty value.
                If .対象_XX_介護職員処遇改善加算 = "" AndAlso .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then .対象_XX_介護職員処遇改善加算 = cJigyosyo.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                If .対象_XX_介護職員等特定処遇改善加算 = "" AndAlso .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then .対象_XX_介護職員等特定処遇改善加算 = cJigyosyo.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

                ' The office mountain-area flag starts from the row's stored flag for these
                ' visiting types. It is recomputed only when the row's addition field is empty and
                ' the office is in-house.
                If 種類No = 11 OrElse 種類No = 61 _
                    OrElse Mid(.対象_サービス種類, 1, 2) = "A1" OrElse Mid(.対象_サービス種類, 1, 2) = "A2" _
                    OrElse 種類No = 12 OrElse 種類No = 62 OrElse 種類No = 13 OrElse 種類No = 63 _
                    OrElse 種類No = 31 OrElse 種類No = 34 OrElse 種類No = 76 Then
                    is中山間地域事業所 = .Is中山間地域事業所
                    If .対象_XX_中山間地域事業所加算 = "" AndAlso .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
                        ' For A1 and A2 the lookup from actual-records data is skipped, so
                        ' str中山間事業所 stays empty and the decision rests on the office setting
                        ' below.
                        If Mid(.対象_サービス種類, 1, 2) <> "A1" AndAlso Mid(.対象_サービス種類, 1, 2) <> "A2" Then str中山間事業所 = mCashManager.GetJissekiJisyo_Inf_中山間事業所(種類No, False, m請求計算情報.請求年月_月初)
                        ' Only the value 2 sets the flag. A value of 0 falls back to the office's
                        ' 中山間小規模事業所加算 setting, also tested against 2. Any other value leaves the
                        ' flag False.
                        is中山間地域事業所 = (FCLib.fc.ToInt(str中山間事業所, False) = 2)
                        If FCLib.fc.ToInt(str中山間事業所, False) = 0 Then is中山間地域事業所 = (FCLib.fc.ToInt(cJigyosyo.f_Get事象優先_事業所体制_中山間小規模事業所加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False) = 2)
                    End If
                End If

                If 種類No = 11 OrElse 種類No = 61 OrElse 種類No = 12 OrElse 種類No = 62 _
                    OrElse 種類No = 13 OrElse 種類No = 63 OrElse 種類No = 14 OrElse 種類No = 64 _
                    OrElse 種類No = 15 OrElse 種類No = 65 OrElse 種類No = 16 OrElse 種類No = 66 _
                    OrElse 種類No = 76 OrElse 種類No = 68 OrElse 種類No = 73 OrElse 種類No = 75 _
                    OrElse 種類No = 31 OrElse 種類No = 34 _
                    OrElse Mid(.対象_サービス種類, 1, 2) = "A1" OrElse Mid(.対象_サービス種類, 1, 2) = "A2" _
                    OrElse Mid(.対象_サービス種類, 1, 2) = "A5" OrElse Mid(.対象_サービス種類, 1, 2) = "A6" Then
                    is中山間地域利用者 = .Is中山間地域利用者
                    ' For an in-house office, a user not already flagged is flagged when there is
                    ' no user list for this type, the user lives in a 中山間 area, and the user's
                    ' address lies outside the office's service area.
                    If .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
                        If Not is中山間地域利用者 AndAlso list中山間地域利用者.Count = 0 Then
                            If m請求計算情報.Is中山間地域に居住 AndAlso Not cJigyosyo.Isサービス提供地域内(m請求計算情報.住所) Then is中山間地域利用者 = True
                        End If
                    End If
                End If

                If 種類No = 12 OrElse 種類No = 62 OrElse 種類No = 13 OrElse 種類No = 63 _
                    OrElse 種類No = 14 OrElse 種類No = 64 OrElse 種類No = 15 OrElse 種類No = 65 _
                    OrElse Mid(.対象_サービス種類, 1, 2) = "A5" OrElse Mid(.対象_サービス種類, 1, 2) = "A6" _
                    OrElse 種類No = 16 OrElse 種類No = 66 OrElse 種類No = 72 OrElse 種類No = 74 _
                    OrElse 種類No = 71 OrElse 種類No = 78 OrElse 種類No = 73 OrElse 種類No = 75 _
                    OrElse 種類No = 76 OrElse 種類No = 77 Then
                    ' A value already stored on the row is kept. The office's value for the
                    ' billing month is used only when the row is empty and the office is in-house.
                    strサービス提供体制 = .対象_XX_サービス提供体制強化加算
                    If .対象_XX_サービス提供体制強化加算 = "" AndAlso .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then strサービス提供体制 = cJigyosyo.f_Get事象優先_事業所体制_サービス提供体制加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                End If

                If 種類No = 15 OrElse 種類No = 65 _
                    OrElse Mid(.対象_サービス種類, 1, 2) = "A5" OrElse Mid(.対象_サービス種類, 1, 2) = "A6" _
                    OrElse 種類No = 16 OrElse 種類No = 66 OrElse 種類No = 72 OrElse 種類No = 74 _
                    OrElse 種類No = 73 OrElse 種類No = 75 OrElse 種類No = 77 OrElse 種類No = 78 Then
                    str減算指定 = .対象_XX_減算指定
                    ' The staffing shortage or excess state is derived only while no service code
                    ' name is chosen yet and the office is in-house. Otherwise str減算指定 keeps the
                    ' row's stored value.
                    If .対象_サービスコード名称 = "" Then
                        If .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then c月間DB_データ.Set欠員または超過_減算状況(Mid(.対象_サービス種類, 1, 2), .FK_サービス事業所, m請求計算情報.請求年月_月初, str減算指定, str減算状況)
                    End If
                End If

                ' Each numeric case takes defaults for a new row from mCashManager.m初期値情報 or the
                ' office, builds the type's monthly schedule object and hands a type-specific
                ' balloon to Run.Showサービス種類吹き出し. A-prefixed types are handled after this Select.
                Select Case 種類No
                    Case 11
                        Dim val事業所加算 As String = .対象_11_事業所加算
                        Dim val介護内容区分 As String = .対象_11_介護内容区分
                        ' New rows take the default content category. The office addition is taken
                        ' from actual-records data for the in-house office, falling back to the
                        ' office detail when that parses to 0. For another office, the office
                        ' detail is used when the row's value parses to 1 or less.
                        If 既存週間データ Is Nothing Then
                            val介護内容区分 = mCashManager.m初期値情報.val対象_11_介護内容区分
                            If .FK_サービス事業所 <> "" AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(種類No) Then
                                val事業所加算 = mCashManager.GetJissekiJisyo_Inf_11_特定事業所加算(m請求計算情報.請求年月_月初)
                                If FCLib.fc.ToInt(val事業所加算, False) = 0 Then val事業所加算 = cJigyosyo.詳細_訪問介護_事業所加算
                            Else
                                If FCLib.fc.ToInt(val事業所加算, False) <= 1 Then val事業所加算 = cJigyosyo.詳細_訪問介護_事業所加算
                            End If
                        End If
                        Dim val責任者減算 As String = .対象_11_サービス提供責任者減算
                        ' Existing rows keep their saved reduction. Only new rows read the
                        ' office's service-manager structure for the billing month.
                        If 既存週間データ Is Nothing Then val責任者減算 = cJigyosyo.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                        Dim c月間11 As New c月間スケジュール11_訪問介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, .対象_サービスコード, val介護内容区分, val事業所加算, .対象_11_二人訪問, "", .対象_11_初回加算, .対象_11_実サービス時間数, val責任者減算, .対象_11_生活機能向上連携加算, is中山間地域事業所, is中山間地域利用者, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_11_共生型, .対象_XX_介護職員等特定処遇改善加算)
                        Dim val直前サービスコード As String = .対象_サービスコード
                        ' The previous code is still passed to the balloon as val直前サービスコード, so the
                        ' balloon can show what was replaced.
                        If isサービス時間変更 Then c月間11.サービスコード = ""
                        Debug.Print("クライアントForm_DoubleClick週間スケジュール：直前のサービスコード名称をセットすること!!!!!")
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_11_訪問介護(.対象_曜日, c月間11, m請求計算情報, val直前サービスコード, make週間_訪問介護_訪問看護_初回加算事業所リスト(種類No), list中山間地域事業所, list中山間地域利用者, listスケジュール事業所, m請求計算情報.DB週間プラン_リスト))

                    Case 12
                        Dim val清拭又は部分浴 As String = .対象_12_清拭又は部分浴
                        Dim val介護職員3人 As String = .対象_12_介護職員3人
                        ' Cases 12 and 62 differ only in which default fields they read and which
                        ' monthly and balloon classes they build.
                        If 既存週間データ Is Nothing Then
                            val清拭又は部分浴 = mCashManager.m初期値情報.val対象_12_清拭又は部分浴
                            val介護職員3人 = mCashManager.m初期値情報.val対象_12_介護職員３人
                        End If
                        Dim c月間12 As New c月間スケジュール12_訪問入浴(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val清拭又は部分浴, val介護職員3人, strサービス提供体制, is中山間地域事業所, is中山間地域利用者, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_XX_介護職員等特定処遇改善加算)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_12_訪問入浴(.対象_曜日, c月間12, m請求計算情報, list中山間地域事業所, list中山間地域利用者, listスケジュール事業所))

                    Case 62
                        Dim val清拭又は部分浴 As String = .対象_12_清拭又は部分浴
                        Dim val介護職員2人 As String = .対象_62_介護職員２人
                        If 既存週間データ Is Nothing Then
                            val清拭又は部分浴 = mCashManager.m初期値情報.val対象_62_清拭又は部分浴
                            val介護職員2人 = mCashManager.m初期値情報.val対象_62_介護職員２人
                        End If
                        Dim c月間62 As New c月間スケジュール62_予防訪問入浴(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val清拭又は部分浴, val介護職員2人, strサービス提供体制, is中山間地域事業所, is中山間地域利用者, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_XX_介護職員等特定処遇改善加算)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_62_予防訪問入浴(.対象_曜日, c月間62, m請求計算情報, list中山間地域事業所, list中山間地域利用者, listスケジュール事業所))

                    Case 13
                        Dim val資格者区分 As String = .対象_13_資格者区分
                        If 既存週間データ Is Nothing Then
                            val資格者区分 = mCashManager.m初期値情報.val対象_13_資格者区分
                            ' The nursing-structure addition is written onto the edit row itself
                            ' for new rows only, so the value saved with the row wins for existing
                            ' rows.
                            .対象_13_看護体制強化加算 = cJigyosyo.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                        End If
                        Dim val緊急時訪問 As String = ""
                        Dim val特別管理 As String = ""
                        ' The month-level emergency-visit and special-management settings are
                        ' matched against this row's office. The row flag is first cleared, then
                        ' set to the office key when the month value is "該当" or already equals
                        ' that key. Example: month value "該当" with office K gives row flag K and
                        ' val緊急時訪問 K.
                        With val月単位情報
                            編集週間データ.対象_13_月１回_緊急時訪問 = ""
                            If .対象_13_緊急時訪問 <> "" Then
                                val緊急時訪問 = .対象_13_緊急時訪問
                                If val緊急時訪問 = "該当" OrElse 編集週間データ.FK_サービス事業所 = val緊急時訪問 Then
                                    編集週間データ.対象_13_月１回_緊急時訪問 = 編集週間データ.FK_サービス事業所
                                    val緊急時訪問 = 編集週間データ.FK_サービス事業所
                                End If
                            End If
                            編集週間データ.対象_13_月１回_特別管理 = ""
                            If .対象_13_特別管理 <> "" Then
                                val特別管理 = .対象_13_特別管理
                                If val特別管理 = "該当" OrElse 編集週間データ.FK_サービス事業所 = val特別管理 Then
                                    編集週間データ.対象_13_月１回_特別管理 = 編集週間データ.FK_サービス事業所
                                    val特別管理 = 編集週間データ.FK_サービス事業所
                                End If
                            End If
                        End With
                        ' The 定期巡回 balloon kind takes a separate path built on the care-insurance
                        ' object. Its service kind is fixed unless that object's kind is the plain
                        ' 訪問看護 one.
                        If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用 Then
                            Dim c介護保険13 As New c介護保険_13訪問看護_定期巡回()
                            c介護保険13.s_set週間スケジュール等To介護保険情報(mSelected利用者Key, is新規, m請求計算情報.保険証情報.要介護リスト, m請求計算情報.DB週間プラン_リスト, 編集週間データ, m請求計算情報._p予定または実績_月単位情報DBデータ)
                            c介護保険13._pIs吹き出し_サービス種別固定化 = Not (en.訪問看護_定期巡回用サービス種別.通常の訪問看護 = c介護保険13._t訪問看護_サービス種別)
                            Dim c吹き出し13定期巡回 As New c吹き出し_週間_13_訪問看護_定期巡回(c介護保険13, m請求計算情報)
                            Run.Showサービス種類吹き出し(c吹き出し13定期巡回)
                        Else
                            ' Medical-insurance balloons clear isバルク before the medical helper
                            ' receives it.
                            If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then isバルク = False
                            Dim c医療月間データ As c医療_月間DB_データ = Nothing
                            ' After this call, a non-Nothing c医療月間データ selects the factory-built
                            ' medical balloon below. Nothing selects the plain type-13 balloon.
                            Show吹き出し_週間スケジュールExtractedFor医療(c医療月間データ, clickObj, 編集週間データ, 既存週間データ, isバルク, WBflg, cJigyosyo, cAuthSer)
                            Dim val時間帯区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(clickObj.サービスコード名称, clickObj.サービス開始日時)
                            ' The emergency-visit argument is "2.該当" when the row flag set above
                            ' is non-empty and does not contain "非該当". The row flag is otherwise
                            ' an office key, so a matched office always passes "2.該当".
                            Dim c月間13 As New c月間スケジュール13_訪問看護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val時間帯区分, val資格者区分, "1.非該当", "1.非該当", Date.MinValue, .対象_13_二人訪問, .対象_13_二人訪問_複１, .対象_13_複数訪問, .対象_13_時間延長,
                                CStr(IIf(.対象_13_月１回_緊急時訪問 <> "" AndAlso InStr(.対象_13_月１回_緊急時訪問, "非該当") = 0, "2.該当", "1.非該当")),
                                .対象_13_区分_特別管理, .対象_13_夜朝_深夜加算, val緊急時訪問, val特別管理, val月単位情報.対象_13_特別管理加算区分,
                                val月単位情報.対象_XX_退院時共同指導加算_FK_事業所_1回目, val月単位情報.対象_XX_退院時共同指導加算_サービス種類_1回目, val月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_1回目,
                                val月単位情報.対象_XX_退院時共同指導加算_FK_事業所_2回目, val月単位情報.対象_XX_退院時共同指導加算_サービス種類_2回目, val月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_2回目,
                                "", strサービス提供体制, is中山間地域事業所, is中山間地域利用者, .対象_13_初回加算, .対象_13_介護連携強化加算, .対象_13_看護体制強化加算, .対象_13_一日での２回超, .対象_13_強制でリハビリ2超, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_13_介護連携強化加算_出席日, .FK_サテライト, c医療月間データ)
                            If c医療月間データ IsNot Nothing Then
                                Run.Showサービス種類吹き出し(c吹き出し_画面クラス_医療訪問看護_Factory.createInstance週間(.対象_曜日, c月間13, m請求計算情報, list中山間地域事業所, list中山間地域利用者, make週間_訪問介護_訪問看護_初回加算事業所リスト(種類No), listスケジュール事業所, m請求計算情報_医療, List月間スケジュール, m請求計算情報.DB週間プラン_リスト))
                            Else
                                Run.Showサービス種類吹き出し(New c吹き出し_週間_13_訪問看護(.対象_曜日, c月間13, m請求計算情報, list中山間地域事業所, list中山間地域利用者, make週間_訪問介護_訪問看護_初回加算事業所リスト(種類No), listスケジュール事業所, m請求計算情報_医療, List月間スケジュール, m請求計算情報.DB週間プラン_リスト))
                            End If
                        End If

                    Case 63
                        Dim val資格者区分 As String = .対象_13_資格者区分
                        If 既存週間データ Is Nothing Then
                            val資格者区分 = mCashManager.m初期値情報.val対象_63_資格者区分
                            .対象_13_看護体制強化加算 = cJigyosyo.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                        End If
                        Dim val緊急時訪問 As String = ""
                        Dim val特別管理 As String = ""
                        With val月単位情報
                            編集週間データ.対象_63_月１回_緊急時訪問 = ""
                            If .対象_63_緊急時訪問 <> "" Then
                                val緊急時訪問 = .対象_63_緊急時訪問
                                If val緊急時訪問 = "該当" OrElse 編集週間データ.FK_サービス事業所 = val緊急時訪問 Then
                                    編集週間データ.対象_63_月１回_緊急時訪問 = 編集週間データ.FK_サービス事業所
                                    val緊急時訪問 = 編集週間データ.FK_サービス事業所
                                End If
                            End If
                            編集週間データ.対象_63_月１回_特別管理 = ""
                            If .対象_63_特別管理 <> "" Then
                                val特別管理 = .対象_63_特別管理
                                If val特別管理 = "該当" OrElse 編集週間データ.FK_サービス事業所 = val特別管理 Then
                                    編集週間データ.対象_63_月１回_特別管理 = 編集週間データ.FK_サービス事業所
                                    val特別管理 = 編集週間データ.FK_サービス事業所
                                End If
                            End If
                        End With
                        If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then isバルク = False
                        Dim c医療月間データ As c医療_月間DB_データ = Nothing
                        Show吹き出し_週間スケジュールExtractedFor医療(c医療月間データ, clickObj, 編集週間データ, 既存週間データ, isバルク, WBflg, cJigyosyo, cAuthSer)
                        ' Reads the row's code name and start time. These were copied from
                        ' clickObj above, so they give the same result as the clickObj fields Case
                        ' 13 passes.
                        Dim val時間帯区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(.サービスコード名称, .サービス開始日時)
                        Dim c月間63 As New c月間スケジュール63_予防訪問看護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val時間帯区分, val資格者区分, .対象_13_二人訪問, .対象_13_二人訪問_複１, .対象_13_複数訪問, .対象_13_時間延長,
                            CStr(IIf(.対象_63_月１回_緊急時訪問 <> "" AndAlso InStr(.対象_63_月１回_緊急時訪問, "非該当") = 0, "2.該当", "1.非該当")),
                            .対象_63_区分_特別管理, .対象_13_夜朝_深夜加算, val緊急時訪問, val特別管理, val月単位情報.対象_63_特別管理加算区分,
                            "", 0, Date.MinValue, "", 0, Date.MinValue,
                            strサービス提供体制, is中山間地域事業所, is中山間地域利用者, .対象_13_初回加算, .対象_13_看護体制強化加算, .対象_13_一日での２回超, .対象_13_強制でリハビリ2超, .対象_XX_同一建物居住減算_20人以上or50人以上, .FK_サテライト, c医療月間データ)
                        If c医療月間データ IsNot Nothing Then
                            Run.Showサービス種類吹き出し(c吹き出し_画面クラス_医療訪問看護_Factory.createInstance週間(.対象_曜日, c月間63, m請求計算情報, list中山間地域事業所, list中山間地域利用者, make週間_訪問介護_訪問看護_初回加算事業所リスト(種類No), listスケジュール事業所, m請求計算情報_医療, List月間スケジュール, m請求計算情報.DB週間プラン_リスト))
                        Else
                            Run.Showサービス種類吹き出し(New c吹き出し_週間_63_予防訪問看護(.対象_曜日, c月間63, m請求計算情報, list中山間地域事業所, list中山間地域利用者, make週間_訪問介護_訪問看護_初回加算事業所リスト(種類No), listスケジュール事業所, m請求計算情報_医療, List月間スケジュール))
                        End If

                    Case 14
                        ' A new row starts with an empty rehab-management addition and takes the
                        ' social-participation addition from the office for the billing month.
                        If 既存週間データ Is Nothing Then
                            .対象_14_リハビリマネジメント加算 = ""
                            .対象_14_社会参加支援加算 = cJigyosyo.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(14, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                        End If
                        Dim c月間14 As New c月間スケジュール14_訪問リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, .対象_14_短期集中, val月単位情報.対象_14_退院日, strサービス提供体制, is中山間地域事業所, is中山間地域利用者, .対象_14_リハビリマネジメント加算, cVal.Isあり(.対象_14_社会参加支援加算), .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_14_医師が計画作成に関わっていない減算, "", .VISIT登録番号)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_14_訪問リハ(.対象_曜日, c月間14, m請求計算情報, list中山間地域事業所, list中山間地域利用者, listスケジュール事業所, m請求計算情報.DB週間プラン_リスト))

                    Case 64
                        Dim val事業所評価 As String = .対象_6X_事業所評価
                        Dim c月間64 As New c月間スケジュール64_予防訪問リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, .対象_64_集中リハビリ, val月単位情報.対象_64_退院日, strサービス提供体制, is中山間地域事業所, is中山間地域利用者, .対象_64_リハビリマネジメント加算, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_64_医師が計画作成に関わっていない減算, val事業所評価)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_64_予防訪問リハ(.対象_曜日, c月間64, m請求計算情報, list中山間地域事業所, list中山間地域利用者, listスケジュール事業所, m請求計算情報.DB週間プラン_リスト))

                    Case 15
                        Dim val入浴 As String = .対象_通所_入浴
                        Dim val機能訓練 As String = .対象_15_機能訓練
                        Dim val栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        If 既存週間データ Is Nothing Then
                            val入浴 = mCashManager.m初期値情報.val対象_15_入浴介助加算
                            val機能訓練 = mCashManager.m初期値情報.val対象_15_個別機能訓練加算
                            val栄養改善 = mCashManager.m初期値情報.val対象_15_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_15_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_15_若年性認知症利用者受入加算
                            Dim val対象年月 As Integer = FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                            .対象_15_認知症加算 = cJigyosyo.f_Get事象優先_事業所体制_通所介護_認知症加算(種類No, val対象年月, True)
                            .対象_15_中重度者ケア体制加算 = cJigyosyo.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(種類No, val対象年月, True)
                            .対象_15_個別送迎体制強化加算 = cJigyosyo.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(種類No, val対象年月, True)
                            .対象_15_入浴介助体制強化加算 = cJigyosyo.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(種類No, val対象年月, True)
                        End If
                        ' The daily-life-care setting defaults to "2.あり" and is overridden only by
                        ' a non-empty row value. The same rule is repeated for 72, 74, 16 and 78.
                        Dim val日常生活上の世話 As String = "2.あり"
                        If .対象_通所_日常生活上の世話 <> "" Then val日常生活上の世話 = .対象_通所_日常生活上の世話
                        Dim c月間15 As New c月間スケジュール15_通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val利用者要介護区分, val日常生活上の世話, val入浴, val機能訓練, val栄養改善, val口腔機能向上, .対象_15_認知症加算, .対象_15_中重度者ケア体制加算, .対象_15_個別送迎体制強化加算, .対象_15_入浴介助体制強化加算, str減算指定, strサービス提供体制, is中山間地域利用者, is若年性認知症, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算, .対象_15_生活相談員配置等加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, .対象_15_ADL維持等加算, "", Date.MinValue, .対象_15_共生型, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_サテライト, .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_15_通所介護(.対象_曜日, c月間15, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing))

                    Case 72
                        Dim val入浴 As String = .対象_通所_入浴
                        Dim val機能訓練 As String = .対象_15_機能訓練
                        Dim val栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        If 既存週間データ Is Nothing Then
                            val入浴 = mCashManager.m初期値情報.val対象_72_入浴
                            val機能訓練 = mCashManager.m初期値情報.val対象_72_機能訓練
                            val栄養改善 = mCashManager.m初期値情報.val対象_72_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_72_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_72_若年性認知症利用者受入加算
                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If .対象_通所_日常生活上の世話 <> "" Then val日常生活上の世話 = .対象_通所_日常生活上の世話
                        Dim c月間72 As New c月間スケジュール72_認知症通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, val日常生活上の世話, .サービス開始日時, .サービス終了日時, str減算指定, val入浴, val機能訓練, val栄養改善, val口腔機能向上, strサービス提供体制, is若年性認知症, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_72_認知症通所介護(.対象_曜日, c月間72, m請求計算情報, 既存週間データ Is Nothing))

                    Case 74
                        Dim val入浴 As String = .対象_通所_入浴
                        Dim val機能訓練 As String = .対象_15_機能訓練
                        Dim val栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        If 既存週間データ Is Nothing Then
                            val入浴 = mCashManager.m初期値情報.val対象_74_入浴
                            val機能訓練 = mCashManager.m初期値情報.val対象_74_機能訓練
                            val栄養改善 = mCashManager.m初期値情報.val対象_74_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_74_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_74_若年性認知症利用者受入加算
                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If .対象_通所_日常生活上の世話 <> "" Then val日常生活上の世話 = .対象_通所_日常生活上の世話
                        Dim c月間74 As New c月間スケジュール74_予防認知症通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, val日常生活上の世話, .サービス開始日時, .サービス終了日時, str減算指定, val入浴, val機能訓練, val栄養改善, val口腔機能向上, strサービス提供体制, is若年性認知症, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_74_予防認知症通所介護(.対象_曜日, c月間74, m請求計算情報, 既存週間データ Is Nothing))

                    Case 16
                        Dim valリハビリマネジメント As String = .対象_16_リハビリマネジメント加算
                        Dim val認知症短期集中リハ As String = .対象_16_認知症短期集中リハ
                        Dim val入浴 As String = .対象_通所_入浴
                        Dim val栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        Dim val中重度者ケア体制 As String = .対象_16_中重度者ケア体制加算
                        Dim valリハ提供体制 As String = .対象_16_リハ提供体制加算
                        If 既存週間データ Is Nothing Then
                            ' New type-16 rows start with both rehab options at "1.なし".
                            ' Middle-to-severe care and rehab-provision structure come from office
                            ' settings, and the social-participation addition is written onto the
                            ' row.
                            valリハビリマネジメント = "1.なし"
                            val認知症短期集中リハ = "1.なし"
                            val入浴 = mCashManager.m初期値情報.val対象_16_入浴介助加算
                            val栄養改善 = mCashManager.m初期値情報.val対象_16_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_16_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_16_若年性認知症利用者受入加算
                            val中重度者ケア体制 = cJigyosyo.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初), True)
                            .対象_16_社会参加支援加算 = cJigyosyo.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                            valリハ提供体制 = cJigyosyo.f_Get事象優先_事業所体制_通所リハ_リハ提供体制加算(種類No)
                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If .対象_通所_日常生活上の世話 <> "" Then val日常生活上の世話 = .対象_通所_日常生活上の世話
                        Dim c月間16 As New c月間スケジュール16_通所リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val利用者要介護区分, val日常生活上の世話, val入浴, valリハビリマネジメント, .対象_16_短期集中リハ, val栄養改善, val口腔機能向上, str減算指定, val月単位情報.対象_16_退院日, val認知症短期集中リハ, .対象_16_療法士体制強化, strサービス提供体制, is中山間地域利用者, is若年性認知症, .対象_16_重度療養管理加算, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算, .対象_16_重度療養加算_摘要_利用者の状態, .対象_16_生活行為向上リハ加算, .対象_16_生活リハ後の継続減算, val中重度者ケア体制, .対象_16_社会参加支援加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_栄養スクリーニング加算, valリハ提供体制, .VISIT登録番号, .対象_XX_介護職員等特定処遇改善加算)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_16_通所リハ(.対象_曜日, c月間16, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing))

                    Case 61
                        Dim val介護費区分 As String = .対象_61_予防訪問介護_介護費区分
                        ' Precedence: the row's value, then the month's value when the row is
                        ' empty. For a new row, the configured default overrides both.
                        If val介護費区分 = "" Then val介護費区分 = val月単位情報.対象_61_訪問介護費区分
                        If 既存週間データ Is Nothing Then val介護費区分 = mCashManager.m初期値情報.val対象_61_予防訪問介護費区分
                        Dim val責任者減算 As String = .対象_11_サービス提供責任者減算
                        If 既存週間データ Is Nothing Then val責任者減算 = cJigyosyo.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(種類No, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                        Dim c月間61 As New c月間スケジュール61_予防訪問介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, val介護費区分, .対象_11_初回加算, False, 0, 0, Nothing, is中山間地域事業所, is中山間地域利用者, val責任者減算, .対象_11_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算, .Is同一建物居住減算)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_61_予防訪問介護(.対象_曜日, c月間61, m請求計算情報, make週間_訪問介護_訪問看護_初回加算事業所リスト(種類No), list中山間地域事業所, list中山間地域利用者, listスケジュール事業所, m請求計算情報.DB週間プラン_リスト))

                    Case 65
                        Dim val運動器機能 As String = .対象_6X_運動器機能
                        Dim val栄養改善 As String = .対象_6X_栄養改善
                        Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        Dim val事業所評価 As String = .対象_6X_事業所評価
                        Dim valグループ活動 As String = .対象_65_生活機能向上グループ活動加算
                        If 既存週間データ Is Nothing Then
                            val運動器機能 = mCashManager.m初期値情報.val対象_65_運動器機能向上
                            val栄養改善 = mCashManager.m初期値情報.val対象_65_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_65_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_65_若年性認知症利用者受入加算
                            val事業所評価 = mCashManager.m初期値情報.val対象_65_事業所評価
                            valグループ活動 = mCashManager.m初期値情報.val対象_65_グループ活動加算
                        End If
                        Dim c月間65 As New c月間スケジュール65_予防通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, str減算指定, val運動器機能, val栄養改善, val口腔機能向上, val事業所評価, False, 0, 0, Nothing, is中山間地域利用者, strサービス提供体制, is若年性認知症, valグループ活動, .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, .FK_サテライト, "")
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_65_予防通所介護(.対象_曜日, c月間65, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing))

                    Case 66
                        Dim val運動器機能 As String = .対象_6X_運動器機能
                        Dim val栄養改善 As String = .対象_6X_栄養改善
                        Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        Dim val事業所評価 As String = .対象_6X_事業所評価
                        If 既存週間データ Is Nothing Then
                            val運動器機能 = mCashManager.m初期値情報.val対象_66_運動器機能向上
                            val栄養改善 = mCashManager.m初期値情報.val対象_66_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_66_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_66_若年性認知症利用者受入加算
                            val事業所評価 = mCashManager.m初期値情報.val対象_66_事業所評価
                        End If
                        Dim c月間66 As New c月間スケジュール66_予防通所リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, str減算指定, val運動器機能, val栄養改善, val口腔機能向上, val事業所評価, False, 0, 0, Nothing, is中山間地域利用者, strサービス提供体制, is若年性認知症, .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, .対象_XX_栄養スクリーニング加算, .対象_66_リハビリマネジメント加算, .対象_66_生活行為向上リハ実施加算, .対象_66_生活行為向上リハの実施後にリハを継続した場合の減算, .対象_XX_介護職員等特定処遇改善加算, "")
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_66_予防通所リハ(.対象_曜日, c月間66, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing))

                    Case 31
                        Dim val資格者区分 As String = .対象_3X_療養管理_資格者区分
                        If 既存週間データ Is Nothing Then val資格者区分 = mCashManager.m初期値情報.療養_資格者区分
                        Dim c月間31 As New c月間スケジュール31_療養指導(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val資格者区分, .対象_3X_療養管理_指導費区分, .対象_3X_療養管理_薬学的管理指導, .対象_3X_療養管理_がん患者, .対象_3X_療養管理_医療機関または薬局の薬剤師, .対象_3X_療養管理_准看護師, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_3X_療養管理_サポート薬局, is中山間地域事業所, is中山間地域利用者)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_31_療養指導(.対象_曜日, c月間31, m請求計算情報, list中山間地域事業所, list中山間地域利用者))

                    Case 34
                        Dim val資格者区分 As String = .対象_3X_療養管理_資格者区分
                        If 既存週間データ Is Nothing Then val資格者区分 = mCashManager.m初期値情報.療養_34_資格者区分
                        Dim c月間34 As New c月間スケジュール34_予防療養指導(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val資格者区分, .対象_3X_療養管理_指導費区分, .対象_3X_療養管理_薬学的管理指導, .対象_3X_療養管理_がん患者, .対象_3X_療養管理_医療機関または薬局の薬剤師, .対象_3X_療養管理_准看護師, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_3X_療養管理_サポート薬局, is中山間地域事業所, is中山間地域利用者)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_34_予防療養指導(.対象_曜日, c月間34, m請求計算情報, list中山間地域事業所, list中山間地域利用者))

                    Case 76
                        Dim val緊急時訪問 As String = ""
                        Dim val特別管理 As String = ""
                        With val月単位情報
                            ' Same office-matching rule as types 13 and 63, applied to the 7X
                            ' flags. A new row also gets the default fee category from the
                            ' initial-value settings.
                            If 既存週間データ Is Nothing Then 編集週間データ.対象_76_訪問介護看護_訪問介護看護費区分 = mCashManager.m初期値情報.定期巡回_76_訪問介護看護費区分
                            編集週間データ.対象_7X_月１回_緊急時訪問 = ""
                            If .対象_76_緊急時訪問 <> "" Then
                                val緊急時訪問 = .対象_76_緊急時訪問
                                If val緊急時訪問 = "該当" OrElse 編集週間データ.FK_サービス事業所 = val緊急時訪問 Then
                                    編集週間データ.対象_7X_月１回_緊急時訪問 = 編集週間データ.FK_サービス事業所
                                    val緊急時訪問 = 編集週間データ.FK_サービス事業所
                                End If
                            End If
                            編集週間データ.対象_7X_月１回_特別管理 = ""
                            If .対象_76_特別管理 <> "" Then
                                val特別管理 = .対象_76_特別管理
                                If val特別管理 = "該当" OrElse 編集週間データ.FK_サービス事業所 = val特別管理 Then
                                    編集週間データ.対象_7X_月１回_特別管理 = 編集週間データ.FK_サービス事業所
                                    val特別管理 = 編集週間データ.FK_サービス事業所
                                End If
                            End If
                        End With
                        ' The emergency argument is "2.該当" only when the row's office equals the
                        ' matched flag. The special-management argument is the row's 区分 in that
                        ' case, otherwise "1.なし".
                        Dim c月間76 As New c月間スケジュール76_定期巡回随時訪問介護看護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, .対象_76_訪問介護看護_訪問介護看護費区分, FCLib.fc.ToInt(.対象_7X_小規模多機能_サービス種別, False), .対象_76_訪問介護看護_看護サービス, .対象_76_訪問介護看護_資格者区分, "1.なし", "1.非該当", Date.MinValue,
                            CStr(IIf(.FK_サービス事業所 = .対象_7X_月１回_緊急時訪問, "2.該当", "1.非該当")),
                            CStr(IIf(.FK_サービス事業所 = .対象_7X_月１回_特別管理, .対象_7X_区分_特別管理, "1.なし")),
                            val緊急時訪問, val特別管理, val月単位情報.対象_76_特別管理加算区分, "", 0, Date.MinValue, "", 0, Date.MinValue, "", False, 0, 0, Nothing,
                            .対象_7X_小規模多機能_市町村独自加算, .対象_76_訪問介護看護_通所利用減算, .対象_7X_総合マネジメント体制強化加算, is中山間地域事業所, is中山間地域利用者, .対象_76_施設区分, strサービス提供体制, .対象_XX_介護職員処遇改善加算, .対象_XX_生活機能向上連携加算, .対象_XX_同一建物居住減算, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_76_定期巡回随時訪問介護看護(.対象_曜日, c月間76, m請求計算情報))

                    Case 77
                        Dim c介護保険77 As New c介護保険_77複合型サービス()
                        c介護保険77.s_set週間スケジュール等To介護保険情報(mSelected利用者Key, is新規, m請求計算情報.保険証情報.要介護リスト, m請求計算情報.DB週間プラン_リスト, 編集週間データ, m請求計算情報._p予定または実績_月単位情報DBデータ)
                        ' When the screen has a small-multi kind selected, a balloon opened as a
                        ' new entry from a type button is forced to that kind. The kind is then
                        ' locked in the balloon. Cases 73 and 75 follow the same rule.
                        If m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                            If Run.吹き出し表示直前の_スケジュールは新規吹き出し Then c介護保険77.dbサービス種別 = en.enumToString(m小規模多機能サービス種別, True)
                        End If
                        c介護保険77._pIs吹き出し_サービス種別固定化 = Not (en.小規模多機能サービス種別.未定義 = m小規模多機能サービス種別)
                        Dim c吹き出し77 As New c吹き出し_週間_77_看護小規模多機能(c介護保険77, m請求計算情報)
                        Run.Showサービス種類吹き出し(c吹き出し77)

                    Case 73
                        Dim c介護保険73 As New c介護保険_73小規模多機能()
                        c介護保険73.s_set週間スケジュール等To介護保険情報(mSelected利用者Key, is新規, m請求計算情報.保険証情報.要介護リスト, m請求計算情報.DB週間プラン_リスト, 編集週間データ, m請求計算情報._p予定または実績_月単位情報DBデータ)
                        If m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                            If Run.吹き出し表示直前の_スケジュールは新規吹き出し Then c介護保険73.dbサービス種別 = en.enumToString(m小規模多機能サービス種別, True)
                        End If
                        c介護保険73._pIs吹き出し_サービス種別固定化 = Not (en.小規模多機能サービス種別.未定義 = m小規模多機能サービス種別)
                        Dim c吹き出し73 As New c吹き出し_週間_73_小規模多機能(c介護保険73, m請求計算情報)
                        Run.Showサービス種類吹き出し(c吹き出し73)

                    Case 75
                        Dim c介護保険75 As New c介護保険_73小規模多機能()
                        c介護保険75.s_set週間スケジュール等To介護保険情報(mSelected利用者Key, is新規, m請求計算情報.保険証情報.要介護リスト, m請求計算情報.DB週間プラン_リスト, 編集週間データ, m請求計算情報._p予定または実績_月単位情報DBデータ)
                        If m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                            If Run.吹き出し表示直前の_スケジュールは新規吹き出し Then c介護保険75.dbサービス種別 = en.enumToString(m小規模多機能サービス種別, True)
                        End If
                        c介護保険75._pIs吹き出し_サービス種別固定化 = Not (en.小規模多機能サービス種別.未定義 = m小規模多機能サービス種別)
                        Dim c吹き出し75 As New c吹き出し_週間_75_予防小規模多機能(c介護保険75, m請求計算情報)
                        Run.Showサービス種類吹き出し(c吹き出し75)

                    Case 71
                        Dim c月間71 As New c月間スケジュール71_夜間訪問介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, .対象_71_夜間訪問_介護費区分, .対象_71_夜間訪問_サービス区分, .対象_71_夜間訪問_２４時間通報対応加算, .対象_71_夜間訪問_市町村独自加算, False, 0, 0, Nothing, strサービス提供体制, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_71_夜間訪問介護(.対象_曜日, c月間71, m請求計算情報, is新規))

                    Case 78
                        Dim val入浴 As String = .対象_通所_入浴
                        Dim val機能訓練 As String = .対象_78_機能訓練
                        Dim val栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                        If 既存週間データ Is Nothing Then
                            val入浴 = mCashManager.m初期値情報.val対象_通所_78_入浴介助加算
                            val機能訓練 = mCashManager.m初期値情報.val対象_通所_78_個別機能訓練加算
                            val栄養改善 = mCashManager.m初期値情報.val対象_通所_78_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_通所_78_口腔機能向上
                            is若年性認知症 = mCashManager.m初期値情報.val対象_通所_78_若年性認知症利用者受入加算
                            Dim val対象年月 As Integer = FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                            .対象_78_認知症加算 = cJigyosyo.f_Get事象優先_事業所体制_通所介護_認知症加算(種類No, val対象年月, True)
                            .対象_78_中重度者ケア体制加算 = cJigyosyo.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(種類No, val対象年月, True)
                            .対象_78_個別送迎体制強化加算 = cJigyosyo.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(種類No, val対象年月, True)
                            .対象_78_入浴介助体制強化加算 = cJigyosyo.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(種類No, val対象年月, True)
                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If .対象_通所_日常生活上の世話 <> "" Then val日常生活上の世話 = .対象_通所_日常生活上の世話
                        Dim c月間78 As New c月間スケジュール78_地域密着型通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, val利用者要介護区分, val日常生活上の世話, val入浴, val機能訓練, val栄養改善, val口腔機能向上, .対象_78_認知症加算, .対象_78_中重度者ケア体制加算, .対象_78_個別送迎体制強化加算, .対象_78_入浴介助体制強化加算, str減算指定, strサービス提供体制, is中山間地域利用者, is若年性認知症, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算, .対象_78_生活相談員配置等加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, .対象_78_ADL維持等加算, "", Date.MinValue, .対象_78_共生型, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_78_地域密着型通所介護(.対象_曜日, c月間78, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing))

                    Case 99
                        Dim val時間指定区分 As String = .対象_99_時間指定区分
                        ' The time-designation category becomes "2.あり" whenever it does not start
                        ' with "1" and a start time exists. A stored "1…" value or a null start
                        ' keeps the row's value.
                        If Mid(.対象_99_時間指定区分, 1, 1) <> "1" AndAlso Not FCLib.mAdo.isNullDate(.サービス開始日時) Then val時間指定区分 = "2.あり"
                        Dim c月間99 As New c月間スケジュール99_保険外(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, .サービス開始日時, .サービス終了日時, .対象_99_保険外コード, .対象_99_サービス単位, val時間指定区分, .対象_99_時間重複チェック, .対象_99_単価本体, .対象_99_単価, .対象_99_保険外事業所名)
                        Run.Showサービス種類吹き出し(New c吹き出し_週間_99_保険外(.対象_曜日, c月間99, m請求計算情報))
                End Select

                ' A-prefixed 総合事業 types are dispatched here by the first two characters of the
                ' type string, after the numeric Select has run.
                If Mid(.対象_サービス種類, 1, 2) = "A1" Then
                    Dim val介護費区分 As String = .対象_A1_訪問型サービス_介護費区分
                    If val介護費区分 = "" Then val介護費区分 = val月単位情報.対象_A1_訪問介護費区分
                    Dim val責任者減算 As String = .対象_11_サービス提供責任者減算
                    If 既存週間データ Is Nothing Then val責任者減算 = cJigyosyo.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    Dim c月間A1 As New c月間スケジュールA1_訪問型サービス(Mid(.対象_サービス種類, 1, 2), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, val介護費区分, .対象_11_初回加算, False, 0, 0, Nothing, is中山間地域事業所, is中山間地域利用者, val責任者減算, .対象_11_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算, .Is同一建物居住減算, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)
                    Run.Showサービス種類吹き出し(New c吹き出し_週間_A1_訪問型サービス(.対象_曜日, c月間A1, m請求計算情報, make週間_訪問介護_訪問看護_初回加算事業所リスト(Mid(.対象_サービス種類, 1, 2)), list中山間地域事業所, list中山間地域利用者, listスケジュール事業所, m請求計算情報.DB月間プラン_リスト, m請求計算情報.DB週間プラン_リスト))

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A2" Then
                    Dim val介護費区分 As String = .対象_A2_訪問型サービス_介護費区分
                    If val介護費区分 = "" Then val介護費区分 = val月単位情報.対象_A2_訪問介護費区分
                    Dim val責任者減算 As String = .対象_11_サービス提供責任者減算
                    If 既存週間データ Is Nothing Then val責任者減算 = cJigyosyo.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    Dim c月間A2 As New c月間スケジュールA2_訪問型サービス独自(Mid(.対象_サービス種類, 1, 2), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, .GetA2A6訪問型通所型サービス独自_パターン(), val介護費区分, .対象_11_初回加算, False, 0, 0, Nothing, is中山間地域事業所, is中山間地域利用者, val責任者減算, .対象_11_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算, .Is同一建物居住減算, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, m請求計算情報.請求年月_月末)
                    Run.Showサービス種類吹き出し(New c吹き出し_週間_A2_訪問型サービス独自(.対象_曜日, c月間A2, m請求計算情報, make週間_訪問介護_訪問看護_初回加算事業所リスト(Mid(.対象_サービス種類, 1, 2)), list中山間地域事業所, list中山間地域利用者, listスケジュール事業所, m請求計算情報.DB月間プラン_リスト, m請求計算情報.DB週間プラン_リスト))

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A3" Then
                    Dim c月間A3 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類, .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, False, 0, 0, Nothing, is中山間地域利用者, .対象_総合事業_オプションサービスコード, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者)
                    Dim c吹き出しA3 As New c吹き出し_週間_A3_訪問型サービス独自定率(.対象_曜日, c月間A3, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing)
                    Run.Showサービス種類吹き出し(c吹き出しA3)

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A4" Then
                    Dim c月間A4 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類, .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, False, 0, 0, Nothing, is中山間地域利用者, .対象_総合事業_オプションサービスコード, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者)
                    Dim c吹き出しA4 As New c吹き出し_週間_A4_訪問型サービス独自定額(.対象_曜日, c月間A4, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing)
                    Run.Showサービス種類吹き出し(c吹き出しA4)

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A5" Then
                    Dim val運動器機能 As String = .対象_6X_運動器機能
                    Dim val栄養改善 As String = .対象_6X_栄養改善
                    Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                    Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                    Dim val事業所評価 As String = .対象_6X_事業所評価
                    Dim valグループ活動 As String = .対象_A5_生活機能向上グループ活動加算
                    Dim val生活機能向上連携 As String = .対象_XX_生活機能向上連携加算
                    If 既存週間データ Is Nothing Then
                        val運動器機能 = mCashManager.m初期値情報.val対象_A5_運動器機能向上
                        val栄養改善 = mCashManager.m初期値情報.val対象_A5_栄養改善加算
                        val口腔機能向上 = mCashManager.m初期値情報.val対象_A5_口腔機能向上
                        is若年性認知症 = mCashManager.m初期値情報.val対象_A5_若年性認知症利用者受入加算
                        val事業所評価 = mCashManager.m初期値情報.val対象_A5_事業所評価
                        valグループ活動 = mCashManager.m初期値情報.val対象_A5_グループ活動加算
                        val生活機能向上連携 = cJigyosyo.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    End If
                    ' A row with no day-care category (0) borrows it from the first A5 row in the
                    ' month's plan list. If none exists it stays 0. A6 below does the same with A6
                    ' rows.
                    Dim val通所型区分 As Integer = .get通所型サービス_区分()
                    If val通所型区分 = 0 Then
                        For Each 月間データ As c月間DB_データ In m請求計算情報.DB月間プラン_リスト.Where(New Func(Of c月間DB_データ, Boolean)(AddressOf Is月間プラン_A5通所型サービス))
                            val通所型区分 = 月間データ.get通所型サービス_区分()
                            Exit For
                        Next
                    End If
                    Dim c月間A5 As New c月間スケジュールA5_通所型サービス(Mid(.対象_サービス種類, 1, 2), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, str減算指定, val運動器機能, val栄養改善, val口腔機能向上, val事業所評価, False, 0, 0, Nothing, is中山間地域利用者, strサービス提供体制, is若年性認知症, valグループ活動, .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, val生活機能向上連携, .対象_XX_栄養スクリーニング加算, val通所型区分, False, .FK_利用者, .FK_サテライト, .対象_XX_介護職員等特定処遇改善加算, "", Nothing)
                    Run.Showサービス種類吹き出し(New c吹き出し_週間_A5_通所型サービス(.対象_曜日, c月間A5, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing, m請求計算情報.DB月間プラン_リスト))

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A6" Then
                    Dim val運動器機能 As String = .対象_6X_運動器機能
                    Dim val栄養改善 As String = .対象_6X_栄養改善
                    Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                    Dim is若年性認知症 As Boolean = .Is若年性認知症受入加算
                    Dim val事業所評価 As String = .対象_6X_事業所評価
                    Dim valグループ活動 As String = .対象_A6_生活機能向上グループ活動加算
                    Dim val生活機能向上連携 As String = .対象_XX_生活機能向上連携加算
                    If 既存週間データ Is Nothing Then
                        val運動器機能 = mCashManager.m初期値情報.val対象_A6_運動器機能向上
                        val栄養改善 = mCashManager.m初期値情報.val対象_A6_栄養改善加算
                        val口腔機能向上 = mCashManager.m初期値情報.val対象_A6_口腔機能向上
                        is若年性認知症 = mCashManager.m初期値情報.val対象_A6_若年性認知症利用者受入加算
                        val事業所評価 = mCashManager.m初期値情報.val対象_A6_事業所評価
                        valグループ活動 = mCashManager.m初期値情報.val対象_A6_グループ活動加算
                        val生活機能向上連携 = cJigyosyo.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    End If
                    Dim val通所型区分 As Integer = .get通所型サービス_区分()
                    If val通所型区分 = 0 Then
                        For Each 月間データ As c月間DB_データ In m請求計算情報.DB月間プラン_リスト.Where(New Func(Of c月間DB_データ, Boolean)(AddressOf Is月間プラン_A6通所型サービス独自))
                            val通所型区分 = 月間データ.get通所型サービス_区分()
                            Exit For
                        Next
                    End If
                    ' Unlike A5, the A6 object also receives the row's pattern, insurer number and
                    ' start year-month, so the scheme-specific settings travel with it.
                    Dim c月間A6 As New c月間スケジュールA6_通所型サービス独自(Mid(.対象_サービス種類, 1, 2), True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, .GetA2A6訪問型通所型サービス独自_パターン(), str減算指定, val運動器機能, val栄養改善, val口腔機能向上, val事業所評価, False, 0, 0, Nothing, is中山間地域利用者, strサービス提供体制, is若年性認知症, valグループ活動, .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, val生活機能向上連携, .対象_XX_栄養スクリーニング加算, val通所型区分, False, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, "", .対象_通所_サービス提供体制強化加算_パターン, Nothing)
                    Run.Showサービス種類吹き出し(New c吹き出し_週間_A6_通所型サービス独自(.対象_曜日, c月間A6, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing, m請求計算情報.DB月間プラン_リスト))

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A7" Then
                    Dim c月間A7 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類, .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, False, 0, 0, Nothing, is中山間地域利用者, .対象_総合事業_オプションサービスコード, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者)
                    Dim c吹き出しA7 As New c吹き出し_週間_A7_通所型サービス独自定率(.対象_曜日, c月間A7, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing)
                    Run.Showサービス種類吹き出し(c吹き出しA7)

                ElseIf Mid(.対象_サービス種類, 1, 2) = "A8" Then
                    Dim c月間A8 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類, .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, cJigyosyo, m請求計算情報.公費リスト, val利用者要介護区分, .サービス開始日時, .サービス終了日時, False, 0, 0, Nothing, is中山間地域利用者, .対象_総合事業_オプションサービスコード, .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者)
                    Dim c吹き出しA8 As New c吹き出し_週間_A8_通所型サービス独自定額(.対象_曜日, c月間A8, m請求計算情報, list中山間地域利用者, listスケジュール事業所, 既存週間データ Is Nothing)
                    Run.Showサービス種類吹き出し(c吹き出しA8)
                End If
            End With
        End If
    End Sub

#End Region


    ''' <summary>A monthly plan row of the 総合事業 通所型サービス (A5).</summary>
    Private Shared Function Is月間プラン_A5通所型サービス(ByVal d As c月間DB_データ) As Boolean
        ' True for a monthly row whose service type starts with "A5". A Nothing row or a Nothing
        ' type gives False, since the type is replaced by an empty string before Left takes two
        ' characters.
        Return d IsNot Nothing AndAlso "A5" = Left(If(d.対象_サービス種類, ""), 2)
    End Function

    ''' <summary>A monthly plan row of the 総合事業 通所型サービス独自 (A6).</summary>
    Private Shared Function Is月間プラン_A6通所型サービス独自(ByVal d As c月間DB_データ) As Boolean
        ' Same rule as the A5 predicate, for rows whose service type starts with "A6". It is used
        ' to borrow the day-care category from the month's plan when the weekly row has none.
        Return d IsNot Nothing AndAlso "A6" = Left(If(d.対象_サービス種類, ""), 2)
    End Function

End Class
