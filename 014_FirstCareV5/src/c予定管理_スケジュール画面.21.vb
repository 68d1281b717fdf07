' Handles the client form's wheel, double-click and row-header click events for the schedule
' screen, and builds lists of service-office keys from the billing calculation data held in
' m請求計算情報. Wheel events are forwarded to the weekly activity list, and double-clicks open the
' monthly popup via Show吹き出し_月間スケジュール. A provision-sheet header click first runs a series of
' checks that can abort with a message, then builds a per-day array and a c表示用スケジュール_共通 for the
' same popup. Is実績 picks between the plan and actual monthly lists throughout, and m小規模多機能サービス種別
' is set here before the popup opens.
Option Explicit On
Option Strict Off
Imports FcLibrary.cImportsDefault
Imports FirstCareV5.f表示前チェック_jump
Imports FcLibrary.cAdoNetDb
Imports FcLibrary.FcDataGridView
Imports FCLib
Imports FractionatedSpecification
Imports FcBackup

Imports GrapeCity.ActiveReports
Imports FCLib.FcReportCommon

Imports FirstCareHelper = FCLib
Imports FCFaxProviderHelper = FcFaxProvider

Partial Public Class c予定管理_スケジュール画面
    Inherits FirstCareV5.c画面_基本

    Private Sub クライアントForm_Wheel週間スケジュール(e As MouseEventArgs)
        ' Only Delta is doubled, so the weekly list scrolls twice as far per wheel notch as the
        ' provision-sheet view (120 becomes 240); the button, click count and position are copied
        ' unchanged.
        Dim ws As New MouseEventArgs(e.Button, e.Clicks, e.X, e.Y, e.Delta * 2)
        クライアントForm.lst週間活動_提供回数._MyWheel(ws)


    End Sub
    ''' <summary>
    ''' Forwards the event unchanged to the same list, so this view scrolls at the normal rate.
    ''' </summary>
    Private Sub クライアントForm_Wheel提供票スケジュール(e As MouseEventArgs)
        クライアントForm.lst週間活動_提供回数._MyWheel(e)
    End Sub
    Private Sub クライアントForm_DoubleClick月間スケジュール(sender As Object, clickObj As c表示用スケジュール_共通)


        ' Starts as plan and switches to actual when the screen is in actual mode; no day array is
        ' passed, unlike the header-click path.
        Dim プランまたは実績 As en.プランまたは実績 = en.プランまたは実績.プラン
        If Is実績 Then
            プランまたは実績 = en.プランまたは実績.実績
        End If
        Me.Show吹き出し_月間スケジュール(sender, clickObj, Nothing, プランまたは実績)
    End Sub

    ''' <summary>
    ''' Rejects rows that cannot be edited from this view, each with a message and an early exit,
    ''' then opens the monthly popup with the row's days. The caller's plan/actual value is used for
    ''' the list lookups and the popup, not Is実績.
    ''' </summary>
    Private Sub クライアントForm_Click提供票_見出し(sender As Object, sd As c請求_基本, Isプランまたは実績 As en.プランまたは実績)

        ' The mixed-addition check runs only in actual mode, for day-care rows other than the two
        ' preventive types and comprehensive-program types, and only when the authenticated office
        ' list for this service type is not empty.
        If Is実績 AndAlso sd.Is通所系スケジュール AndAlso sd.intサービス種類 <> FCLib.en.サービス種類.介護予防通所介護 AndAlso
            sd.intサービス種類 <> FCLib.en.サービス種類.介護予防通所リハビリ AndAlso
            c請求_基本.Is総合事業サービス種類(sd.サービス種類) = False AndAlso
            "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(sd.サービス種類) Then

            Dim is混在 As Boolean = False
            Dim is入浴混在 As Boolean = False
            Dim is機訓混在 As Boolean = False
            Dim is入浴 As Boolean = False
            Dim is入浴記録無し As Boolean = False
            Dim is入浴未実施無し As Boolean = False
            Dim is入浴未実施有り As Boolean = False

            '入浴頁
            For day As Integer = 1 To 31
                ' A day is inspected only if the row has a nonzero count for it and a closing
                ' record exists for that date.
                If 0 < sd.日付リスト.サービス日(FCLib.en.サービス区分.日付リスト_利用者_年計_月計, day) Then
                    Dim 日付Date As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, day)
                    If m請求計算情報.f_Findサービス〆記録(日付Date) IsNot Nothing Then
                        Dim objDataB入浴 As cデータ_入浴記録 = m請求計算情報.f_Find入浴介助記録(日付Date, True)
                        If objDataB入浴 IsNot Nothing Then
                            is入浴 = True
                            If objDataB入浴.入浴実施 = "未実施" Then
                                is入浴未実施有り = True
                            Else
                                is入浴未実施無し = True
                            End If
                        Else
                            is入浴記録無し = True
                        End If
                    End If
                End If
            Next
            ' Bath is mixed when some inspected days have a bath record and others have none.
            ' Example: day 3 has a record and day 5 has none.
            If is入浴 Then
                If is入浴記録無し Then
                    is混在 = True
                    is入浴混在 = True
                End If
            End If
            ' It is also mixed when recorded days include both "未実施" and other values.
            If is入浴 Then
                If is入浴未実施無し Then
                    If is入浴未実施有り Then
                        is混在 = True
                        is入浴混在 = True
                    End If
                End If
            End If

            ' The functional-training scan repeats the bath logic: a record counts as performed
            ' when _pIs一件以上の実施あり is True, and it is mixed when records are missing on some days or
            ' performed and unperformed days coexist.
            Dim is機訓有り As Boolean = False
            Dim is機訓無し As Boolean = False
            Dim is訓練実施有り As Boolean = False
            Dim is訓練実施無し As Boolean = False
            For day As Integer = 1 To 31
                If 0 < sd.日付リスト.サービス日(FCLib.en.サービス区分.日付リスト_利用者_年計_月計, day) Then
                    Dim 日付Date As Date = FCLib.fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, day)
                    If m請求計算情報.f_Findサービス〆記録(日付Date) IsNot Nothing Then
                        Dim objData機訓 As cデータ_機能訓練記録01_基本 = m請求計算情報.f_Find機能訓練記録(日付Date)
                        If objData機訓 IsNot Nothing Then
                            is機訓有り = True
                            If objData機訓._pIs一件以上の実施あり = True Then
                                is訓練実施有り = True
                            Else
                                is訓練実施無し = True
                            End If
                        Else
                            is機訓無し = True
                        End If
                    End If
                End If
            Next
            If is機訓有り Then
                If is機訓無し Then
                    is混在 = True
                    is機訓混在 = True
                End If
            End If
            If is機訓有り Then
                If is訓練実施有り Then
                    If is訓練実施無し Then
                        is混在 = True
                        is機訓混在 = True
                    End If
                End If
            End If
            ' Names each mixed addition in brackets, joining two with "・", and leaves without
            ' opening the popup.
            If is混在 Then
                Dim strしんにゅう As String = ""
                If is入浴混在 Then
                    strしんにゅう &= "「" & "入浴介助加算" & "」"
                End If
                If is機訓混在 Then
                    If "" <> strしんにゅう Then
                        strしんにゅう &= "・"
                    End If
                    strしんにゅう &= "「" & "個別機能訓練加算" & "」"
                End If
                MsgBox("行全体で" & strしんにゅう & "が混在しているので「月間形式画面」で設定してください。")
                Exit Sub
            End If
        End If

        If sd.Is訪問看護_ターミナルケア本体行 Then
            MsgBox("訪問看護のターミナルケア加算の設定は、「" & objBtnターミナルケア算定._My文字列 & "」(【提供モード】でのみ表示)ボタンで設定してください。")
            Exit Sub
        End If

        If sd.intサービス種類 = en.サービス種類.定期巡回 Then
            MsgBox("76.定期巡回サービスは、「月間形式画面」で設定してください。")
            Exit Sub
        End If

        ' is月単位_日割スケジュールチェック returning False means monthly and daily-rate schedules would mix, so
        ' the row is refused.
        If Me.is月単位_日割スケジュールチェック(sd) = False Then
            MsgBox("月単位と日割のスケジュールは、混在して登録できません。")
            Exit Sub
        End If

        ' Indexed by day 1 to 31, so the array needs 32 slots.
        Dim drs(31) As Integer

        ' For welfare equipment only the start and end days are flagged. Example: start on the 5th
        ' and end on the 20th sets drs(5) and drs(20) to 1. The same day sets one slot.
        If sd.Is福祉用具 Then
            drs(FCLib.fc.d日付関係.日付D_Int(sd.サービス開始_日時)) = 1

            drs(FCLib.fc.d日付関係.日付D_Int(sd.サービス終了_日時)) = 1
        Else
            ' Counts monthly entries matching this row's office, service type and code name. More
            ' than one means several periods, which this view cannot edit.
            If sd.Is短期系 Then
                Dim c月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                If Isプランまたは実績 = en.プランまたは実績.実績 Then
                    c月間 = m請求計算情報.DB月間実績_リスト
                End If
                Dim rtnint As Integer = 0
                For Each c月間DB_データ As c月間DB_データ In c月間
                    With c月間DB_データ
                        If .FK_サービス事業所 = sd.FK_事業所 AndAlso .Intサービス種類 = sd.intサービス種類 AndAlso _
                            .対象_サービスコード名称 = sd.サービス名称 Then
                            rtnint += 1
                        End If
                    End With
                Next
                If 1 < rtnint Then
                    MsgBox("２つ以上の期間が存在しているので「月間形式設定」画面で変更して下さい。")
                    Exit Sub
                End If
            End If
            ' Other rows copy the row's count for every day.
            For i As Integer = 1 To 31
                drs(i) = sd.日付リスト.サービス日(FCLib.en.サービス区分.日付リスト_利用者_年計_月計, i)
            Next
        End If

        ' Carries the row's key, dates, type, office and daily-rate dates into the popup.
        Dim cls吹き出し As New FirstCareV5.c表示用スケジュール_共通
        With cls吹き出し

            .更新キー = sd.更新キー
            If FCLib.PropIni.IsDebug_訪問介護_初回加算_新対応 Then
                If FCLib.fc.ToInt(sd.サービス種類, False) = FirstCareHelper.en.サービス種類.訪問介護 OrElse FCLib.fc.ToInt(sd.サービス種類, False) = FirstCareHelper.en.サービス種類.介護予防訪問介護 Then
                    Dim c月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
                    If Isプランまたは実績 = en.プランまたは実績.実績 Then
                        c月間 = m請求計算情報.DB月間実績_リスト
                    End If
                    If FCLib.PropIni.IsDebug_訪問介護_初回加算_新対応 Then
                        MsgBox("訪問介護 初回加算 新対応の確認が必要!")
                        For Each c As c月間DB_データ In c月間
                            If (FCLib.fc.ToInt(c.対象_サービス種類, False) = FirstCareHelper.en.サービス種類.訪問介護 OrElse FCLib.fc.ToInt(c.対象_サービス種類, False) = FirstCareHelper.en.サービス種類.介護予防訪問介護) Then
                                If FCLib.fc.ToInt(c.対象_サービス種類, False) = FCLib.fc.ToInt(sd.サービス種類, False) AndAlso c.FK_サービス事業所 = sd.FK_事業所 Then
                                    If FCLib.fc.ToInt(c.対象_11_初回加算, False) = 2 Then '2.あり(算定する)
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If

            .サービス開始日時 = sd.サービス開始_日時
            .サービス終了日時 = sd.サービス終了_日時
            .対象_サービス種類 = sd.サービス種類
            .FK_サービス事業所 = sd.FK_事業所
            .日割_開始日付 = sd.日割_サービス開始日付
            .日割_終了日付 = sd.日割_サービス終了日付

            .width = 1
            .height = 1


            ' The first matching branch sets the shared field. If none match, the field keeps
            ' whatever value it already had.
            If FCLib.fc.Is小規模多機能版_認証済み Then
                If sd.Is小規模多機能_期間_スケジュール Then
                    m小規模多機能サービス種別 = en.小規模多機能サービス種別.初期加算
                ElseIf sd.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                    m小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問
                ElseIf sd.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                    m小規模多機能サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護
                ElseIf sd.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                    m小規模多機能サービス種別 = en.小規模多機能サービス種別.通所
                ElseIf sd.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 Then
                    m小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊
                ElseIf sd.Is小規模多機能_提供票ビュー用_サービス種別_看取り Then
                    m小規模多機能サービス種別 = en.小規模多機能サービス種別.看取り
                ElseIf sd.Is地域密着型_7X_減算独立行 Then

                    If sd.Is小規模多機能_77_医療訪問看護減算日割 Then
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割
                    Else
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算
                    End If
                End If
            End If

            ' Read after the fields above are assigned. A name containing "定期巡回" (case-sensitive
            ' binary search) or a 7X reduction row both select the 定期巡回用 popup variant.
            If .intサービス種類 = en.サービス種類.訪問看護 Then

                If InStr(sd.サービス名称, "定期巡回", CompareMethod.Binary) > 0 Then
                    ._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用
                ElseIf sd.Is地域密着型_7X_減算独立行 Then
                    ._p吹き出し_訪問看護_サービス別 = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用

                End If
            End If

        End With

        Me.Show吹き出し_月間スケジュール(sender, cls吹き出し, drs, Isプランまたは実績)

    End Sub

    ''' <summary>
    ''' 月間行で使用
    ''' </summary>
    ''' <param name="syurui"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function make月間_訪問介護_訪問看護_初回加算事業所リスト(ByVal syurui As Integer) As List(Of String)

        ' Formats the number as two digits (5 becomes "05") to match the string codes, then
        ' delegates.
        Return make月間_訪問介護_訪問看護_初回加算事業所リスト(Format(syurui, "00"))

    End Function
    Private Function make月間_訪問介護_訪問看護_初回加算事業所リスト(ByVal syurui As String) As List(Of String)

        ' Uses the actual monthly list in actual mode and the plan list otherwise.
        Dim c月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        If Is実績 Then
            c月間 = m請求計算情報.DB月間実績_リスト
        End If
        Return make初回加算スケジュール実施事業所リスト(Of c月間DB_データ)(c月間, syurui)

    End Function
    Private Function make週間_訪問介護_訪問看護_初回加算事業所リスト(ByVal syurui As Integer) As List(Of String)

        ' Always reads the weekly plan list, whatever the Is実績 setting.
        Return make初回加算スケジュール実施事業所リスト(Of c週間DB_データ)(m請求計算情報.DB週間プラン_リスト, Format(syurui, "00"))

    End Function
    Private Function make週間_訪問介護_訪問看護_初回加算事業所リスト(ByVal syurui As String) As List(Of String)

        Return make初回加算スケジュール実施事業所リスト(Of c週間DB_データ)(m請求計算情報.DB週間プラン_リスト, syurui)

    End Function
    ''' <summary>
    ''' Each element is converted to I介護スケジュール_初回加算 in the loop, so T must implement that interface
    ''' or the conversion fails at run time.
    ''' </summary>
    Private Function make初回加算スケジュール実施事業所リスト(Of T)(listスケジュール As List(Of T), syurui As String) As List(Of String)
        ' Only the first two characters are compared on both sides. Example: "0511" and "05" both
        ' become "05".
        syurui = Mid(syurui, 1, 2)
        Dim sqls As New cSqlString

        For Each scheInterface As I介護スケジュール_初回加算 In listスケジュール

            If syurui = Mid(scheInterface.I初回加算用_対象_サービス種類, 1, 2) Then
                Dim strCheck As String = ""
                ' Codes "A1" and "A2" read the home-care flag. Numeric codes choose the home-care
                ' or nursing flag by type, and any other type reads no flag.
                If "A1" = syurui OrElse "A2" = syurui Then
                    strCheck = scheInterface.I初回加算用_訪問介護_初回加算
                Else
                    Select Case FCLib.fc.ToInt(syurui, False)
                        Case en.サービス種類.訪問介護, en.サービス種類.介護予防訪問介護
                            strCheck = scheInterface.I初回加算用_訪問介護_初回加算
                        Case en.サービス種類.訪問看護, en.サービス種類.介護予防訪問看護
                            strCheck = scheInterface.I初回加算用_訪問看護_初回加算
                    End Select
                End If
                If 2 = FCLib.fc.ToInt(strCheck, False) Then '2.あり(算定する)
                    ' Only offices whose flag converts to 2 are collected.
                    sqls.Add(scheInterface.I初回加算用_FK_サービス事業所, True, "", ",", "")
                End If
            End If
        Next

        ' Empty entries from the collector are dropped, so the result holds only non-empty office
        ' keys.
        Dim ret As New List(Of String)
        For Each strJigyousyo As String In sqls.List
            If "" <> strJigyousyo Then
                ret.Add(strJigyousyo)
            End If
        Next
        Return ret

    End Function

    ''' <summary>
    ''' 月間行で使用
    ''' </summary>
    ''' <param name="syurui"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function make中山間地域事業所リスト(ByVal syurui As String) As List(Of String)

        ' Same filtering as the initial-addition list, but it tests the 中山間地域事業所加算 flag on monthly
        ' entries chosen by Is実績.
        syurui = Mid(syurui, 1, 2)
        Dim sqls As cSqlString
        Dim ret As New List(Of String)
        Dim c月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        If Is実績 Then
            c月間 = m請求計算情報.DB月間実績_リスト
        End If
        sqls = New cSqlString
        For Each c As c月間DB_データ In c月間
            With c
                If syurui = Mid(.対象_サービス種類, 1, 2) Then
                    If 2 = FCLib.fc.ToInt(.対象_XX_中山間地域事業所加算, False) Then '2.あり(算定する)
                        sqls.Add(.FK_サービス事業所, True, "", ",", "")
                    End If
                End If
            End With
        Next
        For Each x As String In sqls.List
            If "" <> x Then
                ret.Add(x)
            End If
        Next
        Return ret

    End Function

    ''' <summary>
    ''' 月間行で使用
    ''' </summary>
    ''' <param name="syurui"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function make中山間地域利用者リスト(ByVal syurui As String) As List(Of String)

        ' Identical to the office-area list except that it tests the 中山間地域利用者加算 flag; the result
        ' is still office keys.
        syurui = Mid(syurui, 1, 2)
        Dim sqls As cSqlString
        Dim ret As New List(Of String)
        Dim c月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        If Is実績 Then
            c月間 = m請求計算情報.DB月間実績_リスト
        End If
        sqls = New cSqlString
        For Each c As c月間DB_データ In c月間
            With c
                If syurui = Mid(.対象_サービス種類, 1, 2) Then
                    If 2 = FCLib.fc.ToInt(.対象_XX_中山間地域利用者加算, False) Then '2.あり(算定する)
                        sqls.Add(.FK_サービス事業所, True, "", ",", "")
                    End If
                End If
            End With
        Next
        For Each x As String In sqls.List
            If "" <> x Then
                ret.Add(x)
            End If
        Next
        Return ret

    End Function
    ''' <summary>
    ''' Collects the office of every monthly entry whose first two type characters match, with no
    ''' addition flag test.
    ''' </summary>
    Private Function make月間スケジュール事業所リスト(ByVal syurui As String) As List(Of String)
        syurui = Mid(syurui, 1, 2)
        Dim sqls As cSqlString
        Dim ret As New List(Of String)
        Dim c月間 As List(Of c月間DB_データ) = m請求計算情報.DB月間プラン_リスト
        If Is実績 Then
            c月間 = m請求計算情報.DB月間実績_リスト
        End If
        sqls = New cSqlString
        For Each c As c月間DB_データ In c月間
            With c
                If syurui = Mid(.対象_サービス種類, 1, 2) Then

                    sqls.Add(.FK_サービス事業所, True, "", ",", "")

                End If
            End With
        Next
        For Each x As String In sqls.List
            If "" <> x Then
                ret.Add(x)
            End If
        Next
        Return ret

    End Function

End Class
