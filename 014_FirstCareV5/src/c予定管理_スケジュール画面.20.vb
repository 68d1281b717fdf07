' Handles date-button clicks on the provision sheet (提供票) and related focus and mouse-wheel events
' of the schedule screen. The click handler first collects candidate monthly rows (c月間DB_データ) that
' match the clicked cell from the plan or actual lists in m請求計算情報. Depending on the action, it
' then removes one row, clones one onto the clicked date, or opens a balloon over a real or
' temporary row. Isプラン and Is実績 choose which list and month-unit object are touched, and a linked
' medical row (_医療_月間DB_データ) is kept in step in m請求計算情報_医療. A change ends with month-unit
' recomputation, calc請求計算 and a redraw, but the balloon path exits before that.
Option Explicit On

Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

#Region "変数宣言"
    '↓20110307e 吹き出されの場合は、提供票を右クリックした場合です

#End Region

#Region "画面アクション"
    ''' <summary>
    ''' Entry point for a date-button click. clickObj describes the clicked cell: service type,
    ''' office, satellite, start and end time, service code, non-insurance office and price,
    ''' small-multifunction kind and 更新キー. action selects delete, new or balloon display. The work
    ''' runs in three phases: collect candidates into wList, act on the first qualifying candidate,
    ''' then recompute and redraw if wIsUpdateTmp was set.
    ''' </summary>
    Private Sub クライアントForm_Click提供票_日付ボタン(ByVal sender As Object, ByVal clickObj As c請求_基本, ByVal action As en.提供票_日付ボタン)
        '↓20120107
        Dim wDeleteKey As String = clickObj.更新キー
        ' wTmp更新キー and wTmpDB月間データ remember a row found by key, used as the only candidate when no
        ' attribute match is found.
        Dim wTmp更新キー As String = ""
        Dim wTmpDB月間データ As c月間DB_データ = Nothing
        Dim wNewデータ As c月間DB_データ = Nothing
        Dim wDeleteデータ As c月間DB_データ = Nothing
        ' Set whenever a list is changed; it gates the month-unit recomputation, billing
        ' calculation and redraw at the end of the method.
        Dim wIsUpdateTmp As Boolean = False
        Dim wList As New List(Of c月間DB_データ)
        ' For delete, every row of the current list becomes a candidate, and the exact row is
        ' chosen later by Equals_削除専用_完全一致.
        If action = en.提供票_日付ボタン.削除 Then
            If Me.Isプラン Then
                For Each データ As c月間DB_データ In Me.m請求計算情報.DB月間プラン_リスト
                    wList.Add(データ)
                Next
            Else
                For Each データ As c月間DB_データ In Me.m請求計算情報.DB月間実績_リスト
                    wList.Add(データ)
                Next
            End If
            '削除される場合は戻ってしまうので、
            '	関数前に対応しないとだめです。
            '↓20120104
            Dim wNewList As New List(Of c月間DB_データ)
            ' The copy excludes only the clicked key, so the real lists stay untouched until phase
            ' two removes the row.
            For Each データ As c月間DB_データ In wList
                If データ.更新キー = clickObj.更新キー Then
                Else
                    wNewList.Add(データ)
                End If
            Next
            ' Plan month-unit info is the default and actual mode switches to the actual one; the
            ' same plan/actual switch recurs throughout the method.
            Dim wDBList As c請求_月単位情報 = Me.m請求計算情報.DB月単位情報_プラン
            If Me.Is実績 Then
                wDBList = Me.m請求計算情報.DB月単位情報_実績
            End If
            wDBList.s_Setスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(
                          wNewList, _
                          clickObj)
            '←20120104
        Else
            ' For non-delete actions the plan list is searched first, and the actual list only if
            ' the clicked key was not seen in the plan list. wIsトグル保険外 turns True when the clicked
            ' key is met in the plan list, which also stops further searching.
            Dim wIsトグル保険外 As Boolean = False
            For Each wDB月間データ As c月間DB_データ In Me.m請求計算情報.DB月間プラン_リスト
                ' In actual mode with an existing-balloon action, the plan loop is abandoned on
                ' its first row, so candidates come only from the actual-list pass.
                If Me.Is実績 Then
                    If action = en.提供票_日付ボタン.吹き出し表示_既存 Then
                        wIsトグル保険外 = False
                        Exit For
                    End If
                End If
                ' Non-insurance services compare as the text "office name_unit price", e.g. office
                ' A at 500 gives "A_500" on both sides. Insured rows and cells leave both strings
                ' empty, so they compare equal.
                Dim wSet_保険外事業所名 As String = ""
                If clickObj.Is保険外サービス Then
                    wSet_保険外事業所名 = clickObj.保険外事業所名 & "_" & clickObj.保険外_単価
                End If
                Dim wView_保険外事業所名 As String = ""
                If wDB月間データ.Is保険外_スケジュール Then
                    wView_保険外事業所名 = wDB月間データ.対象_99_保険外事業所名 & "_" & wDB月間データ.対象_99_単価
                End If
                ' The attribute match against plan rows only runs in plan mode. All of these must
                ' be equal: the first two characters of the service type, office, exact start and
                ' end time, non-insurance key, service code and satellite. In actual mode this
                ' loop only looks for the clicked key.
                If Me.Isプラン Then
                    If Mid(clickObj.サービス種類, 1, 2) = Mid(wDB月間データ.対象_サービス種類, 1, 2) Then
                        If clickObj.FK_事業所 = wDB月間データ.FK_サービス事業所 Then
                            If clickObj.サービス開始_日時 = wDB月間データ.サービス開始日時 Then
                                If clickObj.サービス終了_日時 = wDB月間データ.サービス終了日時 Then
                                    If wSet_保険外事業所名 = wView_保険外事業所名 Then
                                        If clickObj.サービスコード = wDB月間データ.対象_サービスコード Then
                                            If clickObj.FK_サテライト = wDB月間データ.FK_サテライト Then
                                                Dim wIs含める As Boolean = False
                                                ' With the small-multifunction edition licensed, the
                                                ' clicked view kind must also agree with the row's
                                                ' numeric kind: 通い with 1, 訪問_介護 with 2, 訪問_看護 with
                                                ' 6, 宿泊 with 3 and 看取り with 7. Without the licence,
                                                ' any row passing the other checks is included.
                                                If fc.Is小規模多機能版_認証済み Then
                                                    If clickObj.Is小規模多機能_提供票ビュー用_サービス種別_通い AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 1 Then
                                                        wIs含める = True
                                                    ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 2 Then
                                                        wIs含める = True
                                                    ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 6 Then
                                                        wIs含める = True
                                                    ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 3 Then
                                                        wIs含める = True
                                                    ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_看取り AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 7 Then
                                                        wIs含める = True
                                                    End If
                                                Else
                                                    wIs含める = True
                                                End If
                                                ' Every match is appended and wDeleteKey follows the
                                                ' latest one. The loop stops at a match only after
                                                ' the clicked key was seen on an earlier row. So
                                                ' wList holds the matches before the clicked row,
                                                ' the clicked row itself if it matches, and the
                                                ' first match after it.
                                                If wIs含める Then
                                                    wList.Add(wDB月間データ)
                                                    wDeleteKey = wDB月間データ.更新キー
                                                    If wIsトグル保険外 Then
                                                        Exit For
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Remembers the clicked row itself as the fallback and marks it found, which also
                ' skips the actual-list pass.
                If wDB月間データ.更新キー = clickObj.更新キー Then
                    wTmp更新キー = clickObj.更新キー
                    wTmpDB月間データ = wDB月間データ
                    wIsトグル保険外 = True
                End If
            Next
            ' When no row has matched yet, reset to the clicked key so the fallback below can
            ' recognise the clicked row in the actual list.
            If wIsトグル保険外 = False Then
                ' If plan candidates were collected, wDeleteKey keeps the last plan match, and the
                ' key test at the bottom of the next loop compares against that instead.
                If 0 = wList.Count Then wDeleteKey = clickObj.更新キー

                ' Actual-list pass: the same attribute test, but only in actual mode, and it stops
                ' at its first match after adding it.
                For Each wDB月間データ As c月間DB_データ In Me.m請求計算情報.DB月間実績_リスト
                    Dim wSet_保険外事業所名 As String = ""
                    If clickObj.Is保険外サービス Then
                        wSet_保険外事業所名 = clickObj.保険外事業所名 & "_" & clickObj.保険外_単価
                    End If
                    Dim wView_保険外事業所名 As String = ""
                    If wDB月間データ.Is保険外_スケジュール Then
                        wView_保険外事業所名 = wDB月間データ.対象_99_保険外事業所名 & "_" & wDB月間データ.対象_99_単価
                    End If
                    If Me.Is実績 Then
                        If Mid(clickObj.サービス種類, 1, 2) = Mid(wDB月間データ.対象_サービス種類, 1, 2) Then
                            If clickObj.FK_事業所 = wDB月間データ.FK_サービス事業所 Then
                                If clickObj.サービス開始_日時 = wDB月間データ.サービス開始日時 Then
                                    If clickObj.サービス終了_日時 = wDB月間データ.サービス終了日時 Then
                                        If wSet_保険外事業所名 = wView_保険外事業所名 Then
                                            If clickObj.サービスコード = wDB月間データ.対象_サービスコード Then
                                                If clickObj.FK_サテライト = wDB月間データ.FK_サテライト Then
                                                    Dim wIs含める As Boolean = False
                                                    If fc.Is小規模多機能版_認証済み Then
                                                        If clickObj.Is小規模多機能_提供票ビュー用_サービス種別_通い AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 1 Then
                                                            wIs含める = True
                                                        ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 2 Then
                                                            wIs含める = True
                                                        ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 6 Then
                                                            wIs含める = True
                                                        ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 3 Then
                                                            wIs含める = True
                                                        ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_看取り AndAlso fc.ToInt(wDB月間データ.対象_7X_小規模多機能_サービス種別, False) = 7 Then
                                                            wIs含める = True
                                                        End If
                                                    Else
                                                        wIs含める = True
                                                    End If
                                                    If wIs含める Then
                                                        wList.Add(wDB月間データ)
                                                        wDeleteKey = wDB月間データ.更新キー
                                                        wIsトグル保険外 = True
                                                        Exit For
                                                    End If


                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' A row whose key equals wDeleteKey is remembered as the fallback, while
                    ' wTmp更新キー takes the clicked key rather than the row's own key.
                    If wDB月間データ.更新キー = wDeleteKey Then
                        wTmp更新キー = clickObj.更新キー
                        wTmpDB月間データ = wDB月間データ
                    End If
                Next
            End If
            ' When no attribute match was found, the remembered row becomes the only candidate and
            ' wDeleteKey is set from wTmp更新キー. When nothing was remembered, wList stays empty and
            ' phase two changes nothing.
            If 0 = wList.Count Then
                If "" <> wTmp更新キー Then
                    If Not wTmpDB月間データ Is Nothing Then
                        wDeleteKey = wTmp更新キー
                        wList.Add(wTmpDB月間データ)
                    End If
                End If
            End If
        End If

        ' Phase two walks the candidates in order and acts on the first one that qualifies; each
        ' branch leaves the loop or the method after acting.
        For Each wDB月間データ As c月間DB_データ In wList
            If action = en.提供票_日付ボタン.削除 Then
                ' Both the exact match (which depends on the licence flag) and the same calendar
                ' day (西暦YMD) of the start time are required before a row is removed.
                If wDB月間データ.Equals_削除専用_完全一致(clickObj, fc.Is小規模多機能版_認証済み) Then
                    If fc.d日付関係.西暦YMD(wDB月間データ.サービス開始日時) = fc.d日付関係.西暦YMD(clickObj.サービス開始_日時) Then
                        wDeleteデータ = wDB月間データ
                        ' Removes the row from the current care list and, when it has a linked
                        ' medical row, removes that row from the matching medical list, keeping
                        ' the two lists paired.
                        If Me.Isプラン Then
                            Me.m請求計算情報.DB月間プラン_リスト.Remove(wDeleteデータ)
                            If Not wDeleteデータ._医療_月間DB_データ Is Nothing Then Me.m請求計算情報_医療.DB月間予定_リスト.Remove(wDeleteデータ._医療_月間DB_データ)

                        Else
                            Me.m請求計算情報.DB月間実績_リスト.Remove(wDeleteデータ)
                            If Not wDeleteデータ._医療_月間DB_データ Is Nothing Then Me.m請求計算情報_医療.DB月間実績_リスト.Remove(wDeleteデータ._医療_月間DB_データ)

                        End If


                        wIsUpdateTmp = True
                        ' With the medical-insurance nursing option on, the medical month-unit
                        ' info is rebuilt at once from the sorted medical list, and again in the
                        ' final phase.
                        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                            Dim wList_Med月 As List(Of c医療_月間DB_データ)
                            Dim w_Med月単位 As c医療_請求_月単位情報

                            wList_Med月 = Me.m請求計算情報_医療.DB月間予定_リスト
                            w_Med月単位 = Me.m請求計算情報_医療.DB月単位情報_予定
                            If Me.Is実績 Then
                                wList_Med月 = Me.m請求計算情報_医療.DB月間実績_リスト
                                w_Med月単位 = Me.m請求計算情報_医療.DB月単位情報_実績
                            End If
                            ' The medical list is sorted with cソート_医療_月間_値比較 before each rebuild
                            ' of its month-unit info, here and at the end.
                            wList_Med月.Sort(New cソート_医療_月間_値比較)
                            If Me.Is実績 Then
                                w_Med月単位.Set月単位情報_再設定( _
                                                            wList_Med月, _
                                                            FCLib.en.プランまたは実績.実績, _
                                                            Nothing, _
                                                            Nothing, _
                                                            Nothing)
                            Else
                                w_Med月単位.Set月単位情報_再設定( _
                                                            wList_Med月, _
                                                            FCLib.en.プランまたは実績.予定, _
                                                            Nothing, _
                                                            Nothing, _
                                                            Nothing)

                            End If

                        End If


                        Exit For
                    End If
                End If
            ElseIf action = en.提供票_日付ボタン.新規 Then
                ' New: only the candidate whose key equals wDeleteKey is copied to the clicked
                ' date; if none matches, nothing is added.
                If wDB月間データ.更新キー = wDeleteKey Then
                    ' The copy starts as a clone of the source row, with a fresh PK made from the
                    ' user's name and the clicked start and end time; every other field starts
                    ' from the source.
                    wNewデータ = New c月間DB_データ
                    With wNewデータ
                        .Clone(wDB月間データ)
                        .PK_XX居宅月間 = .New_PK_XX居宅月間(Me.m請求計算情報.氏名)
                        .サービス開始日時 = clickObj.サービス開始_日時
                        .サービス終了日時 = clickObj.サービス終了_日時
                        ' w日付D is the day of the month of the clicked start, e.g. 15 for the 15th.
                        Dim w日付D As Integer = fc.d日付関係.日付D_Int(clickObj.サービス開始_日時)
                        If fc.Is小規模多機能版_認証済み Then
                            ' This block runs only for the licensed edition and a source with a
                            ' pro-rata start day above 0. If the clicked day still lies in the
                            ' copied pro-rata range, the range is kept; otherwise a new range is
                            ' derived below.
                            If 0 < .対象_XX_日割開始日 Then
                                If .対象_XX_日割開始日 <= w日付D AndAlso w日付D <= .対象_XX_日割終了日 Then
                                    'なにもしない続行
                                Else
                                    ' Up to three pro-rata periods are read from the month-unit
                                    ' data, indexed 1 to 3 with a 0 placeholder at index 0.
                                    ' Type-73 fields are the default, and types 77 and 75 swap in
                                    ' their own fields.
                                    Dim w介護保険_日割開始日() As Integer = {0, _
                                          m請求計算情報._p予定または実績_月単位情報DBデータ.対象_73_給付単位_日割1_開始日,
                                          m請求計算情報._p予定または実績_月単位情報DBデータ.対象_73_給付単位_日割2_開始日,
                                          m請求計算情報._p予定または実績_月単位情報DBデータ.対象_73_給付単位_日割3_開始日}
                                    Dim w介護保険_日割終了日() As Integer = {0, _
                                             m請求計算情報._p予定または実績_月単位情報DBデータ.対象_73_給付単位_日割1_終了日,
                                             m請求計算情報._p予定または実績_月単位情報DBデータ.対象_73_給付単位_日割2_終了日,
                                             m請求計算情報._p予定または実績_月単位情報DBデータ.対象_73_給付単位_日割3_終了日}
                                    If 77 = wDB月間データ.Intサービス種類 Then
                                        w介護保険_日割開始日 = New Integer() {0, _
                         m請求計算情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割1_開始日,
                         m請求計算情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割2_開始日,
                         m請求計算情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割3_開始日}
                                        w介護保険_日割終了日 = New Integer() {0, _
                   m請求計算情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割1_終了日,
                   m請求計算情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割2_終了日,
                   m請求計算情報._p予定または実績_月単位情報DBデータ.対象_77_給付単位_日割3_終了日}
                                    ElseIf 75 = wDB月間データ.Intサービス種類 Then
                                        w介護保険_日割開始日 = New Integer() {0, _
                      m請求計算情報._p予定または実績_月単位情報DBデータ.対象_75_給付単位_日割1_開始日,
                      m請求計算情報._p予定または実績_月単位情報DBデータ.対象_75_給付単位_日割2_開始日,
                      m請求計算情報._p予定または実績_月単位情報DBデータ.対象_75_給付単位_日割3_開始日}
                                        w介護保険_日割終了日 = New Integer() {0, _
                      m請求計算情報._p予定または実績_月単位情報DBデータ.対象_75_給付単位_日割1_終了日,
                      m請求計算情報._p予定または実績_月単位情報DBデータ.対象_75_給付単位_日割2_終了日,
                      m請求計算情報._p予定または実績_月単位情報DBデータ.対象_75_給付単位_日割3_終了日}

                                    End If
                                    ' If the clicked day falls in one of the three periods, the
                                    ' copy takes that period; periods are tried in order 1, 2, 3
                                    ' and the first hit wins.
                                    If w介護保険_日割開始日(1) <= w日付D AndAlso w日付D <= w介護保険_日割終了日(1) Then
                                        .対象_XX_日割開始日 = w介護保険_日割開始日(1)
                                        .対象_XX_日割終了日 = w介護保険_日割終了日(1)
                                    ElseIf w介護保険_日割開始日(2) <= w日付D AndAlso w日付D <= w介護保険_日割終了日(2) Then
                                        .対象_XX_日割開始日 = w介護保険_日割開始日(2)
                                        .対象_XX_日割終了日 = w介護保険_日割終了日(2)
                                    ElseIf w介護保険_日割開始日(3) <= w日付D AndAlso w日付D <= w介護保険_日割終了日(3) Then
                                        .対象_XX_日割開始日 = w介護保険_日割開始日(3)
                                        .対象_XX_日割終了日 = w介護保険_日割終了日(3)
                                    Else
                                        ' Type 77 with the day outside every period: a day-by-day
                                        ' map of covered days is built, and the new range becomes
                                        ' the uncovered gap around the clicked day.
                                        If 77 = wDB月間データ.Intサービス種類 Then
                                            Dim w月末 As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(.サービス開始日時))

                                            Dim wIsExistでい為() As Boolean
                                            ' Indexes 1 to 31 cover any month length; the 0..0
                                            ' placeholder period marks no day from 1 upward.
                                            ReDim wIsExistでい為(31)
                                            For i As Integer = 1 To w月末
                                                For j As Integer = 0 To w介護保険_日割開始日.Length - 1
                                                    If w介護保険_日割開始日(j) <= i AndAlso i <= w介護保険_日割終了日(j) Then
                                                        wIsExistでい為(i) = True
                                                    End If
                                                Next

                                            Next
                                            If wIsExistでい為(w日付D) Then
                                                'この場合は日割の初期値とする (なにもしない)
                                            Else
                                                '対象の日より前で
                                                For i As Integer = w日付D To 1 Step -1
                                                    ' Backward search: the range starts the day after
                                                    ' the nearest covered day before the clicked day, or
                                                    ' on day 1 if none exists. For example, with periods
                                                    ' 5–10 and 20–25 and clicked day 15, day 10 is
                                                    ' covered, so the start becomes 11.
                                                    If wIsExistでい為(i) Then
                                                        .対象_XX_日割開始日 = i + 1
                                                        Exit For
                                                    Else
                                                        If i = 1 Then
                                                            .対象_XX_日割開始日 = 1
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                                ' Forward search: the range ends the day before the
                                                ' next covered day, or at month end if none exists.
                                                ' Continuing the example, day 20 is covered, so the
                                                ' range becomes 11–19.
                                                For i As Integer = w日付D To w月末
                                                    If wIsExistでい為(i) Then
                                                        .対象_XX_日割終了日 = i - 1
                                                        Exit For
                                                    Else
                                                        If i = w月末 Then
                                                            .対象_XX_日割終了日 = w月末
                                                            Exit For
                                                        End If
                                                    End If
                                                Next
                                            End If
                                            '↑20120130
                                        Else

                                            ' Other types are only handled when the third period
                                            ' is empty (isNullInt); w最後 then points at the last
                                            ' filled period, 2 or 1.
                                            If mAdo.isNullInt(w介護保険_日割終了日(3)) Then
                                                Dim w最後 As Integer = 2
                                                If mAdo.isNullInt(w介護保険_日割開始日(w最後)) Then w最後 -= 1
                                                ' A day after the last period gives a range from the
                                                ' day after that period to the billing month end,
                                                ' e.g. a single period 1–10 and day 20 give 11 to
                                                ' month end.
                                                If w介護保険_日割終了日(w最後) < w日付D Then
                                                    .対象_XX_日割開始日 = w介護保険_日割終了日(w最後) + 1
                                                    .対象_XX_日割終了日 = fc.d日付関係.日付D_Int(Me.m請求計算情報.請求年月_月末)
                                                ElseIf 1 < w最後 AndAlso w介護保険_日割終了日(w最後 - 1) < w日付D Then
                                                    ' This case is reached when two periods exist and
                                                    ' the day is past the end of period 1 but before
                                                    ' period 2. The range is the gap between the
                                                    ' periods, e.g. periods 1–10 and 21–28 with day 15
                                                    ' give 11–20.
                                                    .対象_XX_日割開始日 = w介護保険_日割終了日(1) + 1
                                                    .対象_XX_日割終了日 = w介護保険_日割開始日(2) - 1
                                                ElseIf w日付D < w介護保険_日割開始日(1) Then
                                                    ' A day before period 1 gives a range from the first
                                                    ' day of the billing month to the day before period
                                                    ' 1 starts; any other position leaves the copied
                                                    ' range unchanged.
                                                    .対象_XX_日割開始日 = fc.d日付関係.日付D_Int(Me.m請求計算情報.請求年月_月初)
                                                    .対象_XX_日割終了日 = w介護保険_日割開始日(1) - 1
                                                End If
                                            Else
                                                'まったくでたらめな日付が入っている
                                            End If
                                        End If
                                    End If
                                    ' The service code is recomputed for the new pro-rata range
                                    ' from the month-unit data and the cached user record.
                                    Dim wUserInfot As cCashRiyosya = mCashManager.Get利用者情報(Me.m請求計算情報.FK_利用者)
                                    .Setサービスコード再計算(Me.m請求計算情報._p予定または実績_月単位情報DBデータ, wUserInfot)


                                    ' Duplicate guard: if the current list already has a row with
                                    ' the same type, office, times, pro-rata range and
                                    ' small-multifunction kind, the loop is left without adding
                                    ' anything, so no recalculation follows.
                                    Dim wIsExist As Boolean = False
                                    For Each ww月間DBデータ As c月間DB_データ In Me.m請求計算情報._p予定または実績_月間DBデータ_リスト
                                        If ww月間DBデータ.Intサービス種類 = wNewデータ.Intサービス種類 Then
                                            If ww月間DBデータ.FK_サービス事業所 = wNewデータ.FK_サービス事業所 Then
                                                If ww月間DBデータ.サービス開始日時 = wNewデータ.サービス開始日時 Then
                                                    If ww月間DBデータ.サービス終了日時 = wNewデータ.サービス終了日時 Then
                                                        If ww月間DBデータ.対象_XX_日割開始日 = wNewデータ.対象_XX_日割開始日 Then
                                                            If ww月間DBデータ.対象_XX_日割終了日 = wNewデータ.対象_XX_日割終了日 Then
                                                                If ww月間DBデータ.対象_7X_小規模多機能_サービス種別 = wNewデータ.対象_7X_小規模多機能_サービス種別 Then
                                                                    wIsExist = True
                                                                    Exit For
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                    If wIsExist Then
                                        Exit For

                                    End If
                                End If
                            End If
                        End If
                        ' With this option flag on, copies of service types 11 and 61 get the
                        ' initial add-on reset to "1.なし".
                        If PropIni.IsDebug_訪問介護_初回加算_新対応 Then
                            If 11 = fc.ToInt(.対象_サービス種類, False) OrElse 61 = fc.ToInt(.対象_サービス種類, False) Then
                                '20141205
                                .対象_11_初回加算 = "1.なし"
                            End If
                        End If


                        '↓201205027 複合型　提供票
                        If fc.Is小規模多機能版_認証済み Then
                            ' The small-multifunction kind is taken from the clicked cell for 通い,
                            ' 訪問_介護 and 訪問_看護; for other kinds the cloned value stays.
                            If clickObj.Is小規模多機能_提供票ビュー用_サービス種別_通い Then
                                .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.通所, True)
                            ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 Then
                                .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.訪問, True)
                            ElseIf clickObj.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 Then
                                .対象_7X_小規模多機能_サービス種別 = en.enumToString(en.小規模多機能サービス種別.複合型サービス_訪問看護, True)
                            End If

                        End If
                        '↑201205027 複合型　提供票


                    End With
                    ' For types 13 and 63, the rehab flag of the copy is aligned with an existing
                    ' row on the same day. "Ⅰ５・２超" is tested first because a name containing it
                    ' also contains "Ⅰ５", and the more specific match clears the general one.
                    If clickObj.intサービス種類 = 13 OrElse
                        clickObj.intサービス種類 = 63 Then
                        Dim wIsリハビリgt2 As Boolean = (0 < InStr(clickObj.サービス名称, "Ⅰ５・２超"))
                        Dim wIsリハビリ As Boolean = (0 < InStr(clickObj.サービス名称, "Ⅰ５"))
                        If wIsリハビリgt2 Then
                            wIsリハビリ = False
                        End If
                        If wIsリハビリgt2 OrElse wIsリハビリ Then
                            ' Uses the first current-list row of the same type and office with
                            ' 資格者区分 2 on the clicked day. For a plain Ⅰ５ copy, an existing flag of
                            ' 2 forces 2該当 onto the copy. For a Ⅰ５・２超 copy, any other flag value
                            ' forces 1非該当. Otherwise the cloned flag is kept.
                            For Each wDB月間データ_看護 As c月間DB_データ In Me.m請求計算情報._p予定または実績_月間DBデータ_リスト
                                If clickObj.intサービス種類 = wDB月間データ_看護.Intサービス種類 Then
                                    If clickObj.FK_事業所 = wDB月間データ_看護.FK_サービス事業所 Then
                                        If 2 = fc.ToInt(wDB月間データ_看護.対象_13_資格者区分, False) Then
                                            If fc.d日付関係.日付D_Int(clickObj.サービス開始_日時) = fc.d日付関係.日付D_Int(wDB月間データ_看護.サービス開始日時) Then
                                                'おそらく同じ看護へのヒット
                                                If wIsリハビリ Then
                                                    If 2 = fc.ToInt(wDB月間データ_看護.対象_13_強制でリハビリ2超, False) Then
                                                        wNewデータ.対象_13_強制でリハビリ2超 = cVal._2該当()
                                                    Else
                                                        '非採用
                                                    End If
                                                ElseIf wIsリハビリgt2 Then
                                                    If 2 = fc.ToInt(wDB月間データ_看護.対象_13_強制でリハビリ2超, False) Then
                                                        '採用
                                                    Else
                                                        wNewデータ.対象_13_強制でリハビリ2超 = cVal._1非該当()
                                                    End If
                                                End If
                                                Exit For
                                            End If
                                        End If
                                    End If
                                End If

                            Next
                        End If
                    End If
                    '←20120801 gt2対応

                    wIsUpdateTmp = True
                    '20120125
                    If Me.Isプラン Then
                        ' Plan mode: the copy joins the plan list first, and then its medical row
                        ' is registered.
                        Me.m請求計算情報.DB月間プラン_リスト.Add(wNewデータ)
                        If Not wNewデータ._医療_月間DB_データ Is Nothing Then
                            ' A fresh GUID is assigned to the medical row and copied to the care
                            ' row, so the pair share one 更新キー that differs from the source row's.
                            wNewデータ._医療_月間DB_データ.更新キー = Guid.NewGuid.ToString
                            wNewデータ.更新キー = wNewデータ._医療_月間DB_データ.更新キー
                            wNewデータ._医療_月間DB_データ.サービス開始日時 = clickObj.サービス開始_日時
                            wNewデータ._医療_月間DB_データ.サービス終了日時 = clickObj.サービス終了_日時
                            Me.m請求計算情報_医療.DB月間予定_リスト.Add(wNewデータ._医療_月間DB_データ)
                            ' After the medical row is added, the medical list is adjusted in this
                            ' order: the multiple-visit count for the billing month, then the
                            ' psychiatric basic care fee II count (only for that category), then
                            ' the infant add-ons, then the month-unit add-on adjustment for the
                            ' new row.
                            c月間スケジュール13_訪問看護.m_Set複数回訪問自動算定(fc.d日付関係.西暦YM_Int(Me.m請求計算情報_医療.請求年月_月初), Me.m請求計算情報_医療.DB月間予定_リスト)

                            If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = wNewデータ._医療_月間DB_データ._療養費区分 Then
                                c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数(Me.m請求計算情報_医療.DB月間予定_リスト, FCLib.en.プランまたは実績.予定, wNewデータ._医療_月間DB_データ.サービス開始日時, wNewデータ._医療_月間DB_データ.サービス終了日時)
                            End If
                            '   ありでし  New 追加した事による、加算の調整
                            Me.m請求計算情報_医療.m_Set乳幼児_幼児_自動算定(Me.m請求計算情報_医療.DB月間予定_リスト)
                            c月間スケジュール13_訪問看護.s_Set医療_提供票での月単位加算調整(Me.m請求計算情報_医療.DB月間予定_リスト, wNewデータ)

                        End If
                    Else
                        ' Actual mode: attendant services are set for the selected year-month
                        ' before the copy joins the actual list. The medical steps mirror the plan
                        ' branch but use the actual medical list and 実績.
                        Dim w請求対象年月 As Integer = fc.d日付関係.西暦YM_Int(Me.propSelected_対象年月_年月日)
                        wNewデータ.Set実績付帯サービス(Nothing, w請求対象年月)

                        Me.m請求計算情報.DB月間実績_リスト.Add(wNewデータ)
                        If Not wNewデータ._医療_月間DB_データ Is Nothing Then
                            wNewデータ._医療_月間DB_データ.更新キー = Guid.NewGuid.ToString
                            wNewデータ.更新キー = wNewデータ._医療_月間DB_データ.更新キー
                            wNewデータ._医療_月間DB_データ.サービス開始日時 = clickObj.サービス開始_日時
                            wNewデータ._医療_月間DB_データ.サービス終了日時 = clickObj.サービス終了_日時
                            Me.m請求計算情報_医療.DB月間実績_リスト.Add(wNewデータ._医療_月間DB_データ)
                            c月間スケジュール13_訪問看護.m_Set複数回訪問自動算定(fc.d日付関係.西暦YM_Int(Me.m請求計算情報_医療.請求年月_月初), Me.m請求計算情報_医療.DB月間実績_リスト)

                            If c医療_月間DB_データ.en療養費区分.精神療養費Ⅱ = wNewデータ._医療_月間DB_データ._療養費区分 Then
                                c月間スケジュール13_訪問看護.m_Set精神基本療養費Ⅱ回数( _
                                                        Me.m請求計算情報_医療.DB月間実績_リスト, _
                                                        FCLib.en.プランまたは実績.実績, _
                                                        wNewデータ._医療_月間DB_データ.サービス開始日時, _
                                                        wNewデータ._医療_月間DB_データ.サービス終了日時)
                            End If

                            '   ありでし  New 追加した事による、加算の調整
                            Me.m請求計算情報_医療.m_Set乳幼児_幼児_自動算定(Me.m請求計算情報_医療.DB月間実績_リスト)
                            c月間スケジュール13_訪問看護.s_Set医療_提供票での月単位加算調整(Me.m請求計算情報_医療.DB月間実績_リスト, wNewデータ)

                        End If
                    End If
                    ' Only one copy is made per click.
                    wIsUpdateTmp = True
                    Exit For
                End If
            ElseIf action = en.提供票_日付ボタン.吹き出し表示_新規 OrElse action = en.提供票_日付ボタン.吹き出し表示_既存 Then
                ' Balloon: the target candidate is shown for editing, either directly or through a
                ' temporary copy.
                If wDB月間データ.更新キー = wDeleteKey Then

                    wNewデータ = wDB月間データ

                    '↓20120131 プラン・実績いずれも無い場合、現在の国保連取り込み時間に対応するスケジュールを選択
                    Dim wIsExistプラン As Boolean = False
                    ' Looks up the target by key in the current plan-or-actual list; a row taken
                    ' from the other list is not found there.
                    For Each wDB月間データ_プラン As c月間DB_データ In _
                        Me.m請求計算情報._p予定または実績_月間DBデータ_リスト
                        If wDB月間データ.更新キー = wDB月間データ_プラン.更新キー Then
                            wIsExistプラン = True
                            Exit For
                        End If
                    Next
                    Dim wIs仮スケジュール作成 As Boolean = True
                    ' A temporary row is needed when the clicked times differ from the row's times
                    ' or the row is not in the current list; only a current row with identical
                    ' times is shown as is.
                    If wNewデータ.サービス開始日時 <> clickObj.サービス開始_日時 OrElse wNewデータ.サービス終了日時 <> clickObj.サービス終了_日時 Then
                        'Type違いやDBデータ修正における場合で続行
                    Else
                        If wIsExistプラン Then
                            'OKの場合は、そのまま吹き出し表示
                            wIs仮スケジュール作成 = False
                        Else
                            '続行
                        End If
                    End If
                    ' The temporary copy gets the clicked times (on its medical row too), the
                    ' Is提供票で仮の新規スケジュール flag and a new PK, and is added to the current list before
                    ' the balloon opens.
                    If wIs仮スケジュール作成 Then
                        wNewデータ = New c月間DB_データ
                        With wNewデータ
                            .Clone(wDB月間データ)
                            .サービス開始日時 = clickObj.サービス開始_日時
                            .サービス終了日時 = clickObj.サービス終了_日時
                            If Not ._医療_月間DB_データ Is Nothing Then
                                ._医療_月間DB_データ.サービス開始日時 = .サービス開始日時
                                ._医療_月間DB_データ.サービス終了日時 = .サービス終了日時

                            End If
                            .Is提供票で仮の新規スケジュール = True
                            .PK_XX居宅月間 = .New_PK_XX居宅月間(Me.m請求計算情報.氏名)
                        End With
                        If Me.Isプラン Then
                            Me.m請求計算情報.DB月間プラン_リスト.Add(wNewデータ)
                        Else
                            Me.m請求計算情報.DB月間実績_リスト.Add(wNewデータ)
                        End If
                        ' Only a medical row with a non-empty 退院時共同指導加算 triggers the month-unit
                        ' add-on adjustment here.
                        If Not wNewデータ._医療_月間DB_データ Is Nothing Then
                            If "" <> wNewデータ._医療_月間DB_データ.退院時共同指導加算 Then
                                If Me.Isプラン Then
                                    c月間スケジュール13_訪問看護.s_Set医療_提供票での月単位加算調整(Me.m請求計算情報_医療.DB月間予定_リスト, wNewデータ)
                                Else
                                    c月間スケジュール13_訪問看護.s_Set医療_提供票での月単位加算調整(Me.m請求計算情報_医療.DB月間実績_リスト, wNewデータ)
                                End If
                            End If
                        End If
                    End If


                    '↑20120131 プラン・実績いずれも無い場合、現在の国保連取り込み時間に対応するスケジュールを選択
                    Dim wTmpList As New List(Of c月間DB_データ)
                    wTmpList.Add(wNewデータ)
                    ' wIsUpdateTmp is set, but the method exits before the final phase reads it.
                    wIsUpdateTmp = True


                    ' The single row is turned into display schedules together with the start/end
                    ' records; the first entry gets a 1x1 size and is the one passed to the
                    ' balloon.
                    Dim w表示用月間スケジュール As List(Of c表示用スケジュール_共通) = _
                                c表示用スケジュール_共通.Create月間スケジュールリスト( _
                                wTmpList, Me.m請求計算情報.DBサービス開始終了_記録ListOfリスト)

                    With w表示用月間スケジュール(0)
                        .height = 1
                        .width = 1
                    End With

                    Dim wプランまたは実績 As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.実績
                    If Me.Isプラン Then
                        wプランまたは実績 = FCLib.en.プランまたは実績.予定
                    End If
                    ' Set before the balloon is shown, so the flag is already True while
                    ' Show吹き出し_月間スケジュール runs.
                    mIs提供票形式で右クリックによる吹き出し表示 = True
                    Me.Show吹き出し_月間スケジュール(Nothing, w表示用月間スケジュール(0), Nothing, wプランまたは実績)

                    ' Leaves before the recomputation and redraw below.
                    Exit Sub

                End If
            End If
        Next
        ' After any delete click, whether or not a row was removed, three kinds of derived
        ' reduction rows are deleted.
        If en.提供票_日付ボタン.削除 = action Then
            Me.s_delete定期巡回_通所利用減算行()
            Me.s_delete複合型サービス_医療特別指示書減算行()
            Me.s_delete訪問看護の定期巡回_特別指示減算行()

        End If
        ' Final phase after a change: the month-unit info of the current list is rebuilt, and the
        ' medical info too when that option is on. Then billing is marked as needing
        ' recalculation, recalculated and redrawn.
        If wIsUpdateTmp Then
            Dim w月間 As List(Of c月間DB_データ) = Me.m請求計算情報.DB月間プラン_リスト
            Dim w月単位 As c請求_月単位情報 = Me.m請求計算情報.DB月単位情報_プラン
            If Me.Is実績 Then
                w月間 = Me.m請求計算情報.DB月間実績_リスト
                w月単位 = Me.m請求計算情報.DB月単位情報_実績
            End If
            w月単位.Set月単位情報_再設定(w月間)
            If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                Dim wList_Med月 As List(Of c医療_月間DB_データ)
                Dim w_Med月単位 As c医療_請求_月単位情報

                wList_Med月 = Me.m請求計算情報_医療.DB月間予定_リスト
                w_Med月単位 = Me.m請求計算情報_医療.DB月単位情報_予定
                If Me.Is実績 Then
                    wList_Med月 = Me.m請求計算情報_医療.DB月間実績_リスト
                    w_Med月単位 = Me.m請求計算情報_医療.DB月単位情報_実績
                End If
                ' wNewデータ is passed to the medical rebuild; after a delete it is still Nothing.
                wList_Med月.Sort(New cソート_医療_月間_値比較)
                If Me.Is実績 Then
                    w_Med月単位.Set月単位情報_再設定( _
                                       wList_Med月, _
                                       FCLib.en.プランまたは実績.実績, _
                                       Nothing, _
                                       wNewデータ, _
                                       Nothing)
                Else
                    w_Med月単位.Set月単位情報_再設定( _
                                       wList_Med月, _
                                       FCLib.en.プランまたは実績.予定, _
                                       Nothing, _
                                       wNewデータ, _
                                       Nothing)
                End If
                ' Checks add-on duplication between the care and medical month-unit info.
                f_Check加算重複_訪問看護(w月単位, w_Med月単位 _
                                         )
            End If
            ' Only the current mode is marked as needing billing recalculation before
            ' calc請求計算(True) runs.
            If Me.Isプラン Then
                Me.mIsNeed請求計算_プラン = True
            Else
                Me.mIsNeed請求計算_実績 = True
            End If
            calc請求計算(True)
            ' Without a pending full refresh, only the monthly list is redrawn from w月間; otherwise
            ' the whole main view is redrawn.
            If Not mIsNeedRefreshView Then
                Me.dispList月間スケジュール(w月間)
            Else
                Me.dispViewMain()
            End If

            Me.IsUpdate = True

        End If
    End Sub
    ''' <summary>
    ''' Records the focused day from the schedule's start time, or 0 when nothing is focused. It
    ''' then repaints the weekday/date gauge so the gauge picks up the new value, and in weekly view
    ''' moves keyboard focus to the activity/count picture box.
    ''' </summary>
    Private Sub クライアントForm_Focus月間スケジュール(ByVal sender As Object, ByVal clickObj As c表示用スケジュール_共通)

        With Me.クライアントForm
            mフォーカス日付 = 0
            If Not clickObj Is Nothing Then
                With clickObj
                    mフォーカス日付 = fc.d日付関係.日付D_Int(.サービス開始日時)
                End With
            Else
                mフォーカス日付 = 0
            End If
            .pic曜日_日付ゲージ.Refresh()
            If mView表示形式 = FCLib.en.View表示形式.週間スケジュール Then
                .pic計画活動_提供回数.Focus()
            End If
        End With

    End Sub
    ''' <summary>
    ''' Forwards the wheel event to the weekly activity list's own wheel handler.
    ''' </summary>
    Private Sub クライアントForm_Wheel月間スケジュール(ByVal e As System.Windows.Forms.MouseEventArgs)
        With Me.クライアントForm
            .lst週間活動_提供回数._MyWheel(e)
        End With

    End Sub
    ''' <summary>
    ''' Forwards the wheel event to the short-stay and welfare-equipment monthly list's own wheel
    ''' handler.
    ''' </summary>
    Private Sub クライアントForm_Wheel短期系_福祉用具スケジュール(ByVal e As System.Windows.Forms.MouseEventArgs)
        With Me.クライアントForm
            .lst月間_短期系_福祉用具._MyWheel(e)
        End With
    End Sub
#End Region


End Class
