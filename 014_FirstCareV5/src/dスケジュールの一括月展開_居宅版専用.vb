' Copies each selected care recipient's previous-month schedules into the target month in one
' pass, for the plan and optionally the actual record. On Load, s_create利用者リスト builds one
' c月展開用_利用者 per valid recipient that passes the insurance-card, care-manager, office, reading and
' care-level filters. s_addInf月展開データ_リスト then loads the previous month's monthly main, weekly,
' welfare-equipment and night-visit rows into those records and marks the ones that cannot be
' copied with a comment. The sorted result becomes the checkbox list; every click rebuilds
' 選択済み_FK_利用者_リスト and m更新対象_利用者データ_リスト, which OK_Button_Click and f_saveData read. f_saveData runs
' f_updateProc under a database lock to delete and rewrite each recipient's target-month rows,
' then recalculates billing.
Imports FCLib

Partial Public Class dスケジュールの一括月展開_居宅版専用
    ''' <summary>
    ''' 呼び出し元
    ''' </summary>
    ''' <remarks>呼び出し元にも同名変数がある</remarks>
    Public 対象年月YYYYMM_Int As Integer
    ''' <summary>
    ''' 呼び出し元
    ''' </summary>
    ''' <remarks>呼び出し元にも同名変数がある</remarks>
    Public 支援_ケアマネジャー_コード As String
    ''' <summary>
    ''' 呼び出し元
    ''' </summary>
    ''' <remarks>呼び出し元にも同名変数がある</remarks>
    Public 提供_FK_支援事業所 As String
    ''' <summary>
    ''' 呼び出し元
    ''' </summary>
    ''' <remarks>呼び出し元にも同名変数がある</remarks>
    Public よみ As Integer
    ''' <summary>
    ''' 呼び出し元
    ''' </summary>
    ''' <remarks>呼び出し元にも同名変数がある</remarks>
    Public Is居宅予防 As Integer

    ''' <summary>
    ''' ユーザーの選択項目
    ''' </summary>
    Public 選択済み_FK_利用者_リスト As New List(Of String)

    ''' <summary>
    ''' 初期状態で一覧に表示してあったリスト
    ''' </summary>
    ''' <remarks>internal_Keyは m全利用者_月展開データ_リスト</remarks>
    Private m初期表示チェック済み利用者リスト As New Dictionary(Of String, c月展開用_利用者)

    ''' <summary>
    ''' Per-recipient working record shared by the list, the click handlers and f_updateProc.
    ''' s_create利用者リスト fills the card-derived flags, s_addInf月展開データ_リスト fills the 前月以前_ members, and
    ''' f_updateProc writes those members, retargeted to the new month, back to the database.
    ''' </summary>
    Public Class c月展開用_利用者

        ''' <summary>
        ''' Every method of this class reads cr, so it must be assigned right after construction, as
        ''' s_create利用者リスト does.
        ''' </summary>
        Public cr As cCashRiyosya
        ''' <summary>
        ''' 実績生成用
        ''' </summary>
        Public Is実績 As Boolean

        ''' <summary>
        ''' 月次や総合事業といった28日以前から計算するもの
        ''' </summary>
        Public 前月以前_月単位メイン As New c請求_月単位情報("", 0)
        ''' <summary>
        ''' The previous month's non-trial plan main. Its PK_XXメイン decides which previous-month
        ''' weekly and monthly rows belong to the copy; rows of any other plan for that month are
        ''' skipped.
        ''' </summary>
        Public 前月以前_月単位_試算でない予定メイン As New c請求_月単位情報("", 0)
        ''' <summary>
        ''' Filled from the previous month's weekly plan rows. OK_Button_Click removes excluded
        ''' type-15 rows and their type-99 rows from it before saving.
        ''' </summary>
        Public 前月以前_週間スケジュール_リスト As New List(Of c週間DB_データ)
        ''' <summary>
        ''' Reset to Nothing for every candidate before the previous month's actuals are read.
        ''' Nothing means welfare equipment is still to be looked for in the previous month's plan;
        ''' an empty list means it was looked for.
        ''' </summary>
        Public 前月以前_福祉用具スケジュール_リスト As New List(Of c月間DB_データ)
        ''' <summary>
        ''' Nothing means no night-visit basic schedule is carried. Any value whose Intサービス種類 is not
        ''' 71 is discarded once both the actual and the plan monthly rows have been read.
        ''' </summary>
        Public 前月以前_夜間訪問介護_基本_スケジュール As c月間DB_データ
        ''' <summary>
        ''' 計算などで展開が発生しなかったもの。
        ''' </summary>
        Public Is月展開_不可 As Boolean

        ''' <summary>
        ''' 総合事業専用スケジュールのみあり
        ''' </summary>
        Public Is介護スケジュール_展開不可 As Boolean = False

        ''' <summary>
        ''' Set when getエラー情報_総合事業独自用 reports an error for a weekly row. f_updateProc then skips the
        ''' comprehensive-program weekly rows but still writes the others.
        ''' </summary>
        Public Is総合事業_展開不可 As Boolean = False
        ''' <summary>
        ''' 総合事業以外が複写される残る場合真
        ''' </summary>
        ''' <remarks>コメント_総合事業のみに文字列が入っていれば複写可能</remarks>
        Public Is総合事業以外複写あり As Boolean = False
        ''' <summary>
        ''' Error text from the comprehensive-program check. It replaces コメント only when nothing
        ''' besides comprehensive-program rows would be copied.
        ''' </summary>
        Public コメント_総合事業のみ As String = ""
        ''' <summary>
        ''' The medical fields are read by the has医療_ helpers, by is医療_次月へ複写可能 and by the save code.
        ''' A non-empty FK_利用者 on 前月以前_月単位メイン_医療 counts the recipient in m医療訪問看護_人数.
        ''' </summary>
        Public Is実績_医療 As Boolean
        Public 前月以前_月単位メイン_医療 As New c医療_請求_月単位情報("", 0)
        Public 前月以前_月単位_試算でない予定メイン_医療 As New c医療_請求_月単位情報("", 0)
        Public 前月以前_週間スケジュール_リスト_医療 As New List(Of c医療_週間DB_データ)
        Public 前月以前_情報提供療養費_スケジュール_医療 As New List(Of c医療_月間DB_データ)
        ''' <summary>
        ''' 重要！　これは予定と実績で意味が異なる
        ''' </summary>
        Public Is医療_被保険者証または公費あり As Boolean

        ''' <summary>
        ''' 初期状態で一覧に表示してあったかどうか
        ''' </summary>
        ''' <remarks>「全員のチェックをはずす」「入れる」で使用</remarks>
        Public Isデフォルト_月展開可能 As Boolean

        ''' <summary>
        ''' Set to the target month when the record is accepted into the candidate list.
        ''' f_updateProc refuses any value below 200000 and writes only a log entry for it.
        ''' </summary>
        Public 月展開_対象年月YYYYMM_Int As Integer
        ''' <summary>
        ''' 呼び出し元
        ''' </summary>
        ''' <remarks>呼び出し元にも同名変数がある</remarks>
        Public 月展開_ケアマネジャー_コード As String
        ''' <summary>
        ''' 呼び出し元
        ''' </summary>
        ''' <remarks>呼び出し元にも同名変数がある</remarks>
        Public 月展開_FK_支援事業所 As String

        ''' <summary>
        ''' 被保険者証が存在しない。公費とは無関係
        ''' </summary>
        Public Is被保険者証なし As Boolean

        ''' <summary>
        ''' 要支援と要介護の区分の相違が発生
        ''' </summary>
        Public Is要支援と要介護 As Boolean

        ''' <summary>
        ''' Both flags are derived from the target month-end card. Is自社 is True only when the card
        ''' is not another office's and has a card number, so the two are never True together and
        ''' both are False when there is no card.
        ''' </summary>
        Public Is他社 As Boolean
        Public Is自社 As Boolean

        ''' <summary>
        ''' Set when a non-trial plan for the target month already exists. It decides the 新規作成 and
        ''' 再作成 counts and the 再作成 or 作成済み label.
        ''' </summary>
        Public Is当月分が既に存在する As Boolean
        ''' <summary>
        ''' When either medical-instruction flag is True, f_updateProc writes the plan only, even
        ''' when copying to actuals is chosen, and OK_Button_Click asks before saving.
        ''' </summary>
        Public Is医療_指示書期間なしのため実績作成不可 As Boolean
        Public Is医療_指示書期間外医療あり実績作成不可 As Boolean

        Public Is前月で切れた公費あり As Boolean
        ''' <summary>
        ''' 実績生成用
        ''' </summary>
        Public Is生保単独で公費なし As Boolean
        ''' <summary>
        ''' 実績生成用
        ''' </summary>
        Public Is〆記録あり As Boolean
        ''' <summary>
        ''' 実績生成用(Is〆記録ありのとき有効)
        ''' </summary>
        Public 〆記録年月日_リスト As New List(Of Date)

        ''' <summary>
        ''' コメント
        ''' </summary>
        Public コメント As String
        ''' <summary>
        ''' Holds the reason f_updateProc skipped the recipient, for an empty recipient key or an
        ''' invalid month.
        ''' </summary>
        Public ログ As String
        ''' <summary>
        ''' 当月の月初日付(サービス開始日または被保険者証の開始日)
        ''' </summary>
        Public 当月_月初日付 As Integer
        ''' <summary>
        ''' Day number of the month's last day, such as 30 for an April target. It is the upper
        ''' index used in 要介護度_日別 and for the second day-split range.
        ''' </summary>
        Public 当月_月末日付 As Integer
        ''' <summary>
        ''' インデックスは日付を示す
        ''' </summary>
        Public 要介護度_日別(31) As String
        ''' <summary>
        ''' Day on which the care level changed without leaving its class, compared on the first
        ''' three characters. It stays 0 when there is no such change. With 要介護１ on days 1–14 and
        ''' 要介護２ from day 15, it is 15.
        ''' </summary>
        Public 同一要介護内の区分変更日 As Integer
        ''' <summary>
        ''' Set when a previous-month weekly row has service type 73, 75 or 77. Together with
        ''' 同一要介護内の区分変更日, it triggers the day split of the 73 or 75 monthly units.
        ''' </summary>
        Public Is週間で小規模多機能スケジュールあり As Boolean = False

        ''' <summary>
        ''' Builds a debug line from the name, the key, a mark and the card state. The mark is ×
        ''' when the record cannot be copied, ● when it is checked by default, and ○ otherwise.
        ''' </summary>
        Public Overloads Function ToString() As String
            Dim Msg As String = ""
            Msg = Msg & cr.simei & "(" & cr.PK_Key & ") "
            Msg &= "月展開可："
            Msg &= CStr(IIf(Is月展開_不可, "×", CStr(IIf(Isデフォルト_月展開可能, "●", "○"))))

            If cr Is Nothing Then
                Msg &= "?"
            Else
                Msg = Msg & " " & CStr(IIf(cr.IsYuko, "<有効>", "<無効>"))
            End If

            Return Msg
        End Function
        ''' <summary>
        ''' 利用提供票別表計算のときのみ呼ばれる
        ''' </summary>
        Public Function is医療の月間スケジュール複写可能() As Boolean
            Return Is医療_被保険者証または公費あり
        End Function
        ''' <summary>
        ''' 利用提供票別表計算のときのみ呼ばれる
        ''' </summary>
        Public Function is医療の週間スケジュール複写可能() As Boolean
            ' And evaluates both sides, so the month-long medical card or public-expense check
            ' runs even when the flag is False.
            Return Is医療_被保険者証または公費あり And c医療_請求_利用者情報.Is対象月に医療保険証Or医療公費が一ヶ月存在(cr, 月展開_対象年月YYYYMM_Int)
        End Function

        Public Function has医療_展開可能_週間スケジュール() As Boolean
            ' True only when the list exists and holds at least one row. It decides whether the
            ' list row shows the weekly (medical) label.
            Return Not (前月以前_週間スケジュール_リスト_医療 Is Nothing OrElse 0 >= 前月以前_週間スケジュール_リスト_医療.Count)
        End Function
        Public Function has医療_展開可能_情報提供療養費スケジュール() As Boolean
            ' Count is read without a Nothing test. The field starts as an empty list when the
            ' record is created.
            Return 前月以前_情報提供療養費_スケジュール_医療.Count > 0
        End Function
        ''' <summary>
        ''' Copyable only when neither medical-instruction block is set and the previous month's
        ''' medical main has data entered. f_updateProc reads it when deciding the not-billed flag.
        ''' </summary>
        Public ReadOnly Property is医療_次月へ複写可能() As Boolean
            Get
                '指示書期間なし扱いは除く
                Return Not (Is医療_指示書期間なしのため実績作成不可 OrElse Is医療_指示書期間外医療あり実績作成不可 OrElse Not 前月以前_月単位メイン_医療._Isデータ入力あり)
            End Get
        End Property
        ''' <summary>
        ''' 被保険者証の状態から一覧に追加するかどうかを判定する
        ''' </summary>
        ''' <returns>True:一覧に追加してはいけない</returns>
        Public Function skipInsert表示リストby被保険者証(ByVal is自社のみ As Boolean _
                                        , ByVal argIs前月の介護保険証あり As Boolean _
                                        , ByVal argIs前月の医療保険証あり As Boolean _
                                        , ByVal arg前月の被保険者証 As cCashHokensyo _
                                        , ByRef argMsg As String _
                                        ) As Boolean
            With Me

                ' Own-office mode. Without a previous-month care card, the recipient stays only
                ' when the target month is own-office and also has medical cover; this row is then
                ' copied for its medical part.
                If is自社のみ Then
                    If Not argIs前月の介護保険証あり Then
                        '自社のみで前月の介護保険がない場合
                        If .Is自社 And .Is医療_被保険者証または公費あり Then
                            '医療のみ複写
                            Debug.Print("一括複写　自社支援で医療のみ複写：" & ToString)
                        Else
                            Return True  '追加しない
                        End If
                    End If
                    ' Other-office recipients, and recipients with no target-month card but with
                    ' medical cover, are dropped here. A recipient with no target card and no
                    ' medical cover stays only when some previous-month card exists, and gets the
                    ' 'no card in copy month' message.
                    If .Is他社 OrElse Not .Is自社 Then
                        If Not .Is他社 AndAlso _
                            Not .Is自社 AndAlso _
                            Not .Is医療_被保険者証または公費あり Then
                            If argIs前月の介護保険証あり OrElse argIs前月の医療保険証あり Then
                                argMsg = "複写月の被保険者証が存在しないため複写できません。"
                            Else
                                '追加しない
                                Return True
                            End If
                        Else
                            '追加しない
                            Return True
                        End If
                    End If
                Else
                    ' Mode where own-office recipients are excluded and other-office ones are
                    ' included.
                    If .Is自社 Then
                        Return True
                    End If
                    If .Is他社 Then
                        '追加する
                    Else
                        If .Is医療_被保険者証または公費あり Then
                            '追加する
                        Else
                            If Not .Is他社 AndAlso _
                                Not .Is自社 AndAlso _
                                Not .Is医療_被保険者証または公費あり Then
                                ' A recipient with no target-month card and no medical cover is
                                ' kept only when a previous-month card exists. With a previous
                                ' care card, it is dropped when that card was not another
                                ' office's, because in this branch is自社のみ is False.
                                If argIs前月の介護保険証あり OrElse argIs前月の医療保険証あり Then
                                    If argIs前月の介護保険証あり Then
                                        If is自社のみ Then
                                            If arg前月の被保険者証.IsTajigyosyo Then
                                                Return True
                                            End If
                                        Else
                                            If Not arg前月の被保険者証.IsTajigyosyo Then
                                                Return True
                                            End If
                                        End If
                                    End If
                                    argMsg = "複写月の被保険者証が存在しないため複写できません。"
                                Else
                                    '追加しない
                                    Return True
                                End If
                            Else
                                '追加しない
                                Return True
                            End If
                        End If
                    End If

                End If
            End With
            Return False
        End Function

        ''' <summary>
        ''' Recomputes the two blocking flags from the card flags and コメント. The default mode blocks
        ''' on a missing card, a level mismatch or any comment, and otherwise clears only Is月展開_不可.
        ''' The medical mode unblocks whenever medical cover exists and otherwise lets the comment
        ''' decide both flags. The shown callers pass False.
        ''' </summary>
        Public Sub s_reset月展開_不可(Optional ByVal is医療情報があればOKとする As Boolean = False)

            If is医療情報があればOKとする Then
                If Is医療_被保険者証または公費あり Then
                    '選択できるようにする
                    Is月展開_不可 = False
                Else
                    '選択できないようにする
                    If Not "" = コメント Then
                        Is月展開_不可 = True
                        Is介護スケジュール_展開不可 = True
                    Else
                        '問題なし
                        Is月展開_不可 = False
                        Is介護スケジュール_展開不可 = False
                    End If
                End If
            Else

                If Is被保険者証なし OrElse
                 Is要支援と要介護 OrElse
                  Not "" = コメント Then
                    Is月展開_不可 = True
                    Is介護スケジュール_展開不可 = True
                Else
                    '問題なし
                    Is月展開_不可 = False
                End If
            End If
        End Sub

        ''' <summary>
        ''' OKの場合空
        ''' </summary>
        ''' <param name="i対象年月YYYYMM_Int"></param>
        ''' <param name="o月末の被保険者証"></param>
        ''' <remarks>
        ''' s_reset月展開_不可でまとめる
        ''' </remarks>
        Public Function f_set区分変更情報(ByVal i対象年月YYYYMM_Int As Integer _
                            , ByRef o月末の被保険者証 As cCashHokensyo _
                            , is前月分のチェックあり As Boolean _
                            ) As String

            Dim i前月情報 As cCashHokensyo = Nothing

            Me.当月_月初日付 = 0
            Dim d対象年月日_Today As Integer

            ' Number of days in the target month; 202402 gives 29. The same value is used as the
            ' month-end date and as the loop bound.
            d対象年月日_Today = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int))
            Me.当月_月末日付 = d対象年月日_Today

            'サービス開始日があり、月途中開始の場合その日付を
            If Not mAdo.isNullDate(cr.serviceKaisiBi) AndAlso fc.d日付関係.西暦YM_Int(cr.serviceKaisiBi) = i対象年月YYYYMM_Int Then
                ' A service start inside the target month wins as the first day. Otherwise the
                ' first day with a card is used, as found in the loop below.
                Me.当月_月初日付 = fc.d日付関係.日付D_Int(cr.serviceKaisiBi)
            End If

            ' The month-end card is read on the last day, or on the service end date when the
            ' service ends inside the month.
            Dim t As Date = fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, d対象年月日_Today)

            'サービス中止ありの場合
            If Not mAdo.isNullDate(cr.ServiceSyuryoBi) AndAlso fc.d日付関係.西暦YM_Int(cr.ServiceSyuryoBi) = i対象年月YYYYMM_Int Then
                t = cr.ServiceSyuryoBi
            End If

            Dim h月末 As cCashHokensyo = cr.GetHokensyoInf(t, True, "")
            o月末の被保険者証 = h月末
            Dim ErrMsg As String = ""

            Me.同一要介護内の区分変更日 = 0

            ' For each day, an empty card number stores "", otherwise the care level. i前月情報 keeps
            ' the first card found in the month, so index i-1 is read only from the second carded
            ' day onward and index 0 is never touched.
            For i = 1 To d対象年月日_Today
                Dim H As cCashHokensyo = cr.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, i), True, "")
                If "" = H.HihoNo Then
                    Me.要介護度_日別(i) = ""
                Else
                    Me.要介護度_日別(i) = H.Yokaigodo

                    If Not i前月情報 Is Nothing Then
                        '前日と異なっていたら不可
                        If Not Mid(Me.要介護度_日別(i - 1), 1, 3) = Mid(Me.要介護度_日別(i), 1, 3) Then
                            ErrMsg = "月途中での区分変更あり(" & i前月情報.Yokaigodo & "→" & H.Yokaigodo & ")"

                        ElseIf Not Me.要介護度_日別(i - 1) = Me.要介護度_日別(i) Then
                            '同一介護度内での区分変更
                            Me.同一要介護内の区分変更日 = i
                        End If
                    Else
                        '最初に発見時の処理
                        If 0 = Me.当月_月初日付 Then
                            Me.当月_月初日付 = i
                        End If
                        i前月情報 = H
                    End If
                End If
            Next

            If Not ErrMsg = "" Then
                Return ErrMsg
            End If


            ' Runs only for the certified 複合型 or 小規模多機能 editions. It compares each day's
            ' designated office number with the number of the own office for service type 43.
            If fc_.Is複合型サービス版_認証済み OrElse fc.Is小規模多機能版_認証済み Then

                '同一月内の事業所変更をチェックする

                Dim ErrMsg_同一月内の事業所変更 = ""

                Dim strFK_事業所他 As String = ""
                strFK_事業所他 = ""

                Dim Jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(43))
                strFK_事業所他 = Jigyosyo.事業所番号

                Dim s43ArrayOf事業所番号(31) As String

                For i = 1 To d対象年月日_Today

                    Dim H As cCashHokensyo = cr.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, i), True, "")
                    If "" = H.HihoNo Then
                        s43ArrayOf事業所番号(i) = ""
                    Else
                        s43ArrayOf事業所番号(i) = H.SiteiJigyosyoNo43_Jno

                        If Not i前月情報 Is Nothing Then
                            '前日と自社・他社が変わっていたら警告

                            If 1 < i Then
                                ' A warning is raised only when one of two neighbouring days
                                ' carries the own office number and the two days differ, such as
                                ' own office on day 10 and another office on day 11. A change
                                ' between two other offices passes.
                                If strFK_事業所他 = s43ArrayOf事業所番号(i - 1) OrElse _
                                   strFK_事業所他 = s43ArrayOf事業所番号(i) Then
                                    If Not s43ArrayOf事業所番号(i - 1) = s43ArrayOf事業所番号(i) Then
                                        ErrMsg_同一月内の事業所変更 = "月途中での居宅支援事業所の自社・他社変更あり"
                                    End If
                                End If
                            End If

                        Else
                            i前月情報 = H
                        End If
                    End If
                Next

                If Not ErrMsg_同一月内の事業所変更 = "" Then
                    Return ErrMsg_同一月内の事業所変更
                End If

            End If

            ' No card on any day and no medical cover. Is被保険者証なし is only ever set to True here; a
            ' later call for another month leaves it True.
            If (i前月情報 Is Nothing) AndAlso
               Not Is医療_被保険者証または公費あり Then
                Me.Is被保険者証なし = True
                Return "被保険者証なし"
            End If

            ' When earlier checks passed, ErrMsg is still "" here, so skipping the previous-month
            ' comparison returns "".
            If Not is前月分のチェックあり Then
                Return ErrMsg
            End If

            ' Previous month's last day, such as 2024/03/31 for a 202404 target. Its card is
            ' compared with the first card found in the target month on the first three
            ' characters, and only when both levels are non-empty.
            Dim d前月末日 As Date = fc.d日付関係.翌日または前日(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int), -1)
            Dim i前月の末日被保険者証 As cCashHokensyo = cr.GetHokensyoInf(d前月末日, False, "")
            If Not i前月情報.Yokaigodo = "" AndAlso _
                Not i前月の末日被保険者証.Yokaigodo = "" AndAlso _
                Not Mid(i前月情報.Yokaigodo, 1, 3) = Mid(i前月の末日被保険者証.Yokaigodo, 1, 3) Then
                '前月<要支援1>と当月<要介護3>の区分の相違
                Return "前月<" & i前月の末日被保険者証.Yokaigodo & ">と当月<" & i前月情報.Yokaigodo & ">の区分の相違"
            End If

            Return ""

        End Function

        ''' <summary>
        ''' Validates one comprehensive-program weekly row against the target month and returns an
        ''' error text or "". Checks run in order: level or insurer change inside the month,
        ''' difference from the previous month, service code validity, and public expense starting
        ''' or ending mid-month. Non-comprehensive service types return "" at once.
        ''' </summary>
        Public Function getエラー情報_総合事業独自用(i対象年月YYYYMM_Int As Integer _
                            , iサービス種類 As String _
                            , i週間DB As c週間DB_データ _
                            ) As String
            ' The type is cut to its first two characters, because only the two-character prefix
            ' is classified.
            iサービス種類 = Mid(iサービス種類, 1, 2)
            If Not c請求_基本.Is総合事業サービス種類(iサービス種類) Then
                Return ""
            End If

            Dim is総合計算対象なのか As Boolean

            ' Insurer comparisons apply only to A2 and A6 and to the independent fixed-amount or
            ' fixed-rate types. For other comprehensive types only the care level is checked.
            If c請求_基本.is総合事業_独自A2A6サービス(iサービス種類) _
                OrElse c請求_基本.is総合事業_独自定額サービス(iサービス種類) Then
                is総合計算対象なのか = True
            ElseIf c請求_基本.is総合事業_独自定率サービス(iサービス種類) Then
                is総合計算対象なのか = True
            End If

            Dim i当月情報 As cCashHokensyo = Nothing
            Dim s当月の保険者番号 As String = ""
            Dim d日数 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int))

            Dim ErrMsg As String = ""
            Dim s要介護度_日別(31) As String
            Dim s保険者番号_日別(31) As String

            ' Unlike f_set区分変更情報, the full level string is compared here, so 要支援１ to 要支援２ inside
            ' the month is an error. Each day's insurer is replaced by the facility insurer when a
            ' 住所地特例 record covers that day.
            For i = 1 To d日数
                Dim d対象日 As Date = fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, i)
                Dim H As cCashHokensyo = cr.GetHokensyoInf(d対象日, True, "")
                If "" = H.HihoNo Then
                    s要介護度_日別(i) = ""
                    s保険者番号_日別(i) = ""
                Else
                    s要介護度_日別(i) = H.Yokaigodo
                    s保険者番号_日別(i) = H.HokensyaNo
                    Dim 住所地特例 As cデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.get住所地特例情報_対象日指定(d対象日, cr.PK_Key)
                    If Not 住所地特例 Is Nothing Then s保険者番号_日別(i) = 住所地特例.施設所在保険者番号

                    If Not i当月情報 Is Nothing Then
                        If Not s要介護度_日別(i - 1) = s要介護度_日別(i) Then
                            ErrMsg = "総合事業　月途中での区分変更あり(" & i当月情報.Yokaigodo & "→" & H.Yokaigodo & ")"
                        ElseIf is総合計算対象なのか AndAlso Not s保険者番号_日別(i - 1) = s保険者番号_日別(i) Then
                            ErrMsg = "総合事業　月途中での保険者変更あり(" & s保険者番号_日別(i - 1) & "→" & s保険者番号_日別(i) & ")"
                        End If
                    Else
                        s当月の保険者番号 = s保険者番号_日別(i)
                        i当月情報 = H
                    End If
                End If
            Next

            If Not "" = ErrMsg Then
                Return ErrMsg
            End If

            ' The previous month's last-day card, with the same 住所地特例 replacement, is compared
            ' with the first card of the target month. Each comparison runs only when both sides
            ' are non-empty.
            Dim d前月末日 As Date = fc.d日付関係.翌日または前日(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int), -1)
            Dim i前月の被保険者証 As cCashHokensyo = cr.GetHokensyoInf(d前月末日, False, "")
            Dim s前月の保険者番号 As String = i前月の被保険者証.HokensyaNo
            Dim 前月の住所地特例 As cデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.get住所地特例情報_対象日指定(d前月末日, cr.PK_Key)
            If Not 前月の住所地特例 Is Nothing Then s前月の保険者番号 = 前月の住所地特例.施設所在保険者番号

            If Not i当月情報 Is Nothing AndAlso Not i前月の被保険者証 Is Nothing Then
                If Not "" = i当月情報.Yokaigodo AndAlso _
                    Not "" = i前月の被保険者証.Yokaigodo AndAlso _
                    Not i当月情報.Yokaigodo = i前月の被保険者証.Yokaigodo Then
                    Return "総合事業　前月<" & i前月の被保険者証.Yokaigodo & ">と当月<" & i当月情報.Yokaigodo & ">の介護度の相違"
                End If
                If is総合計算対象なのか AndAlso _
                    Not "" = s当月の保険者番号 AndAlso _
                    Not "" = s前月の保険者番号 AndAlso _
                    Not s当月の保険者番号 = s前月の保険者番号 Then
                    Return "総合事業　前月<" & s前月の保険者番号 & ">と当月<" & s当月の保険者番号 & ">の保険者の相違"
                End If
            End If

            With i週間DB
                Dim isサービスコードなし As Boolean = False
                Dim d月初 As Date = fc.d日付関係.西暦YM_Int2Date日指定(i対象年月YYYYMM_Int, 1)
                Dim エラー詳細 As List(Of String)

                ' A2 and A6 rows ask their own schedule classes for code errors; any returned
                ' entry counts as a missing service code. The lists passed in as エラー詳細 are set to
                ' Nothing before each call.
                If "A2" = Mid(.対象_サービス種類, 1, 2) Then
                    Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                    エラー詳細 = Nothing
                    Dim エラーA2 As List(Of String) = c月間スケジュールA2_訪問型サービス独自.getサービスコードエラー(d月初, _
                                        .対象_サービスコード, _
                                        .対象_総合事業_保険者番号, _
                                        jigyosyo.GetKobetuTokutiKasan("A2"), _
                                        .Is中山間地域事業所, _
                                        .Is中山間地域利用者, _
                                        .対象_A2_訪問型サービス_介護費区分, _
                                        .対象_XX_介護職員処遇改善加算, _
                                        .対象_11_初回加算, _
                                        .対象_訪問_初回加算_パターン, _
                                        .対象_11_生活機能向上連携加算, _
                                        .対象_訪問_生活機能向上加算_パターン, _
                                        エラー詳細)
                    If エラーA2.Count > 0 Then isサービスコードなし = True

                ElseIf "A6" = Mid(.対象_サービス種類, 1, 2) Then
                    エラー詳細 = Nothing
                    Dim エラーA6 As List(Of String) = c月間スケジュールA6_通所型サービス独自.getサービスコードエラー(d月初, _
                                        .対象_サービスコード, _
                                        .対象_総合事業_保険者番号, _
                                        .対象_XX_減算指定, _
                                        .対象_6X_運動器機能, _
                                        .対象_通所_運動器機能向上_パターン, _
                                        .対象_6X_栄養改善, _
                                        .対象_通所_栄養改善_パターン, _
                                        .対象_6X_口腔機能向上, _
                                        .対象_通所_口腔機能向上_パターン, _
                                        .対象_6X_事業所評価, _
                                        .対象_通所_事業所評価_パターン, _
                                        .Is中山間地域利用者, _
                                        .対象_XX_サービス提供体制強化加算, _
                                        .対象_通所_口腔機能向上_パターン, _
                                        .Is若年性認知症受入加算, _
                                        .対象_通所_若年性認知症利用者受入加算_パターン, _
                                        .対象_A6_生活機能向上グループ活動加算, _
                                        .対象_通所_生活向上グループ活動加算_パターン, _
                                        .対象_6X_選択的サービス複数実施加算, _
                                        .対象_通所_選択的サービス複数実施_パターン, _
                                        .Is同一建物居住減算, _
                                        .対象_通所_同一建物減算_パターン, _
                                        .対象_XX_介護職員処遇改善加算, _
                                        .対象_XX_生活機能向上連携加算, _
                                        .対象_通所_生活機能向上加算_パターン, _
                                        .対象_XX_栄養スクリーニング加算, _
                                        .対象_通所_栄養スクリーニング加算_パターン, _
                                        .get通所型サービス_区分(), _
                                        .Is通所型サービス_回数(), _
                                        エラー詳細)
                    If エラーA6.Count > 0 Then isサービスコードなし = True

                ElseIf c請求_基本.is総合事業_独自定率サービス(Mid(.対象_サービス種類, 1, 2)) _
                    OrElse c請求_基本.is総合事業_独自定額サービス(Mid(.対象_サービス種類, 1, 2)) Then

                    ' For independent fixed-rate and fixed-amount rows, the code must exist for
                    ' the insurer on the first day and have the same start month as the row. The
                    ' level on the first day must have an 実施区分 of 2, or the service cannot be used
                    ' at that level.
                    Dim h月初 As cCashHokensyo = cr.GetHokensyoInf(d月初, True, "")
                    Dim コード情報 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(.対象_総合事業_保険者番号, d月初, Mid(.対象_サービス種類, 1, 2), .対象_サービスコード)
                    If コード情報 Is Nothing OrElse Not .対象_総合事業_適用開始年月 = コード情報.get適用開始年月_date() Then
                        isサービスコードなし = True
                    Else
                        If Not h月初 Is Nothing Then
                            If (h月初.Yokaigodo = "要支援１" AndAlso fc.ToInt(コード情報.要支援１受給者実施区分, False) <> 2) _
                                OrElse (h月初.Yokaigodo = "要支援２" AndAlso fc.ToInt(コード情報.要支援２受給者実施区分, False) <> 2) _
                                OrElse (h月初.Yokaigodo = "事業対象者" AndAlso fc.ToInt(コード情報.事業対象者実施区分, False) <> 2) Then
                                Return "総合事業　" & h月初.Yokaigodo & "が実施できないサービス"
                            End If
                        End If

                        ' Option codes are separated by '/'. Each entry is a four-character code
                        ' followed by a YYYYMM start month, so 'XXXX201904' yields code 'XXXX' and
                        ' 2019/04/01. Empty entries are skipped, and an entry whose month does not
                        ' parse is ignored.
                        For Each sオプション As String In Split(.対象_総合事業_オプションサービスコード, "/")
                            If "" = sオプション Then Continue For

                            Dim sオプションコード As String = Mid(sオプション, 1, 4)
                            Dim sオプション年月 As String = Mid(sオプション, 5, 6)
                            Dim dオプション適用開始年月 As Date = Nothing
                            If DateJp.TryParse(Mid(sオプション年月, 1, 4) & "/" & Mid(sオプション年月, 5, 2) & "/01", dオプション適用開始年月) Then
                                Dim オプション情報 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(.対象_総合事業_保険者番号, d月初, Mid(.対象_サービス種類, 1, 2), sオプションコード)
                                If オプション情報 Is Nothing OrElse Not dオプション適用開始年月 = オプション情報.get適用開始年月_date() Then
                                    isサービスコードなし = True
                                Else
                                    If Not h月初 Is Nothing Then
                                        If (h月初.Yokaigodo = "要支援１" AndAlso fc.ToInt(オプション情報.要支援１受給者実施区分, False) <> 2) _
                                            OrElse (h月初.Yokaigodo = "要支援２" AndAlso fc.ToInt(オプション情報.要支援２受給者実施区分, False) <> 2) _
                                            OrElse (h月初.Yokaigodo = "事業対象者" AndAlso fc.ToInt(オプション情報.事業対象者実施区分, False) <> 2) Then
                                            Return "総合事業　" & h月初.Yokaigodo & "が実施できないサービス"
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If

                If isサービスコードなし Then
                    Return "総合事業 サービスコードなし"
                End If

                ' Builds a billing context for the target month with its public-expense data, to
                ' check whether public expense starts or ends inside the month for a
                ' monthly-charged service.
                If c請求_基本.Is総合事業サービス種類(Mid(.対象_サービス種類, 1, 2)) Then
                    Dim 請求_利用者情報 As New c請求_利用者情報
                    請求_利用者情報.請求年月_月初 = fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int)
                    請求_利用者情報.請求年月_月末 = fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int)
                    請求_利用者情報.FK_利用者 = cr.PK_Key
                    請求_利用者情報.Make公費情報(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int), fc.AdoObj_Upd)

                    If c請求_基本.is総合事業_独自定率サービス(Mid(.対象_サービス種類, 1, 2)) _
                        OrElse c請求_基本.is総合事業_独自定率サービス(Mid(.対象_サービス種類, 1, 2)) Then
                        Dim コード情報_月初 As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(.対象_総合事業_保険者番号, 請求_利用者情報.請求年月_月初, Mid(.対象_サービス種類, 1, 2), .対象_サービスコード)
                        If Not コード情報_月初 Is Nothing Then
                            ' The last argument is True when the code's 算定単位 is 3. A missing code
                            ' for the first day skips this check.
                            If Not c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報, False, Mid(.対象_サービス種類, 1, 2), "", fc.ToInt(コード情報_月初.算定単位, False) = 3) Then
                                Return "総合事業 公費の月途中開始または終了"
                            End If
                        End If
                    Else
                        ' For the other types, the last argument is Not is回数. A5 and A6 take the
                        ' per-visit flag from the row. A1 and A2 count as per-visit when the
                        ' second character of the cost category is Ⅳ, Ⅴ or Ⅵ, or characters 2–4
                        ' are 短時間.
                        Dim is回数 As Boolean = False
                        If "A5" = Mid(.対象_サービス種類, 1, 2) OrElse "A6" = Mid(.対象_サービス種類, 1, 2) Then
                            is回数 = .Is通所型サービス_回数()
                        ElseIf "A1" = Mid(.対象_サービス種類, 1, 2) Then
                            If Mid(.対象_A1_訪問型サービス_介護費区分, 2, 1) = "Ⅳ" _
                                OrElse Mid(.対象_A1_訪問型サービス_介護費区分, 2, 1) = "Ⅴ" _
                                OrElse Mid(.対象_A1_訪問型サービス_介護費区分, 2, 1) = "Ⅵ" _
                                OrElse Mid(.対象_A1_訪問型サービス_介護費区分, 2, 3) = "短時間" Then
                                is回数 = True
                            End If
                        ElseIf "A2" = Mid(.対象_サービス種類, 1, 2) Then
                            If Mid(.対象_A2_訪問型サービス_介護費区分, 2, 1) = "Ⅳ" _
                                OrElse Mid(.対象_A2_訪問型サービス_介護費区分, 2, 1) = "Ⅴ" _
                                OrElse Mid(.対象_A2_訪問型サービス_介護費区分, 2, 1) = "Ⅵ" _
                                OrElse Mid(.対象_A2_訪問型サービス_介護費区分, 2, 3) = "短時間" Then
                                is回数 = True
                            End If
                        End If
                        If Not c吹き出し_画面_共通.f_Check公費月途中と月額サービス(請求_利用者情報, False, Mid(.対象_サービス種類, 1, 2), "", Not is回数) Then
                            Return "総合事業 公費の月途中開始または終了"
                        End If
                    End If
                End If
            End With

            Return ""
        End Function
    End Class

    ''' <summary>
    ''' Orders records by the adjusted kana reading of the name, with Nothing first, for the
    ''' fifty-sound display order.
    ''' </summary>
    Private Class cソート_月展開用_利用者
        Implements IComparer(Of c月展開用_利用者)

        Public Function Compare(x As c月展開用_利用者, y As c月展開用_利用者) As Integer Implements IComparer(Of c月展開用_利用者).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            Else
                Dim sx As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.cr.simeiKana)
                Dim sy As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.cr.simeiKana)
                If StrComp(sx, sy) < 0 Then
                    Return -1
                ElseIf StrComp(sx, sy) > 0 Then
                    Return 1
                Else
                    Return 0
                End If
            End If
        End Function
    End Class

    ''' <summary>
    ''' All candidates that passed s_create利用者リスト, keyed by recipient PK. OK_Button_Click,
    ''' f_saveData and the checkbox handler look recipients up here rather than in the display list.
    ''' </summary>
    Private m全利用者_月展開データ_リスト As New Dictionary(Of String, c月展開用_利用者)

    ''' <summary>
    ''' 表示する一覧リスト
    ''' </summary>
    ''' <remarks>m初期表示チェック済み利用者リスト+「全員のチェックOFF」から「全員のチェックON」にした場合それも含む</remarks>
    Private m画面表示用_利用者リスト As New Dictionary(Of String, c月展開用_利用者)


    ''' <summary>
    ''' Copy of the 'also actuals' checkbox taken when OK is pressed. f_updateProc and f_saveData
    ''' use it to decide whether actual rows are written.
    ''' </summary>
    Private mIs実績にも反映 As Boolean

    ''' <summary>
    ''' Created in Load with the target month. It reads the previous month's medical schedules
    ''' during list building and writes them per recipient in f_updateProc.
    ''' </summary>
    Private a医療_前月からの一括スケジュール複写Manager As c医療_前月からの一括スケジュール複写Manager

    ''' <summary>
    ''' Collects welfare-equipment price notes during f_updateProc and shows them after a successful
    ''' save.
    ''' </summary>
    Private a福祉用具_前月からの一括スケジュール複写Manager As New c福祉用具_前月からのスケジュール複写Manager

    Private a保険外_前月からのスケジュール複写Manager As New c保険外_前月からのスケジュール複写Manager
    ''' <summary>
    ''' Order matters: the candidate list must exist before s_addInf月展開データ_リスト fills it. The display
    ''' list is then copied from the initial list before any rows are drawn.
    ''' </summary>
    Private Sub d実績の一括月展開_居宅版専用_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        a医療_前月からの一括スケジュール複写Manager = New c医療_前月からの一括スケジュール複写Manager
        a医療_前月からの一括スケジュール複写Manager.対象年月YYYYMM_Int = 対象年月YYYYMM_Int
        With Me
            .My一覧SelectList1._CheckBox_X = 1
            .My一覧SelectList1._CreateCheckBox()
            .lbl件数.Text = ""
            .lbl対象年月.Text = fc.d日付関係.和暦YM(fc.d日付関係.月初(Me.対象年月YYYYMM_Int), False) & "の予定を前月データから複写します。"
            ' The checkbox starts from the saved preference that OK_Button_Click writes back.
            .chk実績にも反映する.Checked = FCLib.PropIni.Is予定一覧_前月からの一括月展開

        End With

        Dim is自社のみ As Boolean
        ' Own-office filtering applies only in 居宅支援 mode.
        is自社のみ = (fc.Is居宅支援モード)

        s_create利用者リスト(is自社のみ, 対象年月YYYYMM_Int, m全利用者_月展開データ_リスト)

        ' The ByRef argument is replaced with a new dictionary, so the field then refers to that
        ' sorted, filtered result.
        s_addInf月展開データ_リスト(Me.対象年月YYYYMM_Int, m全利用者_月展開データ_リスト, m初期表示チェック済み利用者リスト)

        For Each item In m初期表示チェック済み利用者リスト
            Me.m画面表示用_利用者リスト.Add(item.Key, item.Value)
        Next

        Me.s_make一覧表示リスト()

    End Sub

    ''' <summary>
    ''' Checks that something is selected, and strips type-15 weekly rows and their related type-99
    ''' rows from each selected record. It counts new and rebuilt plans, asks for confirmation, and
    ''' lists the excluded rows in a text file. It then warns about the first recipient with a
    ''' medical-instruction block and saves.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If 0 = 選択済み_FK_利用者_リスト.Count Then
            MsgBox("利用者が選択されていません。")
            Exit Sub
        End If

        mIs実績にも反映 = chk実績にも反映する.Checked
        FCLib.PropIni.Is予定一覧_前月からの一括月展開 = chk実績にも反映する.Checked

        Dim cnt新規作成 As Integer = 0
        Dim cnt再作成 As Integer = 0
        Dim cnt複写対象外 As Integer = 0
        Dim cnt保険外単独 As Integer = 0

        Dim 除外週間リスト As New List(Of c週間DB_データ)
        Dim 除外保険外リスト As New List(Of c週間DB_データ)
        Dim 除外事業所リスト As New List(Of String)
        Dim 複写対象外メッセージ As New List(Of String)
        Dim 保険外メッセージ As New List(Of String)
        Dim util As New c通所介護_複写処理Utility

        Dim keys As String()
        Dim 日付 As String
        Dim 事業所名 As String

        ' Recipients missing from the full candidate list are skipped silently.
        For Each FK_利用者 As String In 選択済み_FK_利用者_リスト
            Dim 月展開 As c月展開用_利用者 = Nothing
            If Not m全利用者_月展開データ_リスト.TryGetValue(FK_利用者, 月展開) Then
                Continue For
            End If

            '15.小規模通所介護・療養通所介護は複写しない
            If util.IsNot_Term_15(対象年月YYYYMM_Int) Then
                ' When the month is outside the type-15 term, each type-15 weekly row's code is
                ' recomputed against a fresh target-month main. An empty code, or a code that is
                ' 小規模 or 療養 通所介護, excludes the row and adds a message made of the fourth
                ' '_'-separated part of its key and the office name.
                For t As Integer = 0 To 月展開.前月以前_週間スケジュール_リスト.Count - 1
                    If 15 = 月展開.前月以前_週間スケジュール_リスト(t).Intサービス種類 Then
                        util.次月のサービスコード取得のためのプランメイン = New c請求_月単位情報(FK_利用者, 対象年月YYYYMM_Int)
                        Dim 利用者_cr As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
                        Dim w週間 As New c週間DB_データ
                        ' The recomputation runs on a clone, so the stored row keeps its
                        ' previous-month code.
                        w週間.Clone(月展開.前月以前_週間スケジュール_リスト(t))
                        w週間.Setサービスコード再計算(util.次月のサービスコード取得のためのプランメイン, 利用者_cr, True, True)
                        Dim サービスコード As String = w週間.対象_サービスコード
                        If サービスコード = "" Then
                            除外週間リスト.Add(月展開.前月以前_週間スケジュール_リスト(t))
                            除外事業所リスト.Add(月展開.前月以前_週間スケジュール_リスト(t).FK_サービス事業所)
                            cnt複写対象外 += 1
                            keys = 月展開.前月以前_週間スケジュール_リスト(t).PK_プラン_居宅週間.Split("_"c)
                            日付 = keys(3)
                            事業所名 = 月展開.前月以前_週間スケジュール_リスト(t).サービス事業所名
                            複写対象外メッセージ.Add(日付 & vbTab & "　　　　　　　　　　　　　" & vbTab & 事業所名)
                        Else
                            サービスコード = "15" & サービスコード
                            If util.Is_15小規模通所介護(サービスコード) OrElse util.Is_療養通所介護(サービスコード) Then
                                除外週間リスト.Add(月展開.前月以前_週間スケジュール_リスト(t))
                                除外事業所リスト.Add(月展開.前月以前_週間スケジュール_リスト(t).FK_サービス事業所)
                                cnt複写対象外 += 1
                                keys = 月展開.前月以前_週間スケジュール_リスト(t).PK_プラン_居宅週間.Split("_"c)
                                日付 = keys(3)
                                事業所名 = 月展開.前月以前_週間スケジュール_リスト(t).サービス事業所名
                                複写対象外メッセージ.Add(日付 & vbTab & "　　　　　　　　　　　　　" & vbTab & 事業所名)
                            End If
                        End If
                    End If
                Next
                ' Removal happens after the indexed loop, because removing inside it would shift
                ' the indexes.
                For y As Integer = 0 To 除外週間リスト.Count - 1
                    月展開.前月以前_週間スケジュール_リスト.Remove(除外週間リスト(y))
                Next
                除外週間リスト.Clear()
            End If

            '関連する保険外サービスも複写しない
            If util.IsNot_Term_15(対象年月YYYYMM_Int) Then
                ' Type-99 rows whose non-insured code belongs to an office excluded above are
                ' removed as well, with a message line of the same form.
                For t As Integer = 0 To 月展開.前月以前_週間スケジュール_リスト.Count - 1
                    If 99 = 月展開.前月以前_週間スケジュール_リスト(t).Intサービス種類 Then
                        For j As Integer = 0 To 除外事業所リスト.Count - 1
                            If util.Is_保険外_15小規模通所介護(除外事業所リスト(j), 月展開.前月以前_週間スケジュール_リスト(t).対象_99_保険外コード) Then
                                除外保険外リスト.Add(月展開.前月以前_週間スケジュール_リスト(t))
                                keys = 月展開.前月以前_週間スケジュール_リスト(t).PK_プラン_居宅週間.Split("_"c)
                                日付 = keys(3)
                                事業所名 = 月展開.前月以前_週間スケジュール_リスト(t).サービス事業所名
                                保険外メッセージ.Add(日付 & vbTab & "保険外サービスのご利用あり" & vbTab & 事業所名)
                            End If
                        Next
                    End If
                Next
                除外事業所リスト.Clear()
                For y As Integer = 0 To 除外保険外リスト.Count - 1
                    月展開.前月以前_週間スケジュール_リスト.Remove(除外保険外リスト(y))
                Next
                ' Excluded non-insured rows are counted once per 更新キー.
                cnt保険外単独 = 除外保険外リスト.GroupBy(Function(d As c週間DB_データ) d.更新キー).Count
                除外保険外リスト.Clear()
            End If

            ' With no weekly rows left and neither night-visit nor welfare data, the record is
            ' blocked so nothing is written for its care part. The welfare test is on Nothing, not
            ' on Count.
            If 月展開.前月以前_週間スケジュール_リスト.Count = 0 Then
                If 月展開.前月以前_夜間訪問介護_基本_スケジュール Is Nothing AndAlso 月展開.前月以前_福祉用具スケジュール_リスト Is Nothing Then
                    月展開.Is月展開_不可 = True
                    月展開.Is介護スケジュール_展開不可 = True
                End If
            End If

            If 月展開.Is当月分が既に存在する Then
                cnt再作成 += 1
            Else
                cnt新規作成 += 1
            End If
        Next

        Dim msg As String
        ' The confirmation names the count of selected recipients and adds ・実績 when actuals are
        ' also written.
        msg = String.Format("{0}名分、{1}の予定{2}を前月データから複写します。", 選択済み_FK_利用者_リスト.Count, fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月YYYYMM_Int), False), CStr(IIf(mIs実績にも反映, "・実績", "")))
        msg &= vbCr
        msg = msg & vbCr & String.Format("新規作成：{0}名", cnt新規作成)
        msg = msg & vbCr & String.Format("再作成　：{0}名", cnt再作成)
        If cnt複写対象外 > 0 Then
            msg = msg & vbCr & String.Format("複写対象外　15.小規模通所介護 ：{0}件", cnt複写対象外)
            msg = msg & vbCr & String.Format("複写対象外　保険外単独サービス：{0}件", cnt保険外単独)
            msg &= vbCr & vbCr & "15.小規模通所介護サービス、療養型通所介護サービスおよび"
            msg &= vbCr & "関連の保険外サービスは複写されません。"
            msg &= vbCr & "翌月の通所介護スケジュールは新たに作成してください。"
        End If
        msg &= vbCr & vbCr & "よろしいですか？"
        If MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then
            Exit Sub
        End If

        '複写対象外のリストを出力して表示する
        If cnt複写対象外 > 0 Then
            Dim cnt保険外 As Integer = 0
            ' The list file is written next to the executable and overwritten each time, then
            ' opened in Notepad.
            Using sw As New System.IO.StreamWriter(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("複写対象外リスト.txt"), False)
                For Each 行 As String In 複写対象外メッセージ
                    sw.WriteLine(行)
                    ' Each excluded line is followed by the non-insured lines with the same first
                    ' field. cnt保険外 counts inner iterations over all lines and resets, leaving the
                    ' inner loop, when it reaches cnt保険外単独.
                    Dim 行の日付 As String = 行.Split(ControlChars.Tab)(0)
                    For Each 保険外行 As String In 保険外メッセージ
                        Dim 保険外行の日付 As String = 保険外行.Split(ControlChars.Tab)(0)
                        If 行の日付 = 保険外行の日付 Then
                            sw.WriteLine(保険外行)
                        End If
                        cnt保険外 += 1
                        If cnt保険外 = cnt保険外単独 Then
                            cnt保険外 = 0
                            Exit For
                        End If
                    Next
                Next
                sw.Flush()
            End Using
            fc.aシステム関係.プログラムの起動("notepad.exe """ & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("複写対象外リスト.txt") & """", False, AppWinStyle.NormalFocus)
        End If

        ' Only the first recipient with a medical-instruction block gets a prompt, because both
        ' branches leave the loop. Answering No cancels the whole save.
        If FCLib.PropIni.Is予定一覧_前月からの一括月展開 Then
            For Each kv In m更新対象_利用者データ_リスト
                Dim 更新対象 As c月展開用_利用者 = kv.Value
                If 更新対象.Is医療_指示書期間なしのため実績作成不可 Then
                    If MsgBox("(医療)指示書期間が当月に含まれないので、予定のみ作成します。" & vbCr & vbCr & "利用者名- " & 更新対象.cr.simei & " さん" & vbCr & "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Exit For
                End If
                If 更新対象.Is医療_指示書期間外医療あり実績作成不可 Then
                    If MsgBox("(医療)指示書期間外に医療のスケジュールが存在するため、予定のみ作成します。" & vbCr & vbCr & "利用者名- " & 更新対象.cr.simei & " さん" & vbCr & "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    Exit For
                End If
            Next
        End If

        ' After a successful save, the managers show their change-of-rules notices, and the dialog
        ' closes with OK.
        If Not f_saveData() Then
            MsgBox("更新に失敗しました。")
        Else
            MsgBox(String.Format("{0} 名分、{1}の予定{2}を一括複写しました。", 選択済み_FK_利用者_リスト.Count, fc.d日付関係.和暦YM(fc.d日付関係.月初(対象年月YYYYMM_Int), False), CStr(IIf(mIs実績にも反映, "・実績", ""))))
            a医療_前月からの一括スケジュール複写Manager.showH26年改正_3月から4月複写時の注意メッセージ()
            a福祉用具_前月からの一括スケジュール複写Manager.is一括複写 = True
            a福祉用具_前月からの一括スケジュール複写Manager.show令和元年10月改正_9月から10月複写時の注意メッセージ()
            a保険外_前月からのスケジュール複写Manager.show令和元年10月改正_9月から10月複写時の注意メッセージ()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' 対象となる利用者のリストを作成する
    ''' </summary>
    ''' <param name="is自社のみ"></param>
    ''' <param name="i対象年月YYYYMM_Int"></param>
    ''' <param name="o全利用者_月展開データ_リスト"></param>
    Private Sub s_create利用者リスト(ByVal is自社のみ As Boolean _
                    , ByVal i対象年月YYYYMM_Int As Integer _
                    , ByVal o全利用者_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者) _
                    )
        o全利用者_月展開データ_リスト.Clear()

        Dim R As cCashRiyosya
        Dim iUser As c月展開用_利用者
        For Each R In mCashManager.mRiyosya
            If R Is Nothing Then Continue For
            If Not R.IsYuko Then Continue For

            Dim iUserNoHit As c月展開用_利用者 = Nothing
            If o全利用者_月展開データ_リスト.TryGetValue(R.PK_Key, iUserNoHit) Then
                '既存
                Continue For
            End If

            iUser = New c月展開用_利用者
            iUser.cr = R


            Dim Msg As String

            ' Despite its name, this holds the previous month as YYYYMM; a 202404 target gives
            ' 202403. The first f_set区分変更情報 call checks that month without the previous-month
            ' comparison.
            Dim i対象月01日_int As Integer = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(fc.d日付関係.月初(i対象年月YYYYMM_Int), -1))
            Dim i月末の被保険者証 As cCashHokensyo = Nothing
            Dim is前月に前月分の被保険者証ある As Boolean = False
            Dim is前月の医療保険証あり As Boolean = False
            Msg = iUser.f_set区分変更情報(i対象月01日_int, i月末の被保険者証, False)

            ' An empty result means the previous month had a clean card. Otherwise medical cards,
            ' and then medical public expense, on that month's first day decide is前月の医療保険証あり.
            If Msg = "" Then
                is前月に前月分の被保険者証ある = True
            Else
                Dim 医療保険証 As List(Of cデータ_利用者_医療保険_被保) = iUser.cr.GetHokensyoInf_IryoN(fc.d日付関係.西暦YM_Int2Date月初(i対象月01日_int))
                If Not 医療保険証 Is Nothing AndAlso 0 < 医療保険証.Count Then
                    is前月の医療保険証あり = True
                Else
                    Dim 公費 As List(Of cデータ_利用者_医療保険_公費) = iUser.cr.GetKohiInf_IryoN(fc.d日付関係.西暦YM_Int2Date月初(i対象月01日_int), Date.MinValue, 190001)
                    If Not 公費 Is Nothing AndAlso 0 < 公費.Count Then
                        is前月の医療保険証あり = True
                    End If
                End If
            End If

            Dim i対象月の月末の被保険者証 As cCashHokensyo = Nothing
            ' Checks the target month with the previous-month comparison and keeps its month-end
            ' card. The own or other office flags come from that card.
            Msg = iUser.f_set区分変更情報(i対象年月YYYYMM_Int, i対象月の月末の被保険者証, True)
            iUser.Is他社 = i対象月の月末の被保険者証.IsTajigyosyo
            iUser.Is自社 = Not iUser.Is他社 AndAlso Not "" = i対象月の月末の被保険者証.HihoNo
            Dim 医療保険証_当月 As List(Of cデータ_利用者_医療保険_被保) = iUser.cr.GetHokensyoInf_IryoN(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int))
            If Not 医療保険証_当月 Is Nothing AndAlso 0 < 医療保険証_当月.Count Then
                iUser.Is医療_被保険者証または公費あり = True
            Else
                Dim 公費_当月 As List(Of cデータ_利用者_医療保険_公費) = iUser.cr.GetKohiInf_IryoN(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int), Date.MinValue, 190001)
                If Not 公費_当月 Is Nothing AndAlso 0 < 公費_当月.Count Then
                    iUser.Is医療_被保険者証または公費あり = True
                End If
            End If

            ' Msg is passed ByRef, so a kept card-less recipient gets the 'no card in copy month'
            ' text here.
            If iUser.skipInsert表示リストby被保険者証(is自社のみ, is前月に前月分の被保険者証ある, is前月の医療保険証あり, i月末の被保険者証, Msg) Then
                Continue For
            End If

            ' A service end before the target month replaces the message with the end date and
            ' reason.
            If Not mAdo.isNullDate(iUser.cr.ServiceSyuryoBi) AndAlso iUser.cr.ServiceSyuryoBi < fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int) Then
                Msg = "サービスの中止(" & fc.d日付関係.和暦YMD(iUser.cr.ServiceSyuryoBi, False) & " 理由：" & iUser.cr.serviceSyuryoRiyu & ")"
            End If

            ' Any message sets this flag, not only a level mismatch. s_reset月展開_不可 later treats it
            ' as blocking.
            iUser.Is要支援と要介護 = Not (Msg = "")

            ' Every candidate starts blocked. Only records that later receive a previous-month
            ' schedule go through s_reset月展開_不可, which can unblock them, so recipients with
            ' nothing to copy stay blocked.
            iUser.Is月展開_不可 = True
            If Not "" = Msg AndAlso iUser.Is月展開_不可 Then
                Msg = "【当月】" & Msg
            Else
                ' When the target month is clean, the previous month is checked on its own and a
                ' failure is prefixed 【前月】.
                Dim i前月末の被保険者証 As cCashHokensyo = Nothing
                Msg = iUser.f_set区分変更情報(fc.d日付関係.西暦YM_Int(fc.d日付関係.翌日または前日(fc.d日付関係.月初(i対象年月YYYYMM_Int), -1)), i前月末の被保険者証, False)
                ' The previous month's check leaves its own per-day levels in iUser: the target month's are set again.
                iUser.f_set区分変更情報(i対象年月YYYYMM_Int, i対象月の月末の被保険者証, True)
                iUser.Is要支援と要介護 = Not (Msg = "")
                If Not "" = Msg AndAlso iUser.Is月展開_不可 Then
                    Msg = "【前月】" & Msg
                End If
            End If

            iUser.コメント = Msg


            ' Care-manager, office, reading and level filters run after the comment is built. A
            ' filtered recipient is never added.
            If Not "" = 支援_ケアマネジャー_コード AndAlso Not 支援_ケアマネジャー_コード = iUser.cr.TantosyaId Then
                Continue For
            End If

            ' The support-office filter applies only when the month-end card names a designated
            ' office. The card must then carry that office's number.
            If Not "" = 提供_FK_支援事業所 Then
                If Not i対象月の月末の被保険者証 Is Nothing AndAlso Not "" = i対象月の月末の被保険者証.SiteiJigyosyoNo43_Jno Then
                    Dim JigyousyoNow As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(提供_FK_支援事業所)
                    If Not JigyousyoNow.事業所番号 = i対象月の月末の被保険者証.SiteiJigyosyoNo43_Jno Then
                        Continue For
                    End If

                End If
            End If

            ' A よみ of 0 or 1 means no reading filter; a value n above 1 keeps names whose reading
            ' index is n-1.
            If 1 < よみ AndAlso Not fc.get__よみインデックス(iUser.cr.simeiKana) = よみ - 1 Then Continue For

            ' With 1, recipients whose card is a prevention card are dropped; with 2, those whose
            ' card is not. Cards without a care level pass both.
            If 0 < Is居宅予防 Then
                If Not i対象月の月末の被保険者証 Is Nothing AndAlso Not "" = i対象月の月末の被保険者証.Yokaigodo Then
                    '介護度あり
                    If 1 = Is居宅予防 AndAlso i対象月の月末の被保険者証.IsYobo Then
                        '介護利用者のみ
                        Continue For
                    End If
                    If 2 = Is居宅予防 AndAlso Not i対象月の月末の被保険者証.IsYobo Then
                        '予防利用者のみ
                        Continue For
                    End If

                End If
            End If

            iUser.月展開_対象年月YYYYMM_Int = i対象年月YYYYMM_Int

            o全利用者_月展開データ_リスト.Add(iUser.cr.PK_Key, iUser)
        Next

    End Sub
    ''' <summary>
    ''' Fills the candidates with previous-month data and returns, through o初期表示_月展開データ_リスト, the
    ''' sorted records that have something to copy. Previous-month actual mains override plan mains,
    ''' weekly rows come from the non-trial plan, and welfare and night-visit rows come from actuals
    ''' with a plan fallback. Then come the day split and add-on office recalculation, the medical
    ''' manager, blocks for existing plans, public expense, 〆 records and 訪問看護 mismatches.
    ''' Recipients without a non-trial previous plan are removed at the end.
    ''' </summary>
    Private Sub s_addInf月展開データ_リスト(ByVal i対象年月YYYYMM_Int As Integer _
                                        , ByVal i全利用者_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者) _
                                        , ByRef o初期表示_月展開データ_リスト As Dictionary(Of String, c月展開用_利用者) _
                                        )
        o初期表示_月展開データ_リスト = New Dictionary(Of String, c月展開用_利用者)

        Dim adoObj As cAdo
        Dim sqlUnCPN As cSqlString
        Dim sqlUnCPN2 As cSqlString
        Dim sqlUnCPN3 As cSqlString

        Dim texists As List(Of String)

        Dim 前月のケアプラン_対象年月YYYYMM As Integer
        Dim i前月_月末日付 As Date

        Dim o表示用利用者リスト As List(Of c月展開用_利用者)
        Dim w初期表示_リスト As New Dictionary(Of String, c月展開用_利用者)

        前月のケアプラン_対象年月YYYYMM = fc.d日付関係.西暦YM_Int(fc.d日付関係.翌日または前日(fc.d日付関係.月初(i対象年月YYYYMM_Int), -1))
        ' Previous month's last day as a date, such as 2024/03/31 for a 202404 target. Monthly
        ' items are carried only when they end on that day.
        i前月_月末日付 = fc.d日付関係.西暦YMD_Date(fc.d日付関係.月末(前月のケアプラン_対象年月YYYYMM))

        adoObj = fc.AdoObj_Seq

        Dim ikeyByRiyosya As String
        Dim i月展開_利用者kv As KeyValuePair(Of String, c月展開用_利用者)
        Dim 月単位情報 As cAdo

        Dim i月展開_利用者 As c月展開用_利用者 = Nothing

        '前月分の実績データ
        For Each 月単位情報 In New SelectAll("T_実績管理_月単位情報", String.Format("[実績_対象年月] = '{0}'", 前月のケアプラン_対象年月YYYYMM), "", adoObj)
            ikeyByRiyosya = 月単位情報.GetString("FK_利用者")

            i月展開_利用者 = Nothing
            If Not i全利用者_月展開データ_リスト.TryGetValue(ikeyByRiyosya, i月展開_利用者) Then
                Continue For
            End If
            With i月展開_利用者
                .前月以前_月単位メイン = New c請求_月単位情報("", 0)
                .前月以前_月単位メイン.LoadData_Ado(月単位情報, FCLib.en.プランまたは実績.実績)
                .Is実績 = True
            End With
        Next

        ' texists starts with every candidate key and loses each key that has a non-trial previous
        ' plan. The keys left are removed from the result at the end.
        texists = New List(Of String)

        sqlUnCPN = New cSqlString
        For Each i月展開_利用者kv In i全利用者_月展開データ_リスト
            sqlUnCPN.Add(i月展開_利用者kv.Value.cr.PK_Key, True, "'", ",", "")
            texists.Add(i月展開_利用者kv.Value.cr.PK_Key)
        Next

        '前月の予定を取得
        If Not sqlUnCPN.IsEmpty Then

            For Each 月単位情報 In New SelectAll("T_予定管理_月単位情報", _
                                             String.Format("[ケアプラン_対象年月] = '{0}' And [ケアプラン_状態] <> '試算' {1}", _
                                                           前月のケアプラン_対象年月YYYYMM, _
                                                           sqlUnCPN.Text("FK_利用者", True, False)), _
                                                           "", adoObj)

                ikeyByRiyosya = 月単位情報.GetString("FK_利用者")

                i月展開_利用者 = Nothing
                If Not i全利用者_月展開データ_リスト.TryGetValue(ikeyByRiyosya, i月展開_利用者) Then
                    Continue For
                End If

                With i月展開_利用者
                    .前月以前_月単位_試算でない予定メイン = New c請求_月単位情報("", 0)
                    .前月以前_月単位_試算でない予定メイン.LoadData_Ado(月単位情報, FCLib.en.プランまたは実績.予定)

                    ' Without an actual, the plan main itself becomes the base main, so the
                    ' clearing below also changes the plan object.
                    If Not .Is実績 Then
                        .前月以前_月単位メイン = .前月以前_月単位_試算でない予定メイン
                    End If
                    With .前月以前_月単位メイン
                        .最終確定日時 = Nothing
                        ' Reflection clears every day-split field of the main, because each '#'
                        ' matches one digit. 対象_13_給付単位_日割有無 is set False, and 対象_13_給付単位_日割1_開始日
                        ' and its 終了日 partner are set to 0, so no day split is carried into the
                        ' new month.
                        For Each fi As System.Reflection.FieldInfo In GetType(c請求_月単位情報).GetFields
                            If fi.Name Like "対象_##_給付単位_日割有無" Then
                                fi.SetValue(i月展開_利用者.前月以前_月単位メイン, False)
                            ElseIf fi.Name Like "対象_##_給付単位_日割#*_開始日" OrElse
                                    fi.Name Like "対象_##_給付単位_日割#*_終了日" Then
                                fi.SetValue(i月展開_利用者.前月以前_月単位メイン, 0)
                            End If
                        Next

                        .対象_77_医療訪問看護減算_日割1 = ""
                        .対象_77_医療訪問看護減算_日割2 = ""
                        .対象_77_医療訪問看護減算_日割3 = ""

                        '退院時共同指導加算関連
                        .対象_XX_退院時共同指導加算_FK_事業所_1回目 = ""
                        .対象_XX_退院時共同指導加算_FK_事業所_2回目 = ""
                        .対象_XX_退院時共同指導加算_サービス種類_1回目 = 0
                        .対象_XX_退院時共同指導加算_サービス種類_2回目 = 0
                        .対象_XX_退院時共同指導加算_摘要_指導日_1回目 = Nothing
                        .対象_XX_退院時共同指導加算_摘要_指導日_2回目 = Nothing

                    End With
                    Dim idx As String
                    ' Exit For right after Remove keeps the For Each from continuing over the
                    ' changed list.
                    For Each idx In texists
                        If idx = ikeyByRiyosya Then
                            texists.Remove(idx)
                            Exit For
                        End If
                    Next
                End With

            Next

        End If

        '前月の週間データの取得
        For Each 週間DB In New SelectAll("T_予定管理_居宅週間", String.Format("SUBSTRING([FK_プラン_メイン], 10, 6) = '{0}'", 前月のケアプラン_対象年月YYYYMM), "", adoObj)
            ' Rows are read by the previous month in their plan key; rows not belonging to the
            ' candidate's non-trial plan are skipped just below.
            ikeyByRiyosya = 週間DB.GetString("FK_利用者")

            Dim R1 As cCashRiyosya = mCashManager.Get利用者情報(ikeyByRiyosya)

            Dim h前月 As cCashHokensyo = R1.GetHokensyoInf(fc.d日付関係.月初(i対象年月YYYYMM_Int), True, "")
            Dim h当月 As cCashHokensyo = R1.GetHokensyoInf(fc.d日付関係.月末(i対象年月YYYYMM_Int), True, "")
            ' Compares the first three characters of the card level on the target month's first
            ' and last day; when the class is stable, rows of the wrong class are dropped below.
            Dim same要介護度 As Boolean = Mid(h前月.Yokaigodo, 1, 3) = Mid(h当月.Yokaigodo, 1, 3)


            Dim このスケジュールのFK_プラン_メイン As String = 週間DB.GetString("FK_プラン_メイン")

            Dim p月単位計算対象の利用者 As c月展開用_利用者 = Nothing
            If Not i全利用者_月展開データ_リスト.TryGetValue(ikeyByRiyosya, p月単位計算対象の利用者) Then
                Continue For
            End If
            With p月単位計算対象の利用者
                If .前月以前_月単位_試算でない予定メイン Is Nothing OrElse Not このスケジュールのFK_プラン_メイン = .前月以前_月単位_試算でない予定メイン.PK_XXメイン Then
                    Continue For
                End If

                Dim w週間DB As New c週間DB_データ
                w週間DB.LoadData_Ado(週間DB)

                ' The row is retargeted to the new month before its code checks and recomputation.
                w週間DB._対象年月 = i対象年月YYYYMM_Int

                Dim サービス種類 As String
                サービス種類 = Mid(w週間DB.対象_サービス種類, 1, 2)

                ' Non-insured type-99 rows are never dropped by the level class.
                If "99" = サービス種類 Then
                Else

                    '要介護度の区分とサービス種類が合わないものは除く
                    If same要介護度 Then
                        ' With a stable level class, prevention service types are dropped for 要介護
                        ' levels, and other types for 要支援 levels.
                        If c請求_基本.Is予防サービス種類(サービス種類) Then
                            If 0 < InStr(h前月.Yokaigodo, "要介護") Then Continue For
                        Else
                            If 0 < InStr(h前月.Yokaigodo, "要支援") Then Continue For
                        End If
                    End If
                End If

                If c請求_基本.Is総合事業サービス種類(サービス種類) Then

                    ' A comprehensive-program error keeps the record unblocked here and marks only
                    ' its comprehensive part. The final decision is made after all rows are read,
                    ' once it is known whether anything else is copied.
                    Dim err As String = .getエラー情報_総合事業独自用(i対象年月YYYYMM_Int, サービス種類, w週間DB)
                    If Not err = "" Then
                        .コメント_総合事業のみ = err
                        .Is月展開_不可 = False
                        .Is総合事業_展開不可 = True

                    End If

                Else
                    .Is総合事業以外複写あり = True
                End If

                Select Case w週間DB.Intサービス種類
                    Case 73, 75, 77
                        .Is週間で小規模多機能スケジュールあり = True
                End Select

                If .前月以前_週間スケジュール_リスト Is Nothing Then .前月以前_週間スケジュール_リスト = New List(Of c週間DB_データ)
                .前月以前_週間スケジュール_リスト.Add(w週間DB)

                Dim w既存 As c月展開用_利用者 = Nothing
                ' The first schedule found for a recipient adds the record to the initial list,
                ' checks it by default, and recomputes its blocks from the card flags and comment.
                If Not w初期表示_リスト.TryGetValue(.cr.PK_Key, w既存) Then
                    w初期表示_リスト.Add(.cr.PK_Key, p月単位計算対象の利用者)
                    .Isデフォルト_月展開可能 = True
                    .s_reset月展開_不可(False)
                End If
            End With

        Next

        '前月の月間(福祉用具と夜間訪問介護)の実績
        sqlUnCPN = New cSqlString
        ' Only recipients with a previous-month actual main are queried for actual monthly rows.
        ' Welfare and night-visit data are cleared for all candidates first, so Nothing later
        ' means still to be looked for.
        For Each i月展開_利用者kv In i全利用者_月展開データ_リスト
            If i月展開_利用者kv.Value.Is実績 Then
                sqlUnCPN.Add(i月展開_利用者kv.Value.cr.PK_Key, "'", ",", "")
            End If
            i月展開_利用者kv.Value.前月以前_福祉用具スケジュール_リスト = Nothing
            i月展開_利用者kv.Value.前月以前_夜間訪問介護_基本_スケジュール = Nothing
        Next
        If Not sqlUnCPN.IsEmpty Then

            For Each 月間DB In New SelectAll("T_実績管理_居宅_月間", String.Format("[サービス開始日時] Between '{0}' And '{1} 23:59:59' {2}", _
                                                fc.d日付関係.西暦YMD(fc.d日付関係.月初(前月のケアプラン_対象年月YYYYMM)), _
                                                fc.d日付関係.西暦YMD(fc.d日付関係.月末(前月のケアプラン_対象年月YYYYMM)), _
                                                sqlUnCPN.Text("FK_利用者", True, False)), _
                                                "", adoObj)

                ikeyByRiyosya = 月間DB.GetString("FK_利用者")
                i月展開_利用者 = Nothing
                If Not i全利用者_月展開データ_リスト.TryGetValue(ikeyByRiyosya, i月展開_利用者) Then
                    Continue For
                End If


                Dim JigenDB As c月間DB_データ = New c月間DB_データ
                JigenDB.LoadData_Ado(月間DB, FCLib.en.プランまたは実績.実績)

                With i月展開_利用者
                    Dim is計算対象のスケジュール As Boolean = False

                    If JigenDB.Is福祉用具 Then
                        If .前月以前_福祉用具スケジュール_リスト Is Nothing Then .前月以前_福祉用具スケジュール_リスト = New List(Of c月間DB_データ)
                        ' Only rental rows ending on the previous month's last day are carried;
                        ' one ending 2024/03/20 is not copied into April. The list is created even
                        ' when no row qualifies, which stops the plan fallback for welfare.
                        If fc.d日付関係.西暦YMD_Date(JigenDB.サービス終了日時) = i前月_月末日付 Then
                            .前月以前_福祉用具スケジュール_リスト.Add(JigenDB)
                            is計算対象のスケジュール = True
                        End If

                    ElseIf JigenDB.Is夜間訪問_基本 Then
                        ' The night-visit slot gets a placeholder as soon as such an actual
                        ' exists. It is replaced only when the row ends on the month's last day;
                        ' otherwise it is dropped later because its type is not 71.
                        If .前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then
                            .前月以前_夜間訪問介護_基本_スケジュール = New c月間DB_データ
                        End If
                        If fc.d日付関係.西暦YMD_Date(JigenDB.サービス終了日時) = i前月_月末日付 Then
                            Dim t事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(JigenDB.FK_サービス事業所)

                            ' The carried night-visit row gets the target month's improvement
                            ' add-ons from its office, a recomputed type-71 code and no day split.
                            JigenDB.対象_XX_介護職員処遇改善加算 = t事業所.f_Get事象優先_事業所体制_介護職員処遇改善加算(JigenDB.対象_サービス種類, i対象年月YYYYMM_Int)
                            JigenDB.対象_XX_介護職員等特定処遇改善加算 = t事業所.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(JigenDB.対象_サービス種類, i対象年月YYYYMM_Int)

                            Dim em As String = ""
                            Ver4対応_サービスコード.Get_71_ServiceCode(JigenDB.対象_71_夜間訪問_介護費区分, JigenDB.対象_71_夜間訪問_サービス区分, Integer.MinValue, Nothing, Nothing, JigenDB.対象_サービスコード名称, JigenDB.対象_サービスコード, em)
                            JigenDB.対象_XX_日割開始日 = 0
                            JigenDB.対象_XX_日割終了日 = 0

                            .前月以前_夜間訪問介護_基本_スケジュール = JigenDB
                            is計算対象のスケジュール = True
                        End If
                    End If


                    If is計算対象のスケジュール Then
                        .Is総合事業以外複写あり = True

                        Dim w既存 As c月展開用_利用者 = Nothing
                        If Not w初期表示_リスト.TryGetValue(.cr.PK_Key, w既存) Then
                            w初期表示_リスト.Add(.cr.PK_Key, i月展開_利用者)
                            .Isデフォルト_月展開可能 = True
                            .s_reset月展開_不可(False)
                        End If

                    End If

                End With

            Next
        End If

        '実績で取得できなかったものは前月の予定から取得
        sqlUnCPN = New cSqlString
        sqlUnCPN2 = New cSqlString
        sqlUnCPN3 = New cSqlString
        ' Falls back to the previous month's plan for recipients with a non-trial plan and no
        ' actual, or with welfare or night-visit data still missing. Recipients with an actual and
        ' both items found are skipped. sqlUnCPN2 and sqlUnCPN3 record which of the two items is
        ' still missing.
        For Each i月展開_利用者kv In i全利用者_月展開データ_リスト
            If Not i月展開_利用者kv.Value.前月以前_月単位_試算でない予定メイン Is Nothing Then
                If Not i月展開_利用者kv.Value.Is実績 OrElse
                   i月展開_利用者kv.Value.前月以前_福祉用具スケジュール_リスト Is Nothing Then
                    '実績なし、または福祉用具が未取得
                ElseIf Not i月展開_利用者kv.Value.前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then
                    Continue For
                End If
                sqlUnCPN.Add(i月展開_利用者kv.Value.cr.PK_Key, "'", ",", "")
                If i月展開_利用者kv.Value.前月以前_福祉用具スケジュール_リスト Is Nothing Then
                    sqlUnCPN2.Add(i月展開_利用者kv.Value.cr.PK_Key, True, "'", ",", "")
                End If
                If i月展開_利用者kv.Value.前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then
                    sqlUnCPN3.Add(i月展開_利用者kv.Value.cr.PK_Key, True, "'", ",", "")
                End If
            End If
        Next

        For Each 月間DB In New SelectAll("T_予定管理_居宅月間", String.Format("[サービス開始日時] Between '{0}' And '{1} 23:59:59' {2}", _
                                                            fc.d日付関係.西暦YMD(fc.d日付関係.月初(前月のケアプラン_対象年月YYYYMM)), _
                                                            fc.d日付関係.西暦YMD(fc.d日付関係.月末(前月のケアプラン_対象年月YYYYMM)), _
                                                            sqlUnCPN.Text("FK_利用者", True, False)), _
                                                            "", adoObj)

            ikeyByRiyosya = 月間DB.GetString("FK_利用者")
            Dim Keyプラン_メイン As String = 月間DB.GetString("FK_プラン_メイン")
            i月展開_利用者 = Nothing
            If Not i全利用者_月展開データ_リスト.TryGetValue(ikeyByRiyosya, i月展開_利用者) Then
                Continue For
            End If


            Dim is福祉用具 As Boolean = sqlUnCPN2.IsFind(ikeyByRiyosya)
            Dim is夜間訪問介護_基本 As Boolean = sqlUnCPN3.IsFind(ikeyByRiyosya)

            With i月展開_利用者
                ' Only monthly rows of the recipient's non-trial plan are considered.
                If .前月以前_月単位_試算でない予定メイン Is Nothing OrElse Not Keyプラン_メイン = .前月以前_月単位_試算でない予定メイン.PK_XXメイン Then
                    Continue For
                End If

                Dim JigenDB As New c月間DB_データ
                JigenDB.LoadData_Ado(月間DB, FCLib.en.プランまたは実績.予定)

                Dim is計算対象のスケジュール As Boolean = False
                If is福祉用具 AndAlso JigenDB.Is福祉用具 AndAlso fc.d日付関係.西暦YMD_Date(JigenDB.サービス終了日時) = i前月_月末日付 Then
                    If .前月以前_福祉用具スケジュール_リスト Is Nothing Then .前月以前_福祉用具スケジュール_リスト = New List(Of c月間DB_データ)
                    .前月以前_福祉用具スケジュール_リスト.Add(JigenDB)
                    is計算対象のスケジュール = True

                Else
                    Dim is計算対象の夜間スケジュール As Boolean = False

                    ' A night-visit basic plan row ending on the last day is taken. Otherwise,
                    ' when a weekly type-71 row has 介護費区分 1 and no usable night schedule exists,
                    ' the current monthly row is taken. The pass below keeps it only when its type
                    ' is 71.
                    If is夜間訪問介護_基本 AndAlso JigenDB.Is夜間訪問_基本 AndAlso fc.d日付関係.西暦YMD_Date(JigenDB.サービス終了日時) = i前月_月末日付 Then
                        is計算対象の夜間スケジュール = True
                    Else
                        '週間に夜間訪問介護(基本)が含まれている場合
                        If Not .前月以前_週間スケジュール_リスト Is Nothing Then
                            For Each w週間 As c週間DB_データ In .前月以前_週間スケジュール_リスト
                                If 71 = w週間.Intサービス種類 AndAlso 1 = fc.ToInt(w週間.対象_71_夜間訪問_介護費区分, False) Then
                                    If .前月以前_夜間訪問介護_基本_スケジュール Is Nothing OrElse 0 = .前月以前_夜間訪問介護_基本_スケジュール.Intサービス種類 Then
                                        is計算対象の夜間スケジュール = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                    End If

                    If is計算対象の夜間スケジュール Then
                        Dim t事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(JigenDB.FK_サービス事業所)

                        JigenDB.対象_XX_介護職員処遇改善加算 = t事業所.f_Get事象優先_事業所体制_介護職員処遇改善加算(JigenDB.対象_サービス種類, i対象年月YYYYMM_Int)
                        JigenDB.対象_XX_介護職員等特定処遇改善加算 = t事業所.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(JigenDB.対象_サービス種類, i対象年月YYYYMM_Int)

                        Dim em As String = ""
                        Ver4対応_サービスコード.Get_71_ServiceCode(JigenDB.対象_71_夜間訪問_介護費区分, JigenDB.対象_71_夜間訪問_サービス区分, Integer.MinValue, Nothing, Nothing, JigenDB.対象_サービスコード名称, JigenDB.対象_サービスコード, em)
                        JigenDB.対象_XX_日割開始日 = 0
                        JigenDB.対象_XX_日割終了日 = 0

                        .前月以前_夜間訪問介護_基本_スケジュール = JigenDB
                        is計算対象のスケジュール = True
                    End If

                End If
                If is計算対象のスケジュール Then
                    .Is総合事業以外複写あり = True

                    Dim w既存 As c月展開用_利用者 = Nothing
                    If Not w初期表示_リスト.TryGetValue(.cr.PK_Key, w既存) Then
                        w初期表示_リスト.Add(.cr.PK_Key, i月展開_利用者)
                        .Isデフォルト_月展開可能 = True
                        .s_reset月展開_不可(False)
                    End If

                End If
            End With
        Next

        '夜間訪問介護(基本)以外は除く
        For Each kv In i全利用者_月展開データ_リスト
            ' Drops any night-visit slot whose service type is not 71, including placeholders.
            Dim dbKaigo As c月間DB_データ = kv.Value.前月以前_夜間訪問介護_基本_スケジュール
            If Not dbKaigo Is Nothing AndAlso 71 <> dbKaigo.Intサービス種類 Then
                kv.Value.前月以前_夜間訪問介護_基本_スケジュール = Nothing
            End If
        Next

        For Each kv In w初期表示_リスト
            With kv.Value
                ' A record whose only copyable rows are comprehensive-program rows that failed
                ' their check is blocked with that error as its comment.
                If Not .Is総合事業以外複写あり AndAlso .Is総合事業_展開不可 Then
                    .Is月展開_不可 = True
                    .コメント = .コメント_総合事業のみ
                End If
            End With
        Next

        For Each kvDefault In w初期表示_リスト
            With kvDefault.Value

                Dim b As Boolean() = Nothing
                Dim s月単位_誰要求_優先指定事業所 As String()
                ' Each priority-office entry is split on '&c_' and padded to six parts, with part
                ' 0 the office key and part 1 the service type. An entry with an empty office
                ' passes. Otherwise it passes when a weekly, welfare or night-visit row matches
                ' it: comprehensive-program rows, and their options, by unit-management equality,
                ' and other rows by the same two-character type and office.
                s月単位_誰要求_優先指定事業所 = .前月以前_月単位メイン.Get自費_優先_指定事業所番号Array()


                ReDim b(s月単位_誰要求_優先指定事業所.Length - 1)
                For i = 0 To s月単位_誰要求_優先指定事業所.Length - 1

                    Dim s各サービス As String()
                    s各サービス = Split(Replace(s月単位_誰要求_優先指定事業所(i), "&c_", ","), ",")
                    ReDim Preserve s各サービス(5)

                    If "" = s各サービス(0) Then
                        b(i) = True
                    Else
                        If Not .前月以前_週間スケジュール_リスト Is Nothing Then

                            For Each w週間 As c週間DB_データ In .前月以前_週間スケジュール_リスト

                                If c請求_基本.is総合事業_独自定率サービス(s各サービス(1)) _
                                    OrElse c請求_基本.is総合事業_独自定額サービス(s各サービス(1)) Then

                                    '単位数管理の内容で一致不一致を判断する
                                    Dim d適用開始年月 As Date = Nothing
                                    If DateJp.TryParse(s各サービス(4), d適用開始年月) Then
                                        If c単位数管理DB_データ.isEqual単位数管理(w週間.FK_サービス事業所, w週間.対象_サービス種類, w週間.対象_サービスコード, w週間.対象_総合事業_適用開始年月, w週間.対象_総合事業_保険者番号, s各サービス(0), s各サービス(1), s各サービス(3), d適用開始年月, s各サービス(5)) Then
                                            b(i) = True
                                            Exit For
                                        End If
                                    End If

                                    For Each sオプション As String In Split(w週間.対象_総合事業_オプションサービスコード, "/")
                                        If "" = sオプション Then Continue For
                                        Dim sオプションコード As String = Mid(sオプション, 1, 4)
                                        Dim sオプション年月 As String = Mid(sオプション, 5, 6)
                                        Dim dオプション適用開始年月 As Date = Nothing
                                        If DateJp.TryParse(Mid(sオプション年月, 1, 4) & "/" & Mid(sオプション年月, 5, 2) & "/01", dオプション適用開始年月) Then
                                            If c単位数管理DB_データ.isEqual単位数管理(w週間.FK_サービス事業所, w週間.対象_サービス種類, sオプションコード, dオプション適用開始年月, w週間.対象_総合事業_保険者番号, s各サービス(0), s各サービス(1), s各サービス(3), d適用開始年月, s各サービス(5)) Then
                                                b(i) = True
                                                Exit For
                                            End If
                                        End If
                                    Next

                                Else
                                    If Mid(s各サービス(1), 1, 2) = Mid(w週間.対象_サービス種類, 1, 2) _
                                        AndAlso s各サービス(0) = w週間.FK_サービス事業所 Then
                                        b(i) = True
                                        Exit For
                                    End If
                                End If
                            Next
                        End If
                        If Not .前月以前_福祉用具スケジュール_リスト Is Nothing Then
                            For Each w福祉用具 As c月間DB_データ In .前月以前_福祉用具スケジュール_リスト
                                If Mid(s各サービス(1), 1, 2) = Mid(w福祉用具.対象_サービス種類, 1, 2) _
                                    AndAlso s各サービス(0) = w福祉用具.FK_サービス事業所 Then
                                    b(i) = True
                                    Exit For
                                End If
                            Next
                        End If
                        If Not .前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then
                            With .前月以前_夜間訪問介護_基本_スケジュール
                                If Mid(s各サービス(1), 1, 2) = Mid(.対象_サービス種類, 1, 2) _
                                    AndAlso s各サービス(0) = .FK_サービス事業所 Then
                                    b(i) = True
                                End If
                            End With
                        End If
                    End If
                Next

                ' If every entry matched, which includes an empty array, the entries are rewritten
                ' in their original positions with part 2 emptied, and entries without an office
                ' are dropped. Otherwise the whole setting is cleared.
                If b.All(Function(f As Boolean) f) Then
                    .前月以前_月単位メイン.自費_優先_指定事業所番号 = ""
                    For i = 0 To s月単位_誰要求_優先指定事業所.Length - 1
                        Dim s各サービス As String()
                        s各サービス = Split(Replace(s月単位_誰要求_優先指定事業所(i), "&c_", ","), ",")
                        ReDim Preserve s各サービス(5)
                        If Not "" = s各サービス(0) Then
                            .前月以前_月単位メイン.Set自費_優先_指定事業所番号(i + 1, String.Concat(s各サービス(0), _
                                                                                           "&c_", _
                                                                                           s各サービス(1), _
                                                                                           "&c_&c_", _
                                                                                           s各サービス(3), _
                                                                                           "&c_", _
                                                                                           s各サービス(4), _
                                                                                           "&c_", _
                                                                                           s各サービス(5)))
                        End If
                    Next
                Else
                    .前月以前_月単位メイン.自費_優先_指定事業所番号 = ""
                End If

                .前月以前_月単位メイン(-1) = Integer.MinValue

                Dim 緊急時訪問看護事業所_訪問看護FK As String = ""
                Dim ある特別管理加算事業所_訪問看護 As String = ""
                Dim 月単位_特別管理加算区分_訪問看護 As String = ""
                Dim 緊急時訪問看護事業所_介護予防訪問看護FK As String = ""
                Dim ある特別管理加算事業所_介護予防訪問看護 As String = ""
                Dim 月単位_特別管理加算区分_介護予防訪問看護 As String = ""
                Dim 緊急時訪問看護事業所_定期巡回FK As String = ""
                Dim ある特別管理加算事業所_定期巡回 As String = ""
                Dim 月単位_特別管理加算区分_定期巡回 As String = ""
                Dim 緊急時訪問看護事業所_小規模FK As String = ""
                Dim ある特別管理加算事業所_小規模 As String = ""
                Dim 月単位_特別管理加算区分_小規模 As String = ""

                Dim 訪問指導事業所_訪問介護FK As String = ""

                If .前月以前_週間スケジュール_リスト Is Nothing Then .前月以前_週間スケジュール_リスト = New List(Of c週間DB_データ)

                ' The plan main names the emergency and special-management offices, whichever main
                ' is the base.
                Dim p予定メイン As c請求_月単位情報 = .前月以前_月単位_試算でない予定メイン
                For Each w週間 As c週間DB_データ In .前月以前_週間スケジュール_リスト

                    Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(w週間.FK_サービス事業所)

                    ' For 13, 63, 76 and 77, a weekly row whose office is the plan's designated
                    ' office keeps its monthly-once flag only when the office setting returns 2.
                    ' The first such office is recorded; otherwise the flag on the row is cleared.
                    If 13 = w週間.Intサービス種類 Then
                        If w週間.FK_サービス事業所 = p予定メイン.対象_13_緊急時訪問 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_緊急時加算(w週間.Intサービス種類, 0), False) Then
                                If "" = 緊急時訪問看護事業所_訪問看護FK Then 緊急時訪問看護事業所_訪問看護FK = w週間.FK_サービス事業所
                            Else
                                w週間.対象_13_月１回_緊急時訪問 = ""
                            End If
                        End If
                        If w週間.FK_サービス事業所 = p予定メイン.対象_13_特別管理 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_特別管理加算(w週間.Intサービス種類, 0), False) Then
                                If "" = ある特別管理加算事業所_訪問看護 Then
                                    ある特別管理加算事業所_訪問看護 = w週間.FK_サービス事業所
                                    月単位_特別管理加算区分_訪問看護 = p予定メイン.対象_13_特別管理加算区分
                                End If
                            Else
                                w週間.対象_13_月１回_特別管理 = ""
                            End If
                        End If
                    End If

                    If 63 = w週間.Intサービス種類 Then
                        If w週間.FK_サービス事業所 = p予定メイン.対象_63_緊急時訪問 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_緊急時加算(w週間.Intサービス種類, 0), False) Then
                                If "" = 緊急時訪問看護事業所_介護予防訪問看護FK Then 緊急時訪問看護事業所_介護予防訪問看護FK = w週間.FK_サービス事業所
                            Else
                                w週間.対象_63_月１回_緊急時訪問 = ""
                            End If
                        End If
                        If w週間.FK_サービス事業所 = p予定メイン.対象_63_特別管理 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_特別管理加算(w週間.Intサービス種類, 0), False) Then
                                If "" = ある特別管理加算事業所_介護予防訪問看護 Then
                                    ある特別管理加算事業所_介護予防訪問看護 = w週間.FK_サービス事業所
                                    月単位_特別管理加算区分_介護予防訪問看護 = p予定メイン.対象_63_特別管理加算区分
                                End If
                            Else
                                w週間.対象_63_月１回_特別管理 = ""
                            End If
                        End If
                    End If


                    If 76 = w週間.Intサービス種類 Then
                        If w週間.FK_サービス事業所 = p予定メイン.対象_76_緊急時訪問 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_緊急時加算(w週間.Intサービス種類, 0), False) Then
                                If "" = 緊急時訪問看護事業所_定期巡回FK Then 緊急時訪問看護事業所_定期巡回FK = w週間.FK_サービス事業所
                            Else
                                w週間.対象_7X_月１回_緊急時訪問 = ""
                            End If
                        End If
                        If w週間.FK_サービス事業所 = p予定メイン.対象_76_特別管理 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_特別管理加算(w週間.Intサービス種類, 0), False) Then
                                If "" = ある特別管理加算事業所_定期巡回 Then
                                    ある特別管理加算事業所_定期巡回 = w週間.FK_サービス事業所
                                    月単位_特別管理加算区分_定期巡回 = p予定メイン.対象_76_特別管理加算区分
                                End If
                            Else
                                w週間.対象_7X_月１回_特別管理 = ""
                            End If
                        End If
                    End If

                    If 77 = w週間.Intサービス種類 Then
                        If w週間.FK_サービス事業所 = p予定メイン.対象_77_緊急時訪問 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_緊急時加算(w週間.Intサービス種類, 0), False) Then
                                If "" = 緊急時訪問看護事業所_小規模FK Then 緊急時訪問看護事業所_小規模FK = w週間.FK_サービス事業所
                            Else
                                w週間.対象_7X_月１回_緊急時訪問 = ""
                            End If
                        End If
                        If w週間.FK_サービス事業所 = p予定メイン.対象_77_特別管理 Then
                            If 2 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_訪問看護_特別管理加算(w週間.Intサービス種類, 0), False) Then
                                If "" = ある特別管理加算事業所_小規模 Then
                                    ある特別管理加算事業所_小規模 = w週間.FK_サービス事業所
                                    月単位_特別管理加算区分_小規模 = p予定メイン.対象_77_特別管理加算区分
                                End If
                            Else
                                w週間.対象_7X_月１回_特別管理 = ""
                            End If
                        End If
                    End If

                    If 16 = w週間.Intサービス種類 Then
                        If w週間.FK_サービス事業所 = p予定メイン.対象_16_訪問指導 Then
                            If "" = 訪問指導事業所_訪問介護FK Then 訪問指導事業所_訪問介護FK = w週間.FK_サービス事業所
                        End If
                    End If

                    .前月以前_月単位メイン._p日割り_情報(-1) = Nothing

                    ' The small-scale split uses 75 when the month-end level starts with 要支援, and
                    ' 73 otherwise. For a 30-day month starting on day 1 with a change on day 15,
                    ' part 1 is days 1–14 (14 days) and part 2 is days 15–30 (16 days).
                    If .Is週間で小規模多機能スケジュールあり AndAlso 0 < .同一要介護内の区分変更日 Then
                        If "要支援" = Mid(.要介護度_日別(.当月_月末日付), 1, 3) Then
                            .前月以前_月単位メイン.対象_75_給付単位_日割有無 = True
                            .前月以前_月単位メイン.対象_75_給付単位_日割日数 = .同一要介護内の区分変更日 - .当月_月初日付
                            .前月以前_月単位メイン.対象_75_給付単位_日割1_開始日 = .当月_月初日付
                            .前月以前_月単位メイン.対象_75_給付単位_日割1_終了日 = .同一要介護内の区分変更日 - 1

                            .前月以前_月単位メイン.対象_75_給付単位_日割2_開始日 = .同一要介護内の区分変更日
                            .前月以前_月単位メイン.対象_75_給付単位_日割2_終了日 = .当月_月末日付
                            .前月以前_月単位メイン.対象_75_給付単位_日割日数_2 = .当月_月末日付 - .同一要介護内の区分変更日 + 1

                        Else
                            .前月以前_月単位メイン.対象_73_給付単位_日割有無 = True
                            .前月以前_月単位メイン.対象_73_給付単位_日割日数 = .同一要介護内の区分変更日 - .当月_月初日付
                            .前月以前_月単位メイン.対象_73_給付単位_日割1_開始日 = .当月_月初日付
                            .前月以前_月単位メイン.対象_73_給付単位_日割1_終了日 = .同一要介護内の区分変更日 - 1

                            .前月以前_月単位メイン.対象_73_給付単位_日割日数_2 = .当月_月末日付 - .同一要介護内の区分変更日 + 1
                            .前月以前_月単位メイン.対象_73_給付単位_日割2_開始日 = .同一要介護内の区分変更日
                            .前月以前_月単位メイン.対象_73_給付単位_日割2_終了日 = .当月_月末日付
                        End If
                    End If

                    ' The main is retargeted before each row's code recomputation, so codes and
                    ' office add-ons are computed for the new month.
                    .前月以前_月単位メイン.XX_対象年月 = i対象年月YYYYMM_Int

                    w週間.Setサービスコード再計算(.前月以前_月単位メイン, .cr, True, False)

                    w週間.s_再Setサービス事業所体制加算(.前月以前_月単位メイン)
                Next

                ' The base main is given only the offices found above, or "" when none qualified.
                ' The special-management category is set only when an office was found.
                .前月以前_月単位メイン.対象_13_緊急時訪問 = 緊急時訪問看護事業所_訪問看護FK
                .前月以前_月単位メイン.対象_13_特別管理 = ある特別管理加算事業所_訪問看護
                .前月以前_月単位メイン.対象_13_特別管理加算区分 = ""
                If Not "" = .前月以前_月単位メイン.対象_13_特別管理 Then .前月以前_月単位メイン.対象_13_特別管理加算区分 = 月単位_特別管理加算区分_訪問看護

                .前月以前_月単位メイン.対象_63_緊急時訪問 = 緊急時訪問看護事業所_介護予防訪問看護FK
                .前月以前_月単位メイン.対象_63_特別管理 = ある特別管理加算事業所_介護予防訪問看護
                .前月以前_月単位メイン.対象_63_特別管理加算区分 = ""
                If Not "" = .前月以前_月単位メイン.対象_63_特別管理 Then .前月以前_月単位メイン.対象_63_特別管理加算区分 = 月単位_特別管理加算区分_介護予防訪問看護

                .前月以前_月単位メイン.対象_76_緊急時訪問 = 緊急時訪問看護事業所_定期巡回FK
                .前月以前_月単位メイン.対象_76_特別管理 = ある特別管理加算事業所_定期巡回

                .前月以前_月単位メイン.対象_76_特別管理加算区分 = ""
                If Not "" = .前月以前_月単位メイン.対象_76_特別管理 Then .前月以前_月単位メイン.対象_76_特別管理加算区分 = 月単位_特別管理加算区分_定期巡回

                .前月以前_月単位メイン.対象_77_緊急時訪問 = 緊急時訪問看護事業所_小規模FK
                .前月以前_月単位メイン.対象_77_特別管理 = ある特別管理加算事業所_小規模

                .前月以前_月単位メイン.対象_77_特別管理加算区分 = ""
                If Not "" = .前月以前_月単位メイン.対象_77_特別管理 Then .前月以前_月単位メイン.対象_77_特別管理加算区分 = 月単位_特別管理加算区分_小規模

                .前月以前_月単位メイン.対象_16_訪問指導 = 訪問指導事業所_訪問介護FK

            End With

        Next

        ' The medical manager receives all candidates, the initial list, and sqlUnCPN, which at
        ' this point holds the recipients queried for the plan fallback.
        a医療_前月からの一括スケジュール複写Manager.check前月のスケジュール(前月のケアプラン_対象年月YYYYMM, i前月_月末日付, i対象年月YYYYMM_Int, _
                             adoObj, i全利用者_月展開データ_リスト, sqlUnCPN, w初期表示_リスト)


        '介護スケジュールが展開不可の場合、保険外のみ展開する
        For Each kv In w初期表示_リスト
            With kv.Value
                If .Is介護スケジュール_展開不可 Then

                    For Each w週間 As c週間DB_データ In .前月以前_週間スケジュール_リスト
                        If 99 = w週間.Intサービス種類 Then

                            ' The list is walked from its end through cFor, so Remove does not
                            ' disturb the iteration. Only type-99 rows survive, welfare and
                            ' night-visit data are dropped, and the record becomes copyable.
                            Dim f As New cFor(Of c週間DB_データ)(.前月以前_週間スケジュール_リスト, cFor(Of c週間DB_データ).en処理順.最後から)

                            For Each w週間保険外 As c週間DB_データ In f
                                If 99 = w週間保険外.Intサービス種類 Then
                                Else
                                    .前月以前_週間スケジュール_リスト.Remove(w週間保険外)
                                End If
                            Next

                            .Is介護スケジュール_展開不可 = False
                            .Is月展開_不可 = False

                            If Not .前月以前_福祉用具スケジュール_リスト Is Nothing Then .前月以前_福祉用具スケジュール_リスト.Clear()
                            If Not .前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then .前月以前_夜間訪問介護_基本_スケジュール = Nothing

                            Exit For
                        End If
                    Next

                End If
            End With
        Next

        '当月分が存在するもの
        For Each 月単位情報 In New SelectAll("T_予定管理_月単位情報", _
                                                 String.Format("[ケアプラン_対象年月] = '{0}' And [ケアプラン_状態] <> '試算'", _
                                                               i対象年月YYYYMM_Int), "", adoObj)
            ' This applies to every candidate with a non-trial plan for the target month, not only
            ' the initial list. A confirmed, locked plan blocks the copy; an unlocked one only
            ' unchecks the row and prefixes the comment.
            ikeyByRiyosya = 月単位情報.GetString("FK_利用者")

            i月展開_利用者 = Nothing
            If Not i全利用者_月展開データ_リスト.TryGetValue(ikeyByRiyosya, i月展開_利用者) Then
                Continue For
            End If


            With i月展開_利用者

                .Is当月分が既に存在する = True

                .Isデフォルト_月展開可能 = False

                If 月単位情報.GetBoolean("確定済フラグ") Then
                    .コメント = "【当月分作成済】予定から実績への確定ロック中"
                    .Is月展開_不可 = True
                Else
                    .コメント = "【当月分作成済】" & .コメント
                End If
            End With
        Next

        Dim 前月末日Date As Date = fc.d日付関係.翌日または前日(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int), -1)

        '当月から公費を開始した利用者
        Dim sql公費開始者 As New cSqlString
        ' Recipients whose public expense starts on the target month's first day are excluded from
        ' the ended-expense handling below.
        For Each 公費料 In New SelectAll("M_利用者情報_公費", String.Format("[有効期間_開始] = '{0}'", _
                               fc.d日付関係.西暦YMD(fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int))), "", adoObj)
            sql公費開始者.Add(公費料.GetString("FK_利用者"), True, "'", ",", "")
        Next

        '前月で公費が終了した利用者
        For Each 公費料 In New SelectAll("M_利用者情報_公費", String.Format("[有効期間_終了] = '{0}'", _
                               fc.d日付関係.西暦YMD(前月末日Date)), "", adoObj)
            ' Public expense ended on the previous month's last day and did not restart, so the
            ' row is unchecked. When the month-end card number starts with 'H', the record is also
            ' blocked; otherwise only a comment is added.
            Dim ikey利用者 As String
            ikey利用者 = 公費料.GetString("FK_利用者")

            i月展開_利用者 = Nothing
            If Not i全利用者_月展開データ_リスト.TryGetValue(ikey利用者, i月展開_利用者) Then
                Continue For
            End If

            If sql公費開始者.IsFind(ikey利用者) Then
                Continue For
            End If

            With i月展開_利用者
                .Isデフォルト_月展開可能 = False

                Dim 公費の有無 As cCashHokensyo
                '判定は月末で行う

                公費の有無 = .cr.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int), False, "")
                If "H" = Mid(公費の有無.HihoNo, 1, 1) Then
                    '月展開不可能
                    .Is生保単独で公費なし = True
                    .Is月展開_不可 = True

                    .コメント = "【公費】生保単独(被保険者番号の先頭が'H')利用者は、公費必須"
                Else
                    .コメント = "【公費】" & "前月で終了し、当月分なし"
                End If

            End With
        Next

        ' Records whose 記録区分 starts with 6 in the target month are treated as 〆 records for
        ' initial-list members. Every date is kept, but only the first record that finds the row
        ' still copyable blocks it and names its date.
        For Each 記録 In New SelectAll(cデータ_サービス開始終了記録._TBL名, _
                                         String.Format("SubString([記録区分], 1, 1) = '{0}' And {1}", _
                                                6, _
                                                mV4_Ado.SQL_検索_日時を年月YYYYMMで絞込み("", i対象年月YYYYMM_Int)), _
                                               "", adoObj)
            Dim 〆記録 As New cデータ_サービス開始終了記録
            〆記録.LoadData_Ado(記録)

            i月展開_利用者 = Nothing
            If w初期表示_リスト.TryGetValue(〆記録.FK_利用者, i月展開_利用者) Then
                i月展開_利用者.Is〆記録あり = True

                i月展開_利用者.〆記録年月日_リスト.Add(〆記録.対象年月日)

                If Not i月展開_利用者.Is月展開_不可 Then
                    i月展開_利用者.コメント = "『〆』記録ありのため展開不可 (" & fc.d日付関係.和暦YMD(〆記録.対象年月日, False) & ")"
                    i月展開_利用者.Isデフォルト_月展開可能 = False
                    i月展開_利用者.Is月展開_不可 = True
                    i月展開_利用者.Is介護スケジュール_展開不可 = True
                End If
            End If
        Next

        ' A type-13 row with a non-zero 訪問看護 sub-type on a recipient not flagged 定期巡回, or a zero
        ' sub-type on one that is, blocks the copy.
        For Each i1月展開データkv In w初期表示_リスト

            With i1月展開データkv.Value

                If .Is月展開_不可 Then
                    Continue For
                End If

                Dim strコメント当月分 As String = ""
                For Each 週間 As c週間DB_データ In .前月以前_週間スケジュール_リスト
                    With 週間
                        If 13 = .Intサービス種類 Then

                            Dim ival訪問看護対象サービス種類 As Integer = fc.ToInt(.対象_13_サービス種別, False)
                            If Not 0 = ival訪問看護対象サービス種類 Then
                                If i1月展開データkv.Value.cr.Is定期巡回の利用者 Then
                                Else
                                    strコメント当月分 = "通常の利用者に「訪問看護(定期巡回)」のスケジュールが存在します。"
                                End If
                            Else
                                If i1月展開データkv.Value.cr.Is定期巡回の利用者 Then
                                    strコメント当月分 = "定期巡回の利用者に「通常の訪問看護」のスケジュールが存在します。"
                                End If
                            End If
                        End If
                    End With
                Next

                If Not "" = strコメント当月分 Then
                    .コメント = strコメント当月分
                    .Isデフォルト_月展開可能 = False
                    .Is月展開_不可 = True
                    .Is介護スケジュール_展開不可 = True
                End If

            End With
        Next

        o表示用利用者リスト = New List(Of c月展開用_利用者)
        For Each kv1月展開データkv In w初期表示_リスト
            With kv1月展開データkv.Value


                ' Medical-instruction warnings are appended only for recipients with medical
                ' cover; their rows stay selectable.
                If .Is医療_指示書期間なしのため実績作成不可 Then
                    If .Is医療_被保険者証または公費あり Then
                        .コメント &= "<!警告! 指示書期間なしで実績作成不可>"
                    End If
                End If
                If .Is医療_指示書期間外医療あり実績作成不可 Then
                    If .Is医療_被保険者証または公費あり Then
                        .コメント &= "<!警告! 指示書期間外スケジュールありで実績作成不可>"
                    End If
                End If
            End With
            o表示用利用者リスト.Add(kv1月展開データkv.Value)
        Next

        '五十音順に並べて表示
        o表示用利用者リスト.Sort(New cソート_月展開用_利用者)

        For Each c As c月展開用_利用者 In o表示用利用者リスト
            o初期表示_月展開データ_リスト.Add(c.cr.PK_Key, c)
        Next

        ' Drops recipients without a non-trial previous plan. The inner loop leaves right after
        ' Remove, so the dictionary is not enumerated after it changes.
        For Each pKey In texists
            For Each kv In o初期表示_月展開データ_リスト
                If kv.Key = pKey Then
                    o初期表示_月展開データ_リスト.Remove(pKey)
                    Exit For
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Shows a progress dialog without cancel, which f_updateProc also uses, so it is created
    ''' before the locked update. After a successful write, billing is recalculated for all selected
    ''' recipients. When actuals are copied and medical recipients exist, their medical actual
    ''' totals are recalculated and stored. Returns the lock result.
    ''' </summary>
    Private Function f_saveData() As Boolean
        Dim adoObj As FCLib.cAdo

        Dim is更新成功 As Boolean

        Using カーソル管理 As New cWaitカーソル(Me, True)

            dlg進行状況 = New d請求計算_進行状況()
            dlg進行状況.Cancel_Button.Visible = False
            dlg進行状況.Show()

            adoObj = fc.AdoObj_Upd
            is更新成功 = adoObj.LockありのDB更新(AddressOf f_updateProc)
            If is更新成功 Then

                dlg進行状況.lblMsg.Text = "処理中です..."
                dlg進行状況.lblMsg.Refresh()
                dlg進行状況.pbar進行状況.Value = 0
                dlg進行状況.pbar進行状況.Refresh()

                fc._DoEvents()


                'データの更新
                Dim 月展開モード As c請求_ReCalculator.月展開モード_予定または両方 = If(mIs実績にも反映, c請求_ReCalculator.月展開モード_予定または両方.予定と実績, c請求_ReCalculator.月展開モード_予定または両方.プランのみ)

                ' Recalculates billing for every selected recipient from the target month's first
                ' day, in plan-only or plan-and-actual mode.
                c請求_ReCalculator.s_Calc請求計算(選択済み_FK_利用者_リスト.ToArray, fc.d日付関係.西暦YM_Int2Date月初(対象年月YYYYMM_Int), -1, dlg進行状況, 月展開モード, Nothing, Nothing)

                For Each FK_利用者 As String In 選択済み_FK_利用者_リスト
                    mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, True)
                Next


                If 0 < m医療訪問看護_人数 Then
                    If mIs実績にも反映 Then
                        dlg進行状況.lblMsg.Text = "【医療訪問看護】の処理中です..."
                        dlg進行状況.lblMsg.Refresh()
                        dlg進行状況.pbar進行状況.Value = 0
                        dlg進行状況.pbar進行状況.Maximum = m医療訪問看護_人数
                        dlg進行状況.pbar進行状況.Refresh()
                        fc._DoEvents()


                        For Each FK_利用者 As String In 選択済み_FK_利用者_リスト

                            Dim 月展開_利用者 As c月展開用_利用者 = Nothing
                            If Not m全利用者_月展開データ_リスト.TryGetValue(FK_利用者, 月展開_利用者) Then
                                Continue For
                            End If
                            ' Recipients without a previous medical main are skipped; the progress
                            ' maximum is m医療訪問看護_人数.
                            If "" = 月展開_利用者.前月以前_月単位メイン_医療.FK_利用者 Then
                                Continue For
                            End If
                            Dim 利用者_cr As cCashRiyosya
                            利用者_cr = mCashManager.Get利用者情報(FK_利用者)

                            dlg進行状況.pbar進行状況.Value += 1
                            dlg進行状況.lblMsg.Text = 利用者_cr.simei & " さん を計算しています... (" & dlg進行状況.pbar進行状況.Value & "/" & dlg進行状況.pbar進行状況.Maximum & ")"
                            dlg進行状況.lblMsg.Refresh()
                            dlg進行状況.pbar進行状況.Refresh()
                            fc._DoEvents()

                            '医療のメインキーはFK_利用者_対象年月YYYYMM_0
                            Dim 医療キー As String
                            医療キー = FK_利用者 & "_" & 対象年月YYYYMM_Int & "_0"

                            Dim 医療_請求_利用者情報 As New c医療_請求_利用者情報
                            医療_請求_利用者情報.InitLoad(FK_利用者, fc.d日付関係.西暦YM_Int2Date月初(対象年月YYYYMM_Int), FCLib.en.請求_初期DB読込み_オプション.請求_確定_複写するDBのみ, 医療キー, 医療キー, True)

                            医療_請求_利用者情報.calc請求計算_医療()
                            医療_請求_利用者情報.Calc医療_請求計算_利用者請求書など(FCLib.en.プランまたは実績.実績)

                            Dim 実績月単位 As FCLib.cAdo

                            ' The calculated totals are saved into every actual medical monthly
                            ' row whose main key is the recipient's key, target month and 0.
                            For Each 実績月単位 In New SelectUpdate(c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), _
                                                                     String.Format("[FK_メイン] = '{0}'", 医療キー), adoObj)

                                With 医療_請求_利用者情報
                                    .DB月単位情報_実績.請求金額 = ._合計_請求金額
                                    .DB月単位情報_実績.保険給付額 = ._合計_保険分
                                    .DB月単位情報_実績.公費請求額 = ._合計_公費分
                                    .DB月単位情報_実績.利用者負担額 = ._合計_利用者負担分
                                    .DB月単位情報_実績.SaveData_Ado(実績月単位, True)
                                End With


                                実績月単位.Update()
                            Next

                            mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, True)

                        Next
                    End If
                End If


            End If

            Run.メインフレームForm.RefreshTimer()
            dlg進行状況.Close()
            dlg進行状況 = Nothing
            Return is更新成功
        End Using


    End Function
    ''' <summary>
    ''' Progress dialog shared by f_saveData and f_updateProc; it exists only during a save.
    ''' </summary>
    Private dlg進行状況 As d請求計算_進行状況
    ''' <summary>
    ''' Rebuilt on every checkbox change from the checked rows found in the full candidate list.
    ''' f_updateProc iterates it, so it must match 選択済み_FK_利用者_リスト.
    ''' </summary>
    Private m更新対象_利用者データ_リスト As Dictionary(Of String, c月展開用_利用者)
    Private m医療訪問看護_人数 As Integer

    ''' <summary>
    ''' For each selected recipient, deletes the target month's non-trial plan rows and all actual
    ''' rows, then writes the copied main, weekly rows, welfare and night-visit rows and the
    ''' weekly-to-monthly expansion. Actual rows are written too when chosen and no
    ''' medical-instruction block applies. The medical manager then writes the medical part. Always
    ''' returns True.
    ''' </summary>
    Private Function f_updateProc(ByVal adoObj As FCLib.cAdo) As Boolean

        With Me.dlg進行状況.pbar進行状況
            .Value = 0
            .Maximum = Me.m更新対象_利用者データ_リスト.Count
            .Refresh()
        End With

        Dim i利用者_月展開の進捗数 As Integer = 0

        Dim i1利用者変数_月展開データkv As KeyValuePair(Of String, c月展開用_利用者)
        For Each i1利用者変数_月展開データkv In Me.m更新対象_利用者データ_リスト
            Dim 月展開 As c月展開用_利用者
            i利用者_月展開の進捗数 += 1
            Me.dlg進行状況.pbar進行状況.Value = i利用者_月展開の進捗数
            dlg進行状況.pbar進行状況.Refresh()
            Me.dlg進行状況.lblMsg.Text = String.Format("利用者 {0} さんのデータを作成しています... ({1}/{2})", _
                                                        i1利用者変数_月展開データkv.Value.cr.simei, _
                                                        i利用者_月展開の進捗数, _
                                                        dlg進行状況.pbar進行状況.Maximum _
                                                        )
            dlg進行状況.lblMsg.Refresh()
            fc._DoEvents()


            月展開 = i1利用者変数_月展開データkv.Value

            Dim sqlNotIn As cSqlString
            If "" = 月展開.cr.PK_Key Then
                月展開.ログ = "FK_利用者が未設定"
                Continue For
            End If

            If 200000 > 月展開.月展開_対象年月YYYYMM_Int Then
                月展開.ログ = "不正な対象年月 - (" & 月展開.月展開_対象年月YYYYMM_Int & ")"
                Continue For
            End If

            '試算のプランは残す
            sqlNotIn = New cSqlString
            ' Collects the target month's trial plan keys for all recipients; those plans and
            ' their rows are excluded from deletion.
            For Each row In New SelectAll("T_予定管理_月単位情報", String.Format("[ケアプラン_対象年月] = '{0}' And [ケアプラン_状態] = '試算'", 月展開.月展開_対象年月YYYYMM_Int), "", adoObj)
                sqlNotIn.Add(row.GetString("PK_プラン_メイン"), "'", ",", "")
            Next

            Dim where_PK_プラン As String
            Dim where_FK_プラン As String
            Dim where_FK_メイン As String

            where_PK_プラン = Replace(sqlNotIn.Text("PK_プラン_メイン", True, False), "In (", " Not In (")
            where_FK_プラン = Replace(where_PK_プラン, "PK_プラン_メイン", "FK_プラン_メイン")
            where_FK_メイン = Replace(where_PK_プラン, "PK_プラン_メイン", "FK_メイン")

            Dim strLikeプラン As String
            Dim strReplaceプラン As String

            ' With key U1 and 202404, the pattern is U1_202404_% and the new plan key is
            ' U1_202404_0, or U1_202404_1 when the _0 key belongs to a trial plan.
            strLikeプラン = 月展開.cr.PK_Key & "_" & 月展開.月展開_対象年月YYYYMM_Int & "_%"

            strReplaceプラン = Mid(strLikeプラン, 1, Len(strLikeプラン) - 1) & "0"
            If Not "" = sqlNotIn.Find(strReplaceプラン) Then
                strReplaceプラン = Mid(strReplaceプラン, 1, Len(strReplaceプラン) - 1) & "1"
            End If

            '当月の既存データを削除する
            For Each param In {CType({"T_予定管理_月単位情報", "PK_プラン_メイン"}, String()), _
                            CType({"T_実績管理_月単位情報", "PK_実績_メイン"}, String()), _
                            CType({"T_予定管理_居宅週間", "FK_プラン_メイン"}, String()), _
                            CType({"T_予定管理_居宅月間", "FK_プラン_メイン"}, String()), _
                            CType({"T_実績管理_居宅_月間", "FK_実績_メイン"}, String()), _
                            CType({"T_予定管理_単位数管理", "FK_メイン"}, String()), _
                            CType({"T_実績管理_単位数管理", "FK_メイン"}, String()), _
                            CType({c医療_週間DB_データ._TBL名, "FK_メイン"}, String()), _
                            CType({c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.予定), "FK_メイン"}, String()), _
                            CType({c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.実績), "FK_メイン"}, String()), _
                            CType({c医療_請求_公費負担額調整DBデータ.TBL名(), "FK_メイン"}, String()), _
                            CType({c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.予定), "FK_メイン"}, String()), _
                            CType({c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.実績), "FK_メイン"}, String()) _
                           }


                ' Every table is cleared by the recipient-month pattern. The trial-plan exclusion
                ' applies only to the plan-side care and medical tables, so actual rows are
                ' deleted regardless. Each row is logged before it is deleted.
                Dim Cond As String = "[" & param(1) & "] Like '" & strLikeプラン & "'"
                Select Case param(0)
                    Case "T_予定管理_月単位情報", "T_予定管理_居宅月間", "T_予定管理_居宅週間"
                        If Not sqlNotIn.IsEmpty Then
                            If param(0) = "T_予定管理_月単位情報" Then
                                Cond &= where_PK_プラン
                            Else
                                Cond &= where_FK_プラン
                            End If
                        End If
                    Case c医療_請求_月単位情報._TBL名(FCLib.en.プランまたは実績.予定), c医療_月間DB_データ._TBL名(FCLib.en.プランまたは実績.予定), c医療_週間DB_データ._TBL名
                        If Not sqlNotIn.IsEmpty Then
                            Cond &= where_FK_メイン
                        End If
                End Select

                For Each row In New SelectUpdate(param(0), Cond, adoObj)
                    cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(row, "")
                    row.Delete()
                    row.Update()
                Next
            Next

            ' A fresh billing context for the target month, re-read from the database, collects
            ' the rows to be written.
            Dim mj月単位計算対象の利用者 As New c請求_利用者情報(en.請求計算方式.利用提供票別表_方式)
            mj月単位計算対象の利用者.InitLoad(月展開.cr.PK_Key, _
                                          fc.d日付関係.西暦YM_Int2Date月初(月展開.月展開_対象年月YYYYMM_Int), _
                                          FCLib.en.請求_初期DB読込み_オプション.請求_DB再読込, _
                                          False _
                                         )
            ' The care part is written only when it is not blocked; the medical update at the end
            ' of the loop runs in both cases.
            If Not 月展開.Is介護スケジュール_展開不可 Then

                ' The base main becomes the new plan with a new key, recipient, month and 暫定
                ' state. With actuals chosen and no medical block, it is 確定 and locked per the
                ' initial settings. Care-manager data comes from the recipient, and the listed
                ' support add-ons are cleared.
                mj月単位計算対象の利用者.DB月単位情報_プラン = 月展開.前月以前_月単位メイン
                With mj月単位計算対象の利用者.DB月単位情報_プラン

                    .更新キー = Guid.NewGuid.ToString
                    .PK_XXメイン = strReplaceプラン
                    .FK_利用者 = 月展開.cr.PK_Key
                    .XX_対象年月 = 月展開.月展開_対象年月YYYYMM_Int
                    .XX_状態 = "暫定"
                    .確定済フラグ = False

                    If mIs実績にも反映 AndAlso _
                        Not 月展開.Is医療_指示書期間なしのため実績作成不可 AndAlso _
                        Not 月展開.Is医療_指示書期間外医療あり実績作成不可 Then
                        .XX_状態 = "確定"
                        .確定済フラグ = mCashManager.m初期値情報.予定_初期値_確定ロック
                    End If
                    .ケアプラン_担当者コード = 月展開.cr.TantosyaId
                    .ケアプラン_専門員番号 = 月展開.cr.TantosyaSenmoninNo

                    Dim t担当者 As cデータ_ログイン = mCashManager.Get職員情報(月展開.cr.TantosyaId)

                    .ケアプラン_担当者名 = t担当者.氏名

                    .居宅介護支援_初回加算 = ""
                    .退院_退所加算 = ""
                    .入院時連携加算 = ""
                    .緊急時カンファレンス連携加算 = ""
                    .小規模多機能連携加算 = ""
                    .看護小規模連携加算 = ""
                    .H15_43_運営基準減算 = ""
                    .居宅介護支援_ターミナルケア加算 = ""

                End With

                For Each 予定月単位 As FCLib.cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                    予定月単位.Append()
                    mj月単位計算対象の利用者.DB月単位情報_プラン.SaveData_Ado(予定月単位, FCLib.en.プランまたは実績.予定)
                Next

                ' The same main object is reused for the actual with a new 更新キー and 確定 state. In
                ' 居宅支援 mode the actual can start as 暫定 per initial settings. With the not-billed
                ' default on, and not in support-only mode, the not-billed flag is True when any
                ' weekly row uses an own office or medical data is copyable.
                If mIs実績にも反映 AndAlso _
                   Not 月展開.Is医療_指示書期間なしのため実績作成不可 AndAlso _
                   Not 月展開.Is医療_指示書期間外医療あり実績作成不可 Then

                    With mj月単位計算対象の利用者.DB月単位情報_プラン

                        .更新キー = Guid.NewGuid.ToString
                        .XX_状態 = "確定"
                        .請求外フラグ = False

                        If fc.Is居宅支援モード Then
                            If mCashManager.m初期値情報.実績_初期値_暫定 Then
                                .XX_状態 = "暫定"
                            End If
                        End If
                        If Not (fc_.Is居宅介護支援のみ) And mCashManager.m初期値情報.実績_初期値_請求対象外 Then
                            Dim iCount As Integer
                            If 0 >= 月展開.前月以前_週間スケジュール_リスト.Where(Function(d As c週間DB_データ) cCashJigyosyo.Is自社_FK_事業所(Mid(d.対象_サービス種類, 1, 2), d.FK_サービス事業所)).Count _
                                AndAlso Not 月展開.is医療_次月へ複写可能 Then
                                iCount = 0
                            Else
                                iCount = 1
                            End If
                            .請求外フラグ = iCount <> 0
                        End If

                    End With

                    For Each 実績月単位 As FCLib.cAdo In New SelectAppend("T_実績管理_月単位情報", adoObj)
                        実績月単位.Append()
                        mj月単位計算対象の利用者.DB月単位情報_プラン.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
                        mj月単位計算対象の利用者.DB月単位情報_プラン.SaveData_Ado(実績月単位, FCLib.en.プランまたは実績.実績)
                    Next

                End If

                ' Values from the last type-71 weekly row, taken from the row or as 1なし when the
                ' office lacks the setting. -1 and "" mean nothing was captured, and the
                ' night-visit monthly row then keeps its own values.
                Dim i小規模多機能の限度日数利用者情報_Key As Integer
                Dim s訪問看護事業所_1と3が違うの基づくFK_事業所 As String
                Dim i小規模多機能の複合サービス加算数 As String

                i小規模多機能の限度日数利用者情報_Key = -1
                s訪問看護事業所_1と3が違うの基づくFK_事業所 = ""
                i小規模多機能の複合サービス加算数 = ""


                If 月展開.前月以前_週間スケジュール_リスト Is Nothing Then 月展開.前月以前_週間スケジュール_リスト = New List(Of c週間DB_データ)
                For Each w週間1行DB_データ As c週間DB_データ In 月展開.前月以前_週間スケジュール_リスト

                    With w週間1行DB_データ

                        ' Comprehensive-program rows are left out when their check failed, while
                        ' the recipient's other rows are still written.
                        If c請求_基本.Is総合事業サービス種類(.対象_サービス種類) Then
                            If 月展開.Is総合事業_展開不可 Then
                                Continue For
                            End If
                        End If

                        .更新キー = Guid.NewGuid.ToString

                        .FK_プラン_メイン = strReplaceプラン
                        .FK_利用者 = 月展開.cr.PK_Key

                        .PK_プラン_居宅週間 = w週間1行DB_データ(月展開.cr.simei)

                        ' Helper assignments are cleared, and one-time add-ons such as first-visit
                        ' and discharge guidance are reset to '1.なし' in the copy. The first-visit
                        ' add-on is reset only when its number is above 1.
                        .Setヘルパーアサイン情報(Nothing)

                        If .is訪問介護or訪問型() AndAlso 1 < fc.ToInt(.対象_11_初回加算, False) Then
                            .対象_11_初回加算 = "1.なし"
                        End If
                        If 13 = fc.ToInt(.対象_サービス種類, False) OrElse 63 = fc.ToInt(.対象_サービス種類, False) Then
                            .対象_13_初回加算 = "1.なし"
                            .対象_13_退院時共同指導加算 = "1.なし"
                            .対象_13_退院時共同指導加算_指導日 = Nothing
                            .対象_13_介護連携強化加算 = "1.なし"
                            .対象_13_介護連携強化加算_出席日 = Nothing

                        End If
                        If 76 = fc.ToInt(.対象_サービス種類, False) OrElse 77 = fc.ToInt(.対象_サービス種類, False) Then
                            .対象_7X_小規模多機能_初期加算 = "1.なし"
                            .対象_7X_退院時共同指導加算 = "1.なし"
                            .対象_7X_退院時共同指導加算_指導日 = Nothing
                        End If
                        If 14 = fc.ToInt(.対象_サービス種類, False) OrElse 64 = fc.ToInt(.対象_サービス種類, False) Then
                            .対象_14_訪問介護連携加算 = "1.なし"
                        End If

                        If 71 = .Intサービス種類 Then
                            Dim jigyosyo As cCashJigyosyo
                            jigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                            If cVal.Isなし(jigyosyo.f_Get事象優先_事業所体制_地域密着_市町村独自加算(.Intサービス種類, 月展開.月展開_対象年月YYYYMM_Int)) Then
                                i小規模多機能の限度日数利用者情報_Key = fc.ToInt(cVal._1なし(), False)
                            Else
                                i小規模多機能の限度日数利用者情報_Key = .対象_71_夜間訪問_市町村独自加算
                            End If


                            If cVal.Isなし(jigyosyo.f_Get事象優先_事業所体制_夜間訪問_２４時間通報対応加算(.Intサービス種類, 月展開.月展開_対象年月YYYYMM_Int)) Then
                                s訪問看護事業所_1と3が違うの基づくFK_事業所 = cVal._1なし()
                            Else
                                s訪問看護事業所_1と3が違うの基づくFK_事業所 = .対象_71_夜間訪問_２４時間通報対応加算
                            End If

                            If cVal.Isなし(jigyosyo.f_Get事象優先_事業所体制_サービス提供体制加算(.Intサービス種類, 月展開.月展開_対象年月YYYYMM_Int)) Then
                                i小規模多機能の複合サービス加算数 = cVal._1なし()
                            Else
                                i小規模多機能の複合サービス加算数 = .対象_XX_サービス提供体制強化加算
                            End If

                        End If

                        .対象_XX_栄養スクリーニング加算 = "1.なし"

                        ' Non-insured rows take their master from the 201910 table for months from
                        ' 201910 on, and a blank name is filled from it. For exactly 201910,
                        ' prices are cleared and name and unit are taken from the master, or set
                        ' to Nothing when the master has no code.
                        If "99" = Mid(.対象_サービス種類, 1, 2) Then
                            '週間の保険外
                            Dim 仮保険外サービスDB As cデータ_登録_保険外サービスBase = get保険外サービス(.対象_99_保険外コード, 月展開.月展開_対象年月YYYYMM_Int)

                            If "" = .対象_サービスコード名称 Then .対象_サービスコード名称 = 仮保険外サービスDB.課金名称

                            If 月展開.月展開_対象年月YYYYMM_Int = 201910 Then
                                .対象_99_単価本体 = ""
                                .対象_99_単価 = ""
                                If "" = 仮保険外サービスDB.課金コード Then
                                    .対象_サービスコード名称 = Nothing
                                    .対象_99_サービス単位 = Nothing
                                Else
                                    .対象_サービスコード名称 = 仮保険外サービスDB.課金名称
                                    .対象_99_サービス単位 = 仮保険外サービスDB.料金計算単位
                                End If
                            End If

                            '保険外チェック注意へのデータ追加
                            If 仮保険外サービスDB.課金コード = "" Then
                                Dim vData0 As New c保険外チェック注意データ
                                vData0.利用者名 = 月展開.cr.simei
                                vData0.曜日 = .対象_曜日
                                Select Case .対象_99_時間指定区分
                                    Case "1.なし"
                                        vData0.時間 = "時間指定なし"
                                    Case "2.あり"
                                        vData0.時間 = fc.d日付関係.時間HM(.サービス開始日時, False) & "～" & fc.d日付関係.時間HM(.サービス終了日時, False)
                                End Select
                                vData0.保険外情報 = "保険外サービスコード：" & .対象_サービスコード
                                a保険外_前月からのスケジュール複写Manager.AddData保険外コード注意(vData0)
                            End If

                            ' A unit starting with '3' with no price set adds a fee-setting note
                            ' for the manager to show after saving.
                            Select Case Strings.Left(.対象_99_サービス単位, 1)
                                Case "3"    'パーセント
                                    If .対象_99_単価 = "" Then
                                        Dim vData1 As New c保険外チェック注意データ
                                        vData1.利用者名 = 月展開.cr.simei
                                        vData1.曜日 = .対象_曜日
                                        Select Case .対象_99_時間指定区分
                                            Case "1.なし"
                                                vData1.時間 = "時間指定なし"
                                            Case "2.あり"
                                                vData1.時間 = fc.d日付関係.時間HM(.サービス開始日時, False) & "～" & fc.d日付関係.時間HM(.サービス終了日時, False)
                                        End Select
                                        vData1.保険外情報 = .対象_サービスコード & "：" & .サービスコード名称
                                        a保険外_前月からのスケジュール複写Manager.AddData保険外料金設定注意(vData1)
                                    End If

                            End Select
                        End If

                    End With

                    mj月単位計算対象の利用者.DB週間プラン_リスト.Add(w週間1行DB_データ)
                Next

                ' The append loop writes every collected weekly row, each with a new-entry log.
                For Each 週間Ado As FCLib.cAdo In New SelectAppend("T_予定管理_居宅週間", adoObj)
                    For Each 週間 As c週間DB_データ In mj月単位計算対象の利用者.DB週間プラン_リスト
                        週間Ado.Append()
                        週間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
                        週間.SaveData_Ado(週間Ado)
                        週間Ado.Update()
                    Next
                Next

                If 月展開.前月以前_福祉用具スケジュール_リスト Is Nothing Then 月展開.前月以前_福祉用具スケジュール_リスト = New List(Of c月間DB_データ)

                For Each 月間 As c月間DB_データ In 月展開.前月以前_福祉用具スケジュール_リスト
                    With 月間
                        .更新キー = Guid.NewGuid.ToString
                        .FK_XXメイン = strReplaceプラン
                        .FK_利用者 = 月展開.cr.PK_Key
                        ' Welfare rows are stretched over the whole target month and their
                        ' transport fee is zeroed.
                        .サービス開始日時 = fc.d日付関係.西暦YM_Int2Date月初(月展開.月展開_対象年月YYYYMM_Int)
                        .サービス終了日時 = fc.d日付関係.月末_最終時間(fc.d日付関係.西暦YM_Int2Date月末(月展開.月展開_対象年月YYYYMM_Int))
                        .課金_17_運搬費 = 0

                        '福祉用具の貸与価格
                        Dim vDB月間福祉用具 As cデータ_登録_用具貸与
                        ' For a 201910 rental, a copied price equal to the old master price moves
                        ' to the new master price. A different price keeps its value and is
                        ' reported as individually set; a missing new price is reported as not
                        ' set.
                        If fc.d日付関係.西暦YM_Int(.サービス開始日時) = 201910 Then
                            vDB月間福祉用具 = mCashManager.Get用具貸与情報(.対象_17_登録コード)
                            If Not "" = vDB月間福祉用具.登録コード Then
                                Dim i前月の貸与事業者 As Boolean = False
                                Dim i貸与価格未設定 As Boolean = False

                                If String.IsNullOrEmpty(vDB月間福祉用具.価格_201910) Then
                                    '最初から未設定
                                    i貸与価格未設定 = True
                                End If

                                If .対象_17_貸与品の価格 = fc.ToInt(Trim(vDB月間福祉用具.価格), False) Then
                                    If Not String.IsNullOrEmpty(vDB月間福祉用具.価格_201910) Then
                                        .対象_17_貸与品の価格 = fc.ToInt(Trim(vDB月間福祉用具.価格_201910), False)
                                    End If
                                Else
                                    '価格変更ありの場合　何もしない
                                    i前月の貸与事業者 = True
                                End If

                                If i貸与価格未設定 OrElse i前月の貸与事業者 Then

                                    For Each t As c福祉用具_前月からのスケジュール複写Manager.複写価格区分 In [Enum].GetValues(GetType(c福祉用具_前月からのスケジュール複写Manager.複写価格区分))
                                        Dim c As New c福祉用具_複写データ
                                        c.FK_利用者 = .FK_利用者

                                        c.商品コード = .対象_17_商品コード
                                        c.商品名 = .対象_17_商品名
                                        c.価格 = vDB月間福祉用具.価格
                                        c.価格_201910 = vDB月間福祉用具.価格_201910
                                        If i貸与価格未設定 AndAlso t = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.新価格未設定 Then
                                            c.区分 = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.新価格未設定
                                            a福祉用具_前月からの一括スケジュール複写Manager.AddData(c)

                                        ElseIf i前月の貸与事業者 AndAlso t = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.個別価格設定 Then

                                            c.複写元の価格 = .対象_17_貸与品の価格

                                            c.区分 = c福祉用具_前月からのスケジュール複写Manager.複写価格区分.個別価格設定
                                            a福祉用具_前月からの一括スケジュール複写Manager.AddData(c)

                                        End If
                                    Next
                                End If
                            End If
                        End If
                    End With

                    mj月単位計算対象の利用者.DB月間プラン_リスト.Add(月間)
                Next

                If Not 月展開.前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then
                    With 月展開.前月以前_夜間訪問介護_基本_スケジュール
                        .更新キー = Guid.NewGuid.ToString
                        .FK_XXメイン = strReplaceプラン
                        .FK_利用者 = 月展開.cr.PK_Key
                        .サービス開始日時 = fc.d日付関係.西暦YM_Int2Date月初(月展開.月展開_対象年月YYYYMM_Int)
                        .サービス終了日時 = fc.d日付関係.月末_最終時間(fc.d日付関係.西暦YM_Int2Date月末(月展開.月展開_対象年月YYYYMM_Int))

                        ' Type-71 rows take the captured weekly values. Other rows take the
                        ' office's values, with the municipal add-on lowered by one when positive,
                        ' so an office value of 2 is stored as 1.
                        If 71 = .Intサービス種類 Then

                            If Not i小規模多機能の限度日数利用者情報_Key < 0 Then .対象_71_夜間訪問_市町村独自加算 = i小規模多機能の限度日数利用者情報_Key
                            If Not "" = s訪問看護事業所_1と3が違うの基づくFK_事業所 Then .対象_71_夜間訪問_２４時間通報対応加算 = s訪問看護事業所_1と3が違うの基づくFK_事業所
                            If Not "" = i小規模多機能の複合サービス加算数 Then .対象_XX_サービス提供体制強化加算 = i小規模多機能の複合サービス加算数

                        Else

                            Dim jigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                            .対象_71_夜間訪問_市町村独自加算 = fc.ToInt(jigyosyo.f_Get事象優先_事業所体制_地域密着_市町村独自加算(.Intサービス種類, 0), False)
                            If 0 < .対象_71_夜間訪問_市町村独自加算 Then .対象_71_夜間訪問_市町村独自加算 -= 1
                            .対象_XX_サービス提供体制強化加算 = jigyosyo.f_Get事象優先_事業所体制_サービス提供体制加算(.Intサービス種類, 0)
                        End If
                    End With
                    mj月単位計算対象の利用者.DB月間プラン_リスト.Add(月展開.前月以前_夜間訪問介護_基本_スケジュール)
                End If

                '週間から月間を展開する
                If mj月単位計算対象の利用者.DB週間プラン_リスト Is Nothing Then mj月単位計算対象の利用者.DB週間プラン_リスト = New List(Of c週間DB_データ)
                ' Each weekly row is expanded into the month's monthly rows, which join the
                ' welfare and night-visit rows; every monthly row then gets a new key and the new
                ' plan.
                For Each 週間 As c週間DB_データ In mj月単位計算対象の利用者.DB週間プラン_リスト
                    Dim 月間スケジュール_生成 As List(Of c月間DB_データ)
                    月間スケジュール_生成 = c月間DB_データ.Do週月展開(週間, mj月単位計算対象の利用者)
                    For Each 月間 As c月間DB_データ In 月間スケジュール_生成
                        mj月単位計算対象の利用者.DB月間プラン_リスト.Add(月間)
                    Next
                Next

                If mj月単位計算対象の利用者.DB月間プラン_リスト Is Nothing Then mj月単位計算対象の利用者.DB月間プラン_リスト = New List(Of c月間DB_データ)
                For Each 月間 As c月間DB_データ In mj月単位計算対象の利用者.DB月間プラン_リスト
                    With 月間
                        .更新キー = Guid.NewGuid.ToString
                        .FK_XXメイン = strReplaceプラン
                        .FK_利用者 = 月展開.cr.PK_Key
                    End With
                Next
                For Each 月間Ado As FCLib.cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
                    For Each 月間 As c月間DB_データ In mj月単位計算対象の利用者.DB月間プラン_リスト
                        月間Ado.Append()
                        月間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
                        月間.SaveData_Ado(月間Ado, FCLib.en.プランまたは実績.予定)
                        月間Ado.Update()
                    Next
                Next


                ' The actual list is the same list object as the plan's monthly rows. It is
                ' filtered by start and end records and given bathing and training data, then
                ' written with new keys and add-on data for the form's month.
                If mIs実績にも反映 AndAlso _
                   Not 月展開.Is医療_指示書期間なしのため実績作成不可 AndAlso _
                   Not 月展開.Is医療_指示書期間外医療あり実績作成不可 Then

                    Dim 月間スケジュール_リスト As List(Of c月間DB_データ)
                    月間スケジュール_リスト = mj月単位計算対象の利用者.DB月間プラン_リスト
                    mj月単位計算対象の利用者.f_Remove月間スケジュール_リストByサービス開始終了_記録データ(月間スケジュール_リスト, fc.d日付関係.西暦YM_Int2Date月初(対象年月YYYYMM_Int), False)
                    mj月単位計算対象の利用者.f_Set月間スケジュール_リストBy入浴介助記録データ(月間スケジュール_リスト, True)
                    mj月単位計算対象の利用者.f_Set月間スケジュール_リストBy機能訓練記録データ(月間スケジュール_リスト, True)

                    For Each 月間 As c月間DB_データ In 月間スケジュール_リスト
                        With 月間
                            .更新キー = Guid.NewGuid.ToString
                            .Set付帯サービス情報(Me.対象年月YYYYMM_Int)
                        End With
                    Next

                    For Each 実績月間Ado As FCLib.cAdo In New SelectAppend("T_実績管理_居宅_月間", adoObj)
                        For Each 月間 As c月間DB_データ In 月間スケジュール_リスト
                            実績月間Ado.Append()
                            月間.ログ更新情報 = cデータ_基本.f_Appendログ更新情報_ログ内容はString型("", "<一括展開の新規>")
                            月間.SaveData_Ado(実績月間Ado, FCLib.en.プランまたは実績.実績)
                            実績月間Ado.Update()
                        Next
                    Next

                End If

            End If

            ' Medical schedules are written for every recipient in the loop, whether or not the
            ' care part was blocked.
            a医療_前月からの一括スケジュール複写Manager.update対象月のスケジュール(mj月単位計算対象の利用者, 月展開, strReplaceプラン, mIs実績にも反映, adoObj)
        Next


        ' In 居宅支援 mode, support actual events are created for the target month after all
        ' recipients are written, and the cache is refreshed only when any were appended.
        If fc.Is居宅支援モード Then

            Dim o居宅介護支援_実績事項Creater As New c居宅介護支援_実績事象Creater

            o居宅介護支援_実績事項Creater.createWith事業所の体制値(adoObj, fc.d日付関係.月初(Me.対象年月YYYYMM_Int))
            If o居宅介護支援_実績事項Creater.isAppend_実績事象 Then mCashManager.Update管理情報_実績事象(adoObj)

        End If
        Return True


    End Function
    ''' <summary>
    ''' Sets every shown row's default check from whether the button text contains 入れる; blocked rows
    ''' always end unchecked. It then flips the text and redraws the list.
    ''' </summary>
    Private Sub btn全員のチェックEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn全員のチェック.Click
        Dim lst As c一覧ComboData
        Dim o月展開データ As c月展開用_利用者
        For Each lst In My一覧SelectList1.Items
            o月展開データ = Nothing
            If m画面表示用_利用者リスト.TryGetValue(lst.内部キー, o月展開データ) Then
                If o月展開データ.Is月展開_不可 Then
                    o月展開データ.Isデフォルト_月展開可能 = False
                Else
                    o月展開データ.Isデフォルト_月展開可能 = (0 < InStr(btn全員のチェック.Text, "入れる"))
                End If
            End If
        Next
        If 0 < InStr(btn全員のチェック.Text, "入れる") Then
            btn全員のチェック.Text = Replace(btn全員のチェック.Text, "入れる", "はずす")
        Else
            btn全員のチェック.Text = Replace(btn全員のチェック.Text, "はずす", "入れる")
        End If
        Me.s_make一覧表示リスト()

    End Sub
    Private Function f_is検索対象の利用者() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Clears the selection and redraws each display record, checked only when copyable and checked
    ''' by default. It then calls the checkbox handler with Index -1 and no object, which only
    ''' recounts.
    ''' </summary>
    Private Sub s_make一覧表示リスト()
        Me.選択済み_FK_利用者_リスト.Clear()
        Dim c As c一覧ComboData

        With Me.My一覧SelectList1
            Dim col As Color

            .ListClear()
            .Isチェックされたら選択行とみなす = True

            col = Color.Black

            .BeginUpdate()

            Dim itemYuko As c月展開用_利用者
            Dim N As Integer
            For Each kvpD In m画面表示用_利用者リスト
                itemYuko = kvpD.Value
                col = Color.Black

                If itemYuko.Is月展開_不可 Then
                    col = Color.FromArgb(&HC0, 0, 0)
                End If

                N = 20
                Dim b As Boolean = Not (itemYuko.Is月展開_不可 OrElse Not itemYuko.Isデフォルト_月展開可能)

                c = f_make一行データ(b, itemYuko)
                .Items.Add(c)
            Next

            .EndUpdate()
            Me.My一覧SelectList1_MyCheckBoxClick(-1, Nothing)

        End With

    End Sub
    ''' <summary>
    ''' Builds one list row with a checkbox column, the reading initial and name, a status and a
    ''' comment area. The status is 再作成 or 作成済み for an existing plan depending on the check, and
    ''' 新規作成 otherwise. The comment area shows the comment, or labels for the data kinds to copy.
    ''' Without a comprehensive block, the labels sit at x 220, 262, 327, 432 and 512.
    ''' </summary>
    Private Function f_make一行データ(ByVal isCheck As Boolean, ByVal i利用者データ As c月展開用_利用者) As c一覧ComboData
        Dim w As Integer
        Dim c As c一覧ComboData

        Dim cl As Color
        Dim col As Color
        Dim s As String
        c = New c一覧ComboData(isCheck, "", "", i利用者データ.cr.PK_Key)

        col = Color.Black
        If i利用者データ.Is月展開_不可 Then
            col = Color.FromArgb(&HC0, 0, 0)
        End If
        w = 20
        cl = Color.Blue
        s = ""
        c._MyAddItem(s, True, col, w)

        ' The first character of the reading, widened and turned into hiragana, precedes the name;
        ' the result is cut to 16 half-width characters.
        s = Mid(StrConv(StrConv(i利用者データ.cr.simeiKana, VbStrConv.Wide), Microsoft.VisualBasic.VbStrConv.Hiragana), 1, 1)
        s &= " " & i利用者データ.cr.simei
        c._MyAddItem(fc.s文字関係.Mid_半角文字数指定(s, 16, True), False, col, w)

        w = 140
        s = ""
        If i利用者データ.Is月展開_不可 Then
            cl = col
        ElseIf i利用者データ.Is当月分が既に存在する Then
            cl = Color.Blue
            If isCheck Then
                s = "【 再作成 】"
            Else
                s = "（作成済み）"
            End If
        Else
            cl = Color.Blue
            s = "【新規作成】"
        End If

        c._MyAddItem(s, True, cl, w)

        w = 220
        If Not "" = i利用者データ.コメント Then
            If i利用者データ.Is月展開_不可 Then
                cl = col
            Else
                cl = Color.Blue
            End If
        End If
        If i利用者データ.Is月展開_不可 Then
            s = i利用者データ.コメント
            c._MyAddItem(s, True, cl, w)
        ElseIf isCheck OrElse Not i利用者データ.Is当月分が既に存在する Then
            'チェック時
            'チェックなし　ただし当月分がないとき
            If Not i利用者データ.コメント = "" Then
                s = i利用者データ.コメント
                c._MyAddItem(s, True, cl, w)
            Else
                If Not i利用者データ.前月以前_週間スケジュール_リスト Is Nothing AndAlso 0 < i利用者データ.前月以前_週間スケジュール_リスト.Count Then
                    c._MyAddItem("週間", True, cl, w)
                End If

                w += 42

                If i利用者データ.Is総合事業_展開不可 Then
                    c._MyAddItem("総合事業展開不可", True, cl, w)
                    w += 110
                End If
                If Not i利用者データ.前月以前_福祉用具スケジュール_リスト Is Nothing AndAlso 0 < i利用者データ.前月以前_福祉用具スケジュール_リスト.Count Then
                    c._MyAddItem("福祉用具", True, cl, w)
                End If
                w += 65
                If Not i利用者データ.前月以前_夜間訪問介護_基本_スケジュール Is Nothing Then
                    c._MyAddItem("夜間訪問(基本)", True, cl, w)
                End If
                w += 105
                If i利用者データ.has医療_展開可能_週間スケジュール Then
                    c._MyAddItem("週間(医療)", True, cl, w)
                End If
                w += 80
                If i利用者データ.has医療_展開可能_情報提供療養費スケジュール Then
                    c._MyAddItem("情報提供療養費", True, cl, w)
                End If

            End If
        Else
            'チェックなし  既に当月分がある場合
            If i利用者データ.Is月展開_不可 Then
                s = i利用者データ.コメント
            Else
                If i利用者データ.Is当月分が既に存在する Then
                    s = "予定が存在します"
                End If
            End If
            c._MyAddItem(s, True, cl, w)
        End If
        Return c
    End Function
    ''' <summary>
    ''' For a real click, rejects checking a blocked row with its comment and unchecks it, then
    ''' redraws that row. It then rebuilds the selection, the update dictionary and the medical
    ''' count from all rows. The label shows the number of blocked rows as 選択不可.
    ''' </summary>
    Private Sub My一覧SelectList1_MyCheckBoxClick(ByVal Index As Integer, ByRef obj As c一覧ComboData) Handles My一覧SelectList1._MyCheckBoxClick
        Dim i1利用者データ As c月展開用_利用者
        If Not obj Is Nothing Then

            i1利用者データ = Nothing
            If Not m画面表示用_利用者リスト.TryGetValue(obj.内部キー, i1利用者データ) Then
                Exit Sub
            End If

            If Not f_is選択可能データ(i1利用者データ) Then

                If My一覧SelectList1.Items(Index).IsChecked Then
                    MsgBox("下記の理由により、選択できません。" & vbCr & vbCr & "「" & i1利用者データ.コメント & "」")
                    My一覧SelectList1.Items(Index).IsChecked = False
                End If
            End If

            Dim c1利用者項目 As c一覧ComboData
            c1利用者項目 = f_make一行データ(My一覧SelectList1.Items(Index).IsChecked, i1利用者データ)
            My一覧SelectList1.ListUpd(c1利用者項目, Index)

        End If
        Me.選択済み_FK_利用者_リスト.Clear()

        Dim cntNoCheck As Integer
        Dim cntYuko As Integer
        Dim cntCheck_全体 As Integer
        Dim cntCheck_可能 As Integer
        Dim cnt不可 As Integer

        cntNoCheck = 0
        cntYuko = 0
        cntCheck_全体 = 0
        cntCheck_可能 = 0
        cnt不可 = 0
        m更新対象_利用者データ_リスト = New Dictionary(Of String, c月展開用_利用者)


        Me.m医療訪問看護_人数 = 0

        For Each lst As c一覧ComboData In Me.My一覧SelectList1.Items


            i1利用者データ = Nothing
            If Me.m全利用者_月展開データ_リスト.TryGetValue(lst.内部キー, i1利用者データ) Then
                If i1利用者データ.Is月展開_不可 Then cntYuko += 1
            End If

            If lst.IsChecked Then
                cntCheck_全体 += 1
                Me.選択済み_FK_利用者_リスト.Add(lst.内部キー)

                i1利用者データ = Nothing
                If m全利用者_月展開データ_リスト.TryGetValue(lst.内部キー, i1利用者データ) Then
                    Me.m更新対象_利用者データ_リスト.Add(lst.内部キー, i1利用者データ)
                    If Not "" = i1利用者データ.前月以前_月単位メイン_医療.FK_利用者 Then

                        Me.m医療訪問看護_人数 += 1
                    End If
                End If
            Else
                cntNoCheck += 1
            End If
        Next
        Me.lbl件数.Text = String.Format("{0}件選択／全{1}件 (選択不可：{2}件)", cntCheck_全体, My一覧SelectList1.Items.Count, cntYuko)

        ' When no row is checked, the all-rows button is set back to 入れる.
        If cntCheck_全体 = 0 AndAlso 0 < cntNoCheck Then
            Me.btn全員のチェック.Text = Replace(Me.btn全員のチェック.Text, "はずす", "入れる")
        End If

    End Sub
    ''' <summary>
    ''' 選択可能な行データかどうかを返します
    ''' </summary>
    ''' <param name="item"></param>
    Private Function f_is選択可能データ(ByVal item As c月展開用_利用者) As Boolean
        With item
            Return Not .Is月展開_不可
        End With
    End Function


    ''' <summary>
    ''' Target months from 201910 on read the 201910 non-insured master; 201909 reads the older one.
    ''' </summary>
    Private Function get保険外サービス(ByVal cd As String, YM As Integer) As cデータ_登録_保険外サービスBase
        If YM >= 201910 Then
            Return mCashManager.Get保険外サービス情報_201910(cd)
        End If
        Return mCashManager.Get保険外サービス情報(cd)
    End Function
End Class
