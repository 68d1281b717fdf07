' Reads the speech-bubble screen's controls into the schedule billing object returned by
' スケジュール_請求_基本. InvokeScreen2Data first turns the calendar's selected days into a start and an end
' date-time and writes them to that object. The schedule kind picks the rule: per-visit outside
' insurance, period-based, or a single day with typed times. It then walks each add-on and
' reduction control group; each group sets a default text code in a variable declared outside this
' method, a checked control overrides it, and the result is copied to the billing object only when
' the control exists on this screen. Short-stay and day-service settings go to fields of specific
' schedule subclasses chosen by TypeOf checks, so a subclass not listed under a block keeps
' whatever that field held.
Option Strict Off
Option Explicit On

Imports FirstCareV5.Extensions
Imports FirstCareV5.c画面項目_共通
Imports FirstCareV5.ExtensionsJyofuku
Imports System.Windows.Forms.ButtonBase
Imports FCLib
Imports FCLib.fc



Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本


    ''' <summary>
    ''' The work runs in three phases that must keep this order: resolve the calendar selection into
    ''' dates, write the dates and every add-on into the billing object, then rebuild the meal
    ''' add-on day list from the finished object.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean

        ' Clearing the code-and-name label and calling Refresh repaints it at once, so no earlier
        ' service text stays visible while the rest of this long method runs.
        mLblサービスコードと名称.Text = ""
        mLblサービスコードと名称.Refresh()


        'スケジュールクラスにデータを与える

        Dim i日付 As Integer
        ' Filled from スケジュール_請求_基本 just before the With block; every later assignment, whether
        ' through the With or through a subclass cast, changes that same object.
        Dim s請求情報 As c請求_基本

        ' Both stay at the default Date value whenever no branch below assigns them, for example
        ' for the small-scale multifunction and night-visit period kinds, and that default is then
        ' written to the billing object.
        Dim dt開始日時 As Date = New Date
        Dim dt終了日時 As Date = New Date


        カレンダ_日付List = 画面_dateカレンダー._My選択日リスト


        ' Zero means no day found yet; calendar days start at 1, so 0 is free to mark the unset
        ' state. Only the first two selected days are kept as start and end.
        Dim i対象開始日 As Integer = 0      '複数日選択時の開始日
        Dim i対象終了日 As Integer = 0      '複数日選択時の終了日
        ' Becomes True once a third selected day is found; the period branch then leaves the day
        ' labels and the day count blank.
        Dim bIs期間あり As Boolean = False

        ' The calendar list is read by day number 1 to 31, True for a selected day. Example: days
        ' 3, 7 and 10 selected give start 3, end 7 and bIs期間あり True, because the third hit finds
        ' both start and end already filled.
        For i日付 = 1 To 31

            If カレンダ_日付List(i日付) Then
                If 0 = i対象開始日 Then
                    i対象開始日 = i日付
                ElseIf 0 = i対象終了日 Then
                    i対象終了日 = i日付
                Else
                    '終了が既に登録済みならば、期間内には領域確保なし
                    bIs期間あり = True
                End If

            End If
        Next


        ' Base date for every branch below: the calendar's default year and month with the start
        ' day, at midnight because DateSerial carries no time.
        Dim dtカレンダー対象 As Date

        '開始日の選択があるとき
        dtカレンダー対象 = DateSerial(d日付関係.西暦Y_Int(画面_dateカレンダー._Myデフォルト年月), d日付関係.西暦M_Int(画面_dateカレンダー._Myデフォルト年月), i対象開始日)


        ' The branch order decides which rule applies: the per-visit outside-insurance check wins
        ' over the period check, and the single-day handling runs only when neither applies or the
        ' start-day label control is absent.
        If スケジュール_請求_基本.Is保険外_一回単位_スケジュール Then

            dt開始日時 = dtカレンダー対象

            ' The end is rebuilt from the base date's own year and month plus the start day, and
            ' the text 23:59 is appended before DateJp.CDate parses it. Example: start day 8 gives
            ' day 8 at midnight to day 8 at 23:59.
            dt終了日時 = DateJp.CDate(DateSerial(d日付関係.西暦Y_Int(dtカレンダー対象), d日付関係.西暦M_Int(dtカレンダー対象), i対象開始日) & " 23:59")

        ElseIf 画面_lbl開始日 IsNot Nothing AndAlso スケジュール_請求_基本.Is期間あり_スケジュール Then
            '------------------------------------------------------------------------------
            '   期間あり
            If スケジュール_請求_基本.Is小規模多機能_期間_スケジュール OrElse スケジュール_請求_基本.Is夜間訪問_基本_スケジュール Then
                'NO OP
            Else
                ' Period schedules start at midnight of the start day; the typed start time is not
                ' used on this path.
                dt開始日時 = dtカレンダー対象


                画面_lbl時間間隔.Text = ""

                ' A single selected day becomes a one-day period: start 12 with no second day
                ' gives end 12.
                If i対象終了日 = 0 Then
                    i対象終了日 = i対象開始日       '開始日と同じ。
                End If

                画面_lbl開始日._My文字列 = ""
                画面_lbl終了日._My文字列 = ""

                ' Once the assignment above has run, this is False only when no day was selected
                ' at all, because then the end was copied from a start of 0.
                If i対象終了日 > 0 Then
                    ' The end is the end day at 23:59 in the calendar's default month, so the
                    ' period covers both the start day and the end day in full.
                    dt終了日時 = DateJp.CDate(d日付関係.西暦YMD(DateSerial(d日付関係.西暦Y_Int(画面_dateカレンダー._Myデフォルト年月), d日付関係.西暦M_Int(画面_dateカレンダー._Myデフォルト年月), i対象終了日)) & " 23:59")

                    ' The labels and the count appear only for one or two selections. Start 5 and
                    ' end 9 show 5, 9 and 【計5日間】, from 9 − 5 + 1. With three or more selections
                    ' the labels and the interval text stay blank, though the start and end dates
                    ' are still set.
                    If False = bIs期間あり Then
                        画面_lbl開始日._My文字列 = i対象開始日
                        画面_lbl終了日._My文字列 = i対象終了日

                        画面_lbl時間間隔.Text = String.Format("【計{0}日間】", i対象終了日 - i対象開始日 + 1)

                    End If
                End If

                画面_lbl開始日.Refresh()
                画面_lbl終了日.Refresh()

            End If
        Else
            '------------------------------------------------------------------------------
            '   Else : 開始日選択単独

            If i対象開始日 > 0 AndAlso カレンダ_日付List(i対象開始日) Then
                ' Period schedules reaching this branch need nothing more, since their dates come
                ' from the calendar. Other kinds put the typed start and end times onto the base
                ' date. A time that IsDate rejects leaves that side at the default Date.
                If スケジュール_請求_基本.Is期間あり_スケジュール Then
                    'OK
                Else
                    '開始日は対象日付取得済
                    '終了日時(画面のMyYY_MMもとらえる)
                    If IsDate(画面_text開始時間.Text) Then
                        ' Example: with the base date on day 12 and start text 09:30, the start
                        ' becomes day 12 at 09:30; the end is built from the end-time text on the
                        ' same day.
                        dt開始日時 = DateJp.CDate(d日付関係.西暦YMD(dtカレンダー対象) & " " & 画面_text開始時間.Text)
                    End If
                    ' After both times are read, the time-changed handler is called directly with
                    ' Nothing for sender and event arguments, so that handler must not depend on
                    ' either.
                    If IsDate(画面_text終了時間.Text) Then
                        dt終了日時 = DateJp.CDate(d日付関係.西暦YMD(dtカレンダー対象) & " " & 画面_text終了時間.Text)
                    End If
                    クライアントForm_XX_時間_TextChanged(Nothing, Nothing)
                End If

            End If
        End If


        '-----------------------------------------------------------------------------
        '  セット


        s請求情報 = スケジュール_請求_基本()
        ' Start and end are written first; none of the add-on blocks below touch them. The
        ' defaults set next are reset on every call, so an unchecked control never carries an
        ' earlier choice forward.
        With s請求情報
            .サービス開始_日時 = dt開始日時
            .サービス終了_日時 = dt終了日時

            '---------------------------------------------------------------------------
            'それ以外
            加算_サービス提供体制強化 = "1.なし"
            加算_中山間地域事業所 = "1.非該当"
            加算_中山間地域利用者 = "1.非該当"
            加算_若年性認知症利用者加算 = "1.なし"
            '------------------------------------------------------------------------------
            ' 地域単価


            減算_減算指定 = "1.なし"

            加算_選択的サービス複数実施加算 = "1.なし"

            加算_介護職員処遇改善加算 = String.Empty
            加算_介護職員等特定処遇改善加算 = String.Empty
            加算_同一建物居住減算 = False
            加算_同一建物居住減算_20人以上Or50人以上 = "1.なし"


            加算_通所_送迎減算 = en.送迎減算.不明

            '選択的サービス複数実施加算
            If Me.画面_選択的サービス複数実施加算_Ⅰ１ IsNot Nothing Then
                ' The four buttons form one group, and each block writes the same field whenever
                ' its control exists. Example: with all four present and Ⅰ２ checked, the Ⅰ１ block
                ' writes 1.なし, the Ⅰ２ block writes 3.加算Ⅰ２, and the Ⅰ３ and Ⅱ blocks write 3.加算Ⅰ２
                ' again because the variable is unchanged.
                If Me.画面_選択的サービス複数実施加算_Ⅰ１.Checked Then
                    加算_選択的サービス複数実施加算 = "2.加算Ⅰ１"
                End If
                ' Written even when the button is unchecked, so the field receives the current
                ' group value instead of keeping an old one.
                .対象_XX_通所_選択的サービス複数実施加算 = 加算_選択的サービス複数実施加算
            End If

            If Me.画面_選択的サービス複数実施加算_Ⅰ２ IsNot Nothing Then
                If Me.画面_選択的サービス複数実施加算_Ⅰ２.Checked Then
                    加算_選択的サービス複数実施加算 = "3.加算Ⅰ２"
                End If
                .対象_XX_通所_選択的サービス複数実施加算 = 加算_選択的サービス複数実施加算
            End If

            If Me.画面_選択的サービス複数実施加算_Ⅰ３ IsNot Nothing Then
                If Me.画面_選択的サービス複数実施加算_Ⅰ３.Checked Then
                    加算_選択的サービス複数実施加算 = "4.加算Ⅰ３"
                End If
                .対象_XX_通所_選択的サービス複数実施加算 = 加算_選択的サービス複数実施加算
            End If

            If Me.画面_選択的サービス複数実施加算_Ⅱ IsNot Nothing Then
                If Me.画面_選択的サービス複数実施加算_Ⅱ.Checked Then
                    加算_選択的サービス複数実施加算 = "5.加算Ⅱ"
                End If
                .対象_XX_通所_選択的サービス複数実施加算 = 加算_選択的サービス複数実施加算
            End If

            '介護職員処遇改善加算
            If Me.画面_介護職員処遇改善加算_なし IsNot Nothing Then
                ' This group's default is String.Empty, not 1.なし; if the なし button exists but none
                ' of the group is checked, the field receives an empty string.
                If Me.画面_介護職員処遇改善加算_なし.Checked Then
                    加算_介護職員処遇改善加算 = "1.なし"
                End If
                .対象_XX_介護職員処遇改善加算 = 加算_介護職員処遇改善加算
            End If

            If Me.画面_介護職員処遇改善加算_Ⅰ IsNot Nothing Then
                ' A checked tier's code is looked up by get算定値 from the first day of the billing
                ' month and the tier, instead of being fixed text like the other groups.
                If Me.画面_介護職員処遇改善加算_Ⅰ.Checked Then
                    加算_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.get算定値(請求_利用者情報.請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅰ)
                End If
                .対象_XX_介護職員処遇改善加算 = 加算_介護職員処遇改善加算
            End If

            If Me.画面_介護職員処遇改善加算_Ⅱ IsNot Nothing Then
                If Me.画面_介護職員処遇改善加算_Ⅱ.Checked Then
                    加算_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.get算定値(請求_利用者情報.請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅱ)
                End If
                .対象_XX_介護職員処遇改善加算 = 加算_介護職員処遇改善加算
            End If

            If Me.画面_介護職員処遇改善加算_Ⅲ IsNot Nothing Then
                If Me.画面_介護職員処遇改善加算_Ⅲ.Checked Then
                    加算_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.get算定値(請求_利用者情報.請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅲ)
                End If
                .対象_XX_介護職員処遇改善加算 = 加算_介護職員処遇改善加算
            End If

            If Me.画面_介護職員処遇改善加算_Ⅳ IsNot Nothing Then
                If Me.画面_介護職員処遇改善加算_Ⅳ.Checked Then
                    加算_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.get算定値(請求_利用者情報.請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅳ)
                End If
                .対象_XX_介護職員処遇改善加算 = 加算_介護職員処遇改善加算
            End If

            If Me.画面_介護職員処遇改善加算_Ⅴ IsNot Nothing Then
                If Me.画面_介護職員処遇改善加算_Ⅴ.Checked Then
                    加算_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.get算定値(請求_利用者情報.請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅴ)
                End If
                .対象_XX_介護職員処遇改善加算 = 加算_介護職員処遇改善加算
            End If

            '介護職員等特定処遇改善加算
            If Me.画面_介護職員等特定処遇改善加算 IsNot Nothing AndAlso d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201910 Then
                If Me.画面_介護職員等特定処遇改善加算_なし.Checked Then
                    加算_介護職員等特定処遇改善加算 = "1.なし"
                End If

                ' The tests run in order without Else, so if more than one were checked the later
                ' one wins, with Ⅱ last.
                If Me.画面_介護職員等特定処遇改善加算_Ⅰ.Checked Then
                    加算_介護職員等特定処遇改善加算 = "2.加算Ⅰ"
                End If

                If Me.画面_介護職員等特定処遇改善加算_Ⅱ.Checked Then
                    加算_介護職員等特定処遇改善加算 = "3.加算Ⅱ"
                End If
                .対象_XX_介護職員等特定処遇改善加算 = 加算_介護職員等特定処遇改善加算
            End If


            '同一建物居住減算
            If Me.画面_同一建物居住減算 IsNot Nothing AndAlso Me.画面_同一建物居住減算.Checked Then
                加算_同一建物居住減算 = True
            End If

            ' The boolean becomes True only when its checkbox exists and is checked. The three
            ' radio blocks each call FromRadioButton_なし_Ⅰ_Ⅱ with all three buttons, so the result
            ' is the same whichever checked button triggers the call; with none checked the
            ' variable keeps 1.なし. Nothing in this group is written to the billing object here.
            If Me.画面_同一建物居住減算_なし IsNot Nothing AndAlso Me.画面_同一建物居住減算_なし.Checked Then
                加算_同一建物居住減算_20人以上Or50人以上 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上)
            End If
            If Me.画面_同一建物居住減算_20人以上 IsNot Nothing AndAlso Me.画面_同一建物居住減算_20人以上.Checked Then
                加算_同一建物居住減算_20人以上Or50人以上 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上)
            End If
            If Me.画面_同一建物居住減算_50人以上 IsNot Nothing AndAlso Me.画面_同一建物居住減算_50人以上.Checked Then
                加算_同一建物居住減算_20人以上Or50人以上 = cVal.FromRadioButton_なし_Ⅰ_Ⅱ(Me.画面_同一建物居住減算_なし, Me.画面_同一建物居住減算_20人以上, Me.画面_同一建物居住減算_50人以上)
            End If

            '送迎減算(Checkboxだったので、後からなし選択肢を作ったが、なしは、選択無しの判定だった)
            If Me.画面_通所_送迎減算 IsNot Nothing Then
                '初期化
                加算_通所_送迎減算 = en.送迎減算.なし
                ' The checkbox form maps unchecked to なし and checked to 送迎. The variable starts at
                ' 不明 above, so 不明 survives only when no transport-reduction control exists. Each
                ' block writes the enum's text through en.enumToString.
                If Me.画面_通所_送迎減算.Checked Then
                    加算_通所_送迎減算 = en.送迎減算.送迎
                End If
                .対象_XX_通所_送迎減算 = en.enumToString(加算_通所_送迎減算, True)
            End If

            If Me.画面_通所_送迎減算_なし IsNot Nothing Then
                If Me.画面_通所_送迎減算_なし.Checked Then
                    加算_通所_送迎減算 = en.送迎減算.なし
                End If
                .対象_XX_通所_送迎減算 = en.enumToString(加算_通所_送迎減算, True)
            End If
            If Me.画面_通所_送迎減算_送迎 IsNot Nothing Then
                If Me.画面_通所_送迎減算_送迎.Checked Then
                    加算_通所_送迎減算 = en.送迎減算.送迎
                End If
                .対象_XX_通所_送迎減算 = en.enumToString(加算_通所_送迎減算, True)
            End If
            ' The radio blocks run after the checkbox block, so a checked 迎えのみ or 送りのみ replaces
            ' the 送迎 set earlier, and 送りのみ is tested last.
            If Me.画面_通所_送迎減算_迎えのみ IsNot Nothing Then
                If (Me.画面_通所_送迎減算_迎えのみ.Checked) Then
                    加算_通所_送迎減算 = en.送迎減算.迎えのみ
                End If
                .対象_XX_通所_送迎減算 = en.enumToString(加算_通所_送迎減算, True)
            End If
            If Me.画面_通所_送迎減算_送りのみ IsNot Nothing Then
                If (Me.画面_通所_送迎減算_送りのみ.Checked) Then
                    加算_通所_送迎減算 = en.送迎減算.送りのみ
                End If
                .対象_XX_通所_送迎減算 = en.enumToString(加算_通所_送迎減算, True)
            End If


            'サービス提供体制強化
            If Me.画面_サービス提供強化加算 IsNot Nothing Then
                ' The single checkbox form gives 2.あり. The tier buttons instead compute their code
                ' from the first two characters of the billing object's service type, so that type
                ' must already be set when this runs.
                If Me.画面_サービス提供強化加算.Checked Then
                    加算_サービス提供体制強化 = "2.あり"
                End If
                .対象_XX_サービス提供体制強化 = 加算_サービス提供体制強化
            End If
            If Me.画面_サービス提供強化加算_Ⅰイ IsNot Nothing Then
                ' Mid(サービス種類, 1, 2) takes characters one and two; a four-character type text
                ' passes only its first two to the helper.
                If Me.画面_サービス提供強化加算_Ⅰイ.Checked Then
                    加算_サービス提供体制強化 = toサービス提供体制強化加算_Ⅰイ(Mid(s請求情報.サービス種類, 1, 2), "")
                End If
                .対象_XX_サービス提供体制強化 = 加算_サービス提供体制強化
            End If
            If Me.画面_サービス提供強化加算_Ⅰロ IsNot Nothing Then
                If Me.画面_サービス提供強化加算_Ⅰロ.Checked Then
                    加算_サービス提供体制強化 = toサービス提供体制強化加算_Ⅰロ(Mid(s請求情報.サービス種類, 1, 2), "")
                End If
                .対象_XX_サービス提供体制強化 = 加算_サービス提供体制強化
            End If
            If Me.画面_サービス提供強化加算_Ⅱ IsNot Nothing Then
                If Me.画面_サービス提供強化加算_Ⅱ.Checked Then
                    加算_サービス提供体制強化 = toサービス提供体制強化加算_Ⅱ(Mid(s請求情報.サービス種類, 1, 2))
                End If
                .対象_XX_サービス提供体制強化 = 加算_サービス提供体制強化
            End If
            If Me.画面_サービス提供強化加算_Ⅲ IsNot Nothing Then
                If Me.画面_サービス提供強化加算_Ⅲ.Checked Then
                    加算_サービス提供体制強化 = toサービス提供体制強化加算_Ⅲ(Mid(s請求情報.サービス種類, 1, 2))
                End If
                .対象_XX_サービス提供体制強化 = 加算_サービス提供体制強化
            End If



            '中山間地域事業所
            If Me.画面_中山間地域事業所 IsNot Nothing Then
                ' Each checkbox below flips its default 1.非該当 or 1.なし to 2.該当 or 2.あり, and its
                ' field is written whenever the checkbox exists, checked or not.
                If Me.画面_中山間地域事業所.Checked Then
                    加算_中山間地域事業所 = "2.該当"
                End If
                .対象_XX_中山間地域事業所 = 加算_中山間地域事業所
            End If

            '中山間地域利用者
            If Me.画面_中山間地域利用者 IsNot Nothing Then
                If Me.画面_中山間地域利用者.Checked Then
                    加算_中山間地域利用者 = "2.該当"
                End If
                .対象_XX_中山間地域利用者 = 加算_中山間地域利用者
            End If

            '若年性認知症利用者受入加算
            If Me.画面_若年性認知症利用者受入加算 IsNot Nothing Then
                If Me.画面_若年性認知症利用者受入加算.Checked Then
                    加算_若年性認知症利用者加算 = "2.あり"
                End If
                .対象_XX_若年性認知症利用者受入加算 = 加算_若年性認知症利用者加算
            End If

            If Me.画面_減算指定_なし IsNot Nothing Then
                ' When is未選択から最初の事業所情報を選択 is True the variable is cleared to an empty string,
                ' otherwise it keeps 1.なし. Both reductions are then tested separately, so 定員超過
                ' wins if both are checked. The 職員欠員 and 定員超過 buttons are read without a Nothing
                ' check, relying on the なし button's presence.
                If Me.is未選択から最初の事業所情報を選択 Then
                    減算_減算指定 = ""
                Else
                    減算_減算指定 = 減算_減算指定
                End If
                '職員欠員
                If Me.画面_減算指定_職員欠員.Checked Then
                    減算_減算指定 = "職員欠員"
                End If
                '定員超過
                If Me.画面_減算指定_定員超過.Checked Then
                    減算_減算指定 = "定員超過"
                End If
                .対象_XX_減算指定 = 減算_減算指定
            End If

            '===============================================================================
            ' 短期
            加算_短期_居住の種類 = ""
            加算_短期_送迎 = "1.なし"
            加算_短期_療養食 = "1.非該当"
            加算_短期_30日超 = "1.非該当"
            加算_短期_ユニットケア未整備 = "1.非該当"
            加算_短期_緊急短期入所ネットワーク = "1.なし"
            加算_短期_認知症緊急対応 = "1.なし"
            加算_短期_夜勤職員の勤務条件 = "1.基準型"
            加算_短期_夜勤職員配置 = "1.なし"
            加算_短期_日帰りショート = "1.非該当"
            加算_短期_認知症専門ケア加算 = "1.なし"
            加算_短期_重度認知症疾患療養体制加算 = "1.なし"

            加算_生活相談員配置等加算 = "1.なし"
            加算_生活機能向上連携加算 = "1.なし"

            ' The short-stay values above are reset on every call. The residence kind takes the
            ' selected combo item's 内部キー; with no item selected it stays an empty string and is
            ' not written. It goes only to the eight short-stay classes listed here; each TypeOf
            ' test checks the billing object against one subclass.
            If 画面_短期_居住の種類 IsNot Nothing AndAlso 画面_短期_居住の種類.SelectedItem IsNot Nothing Then
                加算_短期_居住の種類 = CType(画面_短期_居住の種類.SelectedItem, cComboData).内部キー
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s居住の種類 = 加算_短期_居住の種類
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s居住の種類 = 加算_短期_居住の種類
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s居住の種類 = 加算_短期_居住の種類
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s居住の種類 = 加算_短期_居住の種類
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s居住の種類 = 加算_短期_居住の種類
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s居住の種類 = 加算_短期_居住の種類
                End If

                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s居住の種類 = 加算_短期_居住の種類
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s居住の種類 = 加算_短期_居住の種類
                End If

            End If
            If Me.画面_送迎加算_なし IsNot Nothing Then
                ' The なし button's presence gates this group, and the 迎えのみ, 送りのみ and 送迎 buttons are
                ' read without a Nothing check. The tests run in that order, so 送迎 wins if more
                ' than one is checked; with none checked, 1.なし is written.
                If 画面_送迎加算_迎えのみ.Checked Then
                    加算_短期_送迎 = "2.迎えのみ"
                End If
                If 画面_送迎加算_送りのみ.Checked Then
                    加算_短期_送迎 = "3.送りのみ"
                End If
                If 画面_送迎加算_送迎.Checked Then
                    加算_短期_送迎 = "4.送迎"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s送迎 = 加算_短期_送迎
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s送迎 = 加算_短期_送迎
                End If
            End If
            If Me.画面_短期_療養食加算 IsNot Nothing Then
                ' The meal add-on reaches the same eight short-stay classes as the residence kind
                ' and transport.
                If Me.画面_短期_療養食加算.Checked Then
                    加算_短期_療養食 = "2.該当"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s療養食 = 加算_短期_療養食
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s療養食 = 加算_短期_療養食
                End If
            End If
            If Me.画面_短期_30日超スケジュール IsNot Nothing Then
                ' The over-30-day flag reaches eleven classes, more than the other short-stay
                ' settings: it adds the two GH short-stay classes and c月間スケジュール27_特定施設短期, whose
                ' field is named _有無_30日超過 without the s prefix.
                If Me.画面_短期_30日超スケジュール.Checked Then
                    加算_短期_30日超 = "2.該当"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール27_特定施設短期 Then
                    CType(s請求情報, c月間スケジュール27_特定施設短期)._有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール38_GH短期 Then
                    CType(s請求情報, c月間スケジュール38_GH短期)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール39_予防GH短期 Then
                    CType(s請求情報, c月間スケジュール39_予防GH短期)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s有無_30日超過 = 加算_短期_30日超
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s有無_30日超過 = 加算_短期_30日超
                End If
            End If
            If Me.画面_短期_ユニットケア未体制 IsNot Nothing Then
                ' The unit-care flag goes to the same eight short-stay classes as the meal add-on.
                If Me.画面_短期_ユニットケア未体制.Checked Then
                    加算_短期_ユニットケア未整備 = "2.該当"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._sユニットケア体制未整備 = 加算_短期_ユニットケア未整備
                End If
            End If

            If Me.画面_短期_認知症緊急対応加算 IsNot Nothing Then
                ' The dementia emergency response goes to ten classes, the eight short-stay
                ' classes plus the two GH short-stay ones.
                If Me.画面_短期_認知症緊急対応加算.Checked Then
                    加算_短期_認知症緊急対応 = "2.あり"
                End If

                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール38_GH短期 Then
                    CType(s請求情報, c月間スケジュール38_GH短期)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール39_予防GH短期 Then
                    CType(s請求情報, c月間スケジュール39_予防GH短期)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s認知症行動心理症状緊急対応 = 加算_短期_認知症緊急対応
                End If
            End If

            '夜勤職員の勤務条件
            If Me.画面_短期_夜勤職員の勤務条件_基準型 IsNot Nothing Then
                ' The 基準型 button's presence gates this group, and 減算型 is read without a check.
                ' This block writes to ten classes; the 加算型 blocks after it write only to 23, 26,
                ' 2A and 2B, so a checked 加算型 reaches only those four, and the other six keep the
                ' value written here.
                If Me.画面_短期_夜勤職員の勤務条件_基準型.Checked Then
                    加算_短期_夜勤職員の勤務条件 = "1.基準型"
                End If

                If Me.画面_短期_夜勤職員の勤務条件_減算型.Checked Then
                    加算_短期_夜勤職員の勤務条件 = "6.減算型"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール38_GH短期 Then
                    CType(s請求情報, c月間スケジュール38_GH短期)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール39_予防GH短期 Then
                    CType(s請求情報, c月間スケジュール39_予防GH短期)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
            End If

            ' Each 加算型 block runs after the 基準型/減算型 block, so a checked 加算型 replaces that value on
            ' its four classes. The blocks run in Ⅰ to Ⅳ order, so the last checked one wins.
            If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅰ IsNot Nothing Then
                If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅰ.Checked Then
                    加算_短期_夜勤職員の勤務条件 = "2.加算型Ⅰ"
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
            End If
            If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅱ IsNot Nothing Then
                If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅱ.Checked Then
                    加算_短期_夜勤職員の勤務条件 = "3.加算型Ⅱ"
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
            End If
            If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅲ IsNot Nothing Then
                If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅲ.Checked Then
                    加算_短期_夜勤職員の勤務条件 = "7.加算型Ⅲ"
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
            End If
            If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅳ IsNot Nothing Then
                If Me.画面_短期_夜勤職員の勤務条件_加算型Ⅳ.Checked Then
                    加算_短期_夜勤職員の勤務条件 = "5.加算型Ⅳ"
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s夜勤勤務条件基準外 = 加算_短期_夜勤職員の勤務条件
                End If
            End If

            '夜勤職員配置加算
            If Me.画面_短期_夜勤職員配置加算 IsNot Nothing Then
                ' Night-staff placement is written only to the two 老健 classes; no other class has
                ' this field set here.
                If Me.画面_短期_夜勤職員配置加算.Checked Then
                    加算_短期_夜勤職員配置 = "2.あり"
                End If

                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s夜勤職員配置加算 = 加算_短期_夜勤職員配置
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s夜勤職員配置加算 = 加算_短期_夜勤職員配置
                End If
            End If

            '短期_日帰りショート
            If Me.画面_短期_日帰りショート IsNot Nothing Then
                加算_短期_日帰りショート = ""
                ' The value starts empty, not 1.非該当, whenever the checkbox exists, so an unchecked
                ' box writes an empty string. A checked box gives 2.チェックのみ, which an hour band
                ' replaces if one of the hour buttons is also checked; a later band overrides an
                ' earlier one.
                If Me.画面_短期_日帰りショート.Checked Then
                    加算_短期_日帰りショート = "2.チェックのみ"
                    If Me.画面_短期_日帰り_4H未満.Checked Then
                        加算_短期_日帰りショート = "4.4H未満"
                    End If
                    If Me.画面_短期_日帰り_6H未満.Checked Then
                        加算_短期_日帰りショート = "6.6H未満"
                    End If
                    If Me.画面_短期_日帰り_8H未満.Checked Then
                        加算_短期_日帰りショート = "8.6H未満"
                    End If
                End If

                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s有無_日帰りショート = 加算_短期_日帰りショート
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s有無_日帰りショート = 加算_短期_日帰りショート
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s有無_日帰りショート = 加算_短期_日帰りショート
                End If
            End If

            '短期_認知症専門ケア加算
            If Me.画面_短期_認知症専門ケア加算_なし IsNot Nothing Then
                ' Only Ⅰ and Ⅱ are tested, without a Nothing check, once the なし button exists;
                ' with neither checked, the default 1.なし is written, and Ⅱ wins if both are
                ' checked.
                If Me.画面_短期_認知症専門ケア加算_Ⅰ.Checked Then
                    加算_短期_認知症専門ケア加算 = "2.Ⅰ"
                End If
                If Me.画面_短期_認知症専門ケア加算_Ⅱ.Checked Then
                    加算_短期_認知症専門ケア加算 = "3.Ⅱ"
                End If

                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール22_短期老健 Then
                    CType(s請求情報, cNew月間スケジュール22_短期老健)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is cNew月間スケジュール25_予防短期老健 Then
                    CType(s請求情報, cNew月間スケジュール25_予防短期老健)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール23_短期医療 Then
                    CType(s請求情報, c月間スケジュール23_短期医療)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール26_予防短期医療 Then
                    CType(s請求情報, c月間スケジュール26_予防短期医療)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール2B_予防短期介護院 Then
                    CType(s請求情報, c月間スケジュール2B_予防短期介護院)._s認知症専門ケア加算 = 加算_短期_認知症専門ケア加算
                End If
            End If

            If Me.画面_短期_重度認知症疾患療養体制加算_なし IsNot Nothing Then
                ' Same pattern as the dementia specialist care group, but the result is written
                ' only to c月間スケジュール2A_短期介護院.
                If Me.画面_短期_重度認知症疾患療養体制加算_Ⅰ.Checked Then
                    加算_短期_重度認知症疾患療養体制加算 = "2.Ⅰ"
                End If
                If Me.画面_短期_重度認知症疾患療養体制加算_Ⅱ.Checked Then
                    加算_短期_重度認知症疾患療養体制加算 = "3.Ⅱ"
                End If
                If TypeOf s請求情報 Is c月間スケジュール2A_短期介護院 Then
                    CType(s請求情報, c月間スケジュール2A_短期介護院)._s重度認知症疾患療養体制加算 = 加算_短期_重度認知症疾患療養体制加算
                End If
            End If
            If Me.画面_生活機能向上連携加算 IsNot Nothing Then
                ' Besides the short-stay and GH classes, this add-on also goes to the day-service
                ' classes 72, 74, 15, 78, A5 and A6.
                If Me.画面_生活機能向上連携加算.Checked Then
                    加算_生活機能向上連携加算 = "2.あり"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール38_GH短期 Then
                    CType(s請求情報, c月間スケジュール38_GH短期)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール39_予防GH短期 Then
                    CType(s請求情報, c月間スケジュール39_予防GH短期)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール72_認知症通所介護 Then
                    CType(s請求情報, c月間スケジュール72_認知症通所介護)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール74_予防認知症通所介護 Then
                    CType(s請求情報, c月間スケジュール74_予防認知症通所介護)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール15_通所介護 Then
                    CType(s請求情報, c月間スケジュール15_通所介護)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール78_地域密着型通所介護 Then
                    CType(s請求情報, c月間スケジュール78_地域密着型通所介護)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュールA5_通所型サービス Then
                    CType(s請求情報, c月間スケジュールA5_通所型サービス)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If
                If TypeOf s請求情報 Is c月間スケジュールA6_通所型サービス独自 Then
                    CType(s請求情報, c月間スケジュールA6_通所型サービス独自)._s生活機能向上連携加算 = 加算_生活機能向上連携加算
                End If

            End If
            If Me.画面_生活相談員配置等加算 IsNot Nothing Then
                ' Written only to the two 短期生活 classes and the day-service classes 15 and 78.
                If Me.画面_生活相談員配置等加算.Checked Then
                    加算_生活相談員配置等加算 = "2.あり"
                End If
                If TypeOf s請求情報 Is c月間スケジュール21_短期生活 Then
                    CType(s請求情報, c月間スケジュール21_短期生活)._s生活相談員配置等加算 = 加算_生活相談員配置等加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール24_予防短期生活 Then
                    CType(s請求情報, c月間スケジュール24_予防短期生活)._s生活相談員配置等加算 = 加算_生活相談員配置等加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール15_通所介護 Then
                    CType(s請求情報, c月間スケジュール15_通所介護)._s生活相談員配置等加算 = 加算_生活相談員配置等加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール78_地域密着型通所介護 Then
                    CType(s請求情報, c月間スケジュール78_地域密着型通所介護)._s生活相談員配置等加算 = 加算_生活相談員配置等加算
                End If
            End If
            加算_栄養スクリーニング加算 = "1.なし"
            ' The default for this add-on is reset just before its block, not with the others
            ' above. The value goes only to the day-service, 通所リハ and 通所型サービス classes.
            If Me.画面_栄養スクリーニング加算 IsNot Nothing Then
                If Me.画面_栄養スクリーニング加算.Checked Then
                    加算_栄養スクリーニング加算 = "2.あり"
                End If
                If TypeOf s請求情報 Is c月間スケジュール72_認知症通所介護 Then
                    CType(s請求情報, c月間スケジュール72_認知症通所介護)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール74_予防認知症通所介護 Then
                    CType(s請求情報, c月間スケジュール74_予防認知症通所介護)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール15_通所介護 Then
                    CType(s請求情報, c月間スケジュール15_通所介護)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール78_地域密着型通所介護 Then
                    CType(s請求情報, c月間スケジュール78_地域密着型通所介護)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール16_通所リハ Then
                    CType(s請求情報, c月間スケジュール16_通所リハ)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュール66_予防通所リハ Then
                    CType(s請求情報, c月間スケジュール66_予防通所リハ)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュールA5_通所型サービス Then
                    CType(s請求情報, c月間スケジュールA5_通所型サービス)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If
                If TypeOf s請求情報 Is c月間スケジュールA6_通所型サービス独自 Then
                    CType(s請求情報, c月間スケジュールA6_通所型サービス独自)._s栄養スクリーニング加算 = 加算_栄養スクリーニング加算
                End If

            End If

            If Me.画面_btn短期系_療養食加算回数設定 IsNot Nothing Then
                ' Called last, once every field on the billing object is set, and only on screens
                ' that have the meal add-on count button; moving it earlier would rebuild the list
                ' before the meal setting is written.
                renew療養食加算_日付リスト()
            End If

        End With
    End Function

End Class
