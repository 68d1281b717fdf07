' Builds and drives a list of monthly service results and their 加減算 settings. s_make全利用者リスト reads
' the month's per-user monthly records and the matching monthly schedules, filters them by the
' selected service type and by the mode in Run.PageNo, and turns them into rows in m全利用者_一覧リスト.
' Mode 0 gives one row per schedule on one day, mode 1 one row per schedule of the selected user
' across the month, mode 2 one row per day and mode 3 one row per user, each carrying its
' schedules. The date, month, service type and 居宅/予防 handlers first ask the base class whether to
' save, then either reload through s_データ読込み or put the control back. mカラム開始Index pages the columns
' one step at a time, and mIsIgnoreEvent silences handlers while the code itself resets a control.
Imports FirstCareV7
Imports FCLib

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス
    ''' <summary>
    ''' Index of the first column shown. The step buttons treat nine columns as visible, so stepping
    ''' keeps it between 0 and the item count minus 9; for example, 12 items allow indexes 0 to 3.
    ''' </summary>
    Dim mカラム開始Index As Integer
    ''' <summary>
    ''' Buttons whose caption the radio handler switches between "一括設定" and "一括解除".
    ''' </summary>
    Dim m一括Button() As Button
    ''' <summary>
    ''' Rows built by s_make全利用者リスト, replaced by a new list on each call and sorted ascending at the
    ''' end.
    ''' </summary>
    Dim m全利用者_一覧リスト As List(Of c一覧表示_データクラス)
    ''' <summary>
    ''' Value the date and month handlers restore when the user cancels at the save prompt; it is
    ''' updated only after a reload has run.
    ''' </summary>
    Dim m元に戻すための対象年月日 As Date

    ''' <summary>
    ''' Set while the code itself changes the date or month control, so a handler call caused by
    ''' that change returns at once instead of prompting and reloading again.
    ''' </summary>
    Dim mIsIgnoreEvent As Boolean

    ''' <summary>
    ''' Both queries share one sequential Ado object, and the whole build runs inside the
    ''' wait-cursor Using, so the early exit below also disposes it.
    ''' </summary>
    Private Sub s_make全利用者リスト()
        Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1._ShowAllButton(False)
        Me.m全利用者_一覧リスト = New List(Of c一覧表示_データクラス)
        Me.表示データリスト = New List(Of c一覧表示_データクラス)

        ' Keyed by PK_XXメイン and filled only from records of _p対象年月. Schedules are kept later only
        ' when their FK_XXメイン is a key here, so this acts as the set of monthly records in scope.
        Dim Dic月間DB対象外のUKey As New Dictionary(Of String, c請求_月単位情報)()

        Dim Dic月別別表示List As New Dictionary(Of String, Dictionary(Of String, c月間DB_データ))()

        Using (New cWaitカーソル(Run.メインフレームForm, True))
            Dim cAdo順次 As FCLib.cAdo = fc.AdoObj_Seq
            For Each cLoop1 As FCLib.cAdo In New SelectAll("T_実績管理_月単位情報", String.Format("[実績_対象年月] = '{0}'", _p対象年月), "", cAdo順次)
                Dim c移動情報対象月単位分 As c請求_月単位情報 = New c請求_月単位情報("", 0)
                c移動情報対象月単位分.LoadData_Ado(cLoop1, FCLib.en.プランまたは実績.実績)
                ' Users whose cache entry is not IsYuko are skipped here, so their schedules find
                ' no monthly record and drop out as well.
                If (mCashManager.Get利用者情報(c移動情報対象月単位分.FK_利用者).IsYuko = False) Then Continue For
                Dim cWork月単位情報データ As c請求_月単位情報 = Nothing
                ' On a repeated PK_XXメイン, the first loaded record is kept.
                If (Dic月間DB対象外のUKey.TryGetValue(c移動情報対象月単位分.PK_XXメイン, cWork月単位情報データ) = False) Then
                    Dic月間DB対象外のUKey.Add(c移動情報対象月単位分.PK_XXメイン, c移動情報対象月単位分)
                End If
            Next

            Dim sql_select_from_where As String = ""
            ' Two-digit code; "00" means no type is selected, which leaves the where prefix empty
            ' so only the date and user conditions apply.
            Dim int選択中_サービス種類 As String = Format(f_get選択中_サービス種類(), "00")
            If ("00" <> int選択中_サービス種類) Then
                ' With 居宅 selected, the filter uses the code itself; with 予防, it uses the code
                ' mapped by Get居宅To予防_サービス種類.
                If (Me.クライアントForm.MyBtn居宅._MyIs選択状態 OrElse Me.クライアントForm.MyBtn予防._MyIs選択状態) Then
                    If (Me.クライアントForm.MyBtn居宅._MyIs選択状態) Then
                        ' Only the first two characters of 対象_サービス種類 are compared, so every row
                        ' sharing that prefix matches.
                        sql_select_from_where = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}') And ", int選択中_サービス種類)
                    Else 'et.MyBtn予防._MyIs選択状態
                        Dim 居宅サービス種類 As String = c請求_基本.Get居宅To予防_サービス種類(int選択中_サービス種類)
                        Dim 追加したサービス種類 As List(Of String) = New List(Of String)()
                        If ("11" = int選択中_サービス種類) Then
                            追加したサービス種類.Add("A1")
                        ElseIf ("15" = int選択中_サービス種類) Then
                            追加したサービス種類.Add("A5")
                        End If
                        '被り除去
                        If (居宅サービス種類 = int選択中_サービス種類) Then
                            ' When the mapping returns the selected code unchanged, the prefix
                            ' instead keeps only rows whose 更新キー is null.
                            sql_select_from_where = String.Format("([更新キー] Is Null) And ")
                        ElseIf (0 = 追加したサービス種類.Count) Then
                            '通所介護はA1も抽出
                            sql_select_from_where = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}') And ", 居宅サービス種類)
                        Else
                            追加したサービス種類.Insert(0, 居宅サービス種類)
                            ' For 11 and 15, the mapped code is placed first and A1 or A5 follows,
                            ' e.g. 15 gives {mapped 15, "A5"}.
                            sql_select_from_where = createQuerySearchJigyoService(追加したサービス種類.ToArray)
                        End If
                    End If
                Else
                    ' With neither button selected, both the selected code and its mapped
                    ' counterpart are searched, plus A1 for 11 and A5 for 15 or 78.
                    Dim 追加したサービス種類 As List(Of String) = New List(Of String)()
                    If ("11" = int選択中_サービス種類) Then
                        追加したサービス種類.Add("A1")
                    ElseIf ("15" = int選択中_サービス種類) Then
                        追加したサービス種類.Add("A5")
                    ElseIf ("78" = int選択中_サービス種類) Then
                        '事業所表示も78を対象に検索.FirstCareのは79表示だが混乱防止.
                        追加したサービス種類.Add("A5")
                    End If
                    If (0 < 追加したサービス種類.Count) Then
                        追加したサービス種類.Insert(0, int選択中_サービス種類)
                        ' For 78, the list becomes {"78", the Get居宅To予防_サービス種類 result of the For78
                        ' mapping, "A5"}; for 11, it becomes {"11", mapped 11, "A1"}.
                        If ("78" = int選択中_サービス種類) Then
                            追加したサービス種類.Insert(1, c請求_基本.Get居宅To予防_サービス種類(c請求_基本.Get居宅To予防_サービス種類_For78(int選択中_サービス種類)))  '通所介護はA1も抽出
                        Else
                            追加したサービス種類.Insert(1, c請求_基本.Get居宅To予防_サービス種類(int選択中_サービス種類))
                        End If
                        sql_select_from_where = Me.createQuerySearchJigyoService(追加したサービス種類.ToArray)
                    Else
                        If ("78" = int選択中_サービス種類) Then
                            sql_select_from_where = Me.createQuerySearchJigyoService(New String() {int選択中_サービス種類, c請求_基本.Get居宅To予防_サービス種類_For78(int選択中_サービス種類)})
                        Else
                            sql_select_from_where = Me.createQuerySearchJigyoService(New String() {int選択中_サービス種類, c請求_基本.Get居宅To予防_サービス種類(int選択中_サービス種類)})
                        End If
                    End If
                End If
            End If
            ' Mode 0 limits rows to the chosen day, from that date up to 23:59:59 of the same day;
            ' the other modes take the whole of _p対象年月.
            If (0 = Run.PageNo) Then
                Dim sqlDate As String = String.Format("[サービス開始日時] Between '{0}' And '{1}'", Me.クライアントForm.date対象年月日._My日付, DateJp.CDate(fc.d日付関係.西暦YMD(Me.クライアントForm.date対象年月日._My日付) & " 23:59:59"))
                sql_select_from_where &= sqlDate
            Else
                Dim sqlDate As String = String.Format("[サービス開始日時] Between '{0}' And '{1}'", fc.d日付関係.西暦YM_Int2Date月初(_p対象年月), fc.d日付関係.月末_最終時間(fc.d日付関係.西暦YM_Int2Date月末(_p対象年月)))
                If (1 = Run.PageNo) Then
                    ' Mode 1 also narrows the rows to the selected user.
                    sql_select_from_where &= String.Format("[FK_利用者] = '{0}' And " & sqlDate, mFirstCare_共通情報.Selected利用者Key)
                ElseIf (2 = Run.PageNo) Then
                    sql_select_from_where &= sqlDate
                    ' Prebuilds one bucket per day so that each schedule has a place. p = 0 yields
                    ' key "0", and p = 1 up to the last day yields the 和暦MD text, so a 30-day
                    ' month gives 31 keys.
                    For p As Integer = 0 To fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(_p対象年月))
                        Dim Dic月別一覧 As Dictionary(Of String, c月間DB_データ) = New Dictionary(Of String, c月間DB_データ)()
                        Dim Key月 As String = "0"
                        If (1 <= p) Then
                            Key月 = fc.d日付関係.和暦MD(fc.d日付関係.西暦YM_Int2Date日指定(_p対象年月, p), False)
                        End If
                        Dic月別別表示List.Add(Key月, Dic月別一覧)
                    Next
                ElseIf (3 = Run.PageNo) Then
                    sql_select_from_where &= sqlDate

                End If
            End If

            ' Each schedule row passes the filters below in order, and a row that passes must
            ' still find its monthly record to be shown.
            For Each cLoop1 As FCLib.cAdo In New SelectAll("T_実績管理_居宅_月間", sql_select_from_where, "", cAdo順次)
                Dim c居宅_月間 As c月間DB_データ = New c月間DB_データ
                c居宅_月間.LoadData_Ado(cLoop1, FCLib.en.プランまたは実績.実績)
                ' Only schedules whose office counts as its own for the two-digit type are kept.
                If (cCashJigyosyo.Is自社_FK_事業所(Mid(c居宅_月間.対象_サービス種類, 1, 2), c居宅_月間.FK_サービス事業所) = False) Then Continue For
                If (c居宅_月間.Is地域密着型_7X_初期加算行) Then Continue For
                If (c居宅_月間.Is地域密着型_7X_減算独立行) Then Continue For
                ' Type 71 rows whose 夜間訪問 division starts with "0" are left out.
                If (71 = c居宅_月間.Intサービス種類 AndAlso "0" = Mid(c居宅_月間.対象_71_夜間訪問_サービス区分, 1, 1)) Then Continue For
                If (c居宅_月間.Is単独算定可能スケジュール) Then Continue For
                Dim cWork月単位情報データ As c請求_月単位情報 = Nothing
                ' The matched monthly record also feeds the service code recalculation below.
                If (Dic月間DB対象外のUKey.TryGetValue(c居宅_月間.FK_XXメイン, cWork月単位情報データ)) Then
                    ' In modes 0 and 1, each schedule gets its own display row.
                    If (0 = Run.PageNo OrElse 1 = Run.PageNo) Then
                        Dim 表示データ As c一覧表示_データクラス = New c一覧表示_データクラス()
                        Me.m全利用者_一覧リスト.Add(表示データ)
                        With 表示データ
                            If (0 = Run.PageNo OrElse 1 = Run.PageNo) Then
                                .利用者キャッシュデータ = mCashManager.Get利用者情報(cWork月単位情報データ.FK_利用者)
                            Else '2 = mi一覧_表示形式 '※月別
                                .利用者キャッシュデータ = mCashManager.EmptyCashRiyosya
                            End If
                            .Dis利用者名 = .利用者キャッシュデータ.simei
                            ' Shown as start-end times; a 通院乗降 schedule shows only its start time.
                            .表示用_サービス開始_終了時間 = fc.d日付関係.時間HM(c居宅_月間.サービス開始日時, False)
                            If (Not c居宅_月間.Is通院乗降) Then
                                .表示用_サービス開始_終了時間 &= "-" & fc.d日付関係.時間HM(c居宅_月間.サービス終了日時, False)
                            End If
                            .ソート用_キー_補助情報 = .表示用_サービス開始_終了時間
                            ' Mode 1 rows span the month, so the YMD date and "_" are put before
                            ' the time, which makes the sort go by date first and time second.
                            If (1 = Run.PageNo) Then
                                .ソート用_キー_補助情報 = fc.d日付関係.西暦YMD(c居宅_月間.サービス開始日時) & "_" & .ソート用_キー_補助情報
                            End If
                            '任意で、関連情報は自動再計算
                            c居宅_月間.Setサービスコード再計算(cWork月単位情報データ, mCashManager.Get利用者情報(cWork月単位情報データ.FK_利用者))

                            ' Read after the recalculation above has updated c居宅_月間, so the shown
                            ' name reflects it.
                            .表示用_サービス名称 = c居宅_月間.対象_サービスコード名称
                            .内部キー_更新キー = c居宅_月間.更新キー
                            .月間スケジュール = c居宅_月間
                            .月単位情報 = cWork月単位情報データ
                        End With
                    ElseIf (2 = Run.PageNo) Then
                        Dim Dic月別一覧 As Dictionary(Of String, c月間DB_データ) = Nothing
                        ' Mode 2 buckets each schedule by the day text of its start date. These
                        ' keys were prebuilt above, so a miss only triggers the assert and the
                        ' schedule is dropped.
                        If (Dic月別別表示List.TryGetValue(fc.d日付関係.和暦MD(c居宅_月間.サービス開始日時, False), Dic月別一覧) = True) Then

                            ' Dictionary.Add throws if the same 更新キー arrives twice in one bucket.
                            Dic月別一覧.Add(c居宅_月間.更新キー, c居宅_月間)

                        Else
                            fc._Assert(False, "Dic月別別表示Dictionaryのキー(" & fc.d日付関係.和暦MD(c居宅_月間.サービス開始日時, False) & ")が存在しない？")
                        End If
                    ElseIf (3 = Run.PageNo) Then
                        Dim Dic月別一覧 As Dictionary(Of String, c月間DB_データ) = Nothing
                        ' Mode 3 buckets each schedule by user key, creating the bucket the first
                        ' time a user appears.
                        If (Dic月別別表示List.TryGetValue(c居宅_月間.FK_利用者, Dic月別一覧) = True) Then

                            Dic月別一覧.Add(c居宅_月間.更新キー, c居宅_月間)

                        Else
                            Dic月別一覧 = New Dictionary(Of String, c月間DB_データ)()
                            Dic月別一覧.Add(c居宅_月間.更新キー, c居宅_月間)

                            Dic月別別表示List.Add(c居宅_月間.FK_利用者, Dic月別一覧)
                        End If
                    End If
                End If
            Next


            ' Each non-empty bucket becomes one row, and days with no schedules get no row.
            If (2 = Run.PageNo) Then
                For Each Kv月 As KeyValuePair(Of String, Dictionary(Of String, c月間DB_データ)) In Dic月別別表示List
                    If (0 < Kv月.Value.Count) Then
                        Dim 表示データ As c一覧表示_データクラス = New c一覧表示_データクラス()
                        Me.m全利用者_一覧リスト.Add(表示データ)
                        With 表示データ
                            .利用者キャッシュデータ = mCashManager.EmptyCashRiyosya
                            ' The day key doubles as the sort key, and the user cache is the empty
                            ' entry because a day row spans users.
                            .ソート用_キー_補助情報 = Kv月.Key
                            For Each c月_スケジュール In Kv月.Value
                                ' 内部キー_更新キー takes the 更新キー of the first schedule enumerated from
                                ' the bucket.
                                .内部キー_更新キー = c月_スケジュール.Value.更新キー
                                Exit For
                            Next
                            .Dic一行分の月間スケジュール = Kv月.Value
                        End With
                    End If
                Next
            ElseIf (3 = Run.PageNo) Then
                For Each Kv人 As KeyValuePair(Of String, Dictionary(Of String, c月間DB_データ)) In Dic月別別表示List
                    If (0 < Kv人.Value.Count) Then
                        Dim 表示データ As c一覧表示_データクラス = New c一覧表示_データクラス()
                        Me.m全利用者_一覧リスト.Add(表示データ)
                        With 表示データ
                            .利用者キャッシュデータ = mCashManager.Get利用者情報(Kv人.Key)
                            .Dis利用者名 = .利用者キャッシュデータ.simei
                            For Each c月_スケジュール In Kv人.Value
                                .内部キー_更新キー = c月_スケジュール.Value.更新キー
                                Exit For
                            Next
                            .Dic一行分の月間スケジュール = Kv人.Value

                            ' Only the first schedule in a user's bucket receives the month-level
                            ' settings, because the loop exits after one pass.
                            If (Not (Kv人.Value Is Nothing)) Then
                                For Each KvDi As KeyValuePair(Of String, c月間DB_データ) In Kv人.Value
                                    Dim iData As c月間DB_データ = KvDi.Value
                                    Dim c月単位情報データ As c請求_月単位情報 = Nothing
                                    If (Dic月間DB対象外のUKey.TryGetValue(iData.FK_XXメイン, c月単位情報データ)) Then
                                        iData.対象_13_月１回_緊急時訪問 = c月単位情報データ.対象_13_緊急時訪問
                                        ' Special management is copied only when 対象_13_特別管理 is
                                        ' non-empty, and then its 加算区分 value is the one stored;
                                        ' the 63 fields follow the same rule.
                                        If ("" <> c月単位情報データ.対象_13_特別管理) Then
                                            iData.対象_13_月１回_特別管理 = c月単位情報データ.対象_13_特別管理加算区分
                                        End If
                                        iData.対象_63_月１回_緊急時訪問 = c月単位情報データ.対象_63_緊急時訪問
                                        If ("" <> c月単位情報データ.対象_63_特別管理) Then
                                            iData.対象_63_月１回_特別管理 = c月単位情報データ.対象_63_特別管理加算区分
                                        End If

                                        ' Both 退院時共同指導加算 fields are cleared first. While the
                                        ' monthly record reports it as being calculated, only the
                                        ' field matching the schedule type, 13 or 63, is set to
                                        ' "2.あり".
                                        iData.対象_13_月１回_退院時共同指導加算_加減算設定 = ""
                                        iData.対象_63_月１回_退院時共同指導加算_加減算設定 = ""
                                        If (c月単位情報データ._pIs退院時共同指導加算を算定中) Then

                                            If (13 = iData.Intサービス種類) Then
                                                iData.対象_13_月１回_退院時共同指導加算_加減算設定 = "2.あり"
                                            ElseIf (63 = iData.Intサービス種類) Then
                                                iData.対象_63_月１回_退院時共同指導加算_加減算設定 = "2.あり"
                                            End If
                                        End If

                                    End If
                                    Exit For
                                Next
                            End If
                        End With

                    End If
                Next
            End If

            ' With no rows, the method leaves early and skips record matching and sorting; the
            ' Using still disposes the wait cursor.
            If (Me.m全利用者_一覧リスト.Count = 0) Then
                Exit Sub
            End If

            ' Bath records are attached for types 15, 72, 16 and 78. Only modes 0 and 1 load any,
            ' so in modes 2 and 3 the list stays empty and nothing is attached.
            If (15 = Me.f_get選択中_サービス種類() _
                 OrElse 72 = Me.f_get選択中_サービス種類() _
                 OrElse 16 = Me.f_get選択中_サービス種類() _
                 OrElse 78 = Me.f_get選択中_サービス種類()) Then
                Dim list入浴記録 As List(Of cデータ_入浴記録) = New List(Of cデータ_入浴記録)()
                If (0 = Run.PageNo) Then
                    list入浴記録 = Me.f_make入浴記録リストByサービス〆記録の日付に限定(en記録読込みオプション.年月日_1日, "", Me.クライアントForm.date対象年月日._My日付)
                ElseIf (1 = Run.PageNo) Then
                    list入浴記録 = Me.f_make入浴記録リストByサービス〆記録の日付に限定(en記録読込みオプション.年月_1ヶ月, mFirstCare_共通情報.Selected利用者Key, fc.d日付関係.西暦YM_Int2Date月初(_p対象年月))
                End If

                For Each itemク As c一覧表示_データクラス In Me.m全利用者_一覧リスト
                    ' Mode 0 matches by user, so every row of one user gets the same first
                    ' matching record; mode 1 matches by the day of the schedule's start.
                    For Each item As cデータ_入浴記録 In list入浴記録
                        If (0 = Run.PageNo) Then
                            If (item.FK_利用者 = itemク.利用者キャッシュデータ.PK_Key) Then
                                itemク.入浴記録データ = item
                                Exit For
                            End If
                        ElseIf (1 = Run.PageNo) Then
                            If (item.対象年月日 = fc.d日付関係.西暦YMD_Date(itemク.月間スケジュール.サービス開始日時)) Then
                                itemク.入浴記録データ = item
                                Exit For
                            End If
                        End If
                    Next
                Next
            End If

            ' Training records follow the same pattern for 15, 72 and 78, but not for 16.
            If (15 = Me.f_get選択中_サービス種類() _
                 OrElse 72 = Me.f_get選択中_サービス種類() _
                 OrElse 78 = Me.f_get選択中_サービス種類()) Then
                Dim list訓練記録 As List(Of cデータ_機能訓練記録01_基本) = New List(Of cデータ_機能訓練記録01_基本)()
                If (0 = Run.PageNo) Then
                    list訓練記録 = Me.f_make訓練記録リストByサービス〆記録の日付に限定(en記録読込みオプション.年月日_1日, "", Me.クライアントForm.date対象年月日._My日付)
                ElseIf (1 = Run.PageNo) Then
                    list訓練記録 = Me.f_make訓練記録リストByサービス〆記録の日付に限定(en記録読込みオプション.年月_1ヶ月, mFirstCare_共通情報.Selected利用者Key, fc.d日付関係.西暦YM_Int2Date月初(_p対象年月))
                End If

                For Each itemク As c一覧表示_データクラス In Me.m全利用者_一覧リスト
                    For Each item As cデータ_機能訓練記録01_基本 In list訓練記録
                        If (0 = Run.PageNo) Then
                            If (item.FK_利用者 = itemク.利用者キャッシュデータ.PK_Key) Then
                                itemク.訓練記録データ = item
                                Exit For
                            End If
                        ElseIf (1 = Run.PageNo) Then
                            If (item.対象年月日 = fc.d日付関係.西暦YMD_Date(itemク.月間スケジュール.サービス開始日時)) Then
                                itemク.訓練記録データ = item
                                Exit For
                            End If
                        End If
                    Next
                Next
            End If

            ' The final order comes from cCashComparer in ascending order over the rows.
            Me.m全利用者_一覧リスト.Sort(New cCashComparer(Of c一覧表示_データクラス)(FCLib.en.ソート順.昇順))
        End Using
    End Sub

    ''' <summary>
    ''' isCancel is passed through ByRef, so the caller learns whether the user chose to stop the
    ''' change.
    ''' </summary>
    Private Sub s_保存確認(ByRef isCancel As Boolean)

        MyBase.データ保存確認(isCancel, " 保存", False)
    End Sub
    Private Sub s_データ読込み(ByVal int選択中_サービス種類 As Integer)
        ' Type 0 means no service type is selected: navigation, save and print are disabled and
        ' nothing is loaded.
        If (0 = int選択中_サービス種類) Then
            Me.クライアントForm.btn前へ.Enabled = False
            Me.クライアントForm.btn次へ.Enabled = False
            Me.クライアントForm.btn保存.Enabled = False
            Me.クライアントForm.btn印刷.Enabled = False
            Exit Sub
        End If
        ' Each load restarts at the first column, so the previous button is always disabled right
        ' after a load.
        Me.mカラム開始Index = 0

        Me.s_show見出し_サービス種類別(int選択中_サービス種類)
        Me.s_invokeスケジュールTo画面表示()

        Dim arフィールド() As c加減算_項目 = Me.f_get加減算_項目List(Me.f_get選択中_サービス種類)

        Me.クライアントForm.btn前へ.Enabled = (Me.mカラム開始Index > 0)
        ' Next stays enabled while more than nine items remain from the start index. For example,
        ' 12 items at index 0 give 0+9<12, so it is enabled; 9 items give 9<9, so it is disabled.
        Me.クライアントForm.btn次へ.Enabled = (Me.mカラム開始Index + 9 < arフィールド.Length)
    End Sub

    Private Sub クライアントForm_date年月日Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Me.mIsIgnoreEvent = True) Then
            Exit Sub
        End If

        Dim isCancel As Boolean
        Me.s_保存確認(isCancel)
        If (isCancel = True) Then
            ' On cancel, the date is put back with mIsIgnoreEvent set, so any handler call caused
            ' by that assignment returns without prompting again.
            Me.mIsIgnoreEvent = True
            Me.クライアントForm.date対象年月日._My日付 = Me.m元に戻すための対象年月日
            Me.mIsIgnoreEvent = False
            Exit Sub
        End If

        Me.s_データ読込み(Me.f_get選択中_サービス種類)

        ' Stored only after the reload, so a later cancel restores this date; the date is also
        ' shared through mFirstCare_共通情報.
        Me.m元に戻すための対象年月日 = Me.クライアントForm.date対象年月日._My日付
        mFirstCare_共通情報.Selected付帯サービス_基準年月日 = Me.クライアントForm.date対象年月日._My日付
    End Sub

    Private Sub クライアントForm_cmb基準年月Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If (Me.クライアントForm.cmb基準年月.SelectedItem Is Nothing) Then
            Exit Sub
        End If
        If (Me.mIsIgnoreEvent = True) Then
            Exit Sub
        End If

        Dim isCancel As Boolean
        Me.s_保存確認(isCancel)
        If (isCancel = True) Then

            For Each cb新しい対象年月 As cComboData In Me.クライアントForm.cmb基準年月.Items
                ' Finds the item whose year-month equals that of the remembered date and reselects
                ' it with events suppressed; if no item matches, the combo stays on the new item.
                If (fc.d日付関係.西暦YM_Int(DateJp.CDate(cb新しい対象年月.内部キー)) = fc.d日付関係.西暦YM_Int(Me.m元に戻すための対象年月日)) Then
                    Me.mIsIgnoreEvent = True
                    Me.クライアントForm.cmb基準年月.SelectedItem = cb新しい対象年月
                    Me.mIsIgnoreEvent = False
                    Exit For
                End If
            Next
            Exit Sub
        End If

        Me.s_データ読込み(Me.f_get選択中_サービス種類)

        ' Remembers the first day of _p対象年月 for a later cancel.
        Me.m元に戻すための対象年月日 = fc.d日付関係.西暦YM_Int2Date月初(_p対象年月)
        ' The shared date is replaced only when its year-month differs from the selected item, so
        ' a day chosen earlier within the same month is kept.
        If (fc.d日付関係.西暦YM_Int(mFirstCare_共通情報.Selected付帯サービス_基準年月日) <> fc.d日付関係.西暦YM_Int(DateJp.CDate(CType(Me.クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー))) Then
            mFirstCare_共通情報.Selected付帯サービス_基準年月日 = DateJp.CDate(CType(Me.クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー)
        End If
    End Sub

    Public Overrides Sub evMyサービス種類Button_Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        ' Asks about saving before the service type changes; a true isCancel is handed back to
        ' stop the change.
        Me.s_保存確認(isCancel)
        If (isCancel = True) Then
            Exit Sub
        End If
    End Sub

    Public Overrides Sub evMyサービス種類Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.s_データ読込み(Me.f_get選択中_サービス種類)
        ' The selected type is also shared as a two-digit string, e.g. 1 becomes "01".
        mFirstCare_共通情報.Selected加減算設定_サービス種類 = Format(Me.f_get選択中_サービス種類(), "00")
    End Sub

    Private Sub クライアントForm_btn居宅または予防Clicking(ByVal sender As Object, ByRef isCancel As Boolean)
        Me.s_保存確認(isCancel)
        If (isCancel = True) Then
            Exit Sub
        End If
    End Sub
    Private Sub クライアントForm_btn予防Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clickButton As MyButton = CType(sender, MyButton)
        ' Selecting 予防 deselects and repaints 居宅, so these handlers leave at most one of the two
        ' selected. The reload runs in both cases, including when the button is deselected.
        If (clickButton._MyIs選択状態) Then
            Me.クライアントForm.MyBtn居宅._MyIs選択状態 = False
            Me.クライアントForm.MyBtn居宅.Refresh()
        End If

        Me.s_データ読込み(Me.f_get選択中_サービス種類)
    End Sub
    Private Sub クライアントForm_btn居宅Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clickButton As MyButton = CType(sender, MyButton)
        ' Mirrors the 予防 handler with the roles swapped.
        If (clickButton._MyIs選択状態) Then
            Me.クライアントForm.MyBtn予防._MyIs選択状態 = False
            Me.クライアントForm.MyBtn予防.Refresh()
        End If

        Me.s_データ読込み(Me.f_get選択中_サービス種類)
    End Sub

    '前へボタンのクリック -> ボタン_ヘッダ制御_前次ボタンClick
    '次へボタンのクリック -> ボタン_ヘッダ制御_前次ボタンClick
    Private Sub クライアントForm_btn前へClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Steps back one column, never below 0.
        If (Me.mカラム開始Index > 0) Then
            Me.mカラム開始Index -= 1
        End If
        Me.ボタン_ヘッダ制御_前次ボタンClick()
    End Sub
    Private Sub クライアントForm_btn次へClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim arフィールド() As c加減算_項目 = Me.f_get加減算_項目List(Me.f_get選択中_サービス種類)

        ' Steps forward one column only while a column beyond the visible nine remains.
        If (Me.mカラム開始Index + 9 < arフィールド.Length) Then
            Me.mカラム開始Index += 1
        End If
        Me.ボタン_ヘッダ制御_前次ボタンClick()
    End Sub
    ''' <summary>
    ''' Shared by both step buttons: it recomputes their enabled state, rebuilds the columns from
    ''' mカラム開始Index and refreshes the list. Modes 2 and 3 also reload the list, and then the
    ''' per-column totals are shown.
    ''' </summary>
    Private Sub ボタン_ヘッダ制御_前次ボタンClick()
        Dim arフィールド() As c加減算_項目 = Me.f_get加減算_項目List(Me.f_get選択中_サービス種類)

        Me.クライアントForm.btn前へ.Enabled = (Me.mカラム開始Index > 0)
        Me.クライアントForm.btn次へ.Enabled = (Me.mカラム開始Index + 9 < arフィールド.Length)

        Me.列設定(Me.f_get選択中_サービス種類)
        Me.クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.Refresh()

        If (2 = Run.PageNo OrElse 3 = Run.PageNo) Then
            Me.Reload画面上のリスト(True)
        End If
        Me.s_show件数_合計_列ごと()

    End Sub


    Private Sub クライアントForm_radio一括設定または解除Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim clickButton As RadioButton = CType(sender, RadioButton)
        ' Reacts only to the radio that becomes checked, so the one being unchecked does not also
        ' rewrite the captions.
        If (clickButton.Checked = False) Then
            Exit Sub
        End If

        For Each c一括Button As Button In New cFor(Of Button)(Me.m一括Button, cFor(Of Button).en処理順.先頭から)
            ' A radio text containing "解除" switches every batch button to "一括解除"; any other text
            ' switches them to "一括設定".
            c一括Button.Text = IIf(InStr(clickButton.Text, "解除") > 0, "一括解除", "一括設定")
        Next
    End Sub

End Class
