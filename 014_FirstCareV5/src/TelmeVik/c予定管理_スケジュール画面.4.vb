' Decides, just before a balloon is shown for a clicked schedule item, which care level (要介護度)
' applies to it. When the insured's level changes mid-month, it also decides which day range of
' the billing month that level covers, then may switch the item's target service type to its 予防
' variant. Everything is read from m請求計算情報.保険証情報, so that data must be loaded for the selected
' user and month before the call. Its 要介護リスト is indexed by day of month 1 to 31, and its 月途中_変更日
' and Is月途中_* flags describe the change. In some cases the user picks the period in dlg要介護度確認, and
' the file also exposes the month's plan or actual schedule list.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib

Partial Public Class c予定管理_スケジュール画面
	Inherits c画面_基本

	
	'********************************************************************************
	'【モジュール】
	'   ｃスケジュール画面画面
	'
	'【機能】
	'   サービス提供表
	'********************************************************************************

	'要介護度の選択ダイアログ判定に使用
    Private Sub set吹き出し直前のサービス種類と要介護度決定(ByVal i週間のとき最初の日付 As Integer, ByVal clickObj As c表示用スケジュール_共通, ByRef o要介護度 As String, ByRef o開始日付 As Integer, ByRef o終了日付 As Integer)
        ' o要介護度 is always first set to the month-end level, while o開始日付 and o終了日付 are only written
        ' in branches that find a period, so otherwise the caller's values remain. A positive
        ' i週間のとき最初の日付 or a set サービス開始日時 means the day is already known and no dialog is shown.
        ' Otherwise the service type codes of clickObj drive the flags below, and type 71 on
        ' before skips them entirely.
        Dim i月開始日 As Integer
        Dim i月の日数 As Integer
        Dim i要介護度取得用二日目 As Integer
        Dim i月途中_居宅_居宅 As Boolean
        Dim i月途中_居宅_予防 As Boolean
        Dim i月途中_予防_予防 As Boolean
        Dim i月途中_上の月がある As Boolean
        Dim before As c表示用スケジュール_共通
        Dim flg要支援 As Boolean
        Dim flg要介護 As Boolean
        Dim flg要介護5 As Boolean
        Dim tmp要支援の数 As Integer
        Dim tmp要支援の要介護度 As String
        Dim i要支援の日 As Integer
        Dim strサービス種類 As String

        ' Later steps read the start date and service type through before, and the last step
        ' rewrites its 対象_サービス種類.
        before = clickObj

        '要介護度の決定
        o要介護度 = m請求計算情報.保険証情報.月末の要介護度


        '前の週のときの対応
        '前の週に要介護度があれば、それを返す（週の途中で要介護度が変わるわけないですからね）
        If (i週間のとき最初の日付 > 0) OrElse (mAdo.isNullDate(before.サービス開始日時) = False) Then
            ' The known day, either the week's first day or the day of the service start, picks
            ' the level straight from the per-day list.
            If (i週間のとき最初の日付 > 0) Then
                o要介護度 = m請求計算情報.保険証情報.要介護リスト(i週間のとき最初の日付)
            Else
                o要介護度 = m請求計算情報.保険証情報.要介護リスト(fc.d日付関係.日付D_Int(before.サービス開始日時))
            End If

            ' When there is a change day, the period is the stretch on that side of the change
            ' which holds the chosen level.
            If (m請求計算情報.保険証情報.月途中_変更日 > 0) Then
                i月開始日 = 0
                i月の日数 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                ' Worked example: change day 15, days 1-14 hold 要支援２, days 15-30 hold 要介護１, and
                ' the month ends on 30. For 要介護１ the first match is day 15, which is not before
                ' 15, giving 15 to 30. For 要支援２ the match is day 1, giving 1 to 14. i月開始日 is set
                ' before the match test, so a match on the first filled day already sees it.
                For i要介護度取得用二日目 = 1 To 31
                    '月の最初から判断し、要介護度のある最初の日を決定する
                    If ("" <> m請求計算情報.保険証情報.要介護リスト(i要介護度取得用二日目)) AndAlso (0 = i月開始日) Then
                        i月開始日 = i要介護度取得用二日目
                    End If
                    '変更要介護度の開始日から
                    If (o要介護度 = m請求計算情報.保険証情報.要介護リスト(i要介護度取得用二日目)) Then
                        '変更要介護度の月初が
                        If ((1 <= i要介護度取得用二日目) AndAlso (i要介護度取得用二日目 < m請求計算情報.保険証情報.月途中_変更日)) Then
                            ' i月開始日 is the first day with any level, so blank days at the start of
                            ' the month are not part of the period.
                            o開始日付 = i月開始日
                            o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                        Else
                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                            o終了日付 = i月の日数
                        End If
                        Exit For
                    End If
                Next
            End If
        Else
            '続く処理の表示指定の場合は要介護度設定なし
            If (71 = before.intサービス種類) Then

            Else
                '訪問看護/訪問介護　居宅/予防(種類)　の設定
                i月途中_居宅_居宅 = False
                '居宅・訪問介護・居宅介護・訪問入浴・訪問入浴(ケア２)
                If ((73 = clickObj.intサービス種類) OrElse (75 = clickObj.intサービス種類) OrElse (77 = clickObj.intサービス種類)) Then
                    ' Types 73, 75 and 77 treat either a 居宅-to-居宅 or a 予防-to-予防 change as one
                    ' needing a period.
                    If (m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse m請求計算情報.保険証情報.Is月途中_予防_予防) Then i月途中_居宅_居宅 = True
                End If
                '小規模
                If (fc.Is小規模多機能版_認証済み) Then

                    ' Applies only with the small-scale edition certified. Type 13 counts only
                    ' when the composite edition is also certified, while 11, 15 and 21 count
                    ' regardless.
                    If ((fc_.Is複合型サービス版_認証済み) AndAlso (13 = clickObj.intサービス種類)) OrElse (11 = clickObj.intサービス種類) OrElse (15 = clickObj.intサービス種類) OrElse (21 = clickObj.intサービス種類) Then
                        If (m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse m請求計算情報.保険証情報.Is月途中_予防_予防) Then i月途中_居宅_居宅 = True
                    End If
                End If

                'ケアプランコメント事務用
                i月途中_居宅_予防 = False
                ' For 76 and 77, only a 居宅-to-居宅 change sets this flag.
                If (76 = clickObj.intサービス種類) OrElse (77 = clickObj.intサービス種類) Then
                    i月途中_居宅_予防 = m請求計算情報.保険証情報.Is月途中_居宅_居宅
                End If

                ' Starts True and is cleared only for the listed types when the change stays
                ' within 居宅 or within 予防, or for the two reduction kinds below. It gates the main
                ' branch further down.
                i月途中_予防_予防 = True
                If (m請求計算情報.保険証情報.Is月途中_居宅_居宅 OrElse m請求計算情報.保険証情報.Is月途中_予防_予防) Then
                    '除外
                    If (12 = clickObj.intサービス種類) OrElse (62 = clickObj.intサービス種類) _
                        OrElse ((Not fc_.Is複合型サービス版_認証済み) AndAlso (13 = clickObj.intサービス種類)) OrElse (63 = clickObj.intサービス種類) _
                        OrElse (14 = clickObj.intサービス種類) OrElse (64 = clickObj.intサービス種類) _
                        OrElse (17 = clickObj.intサービス種類) OrElse (67 = clickObj.intサービス種類) _
                        OrElse (31 = clickObj.intサービス種類) OrElse (34 = clickObj.intサービス種類) _
                        OrElse (71 = clickObj.intサービス種類) _
                        OrElse (72 = clickObj.intサービス種類) OrElse (74 = clickObj.intサービス種類) OrElse (78 = clickObj.intサービス種類) Then
                        i月途中_予防_予防 = False
                    End If
                End If

                '小規模
                If (73 = clickObj.intサービス種類) OrElse (75 = clickObj.intサービス種類) OrElse (77 = clickObj.intサービス種類) Then
                    If (clickObj.小規模多機能_サービス種別 = FCLib.en.小規模多機能サービス種別.訪問看護特別指示減算) OrElse (clickObj.小規模多機能_サービス種別 = FCLib.en.小規模多機能サービス種別.医療訪問看護減算日割) Then
                        i月途中_予防_予防 = False
                    End If
                End If

                ' These two level flags and 上の月がある are set only by the 定期巡回 check for type 13.
                i月途中_上の月がある = False
                flg要支援 = False
                flg要介護 = False
                flg要介護5 = False

                'クリックされたスケジュールが　訪問看護
                'かつ
                '定期巡回の利用者で月内に複数の要介護度がある時
                If (13 = clickObj.intサービス種類) Then
                    Dim cashR As cCashRiyosya
                    Dim i走査 As Integer

                    ' Reads the selected user's cached info to learn whether they are a 定期巡回 user.
                    cashR = mCashManager.Get利用者情報(mSelected利用者Key)
                    If (cashR.Is定期巡回の利用者) Then
                        ' The ElseIf order matters: "要介護５" also contains "要介護", so it must be
                        ' tested first to be counted as its own group. Example: days 1-10 hold
                        ' 要介護２ and days 11-31 hold 要介護５, which sets flg要介護 and flg要介護5 and gives a
                        ' count of 2.
                        For i走査 = 1 To 31
                            If (0 < InStr(m請求計算情報.保険証情報.要介護リスト(i走査), "要支援") _
                                ) Then
                                flg要支援 = True
                            ElseIf (0 < InStr(m請求計算情報.保険証情報.要介護リスト(i走査), "要介護５")) Then
                                flg要介護5 = True
                            ElseIf (0 < InStr(m請求計算情報.保険証情報.要介護リスト(i走査), "要介護")) Then
                                flg要介護 = True
                            End If
                        Next

                        Dim iCount As Integer
                        iCount = 0
                        iCount = iCount + CInt(IIf(flg要支援, 1, 0)) '1)要支援
                        iCount = iCount + CInt(IIf(flg要介護, 1, 0)) '2)要介護
                        iCount = iCount + CInt(IIf(flg要介護5, 1, 0)) '3)要介護5
                        ' Two or more of the three groups within one month forces the main branch
                        ' even without an insurance-side change flag.
                        If (iCount >= 2) Then
                            '複数要介護度で月途中変更である時
                            i月途中_予防_予防 = True
                            i月途中_上の月がある = True

                        End If
                    End If
                End If

                ' Main branch: i月途中_予防_予防 must hold, plus at least one kind of mid-month change.
                ' 事業 changes count only when the first two characters of the clicked item's type
                ' are a 総合事業 type.
                If (i月途中_予防_予防) AndAlso ((m請求計算情報.保険証情報.Is月途中_居宅_予防) OrElse (m請求計算情報.保険証情報.Is月途中_予防_居宅) _
                    OrElse (m請求計算情報.保険証情報.Is月途中_予防_予防) _
                    OrElse ((m請求計算情報.保険証情報.Is月途中_事業_予防) AndAlso (c請求_基本.Is総合事業サービス種類(Mid(clickObj.対象_サービス種類, 1, 2)))) _
                    OrElse ((m請求計算情報.保険証情報.Is月途中_事業_居宅) AndAlso (c請求_基本.Is総合事業サービス種類(Mid(clickObj.対象_サービス種類, 1, 2)))) _
                    OrElse (i月途中_居宅_居宅) OrElse (i月途中_居宅_予防) OrElse (i月途中_上の月がある)) Then

                    '月初の要介護度とその開始日を求める
                    tmp要支援の要介護度 = ""
                    i要支援の日 = 0
                    ' Finds the first day of the month with any level. If the list is all blank,
                    ' the level stays "" and the day stays 0, and these then appear as such in the
                    ' dialog text and outputs.
                    For tmp要支援の数 = 1 To 31
                        If ("" <> m請求計算情報.保険証情報.要介護リスト(tmp要支援の数)) Then
                            i要支援の日 = tmp要支援の数
                            tmp要支援の要介護度 = m請求計算情報.保険証情報.要介護リスト(tmp要支援の数)
                            Exit For
                        End If
                    Next

                    ' For 71, 76 and 77 across a 居宅/予防 boundary, the period is decided without
                    ' asking. 居宅_予防 gives the month-start level up to the day before the change.
                    ' 予防_居宅 keeps the month-end level from the change day to month end.
                    If ((71 = clickObj.intサービス種類) OrElse (76 = clickObj.intサービス種類) OrElse (77 = clickObj.intサービス種類)) _
                        AndAlso (m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅) Then
                        If (m請求計算情報.保険証情報.Is月途中_居宅_予防) Then
                            '月初の要介護度を返す
                            o要介護度 = tmp要支援の要介護度
                            o開始日付 = i要支援の日
                            o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                        ElseIf (m請求計算情報.保険証情報.Is月途中_予防_居宅) Then
                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                            o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                        End If
                    ElseIf (27 = clickObj.intサービス種類) OrElse (28 = clickObj.intサービス種類) OrElse (79 = clickObj.intサービス種類) OrElse (fc_.Is複合型サービス版_認証済み) Then
                        ' Only a 予防_居宅 change is handled here, and the level is read again from
                        ' the list at the month's last day.
                        If (m請求計算情報.保険証情報.Is月途中_予防_居宅) Then
                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                            o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                            o要介護度 = m請求計算情報.保険証情報.要介護リスト(o終了日付)
                        End If
                    Else
                        ' Only the first two characters of the target service type are compared
                        ' below.
                        strサービス種類 = Mid(clickObj.対象_サービス種類, 1, 2)
                        ' The dialog path is taken in two cases. One is a 居宅/予防 boundary change
                        ' when the company settings hold no 総合事業 entry for the code. The other is
                        ' any code that contains neither 11 nor 61 and is not a 総合事業 type.
                        If ((Not is自社情報で総合事業の設定あり(strサービス種類)) AndAlso (m請求計算情報.保険証情報.Is月途中_居宅_予防 OrElse m請求計算情報.保険証情報.Is月途中_予防_居宅)) _
                            OrElse ((Not strサービス種類.Contains("11")) AndAlso (Not strサービス種類.Contains("61")) AndAlso (Not c請求_基本.Is総合事業サービス種類(strサービス種類))) Then

                            ' Codes containing 15, 65 or 78 skip the dialog unless the small-scale
                            ' edition is certified.
                            If (fc.Is小規模多機能版_認証済み) OrElse ((Not strサービス種類.Contains("15")) AndAlso (Not strサービス種類.Contains("65")) AndAlso (Not strサービス種類.Contains("78"))) Then
                                '月途中ダイアログ
                                Dim dlg As dlg要介護度確認

                                dlg = New dlg要介護度確認
                                With dlg
                                    ' Option 1 is the month-start level with its days, and option
                                    ' 2 is the month-end level from the change day. Option 2 is
                                    ' preselected, so pressing OK unchanged returns the later
                                    ' period.
                                    .RadioButton1.Text = tmp要支援の要介護度 & " (" & i要支援の日 & "日～" & (m請求計算情報.保険証情報.月途中_変更日 - 1) & "日)"
                                    .RadioButton2.Text = o要介護度 & " (" & m請求計算情報.保険証情報.月途中_変更日 & "日～月末)"
                                    .RadioButton2.Checked = True
                                    ' On Cancel no output is changed here, leaving the month-end
                                    ' level and whatever dates the caller passed.
                                    If (.ShowDialog() = DialogResult.OK) Then
                                        If (.RadioButton1.Checked) Then
                                            '開始日時分までの要介護度を返す
                                            o要介護度 = tmp要支援の要介護度
                                            o開始日付 = i要支援の日
                                            o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                        Else
                                            '開始日時分までの要介護度を返す
                                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                            o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                        End If
                                    End If
                                End With
                                dlg.Dispose()
                            Else
                                ' This branch is only reached when the service start date is null,
                                ' so a code containing 15 leaves here. Exit Sub also skips the 予防
                                ' type change at the end.
                                If (strサービス種類.Contains("15")) AndAlso ((i週間のとき最初の日付 = 0) OrElse (mAdo.isNullDate(before.サービス開始日時))) Then
                                    Exit Sub
                                End If
                                If (strサービス種類.Contains("65")) Then
                                    Dim is予防サービス As Boolean

                                    ' For 65 codes, the period depends on whether the code is a 予防
                                    ' type and on which change the insurance shows. Only a 予防 type
                                    ' with a 予防_予防 change asks the user.
                                    is予防サービス = c請求_基本.Is予防サービス種類(strサービス種類)
                                    If (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_事業_居宅) Then
                                        o要介護度 = tmp要支援の要介護度
                                        o開始日付 = i要支援の日
                                        o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                    ElseIf (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_予防_居宅) Then
                                        o要介護度 = tmp要支援の要介護度
                                        o開始日付 = i要支援の日
                                        o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                    ElseIf ((Not is予防サービス) AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防) Then
                                        ' A non-予防 type with a 居宅_予防 change takes the month-start
                                        ' level but keeps the caller's dates.
                                        o要介護度 = tmp要支援の要介護度
                                    ElseIf (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防) Then
                                        o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                        o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                    ElseIf (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_予防_予防) Then
                                        Dim dlg As dlg要介護度確認

                                        dlg = New dlg要介護度確認
                                        With dlg
                                            .RadioButton1.Text = tmp要支援の要介護度 & " (" & i要支援の日 & "日～" & (m請求計算情報.保険証情報.月途中_変更日 - 1) & "日)"
                                            .RadioButton2.Text = o要介護度 & " (" & m請求計算情報.保険証情報.月途中_変更日 & "日～月末)"
                                            .RadioButton2.Checked = True
                                            If (.ShowDialog() = DialogResult.OK) Then
                                                If (.RadioButton1.Checked) Then
                                                    '開始日時分までの要介護度を返す
                                                    o要介護度 = tmp要支援の要介護度
                                                    o開始日付 = i要支援の日
                                                    o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                                Else
                                                    '開始日時分までの要介護度を返す
                                                    o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                                    o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                                End If
                                            End If
                                        End With
                                        dlg.Dispose()
                                    End If
                                End If
                            End If
                        ElseIf ((m請求計算情報.保険証情報.Is月途中_事業_予防) AndAlso (c請求_基本.Is総合事業サービス種類(strサービス種類))) _
                            OrElse (m請求計算情報.保険証情報.Is月途中_居宅_居宅) OrElse (m請求計算情報.保険証情報.Is月途中_予防_予防) Then
                            ' 総合事業 own fixed-rate and own fixed-amount services get no dialog and
                            ' keep the month-end level.
                            If (Not c請求_基本.is総合事業_独自定率サービス(strサービス種類)) AndAlso (Not c請求_基本.is総合事業_独自定額サービス(strサービス種類)) Then
                                Dim dlg As dlg要介護度確認

                                dlg = New dlg要介護度確認
                                With dlg
                                    .RadioButton1.Text = tmp要支援の要介護度 & " (" & i要支援の日 & "日～" & (m請求計算情報.保険証情報.月途中_変更日 - 1) & "日)"
                                    .RadioButton2.Text = o要介護度 & " (" & m請求計算情報.保険証情報.月途中_変更日 & "日～月末)"
                                    .RadioButton2.Checked = True
                                    If (.ShowDialog() = DialogResult.OK) Then
                                        If (.RadioButton1.Checked) Then
                                            '開始日時分までの要介護度を返す
                                            o要介護度 = tmp要支援の要介護度
                                            o開始日付 = i要支援の日
                                            o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                                        Else
                                            '開始日時分までの要介護度を返す
                                            o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                            o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                                        End If
                                    End If
                                End With
                                dlg.Dispose()
                            End If
                        Else
                            Dim is予防サービス As Boolean

                            ' Same decision as for 65 codes above, but without the dialog case.
                            is予防サービス = c請求_基本.Is予防サービス種類(strサービス種類)
                            If (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_事業_居宅) Then
                                o要介護度 = tmp要支援の要介護度
                                o開始日付 = i要支援の日
                                o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                            ElseIf (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_予防_居宅) Then
                                o要介護度 = tmp要支援の要介護度
                                o開始日付 = i要支援の日
                                o終了日付 = m請求計算情報.保険証情報.月途中_変更日 - 1
                            ElseIf ((Not is予防サービス) AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防) Then
                                o要介護度 = tmp要支援の要介護度
                            ElseIf (is予防サービス AndAlso m請求計算情報.保険証情報.Is月途中_居宅_予防) Then
                                o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                                o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                            End If
                        End If
                    End If
                ElseIf (i月途中_予防_予防) Then
                    ' When the main branch was not taken but the flag still holds, a 事業 change on
                    ' a 予防 type only narrows the dates to the change day through month end,
                    ' keeping the month-end level.
                    If ((m請求計算情報.保険証情報.Is月途中_事業_予防) AndAlso (c請求_基本.Is予防サービス種類(Mid(clickObj.対象_サービス種類, 1, 2)))) _
                        OrElse ((m請求計算情報.保険証情報.Is月途中_事業_居宅) AndAlso (c請求_基本.Is予防サービス種類(Mid(clickObj.対象_サービス種類, 1, 2)))) Then
                        o開始日付 = m請求計算情報.保険証情報.月途中_変更日
                        o終了日付 = fc.d日付関係.日付D_Int(m請求計算情報.請求年月_月末)
                    End If
                End If
            End If
        End If

        'サービス提供日に介護保険で総合事業のサービスではない時
        If (False = (c請求_基本.Is総合事業サービス種類(before.対象_サービス種類))) Then
            '「支援」の文字があれば、予防サービスのフラグを立てる。
            If ("" <> o要介護度) AndAlso (InStr(o要介護度, "支援") > 0) Then
                ' Runs after every branch except the early Exit Sub. A level containing 支援
                ' switches a non-総合事業 target type to its 予防 counterpart, so the item's type
                ' matches the chosen level.
                before.対象_サービス種類 = c請求_基本.Get居宅To予防_サービス種類(before.対象_サービス種類)
            End If
        End If
        ' Clears only the local reference held by before.
        before = Nothing

    End Sub
    ''' <summary>
    ''' Returns the actual (実績) list when the screen is in actual mode and the plan list otherwise;
    ''' both come from the same m請求計算情報.
    ''' </summary>
    Private ReadOnly Property List月間スケジュール() As List(Of c月間DB_データ)
        Get
            If (Me.Is実績) Then
                Return m請求計算情報.DB月間実績_リスト
            Else
                Return m請求計算情報.DB月間プラン_リスト

            End If
        End Get
    End Property

End Class
