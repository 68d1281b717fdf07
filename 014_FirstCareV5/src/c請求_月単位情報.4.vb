' Rebuilds the month-level proration (日割) period fields of this billing object from a month's
' schedule list, and copies office-level addition values chosen in a popup onto the other
' schedules of the month. s_再Set日割情報 branches on the integer service kind 76, 73, 75, 77 or 13,
' and each branch keeps up to three start/end day pairs per kind, with Integer.MinValue marking an
' empty slot. The 77 branch keeps existing slots that some row still matches, while the 73, 75 and
' 13 branches reset and rebuild from scratch. s_Set吹き出しClosed直後の事業所体制値を月全体に反映 filters out excluded
' kinds and medical visiting nursing rows. It first merges name-based additions through the
' private helper, then copies the popup's values onto rows of the same kind and office.
Imports FCLib

Partial Public Class c請求_月単位情報
    ''' <summary>
    ''' Each branch tests the kind against a different constant, so for a given call only one branch
    ''' runs, and an early Exit Sub inside a branch skips only branches that could not match.
    ''' </summary>
    Public Sub s_再Set日割情報(ByVal iサービス種類 As Integer, ByVal i月間スケジュール_リスト As List(Of c月間DB_データ))
        If 76 = iサービス種類 Then
            '通所リハ日割の場合は、月間スケジュールで、２以上の日割り期間に跨って存在する場合がある為、
            'サービスコード毎に正しい日割情報（月単位）を再設定する
            c請求_月単位情報.c日割フィールド対応情報.f_clearAll日割期間(Me, iサービス種類)
            Dim b As Boolean
            For Each sc As c月間DB_データ In i月間スケジュール_リスト

                ' InStr returns 0 when the text is absent, so b is True only for names that
                ' contain 日割 and do not contain 同一建物減算.
                If 0 < InStr(sc.サービスコード名称, "日割") AndAlso 0 = InStr(sc.サービスコード名称, "同一建物減算") Then
                    b = True
                Else
                    b = False
                End If

                ' Both the kind check and the name check must hold before a row's period is
                ' appended through the shared helper, which was cleared just above so periods from
                ' earlier calls do not remain.
                If sc.Intサービス種類 = iサービス種類 AndAlso sc.Is地域密着型_7X_初期加算行 = False Then
                    'ただし、対象がSCの場合、地域密着_7Xの初期加算_の場合は、初期加算反映は処理対象外とする
                    If b Then
                        c請求_月単位情報.c日割フィールド対応情報.f_append日割期間(Me, iサービス種類, sc.対象_XX_日割開始日, sc.対象_XX_日割終了日)
                    End If
                End If
            Next
        End If
        ' Every slot is reset before rebuilding, so periods from a previous call never survive
        ' into the new result.
        If 73 = iサービス種類 Then
            対象_73_給付単位_日割有無 = False
            対象_73_給付単位_日割1_開始日 = Integer.MinValue
            対象_73_給付単位_日割1_終了日 = Integer.MinValue
            対象_73_給付単位_日割2_開始日 = Integer.MinValue
            対象_73_給付単位_日割2_終了日 = Integer.MinValue
            対象_73_給付単位_日割3_開始日 = Integer.MinValue
            対象_73_給付単位_日割3_終了日 = Integer.MinValue
            Dim l As New List(Of c月間DB_データ)
            For Each sc As c月間DB_データ In i月間スケジュール_リスト
                If 73 = sc.Intサービス種類 Then
                    l.Add(sc)
                End If
            Next
            ' With no kind-73 rows, the fields stay in their reset state: no proration and all
            ' slots empty.
            If l.Count = 0 Then Exit Sub
            For Each sc As c月間DB_データ In l
                ' Only rows with a positive start day count as prorated; other rows leave the flag
                ' and slots untouched.
                If 0 < sc.対象_XX_日割開始日 Then
                    '-------------------------
                    '日割有の場合
                    '-------------------------
                    対象_73_給付単位_日割有無 = True
                    ' The first prorated row fills slot 1 directly, because an empty slot 1 means
                    ' nothing has been recorded yet.
                    If Integer.MinValue = 対象_73_給付単位_日割1_開始日 Then
                        対象_73_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                        対象_73_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                        Continue For
                    ElseIf 対象_73_給付単位_日割1_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_73_給付単位_日割1_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    ElseIf 対象_73_給付単位_日割2_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_73_給付単位_日割2_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    ElseIf 対象_73_給付単位_日割3_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_73_給付単位_日割3_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    Else
                        ' New periods are inserted in start-day order. Example: slot1 = 10–20 and
                        ' a row with 1–5 arrives, so slot1 becomes 1–5 and slot2 becomes 10–20. A
                        ' later 25–31 is not below 1, slot2 is occupied and 25 is not below 10, so
                        ' it lands in slot3. Only three slots exist, so a fourth distinct period
                        ' displaces whatever is in slot3.
                        If sc.対象_XX_日割開始日 < 対象_73_給付単位_日割1_開始日 Then
                            対象_73_給付単位_日割3_開始日 = 対象_73_給付単位_日割2_開始日
                            対象_73_給付単位_日割3_終了日 = 対象_73_給付単位_日割2_終了日
                            対象_73_給付単位_日割2_開始日 = 対象_73_給付単位_日割1_開始日
                            対象_73_給付単位_日割2_終了日 = 対象_73_給付単位_日割1_終了日
                            対象_73_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                            対象_73_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                        ElseIf 対象_73_給付単位_日割2_開始日 = Integer.MinValue Then
                            対象_73_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                            対象_73_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                        Else
                            ' Slots 1 and 2 are both filled here, so the new start is compared
                            ' against slot 2 to decide whether it goes before slot 2 or into slot
                            ' 3.
                            If sc.対象_XX_日割開始日 < 対象_73_給付単位_日割2_開始日 Then
                                対象_73_給付単位_日割3_開始日 = 対象_73_給付単位_日割2_開始日
                                対象_73_給付単位_日割3_終了日 = 対象_73_給付単位_日割2_終了日
                                対象_73_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                                対象_73_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                            Else
                                対象_73_給付単位_日割3_開始日 = sc.対象_XX_日割開始日
                                対象_73_給付単位_日割3_終了日 = sc.対象_XX_日割終了日
                            End If
                        End If
                    End If


                End If
            Next
        End If
        ' This mirrors the kind-73 branch exactly, using the kind-75 fields: reset, collect the
        ' kind-75 rows, then do an ordered, de-duplicated insert into three slots.
        If 75 = iサービス種類 Then
            対象_75_給付単位_日割有無 = False
            対象_75_給付単位_日割1_開始日 = Integer.MinValue
            対象_75_給付単位_日割1_終了日 = Integer.MinValue
            対象_75_給付単位_日割2_開始日 = Integer.MinValue
            対象_75_給付単位_日割2_終了日 = Integer.MinValue
            対象_75_給付単位_日割3_開始日 = Integer.MinValue
            対象_75_給付単位_日割3_終了日 = Integer.MinValue
            Dim l As New List(Of c月間DB_データ)
            For Each sc As c月間DB_データ In i月間スケジュール_リスト
                If 75 = sc.Intサービス種類 Then
                    l.Add(sc)
                End If
            Next
            If l.Count = 0 Then Exit Sub
            For Each sc As c月間DB_データ In l
                If 0 < sc.対象_XX_日割開始日 Then
                    '-------------------------
                    '日割有の場合
                    '-------------------------
                    対象_75_給付単位_日割有無 = True
                    If Integer.MinValue = 対象_75_給付単位_日割1_開始日 Then
                        対象_75_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                        対象_75_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                        Continue For
                    ElseIf 対象_75_給付単位_日割1_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_75_給付単位_日割1_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    ElseIf 対象_75_給付単位_日割2_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_75_給付単位_日割2_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    ElseIf 対象_75_給付単位_日割3_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_75_給付単位_日割3_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    Else
                        If sc.対象_XX_日割開始日 < 対象_75_給付単位_日割1_開始日 Then
                            対象_75_給付単位_日割3_開始日 = 対象_75_給付単位_日割2_開始日
                            対象_75_給付単位_日割3_終了日 = 対象_75_給付単位_日割2_終了日
                            対象_75_給付単位_日割2_開始日 = 対象_75_給付単位_日割1_開始日
                            対象_75_給付単位_日割2_終了日 = 対象_75_給付単位_日割1_終了日
                            対象_75_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                            対象_75_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                        ElseIf 対象_75_給付単位_日割2_開始日 = Integer.MinValue Then
                            対象_75_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                            対象_75_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                        Else
                            If sc.対象_XX_日割開始日 < 対象_75_給付単位_日割2_開始日 Then
                                対象_75_給付単位_日割3_開始日 = 対象_75_給付単位_日割2_開始日
                                対象_75_給付単位_日割3_終了日 = 対象_75_給付単位_日割2_終了日
                                対象_75_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                                対象_75_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                            Else
                                対象_75_給付単位_日割3_開始日 = sc.対象_XX_日割開始日
                                対象_75_給付単位_日割3_終了日 = sc.対象_XX_日割終了日
                            End If
                        End If
                    End If


                End If
            Next
        End If

        ' Unlike 73 and 75, the slots are not reset up front, so previously stored periods, and
        ' their medical visiting nursing reduction values, are kept when some row still matches
        ' them.
        If 77 = iサービス種類 Then

            Dim l As New List(Of c月間DB_データ)
            For Each sc As c月間DB_データ In i月間スケジュール_リスト
                If 77 = sc.Intサービス種類 Then
                    ' Rows for 初期加算 and 訪問看護特別指示減算 are skipped. The 医療訪問看護減算日割 case has an empty
                    ' body, so those rows are left out of l as well. Only Case Else adds a row.
                    Select Case CType(fc.ToInt(sc.対象_7X_小規模多機能_サービス種別, False), en.小規模多機能サービス種別)
                        Case en.小規模多機能サービス種別.初期加算, en.小規模多機能サービス種別.訪問看護特別指示減算
                            Continue For
                        Case en.小規模多機能サービス種別.医療訪問看護減算日割
                        Case Else
                            l.Add(sc)

                    End Select
                End If
            Next
            ' With no qualifying rows, every kind-77 period, reduction and terminal value is
            ' cleared. The discharge joint guidance entries are cleared only when their recorded
            ' kind is 77, so entries belonging to other kinds survive.
            If l.Count = 0 Then
                対象_77_給付単位_日割有無 = False
                対象_77_給付単位_日割1_開始日 = Integer.MinValue
                対象_77_給付単位_日割1_終了日 = Integer.MinValue
                対象_77_給付単位_日割2_開始日 = Integer.MinValue
                対象_77_給付単位_日割2_終了日 = Integer.MinValue
                対象_77_給付単位_日割3_開始日 = Integer.MinValue
                対象_77_給付単位_日割3_終了日 = Integer.MinValue
                対象_77_医療訪問看護減算 = cVal._1なし()
                対象_77_医療訪問看護減算_日割1 = cVal._1なし()
                対象_77_医療訪問看護減算_日割2 = cVal._1なし()
                対象_77_医療訪問看護減算_日割3 = cVal._1なし()
                対象_77_ターミナル = cVal._1なし() 'Ver7.0.2.0
                If 対象_XX_退院時共同指導加算_サービス種類_1回目 = 77 Then
                    対象_XX_退院時共同指導加算_サービス種類_1回目 = 0
                    対象_XX_退院時共同指導加算_FK_事業所_1回目 = ""
                    対象_XX_退院時共同指導加算_摘要_指導日_1回目 = Nothing
                End If
                If 対象_XX_退院時共同指導加算_サービス種類_2回目 = 77 Then
                    対象_XX_退院時共同指導加算_サービス種類_2回目 = 0
                    対象_XX_退院時共同指導加算_FK_事業所_2回目 = ""
                    対象_XX_退院時共同指導加算_摘要_指導日_2回目 = Nothing
                End If
                Exit Sub
            Else
                ' A VB array bound of 3 gives four elements. Index 3 is never set here and matches
                ' none of the branches in the clearing loop below.
                Dim s日割_使用確認(3) As Boolean
                Dim i開始 As Integer() = {対象_77_給付単位_日割1_開始日, 対象_77_給付単位_日割2_開始日, 対象_77_給付単位_日割3_開始日}
                Dim i終了 As Integer() = {対象_77_給付単位_日割1_終了日, 対象_77_給付単位_日割2_終了日, 対象_77_給付単位_日割3_終了日}
                Dim s医療訪問看護減算日割 As String() = {対象_77_医療訪問看護減算_日割1, 対象_77_医療訪問看護減算_日割2, 対象_77_医療訪問看護減算_日割3}
                Dim i As Integer
                For i = 0 To i開始.Length - 1
                    ' Slots whose start Null2Int maps to 0 are treated as empty and are not
                    ' checked for use.
                    If 0 = mAdo.Null2Int(i開始(i)) Then Continue For
                    For Each sc As c月間DB_データ In l
                        ' A stored slot counts as used when any remaining row has exactly the same
                        ' start and end day.
                        If sc.対象_XX_日割開始日 = i開始(i) AndAlso sc.対象_XX_日割終了日 = i終了(i) Then
                            s日割_使用確認(i) = True
                            Exit For
                        End If
                    Next
                Next
                ' If at least one slot is still used, only the unused slots and their reduction
                ' values are cleared. Example: slot1 = 1–10 and slot2 = 15–31, and rows carry only
                ' 15–31, so slot1 is cleared and slot2 is kept. If no slot is used, everything is
                ' reset.
                If s日割_使用確認(0) OrElse s日割_使用確認(1) OrElse s日割_使用確認(2) Then
                    For i = 0 To s日割_使用確認.Length - 1
                        If s日割_使用確認(i) Then
                            Continue For
                        Else
                            If 0 = i Then
                                対象_77_給付単位_日割1_開始日 = Integer.MinValue
                                対象_77_給付単位_日割1_終了日 = Integer.MinValue
                                対象_77_医療訪問看護減算_日割1 = cVal._1なし()
                            ElseIf 1 = i Then
                                対象_77_給付単位_日割2_開始日 = Integer.MinValue
                                対象_77_給付単位_日割2_終了日 = Integer.MinValue
                                対象_77_医療訪問看護減算_日割2 = cVal._1なし()
                            ElseIf 2 = i Then
                                対象_77_給付単位_日割3_開始日 = Integer.MinValue
                                対象_77_給付単位_日割3_終了日 = Integer.MinValue
                                対象_77_医療訪問看護減算_日割3 = cVal._1なし()
                            End If
                        End If
                    Next
                Else
                    対象_77_給付単位_日割有無 = False
                    対象_77_給付単位_日割1_開始日 = Integer.MinValue
                    対象_77_給付単位_日割1_終了日 = Integer.MinValue
                    対象_77_給付単位_日割2_開始日 = Integer.MinValue
                    対象_77_給付単位_日割2_終了日 = Integer.MinValue
                    対象_77_給付単位_日割3_開始日 = Integer.MinValue
                    対象_77_給付単位_日割3_終了日 = Integer.MinValue
                    対象_77_医療訪問看護減算_日割1 = cVal._1なし()
                    対象_77_医療訪問看護減算_日割2 = cVal._1なし()
                    対象_77_医療訪問看護減算_日割3 = cVal._1なし()

                End If
            End If
            ' This pass adds periods from the current rows that are not already stored.
            For Each sc As c月間DB_データ In l
                If 0 < sc.対象_XX_日割開始日 Then
                    '-------------------------
                    '日割有の場合
                    '-------------------------
                    対象_77_給付単位_日割有無 = True
                    If 対象_77_給付単位_日割1_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_77_給付単位_日割1_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    ElseIf 対象_77_給付単位_日割2_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_77_給付単位_日割2_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    ElseIf 対象_77_給付単位_日割3_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_77_給付単位_日割3_終了日 = sc.対象_XX_日割終了日 Then
                        Continue For
                    Else

                        ' A new period goes into the first slot whose start Null2Int maps to 0.
                        ' There is no ordering by start day, unlike 73 and 75, and when all three
                        ' slots are occupied the period is not recorded.
                        Dim b1 = (0 = mAdo.Null2Int(対象_77_給付単位_日割1_開始日))
                        Dim b2 = (0 = mAdo.Null2Int(対象_77_給付単位_日割2_開始日))
                        Dim b3 = (0 = mAdo.Null2Int(対象_77_給付単位_日割3_開始日))
                        If b1 Then
                            対象_77_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                            対象_77_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                        ElseIf b2 Then
                            対象_77_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                            対象_77_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                        ElseIf b3 Then
                            対象_77_給付単位_日割3_開始日 = sc.対象_XX_日割開始日
                            対象_77_給付単位_日割3_終了日 = sc.対象_XX_日割終了日
                        End If

                    End If

                End If
            Next

        End If

        ' The kind-13 slots are reset and rebuilt in the same way as 73 and 75.
        If 13 = iサービス種類 Then
            対象_13_給付単位_日割有無 = False
            対象_13_給付単位_日割1_開始日 = Integer.MinValue
            対象_13_給付単位_日割1_終了日 = Integer.MinValue
            対象_13_給付単位_日割2_開始日 = Integer.MinValue
            対象_13_給付単位_日割2_終了日 = Integer.MinValue
            対象_13_給付単位_日割3_開始日 = Integer.MinValue
            対象_13_給付単位_日割3_終了日 = Integer.MinValue
            Dim l As New List(Of c月間DB_データ)
            For Each sc As c月間DB_データ In i月間スケジュール_リスト
                If 13 <> sc.Intサービス種類 Then Continue For
                ' Kind-13 rows whose 対象_13_サービス種別 converts to 0 are left out of l.
                If 0 = fc.ToInt(sc.対象_13_サービス種別, False) Then Continue For

                l.Add(sc)
            Next
            ' This tests the whole input list, not the filtered l, so the discharge joint guidance
            ' entries tagged with kind 13 are cleared only when the month's schedule list is
            ' entirely empty.
            If i月間スケジュール_リスト.Count = 0 Then
                If 13 = 対象_XX_退院時共同指導加算_サービス種類_1回目 Then
                    対象_XX_退院時共同指導加算_サービス種類_1回目 = 0
                    対象_XX_退院時共同指導加算_FK_事業所_1回目 = ""
                    対象_XX_退院時共同指導加算_摘要_指導日_1回目 = Nothing
                End If
                If 13 = 対象_XX_退院時共同指導加算_サービス種類_2回目 Then
                    対象_XX_退院時共同指導加算_サービス種類_2回目 = 0
                    対象_XX_退院時共同指導加算_FK_事業所_2回目 = ""
                    対象_XX_退院時共同指導加算_摘要_指導日_2回目 = Nothing
                End If
            End If
            ' The insertion logic is the same ordered, de-duplicated three-slot insert as for 73.
            If 0 < l.Count Then
                For Each sc As c月間DB_データ In l
                    If 0 < sc.対象_XX_日割開始日 Then
                        '-------------------------
                        '日割有の場合
                        '-------------------------
                        対象_13_給付単位_日割有無 = True
                        If Integer.MinValue = 対象_13_給付単位_日割1_開始日 Then
                            対象_13_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                            対象_13_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                            Continue For
                        ElseIf 対象_13_給付単位_日割1_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_13_給付単位_日割1_終了日 = sc.対象_XX_日割終了日 Then
                            Continue For
                        ElseIf 対象_13_給付単位_日割2_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_13_給付単位_日割2_終了日 = sc.対象_XX_日割終了日 Then
                            Continue For
                        ElseIf 対象_13_給付単位_日割3_開始日 = sc.対象_XX_日割開始日 AndAlso 対象_13_給付単位_日割3_終了日 = sc.対象_XX_日割終了日 Then
                            Continue For
                        Else
                            If sc.対象_XX_日割開始日 < 対象_13_給付単位_日割1_開始日 Then
                                対象_13_給付単位_日割3_開始日 = 対象_13_給付単位_日割2_開始日
                                対象_13_給付単位_日割3_終了日 = 対象_13_給付単位_日割2_終了日
                                対象_13_給付単位_日割2_開始日 = 対象_13_給付単位_日割1_開始日
                                対象_13_給付単位_日割2_終了日 = 対象_13_給付単位_日割1_終了日
                                対象_13_給付単位_日割1_開始日 = sc.対象_XX_日割開始日
                                対象_13_給付単位_日割1_終了日 = sc.対象_XX_日割終了日
                            ElseIf 対象_13_給付単位_日割2_開始日 = Integer.MinValue Then
                                対象_13_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                                対象_13_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                            Else
                                If sc.対象_XX_日割開始日 < 対象_13_給付単位_日割2_開始日 Then
                                    対象_13_給付単位_日割3_開始日 = 対象_13_給付単位_日割2_開始日
                                    対象_13_給付単位_日割3_終了日 = 対象_13_給付単位_日割2_終了日
                                    対象_13_給付単位_日割2_開始日 = sc.対象_XX_日割開始日
                                    対象_13_給付単位_日割2_終了日 = sc.対象_XX_日割終了日
                                Else
                                    対象_13_給付単位_日割3_開始日 = sc.対象_XX_日割開始日
                                    対象_13_給付単位_日割3_終了日 = sc.対象_XX_日割終了日
                                End If
                            End If
                        End If
                    End If
                Next

            End If


        End If

    End Sub

    ''' <summary>
    ''' The kind is compared as a two-character string code. It returns True for the listed codes,
    ''' which tells the caller to skip propagating office addition values for that kind.
    ''' </summary>
    Private Function is事業所体制加算反映_対象外(ByVal iサービス種類 As String) As Boolean
        If "73" = iサービス種類 OrElse _
            "75" = iサービス種類 OrElse _
            "68" = iサービス種類 OrElse _
            "69" = iサービス種類 OrElse _
            "76" = iサービス種類 OrElse _
            "77" = iサービス種類 OrElse _
            "79" = iサービス種類 OrElse _
            "A3" = iサービス種類 OrElse "A4" = iサービス種類 OrElse _
            "A7" = iサービス種類 OrElse "A8" = iサービス種類 OrElse _
            "A9" = iサービス種類 OrElse "AA" = iサービス種類 OrElse _
            "AB" = iサービス種類 OrElse "AC" = iサービス種類 OrElse _
            "AD" = iサービス種類 OrElse "AE" = iサービス種類 OrElse _
            "31" = iサービス種類 OrElse "34" = iサービス種類 OrElse _
            "17" = iサービス種類 OrElse "67" = iサービス種類 OrElse _
            "99" = iサービス種類 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' 吹き出しClosed直後、月間Listに対して、事業所体制／加算が決定予定であれば反映する
    ''' </summary>
    ''' <param name="i吹き出しで設定したスケジュール"></param>
    ''' <param name="io月間スケジュール_リスト"></param>
    ''' <remarks></remarks>
    Public Sub s_Set吹き出しClosed直後の事業所体制値を月全体に反映(ByVal i吹き出しで設定したスケジュール As c請求_基本, ByVal io月間スケジュール_リスト As List(Of c月間DB_データ))
        ' Mid takes the first two characters of the popup's kind, matching the codes tested by
        ' is事業所体制加算反映_対象外 and the prefix comparison applied to each row.
        Dim iサービス種類 As String = Mid(i吹き出しで設定したスケジュール.サービス種類, 1, 2)
        ' For excluded kinds nothing in the list is changed, including the name-based merge.
        If is事業所体制加算反映_対象外(iサービス種類) Then Exit Sub
        Dim l As New List(Of c月間DB_データ)
        For Each sc As c月間DB_データ In io月間スケジュール_リスト
            ' Medical visiting nursing rows are left out of both the name-based merge and the
            ' field copying below.
            If sc.Is医療訪問看護スケジュール Then Continue For
            l.Add(sc)
        Next
        ' The name-based additions are merged before the popup's field values are copied onto the
        ' same rows.
        s_set月間吹き出しClosed直後のサービス名称に含まれる加減算の反映( _
                           iサービス種類, i吹き出しで設定したスケジュール.FK_事業所, i吹き出しで設定したスケジュール.サービスコード, i吹き出しで設定したスケジュール.サービス名称, l)


        For Each sc As c月間DB_データ In l
            ' Only rows whose kind prefix and office both equal the popup schedule's are updated.
            If iサービス種類 <> Mid(sc.対象_サービス種類, 1, 2) Then Continue For
            If i吹き出しで設定したスケジュール.FK_事業所 <> sc.FK_サービス事業所 Then Continue For

            ' The value is copied unless both schedules are short-stay and their over-30-day flags
            ' differ. Example: a popup that is short-stay with the flag True and a short-stay row
            ' with the flag False is not updated. If either one is not short-stay, it is always
            ' copied.
            If Not (i吹き出しで設定したスケジュール.Is短期系 AndAlso sc.Is短期系) OrElse i吹き出しで設定したスケジュール.Is30日超スケジュール = sc.Is30日超スケジュール Then
                sc.対象_XX_介護職員処遇改善加算 = i吹き出しで設定したスケジュール.対象_XX_介護職員処遇改善加算
            End If
            If Not (i吹き出しで設定したスケジュール.Is短期系 AndAlso sc.Is短期系) OrElse i吹き出しで設定したスケジュール.Is30日超スケジュール = sc.Is30日超スケジュール Then
                sc.対象_XX_介護職員等特定処遇改善加算 = i吹き出しで設定したスケジュール.対象_XX_介護職員等特定処遇改善加算
            End If
            ' The service provision strengthening value is copied only to rows that report it as
            ' unified within the month.
            If sc.isサービス提供体制強化加算_月内で統一するサービス Then
                sc.対象_XX_サービス提供体制強化加算 = i吹き出しで設定したスケジュール.対象_XX_サービス提供体制強化
            End If
            ' For kind 38 the popup schedule must be a c月間スケジュール38_GH短期, otherwise CType throws
            ' InvalidCastException. The same precondition applies to the casts for 39, 27, 28, 14
            ' and 16.
            If "38" = iサービス種類 Then
                sc.対象_3X_夜間支援体制加算 = CType(i吹き出しで設定したスケジュール, c月間スケジュール38_GH短期)._s夜間支援体制加算
                sc.対象_3X_医療連携 = CType(i吹き出しで設定したスケジュール, c月間スケジュール38_GH短期)._s医療連携体制加算
            End If
            If "39" = iサービス種類 Then
                sc.対象_3X_夜間支援体制加算 = CType(i吹き出しで設定したスケジュール, c月間スケジュール39_予防GH短期)._s夜間支援体制加算
            End If
            If "27" = iサービス種類 Then
                sc.対象_27_夜間看護体制加算 = CType(i吹き出しで設定したスケジュール, c月間スケジュール27_特定施設短期)._s夜間看護体制加算
            End If
            If "28" = iサービス種類 Then
                sc.対象_27_夜間看護体制加算 = CType(i吹き出しで設定したスケジュール, c月間スケジュール28_地域密着特定施設短期)._s夜間看護体制加算
            End If
            If "14" = iサービス種類 Then
                ' For kind 14 the popup's flag is converted through cVal.To_1なし_or_2あり before it
                ' is stored. For kind 16 the value is assigned as is.
                sc.対象_14_社会参加支援加算 = cVal.To_1なし_or_2あり(CType(i吹き出しで設定したスケジュール, c月間スケジュール14_訪問リハ)._s有無_社会参加支援加算)
            End If
            If "16" = iサービス種類 Then
                sc.対象_16_社会参加支援加算 = CType(i吹き出しで設定したスケジュール, c月間スケジュール16_通所リハ)._s有無_社会参加支援加算
            End If
        Next

    End Sub

    ''' <summary>
    ''' 吹き出しClosed直後の事業所体制値を、月全体に反映
    ''' 更に、サービス名称に含まれる加減算を、月全体に反映
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <param name="iFK_事業所"></param>
    ''' <param name="i吹き出しで決定したサービスコード"></param>
    ''' <param name="i吹き出しで決定したサービス名称"></param>
    ''' <param name="io月間スケジュール_リスト"></param>
    ''' <remarks></remarks>
    Private Sub s_set月間吹き出しClosed直後のサービス名称に含まれる加減算の反映(ByVal iサービス種類 As String, ByVal iFK_事業所 As String, ByVal i吹き出しで決定したサービスコード As String, ByVal i吹き出しで決定したサービス名称 As String, ByVal io月間スケジュール_リスト As List(Of c月間DB_データ))
        For Each sc As c月間DB_データ In io月間スケジュール_リスト
            If iサービス種類 <> Mid(sc.対象_サービス種類, 1, 2) Then Continue For    '同種のサービス区分のみ
            If iFK_事業所 <> sc.FK_サービス事業所 Then Continue For
            ' Each matching row is passed together with its own start date-time and the popup's
            ' chosen code and name, so the merge runs once for every same-kind, same-office row.
            Ver4対応_サービスコード.s_Getサービス名称_名称内に含まれる加減算をマージ後(sc.サービス開始日時, iサービス種類, sc, i吹き出しで決定したサービスコード, i吹き出しで決定したサービス名称)
        Next
    End Sub

End Class
