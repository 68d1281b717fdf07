' Opens the service-type balloon editor for one clicked cell of the monthly schedule, or cancels
' it. Show吹き出し_月間スケジュール first runs a chain of eligibility checks: day-service registration,
' medical insurance basis, insurance certificate notification date, preventive-care and
' business-target limits, and whole-month rows. Each failed check ends in the same cancel
' sequence, which hands a blank c請求_基本 to サービス種類吹き出し_Closed. A cell that passes gets its stored
' row (plan or result list, matched on 更新キー) copied into a fresh c月間DB_データ, and office, default
' hours and office-level additions are resolved. A Select Case on the service type, followed by an
' If chain for letter-coded types, then builds a schedule object and its balloon and passes it to
' Run.Showサービス種類吹き出し. m吹き出し表示用データ is set to the clicked cell before any close or show call, and
' Run.吹き出し表示直前の_スケジュールは新規吹き出し carries the new-creation flag through the whole display.
Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    ''' <summary>
    ''' Entry point for one click on the monthly schedule. clickObj is both read and changed here:
    ''' its new-creation flag is cleared and its 対象_サービス種類 may be rewritten before any balloon is
    ''' built. Isプランまたは実績, together with Me.Is実績 and Me.Isプラン, decides which stored list is searched
    ''' for the clicked row. w日付リスト is only passed on, through make提供票_日付リスト, to each balloon
    ''' constructor. Every early exit goes through サービス種類吹き出し_Closed with a blank record rather than
    ''' returning silently.
    ''' </summary>
    Private Sub Show吹き出し_月間スケジュール(ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通, ByRef w日付リスト() As Integer, ByVal Isプランまたは実績 As FCLib.en.プランまたは実績)
        'click所1つ分
        Dim Is新規作成 As Boolean = clickObj.Isサービス種類ボタンのクリックによる新規作成
        ' Run keeps the value for the whole display. The 76 setup reads it back from there to
        ' decide whether the default visit length replaces the end time.
        Run.吹き出し表示直前の_スケジュールは新規吹き出し = Is新規作成

        ' Cleared immediately, so even a cancelled attempt leaves clickObj marked as not new. A
        ' later open of the same object takes the existing-row paths.
        clickObj.Isサービス種類ボタンのクリックによる新規作成 = False
        ' The day-service registration check applies only when the cell belongs to the company's
        ' own office for this service type. That office lookup is keyed by the first two
        ' characters of 対象_サービス種類, so any text after the two-character code does not affect the
        ' lookup.
        If clickObj.Is通所系スケジュール AndAlso clickObj.FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(clickObj.対象_サービス種類, 1, 2)) Then
            ' is通所系サービス登録可 judges from the cell's start date whether a day-service row may be
            ' registered. False leads into the cancel sequence, and nothing else in this method
            ' runs.
            If is通所系サービス登録可(clickObj.サービス開始日時, True) = False Then
                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                ' This is the only cancel path that treats new and existing rows differently. A
                ' freshly created row is reset (初期化), while an existing row is left alone (なし).
                ' Every later cancel path always requests 初期化.
                If Is新規作成 Then
                    Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                Else
                    Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.なし
                End If
                ' Placeholder billing record whose only meaningful field is the service type: the
                ' strings are empty, flags False, dates Date.MinValue and the last integer
                ' Integer.MinValue. サービス種類吹き出し_Closed receives it as the outcome of a cancelled
                ' balloon, alongside the cancel return value already stored in Run.
                Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                ' m吹き出し表示用データ holds the clicked cell only for the duration of the close call and
                ' is reset to Nothing right after it. Every cancel path in this method repeats
                ' this same three-statement bracket, so when one path is changed the others should
                ' stay consistent with it.
                Me.m吹き出し表示用データ = clickObj
                Me.サービス種類吹き出し_Closed(Cancel基本)
                Me.m吹き出し表示用データ = Nothing
                Exit Sub
            End If
        End If

        ' Becomes True when a medical-insurance basis for home nursing exists in the billing month
        ' or on the clicked day. It stays False for every service type other than 13 and 63. Later
        ' it decides whether the notification-date check runs, and it is passed to
        ' is事業対象者_作成不可スケジュール and the medical helper.
        Dim Is医療保険_定入所系 As Boolean = False
        ' Kept beyond this block because the 13 and 63 cases hand it to
        ' Show吹き出し_月間スケジュールExtractedFor医療. For a medical cell without a start date, those cases
        ' also use it in place of the resolved office.
        Dim cashJigyosyoInf訪問看護_医療 As cCashJigyosyo = Nothing
        If (13 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False)) OrElse (63 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False)) Then
            cashJigyosyoInf訪問看護_医療 = mRun_Welnolio.f_Get医療訪問看護_事業所情報()
            ' The medical checks run only when the medical home-nursing office record has both a
            ' primary key and a special-area detail. If either is empty, the flag simply stays
            ' False.
            If "" <> cashJigyosyoInf訪問看護_医療.PK_サービス事業者 AndAlso "" <> cashJigyosyoInf訪問看護_医療.詳細_訪問看護_医療_特別地域 Then
                ' A medical certificate covering the whole month is enough on its own. The per-day
                ' scan below runs only when no such certificate exists.
                If Me.m請求計算情報_医療.Is医療保険証が存在_一ヶ月間 = True Then
                    Is医療保険_定入所系 = True

                Else
                    ' Chooses the day range to scan. A cell without a start date, such as a new
                    ' row from the add button, checks the whole billing month, for example days 1
                    ' to 30 in a 30-day month. A cell with a start date checks only that day:
                    ' start day 14 gives start日 = end日 = 14.
                    Dim start日 As Integer = 1
                    Dim end日 As Integer = FCLib.fc.d日付関係.日付D_Int(Me.m請求計算情報.請求年月_月末)
                    If FCLib.mAdo.isNullDate(clickObj.サービス開始日時) = True Then
                    Else
                        start日 = FCLib.fc.d日付関係.日付D_Int(clickObj.サービス開始日時)
                        end日 = start日
                    End If
                    ' The loop never exits early, so every day in the range is queried even after
                    ' the flag turns True. Once True, the flag is never set back to False.
                    For i As Integer = start日 To end日
                        Dim 対象日 As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, i)
                        ' For each day, the user's medical insurance entries valid on that date
                        ' are fetched first. Any entry at all sets the flag. Only when there is
                        ' none does the code fall back to public-expense medical coverage for that
                        ' single day.
                        Dim 公費医療保険満了Nリスト As List(Of cデータ_利用者_医療保険_被保) = mCashManager.Get利用者情報(Me.m請求計算情報_医療.FK_利用者).GetHokensyoInf_IryoN(対象日)
                        If 公費医療保険満了Nリスト Is Nothing OrElse 0 = 公費医療保険満了Nリスト.Count Then
                            Dim 公費医療保険リスト As List(Of cデータ_利用者_医療保険_公費) = mCashManager.Get利用者情報(Me.m請求計算情報_医療.FK_利用者).Get医療公費_n件分リスト(対象日, 対象日)
                            ' Public-expense coverage counts only if the list has at least one
                            ' entry and the first entry carries a payer number. Entries after the
                            ' first are not examined.
                            If 0 < 公費医療保険リスト.Count AndAlso "" <> 公費医療保険リスト(0).公費負担者番号 Then
                                Is医療保険_定入所系 = True
                            End If
                        Else
                            Is医療保険_定入所系 = True
                        End If
                    Next
                End If
            End If
        End If

        ' Starts True. It is switched off when no care level is found, and switched on or off by
        ' the home-nursing balloon kind. The 13 and 63 cases hand it to the medical helper.
        Dim IsDbData作成 As Boolean = True
        ' The monthly unit record for the month chosen in the year-month combo. The 13, 63 and 76
        ' cases read their once-a-month additions and hospital-discharge guidance entries from it.
        ' The rehabilitation cases read discharge dates, and the 61, 71 and A-series cases read
        ' fee classes and proration flags.
        Dim cur月単位情報 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, propSelected_Cmb対象年月.内部キー)

        ' These three locals are filled by set吹き出し直前のサービス種類と要介護度決定: the care level plus the
        ' proration start and end days. All three keep their empty or zero defaults for type 99
        ' and for the medical-insurance nursing balloon.
        Dim 介護保険要介護度 As String = ""
        Dim cur月間_日割開始日 As Integer = 0
        Dim cur月間_日割終了日 As Integer = 0
        If clickObj.intサービス種類 = 99 Then
            '処理なし
        Else
            ' Skipped for the medical-insurance home-nursing balloon. That balloon therefore
            ' always reaches the empty-care-level block below.
            If clickObj._p吹き出し_訪問看護_サービス別 <> c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                set吹き出し直前のサービス種類と要介護度決定(0, clickObj, 介護保険要介護度, cur月間_日割開始日, cur月間_日割終了日)
            End If
        End If
        ' An empty care level means no care-insurance grade was found for this cell. Whether or
        ' not the notification check below runs, every such cell that is not cancelled leaves this
        ' block with IsDbData作成 False.
        If "" = 介護保険要介護度 Then
            ' The notification-date check runs unless the user has the medical basis found above.
            ' A balloon explicitly in care-insurance mode runs the check even when that basis
            ' exists.
            If Is医療保険_定入所系 = False OrElse clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用 Then
                Dim Is居宅療養管理指導可能 As Boolean = False
                ' Only the basic 71 service qualifies: its service code name must contain 基本. Any
                ' other 71 code is checked like the other types.
                If 71 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then '夜間訪問は、常に療養管理可
                    If InStr(clickObj.サービスコード名称, "基本") > 0 Then
                        Is居宅療養管理指導可能 = True
                    End If
                End If
                If Is居宅療養管理指導可能 = False AndAlso 99 <> FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then '保険外は、届け出年月日と関係なくスケジュールを追加できるようにする　(11かんじゃので問題(保険外がある利用者にのみ発生)が発生してた)
                    ' Takes the selected user's insurance certificate for the month chosen in the
                    ' combo. A certificate without an insured number (empty HihoNo) skips the
                    ' check entirely.
                    Dim PndJigyosyoSel利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                    Dim PndHokensyoInf_SelctedMonth As cCashHokensyo = PndJigyosyoSel利用者.GetHokensyoInf(cur月単位情報.XX_対象年月_Date, False, "")
                    If "" <> PndHokensyoInf_SelctedMonth.HihoNo Then
                        ' The cell is refused when the designated office start date is empty. The
                        ' message shows the latest notification date on record, trying slot 3
                        ' first, then slot 2, then slot 1. If all three are null, the null date
                        ' itself is what gets formatted in the message.
                        If FCLib.mAdo.isNullDate(PndHokensyoInf_SelctedMonth.SiteiJigyosyoNo43_KaisiBi) Then
                            Dim 届出年月日 As Date
                            届出年月日 = PndHokensyoInf_SelctedMonth.JigyosyoNo43_KaisiBi_3
                            If FCLib.mAdo.isNullDate(届出年月日) Then
                                届出年月日 = PndHokensyoInf_SelctedMonth.JigyosyoNo43_KaisiBi_2
                                If FCLib.mAdo.isNullDate(届出年月日) Then
                                    届出年月日 = PndHokensyoInf_SelctedMonth.JigyosyoNo43_KaisiBi_1
                                End If
                            End If
                            ' The user sees the notification date in Japanese-era form. The click
                            ' is then cancelled with the reset option, as in the other refusals
                            ' below.
                            MsgBox("被保険者証の届出年月日が当月ではありません。" & vbCr & "届出年月日：" & FCLib.fc.d日付関係.和暦YMD(届出年月日, False))
                            Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                            Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                            Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                            Me.m吹き出し表示用データ = clickObj
                            Me.サービス種類吹き出し_Closed(Cancel基本)
                            Me.m吹き出し表示用データ = Nothing
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Reached by every cell without a care level that was not cancelled above, including
            ' cells where the check was skipped or passed.
            IsDbData作成 = False
        End If

        ' Remaps ordinary service types onto small multi-function types. This happens only when
        ' that edition is authorised and the screen has a defined small multi-function kind
        ' (m小規模多機能サービス種別). Under the compound-service edition this block does nothing, and the
        ' remap below applies instead.
        If FCLib.fc.Is小規模多機能版_認証済み AndAlso m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
            If fc_.Is複合型サービス版_認証済み Then
                '未処理
            Else
                ' Care and preventive types are folded onto the two small multi-function types.
                ' 73, 11, 15 and 21 become "73.小規模多機能"; 75, 61, 65 and 24 become "75.予防小規模多機能".
                ' For example, a click on a type 15 cell leaves the text "73.小規模多機能" in clickObj,
                ' and every later type comparison in this method reads that text.
                If 73 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 75 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                    If 73 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If
                ElseIf 11 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 61 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                    If 11 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If
                ElseIf 15 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 65 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                    If 15 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If
                ElseIf 21 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 24 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                    If 21 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                        clickObj.対象_サービス種類 = "73.小規模多機能"
                    Else
                        clickObj.対象_サービス種類 = "75.予防小規模多機能"
                    End If
                ElseIf 22 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 25 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                    ' 22 and 25 are not folded onto 73 or 75. They get the numbered names of types
                    ' 68 and 69 from Getサービス種類名称.
                    If 22 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                        clickObj.対象_サービス種類 = c請求_基本.Getサービス種類名称(68, en.Getサービス種類名称_オプション.番号つき, False)
                    Else
                        clickObj.対象_サービス種類 = c請求_基本.Getサービス種類名称(69, en.Getサービス種類名称_オプション.番号つき, False)
                    End If
                End If
            End If
        End If
        ' Under the compound-service edition, types 11, 61, 15, 65, 21, 24, 13, 63, 78 and also 75
        ' become type 77's numbered name, and 22 and 25 become type 79's. This runs after the
        ' small multi-function block. When both editions are authorised, that block skips its
        ' remap, so only this mapping takes effect.
        If fc_.Is複合型サービス版_認証済み Then
            If 11 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 61 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse
                 15 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 65 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse
                 21 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 24 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse
                 13 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 63 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse
                 78 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                clickObj.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
            ElseIf 22 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 25 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                clickObj.対象_サービス種類 = c請求_基本.Getサービス種類名称(79, en.Getサービス種類名称_オプション.番号つき, False)
            ElseIf 75 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                clickObj.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
            End If
        End If
        Dim Is介護保険_訪問看護減算日割 As Boolean = False
        ' Types 71, 76, 77 and 79 are refused for preventive-care users. A preventive user with no
        ' mid-month change from 居宅 to 予防 is refused outright. When the certificate changes
        ' mid-month in either direction, the clicked day decides.
        If 71 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 76 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse
            77 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 79 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
            If m請求計算情報.保険証情報.Is予防 = True AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防 = False Then
                MsgBox("介護予防の利用者は、" & c請求_基本.Getサービス種類名称(FCLib.fc.ToInt(clickObj.対象_サービス種類, False), en.Getサービス種類名称_オプション.番号つき, False) & "をスケジュールできません。")
                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                Me.m吹き出し表示用データ = clickObj
                Me.サービス種類吹き出し_Closed(Cancel基本)
                Me.m吹き出し表示用データ = Nothing
                Exit Sub
            ElseIf m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                If FCLib.mAdo.isNullDate(clickObj.サービス開始日時) = False Then
                    ' 要介護リスト is indexed by day of month. A cell starting on day 20 with 要介護リスト(20)
                    ' containing 要支援 is cancelled; day 5 with a 要介護 grade passes. A cell without a
                    ' start date skips this day test entirely.
                    Dim Day As Integer = FCLib.fc.d日付関係.日付D_Int(clickObj.サービス開始日時)
                    If InStr(m請求計算情報.保険証情報.要介護リスト(Day), "要支援") > 0 Then
                        MsgBox("予防の期間は、" & c請求_基本.Getサービス種類名称(FCLib.fc.ToInt(clickObj.対象_サービス種類, False), en.Getサービス種類名称_オプション.番号つき, False) & "をスケジュールできません。")
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                        Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                        Me.m吹き出し表示用データ = clickObj
                        Me.サービス種類吹き出し_Closed(Cancel基本)
                        Me.m吹き出し表示用データ = Nothing
                        Exit Sub
                    End If
                End If
            End If
        End If
        '-------------------------------------------------------------------
        '事業対象者チェック
        Dim Is事業対象 As Boolean = (m請求計算情報.保険証情報.Is事業対象者) And (Not (m請求計算情報.保険証情報.Is月途中_事業_予防 OrElse m請求計算情報.保険証情報.Is月途中_事業_居宅))

        ' Is事業対象, computed just above, is True only for business-target users whose status does
        ' not change mid-month to preventive or 居宅. The helper combines it with the service type,
        ' the medical flag and the nursing balloon kind. A True result cancels.
        If is事業対象者_作成不可スケジュール(clickObj.対象_サービス種類, Is事業対象, Is医療保険_定入所系, clickObj._p吹き出し_訪問看護_サービス別) = True Then
            MsgBox("事業対象の利用者は、スケジュールできないサービス種類です。")
            Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
            Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
            ' This cancel record carries mSyuruiFocusNo, the focused service button's number,
            ' whereas the other cancel paths carry the cell's service type.
            Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", mSyuruiFocusNo, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
            Me.m吹き出し表示用データ = clickObj
            Me.サービス種類吹き出し_Closed(Cancel基本)
            Me.m吹き出し表示用データ = Nothing
            Exit Sub
        Else
            ' Exact string comparison: only a type stored as exactly "61" or "65" is refused here.
            ' A value with a name after the code does not match this test.
            If "61" = clickObj.対象_サービス種類 OrElse "65" = clickObj.対象_サービス種類 Then
                MsgBox("介護予防の利用者は、" & c請求_基本.Getサービス種類名称(FCLib.fc.ToInt(clickObj.対象_サービス種類, False), en.Getサービス種類名称_オプション.番号つき, False) & "をスケジュールできません。")
                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                Me.m吹き出し表示用データ = clickObj
                Me.サービス種類吹き出し_Closed(Cancel基本)
                Me.m吹き出し表示用データ = Nothing
                Exit Sub
            End If
            Dim owner As f予定管理_スケジュール_画面 = Me.クライアントForm
            ' From here on, m吹き出し表示用データ stays set to the clicked cell while the balloon is shown.
            ' Unlike the cancel paths, nothing below resets it.
            Me.m吹き出し表示用データ = clickObj

            '-------------------------------------------------------------------
            Dim nowclickData As c表示用スケジュール_共通 = clickObj

            ' The stored monthly row that the clicked cell represents, or Nothing when none
            ' matches. That Nothing test is what every case below uses to choose between initial
            ' defaults and the row's saved values.
            Dim refDBdata As c月間DB_データ = Nothing
            ' The plan list is searched by default. The result list is searched instead when
            ' Isプランまたは実績 is プラン while Me.Is実績 or Me.Isプラン holds. The 76/77 check below applies the
            ' same rule to the schedule lists.
            Dim listDBdata As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間プラン_リスト
            If (Me.Is実績 AndAlso Isプランまたは実績 = FCLib.en.プランまたは実績.プラン) OrElse (Me.Isプラン AndAlso Isプランまたは実績 = FCLib.en.プランまたは実績.プラン) Then
                listDBdata = Me.m請求計算情報.DB月間実績_リスト
            End If

            ' Linear search on 更新キー, and the first match wins. If keys were duplicated, the
            ' earliest row in the list would be used.
            For Each dbData As c月間DB_データ In listDBdata
                If dbData.更新キー = clickObj.更新キー Then
                    refDBdata = dbData
                    Exit For
                End If
            Next

            ' For 76 and 77, an existing cell that has no stored row cannot be edited when the
            ' schedule list already holds a whole-month entry spanning the full day. The user is
            ' told to create the row from the service type button instead.
            If 76 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) OrElse 77 = FCLib.fc.ToInt(clickObj.対象_サービス種類, False) Then
                If refDBdata Is Nothing AndAlso Is新規作成 = False Then
                    Dim Is一月につきが存在する As Boolean = False
                    Dim listPlan予定 As List(Of c請求_基本) = Me.m請求計算情報.予定_月間スケジュールリスト
                    If (Me.Is実績 AndAlso Isプランまたは実績 = FCLib.en.プランまたは実績.プラン) OrElse (Me.Isプラン AndAlso Isプランまたは実績 = FCLib.en.プランまたは実績.プラン) Then
                        listPlan予定 = Me.m請求計算情報.実績_月間スケジュールリスト
                    End If
                    For Each スケ As c請求_基本 In listPlan予定
                        If スケ.算定単位 = en.スケジュール_算定単位.一月につき Then
                            ' The time text must be exactly 00:00 and 23:59. A month-unit entry
                            ' with any other span does not block editing.
                            If "00:00" = FCLib.fc.d日付関係.時間HM(スケ.サービス開始_日時, False) AndAlso "23:59" = FCLib.fc.d日付関係.時間HM(スケ.サービス終了_日時, False) Then
                                Is一月につきが存在する = True
                                Exit For
                            End If
                        End If
                    Next
                    If Is一月につきが存在する Then
                        MsgBox("この行は変更できません。サービス種類ボタンから新規に作成してください。")
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                        Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                        Me.m吹き出し表示用データ = clickObj
                        Me.サービス種類吹き出し_Closed(Cancel基本)
                        Me.m吹き出し表示用データ = Nothing
                        Exit Sub
                    End If
                End If
            End If
            ' The working copy that the balloon edits. For an existing row, Clone gives its fields
            ' the saved values; for a new row, they start at the class defaults.
            Dim cur月間DBdata As New c月間DB_データ
            With cur月間DBdata
                Dim intサービス種類 As Integer = FCLib.fc.ToInt(clickObj.対象_サービス種類, False)
                If refDBdata IsNot Nothing Then
                    .Clone(refDBdata)
                End If
                ' Compares the saved times with the clicked cell's times, so it must run before
                ' they are overwritten just below. 通院乗降 rows compare only the start; other rows
                ' compare start and end. A row without a saved start never counts as changed. The
                ' result is used only by Case 11, which blanks the service code.
                Dim Is通所系キー日付_も時間も変わった As Boolean = False
                If FCLib.mAdo.isNullDate(.サービス開始日時) = False Then
                    If .Is通院乗降 Then
                        If .サービス開始日時 <> clickObj.サービス開始日時 Then
                            Is通所系キー日付_も時間も変わった = True
                        End If
                    Else
                        If (.サービス開始日時 <> clickObj.サービス開始日時) OrElse (.サービス終了日時 <> clickObj.サービス終了日時) Then
                            Is通所系キー日付_も時間も変わった = True
                        End If
                    End If
                End If
                .サービス開始日時 = clickObj.サービス開始日時
                .サービス終了日時 = clickObj.サービス終了日時
                ' A cell with zero width or height has no usable time span, so both times become
                ' Nothing. For a Date that is year 1, and the 17 and 67 branches recognise it
                ' through tmpY = 1.
                If clickObj.width = 0 Or clickObj.height = 0 Then
                    .サービス開始日時 = Nothing
                    .サービス終了日時 = Nothing
                End If
                ' The key normally follows the cell. Under the condition below it is replaced by a
                ' new GUID string, so the row built here no longer shares its key with the row it
                ' was loaded from.
                .更新キー = clickObj.更新キー
                If (Me.Is実績 AndAlso Isプランまたは実績 <> FCLib.en.プランまたは実績.プラン) OrElse (Me.Isプラン AndAlso Isプランまたは実績 <> FCLib.en.プランまたは実績.実績) Then
                    .更新キー = System.Guid.NewGuid.ToString
                End If
                ' Takes the possibly remapped service type. The office lookups below therefore use
                ' the small multi-function or compound-service type, not the type originally
                ' clicked.
                .対象_サービス種類 = clickObj.対象_サービス種類

                ' Diagnostic branch, guarded by a PropIni_ debug flag and service-provision mode.
                ' It records the office keys seen just before display. When the clicked cell's
                ' office differs from the recorded reference office, it writes a message to the
                ' SQL log and shows it. It changes no schedule data.
                If PropIni_.IsDebug_神奈川ケアさま Then
                    If FCLib.fc.Isサービス提供モード Then
                        m神奈川ケアさま調査用.吹き出し直前_ClickObj_FK_事業所 = clickObj.FK_サービス事業所
                        m神奈川ケアさま調査用.吹き出し直前_sd_FK_事業所 = .FK_サービス事業所
                        If "" <> m神奈川ケアさま調査用.吹き出し直前_ClickObj_FK_事業所 Then
                            If m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 <> m神奈川ケアさま調査用.吹き出し直前_ClickObj_FK_事業所 Then
                                Dim strLOG As String = "神奈川ケアさま<1>:自社の事業所番号が違います org:" & m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 & " clickObj:" & m神奈川ケアさま調査用.吹き出し直前_ClickObj_FK_事業所 & " cur:" & .FK_サービス事業所
                                FCLib.PropLog.SqlLogPut(strLOG, True)
                                MsgBox(strLOG)
                            End If
                        End If
                    End If
                End If

                ' Assigned on both routes below: after the default and addition setup, or directly
                ' at LS1.
                Dim j事業所 As cCashJigyosyo = Nothing


                ' Route selection. Outside 居宅支援 mode, a row without an office falls through to
                ' office resolution and default setup. Every other case jumps to LS1, which only
                ' loads the office, unless the small multi-function edition is authorised and the
                ' type is 73, 75, 77, 68, 69 or 79. Default hours, municipal additions and the 76
                ' end time are therefore applied only on the fall-through path.
                If FCLib.fc.Is居宅支援モード = False AndAlso ("" = .FK_サービス事業所) Then
                    '2019/11/20以前　スルーしてた
                    '問題ない。新規でclickObjも[]だったら。
                Else
                    If FCLib.fc.Is小規模多機能版_認証済み Then
                        If intサービス種類 = 73 OrElse intサービス種類 = 75 OrElse intサービス種類 = 77 OrElse intサービス種類 = 68 OrElse intサービス種類 = 69 OrElse intサービス種類 = 79 Then

                        Else
                            GoTo LS1
                        End If
                    Else
                        GoTo LS1
                    End If
                End If

                ' An empty office is filled with the company's own office for the first two
                ' characters of the service type.
                If .FK_サービス事業所 = "" Then
                    .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2))
                    ' In 居宅支援 mode with the small multi-function edition, types 73, 75 and 77 may
                    ' move to another office. This happens when the certificate says another
                    ' provider's small multi-function use is managed in-house, and the start day
                    ' is not mapped to the company's own 居宅支援 office. The office is then looked up
                    ' from the 居宅支援 office number mapped to that day, and applied only if the
                    ' lookup returns a key. A Nothing start date has Day 1.
                    If FCLib.fc.Is小規模多機能版_認証済み AndAlso FCLib.fc.Is居宅支援モード Then
                        If intサービス種類 = 73 OrElse intサービス種類 = 75 OrElse intサービス種類 = 77 Then
                            Dim j利用者介護保険 As cCashHokensyo = mCashManager.Get利用者情報(mSelected利用者Key).GetHokensyoInf(m請求計算情報.請求年月_月初, False, "")
                            If j利用者介護保険.Is小規模多機能系_他社分も自社給付管理(m請求計算情報.保険証情報.Is月途中_自他小規模) Then
                                If m請求計算情報.保険証情報.月内_自社の居宅支援事業所マップ(.サービス開始日時.Day) = False Then
                                    Dim FK_事業所_変更後 As String = ""
                                    Dim 事業所番号 As String = ""
                                    Dim v居宅_事業所No As String = m請求計算情報.保険証情報.月内_居宅支援事業所マップ(.サービス開始日時.Day)
                                    mCashManager.Get_サービス事業所情報_JigyosyoNo(intサービス種類, v居宅_事業所No, FK_事業所_変更後, 事業所番号, False, "", "", True)
                                    If FK_事業所_変更後 <> "" Then
                                        .FK_サービス事業所 = FK_事業所_変更後
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' No office could be determined. The click is cancelled unless the focused caption
                ' belongs to the other-provider 73 button, which may proceed without an office.
                If "" = .FK_サービス事業所 AndAlso mSyuruiCaption <> クライアントForm.btn種類_他社_73._My文字列 Then
                    MsgBox("自社で、「" & c請求_基本.Getサービス種類名称(Mid(.対象_サービス種類, 1, 2), en.Getサービス種類名称_オプション.番号つき, False) & "」のサービス提供を行っていないのでスケジュールできません。")
                    Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                    Me.m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.初期化
                    Dim Cancel基本 As New c請求_基本("", "", "", "", "", "", "", "", "", "", "", "", 0.0, "", False, False, False, "", False, "", False, en.送迎減算.不明, "", clickObj.対象_サービス種類, "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)
                    Me.m吹き出し表示用データ = clickObj
                    Me.サービス種類吹き出し_Closed(Cancel基本)
                    Me.m吹き出し表示用データ = Nothing
                    Exit Sub
                End If
                ' The office record drives every default and addition below. It is fetched by key
                ' even when the key was only just filled in.
                j事業所 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                ' Another diagnostic branch under the same debug flag. Holding Shift shows the
                ' current office key and its per-type name. A mismatch with the recorded reference
                ' office is logged and shown.
                If PropIni_.IsDebug_神奈川ケアさま Then
                    m神奈川ケアさま調査用.吹き出し直前_jjV2_Key = j事業所.PK_サービス事業者
                    m神奈川ケアさま調査用.吹き出し直前_jjV2_名称 = j事業所.名称

                    If "" <> m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 AndAlso My.Computer.Keyboard.ShiftKeyDown Then
                        Dim str As String = "神奈川ケアさま<20>：現在のFK_事業所番号 " & j事業所.PK_サービス事業者 & " " & j事業所.GetKobetuMeisyo(11)
                        FCLib.PropLog.SqlLogPut(str, True)
                        MsgBox(str)
                    End If
                    If m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 <> m神奈川ケアさま調査用.吹き出し直前_jjV2_Key Then
                        Dim strLOG As String = "神奈川ケアさま<2>:自社の事業所番号が違います" & vbCr & " org:" & m神奈川ケアさま調査用.神奈川ケアさまFK_事業所 & " sel:" & mFirstCare_共通情報.Selected事業所Key & " FK:" & .FK_サービス事業所 _
                                & vbCr & " cur:" & m神奈川ケアさま調査用.吹き出し直前_jjV2_Key _
                                & " 名称:" & m神奈川ケアさま調査用.吹き出し直前_jjV2_名称
                        FCLib.PropLog.SqlLogPut(strLOG, True)
                        MsgBox(strLOG)

                    End If
                End If

                ' Fallback day-service hours, used when the office has no configured time for the
                ' service type.
                Dim str開始時間 As String = "09:00"
                Dim str終了時間 As String = "17:00"

                ' Each day-service type reads its own start and end times from the office. Each
                ' bound is replaced only when the office value is not a null date, so an office
                ' with only a start time keeps the 17:00 end. A5 to A8 are matched on their first
                ' two characters, because those codes start with a letter.
                If 15 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所介護_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所介護_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所介護_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所介護_終了時間, False)
                    End If
                ElseIf 16 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所リハ_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所リハ_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所リハ_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所リハ_終了時間, False)
                    End If
                ElseIf 65 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_介護予防通所介護_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_介護予防通所介護_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_介護予防通所介護_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_介護予防通所介護_終了時間, False)
                    End If
                ElseIf 66 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_介護予防通所リハ_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_介護予防通所リハ_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_介護予防通所リハ_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_介護予防通所リハ_終了時間, False)
                    End If
                ElseIf 72 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_地域密着通所介護_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_地域密着通所介護_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_地域密着通所介護_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_地域密着通所介護_終了時間, False)
                    End If
                ElseIf 74 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_介護予防地域密着通所介護_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_介護予防地域密着通所介護_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_介護予防地域密着通所介護_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_介護予防地域密着通所介護_終了時間, False)
                    End If
                ElseIf "A5" = Mid(.対象_サービス種類, 1, 2) Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA5_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA5_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA5_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA5_終了時間, False)
                    End If
                ElseIf "A6" = Mid(.対象_サービス種類, 1, 2) Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA6_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA6_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA6_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA6_終了時間, False)
                    End If
                ElseIf "A7" = Mid(.対象_サービス種類, 1, 2) Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA7_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA7_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA7_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA7_終了時間, False)
                    End If
                ElseIf "A8" = Mid(.対象_サービス種類, 1, 2) Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA8_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA8_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_通所型サービスA8_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_通所型サービスA8_終了時間, False)
                    End If
                ElseIf 78 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(j事業所.詳細_78_地域密着型通所介護_開始時間) = False Then
                        str開始時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_78_地域密着型通所介護_開始時間, False)
                    End If
                    If FCLib.mAdo.isNullDate(j事業所.詳細_78_地域密着型通所介護_終了時間) = False Then
                        str終了時間 = FCLib.fc.d日付関係.時間HM(j事業所.詳細_78_地域密着型通所介護_終了時間, False)
                    End If

                End If

                ' For these day-service types the clicked times are discarded and replaced by the
                ' office hours. Without a start date, only the time text is parsed. With one, the
                ' date part of the start is joined with each time. Example: a cell starting on day
                ' 12 at 10:30, with office hours 08:45 to 16:15, becomes day 12 08:45 to day 12
                ' 16:15; the end always takes the start's date.
                If 15 = intサービス種類 OrElse 16 = intサービス種類 OrElse
                    65 = intサービス種類 OrElse 66 = intサービス種類 OrElse
                    72 = intサービス種類 OrElse 74 = intサービス種類 OrElse
                    "A5" = Mid(.対象_サービス種類, 1, 2) OrElse
                    "A6" = Mid(.対象_サービス種類, 1, 2) OrElse
                    "A7" = Mid(.対象_サービス種類, 1, 2) OrElse
                    "A8" = Mid(.対象_サービス種類, 1, 2) OrElse
                    78 = intサービス種類 Then
                    If FCLib.mAdo.isNullDate(.サービス開始日時) Then
                        .サービス開始日時 = FCLib.DateJp.CDate(str開始時間)
                        .サービス終了日時 = FCLib.DateJp.CDate(str終了時間)
                    Else
                        .サービス開始日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス開始日時) & " " & str開始時間)
                        .サービス終了日時 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(.サービス開始日時) & " " & str終了時間)
                    End If
                End If

                ' The municipal-own addition is looked up from the office for the billing month
                ' only while the row's value is 0. A value already stored on the row is kept.
                If 71 = intサービス種類 Then '基本サービスでは、支給限度額の計算から除外する
                    If .対象_71_夜間訪問_市町村独自加算 = 0 Then
                        .対象_71_夜間訪問_市町村独自加算 = FCLib.fc.ToInt(j事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False)
                    End If
                End If
                ' Same fill-once rule for 73, 76 and 77, stored in the shared 7X field.
                If 73 = intサービス種類 OrElse 76 = intサービス種類 OrElse 77 = intサービス種類 Then
                    If .対象_7X_小規模多機能_市町村独自加算 = 0 Then
                        .対象_7X_小規模多機能_市町村独自加算 = FCLib.fc.ToInt(j事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False)
                    End If
                End If
                ' For a new 76 cell with a start time, the end becomes the start plus the
                ' configured default minutes. With a default of 20, a 10:00 start ends at 10:20.
                ' Existing cells keep their end time.
                If 76 = intサービス種類 Then
                    If Run.吹き出し表示直前の_スケジュールは新規吹き出し Then
                        If FCLib.mAdo.isNullDate(.サービス開始日時) = False Then
                            .サービス終了日時 = DateAdd(DateInterval.Minute, mCashManager.m初期値情報.定期巡回_76_デフォルト分数, .サービス開始日時)
                        End If
                    End If
                End If
                ' Skips LS1 so the office is not loaded a second time.
                GoTo LS2
