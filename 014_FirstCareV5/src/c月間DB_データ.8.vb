' Merges newly created or moved monthly schedule entries into an existing month list, and checks a
' list for overlapping times. 月間DBリストのマージ first decides, entry by entry, which existing items are
' replaced or kept. It edits both lists in place and appends the surviving new items to the
' existing list. It then copies per-month addition and reduction settings from the first new item
' onto matching existing items, using the two private helpers for initial-visit additions.
' Is期間の重複チェック stands alone: it turns each entry into a time window and reports the first
' overlapping pair.
Imports FCLib
Partial Public Class c月間DB_データ
    Implements IComparable
    Implements I介護スケジュール_初回加算

#Region "自費関係　サービス種類=99"
#End Region

    ''' <summary>
    ''' Both lists change in place: entries leave iOrg, kept duplicates leave iNew, and the rest of
    ''' iNew is appended to iOrg. An empty i変更前の曜日 means a new schedule or a single-entry edit. An
    ''' empty i変更後の曜日リスト means a drag, where the day-of-month marks below decide instead of
    ''' weekdays.
    ''' </summary>
    Public Shared Sub 月間DBリストのマージ(
            ByVal i変更前の曜日 As String,
            i変更前の参考データ As c月間DB_データ,
            i変更後の曜日リスト As List(Of String),
            ByRef iOrg月間DBリスト As List(Of c月間DB_データ),
            ByRef iNew月間DBリスト As List(Of c月間DB_データ))

        Dim removeList As New List(Of c月間DB_データ)
        ' Despite its name, addList collects new entries that are dropped from iNew rather than
        ' added.
        Dim addList As New List(Of c月間DB_データ)
        ' Indexed by day of month (1 to 31, index 0 unused), this marks each day that already
        ' receives a new entry.
        Dim to削除スケジュールDayList(31) As Boolean
        For Each chk1 As c月間DB_データ In iNew月間DBリスト
            to削除スケジュールDayList(FCLib.fc.d日付関係.日付D_Int(chk1.サービス開始日時)) = True
        Next

        Dim 変更前の参考_中山間事業所 As String = i変更前の参考データ.対象_XX_中山間地域事業所加算
        Dim 変更前の参考_中山間利用者 As String = i変更前の参考データ.対象_XX_中山間地域利用者加算
        For Each orgD As c月間DB_データ In iOrg月間DBリスト
            Dim 変更前のバックアップ As New c月間DB_データ
            Dim res中断します As Boolean = False    '	同一月内のスケジュール日を個別に削除する場合。
            '----------------------------------------------
            With 変更前のバックアップ
                ' The backup starts as a copy of the reference entry, so it can be compared with
                ' each existing entry as if it sat on that entry's day.
                .Clone(i変更前の参考データ)
                ' For single-day entries only the date moves to orgD's day and the reference times
                ' are kept. Period schedules other than small-scale short stays are compared
                ' unchanged.
                If (i変更前の参考データ.Is期間あり_スケジュール = False) OrElse (i変更前の参考データ.Is小規模系短期利用スケジュール) Then
                    '日付だけを参考時間へ
                    Dim y As Integer = FCLib.fc.d日付関係.西暦Y_Int(orgD.サービス開始日時)
                    Dim m As Integer = FCLib.fc.d日付関係.西暦M_Int(orgD.サービス開始日時)
                    Dim d As Integer = FCLib.fc.d日付関係.日付D_Int(orgD.サービス開始日時)
                    Dim hm As String = ""
                    hm = FCLib.fc.d日付関係.時間HM(.サービス開始日時)
                    .サービス開始日時 = FCLib.DateJp.CDate(DateSerial(y, m, d) & " " & hm)
                    ' Times are compared as hour-minute strings, and an end earlier than the start
                    ' means the slot crosses midnight, so the end goes on the next day. For
                    ' example, reference 22:00-06:00 on orgD's 15th gives the 15th 22:00 to the
                    ' 16th 06:00. On the 31st, DateSerial rolls day 32 into the next month.
                    If (hm > FCLib.fc.d日付関係.時間HM(.サービス終了日時)) Then d += 1
                    hm = FCLib.fc.d日付関係.時間HM(.サービス終了日時)
                    .サービス終了日時 = FCLib.DateJp.CDate(DateSerial(y, m, d) & " " & hm)
                    ' Self-pay prices are taken from orgD, so a price difference alone does not
                    ' prevent the match.
                    .対象_99_単価本体 = orgD.対象_99_単価本体
                    .対象_99_単価 = orgD.対象_99_単価
                End If
            End With
            '----------------------------------------------
            Dim res該当曜日及び時間確定 As Boolean = False
            ' The last argument is True whenever weekdays were given or the reference is not an
            ' out-of-insurance entry.
            Dim flgスケジュール一致 As Boolean = orgD.Equals_スケジュール一致(変更前のバックアップ, True, False, ((i変更後の曜日リスト.Count > 0) OrElse (Not 変更前のバックアップ.Is保険外_スケジュール)))
            If flgスケジュール一致 Then
                res該当曜日及び時間確定 = True
                ' A matched entry only becomes a replacement candidate if its weekday is among the
                ' new weekdays (weekday edit) or its day already gets a new entry (drag).
                If (i変更後の曜日リスト.Count > 0) Then
                    Dim 変更前の曜日有り As Boolean = False
                    For Each 曜日 As String In i変更後の曜日リスト
                        If (fc.d日付関係.曜日_String(orgD.サービス開始日時) = 曜日) Then
                            res中断します = True
                            Exit For
                        End If
                    Next
                Else
                    'ドラッグ処理なので、変更後の曜日リストは０だ。to削除スケジュールDayList()で判断。
                    If (to削除スケジュールDayList(fc.d日付関係.日付D_Int(orgD.サービス開始日時))) Then
                        res中断します = True
                    End If
                End If
            End If
            If (res中断します) Then
                '格納先リストはremove list
                'コピー先に別曜日スケジュールあり

                For Each newD As c月間DB_データ In iNew月間DBリスト
                    Dim b同日スケジュールあり As Boolean = False
                    If ("" <> i変更前の曜日) Then
                        If (FCLib.fc.d日付関係.曜日_String(orgD.サービス開始日時) = i変更前の曜日) Then
                            If (FCLib.fc.d日付関係.日付D_Int(newD.サービス開始日時) = FCLib.fc.d日付関係.日付D_Int(orgD.サービス開始日時)) Then
                                b同日スケジュールあり = True
                            End If
                        End If
                    Else
                        '新規スケジュール作成
                        If (FCLib.fc.d日付関係.日付D_Int(newD.サービス開始日時) = FCLib.fc.d日付関係.日付D_Int(orgD.サービス開始日時)) Then
                            b同日スケジュールあり = True
                        End If
                    End If
                    If (b同日スケジュールあり) Then
                        ' orgD is kept only if all of these hold: equal schedules, no medical
                        ' field changes (checked only under the debug flag), no XX field changes,
                        ' and the same satellite. Then the new duplicate is dropped and orgD keeps
                        ' its key. Otherwise orgD is removed and the new entry replaces it.
                        If (orgD.Equals_スケジュール一致(newD, False, False, False)) Then        'ドラッグ等
                            Dim resフィールド一致が必要な項目に一致無し As Boolean = False
                            If (mWelnolio_PropIni.IsDebug_訪問看護_医療保険) Then
                                If (orgD._医療_月間DB_データ IsNot Nothing) AndAlso (newD._医療_月間DB_データ IsNot Nothing) Then
                                    Dim l_msgs As List(Of String) = orgD._医療_月間DB_データ.Getフィールド更新情報(newD._医療_月間DB_データ)
                                    If (l_msgs IsNot Nothing) Then
                                        resフィールド一致が必要な項目に一致無し = True
                                    End If
                                End If
                            End If
                            If (resフィールド一致が必要な項目に一致無し) Then
                            Else
                                If (False = orgD.is対象XXフィールド更新(newD)) Then
                                    If (orgD.FK_サテライト = newD.FK_サテライト) Then
                                        GoTo ADD_RP
                                    Else
                                    End If
                                Else
                                End If
                            End If
                        End If

                        removeList.Add(orgD)
                        GoTo NEXT_orgD