LS1:
                ' LS1 target for rows that skip the default setup. The office is still loaded
                ' here, so the shared code after LS2 always has j事業所 assigned.
                j事業所 = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
LS2:
                ' Day arguments used only by the 71 proration call. The other proration calls are
                ' given cur月間_日割開始日 and cur月間_日割終了日 instead.
                Dim intDate_StartFrom As Integer = 0
                Dim intDate_EndBy As Integer = 0
                ' New String(31) gives 32 slots, indexes 0 to 31, so a day of the month can index
                ' it directly. It is passed to Make日割情報 and then to the schedule constructors.
                Dim str日割 As String() = New String(31) {}
                ' These two follow Me.Is実績 alone, unlike listDBdata above, which also depends on
                ' Isプランまたは実績.
                Dim cur月間DBlist As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間プラン_リスト
                If Me.Is実績 Then cur月間DBlist = Me.m請求計算情報.DB月間実績_リスト
                Dim cur月単位情報data As c請求_月単位情報 = Me.m請求計算情報.DB月単位情報_プラン
                If Me.Is実績 Then cur月単位情報data = Me.m請求計算情報.DB月単位情報_実績
                ' Per-type lists handed to the balloons: offices and users relevant to the
                ' mountainous-area additions, and offices already on the month's schedule.
                Dim lstT_中山間地域事業所 As List(Of String) = make中山間地域事業所リスト(clickObj.対象_サービス種類)
                Dim lstT_中山間地域利用者 As List(Of String) = make中山間地域利用者リスト(clickObj.対象_サービス種類)
                ' With the PropIni debug switch set, the user list is rebuilt from the row itself.
                ' It holds this row's office when the row's 中山間地域利用者加算 value is 2, and is empty
                ' otherwise.
                If FCLib.PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                    lstT_中山間地域利用者.Clear()
                    If 2 = FCLib.fc.ToInt(.対象_XX_中山間地域利用者加算, False) Then
                        lstT_中山間地域利用者.Add(.FK_サービス事業所)
                    End If
                End If
                Dim lstT_スケジュール事業所 As List(Of String) = make月間スケジュール事業所リスト(clickObj.対象_サービス種類)

                ' str減算指定 ends up holding the service-provision-strengthening value.
                ' cur事業所特定Key_加算算定時点の事業所 ends up holding the staffing shortage/excess key. Both
                ' are passed to several schedule constructors further down.
                Dim str介護職員処遇改善加算 As String = ""
                Dim str減算指定 As String = ""
                Dim cur事業所中山間Key_加算算定時点の事業所 As String = ""
                Dim cur事業所特定Key_加算算定時点の事業所 As String = ""
                Dim is中山間事業所 As Boolean = False
                Dim is中山間利用者 As Boolean = False
                ' Fill-once rule. The treatment-improvement addition is fetched from the office
                ' for the billing month only when the row has none and its office is the company's
                ' own office for the type. Rows of other offices stay empty, and a stored value is
                ' never recalculated here.
                If "" = .対象_XX_介護職員処遇改善加算 AndAlso _
                    "" <> .FK_サービス事業所 Then
                    '一度設定されたらそのまま、未設定ならば、利用者情報から見て処遇改善加算=3なのか(移行後)で判断する
                    If .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(.対象_サービス種類) Then
                        .対象_XX_介護職員処遇改善加算 = j事業所.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    Else
                        '処遇改善加算算定不可
                    End If
                End If
                ' The same fill-once rule for the specified treatment-improvement addition.
                If "" = .対象_XX_介護職員等特定処遇改善加算 AndAlso _
                    "" <> .FK_サービス事業所 Then
                    '一度設定されたらそのまま、未設定ならば、利用者情報から見て処遇改善加算=3なのか(移行後)で判断する
                    If .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(.対象_サービス種類) Then
                        .対象_XX_介護職員等特定処遇改善加算 = j事業所.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    Else
                        '処遇改善加算算定不可
                    End If
                End If

                ' Mountainous-area office flag, for the listed visit-type services only. It starts
                ' from the row's own flag. It is recomputed only when the row has no stored
                ' addition value and belongs to the company's own office.
                If 11 = intサービス種類 OrElse 61 = intサービス種類 OrElse
                    "A1" = Mid(.対象_サービス種類, 1, 2) OrElse
                    "A2" = Mid(.対象_サービス種類, 1, 2) OrElse
                    12 = intサービス種類 OrElse 62 = intサービス種類 OrElse
                    13 = intサービス種類 OrElse 63 = intサービス種類 OrElse
                    14 = intサービス種類 OrElse 64 = intサービス種類 OrElse
                    17 = intサービス種類 OrElse 67 = intサービス種類 OrElse 76 = intサービス種類 OrElse
                    31 = intサービス種類 OrElse 34 = intサービス種類 Then
                    is中山間事業所 = .Is中山間地域事業所
                    If "" = .対象_XX_中山間地域事業所加算 AndAlso _
                        "" <> .FK_サービス事業所 Then
                        '一度設定されたらそのまま、未設定ならば、利用者情報から見て中山間事業所=2なのかで判断する
                        If .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
                            ' A1 and A2 skip the result-office lookup, so the key keeps its
                            ' initial value and the decision goes to the fallback just below.
                            If "A1" <> Mid(.対象_サービス種類, 1, 2) AndAlso "A2" <> Mid(.対象_サービス種類, 1, 2) Then
                                cur事業所中山間Key_加算算定時点の事業所 = mCashManager.GetJissekiJisyo_Inf_中山間事業所(intサービス種類, False, m請求計算情報.請求年月_月初)
                            End If
                            ' Only the value 2 makes the office eligible. A result-office value
                            ' whose number is 0 defers to the office's own setting for the billing
                            ' month, where again only 2 counts. Example: a result-office value of
                            ' 1 gives False without consulting the office setting.
                            is中山間事業所 = (2 = FCLib.fc.ToInt(cur事業所中山間Key_加算算定時点の事業所, False))
                            If FCLib.fc.ToInt(cur事業所中山間Key_加算算定時点の事業所, False) = 0 Then '実績自事業所予定法による分岐を作ってあるため
                                is中山間事業所 = (2 = FCLib.fc.ToInt(j事業所.f_Get事象優先_事業所体制_中山間小規模事業所加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)), False))
                            End If
                        Else
                            '中山間事業所ではない
                        End If
                    End If
                End If

                If 11 = intサービス種類 OrElse 61 = intサービス種類 OrElse
                    "A1" = Mid(.対象_サービス種類, 1, 2) OrElse
                    "A2" = Mid(.対象_サービス種類, 1, 2) OrElse
                    12 = intサービス種類 OrElse 62 = intサービス種類 OrElse
                     13 = intサービス種類 OrElse 63 = intサービス種類 OrElse
                    14 = intサービス種類 OrElse 64 = intサービス種類 OrElse
                    15 = intサービス種類 OrElse 65 = intサービス種類 OrElse
                    "A5" = Mid(.対象_サービス種類, 1, 2) OrElse
                    "A6" = Mid(.対象_サービス種類, 1, 2) OrElse
                    16 = intサービス種類 OrElse 66 = intサービス種類 OrElse
                    17 = intサービス種類 OrElse 67 = intサービス種類 OrElse
                    76 = intサービス種類 OrElse 73 = intサービス種類 OrElse
                    75 = intサービス種類 OrElse 78 = intサービス種類 OrElse
                    31 = intサービス種類 OrElse 34 = intサービス種類 OrElse
                    77 = intサービス種類 Then
                    ' The mountainous-area user flag starts from the row. It is recomputed only
                    ' for the company's own office, and only when the row is not yet flagged and
                    ' the user list is empty. The row is then flagged when the user lives in a
                    ' mountainous area and the office's service area does not cover the user's
                    ' address; both conditions are required.
                    is中山間利用者 = .Is中山間地域利用者
                    If "" <> .FK_サービス事業所 AndAlso _
                        .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
                        If is中山間利用者 = False AndAlso _
                           lstT_中山間地域利用者.Count = 0 Then
                            If m請求計算情報.Is中山間地域に居住 AndAlso _
                                j事業所.Isサービス提供地域内(m請求計算情報.住所) = False Then
                                is中山間利用者 = True
                            Else
                                '問題ない
                            End If
                        End If
                    End If
                End If

                ' For these types, str減算指定 starts as the row's service-provision-strengthening
                ' value. When that is empty and the office is the company's own, the result-office
                ' value is used (except for A5 and A6). A value whose number is 0 falls back to
                ' the office setting for the billing month. A non-empty stored value is never
                ' replaced.
                If 12 = intサービス種類 OrElse 62 = intサービス種類 OrElse
                 13 = intサービス種類 OrElse 63 = intサービス種類 OrElse
                14 = intサービス種類 OrElse 64 = intサービス種類 OrElse
                15 = intサービス種類 OrElse 65 = intサービス種類 OrElse
                "A5" = Mid(.対象_サービス種類, 1, 2) OrElse
                "A6" = Mid(.対象_サービス種類, 1, 2) OrElse
                16 = intサービス種類 OrElse 66 = intサービス種類 OrElse
                72 = intサービス種類 OrElse 74 = intサービス種類 OrElse
                71 = intサービス種類 OrElse 73 = intサービス種類 OrElse
                75 = intサービス種類 OrElse 76 = intサービス種類 OrElse
                77 = intサービス種類 OrElse 68 = intサービス種類 OrElse
                69 = intサービス種類 OrElse 78 = intサービス種類 OrElse
                79 = intサービス種類 Then
                    str減算指定 = .対象_XX_サービス提供体制強化加算
                    If "" = .対象_XX_サービス提供体制強化加算 AndAlso _
                        "" <> .FK_サービス事業所 Then
                        '一度設定されたらそのまま、未設定ならば、利用者情報から見て処遇改善加算=3なのか(移行後)で判断する
                        If .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
                            If "A5" <> Mid(.対象_サービス種類, 1, 2) AndAlso "A6" <> Mid(.対象_サービス種類, 1, 2) Then
                                str減算指定 = mCashManager.GetJissekiJisyo_Inf_サービス提供体制強化(intサービス種類, False, m請求計算情報.請求年月_月初)
                            End If
                            If 0 = FCLib.fc.ToInt(str減算指定, False) Then
                                str減算指定 = j事業所.f_Get事象優先_事業所体制_サービス提供体制加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                            End If
                        Else
                            '加算算定不可
                        End If
                    End If
                End If

                ' For these day-service and short-term types, the shortage/excess key starts from
                ' the row's 減算指定. While the row has no service code name yet, Set欠員または超過_減算状況 is
                ' called for the company's own office, with the billing month start, the key and
                ' str介護職員処遇改善加算.
                If 15 = intサービス種類 OrElse 65 = intサービス種類 OrElse
                "A5" = Mid(.対象_サービス種類, 1, 2) OrElse
                "A6" = Mid(.対象_サービス種類, 1, 2) OrElse
                16 = intサービス種類 OrElse 66 = intサービス種類 OrElse
                72 = intサービス種類 OrElse 74 = intサービス種類 OrElse
                73 = intサービス種類 OrElse 75 = intサービス種類 OrElse
                77 = intサービス種類 OrElse 68 = intサービス種類 OrElse
                69 = intサービス種類 OrElse 78 = intサービス種類 OrElse
                79 = intサービス種類 Then
                    cur事業所特定Key_加算算定時点の事業所 = .対象_XX_減算指定
                    If "" = .対象_サービスコード名称 Then
                        If "" <> .FK_サービス事業所 AndAlso _
                            .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(Mid(.対象_サービス種類, 1, 2)) Then
                            c月間DB_データ.Set欠員または超過_減算状況(Mid(.対象_サービス種類, 1, 2), .FK_サービス事業所, m請求計算情報.請求年月_月初, cur事業所特定Key_加算算定時点の事業所, str介護職員処遇改善加算)
                        End If
                    End If

                End If
                ' Same plan/result choice as cur月間DBlist. The balloons receive this list so they
                ' can see the month's other rows.
                Dim clist月間DB_データ As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間プラン_リスト
                If Me.Is実績 Then clist月間DB_データ = Me.m請求計算情報.DB月間実績_リスト
                ' Dispatches on the service type number taken from the possibly remapped text.
                ' Letter-coded types and 2A/2B are handled by the If chain after End Select. Each
                ' case builds a schedule object from cur月間DBdata and shows its balloon through
                ' Run.Showサービス種類吹き出し.
                Select Case intサービス種類
                    Case 11 '訪問介護
                        Dim val11_11_介護内容区分 As String = .対象_11_介護内容区分
                        Dim val11_11_事業所減算 As String = .対象_11_サービス提供責任者減算
                        Dim val11_11_事業所加算 As String = .対象_11_事業所加算
                        ' New rows take the content class from the initial-value settings and the
                        ' provider-responsible reduction from the office for the billing month.
                        ' The office addition depends on the office. For the company's own 11
                        ' office, it takes the office setting only when the result-office
                        ' specified-office addition reads 0. For another office, it takes the
                        ' office setting when the current value's number is 1 or less.
                        If refDBdata Is Nothing Then
                            val11_11_介護内容区分 = mCashManager.m初期値情報.val対象_11_介護内容区分
                            val11_11_事業所減算 = j事業所.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                            If "" <> .FK_サービス事業所 AndAlso .FK_サービス事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(11) Then
                                Dim Is特定事業所加算 As String = mCashManager.GetJissekiJisyo_Inf_11_特定事業所加算(m請求計算情報.請求年月_月初)
                                If 0 = FCLib.fc.ToInt(Is特定事業所加算, False) Then
                                    val11_11_事業所加算 = j事業所.詳細_訪問介護_事業所加算
                                End If
                            Else
                                If 1 >= FCLib.fc.ToInt(val11_11_事業所加算, False) Then
                                    val11_11_事業所加算 = j事業所.詳細_訪問介護_事業所加算
                                End If
                            End If
                        End If
                        Dim scheduleData As New c月間スケジュール11_訪問介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, .対象_サービスコード, val11_11_介護内容区分, val11_11_事業所加算 _
                            , .対象_11_二人訪問, .対象_11_緊急時訪問加算, .対象_11_初回加算, .対象_11_実サービス時間数, val11_11_事業所減算 _
                            , .対象_11_生活機能向上連携加算 _
                            , is中山間事業所, is中山間利用者, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .対象_11_共生型, .対象_XX_介護職員等特定処遇改善加算)
                        ' The old code is saved before the change flag is applied. When the date
                        ' or time changed, the schedule object starts with an empty code, while
                        ' the balloon still receives the previous code as a separate argument.
                        Dim サービスコードtmp As String = .対象_サービスコード
                        If Is通所系キー日付_も時間も変わった Then
                            scheduleData.サービスコード = ""
                        End If
                        Dim form9 As c吹き出し_月間_11_訪問介護 = New c吹き出し_月間_11_訪問介護(scheduleData, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), サービスコードtmp _
                            , Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(intサービス種類), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所, clist月間DB_データ, Nothing)
                        Run.Showサービス種類吹き出し(form9)

                        '***************************************************************************************************************************

                    Case 12 '訪問入浴
                        ' New rows take both bathing options from the initial-value settings.
                        ' Existing rows keep their saved choices.
                        Dim val清拭または部分浴 As String = .対象_12_清拭又は部分浴
                        Dim val介護職員3人 As String = .対象_12_介護職員3人
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val清拭または部分浴 = mCashManager.m初期値情報.val対象_12_清拭又は部分浴
                            val介護職員3人 = mCashManager.m初期値情報.val対象_12_介護職員３人
                        End If
                        Dim scheduleData As New c月間スケジュール12_訪問入浴(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, val清拭または部分浴, val介護職員3人 _
                            , str減算指定 _
                            , is中山間事業所, is中山間利用者, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .対象_XX_介護職員等特定処遇改善加算)
                        Dim form9 As c吹き出し_月間_12_訪問入浴 = New c吹き出し_月間_12_訪問入浴(scheduleData, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所)
                        Run.Showサービス種類吹き出し(form9)

                        '***************************************************************************************************************************
                    Case 62 '訪問入浴＿予防
                        ' The preventive variant reads the bathing option from the 12 field but
                        ' takes its new-row defaults from the 62 settings. It uses a two-staff
                        ' option in place of three.
                        Dim val清拭または部分浴 As String = .対象_12_清拭又は部分浴
                        Dim val介護職員2人 As String = .対象_62_介護職員２人
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val清拭または部分浴 = mCashManager.m初期値情報.val対象_62_清拭又は部分浴
                            val介護職員2人 = mCashManager.m初期値情報.val対象_62_介護職員２人
                        End If
                        Dim scheduleData As New c月間スケジュール62_予防訪問入浴(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, val清拭または部分浴, val介護職員2人 _
                            , str減算指定 _
                            , is中山間事業所, is中山間利用者, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .対象_XX_介護職員等特定処遇改善加算)

                        Dim form9 As c吹き出し_月間_62_予防訪問入浴 = New c吹き出し_月間_62_予防訪問入浴(scheduleData, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所)
                        Run.Showサービス種類吹き出し(form9)

                        '***************************************************************************************************************************
                    Case 13 '訪問看護
                        ' The qualification class comes from the initial-value settings only for
                        ' new rows.
                        Dim val対象_13_資格者区分 As String = .対象_13_資格者区分
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val対象_13_資格者区分 = mCashManager.m初期値情報.val対象_13_資格者区分

                        End If

                        Dim val月1回_緊急時訪問 As String = ""
                        Dim val月1回_特別管理 As String = ""
                        Dim val月1回_退院時共同 As String = ""
                        Dim val月1回_ターミナル As String = ""
                        ' Month-level once-a-month items for 13. Each holds nothing, 該当, or an
                        ' office key recorded on the monthly record.
                        Dim util対象_13_月１回_緊急時訪問 As String = cur月単位情報.対象_13_緊急時訪問

                        Dim util対象_13_月１回_特別管理 As String = cur月単位情報.対象_13_特別管理
                        Dim util対象_13_月１回_退院時共同 As String = cur月単位情報.対象_13_退院時共同
                        Dim util対象_13_月１回_ターミナル As String = cur月単位情報.対象_13_ターミナル

                        '事業所に直接結果がでるので、Get会社情報から取得は使わない
                        If "" <> util対象_13_月１回_緊急時訪問 Then
                            val月1回_緊急時訪問 = util対象_13_月１回_緊急時訪問
                            If "該当" = val月1回_緊急時訪問 OrElse .FK_サービス事業所 = val月1回_緊急時訪問 Then
                                .対象_13_月１回_緊急時訪問 = .FK_サービス事業所 'このデータは、なんのため?
                                val月1回_緊急時訪問 = .FK_サービス事業所
                            End If
                        End If

                        If "" <> util対象_13_月１回_特別管理 Then
                            val月1回_特別管理 = util対象_13_月１回_特別管理
                            If "該当" = val月1回_特別管理 OrElse .FK_サービス事業所 = val月1回_特別管理 Then
                                .対象_13_月１回_特別管理 = .FK_サービス事業所 'このデータは、なんのため?
                                val月1回_特別管理 = .FK_サービス事業所
                            End If
                        End If

                        ' Terminal care follows the same rule, but nothing is written back to the
                        ' row.
                        If "" <> util対象_13_月１回_ターミナル Then
                            val月1回_ターミナル = util対象_13_月１回_ターミナル
                            If "該当" = val月1回_ターミナル OrElse .FK_サービス事業所 = val月1回_ターミナル Then
                                val月1回_ターミナル = .FK_サービス事業所
                            End If
                        End If

                        ' A new row first takes the nursing-system addition from the office. It
                        ' then copies czh, the care-coordination attendance date and the
                        ' nursing-system addition from the first 13 or 63 row of the same office
                        ' in the month list, so a matching row overrides the office value.
                        If refDBdata Is Nothing Then
                            Dim listPlan予定 As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間プラン_リスト
                            If Me.Is実績 Then listPlan予定 = Me.m請求計算情報.DB月間実績_リスト

                            .対象_13_看護体制強化加算 = j事業所.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                            For Each data As c月間DB_データ In listPlan予定
                                If 13 = data.Intサービス種類 OrElse 63 = data.Intサービス種類 Then
                                    If .FK_サービス事業所 = data.FK_サービス事業所 Then
                                        .czh = data.czh
                                        .対象_13_介護連携強化加算_出席日 = data.対象_13_介護連携強化加算_出席日
                                        .対象_13_看護体制強化加算 = data.対象_13_看護体制強化加算

                                        Exit For
                                    End If
                                End If
                            Next

                        End If

                        ' The regular-round balloon is a separate path. Proration is computed and
                        ' the balloon receives a c介護保険_13訪問看護_定期巡回 filled from the month's rows;
                        ' Exit Select then skips the ordinary 13 balloon. A new row is marked as
                        ' 訪問, and the balloon locks the kind unless it is 通常の訪問看護.
                        If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用 Then
                            If Is新規作成 Then
                                cur月間DBdata.対象_13_サービス種別 = en.enumToString(en.訪問看護_定期巡回用サービス種別.訪問, True)
                            End If
                            'ここで、日割有無の検証(boolの正当)こいつは、居宅支援は不要
                            c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)

                            Dim buttonObj As New c介護保険_13訪問看護_定期巡回
                            ' The second argument is True exactly when no stored row was found for
                            ' the cell.
                            buttonObj.s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Not (refDBdata IsNot Nothing), Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                    cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                            buttonObj._pIs吹き出し_サービス種別固定化 = Not (en.訪問看護_定期巡回用サービス種別.通常の訪問看護 = buttonObj._t訪問看護_サービス種別)
                            Dim form吹き出し13_定期巡回 As New c吹き出し_月間_13_訪問看護_定期巡回(buttonObj, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                            Run.Showサービス種類吹き出し(form吹き出し13_定期巡回)
                            Exit Select

                        ElseIf clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                            IsDbData作成 = False
                        ElseIf clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用 Then
                            IsDbData作成 = True
                        End If

                        Dim form医療保険モードかいな As c医療_月間DB_データ = Nothing
                        ' The medical helper receives the working copy, the stored row, the
                        ' DB-creation flag, the medical flag and the medical office record.
                        ' form医療保険モードかいな is tested afterwards to choose between the ordinary
                        ' balloon and the factory-built medical one.
                        Me.Show吹き出し_月間スケジュールExtractedFor医療(form医療保険モードかいな, clickObj, cur月間DBdata, refDBdata, IsDbData作成, Is医療保険_定入所系, j事業所, cashJigyosyoInf訪問看護_医療, w日付リスト, listDBdata)


                        ' In medical-insurance mode a missing medical object is replaced by an
                        ' empty one, so the factory-built balloon is still chosen.
                        If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 AndAlso form医療保険モードかいな Is Nothing Then
                            form医療保険モードかいな = New c医療_月間DB_データ '公費の表示だけのため
                        End If

                        ' A medical-insurance cell without a start date, coming from the add
                        ' button, is priced against the medical home-nursing office record instead
                        ' of the resolved office.
                        If FCLib.mAdo.isNullDate(clickObj.サービス開始日時) Then
                            '↑１つも居ないから問題ない→新規追加ボタン(スケジュール画面の左・上)
                            If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then '新規に赤枠が出来てるだけ。(1人も況い利用者が)
                                j事業所 = cashJigyosyoInf訪問看護_医療
                            End If
                        Else
                            '↑キーにより検索
                        End If

                        '*************************************************地域区分***********************************************************
                        Dim 時間帯区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(cur月間DBdata.サービスコード名称, cur月間DBdata.サービス開始日時)
                        ' Most arguments come straight from the row. The emergency flag is "2.該当"
                        ' when the row holds any once-a-month emergency key, and "1.非該当"
                        ' otherwise. The monthly record supplies the special-management class and
                        ' both hospital-discharge guidance entries.
                        Dim Form14 As New c月間スケジュール13_訪問看護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, 時間帯区分, val対象_13_資格者区分 _
                            , .対象_13_ターミナルケア, "1.非該当", .対象_13_死亡日 _
                            , .対象_13_二人訪問, .対象_13_二人訪問_複１, .対象_13_複数訪問, .対象_13_時間延長 _
                            , IIf("" <> .対象_13_月１回_緊急時訪問, "2.該当", "1.非該当") _
                            , .対象_13_区分_特別管理, .対象_13_夜朝_深夜加算 _
                            , val月1回_緊急時訪問, val月1回_特別管理 _
                            , cur月単位情報.対象_13_特別管理加算区分, cur月単位情報.対象_XX_退院時共同指導加算_FK_事業所_1回目, cur月単位情報.対象_XX_退院時共同指導加算_サービス種類_1回目, cur月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_1回目 _
                            , cur月単位情報.対象_XX_退院時共同指導加算_FK_事業所_2回目, cur月単位情報.対象_XX_退院時共同指導加算_サービス種類_2回目, cur月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_2回目 _
                            , val月1回_ターミナル, str減算指定, is中山間事業所, is中山間利用者 _
                            , .対象_13_初回加算, .czh, .対象_13_看護体制強化加算 _
                            , .対象_13_一日での２回超 _
                            , .対象_13_強制でリハビリ2超 _
                            , .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .対象_13_介護連携強化加算_出席日 _
                            , .FK_サテライト, form医療保険モードかいな)

                        ' Without a medical object the ordinary 13 balloon is used. Otherwise the
                        ' medical home-nursing factory builds the balloon from the same inputs.
                        If form医療保険モードかいな Is Nothing Then
                            Dim form吹き出し13 As New c吹き出し_月間_13_訪問看護(Form14, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(intサービス種類), lstT_スケジュール事業所, Me.m請求計算情報_医療, clist月間DB_データ, Nothing)
                            Run.Showサービス種類吹き出し(form吹き出し13)
                        Else
                            Dim form吹き出し13htmlImpl As c吹き出し_画面_共通 = c吹き出し_画面クラス_医療訪問看護_Factory.createInstance月間(Form14, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(intサービス種類), lstT_スケジュール事業所, Me.m請求計算情報_医療, clist月間DB_データ, Nothing)
                            Run.Showサービス種類吹き出し(form吹き出し13htmlImpl)
                        End If
                    ' Preventive nursing mirrors 13 using the 63 fields, with three differences.
                    ' It has no regular-round balloon. New rows always take the nursing-system
                    ' addition from the office. Nothing is copied from other rows.
                    Case 63 '訪問看護：予防給付
                        Dim val対象_13_資格者区分 As String = .対象_13_資格者区分
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val対象_13_資格者区分 = mCashManager.m初期値情報.val対象_63_資格者区分
                            .対象_13_看護体制強化加算 = j事業所.f_Get事象優先_事業所体制_訪問看護_看護体制強化加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

                        End If
                        Dim val月1回_緊急時訪問 As String = ""
                        Dim val月1回_特別管理 As String = ""
                        Dim val月1回_退院時共同 As String = ""
                        Dim val月1回_ターミナル As String = ""
                        Dim util対象_63_月１回_緊急時訪問 As String = cur月単位情報.対象_63_緊急時訪問
                        Dim util対象_63_月１回_特別管理 As String = cur月単位情報.対象_63_特別管理
                        Dim util対象_63_月１回_退院時共同 As String = cur月単位情報.対象_63_退院時共同
                        Dim util対象_63_月１回_ターミナル As String = cur月単位情報.対象_63_ターミナル

                        '事業所に直接結果がでるので、Get会社情報から取得は使わない
                        If "" <> util対象_63_月１回_緊急時訪問 Then
                            val月1回_緊急時訪問 = util対象_63_月１回_緊急時訪問
                            If "該当" = val月1回_緊急時訪問 OrElse .FK_サービス事業所 = val月1回_緊急時訪問 Then
                                .対象_63_月１回_緊急時訪問 = .FK_サービス事業所 'このデータは、なんのため?
                                val月1回_緊急時訪問 = .FK_サービス事業所
                            End If
                        End If

                        If "" <> util対象_63_月１回_特別管理 Then
                            val月1回_特別管理 = util対象_63_月１回_特別管理
                            If "該当" = val月1回_特別管理 OrElse .FK_サービス事業所 = val月1回_特別管理 Then
                                .対象_63_月１回_特別管理 = .FK_サービス事業所 'このデータは、なんのため?
                                val月1回_特別管理 = .FK_サービス事業所
                            End If
                        End If
                        If "" <> util対象_63_月１回_ターミナル Then
                            val月1回_ターミナル = util対象_63_月１回_ターミナル
                            If "該当" = val月1回_ターミナル OrElse .FK_サービス事業所 = val月1回_ターミナル Then
                                val月1回_ターミナル = .FK_サービス事業所
                            End If
                        End If

                        Dim form医療保険モードかいな As c医療_月間DB_データ = Nothing
                        ' Only medical-insurance mode changes IsDbData作成 here. Care-insurance mode
                        ' keeps whatever the earlier steps left.
                        If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then
                            IsDbData作成 = False
                        End If
                        Me.Show吹き出し_月間スケジュールExtractedFor医療(form医療保険モードかいな, clickObj, cur月間DBdata, refDBdata, IsDbData作成, Is医療保険_定入所系, j事業所, cashJigyosyoInf訪問看護_医療, w日付リスト, listDBdata)

                        If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 AndAlso form医療保険モードかいな Is Nothing Then
                            form医療保険モードかいな = New c医療_月間DB_データ '公費の表示だけのため
                        End If
                        If FCLib.mAdo.isNullDate(clickObj.サービス開始日時) Then
                            '↑１つも居ないから問題ない→新規追加ボタン(スケジュール画面の左・上)
                            If clickObj._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用 Then '新規に赤枠が出来てるだけ。(1人も況い利用者が)
                                j事業所 = cashJigyosyoInf訪問看護_医療
                            End If
                        Else
                            '↑キーにより検索
                        End If
                        '*************************************************地域区分***********************************************************

                        Dim 時間帯区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(cur月間DBdata.サービスコード名称, cur月間DBdata.サービス開始日時)
                        Dim Form14 As New c月間スケジュール63_予防訪問看護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, 時間帯区分, val対象_13_資格者区分 _
                            , .対象_13_二人訪問, .対象_13_二人訪問_複１, .対象_13_複数訪問, .対象_13_時間延長 _
                            , IIf("" <> .対象_63_月１回_緊急時訪問, "2.該当", "1.非該当") _
                            , .対象_63_区分_特別管理, .対象_13_夜朝_深夜加算 _
                            , val月1回_緊急時訪問, val月1回_特別管理 _
                            , cur月単位情報.対象_63_特別管理加算区分, cur月単位情報.対象_XX_退院時共同指導加算_FK_事業所_1回目, cur月単位情報.対象_XX_退院時共同指導加算_サービス種類_1回目, cur月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_1回目 _
                            , cur月単位情報.対象_XX_退院時共同指導加算_FK_事業所_2回目, cur月単位情報.対象_XX_退院時共同指導加算_サービス種類_2回目, cur月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_2回目 _
                            , str減算指定, is中山間事業所, is中山間利用者 _
                            , .対象_13_初回加算, .対象_13_看護体制強化加算 _
                            , .対象_13_一日での２回超 _
                            , .対象_13_強制でリハビリ2超 _
                            , .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .FK_サテライト, form医療保険モードかいな)

                        ' The ordinary preventive balloon also receives the selected monthly
                        ' record data. The medical factory call is the same as for 13.
                        If form医療保険モードかいな Is Nothing Then
                            Dim form吹き出し13 As New c吹き出し_月間_63_予防訪問看護(Form14, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(intサービス種類), lstT_スケジュール事業所, Me.m請求計算情報_医療, cur月単位情報data, clist月間DB_データ)
                            Run.Showサービス種類吹き出し(form吹き出し13)
                        Else
                            Dim form吹き出し13htmlImpl As c吹き出し_画面_共通 = c吹き出し_画面クラス_医療訪問看護_Factory.createInstance月間(Form14, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(intサービス種類), lstT_スケジュール事業所, Me.m請求計算情報_医療, clist月間DB_データ, Nothing)
                            Run.Showサービス種類吹き出し(form吹き出し13htmlImpl)
                        End If
                        '***************************************************************************************************************************
                    Case 14 'Iadd_12_021　地域区分名称　訪問看護または訪問リハビリテーションの地域区分(Ｖｅｒ.3)
                        ' New 14 rows clear the rehabilitation-management addition and take the
                        ' social-participation addition from the office under the fixed type 14.
                        If refDBdata Is Nothing Then
                            .対象_14_リハビリマネジメント加算 = ""
                            .対象_14_社会参加支援加算 = j事業所.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(14, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                        End If

                        ' The discharge date is refreshed from the monthly record every time, for
                        ' new and existing rows alike.
                        .対象_14_月単位_退院日 = cur月単位情報.対象_14_退院日
                        ' The social-participation value is passed as a Boolean through cVal.Isあり.
                        ' The slot after the doctor-plan reduction receives an empty string.
                        Dim Form予定スケジュール14 As New c月間スケジュール14_訪問リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時 _
                            , .対象_14_短期集中, .対象_14_月単位_退院日 _
                            , str減算指定, is中山間事業所, is中山間利用者, .対象_14_リハビリマネジメント加算 _
                            , cVal.Isあり(.対象_14_社会参加支援加算) _
                            , .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .対象_14_医師が計画作成に関わっていない減算 _
                            , "" _
                            , .VISIT登録番号)
                        Dim form吹き出し14 As New c吹き出し_月間_14_訪問リハ(Form予定スケジュール14, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所, clist月間DB_データ, Nothing)    '訪問リハビリテーション（Ｖｅｒ.3）12_020 add　月単位で有　ver13に未対応
                        Run.Showサービス種類吹き出し(form吹き出し14)
                        '***************************************************************************************************************************
                    Case 64
                        ' 64 also refreshes its discharge date from the monthly record. The office
                        ' evaluation text is passed through unchanged.
                        .対象_64_月単位_退院日 = cur月単位情報.対象_64_退院日
                        Dim strTemp As String = .対象_6X_事業所評価
                        If refDBdata Is Nothing Then
                        End If
                        Dim Form14 As New c月間スケジュール64_予防訪問リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時 _
                            , .対象_64_集中リハビリ, .対象_64_月単位_退院日 _
                            , str減算指定, is中山間事業所, is中山間利用者 _
                            , .対象_64_リハビリマネジメント加算 _
                            , .対象_XX_同一建物居住減算_20人以上or50人以上 _
                            , .対象_64_医師が計画作成に関わっていない減算 _
                            , strTemp _
                            )
                        Dim form吹き出し14 As New c吹き出し_月間_64_予防訪問リハ(Form14, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所, clist月間DB_データ, Nothing)    '訪問リハビリテーション（Ｖｅｒ.3）12_020 add　月単位で有　ver13に未対応
                        Run.Showサービス種類吹き出し(form吹き出し14)
                    Case 15 '通所介護
                        Dim val通所_入浴 As String = .対象_通所_入浴
                        Dim val通所_15_機能訓練 As String = .対象_15_機能訓練
                        Dim val通所_栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val通所_口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        ' New 15 rows take five options from the initial values and four office
                        ' additions from the office for the billing month, each lookup with True
                        ' as its last argument. Existing rows keep their saved options and saved
                        ' additions.
                        If refDBdata Is Nothing Then
                            val通所_入浴 = mCashManager.m初期値情報.val対象_15_入浴介助加算
                            val通所_15_機能訓練 = mCashManager.m初期値情報.val対象_15_個別機能訓練加算
                            val通所_栄養改善 = mCashManager.m初期値情報.val対象_15_栄養改善加算
                            val通所_口腔機能向上 = mCashManager.m初期値情報.val対象_15_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_15_若年性認知症利用者受入加算

                            ' y is the billing month start as a year-month integer, shared by the
                            ' four office lookups.
                            Dim y As Integer = FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                            .対象_15_認知症加算 = j事業所.f_Get事象優先_事業所体制_通所介護_認知症加算(intサービス種類, y, True)
                            .対象_15_中重度者ケア体制加算 = j事業所.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(intサービス種類, y, True)
                            .対象_15_個別送迎体制強化加算 = j事業所.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(intサービス種類, y, True)
                            .対象_15_入浴介助体制強化加算 = j事業所.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(intサービス種類, y, True)

                        End If
                        ' Daily-life care defaults to "2.あり" and is replaced only by a non-empty
                        ' stored value. 72, 74, 16 and 78 use the same default.
                        Dim val日常生活上の世話 As String = "2.あり"
                        If "" <> .対象_通所_日常生活上の世話 Then
                            val日常生活上の世話 = .対象_通所_日常生活上の世話
                        End If
                        Dim Form予定スケジュール15 As New c月間スケジュール15_通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, 介護保険要介護度, val日常生活上の世話 _
                            , val通所_入浴, val通所_15_機能訓練, val通所_栄養改善, val通所_口腔機能向上 _
                            , .対象_15_認知症加算, .対象_15_中重度者ケア体制加算 _
                            , .対象_15_個別送迎体制強化加算, .対象_15_入浴介助体制強化加算 _
                            , cur事業所特定Key_加算算定時点の事業所, str減算指定 _
                            , is中山間利用者, val若年性認知症受入, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算 _
                            , .対象_15_生活相談員配置等加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, .対象_15_ADL維持等加算 _
                            , .対象_通所_ADL値, .対象_通所_ADL値測定日, .対象_15_共生型, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_サテライト _
                            , .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        ' The last argument is True exactly when no stored row was found for the
                        ' cell.
                        Dim form吹き出し15 As New c吹き出し_月間_15_通所介護(Form予定スケジュール15, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))
                        Run.Showサービス種類吹き出し(form吹き出し15)
                        '***************************************************************************************************************************
                    Case 72 '認知症通所介護
                        Dim val通所_入浴 As String = .対象_通所_入浴
                        Dim val通所_15_機能訓練 As String = .対象_15_機能訓練
                        Dim val通所_栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val通所_口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        ' 72 takes only option defaults for new rows. No office additions are
                        ' fetched, unlike 15 and 78.
                        If refDBdata Is Nothing Then
                            val通所_入浴 = mCashManager.m初期値情報.val対象_72_入浴
                            val通所_15_機能訓練 = mCashManager.m初期値情報.val対象_72_機能訓練
                            val通所_栄養改善 = mCashManager.m初期値情報.val対象_72_栄養改善加算
                            val通所_口腔機能向上 = mCashManager.m初期値情報.val対象_72_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_72_若年性認知症利用者受入加算
                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If "" <> .対象_通所_日常生活上の世話 Then
                            val日常生活上の世話 = .対象_通所_日常生活上の世話
                        End If
                        Dim Form予定スケジュール72 As New c月間スケジュール72_認知症通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , 介護保険要介護度, val日常生活上の世話, .サービス開始日時, .サービス終了日時 _
                                , cur事業所特定Key_加算算定時点の事業所 _
                                , val通所_入浴, val通所_15_機能訓練, val通所_栄養改善, val通所_口腔機能向上 _
                                , str減算指定, val若年性認知症受入, .val通所_送迎減算 _
                                , .対象_XX_介護職員処遇改善加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, Nothing _
                                )
                        Dim form吹き出し72 As New c吹き出し_月間_72_認知症通所介護(Form予定スケジュール72, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), (refDBdata Is Nothing))
                        Run.Showサービス種類吹き出し(form吹き出し72)
                        '***************************************************************************************************************************
                    Case 74 '予防認知症通所介護
                        Dim val通所_入浴 As String = .対象_通所_入浴
                        Dim val通所_15_機能訓練 As String = .対象_15_機能訓練
                        Dim val通所_栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val通所_口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        ' Same as 72, using the 74 initial values.
                        If refDBdata Is Nothing Then
                            val通所_入浴 = mCashManager.m初期値情報.val対象_74_入浴
                            val通所_15_機能訓練 = mCashManager.m初期値情報.val対象_74_機能訓練
                            val通所_栄養改善 = mCashManager.m初期値情報.val対象_74_栄養改善加算
                            val通所_口腔機能向上 = mCashManager.m初期値情報.val対象_74_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_74_若年性認知症利用者受入加算

                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If "" <> .対象_通所_日常生活上の世話 Then
                            val日常生活上の世話 = .対象_通所_日常生活上の世話
                        End If
                        Dim Form予定スケジュール74 As New c月間スケジュール74_予防認知症通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , 介護保険要介護度, val日常生活上の世話, .サービス開始日時, .サービス終了日時 _
                                , cur事業所特定Key_加算算定時点の事業所 _
                                , val通所_入浴, val通所_15_機能訓練, val通所_栄養改善, val通所_口腔機能向上 _
                                , str減算指定, val若年性認知症受入, .val通所_送迎減算 _
                                , .対象_XX_介護職員処遇改善加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_利用者, .対象_XX_介護職員等特定処遇改善加算, Nothing _
                                )
                        Dim form吹き出し74 As New c吹き出し_月間_74_予防認知症通所介護(Form予定スケジュール74, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), (refDBdata Is Nothing))
                        Run.Showサービス種類吹き出し(form吹き出し74)
                        '***************************************************************************************************************************
                    Case 16 '通所リハ

                        Dim val通所_16_リハビリマネジメント加算 As String = .対象_16_リハビリマネジメント加算
                        Dim val16_認知症短期集中 As String = .対象_16_認知症短期集中

                        Dim val通所_入浴 As String = .対象_通所_入浴
                        Dim val通所_栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val通所_口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        Dim val16_中重度者ケア体制加算 As String = .対象_16_中重度者ケア体制加算
                        Dim val16_リハ提供体制加算 As String = .対象_16_リハ提供体制加算
                        ' New 16 rows start with "1.なし" for rehabilitation management and
                        ' short-term dementia rehab. They take bathing, nutrition, oral and
                        ' early-onset dementia defaults from the initial values. The
                        ' medium-to-severe care and rehab provision additions come from the
                        ' office, and the social-participation value is written straight onto the
                        ' row.
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val通所_16_リハビリマネジメント加算 = "1.なし"
                            val16_認知症短期集中 = "1.なし"
                            val通所_入浴 = mCashManager.m初期値情報.val対象_16_入浴介助加算
                            val通所_栄養改善 = mCashManager.m初期値情報.val対象_16_栄養改善加算
                            val通所_口腔機能向上 = mCashManager.m初期値情報.val対象_16_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_16_若年性認知症利用者受入加算
                            val16_中重度者ケア体制加算 = j事業所.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初), True)
                            .対象_16_社会参加支援加算 = j事業所.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                            val16_リハ提供体制加算 = j事業所.f_Get事象優先_事業所体制_通所リハ_リハ提供体制加算(intサービス種類)

                        End If
                        Dim val日常生活上の世話 As String = "2.あり"
                        If "" <> .対象_通所_日常生活上の世話 Then
                            val日常生活上の世話 = .対象_通所_日常生活上の世話
                        End If
                        Dim Form予定スケジュール16 As New c月間スケジュール16_通所リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, 介護保険要介護度, val日常生活上の世話 _
                            , val通所_入浴, val通所_16_リハビリマネジメント加算 _
                            , .対象_16_短期集中リハ, val通所_栄養改善, val通所_口腔機能向上 _
                            , cur事業所特定Key_加算算定時点の事業所, cur月単位情報.対象_16_退院日 _
                            , val16_認知症短期集中, .対象_16_療法士体制強化 _
                            , str減算指定, is中山間利用者, val若年性認知症受入 _
                            , .対象_16_重度療養管理加算, .val通所_送迎減算 _
                            , .対象_XX_介護職員処遇改善加算 _
                            , .対象_16_重度療養加算_摘要_利用者の状態 _
                            , .対象_16_生活行為向上リハ加算 _
                            , .対象_16_生活リハ後の継続減算 _
                            , val16_中重度者ケア体制加算, .対象_16_社会参加支援加算 _
                            , cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_栄養スクリーニング加算, val16_リハ提供体制加算 _
                            , .VISIT登録番号, .対象_XX_介護職員等特定処遇改善加算)

                        Dim form吹き出し16 As New c吹き出し_月間_16_通所リハ(Form予定スケジュール16, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing), clist月間DB_データ)    '訪問リハビリテーション（Ｖｅｒ.3）12_020 add　月単位で有   Ver9_020 add
                        Run.Showサービス種類吹き出し(form吹き出し16)

                        '***************************************************************************************************************************
                    Case 61
                        ' The fee class comes from the row, else from the monthly record. For a
                        ' new row, the initial-value setting replaces both.
                        Dim val61_予防訪問介護_介護費区分 As String = .対象_61_予防訪問介護_介護費区分
                        If val61_予防訪問介護_介護費区分 = "" Then '変更点
                            val61_予防訪問介護_介護費区分 = cur月単位情報.対象_61_訪問介護費区分
                        End If
                        ' The provider-responsible reduction is taken from the office only for new
                        ' rows.
                        Dim val11_11_事業所減算 As String = .対象_11_サービス提供責任者減算
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val61_予防訪問介護_介護費区分 = mCashManager.m初期値情報.val対象_61_予防訪問介護費区分
                            val11_11_事業所減算 = j事業所.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))

                        End If

                        ' Proration runs before the schedule object is built, so str日割 and the
                        ' proration days are ready for the constructor.
                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)

                        Dim val61_予防訪問介護_介護費区分tmp As String = .対象_61_予防訪問介護_介護費区分
                        If val61_予防訪問介護_介護費区分tmp = "" Then '変更点
                            val61_予防訪問介護_介護費区分tmp = cur月単位情報.対象_61_訪問介護費区分
                        End If
                        Dim Form予定スケジュール61 As New c月間スケジュール61_予防訪問介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , 介護保険要介護度, .サービス開始日時, .サービス終了日時, val61_予防訪問介護_介護費区分 _
                                , .対象_11_初回加算, cur月単位情報.対象_61_給付単位_日割有無 _
                                , .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                                , is中山間事業所, is中山間利用者, val11_11_事業所減算, .対象_11_生活機能向上連携加算 _
                                , .対象_XX_介護職員処遇改善加算, .Is同一建物居住減算 _
                                )
                        Dim form吹き出し61 As New c吹き出し_月間_61_予防訪問介護(Form予定スケジュール61, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(intサービス種類), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所, clist月間DB_データ, Nothing)
                        Run.Showサービス種類吹き出し(form吹き出し61)
                        '***************************************************************************************************************************

                    Case 65
                        Dim val運動器機能向上 As String = .対象_6X_運動器機能
                        Dim val栄養改善 As String = .対象_6X_栄養改善
                        Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        Dim val事業所等開始月減算 As String = .対象_6X_事業所評価
                        Dim val生活機能向上グループ活動加算 As String = .対象_65_生活機能向上グループ活動加算

                        ' New rows take six defaults from the 65 initial values. Existing rows
                        ' keep their saved values.
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val運動器機能向上 = mCashManager.m初期値情報.val対象_65_運動器機能向上
                            val栄養改善 = mCashManager.m初期値情報.val対象_65_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_65_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_65_若年性認知症利用者受入加算
                            val事業所等開始月減算 = mCashManager.m初期値情報.val対象_65_事業所評価
                            val生活機能向上グループ活動加算 = mCashManager.m初期値情報.val対象_65_グループ活動加算

                        End If

                        ' Proration comes first. Set欠員または超過_減算状況 is then called with the row's
                        ' month-unit reduction and the monthly record's 65 reduction, using the
                        ' service start date.
                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                        c月間DB_データ.Set欠員または超過_減算状況(intサービス種類, .FK_サービス事業所, .サービス開始日時, .対象_65_月単位_減算指定, cur月単位情報.対象_65_減算指定)

                        Dim Form予定スケジュール65 As New c月間スケジュール65_予防通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , 介護保険要介護度, .サービス開始日時, .サービス終了日時, cur事業所特定Key_加算算定時点の事業所 _
                            , val運動器機能向上, val栄養改善, val口腔機能向上, val事業所等開始月減算 _
                            , cur月単位情報.対象_65_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                            , is中山間利用者, str減算指定, val若年性認知症受入, val生活機能向上グループ活動加算 _
                            , .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, .FK_サテライト, "")
                        Dim form吹き出し65 As New c吹き出し_月間_65_予防通所介護(Form予定スケジュール65, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))    '通所介護（Ｖｅｒ.4）12_024 add　予防通所介護に算定時間数
                        Run.Showサービス種類吹き出し(form吹き出し65)
                        '***************************************************************************************************************************

                        Exit Select
                    Case 66

                        Dim val運動器機能向上 As String = .対象_6X_運動器機能
                        Dim val栄養改善 As String = .対象_6X_栄養改善
                        Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        Dim val事業所等開始月減算 As String = .対象_6X_事業所評価
                        ' Same pattern as 65, using the 66 initial values and month-unit reduction
                        ' fields.
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val運動器機能向上 = mCashManager.m初期値情報.val対象_66_運動器機能向上
                            val栄養改善 = mCashManager.m初期値情報.val対象_66_栄養改善加算
                            val口腔機能向上 = mCashManager.m初期値情報.val対象_66_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_66_若年性認知症利用者受入加算
                            val事業所等開始月減算 = mCashManager.m初期値情報.val対象_66_事業所評価
                        End If

                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                        c月間DB_データ.Set欠員または超過_減算状況(intサービス種類, .FK_サービス事業所, .サービス開始日時, .対象_66_月単位_減算指定, cur月単位情報.対象_66_減算指定)

                        Dim Form予定スケジュール66 As New c月間スケジュール66_予防通所リハ(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , 介護保険要介護度, .サービス開始日時, .サービス終了日時, cur事業所特定Key_加算算定時点の事業所 _
                            , val運動器機能向上, val栄養改善, val口腔機能向上, val事業所等開始月減算, cur月単位情報.対象_66_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                            , is中山間利用者, str減算指定, val若年性認知症受入 _
                            , .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, .対象_XX_栄養スクリーニング加算 _
                            , .対象_66_リハビリマネジメント加算 _
                            , .対象_66_生活行為向上リハ実施加算 _
                            , .対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 _
                            , .対象_XX_介護職員等特定処遇改善加算, "")

                        Dim form吹き出し66 As New c吹き出し_月間_66_予防通所リハ(Form予定スケジュール66, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))    '(Ver.3対応　04_012 create add　事業所等開始月減算)
                        Run.Showサービス種類吹き出し(form吹き出し66)
                        '***************************************************************************************************************************

                    Case 17 '福祉用具貸与
                        ' A welfare-equipment cell without a start date receives the proration
                        ' span. This happens when a proration start day was found and the
                        ' certificate changes mid-month between 居宅 and 予防. Example: proration days
                        ' 10 to 31 set the start to day 10 and the end to day 31 of the billing
                        ' month.
                        If FCLib.mAdo.isNullDate(.サービス開始日時) Then
                            If 0 < cur月間_日割開始日 Then
                                If m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                    .サービス開始日時 = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, cur月間_日割開始日)
                                    .サービス終了日時 = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, cur月間_日割終了日)
                                Else

                                End If
                            End If
                        End If
                        ' Year, month and days of the dates, some possibly just filled in. A
                        ' Nothing date yields year 1.
                        Dim tmpY As Integer = FCLib.fc.d日付関係.西暦Y_Int(.サービス開始日時)
                        Dim tmpM As Integer = FCLib.fc.d日付関係.西暦M_Int(.サービス開始日時)
                        Dim tmpD As Integer = FCLib.fc.d日付関係.日付D_Int(.サービス開始日時)
                        Dim tmpEndD As Integer = FCLib.fc.d日付関係.日付D_Int(.サービス終了日時)
                        Dim sDate As DateTime
                        Dim eDate As DateTime
                        '事業所の変更をまたいだ初回はつぎの事業所にまたがっても月初から月末
                        If "" <> j事業所.PK_サービス事業者 Then
                            ' With an office, year 1 (no start date) rents for the whole billing
                            ' month. Otherwise the row's own dates are used.
                            If 1 = tmpY Then
                                sDate = m請求計算情報.請求年月_月初
                                eDate = m請求計算情報.請求年月_月末
                            Else
                                sDate = .サービス開始日時
                                eDate = .サービス終了日時
                            End If
                        Else
                            ' Without an office, the billing month's year and month are used. No
                            ' start date gives day 1 to the last day of the month. A start and end
                            ' on the same day extends from that day to month end, for example day
                            ' 12 to day 30 in a 30-day month. Otherwise the row's dates stand.
                            tmpY = FCLib.fc.d日付関係.西暦Y_Int(m請求計算情報.請求年月_月初)
                            tmpM = FCLib.fc.d日付関係.西暦M_Int(m請求計算情報.請求年月_月初)
                            If FCLib.mAdo.isNullDate(.サービス開始日時) Then
                                tmpEndD = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(m請求計算情報.請求年月_月初))

                                sDate = DateSerial(tmpY, tmpM, 1)
                                eDate = DateSerial(tmpY, tmpM, tmpEndD)
                            Else
                                If tmpD = tmpEndD AndAlso "" = j事業所.PK_サービス事業者 Then
                                    '月単位で全ての要素dataクリア 事業所がなし
                                    sDate = DateSerial(tmpY, tmpM, tmpD)
                                    eDate = DateSerial(tmpY, tmpM, FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(m請求計算情報.請求年月_月初)))
                                Else
                                    sDate = .サービス開始日時
                                    eDate = .サービス終了日時
                                End If
                            End If
                        End If


                        ' The rental period computed above replaces the row's dates in the
                        ' schedule object. The last argument is False.
                        Dim Form予定スケジュール17 As New c月間スケジュール17_福祉用具(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , sDate, eDate, 介護保険要介護度 _
                                , .対象_サービスコード, .対象_17_貸与品の種類, .対象_17_貸与品の価格, .課金_17_運搬費, .対象_17_商品コード, .対象_17_連番 _
                                , is中山間事業所, is中山間利用者, .対象_17_登録コード, False)    'Ver3対応(th).goto　20 create
                        Dim form吹き出し17 As New c吹き出し_月間_17_福祉用具(Form予定スケジュール17, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所)    'Ver3対応(th).goto　20 create
                        Run.Showサービス種類吹き出し(form吹き出し17)
                    ' 67 repeats the 17 date rules with the preventive classes.
                    Case 67 '福祉用具貸与＿予防給付
                        If FCLib.mAdo.isNullDate(.サービス開始日時) Then
                            If 0 < cur月間_日割開始日 Then
                                If m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                    .サービス開始日時 = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, cur月間_日割開始日)
                                    .サービス終了日時 = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, cur月間_日割終了日)
                                Else

                                End If
                            End If
                        End If
                        Dim tmpY As Integer = FCLib.fc.d日付関係.西暦Y_Int(.サービス開始日時)
                        Dim tmpM As Integer = FCLib.fc.d日付関係.西暦M_Int(.サービス開始日時)
                        Dim tmpD As Integer = FCLib.fc.d日付関係.日付D_Int(.サービス開始日時)
                        Dim tmpEndD As Integer = FCLib.fc.d日付関係.日付D_Int(.サービス終了日時)
                        Dim sDate As DateTime
                        Dim eDate As DateTime
                        '事業所の変更をまたいだ初回はつぎの事業所にまたがっても月初から月末
                        If "" <> j事業所.PK_サービス事業者 Then
                            If 1 = tmpY Then
                                sDate = m請求計算情報.請求年月_月初
                                eDate = m請求計算情報.請求年月_月末
                            Else
                                sDate = .サービス開始日時
                                eDate = .サービス終了日時
                            End If
                        Else
                            tmpY = FCLib.fc.d日付関係.西暦Y_Int(m請求計算情報.請求年月_月初)
                            tmpM = FCLib.fc.d日付関係.西暦M_Int(m請求計算情報.請求年月_月初)
                            If FCLib.mAdo.isNullDate(.サービス開始日時) Then
                                tmpEndD = FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(m請求計算情報.請求年月_月初))

                                sDate = DateSerial(tmpY, tmpM, 1)
                                eDate = DateSerial(tmpY, tmpM, tmpEndD)
                            Else
                                If tmpD = tmpEndD AndAlso "" = j事業所.PK_サービス事業者 Then
                                    '月単位で全ての要素dataクリア 事業所がなし
                                    sDate = DateSerial(tmpY, tmpM, tmpD)
                                    eDate = DateSerial(tmpY, tmpM, FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(m請求計算情報.請求年月_月初)))
                                Else
                                    sDate = .サービス開始日時
                                    eDate = .サービス終了日時
                                End If
                            End If


                        End If
                        Dim Form予定スケジュール67 As New c月間スケジュール67_予防福祉用具(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , sDate, eDate, 介護保険要介護度 _
                                , .対象_サービスコード, .対象_17_貸与品の種類, .対象_17_貸与品の価格, .課金_17_運搬費, .対象_17_商品コード, .対象_17_連番 _
                                , is中山間事業所, is中山間利用者, .対象_17_登録コード, False)
                        Dim form吹き出し67 As New c吹き出し_月間_67_予防福祉用具(Form予定スケジュール67, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所)
                        Run.Showサービス種類吹き出し(form吹き出し67)
                    ' The short-term cases pass the row's saved fields straight through. No
                    ' defaults or office additions are applied.
                    Case 21 '短期
                        Dim form予定スケジュール21 As New c月間スケジュール21_短期生活(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                                                , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_21_機能訓練, .対象_21_在宅中重度者受入 _
                                                                                , .対象_短期_療養食, .対象_短期_送迎, .対象_21_看護体制ⅠorⅢ, .対象_21_看護体制ⅡorⅣ, .対象_短期_夜勤職員配置, .対象_短期_認知症行動心理症状緊急対応 _
                                                                                , .対象_短期_30日超過フラグ, .対象_XX_減算指定, .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_短期_緊急短期入所受入加算 _
                                                                                , .対象_21_個別機能訓練加算, .対象_XX_個別機能訓練加算日付情報, .対象_21_医療連携強化加算, .対象_21_長期利用減算, .対象_XX_介護職員処遇改善加算, .対象_短期_認知症専門ケア加算, .対象_短期_生活相談員配置等加算, .対象_XX_生活機能向上連携加算, .対象_短期_共生型 _
                                                                                , .対象_短期XX_療養食加算日付情報, .対象_短期_定員数区分, .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Dim form吹き出し21 As New c吹き出し_月間_21_短期生活(form予定スケジュール21, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) '短期入所生活介護（Ver.4）・短期入所療養介護（Ver.4）12-027 add　準備中
                        Run.Showサービス種類吹き出し(form吹き出し21)
                    Case 24 '予防短期
                        Dim form予定スケジュール24 As New c月間スケジュール24_予防短期生活(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                        , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_21_機能訓練 _
                                        , .対象_短期_療養食, .対象_短期_送迎, .対象_短期_認知症行動心理症状緊急対応 _
                                        , .対象_短期_30日超過フラグ, .対象_XX_減算指定, .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算 _
                                        , .対象_21_個別機能訓練加算, .対象_XX_個別機能訓練加算日付情報, .対象_XX_介護職員処遇改善加算, .対象_短期_認知症専門ケア加算, .対象_短期_生活相談員配置等加算, .対象_XX_生活機能向上連携加算, .対象_短期_共生型 _
                                                                                , .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Dim form吹き出し24 As New c吹き出し_月間_24_予防短期生活(form予定スケジュール24, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) '短期入所生活介護（Ver.4）・短期入所療養介護（Ver.4）12-027 add　準備中
                        Run.Showサービス種類吹き出し(form吹き出し24)
                    ' 22 and 25 use the cNew schedule and balloon classes, passing the row's rehab
                    ' date information and the two sustaining-care addition fields.
                    Case 22 '短期老健

                        Dim form予定スケジュール22 As New cNew月間スケジュール22_短期老健(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                                                    , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_22_個別リハ, .対象_短期老健_個別リハ日付情報, .対象_22_認知症ケア, .対象_短期_日帰りショート _
                                                                                    , .対象_短期_療養食, .対象_短期_送迎, .対象_短期_夜勤職員配置, .対象_短期_認知症行動心理症状緊急対応, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                                                                    , .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備, .対象_22_療養体制維持特別加算Ⅰ, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_短期_緊急短期入所受入加算, .対象_22_重度療養管理加算, .対象_XX_介護職員処遇改善加算 _
                                                                                    , .対象_短期_認知症専門ケア加算, .対象_22_療養体制維持特別加算Ⅱ, .対象_22_在宅復帰在宅療養支援機能加算 _
                                                                                    , .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し22 As New cNew吹き出し_月間_22_短期老健(form予定スケジュール22, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))  '短期入所療養介護（Ver.3）12-035 add　準備中
                        Run.Showサービス種類吹き出し(form吹き出し22)
                    Case 25 '介護予防短期老健
                        Dim form予定スケジュール25 As New cNew月間スケジュール25_予防短期老健(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                                                        , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_22_個別リハ, .対象_短期老健_個別リハ日付情報, .対象_短期_療養食, .対象_短期_送迎, .対象_短期_夜勤職員配置 _
                                                                                        , .対象_短期_認知症行動心理症状緊急対応, .対象_短期_30日超過フラグ, .対象_XX_減算指定, .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備 _
                                                                                        , .対象_22_療養体制維持特別加算Ⅰ, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_XX_介護職員処遇改善加算, .対象_短期_認知症専門ケア加算 _
                                                                                        , .対象_22_療養体制維持特別加算Ⅱ, .対象_22_在宅復帰在宅療養支援機能加算, .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し25 As New cNew吹き出し_月間_25_予防短期老健(form予定スケジュール25, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し25)
                    ' 23 and 26 reload the office by the row's key only to read its facility
                    ' class. Everything else comes from the row.
                    Case 23 '短期療養
                        Dim j事業所_療養 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                        Dim 施設区分 As String = j事業所_療養.詳細_短期医療_施設区分

                        Dim form予定スケジュール23 As New c月間スケジュール23_短期医療(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                            , 施設区分, .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_短期_認知症行動心理症状緊急対応, .対象_短期_日帰りショート _
                                                            , .対象_短期_療養食, .対象_短期_送迎, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                                            , .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備 _
                                                            , .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_短期_緊急短期入所受入加算, .対象_XX_介護職員処遇改善加算, .対象_短期_認知症専門ケア加算 _
                                                            , .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し23 As New c吹き出し_月間_23_短期医療(form予定スケジュール23, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) '短期入所療養介護（Ver.3）12-035 add　準備中
                        Run.Showサービス種類吹き出し(form吹き出し23)
                    Case 26 '介護予防短期療養
                        Dim j事業所_療養 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                        Dim 施設区分 As String = j事業所_療養.詳細_介護予防短期医療_施設区分

                        Dim form予定スケジュール26 As New c月間スケジュール26_予防短期医療(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                            , 施設区分, .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_短期_認知症行動心理症状緊急対応 _
                                                            , .対象_短期_療養食, .対象_短期_送迎, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                                            , .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備 _
                                                            , .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_XX_介護職員処遇改善加算, .対象_短期_認知症専門ケア加算, .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し26 As New c吹き出し_月間_26_予防短期医療(form予定スケジュール26, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) '短期入所療養介護（Ver.3）12-035 add　準備中
                        Run.Showサービス種類吹き出し(form吹き出し26)

                    ' 27 and 28 both read the 27 night-nursing field and differ only in their
                    ' classes.
                    Case 27 '特定施設入居者生活介護＿短期利用

                        Dim form予定スケジュール27 As New c月間スケジュール27_特定施設短期(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                        , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_27_夜間看護体制加算, .対象_短期_30日超過フラグ, .対象_XX_減算指定, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算 _
                                        , .対象_XX_介護職員処遇改善加算, .対象_XX_介護職員等特定処遇改善加算)     ' Ver3対応(th).goto　20 create
                        Dim form吹き出し27 As New c吹き出し_月間_27_特定施設短期(form予定スケジュール27, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))    'Ver3対応(th).goto　21 create
                        Run.Showサービス種類吹き出し(form吹き出し27)
                    Case 28 '地域密着型特定施設入居者生活介護＿短期利用

                        Dim form予定スケジュール28 As New c月間スケジュール28_地域密着特定施設短期(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                        , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_27_夜間看護体制加算, .対象_短期_30日超過フラグ, .対象_XX_減算指定, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算 _
                                        , .対象_XX_介護職員処遇改善加算, .対象_XX_介護職員等特定処遇改善加算)   ' Ver3対応(th).goto　20 create
                        Dim form吹き出し28 As New c吹き出し_月間_28_地域密着型特定施設短期(form予定スケジュール28, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) 'Ver3対応(th).goto　21 create
                        Run.Showサービス種類吹き出し(form吹き出し28)
                    ' 38 and 39 pass the group-home fields from the row. Only 38 includes the
                    ' medical-cooperation item.
                    Case 38

                        Dim form予定スケジュール38 As New c月間スケジュール38_GH短期(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_3X_医療連携, .対象_3X_夜間支援体制加算, .対象_短期_認知症行動心理症状緊急対応, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                , .対象_短期_夜勤勤務条件基準外, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_XX_生活機能向上連携加算 _
                                , .対象_XX_介護職員処遇改善加算, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し38 As New c吹き出し_月間_38_GH短期(form予定スケジュール38, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し38)
                    Case 39

                        Dim form予定スケジュール39 As New c月間スケジュール39_予防GH短期(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_3X_夜間支援体制加算, .対象_短期_認知症行動心理症状緊急対応, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                , .対象_短期_夜勤勤務条件基準外, .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_XX_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し39 As New c吹き出し_月間_39_予防GH短期(form予定スケジュール39, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し39)
                        '***************************************************************************************************************************
                        '月内状態変化,関係機関連携（Ver.3）
                    Case 31
                        ' 31 and 34 default only the qualification class for new rows, each from
                        ' its own initial setting.
                        Dim val対象_3X_療養管理_資格者区分 As String = .対象_3X_療養管理_資格者区分
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val対象_3X_療養管理_資格者区分 = mCashManager.m初期値情報.療養_資格者区分
                        End If
                        Dim form予定スケジュール31 As New c月間スケジュール31_療養指導(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , .サービス開始日時, .サービス終了日時, val対象_3X_療養管理_資格者区分 _
                                , .対象_3X_療養管理_指導費区分, .対象_3X_療養管理_薬学的管理指導 _
                                , .対象_3X_療養管理_がん患者, .対象_3X_療養管理_医療機関または薬局の薬剤師 _
                                , .対象_3X_療養管理_准看護師, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_3X_療養管理_サポート薬局, is中山間事業所, is中山間利用者)
                        Dim form吹き出し31 As New c吹き出し_月間_31_療養指導(form予定スケジュール31, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者)
                        Run.Showサービス種類吹き出し(form吹き出し31)
                        '***************************************************************************************************************************
                    Case 34
                        Dim val対象_3X_療養管理_資格者区分 As String = .対象_3X_療養管理_資格者区分
                        If refDBdata Is Nothing Then '☆　変更した☆
                            val対象_3X_療養管理_資格者区分 = mCashManager.m初期値情報.療養_34_資格者区分
                        End If
                        Dim form予定スケジュール34 As New c月間スケジュール34_予防療養指導(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , .サービス開始日時, .サービス終了日時, val対象_3X_療養管理_資格者区分 _
                                , .対象_3X_療養管理_指導費区分, .対象_3X_療養管理_薬学的管理指導 _
                                , .対象_3X_療養管理_がん患者, .対象_3X_療養管理_医療機関または薬局の薬剤師 _
                                , .対象_3X_療養管理_准看護師, .対象_XX_同一建物居住減算_20人以上or50人以上, .対象_3X_療養管理_サポート薬局, is中山間事業所, is中山間利用者)
                        Dim form吹き出し34 As New c吹き出し_月間_34_予防療養指導(form予定スケジュール34, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域事業所, lstT_中山間地域利用者)
                        Run.Showサービス種類吹き出し(form吹き出し34)
                    ' Proration runs only when the monthly record marks 71 as prorated, and that
                    ' call receives intDate_StartFrom/intDate_EndBy as its day arguments. A row
                    ' without proration days takes them from the care-level step: a row start of 0
                    ' with cur月間_日割開始日 = 15 becomes 15 to cur月間_日割終了日.
                    Case 71
                        If cur月単位情報.対象_71_給付単位_日割有無 = True Then
                            c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, intDate_StartFrom, intDate_EndBy)
                            If 0 = .対象_XX_日割開始日 AndAlso 0 < cur月間_日割開始日 Then
                                .対象_XX_日割開始日 = cur月間_日割開始日
                                .対象_XX_日割終了日 = cur月間_日割終了日
                            End If
                        End If
                        ' The municipal-own addition shown is taken from the first basic
                        ' night-visit row of the same office in the month list, overriding the
                        ' row's value. Without such a row, the row's value stays.
                        Dim val夜間訪問_市町村独自加算 As Integer = .対象_71_夜間訪問_市町村独自加算
                        Dim clist月間DB_デー As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間プラン_リスト
                        If Me.Is実績 Then clist月間DB_デー = Me.m請求計算情報.DB月間実績_リスト
                        For Each data As c月間DB_データ In clist月間DB_デー
                            If j事業所.PK_サービス事業者 = data.FK_サービス事業所 AndAlso data.Is夜間訪問_基本 Then
                                val夜間訪問_市町村独自加算 = data.対象_71_夜間訪問_市町村独自加算
                                Exit For
                            End If
                        Next
                        Dim form予定スケジュール71 As New c月間スケジュール71_夜間訪問介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時 _
                            , .対象_71_夜間訪問_介護費区分, .対象_71_夜間訪問_サービス区分 _
                            , .対象_71_夜間訪問_２４時間通報対応加算 _
                            , val夜間訪問_市町村独自加算 _
                            , cur月単位情報.対象_71_給付単位_日割有無 _
                            , .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                            , str減算指定, .対象_XX_介護職員処遇改善加算, .対象_XX_同一建物居住減算_20人以上or50人以上, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し71 As New c吹き出し_月間_71_夜間訪問介護(form予定スケジュール71, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), Is新規作成)
                        Run.Showサービス種類吹き出し(form吹き出し71)
                        '***************************************************************************************************************************
                    Case 76 '定期巡回
                        ' New regular-round rows take the fee class from the initial settings and
                        ' the comprehensive management addition from the office, then compute
                        ' proration.
                        If Is新規作成 Then
                            .対象_76_訪問介護看護_訪問介護看護費区分 = mCashManager.m初期値情報.定期巡回_76_訪問介護看護費区分
                            .対象_7X_総合マネジメント体制強化加算 = j事業所.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                            '月単位の全てのDBデータを調査する
                            c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                            ' Builds a "start-end" text, such as 10-31, for each month row whose
                            ' proration start day is above 0. When strSB holds at least two
                            ' entries in List and the care-level step found no proration start,
                            ' this row's proration days are reset to 0.
                            Dim strSB As New FCLib.cSqlString
                            For Each data As c月間DB_データ In cur月間DBlist
                                If 0 < data.対象_XX_日割開始日 Then
                                    strSB.Add(String.Format("{0}-{1}", data.対象_XX_日割開始日, data.対象_XX_日割終了日), True, "'", ",", "")
                                End If
                            Next
                            If strSB.IsEmpty = False AndAlso 2 <= strSB.List.Length Then
                                If 0 = cur月間_日割開始日 Then
                                    cur月間DBdata.対象_XX_日割開始日 = 0
                                    cur月間DBdata.対象_XX_日割終了日 = 0
                                End If
                            End If
                        End If

                        Dim out対象_7X_月間_緊急時訪問 As String = ""
                        Dim out対象_7X_月間_特別管理 As String = ""
                        Dim out対象_7X_月間_退院時共同 As String = ""
                        Dim out対象_7X_月間_ターミナル As String = ""
                        ' Same claim rule as 13, using the 76 monthly values. Emergency and
                        ' special management write this row's office key into the 7X fields;
                        ' terminal care only sets the value passed to the balloon.
                        Dim str定期巡回月間_緊急時訪問 As String = cur月単位情報.対象_76_緊急時訪問
                        Dim str定期巡回月間_特別管理 As String = cur月単位情報.対象_76_特別管理
                        Dim str定期巡回月間_ターミナル As String = cur月単位情報.対象_76_ターミナル

                        If "" <> str定期巡回月間_緊急時訪問 Then
                            out対象_7X_月間_緊急時訪問 = str定期巡回月間_緊急時訪問
                            If "該当" = out対象_7X_月間_緊急時訪問 OrElse .FK_サービス事業所 = out対象_7X_月間_緊急時訪問 Then
                                .対象_7X_月１回_緊急時訪問 = .FK_サービス事業所 'このデータは、なんのため? 定期巡回月単位緊急時訪問対象者のセットのため 最終的に 該当か非該当のセットが必要
                                out対象_7X_月間_緊急時訪問 = .FK_サービス事業所
                            End If
                        End If
                        If "" <> str定期巡回月間_特別管理 Then
                            out対象_7X_月間_特別管理 = str定期巡回月間_特別管理
                            If "該当" = out対象_7X_月間_特別管理 OrElse .FK_サービス事業所 = out対象_7X_月間_特別管理 Then
                                .対象_7X_月１回_特別管理 = .FK_サービス事業所 'このデータは、なんのため?
                                out対象_7X_月間_特別管理 = .FK_サービス事業所
                            End If
                        End If
                        If "" <> str定期巡回月間_ターミナル Then
                            out対象_7X_月間_ターミナル = str定期巡回月間_ターミナル
                            If "該当" = out対象_7X_月間_ターミナル OrElse .FK_サービス事業所 = out対象_7X_月間_ターミナル Then
                                out対象_7X_月間_ターミナル = .FK_サービス事業所
                            End If
                        End If

                        ' The stored kind text goes through ToInt and CType into the 76 kind
                        ' enumeration. The emergency and special-management arguments depend on
                        ' whether the row's office equals the claimed key, so a claim held by
                        ' another office passes "1.非該当" and "1.なし". IIf evaluates both branches
                        ' before choosing.
                        Dim form予定スケジュール76 As New c月間スケジュール76_定期巡回随時訪問介護看護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                        , 介護保険要介護度 _
                                        , .サービス開始日時, .サービス終了日時 _
                                        , .対象_76_訪問介護看護_訪問介護看護費区分, CType(FCLib.fc.ToInt(.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別) _
                                        , .対象_76_訪問介護看護_看護サービス, .対象_76_訪問介護看護_資格者区分 _
                                        , .対象_7X_ターミナルケア, "1.非該当", .対象_7X_死亡日 _
                                        , IIf(.FK_サービス事業所 = .対象_7X_月１回_緊急時訪問, "2.該当", "1.非該当") _
                                        , IIf(.FK_サービス事業所 = .対象_7X_月１回_特別管理, .対象_7X_区分_特別管理, "1.なし") _
                                        , out対象_7X_月間_緊急時訪問, out対象_7X_月間_特別管理 _
                                        , cur月単位情報.対象_76_特別管理加算区分 _
                                        , cur月単位情報.対象_XX_退院時共同指導加算_FK_事業所_1回目, cur月単位情報.対象_XX_退院時共同指導加算_サービス種類_1回目, cur月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_1回目 _
                                        , cur月単位情報.対象_XX_退院時共同指導加算_FK_事業所_2回目, cur月単位情報.対象_XX_退院時共同指導加算_サービス種類_2回目, cur月単位情報.対象_XX_退院時共同指導加算_摘要_指導日_2回目 _
                                        , out対象_7X_月間_ターミナル _
                                        , cur月単位情報.対象_76_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                                        , .対象_7X_小規模多機能_市町村独自加算 _
                                        , .対象_76_訪問介護看護_通所利用減算, .対象_7X_総合マネジメント体制強化加算 _
                                        , is中山間事業所, is中山間利用者, .対象_76_施設区分, str減算指定 _
                                        , .対象_XX_介護職員処遇改善加算 _
                                        , .対象_XX_生活機能向上連携加算, .対象_XX_同一建物居住減算, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)
                        Dim form吹き出し76 As New c吹き出し_月間_76_定期巡回随時訪問介護看護(form予定スケジュール76, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し76)
                        '***************************************************************************************************************************
                    Case 77 '複合型サービス
                        ' Proration is skipped only for a new cell whose fixed screen kind is the
                        ' initial addition.
                        If Is新規作成 AndAlso en.小規模多機能サービス種別.初期加算 = m小規模多機能サービス種別 Then
                            'データ不要
                        Else
                            c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                        End If
                        ' With no fixed screen kind, a cell drawn as an overnight-stay schedule
                        ' gets the kind text "3.宿泊", built from the literal 3 and the enum name.
                        If en.小規模多機能サービス種別.未定義 = m小規模多機能サービス種別 AndAlso clickObj.Is小規模多機能_宿泊スケジュール Then
                            .対象_7X_小規模多機能_サービス種別 = CStr(3) & "." & en.小規模多機能サービス種別.宿泊.ToString()
                        End If
                        ' A new row keeps its proration days only when the certificate changes
                        ' mid-month in one of the three listed ways. Otherwise both days are
                        ' cleared to 0.
                        If refDBdata Is Nothing Then
                            If Me.m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse Me.m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse Me.m請求計算情報.保険証情報.Is月途中_予防_居宅 Then
                                '初回日割以外は、DBデータをセーブしないため
                            Else
                                cur月間DBdata.対象_XX_日割開始日 = 0
                                cur月間DBdata.対象_XX_日割終了日 = 0
                            End If
                        End If
                        ' The second argument is True exactly when no stored row exists. 73 and 75
                        ' pass Is新規作成 in that position instead.
                        Dim buttonObj As New c介護保険_77複合型サービス
                        buttonObj.s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Not (refDBdata IsNot Nothing), Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                        ' A defined screen kind is written into the button object only for new
                        ' cells. It still locks the kind in the balloon for new and existing cells
                        ' alike.
                        If en.小規模多機能サービス種別.未定義 <> m小規模多機能サービス種別 Then
                            If Is新規作成 Then
                                buttonObj.dbサービス種別 = en.enumToString(m小規模多機能サービス種別, True)
                            End If
                        End If
                        buttonObj._pIs吹き出し_サービス種別固定化 = en.小規模多機能サービス種別.未定義 <> m小規模多機能サービス種別

                        ' For the initial-addition, special-instruction-reduction and
                        ' medical-nursing-proration kinds, the balloon does not start in proration
                        ' mode. 73 and 75 apply this only to the initial addition.
                        If en.小規模多機能サービス種別.初期加算 = buttonObj._t小規模多機能系_サービス種別() OrElse en.小規模多機能サービス種別.訪問看護特別指示減算 = buttonObj._t小規模多機能系_サービス種別() OrElse en.小規模多機能サービス種別.医療訪問看護減算日割 = buttonObj._t小規模多機能系_サービス種別() Then
                            buttonObj._pIs吹き出し表示_初期値は日割 = False
                        End If
                        Dim form吹き出し複合型サービス As New c吹き出し_月間_77_看護小規模多機能(buttonObj, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し複合型サービス)
                    Case 78
                        Dim val通所_入浴 As String = .対象_通所_入浴
                        Dim val通所_78_機能訓練 As String = .対象_78_機能訓練
                        Dim val通所_栄養改善 As String = .対象_通所_栄養改善サービス
                        Dim val通所_口腔機能向上 As String = .対象_通所_口腔機能向上
                        Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                        ' 78 mirrors 15 using the 78 initial values and the 78 office addition
                        ' fields.
                        If refDBdata Is Nothing Then
                            val通所_入浴 = mCashManager.m初期値情報.val対象_通所_78_入浴介助加算
                            val通所_78_機能訓練 = mCashManager.m初期値情報.val対象_通所_78_個別機能訓練加算
                            val通所_栄養改善 = mCashManager.m初期値情報.val対象_通所_78_栄養改善加算
                            val通所_口腔機能向上 = mCashManager.m初期値情報.val対象_通所_78_口腔機能向上
                            val若年性認知症受入 = mCashManager.m初期値情報.val対象_通所_78_若年性認知症利用者受入加算
                            Dim y As Integer = FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
                            .対象_78_認知症加算 = j事業所.f_Get事象優先_事業所体制_通所介護_認知症加算(intサービス種類, y, True)
                            .対象_78_中重度者ケア体制加算 = j事業所.f_Get事象優先_事業所体制_通所系_中重度者ケア体制加算(intサービス種類, y, True)
                            .対象_78_個別送迎体制強化加算 = j事業所.f_Get事象優先_事業所体制_通所介護_個別送迎体制強化加算(intサービス種類, y, True)
                            .対象_78_入浴介助体制強化加算 = j事業所.f_Get事象優先_事業所体制_通所介護_入浴介助体制強化加算(intサービス種類, y, True)
                        End If

                        Dim val日常生活上の世話 As String = "2.あり"
                        If "" <> .対象_通所_日常生活上の世話 Then
                            val日常生活上の世話 = .対象_通所_日常生活上の世話
                        End If
                        Dim Form予定スケジュール78 As New c月間スケジュール78_地域密着型通所介護(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, 介護保険要介護度, val日常生活上の世話, val通所_入浴, val通所_78_機能訓練, val通所_栄養改善, val通所_口腔機能向上 _
                            , .対象_78_認知症加算, .対象_78_中重度者ケア体制加算 _
                            , .対象_78_個別送迎体制強化加算, .対象_78_入浴介助体制強化加算 _
                            , cur事業所特定Key_加算算定時点の事業所, str減算指定 _
                            , is中山間利用者, val若年性認知症受入, .val通所_送迎減算, .対象_XX_介護職員処遇改善加算 _
                            , .対象_78_生活相談員配置等加算, .対象_XX_生活機能向上連携加算, .対象_XX_栄養スクリーニング加算, .対象_78_ADL維持等加算 _
                            , .対象_通所_ADL値, .対象_通所_ADL値測定日, .対象_78_共生型, cVal.Is該当(.対象_XX_同一建物居住減算), .FK_利用者 _
                            , .対象_XX_介護職員等特定処遇改善加算, Nothing)
                        Dim form吹き出し78 As New c吹き出し_月間_78_地域密着型通所介護(Form予定スケジュール78, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))
                        Run.Showサービス種類吹き出し(form吹き出し78)
                    Case 79 ' 看護小規模多機能型居宅介護 短期利用
                        ' 79, 68 and 69 build their data object directly and fill it through the
                        ' shared c介護保険_73_75_77_共通 method with Is新規作成. No proration is computed in
                        ' these cases.
                        Dim form予定スケジュール79 As New c介護保険_79看護小規模多機能_短期利用
                        DirectCast(form予定スケジュール79, c介護保険_73_75_77_共通).s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Is新規作成, Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                        Dim form吹き出し79 As New c吹き出し_月間_79_看護小規模多機能_短期利用(form予定スケジュール79, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し79)

                    Case 68 ' 小規模多機能型居宅介護 短期利用
                        Dim form予定スケジュール68 As New c介護保険_68小規模多機能_短期利用
                        DirectCast(form予定スケジュール68, c介護保険_73_75_77_共通).s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Is新規作成, Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                        Dim form吹き出し68 As New c吹き出し_月間_68_小規模多機能_短期利用(form予定スケジュール68, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し68)
                    Case 69
                        Dim form予定スケジュール69 As New c介護保険_69予防小規模多機能_短期利用
                        DirectCast(form予定スケジュール69, c介護保険_73_75_77_共通).s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Is新規作成, Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                        Dim form吹き出し69 As New c吹き出し_月間_69_予防小規模多機能_短期利用(form予定スケジュール69, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し69)
                        '***************************************************************************************************************************
                    Case 73
                        If Is新規作成 AndAlso en.小規模多機能サービス種別.初期加算 = m小規模多機能サービス種別 Then
                            'データ不要
                        Else
                            c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                        End If
                        If en.小規模多機能サービス種別.未定義 = m小規模多機能サービス種別 AndAlso clickObj.Is小規模多機能_宿泊スケジュール Then
                            .対象_7X_小規模多機能_サービス種別 = CStr(3) & "." & en.小規模多機能サービス種別.宿泊.ToString()
                        End If
                        ' 73 follows the 77 steps except for the proration reset and the narrower
                        ' non-proration rule.
                        Dim buttonObj As New c介護保険_73小規模多機能
                        buttonObj.s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Is新規作成, Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                        If en.小規模多機能サービス種別.未定義 <> m小規模多機能サービス種別 Then
                            If Is新規作成 Then
                                buttonObj.dbサービス種別 = en.enumToString(m小規模多機能サービス種別, True)
                            End If
                        End If
                        buttonObj._pIs吹き出し_サービス種別固定化 = en.小規模多機能サービス種別.未定義 <> m小規模多機能サービス種別
                        If en.小規模多機能サービス種別.初期加算 = buttonObj._t小規模多機能系_サービス種別() Then
                            buttonObj._pIs吹き出し表示_初期値は日割 = False
                        End If
                        Dim form吹き出し複合型サービス As New c吹き出し_月間_73_小規模多機能(buttonObj, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し複合型サービス)
                    ' 75 uses the same c介護保険_73小規模多機能 object as 73 and differs only in its balloon
                    ' class.
                    Case 75
                        If Is新規作成 AndAlso en.小規模多機能サービス種別.初期加算 = m小規模多機能サービス種別 Then
                            'データ不要
                        Else
                            c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                        End If
                        If en.小規模多機能サービス種別.未定義 = m小規模多機能サービス種別 AndAlso clickObj.Is小規模多機能_宿泊スケジュール Then
                            .対象_7X_小規模多機能_サービス種別 = CStr(3) & "." & en.小規模多機能サービス種別.宿泊.ToString()
                        End If
                        Dim buttonObj As New c介護保険_73小規模多機能
                        buttonObj.s_set月間スケジュール等To介護保険情報(mSelected利用者Key, Is新規作成, Me.m請求計算情報.保険証情報.要介護リスト, clist月間DB_データ, _
                                                cur月間DBdata, Me.m請求計算情報._p予定または実績_月単位情報DBデータ, Nothing)
                        If en.小規模多機能サービス種別.未定義 <> m小規模多機能サービス種別 Then
                            If Is新規作成 Then
                                buttonObj.dbサービス種別 = en.enumToString(m小規模多機能サービス種別, True)
                            End If
                        End If
                        buttonObj._pIs吹き出し_サービス種別固定化 = en.小規模多機能サービス種別.未定義 <> m小規模多機能サービス種別
                        If en.小規模多機能サービス種別.初期加算 = buttonObj._t小規模多機能系_サービス種別() Then
                            buttonObj._pIs吹き出し表示_初期値は日割 = False
                        End If
                        Dim form吹き出し複合型サービス As New c吹き出し_月間_75_予防小規模多機能(buttonObj, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(form吹き出し複合型サービス)
                    Case 99
                        Dim val99_時間指定区分 As String = .対象_99_時間指定区分
                        ' A time-specified class whose first character is not 1 is shown as "2.あり"
                        ' when the cell has a start date. Example: a stored empty class has an
                        ' empty first character, so a dated cell shows "2.あり". A class starting
                        ' with 1 is passed unchanged.
                        If Mid(.対象_99_時間指定区分, 1, 1) <> "1" AndAlso FCLib.mAdo.isNullDate(.サービス開始日時) = False Then
                            '実績予定法での実績生成時に、訪問実績済　かつ　次の日に時間指定あり
                            val99_時間指定区分 = "2.あり"
                        End If
                        Dim form保険外_予定 As New c月間スケジュール99_保険外(FCLib.fc.ToInt(.対象_サービス種類, False), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                            , .サービス開始日時, .サービス終了日時, .対象_99_保険外コード, .対象_99_サービス単位 _
                            , val99_時間指定区分, .対象_99_時間重複チェック _
                            , .対象_99_単価本体, .対象_99_単価, .対象_99_保険外事業所名)
                        Dim Form吹き出し99 As New c吹き出し_月間_99_保険外(form保険外_予定, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト))
                        Run.Showサービス種類吹き出し(Form吹き出し99)
                End Select
                ' 2A and 2B are handled after the Select because their codes are not numeric. Both
                ' reload the office to read the facility class and pass the two-character type to
                ' the schedule object.
                If "2A" = Mid(.対象_サービス種類, 1, 2) Then
                    Dim j事業所_療養 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                    Dim 施設区分 As String = j事業所_療養.詳細_短期介護医療院_施設区分

                    Dim form予定スケジュール2A As New c月間スケジュール2A_短期介護院(Mid(.対象_サービス種類, 1, 2), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                        , 施設区分, .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_短期_認知症行動心理症状緊急対応, .対象_短期_日帰りショート _
                                                        , .対象_短期_療養食, .対象_短期_送迎, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                                        , .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備 _
                                                        , .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_短期_緊急短期入所受入加算, .対象_XX_介護職員処遇改善加算 _
                                                        , .対象_短期_認知症専門ケア加算, .対象_短期_重度認知症疾患療養体制加算 _
                                                        , .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算)
                    Dim form吹き出し2A As New c吹き出し_月間_2A_短期介護院(form予定スケジュール2A, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) '短期入所療養介護（Ver.3）12-035 add　準備中
                    Run.Showサービス種類吹き出し(form吹き出し2A)
                End If
                If "2B" = Mid(.対象_サービス種類, 1, 2) Then
                    Dim j事業所_療養 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(.FK_サービス事業所)
                    Dim 施設区分 As String = j事業所_療養.詳細_介護予防短期介護医療院_施設区分

                    Dim form予定スケジュール2B As New c月間スケジュール2B_予防短期介護院(Mid(.対象_サービス種類, 1, 2), True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                                        , 施設区分, .サービス開始日時, .サービス終了日時, 介護保険要介護度, .対象_短期_居住の種類, .対象_短期_認知症行動心理症状緊急対応 _
                                                        , .対象_短期_療養食, .対象_短期_送迎, .対象_短期_30日超過フラグ, .対象_XX_減算指定 _
                                                        , .対象_短期_夜勤勤務条件基準外, .対象_短期_ユニットケア体制未整備 _
                                                        , .対象_XX_サービス提供体制強化加算, .Is若年性認知症受入加算, .対象_XX_介護職員処遇改善加算 _
                                                        , .対象_短期_認知症専門ケア加算 _
                                                        , .対象_短期XX_療養食加算日付情報, .対象_XX_介護職員等特定処遇改善加算)

                    Dim form吹き出し2B As New c吹き出し_月間_2B_予防短期介護院(form予定スケジュール2B, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト)) '短期入所療養介護（Ver.3）12-035 add　準備中
                    Run.Showサービス種類吹き出し(form吹き出し2B)
                End If
                ' The fee class comes from the row. When that is empty, the monthly A1 class is
                ' used only if its second character is Ⅰ, Ⅱ or Ⅲ; otherwise the class stays empty.
                If "A1" = Mid(.対象_サービス種類, 1, 2) Then   'Ver3対応(th).goto　20 create
                    Dim val_A1訪問型サービスみなし_介護費区分 As String = .対象_A1_訪問型サービスみなし_介護費区分
                    If "" = val_A1訪問型サービスみなし_介護費区分 Then
                        Dim tmp As String = Mid(cur月単位情報.対象_A1_訪問介護費区分, 2, 1)
                        If "Ⅰ" = tmp OrElse "Ⅱ" = tmp OrElse "Ⅲ" = tmp Then
                            val_A1訪問型サービスみなし_介護費区分 = cur月単位情報.対象_A1_訪問介護費区分
                        End If
                    End If
                    ' New rows take the provider-responsible reduction from the office under the
                    ' two-character A1 type.
                    Dim val_11_サービス提供責任者減算 As String = .対象_11_サービス提供責任者減算
                    If refDBdata Is Nothing Then '☆　変更した☆
                        val_11_サービス提供責任者減算 = j事業所.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    End If
                    ' Proration is computed only when neither this row nor any A1 row in the month
                    ' list is count-based. In a count-based month, str日割 and the proration days
                    ' keep their initial values.
                    If .Is訪問型サービスA1A2_回数() = False AndAlso
                       c月間DB_データ.isA1A2_回数単位を含む(clist月間DB_データ, "A1") = False Then
                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    End If
                    Dim form予定スケジュールA1 As New c月間スケジュールA1_訪問型サービス(.対象_サービス種類, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , 介護保険要介護度, .サービス開始日時, .サービス終了日時, val_A1訪問型サービスみなし_介護費区分 _
                                , .対象_11_初回加算, cur月単位情報.対象_A1_給付単位_日割有無 _
                                , .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                                , is中山間事業所, is中山間利用者, val_11_サービス提供責任者減算 _
                                , .対象_11_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算 _
                                , .Is同一建物居住減算, .FK_利用者, .対象_XX_介護職員等特定処遇改善加算)
                    Dim form吹き出しA1 As New c吹き出し_月間_A1_訪問型サービス(form予定スケジュールA1, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(Mid(.対象_サービス種類, 1, 2)), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所, clist月間DB_データ, Nothing) 'Ver3対応(th).goto　20 create
                    Run.Showサービス種類吹き出し(form吹き出しA1)
                ElseIf "A2" = Mid(.対象_サービス種類, 1, 2) Then '訪問型サービス独自　　'Ver3対応(th).goto　20 create

                    ' A2 mirrors A1 and additionally passes the row's pattern, insurer number and
                    ' start month to the schedule object.
                    Dim val_A2訪問型サービス独自_介護費区分 As String = .対象_A2_訪問型サービス独自_介護費区分
                    If "" = val_A2訪問型サービス独自_介護費区分 Then
                        Dim tmp As String = Mid(cur月単位情報.対象_A2_訪問介護費区分, 2, 1)
                        If "Ⅰ" = tmp OrElse "Ⅱ" = tmp OrElse "Ⅲ" = tmp Then
                            val_A2訪問型サービス独自_介護費区分 = cur月単位情報.対象_A2_訪問介護費区分
                        End If
                    End If
                    Dim val_11_サービス提供責任者減算 As String = .対象_11_サービス提供責任者減算
                    If refDBdata Is Nothing Then '☆　変更した☆
                        val_11_サービス提供責任者減算 = j事業所.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    End If
                    ' Same count-based rule as A1, checked against A2 rows.
                    If .Is訪問型サービスA1A2_回数() = False AndAlso
                       c月間DB_データ.isA1A2_回数単位を含む(clist月間DB_データ, "A2") = False Then
                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    End If
                    Dim form予定スケジュールA2 As New c月間スケジュールA2_訪問型サービス独自(.対象_サービス種類, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                                , 介護保険要介護度, .サービス開始日時, .サービス終了日時, .GetA2A6訪問型通所型サービス独自_パターン(), val_A2訪問型サービス独自_介護費区分 _
                                , .対象_11_初回加算, cur月単位情報.対象_A2_給付単位_日割有無 _
                                , .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                                , is中山間事業所, is中山間利用者, val_11_サービス提供責任者減算 _
                                , .対象_11_生活機能向上連携加算, .対象_XX_介護職員処遇改善加算, .Is同一建物居住減算 _
                                , .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者 _
                                , .対象_XX_介護職員等特定処遇改善加算, Nothing)
                    Dim form吹き出しA2 As New c吹き出し_月間_A2_訪問型サービス独自(form予定スケジュールA2, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), Me.make月間_訪問介護_訪問看護_初回加算事業所リスト(Mid(.対象_サービス種類, 1, 2)), lstT_中山間地域事業所, lstT_中山間地域利用者, lstT_スケジュール事業所, clist月間DB_データ, Nothing) 'Ver3対応(th).goto　20 create
                    Run.Showサービス種類吹き出し(form吹き出しA2)
                ElseIf "A5" = Mid(.対象_サービス種類, 1, 2) Then    '通所型サービス  Ver4 create
                    Dim val運動器機能向上 As String = .対象_6X_運動器機能
                    Dim val栄養改善 As String = .対象_6X_栄養改善
                    Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                    Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                    Dim val事業所等開始月減算 As String = .対象_6X_事業所評価
                    Dim val生活機能向上グループ活動加算 As String = .対象_A5_生活機能向上グループ活動加算
                    Dim val生活機能向上連携加算 As String = .対象_XX_生活機能向上連携加算
                    ' New rows take six defaults from the A5 initial values and the life-function
                    ' cooperation addition from the office.
                    If refDBdata Is Nothing Then '☆　変更した☆
                        val運動器機能向上 = mCashManager.m初期値情報.val対象_A5_運動器機能向上
                        val栄養改善 = mCashManager.m初期値情報.val対象_A5_栄養改善加算
                        val口腔機能向上 = mCashManager.m初期値情報.val対象_A5_口腔機能向上
                        val若年性認知症受入 = mCashManager.m初期値情報.val対象_A5_若年性認知症利用者受入加算
                        val事業所等開始月減算 = mCashManager.m初期値情報.val対象_A5_事業所評価
                        val生活機能向上グループ活動加算 = mCashManager.m初期値情報.val対象_A5_グループ活動加算
                        val生活機能向上連携加算 = j事業所.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    End If
                    ' Proration runs only when neither this row nor any A5 row in the month list
                    ' is count-based.
                    If .Is通所型サービス_回数() = False AndAlso
                        c月間DB_データ.isA5A6_回数単位を含む(clist月間DB_データ, "A5") = False Then
                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    End If
                    ' Category 0 means unset. 要支援１ then gives 1 and 要支援２ gives 2. Any other care
                    ' level takes the category of the first month row that is not externally
                    ' calculated; if no such row exists, it stays 0.
                    Dim val_通所型サービス_区分 As Integer = .get通所型サービス_区分()
                    If 0 = val_通所型サービス_区分 Then
                        If "要支援１" = 介護保険要介護度 Then
                            val_通所型サービス_区分 = 1
                        ElseIf "要支援２" = 介護保険要介護度 Then
                            val_通所型サービス_区分 = 2
                        Else
                            ' The query is evaluated lazily, and the loop stops after its first
                            ' element.
                            Dim item外部算定lst As IEnumerable(Of c月間DB_データ) =
                            From typedItem As c月間DB_データ In clist月間DB_データ
         Where typedItem.Is外部算定 = False
                            For Each data As c月間DB_データ In item外部算定lst
                                val_通所型サービス_区分 = data.get通所型サービス_区分()
                                Exit For
                            Next
                        End If
                    End If
                    Dim form予定スケジュールA5 As New c月間スケジュールA5_通所型サービス(.対象_サービス種類, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                        , 介護保険要介護度, .サービス開始日時, .サービス終了日時 _
                        , cur事業所特定Key_加算算定時点の事業所, val運動器機能向上, val栄養改善, val口腔機能向上, val事業所等開始月減算 _
                        , cur月単位情報.対象_A5_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                        , is中山間利用者, str減算指定, val若年性認知症受入, val生活機能向上グループ活動加算 _
                        , .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, val生活機能向上連携加算 _
                        , .対象_XX_栄養スクリーニング加算, val_通所型サービス_区分 _
                        , .Is通所型サービス_回数(), .FK_利用者, .FK_サテライト, .対象_XX_介護職員等特定処遇改善加算, "" _
                        , Nothing)    'Ver4 create　
                    Dim formA5 As New c吹き出し_月間_A5_通所型サービス(form予定スケジュールA5, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing), clist月間DB_データ)    'Ver4 create　
                    Run.Showサービス種類吹き出し(formA5)
                ElseIf "A6" = Mid(.対象_サービス種類, 1, 2) Then    '通所型サービス独自  Ver4 create
                    ' A6 mirrors A5 with the A6 initial values, and also passes the pattern,
                    ' insurer number, start month and provision pattern.
                    Dim val運動器機能向上 As String = .対象_6X_運動器機能
                    Dim val栄養改善 As String = .対象_6X_栄養改善
                    Dim val口腔機能向上 As String = .対象_6X_口腔機能向上
                    Dim val若年性認知症受入 As Boolean = .Is若年性認知症受入加算
                    Dim val事業所等開始月減算 As String = .対象_6X_事業所評価
                    Dim val生活機能向上グループ活動加算 As String = .対象_A6_生活機能向上グループ活動加算
                    Dim val生活機能向上連携加算 As String = .対象_XX_生活機能向上連携加算
                    If refDBdata Is Nothing Then '☆　変更した☆
                        val運動器機能向上 = mCashManager.m初期値情報.val対象_A6_運動器機能向上
                        val栄養改善 = mCashManager.m初期値情報.val対象_A6_栄養改善加算
                        val口腔機能向上 = mCashManager.m初期値情報.val対象_A6_口腔機能向上
                        val若年性認知症受入 = mCashManager.m初期値情報.val対象_A6_若年性認知症利用者受入加算
                        val事業所等開始月減算 = mCashManager.m初期値情報.val対象_A6_事業所評価
                        val生活機能向上グループ活動加算 = mCashManager.m初期値情報.val対象_A6_グループ活動加算
                        val生活機能向上連携加算 = j事業所.f_Get事象優先_事業所体制_生活機能向上連携加算(Mid(.対象_サービス種類, 1, 2), FCLib.fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初))
                    End If
                    If .Is通所型サービス_回数() = False AndAlso
                    c月間DB_データ.isA5A6_回数単位を含む(clist月間DB_データ, "A6") = False Then
                        c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    End If
                    ' Same category rule as A5.
                    Dim val_通所型サービス_区分 As Integer = .get通所型サービス_区分()
                    If 0 = val_通所型サービス_区分 Then
                        If "要支援１" = 介護保険要介護度 Then
                            val_通所型サービス_区分 = 1
                        ElseIf "要支援２" = 介護保険要介護度 Then
                            val_通所型サービス_区分 = 2
                        Else
                            Dim item外部算定lst As IEnumerable(Of c月間DB_データ) =
                            From typedItem As c月間DB_データ In clist月間DB_データ
         Where typedItem.Is外部算定 = False
                            For Each data As c月間DB_データ In item外部算定lst
                                val_通所型サービス_区分 = data.get通所型サービス_区分()
                                Exit For
                            Next
                        End If
                    End If
                    Dim form予定スケジュールA6 As New c月間スケジュールA6_通所型サービス独自(.対象_サービス種類, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                        , 介護保険要介護度, .サービス開始日時, .サービス終了日時, .GetA2A6訪問型通所型サービス独自_パターン(), cur事業所特定Key_加算算定時点の事業所 _
                        , val運動器機能向上, val栄養改善, val口腔機能向上, val事業所等開始月減算, cur月単位情報.対象_A6_給付単位_日割有無 _
                        , .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                        , is中山間利用者, str減算指定, val若年性認知症受入, val生活機能向上グループ活動加算 _
                        , .対象_6X_選択的サービス複数実施加算, cVal.Is該当(.対象_XX_同一建物居住減算), .対象_XX_介護職員処遇改善加算, val生活機能向上連携加算 _
                        , .対象_XX_栄養スクリーニング加算, val_通所型サービス_区分 _
                        , .Is通所型サービス_回数(), .対象_総合事業_保険者番号, .対象_総合事業_適用開始年月, .FK_利用者 _
                        , .対象_XX_介護職員等特定処遇改善加算, "", .対象_通所_サービス提供体制強化加算_パターン _
                        , Nothing)    'Ver4 create　
                    Dim formA6 As New c吹き出し_月間_A6_通所型サービス独自(form予定スケジュールA6, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing), clist月間DB_データ)    'Ver4 create　
                    Run.Showサービス種類吹き出し(formA6)
                ElseIf "A3" = Mid(.対象_サービス種類, 1, 2) Then    '総合事業独自  Ver4 create
                    ' A3, A4, A7 and A8 share one schedule class and always compute proration.
                    ' They differ only in the monthly proration flag and the balloon class used.
                    Dim str_オプションコード As String = .対象_総合事業_オプションサービスコード
                    Dim str_保険者番号 As String = .対象_総合事業_保険者番号
                    Dim date_適用開始年月 As Date = .対象_総合事業_適用開始年月
                    c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    Dim formA3 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類 _
                        , .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                        , 介護保険要介護度, .サービス開始日時, .サービス終了日時 _
                        , cur月単位情報.対象_A3_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                        , is中山間利用者 _
                        , str_オプションコード, str_保険者番号, date_適用開始年月 _
                        , .FK_利用者)    'Ver4 create　
                    Dim form吹き出ししA3 As New c吹き出し_月間_A3_訪問型サービス独自定率(formA3, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))    'Ver4 create
                    Run.Showサービス種類吹き出し(form吹き出ししA3)
                ElseIf "A4" = Mid(.対象_サービス種類, 1, 2) Then    '総合事業独自  Ver4 create
                    Dim str_オプションコード As String = .対象_総合事業_オプションサービスコード
                    Dim str_保険者番号 As String = .対象_総合事業_保険者番号
                    Dim date_適用開始年月 As Date = .対象_総合事業_適用開始年月
                    c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    Dim formA4 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類 _
                        , .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                        , 介護保険要介護度, .サービス開始日時, .サービス終了日時 _
                        , cur月単位情報.対象_A4_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                        , is中山間利用者 _
                        , str_オプションコード, str_保険者番号, date_適用開始年月 _
                        , .FK_利用者)    'Ver4 create　
                    Dim formA4すいません As New c吹き出し_月間_A4_訪問型サービス独自定額(formA4, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))    'Ver4 create
                    Run.Showサービス種類吹き出し(formA4すいません)
                ElseIf "A7" = Mid(.対象_サービス種類, 1, 2) Then    '総合事業独自  Ver4 create
                    Dim str_オプションコード As String = .対象_総合事業_オプションサービスコード
                    Dim str_保険者番号 As String = .対象_総合事業_保険者番号
                    Dim date_適用開始年月 As Date = .対象_総合事業_適用開始年月
                    c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    Dim formA7 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類 _
                        , .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                        , 介護保険要介護度, .サービス開始日時, .サービス終了日時 _
                        , cur月単位情報.対象_A7_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                        , is中山間利用者 _
                        , str_オプションコード, str_保険者番号, date_適用開始年月 _
                        , .FK_利用者)    'Ver4 create　
                    Dim formA7すいません As New c吹き出し_月間_A7_通所型サービス独自定率(formA7, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))    'Ver4 create
                    Run.Showサービス種類吹き出し(formA7すいません)
                ElseIf "A8" = Mid(.対象_サービス種類, 1, 2) Then    '総合事業独自  Ver4 create
                    Dim str_オプションコード As String = .対象_総合事業_オプションサービスコード
                    Dim str_保険者番号 As String = .対象_総合事業_保険者番号
                    Dim date_適用開始年月 As Date = .対象_総合事業_適用開始年月
                    c月間DB_データ.Make日割情報(True, Me.m請求計算情報, cur月間DBdata, cur月間DBlist, str日割, cur月単位情報data, cur月間_日割開始日, cur月間_日割終了日)
                    Dim formA8 As New c月間スケジュールA3A4A7A8_総合事業独自定率定額(.対象_サービス種類 _
                        , .対象_サービスコード, .対象_サービスコード名称, True, .更新キー, j事業所, Me.m請求計算情報.公費リスト _
                        , 介護保険要介護度, .サービス開始日時, .サービス終了日時 _
                        , cur月単位情報.対象_A8_給付単位_日割有無, .対象_XX_日割開始日, .対象_XX_日割終了日, str日割 _
                        , is中山間利用者 _
                        , str_オプションコード, str_保険者番号, date_適用開始年月 _
                        , .FK_利用者)    'Ver4 create　
                    Dim formA8すいません As New c吹き出し_月間_A8_通所型サービス独自定額(formA8, Me.m請求計算情報, Me.make提供票_日付リスト(w日付リスト), lstT_中山間地域利用者, lstT_スケジュール事業所, (refDBdata Is Nothing))    'Ver4 create
                    Run.Showサービス種類吹き出し(formA8すいません)
                End If

                ' Runs after every balloon shown above. The overlay controls are raised in order:
                ' priority buttons, limit buttons, fixed-rate buttons, then checkboxes. Each
                ' BringToFront places a control above its earlier siblings, so within a shared
                ' parent the checkboxes end up on top. Nothing entries are skipped.
                Dim y7zButtonObj As MyButton
                For Each y7zButtonObj In m優先ボタン_List
                    If y7zButtonObj IsNot Nothing Then
                        y7zButtonObj.BringToFront()
                    End If

                Next
                Dim y制限給付zButtonObj As MyButton
                For Each y制限給付zButtonObj In m制限給付ボタン_List
                    If y制限給付zButtonObj IsNot Nothing Then
                        y制限給付zButtonObj.BringToFront()
                    End If
                Next
                Dim y定率定額zButtonObj As MyButton
                For Each y定率定額zButtonObj In m管理外超過_総合事業定率定額ボタン_List
                    If y定率定額zButtonObj IsNot Nothing Then
                        y定率定額zButtonObj.BringToFront()
                    End If
                Next
                Dim cbzButtonObj As CheckBox
                For Each cbzButtonObj In m実施チェックボックス_List
                    If cbzButtonObj IsNot Nothing Then
                        cbzButtonObj.BringToFront()
                    End If

                Next
            End With
        End If
    End Sub


End Class