ADD_RP:
                        addList.Add(newD)
NEXT_orgD:
                        '同一時間は１つだけ
                        Exit For
                    End If
                Next
            Else
                ' For an entry that is not a replacement candidate, when a previous weekday is
                ' given, only entries on that weekday are touched.
                If ("" <> i変更前の曜日) Then
                    If (i変更前の曜日 = FCLib.fc.d日付関係.曜日_String(orgD.サービス開始日時)) Then
                        If (flgスケジュール一致) Then
                            removeList.Add(orgD)
                        Else
                            ' An unmatched entry on the old weekday stays. The loop drops from
                            ' iNew the first new entry on that weekday that is not a duplicate of
                            ' it.
                            If (orgD.Is期間あり_スケジュール OrElse (orgD.Is小規模多機能_宿泊スケジュール)) Then
                            Else
                                For Each newD As c月間DB_データ In iNew月間DBリスト
                                    If (i変更前の曜日 = FCLib.fc.d日付関係.曜日_String(newD.サービス開始日時)) Then
                                        ' A new entry counts as a duplicate only when the first
                                        ' two characters of the type are equal, the times overlap,
                                        ' and the self-pay price or service code is equal.
                                        ' Adjacent slots such as 10:00-11:00 and 11:00-12:00 do
                                        ' not overlap, so they differ.
                                        Dim res無し扱い As Boolean = True
                                        If (Mid(newD.対象_サービス種類, 1, 2) <> Mid(orgD.対象_サービス種類, 1, 2)) Then
                                            res無し扱い = False
                                        ElseIf (newD.サービス終了日時 <= orgD.サービス開始日時) Then
                                            res無し扱い = False
                                        ElseIf (orgD.サービス終了日時 <= newD.サービス開始日時) Then
                                            res無し扱い = False
                                        Else
                                        End If
                                        If res無し扱い Then
                                            If (newD.Is保険外_スケジュール) Then
                                                If (newD.対象_99_単価 <> orgD.対象_99_単価) Then
                                                    res無し扱い = False
                                                End If
                                            Else
                                                If (newD.対象_サービスコード <> orgD.対象_サービスコード) Then
                                                    res無し扱い = False
                                                End If
                                            End If
                                        End If
                                        If (res無し扱い) Then
                                        Else
                                            addList.Add(newD)
                                            Exit For
                                        End If
                                    End If
                                Next
                            End If
                        End If
                    End If
                '	別パターンも考慮
                Else
                    ' Without a previous weekday, only the existing entry with the reference's
                    ' update key is removed, so its replacement comes from iNew.
                    If (i変更前の参考データ.更新キー = orgD.更新キー) Then
                        removeList.Add(orgD)
                    Else
                    End If
                End If
            End If
        Next
        '	********************************************************************************************************
        '	org月間DBリストに削除スケジュールと追加(入替)スケジュール
        '-------------
        For Each xD As c月間DB_データ In removeList
            iOrg月間DBリスト.Remove(xD)
        Next
        '-------------
        For Each xD As c月間DB_データ In addList
            iNew月間DBリスト.Remove(xD)
        Next
        '-------------
        For Each newD As c月間DB_データ In iNew月間DBリスト
            ' xD is the same object as newD. Clearing PK_XX居宅月間 and taking FK_XXメイン and FK_利用者
            ' from the reference therefore also changes the entry still held by iNew.
            Dim xD As c月間DB_データ = newD
            xD.PK_XX居宅月間 = ""
            xD.FK_XXメイン = i変更前の参考データ.FK_XXメイン
            xD.FK_利用者 = i変更前の参考データ.FK_利用者
            iOrg月間DBリスト.Add(xD)
        Next
        '------------------------------------------------------------
        If (0 < iNew月間DBリスト.Count) Then
            ' The first remaining new entry is the model for the settings copied below. It is now
            ' also in iOrg, so it is matched against itself too.
            Dim data As c月間DB_データ = iNew月間DBリスト.Item(0)
            If (PropIni.IsDebug_訪問介護_初回加算_新対応) Then
                If ((11 = fc.ToInt(data.対象_サービス種類)) OrElse (61 = fc.ToInt(data.対象_サービス種類))) Then
                    '（訪問介護以外については未対応）
                    If (2 = fc.ToInt(data.対象_11_初回加算)) Then
                        ' When the model has addition value 2 and there are several new entries,
                        ' every same-type, same-provider 11/61 entry gets "1.なし" and only the
                        ' earliest start gets "2.あり". For example, with entries on the 3rd, 10th
                        ' and 17th, only the 3rd keeps the addition.
                        If (2 <= iNew月間DBリスト.Count) Then
                            Dim first2 As c月間DB_データ = Nothing
                            For Each d As c月間DB_データ In iOrg月間DBリスト
                                If ((11 = fc.ToInt(d.対象_サービス種類)) OrElse (61 = fc.ToInt(d.対象_サービス種類))) Then
                                    If (Mid(data.対象_サービス種類, 1, 2) = Mid(d.対象_サービス種類, 1, 2)) AndAlso (data.FK_サービス事業所 = d.FK_サービス事業所) Then
                                        If (first2 Is Nothing) Then first2 = d
                                        If (d.サービス開始日時 < first2.サービス開始日時) Then first2 = d
                                        d.対象_11_初回加算 = "1.なし"
                                    Else
                                    End If
                                End If
                            Next
                            If (Nothing IsNot first2) Then first2.対象_11_初回加算 = "2.あり"
                        Else
                            ' With one new entry, all other same-type, same-provider entries with
                            ' a different start lose the addition, so it stays only on the new
                            ' entry.
                            For Each d As c月間DB_データ In iOrg月間DBリスト
                                If ((11 = fc.ToInt(d.対象_サービス種類)) OrElse (61 = fc.ToInt(d.対象_サービス種類))) Then
                                    If (Mid(data.対象_サービス種類, 1, 2) = Mid(d.対象_サービス種類, 1, 2)) AndAlso (data.FK_サービス事業所 = d.FK_サービス事業所) Then
                                        If (d.サービス開始日時 <> data.サービス開始日時) Then
                                            d.対象_11_初回加算 = "1.なし"
                                        Else
                                        End If
                                    Else
                                    End If
                                Else
                                End If
                            Next
                        End If
                    End If
                End If
            Else
            End If
            '------------------------------------------------------------
            Dim flg中山間地_利用者_chk中断 As Boolean = False
            ' Asks once, at the first same-provider, same-type entry whose user addition differs
            ' from data. Answering No sets the flag, so below only entries with exactly data's
            ' times take its user addition.
            If (PropIni.IsDebug_中山間利用者加算設定ダイアログ表示) Then
                For Each d As c月間DB_データ In iOrg月間DBリスト
                    If (d.Is中山間地域利用者 <> data.Is中山間地域利用者) AndAlso (d.FK_サービス事業所 = data.FK_サービス事業所) AndAlso (Mid(d.対象_サービス種類, 1, 2) = Mid(data.対象_サービス種類, 1, 2)) Then
                        Dim str当月間DBデータ_の利用者加算 As String = "「なし」"
                        If (data.Is中山間地域利用者) Then
                            str当月間DBデータ_の利用者加算 = "「あり」"
                        End If
                        If (MsgBox("この中山間利用者加算" & str当月間DBデータ_の利用者加算 & "を、スケジュール全体に反映しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No) Then
                            flg中山間地_利用者_chk中断 = True
                        Else
                        End If
                        Exit For
                    Else
                    End If
                Next
            End If
            Dim cd種類 As Integer = fc.ToInt(data.対象_サービス種類)
            ' Only these service types, plus codes beginning A1, A2, A5 or A6, have settings
            ' spread to the other entries of the same type and provider.
            If (11 = cd種類) OrElse (12 = cd種類) OrElse (13 = cd種類) OrElse (14 = cd種類) OrElse (15 = cd種類) OrElse (16 = cd種類) OrElse (17 = cd種類) OrElse
                    (61 = cd種類) OrElse (62 = cd種類) OrElse (63 = cd種類) OrElse (64 = cd種類) OrElse (65 = cd種類) OrElse (66 = cd種類) OrElse (67 = cd種類) OrElse
                    (71 = cd種類) OrElse
                    (73 = cd種類) OrElse
                    (76 = cd種類) OrElse (77 = cd種類) OrElse (78 = cd種類) OrElse
                    ("A1" = Mid(data.対象_サービス種類, 1, 2)) OrElse ("A2" = Mid(data.対象_サービス種類, 1, 2)) OrElse
                    ("A5" = Mid(data.対象_サービス種類, 1, 2)) OrElse ("A6" = Mid(data.対象_サービス種類, 1, 2)) Then
                For Each orgD As c月間DB_データ In iOrg月間DBリスト
                    With orgD
                        If (Mid(.対象_サービス種類, 1, 2) = Mid(data.対象_サービス種類, 1, 2)) AndAlso (.FK_サービス事業所 = data.FK_サービス事業所) Then
                            If (71 = cd種類) Then
                                .対象_71_夜間訪問_市町村独自加算 = data.対象_71_夜間訪問_市町村独自加算
                                Dim res介護2 As Boolean = 0 < InStr(data.対象_サービスコード名称, "介護Ⅱ")
                                If (res介護2) Then
                                    ' The same-building reduction is copied only if data has no
                                    ' pro-rate start day (Null2Int gives 0) or both pro-rate days
                                    ' match the target entry. Entries with other pro-rate ranges
                                    ' keep their own value.
                                    Dim day開始日_参考 As Integer = FCLib.mAdo.Null2Int(data.対象_XX_日割開始日)
                                    Dim day終了日_参考 As Integer = FCLib.mAdo.Null2Int(data.対象_XX_日割終了日)
                                    Dim res更新OK As Boolean = False
                                    If (0 = day開始日_参考) Then
                                        res更新OK = True
                                    Else
                                        If day開始日_参考 = .対象_XX_日割開始日 Then
                                            If (day終了日_参考 = .対象_XX_日割終了日) Then
                                                res更新OK = True
                                            Else
                                            End If
                                        Else
                                        End If
                                    End If
                                    If (res更新OK) Then
                                        .対象_XX_同一建物居住減算_20人以上or50人以上 = data.対象_XX_同一建物居住減算_20人以上or50人以上
                                    Else
                                    End If
                                End If
                            Else
                                Select Case cd種類
                                    Case 73, 76, 77
                                        .対象_7X_小規模多機能_市町村独自加算 = data.対象_7X_小規模多機能_市町村独自加算
                                        If (76 = cd種類) Then
                                            .対象_XX_中山間地域事業所加算 = data.対象_XX_中山間地域事業所加算
                                            If ((.サービス開始日時 = data.サービス開始日時) AndAlso (.サービス終了日時 = data.サービス終了日時)) OrElse (Not flg中山間地_利用者_chk中断) Then
                                                .対象_XX_中山間地域利用者加算 = data.対象_XX_中山間地域利用者加算
                                            End If
                                            ' The same pro-rate rule as for type 71 decides
                                            ' whether both reduction fields are copied.
                                            Dim day開始日_参考 As Integer = FCLib.mAdo.Null2Int(data.対象_XX_日割開始日)
                                            Dim day終了日_参考 As Integer = FCLib.mAdo.Null2Int(data.対象_XX_日割終了日)
                                            Dim res更新OK As Boolean = False
                                            If (0 = day開始日_参考) Then
                                                res更新OK = True
                                            Else
                                                If day開始日_参考 = .対象_XX_日割開始日 Then
                                                    If (day終了日_参考 = .対象_XX_日割終了日) Then
                                                        res更新OK = True
                                                    Else
                                                    End If
                                                Else
                                                End If
                                            End If
                                            If (res更新OK) Then
                                                .対象_XX_同一建物居住減算 = data.対象_XX_同一建物居住減算
                                                .対象_XX_同一建物居住減算_20人以上or50人以上 = data.対象_XX_同一建物居住減算_20人以上or50人以上
                                            Else
                                            End If
                                        Else
                                        End If
                                    Case Else
                                        .対象_XX_中山間地域事業所加算 = data.対象_XX_中山間地域事業所加算
                                        If ((.サービス開始日時 = data.サービス開始日時) AndAlso (.サービス終了日時 = data.サービス終了日時)) OrElse (Not flg中山間地_利用者_chk中断) Then
                                            .対象_XX_中山間地域利用者加算 = data.対象_XX_中山間地域利用者加算
                                        End If
                                        ' Initial additions for home help and nursing are copied
                                        ' by the helpers, which check the service type themselves.
                                        expand訪問介護_初回加算_月内のスケジュール(.対象_サービス種類, orgD, data)
                                        expand訪問看護_初回加算_月内のスケジュール(.対象_サービス種類, orgD, data)
                                End Select
                            End If
                            '------------------------------------------------------------
                            Select Case cd種類
                                Case 15, 78
                                    ' Only types 15 and 78 share the ADL value and its measurement
                                    ' date across the month.
                                    .対象_通所_ADL値 = data.対象_通所_ADL値
                                    .対象_通所_ADL値測定日 = data.対象_通所_ADL値測定日
                                Case Else
                            End Select
                            Select Case cd種類
                                Case 14, 16
                                    .VISIT登録番号 = data.VISIT登録番号
                                Case Else
                            End Select
                        End If
                    End With
                Next
            End If
        End If
        '-------------
        c月間DB_データ.s_delete月間DBデータ_リストの通所系同日重複スケジュール(iOrg月間DBリスト)
    End Sub
    ''' <summary>
    ''' Acts only for type prefixes 11, 61, A1 and A2. When the new initial-addition handling is on,
    ''' nothing is copied, because the merge already set these values above. Otherwise the new
    ''' entry's value is copied, plus the pattern for A2.
    ''' </summary>
    Private Shared Sub expand訪問介護_初回加算_月内のスケジュール(syurui As String,
            ByRef 月内の既存スケジュール As c月間DB_データ, ByRef 新規のスケジュール As c月間DB_データ)
        syurui = Mid(syurui, 1, 2)
        Select Case syurui
            Case "11"
            Case "61"
            Case "A1"
            Case "A2"
            Case Else
                Exit Sub
        End Select
        If (PropIni.IsDebug_訪問介護_初回加算_新対応) Then
        Else
            月内の既存スケジュール.対象_11_初回加算 = 新規のスケジュール.対象_11_初回加算
            If (syurui = "A2") Then
                月内の既存スケジュール.対象_訪問_初回加算_パターン = 新規のスケジュール.対象_訪問_初回加算_パターン
            Else
            End If
        End If
    End Sub
    Private Shared Sub expand訪問看護_初回加算_月内のスケジュール(syurui As String,
             ByRef 月内の既存スケジュール As c月間DB_データ, ByRef 新規のスケジュール As c月間DB_データ)
        ' Copies the nursing initial addition for types 13 and 63 only when neither entry carries
        ' medical-insurance data.
        If (月内の既存スケジュール._医療_月間DB_データ IsNot Nothing) Then
        ElseIf (新規のスケジュール._医療_月間DB_データ IsNot Nothing) Then
        Else
            syurui = Mid(syurui, 1, 2)
            Select Case syurui
                Case "13"
                Case "63"
                Case Else
                    Exit Sub
            End Select
            月内の既存スケジュール.対象_13_初回加算 = 新規のスケジュール.対象_13_初回加算
        End If
    End Sub
    ''' <summary>
    ''' Returns True with the first overlapping pair in the output parameters, or False with both
    ''' set to Nothing. Each pair is tested in both orders, and an entry never meets itself because
    ''' equal update keys are skipped.
    ''' </summary>
    Public Shared Function Is期間の重複チェック(ByRef i月間DB_リスト As List(Of c月間DB_データ),
                                           ByRef o重複1_スケジュール As c月間DB_データ, ByRef o重複2_スケジュール As c月間DB_データ,
                                           Optional iIs小規模_宿泊_初期加算チェック As Boolean = False) As Boolean
        Diagnostics.Debug.Print("期間の重複チェックでは、他の期間ものもチェックから除外すべき？")
        '-----------------------------------------------------
        o重複1_スケジュール = Nothing
        o重複2_スケジュール = Nothing
        '-----------------------------------------------------
        For Each mainD As c月間DB_データ In i月間DB_リスト
            ' Welfare equipment and night-visit basic entries never take part. 7X initial-add rows
            ' and small-scale stays take part only when the optional flag is set.
            If (mainD.Is福祉用具) OrElse (mainD.Is夜間訪問_基本) Then
                Continue For
            ElseIf (iIs小規模_宿泊_初期加算チェック = False) And (mainD.Is地域密着型_7X_初期加算行 OrElse mainD.Is小規模多機能_宿泊スケジュール) Then
                Continue For
            Else
            End If
            ' Type 99 entries are checked only when their check setting begins with "2".
            If (99 = fc.ToInt(mainD.対象_サービス種類)) AndAlso ("2" <> Mid(mainD.対象_99_時間重複チェック, 1, 1)) Then Continue For
            Dim サービス開始日時 As Date = mainD.サービス開始日時
            Dim サービス終了日時 As Date = mainD.サービス終了日時
            ' For a period, the outer entry covers only the inner days: from 00:00 the day after
            ' the start to 23:59:59 the day before the end. For example, the 5th to the 8th
            ' becomes the 6th 00:00 to the 7th 23:59:59. The 5th to the 6th inverts, so it
            ' collapses to a zero-length window at its original start.
            If (mainD.Is期間あり_スケジュール) Then
                サービス開始日時 = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(mainD.サービス開始日時), FCLib.fc.d日付関係.西暦M_Int(mainD.サービス開始日時), FCLib.fc.d日付関係.日付D_Int(mainD.サービス開始日時) + 1)
                サービス終了日時 = FCLib.DateJp.CDate(DateSerial(FCLib.fc.d日付関係.西暦Y_Int(mainD.サービス終了日時), FCLib.fc.d日付関係.西暦M_Int(mainD.サービス終了日時), FCLib.fc.d日付関係.日付D_Int(mainD.サービス終了日時) - 1) & " 23:59:59")
                If (サービス開始日時 > サービス終了日時) Then
                    サービス開始日時 = mainD.サービス開始日時
                    サービス終了日時 = サービス開始日時
                End If
            End If
            ' A transport boarding entry counts as a 5-minute window from its start.
            If (mainD.Is通院乗降) Then
                サービス終了日時 = DateAdd(DateInterval.Minute, 5, サービス開始日時)
            End If
            If mainD.Is地域密着型_7X_初期加算行 Then
                サービス開始日時 = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(mainD.サービス開始日時), FCLib.fc.d日付関係.西暦M_Int(mainD.サービス開始日時), FCLib.fc.d日付関係.日付D_Int(mainD.サービス開始日時))
                サービス終了日時 = FCLib.DateJp.CDate(DateSerial(FCLib.fc.d日付関係.西暦Y_Int(mainD.サービス終了日時), FCLib.fc.d日付関係.西暦M_Int(mainD.サービス終了日時), FCLib.fc.d日付関係.日付D_Int(mainD.サービス終了日時)) & " 23:59:59")
            Else
            End If
            For Each subD As c月間DB_データ In i月間DB_リスト
                ' Pairs of two 7X initial-add rows (when the flag is set) or of two stays fall
                ' through to the time test. A pair mixing one of those with any other kind is
                ' skipped.
                If (mainD.更新キー = subD.更新キー) Then
                    Continue For
                ElseIf (subD.Is福祉用具) OrElse (subD.Is夜間訪問_基本) Then
                    Continue For
                ElseIf (iIs小規模_宿泊_初期加算チェック And (mainD.Is地域密着型_7X_初期加算行 And subD.Is地域密着型_7X_初期加算行)) OrElse
                        (mainD.Is小規模多機能_宿泊スケジュール And subD.Is小規模多機能_宿泊スケジュール) Then
                ElseIf (mainD.Is地域密着型_7X_初期加算行 OrElse mainD.Is小規模多機能_宿泊スケジュール) OrElse
                    (subD.Is地域密着型_7X_初期加算行 OrElse subD.Is小規模多機能_宿泊スケジュール) Then
                    Continue For
                Else
                End If
                If (99 = fc.ToInt(subD.対象_サービス種類)) AndAlso ("2" <> Mid(subD.対象_99_時間重複チェック, 1, 1)) Then Continue For
                Dim サービス開始日時_sub As Date = subD.サービス開始日時
                Dim サービス終了日時_sub As Date = subD.サービス終了日時
                ' The inner entry of a pair keeps its whole first and last days, from 00:00 on the
                ' start day to 23:59:59 on the end day.
                If (subD.Is期間あり_スケジュール) Then
                    サービス開始日時_sub = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(subD.サービス開始日時), FCLib.fc.d日付関係.西暦M_Int(subD.サービス開始日時), FCLib.fc.d日付関係.日付D_Int(subD.サービス開始日時))
                    サービス終了日時_sub = FCLib.DateJp.CDate(DateSerial(FCLib.fc.d日付関係.西暦Y_Int(subD.サービス終了日時), FCLib.fc.d日付関係.西暦M_Int(subD.サービス終了日時), FCLib.fc.d日付関係.日付D_Int(subD.サービス終了日時)) & " 23:59:59")
                    If (サービス開始日時_sub > サービス終了日時_sub) Then
                        サービス開始日時_sub = subD.サービス開始日時
                        サービス終了日時_sub = サービス開始日時_sub
                    End If
                End If
                If subD.Is通院乗降 Then
                    サービス終了日時_sub = DateAdd(DateInterval.Minute, 5, サービス開始日時_sub)
                End If
                If subD.Is地域密着型_7X_初期加算行 Then
                    サービス開始日時_sub = DateSerial(FCLib.fc.d日付関係.西暦Y_Int(subD.サービス開始日時), FCLib.fc.d日付関係.西暦M_Int(subD.サービス開始日時), FCLib.fc.d日付関係.日付D_Int(subD.サービス開始日時))
                    サービス終了日時_sub = FCLib.DateJp.CDate(DateSerial(FCLib.fc.d日付関係.西暦Y_Int(subD.サービス終了日時), FCLib.fc.d日付関係.西暦M_Int(subD.サービス終了日時), FCLib.fc.d日付関係.日付D_Int(subD.サービス終了日時)) & " 23:59:59")
                Else
                End If
                ' Windows are half-open, so touching windows do not overlap. For example,
                ' 10:00-11:00 against 11:00-12:00 passes none of the three tests, while a
                ' zero-length window at 10:30 inside 10:00-11:00 is caught by the first test.
                If (サービス開始日時_sub <= サービス開始日時) AndAlso (サービス開始日時 < サービス終了日時_sub) Then
                ElseIf (サービス開始日時_sub < サービス終了日時) AndAlso (サービス終了日時 <= サービス終了日時_sub) Then
                ElseIf (サービス開始日時 <= サービス開始日時_sub) AndAlso (サービス開始日時_sub < サービス終了日時) Then
                Else
                    Continue For
                End If
                o重複1_スケジュール = mainD
                o重複2_スケジュール = subD
                Return True
            Next
        Next
        Return False
    End Function
End Class
