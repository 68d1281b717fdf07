' Works out up to three day-proration (日割) periods for one billing month and service kind, then
' stores them both in this object's per-kind fields and on each matching monthly schedule row.
' Make日割1_3 drives the work: ini日割情報 seeds the periods from the insurance card's mid-month change
' days, set日割情報 merges each row's own period into three ordered slots held in the caller's ByRef
' locals, and a last pass rewrites each row's period from its service day. SaveData_Ado and Clone
' share mPublicFieldList, a reflected list of public fields that is filled from mClassPool on
' first use. The shared helpers look records up by update key or by month and plan state, build
' display labels, and flag days with more than two qualifying nursing visits.
Imports FCLib
Imports FCLib.en
Imports FCLib.fc

Partial Public Class c請求_月単位情報

#Region " Ｇ・日割りの自動設定 "

    ''' <summary>
    ''' Only the service kinds in the check below are handled; any other kind returns at once and
    ''' changes nothing. The flow is: seed the slots if no row carries a period, merge the rows of
    ''' this kind, blank unused slots, store the slots in this kind's fields, then realign every row
    ''' of this kind to one slot.
    ''' </summary>
    Public Sub Make日割1_3(iサービス種類 As String _
                            , i利用者情報 As c請求_利用者情報 _
                            , ByRef io月間DBリスト As List(Of c月間DB_データ))
        Dim data As c月間DB_データ
        ' Only the first two characters of the kind are compared from here on, both here and
        ' against each row's 対象_サービス種類, so longer codes with the same prefix are treated as the
        ' same kind.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Dim cod As Integer
        cod = ToInt(iサービス種類, False)
        ' Numeric kinds are matched through cod and letter kinds through the string, so "A1" to
        ' "A8" pass on the string test alone.
        If Not ((61 = cod) _
                OrElse ("A1" = iサービス種類) _
                OrElse ("A2" = iサービス種類) _
                OrElse ("A3" = iサービス種類) _
                OrElse ("A4" = iサービス種類) _
                OrElse (65 = cod) _
                OrElse ("A5" = iサービス種類) _
                OrElse ("A6" = iサービス種類) _
                OrElse ("A7" = iサービス種類) _
                OrElse ("A8" = iサービス種類) _
                OrElse (66 = cod) _
                OrElse (71 = cod) _
                OrElse (73 = cod) _
                OrElse (75 = cod) _
                OrElse (76 = cod) _
                OrElse (77 = cod)) Then
            Exit Sub
        End If

        ' 99 is larger than any day, so set日割情報 treats an empty slot as lying after every real
        ' period and fills the slots from the front.
        Dim i日割1_開始日 As Integer = 99
        Dim i日割1_終了日 As Integer = 99
        Dim i日割2_開始日 As Integer = 99
        Dim i日割2_終了日 As Integer = 99
        Dim i日割3_開始日 As Integer = 99
        Dim i日割3_終了日 As Integer = 99
        Dim is日割がない As Boolean = True
        Try
            ' This scan covers every row, not just rows of this kind; a single row with both a
            ' start and an end above zero skips the insurance-card seeding.
            For Each data In io月間DBリスト
                If (0 < Null2Int(data.対象_XX_日割開始日)) _
                        AndAlso (0 < Null2Int(data.対象_XX_日割終了日)) Then
                    is日割がない = False
                    Exit For
                End If
            Next
            If (is日割がない) Then
                ' The seeding runs only when no row has a period. Rows with a zero start or end
                ' are then ignored by set日割情報, so the seeded slots survive the merge loop.
                ini日割情報(i利用者情報, i日割1_開始日, i日割1_終了日, i日割2_開始日, i日割2_終了日, i日割3_開始日, i日割3_終了日)
            End If
            For Each data In io月間DBリスト
                If (Mid(data.対象_サービス種類, 1, 2) <> iサービス種類) Then
                    Continue For
                End If
                ' For kind 71, a row contributes its period only if it is the base night visit or
                ' its care-fee class is 2.
                If (cod = 71) Then
                    If (Not data.Is夜間訪問_基本) AndAlso (2 <> ToInt(data.対象_71_夜間訪問_介護費区分, False)) Then
                        Continue For
                    End If
                End If
                ' Example with all slots at 99: a row (1,14) ends before slot 1's start of 99, so
                ' it becomes slot 1. A row (15,31) ends before slot 2's start of 99 and begins
                ' after 14, so it becomes slot 2. Slot 3 stays (99,99).
                set日割情報(i利用者情報, data.対象_XX_日割開始日, data.対象_XX_日割終了日, i日割1_開始日, i日割1_終了日, i日割2_開始日, i日割2_終了日, i日割3_開始日, i日割3_終了日)
            Next

            ' Slots 2 and 3 that no row or seed filled become Integer.MinValue. Slot 1 keeps 99
            ' when nothing at all was found.
            If i日割2_開始日 = 99 Then
                i日割2_開始日 = Integer.MinValue
                i日割2_終了日 = Integer.MinValue
            End If

            If i日割3_開始日 = 99 Then
                i日割3_開始日 = Integer.MinValue
                i日割3_終了日 = Integer.MinValue
            End If

            ' Every handled kind gets 日割有無 = True, even when only slot 1 carries the 99
            ' placeholder. Letter kinds are stored by the If chain after this Select.
            Select Case cod
                Case 61
                    対象_61_給付単位_日割有無 = True
                    対象_61_給付単位_日割1_開始日 = i日割1_開始日
                    対象_61_給付単位_日割1_終了日 = i日割1_終了日
                    対象_61_給付単位_日割2_開始日 = i日割2_開始日
                    対象_61_給付単位_日割2_終了日 = i日割2_終了日
                    対象_61_給付単位_日割3_開始日 = i日割3_開始日
                    対象_61_給付単位_日割3_終了日 = i日割3_終了日

                Case 65
                    対象_65_給付単位_日割有無 = True
                    対象_65_給付単位_日割1_開始日 = i日割1_開始日
                    対象_65_給付単位_日割1_終了日 = i日割1_終了日
                    対象_65_給付単位_日割2_開始日 = i日割2_開始日
                    対象_65_給付単位_日割2_終了日 = i日割2_終了日
                    対象_65_給付単位_日割3_開始日 = i日割3_開始日
                    対象_65_給付単位_日割3_終了日 = i日割3_終了日

                Case 66
                    対象_66_給付単位_日割有無 = True
                    対象_66_給付単位_日割1_開始日 = i日割1_開始日
                    対象_66_給付単位_日割1_終了日 = i日割1_終了日
                    対象_66_給付単位_日割2_開始日 = i日割2_開始日
                    対象_66_給付単位_日割2_終了日 = i日割2_終了日
                    対象_66_給付単位_日割3_開始日 = i日割3_開始日
                    対象_66_給付単位_日割3_終了日 = i日割3_終了日

                Case 71
                    対象_71_給付単位_日割有無 = True
                    対象_71_給付単位_日割1_開始日 = i日割1_開始日
                    対象_71_給付単位_日割1_終了日 = i日割1_終了日
                    対象_71_給付単位_日割2_開始日 = i日割2_開始日
                    対象_71_給付単位_日割2_終了日 = i日割2_終了日
                    対象_71_給付単位_日割3_開始日 = i日割3_開始日
                    対象_71_給付単位_日割3_終了日 = i日割3_終了日

                Case 73
                    対象_73_給付単位_日割有無 = True
                    対象_73_給付単位_日割1_開始日 = i日割1_開始日
                    対象_73_給付単位_日割1_終了日 = i日割1_終了日
                    対象_73_給付単位_日割2_開始日 = i日割2_開始日
                    対象_73_給付単位_日割2_終了日 = i日割2_終了日
                    対象_73_給付単位_日割3_開始日 = i日割3_開始日
                    対象_73_給付単位_日割3_終了日 = i日割3_終了日

                Case 75
                    対象_75_給付単位_日割有無 = True
                    対象_75_給付単位_日割1_開始日 = i日割1_開始日
                    対象_75_給付単位_日割1_終了日 = i日割1_終了日
                    対象_75_給付単位_日割2_開始日 = i日割2_開始日
                    対象_75_給付単位_日割2_終了日 = i日割2_終了日
                    対象_75_給付単位_日割3_開始日 = i日割3_開始日
                    対象_75_給付単位_日割3_終了日 = i日割3_終了日

                Case 76
                    対象_76_給付単位_日割有無 = True
                    対象_76_給付単位_日割1_開始日 = i日割1_開始日
                    対象_76_給付単位_日割1_終了日 = i日割1_終了日
                    対象_76_給付単位_日割2_開始日 = i日割2_開始日
                    対象_76_給付単位_日割2_終了日 = i日割2_終了日
                    対象_76_給付単位_日割3_開始日 = i日割3_開始日
                    対象_76_給付単位_日割3_終了日 = i日割3_終了日

                Case 77
                    '' 介護用退院時共同指導加算 (Ｇ)は日割単位であり、月別１回
                    対象_77_給付単位_日割有無 = True
                    Dim xi日 As Integer
                    Dim xi終 As Integer
                    ' The stored 77 fields still hold the previous slots. A slot is swapped back
                    ' to the position whose old start it matches, so periods keep their numbering
                    ' across runs. Example: old 日割1_開始日 = 15 and new slots (1,14),(15,31) swap
                    ' into (15,31),(1,14). Negative old starts, such as MinValue, are skipped.
                    If (0 <= 対象_77_給付単位_日割1_開始日) Then
                        If (対象_77_給付単位_日割1_開始日 = i日割2_開始日) Then
                            xi日 = i日割1_開始日
                            xi終 = i日割1_終了日
                            i日割1_開始日 = i日割2_開始日
                            i日割1_終了日 = i日割2_終了日
                            i日割2_開始日 = xi日
                            i日割2_終了日 = xi終
                        ElseIf (対象_77_給付単位_日割1_開始日 = i日割3_開始日) Then
                            xi日 = i日割1_開始日
                            xi終 = i日割1_終了日
                            i日割1_開始日 = i日割3_開始日
                            i日割1_終了日 = i日割3_終了日
                            i日割3_開始日 = xi日
                            i日割3_終了日 = xi終
                        End If
                    End If
                    ' This runs after the slot-1 swap, so it compares against slots that may
                    ' already have been moved.
                    If (0 <= 対象_77_給付単位_日割2_開始日) Then
                        If (対象_77_給付単位_日割2_開始日 = i日割1_開始日) Then
                            xi日 = i日割2_開始日
                            xi終 = i日割2_終了日
                            i日割2_開始日 = i日割1_開始日
                            i日割2_終了日 = i日割1_終了日
                            i日割1_開始日 = xi日
                            i日割1_終了日 = xi終
                        ElseIf (対象_77_給付単位_日割2_開始日 = i日割3_開始日) Then
                            xi日 = i日割2_開始日
                            xi終 = i日割2_終了日
                            i日割2_開始日 = i日割3_開始日
                            i日割2_終了日 = i日割3_終了日
                            i日割3_開始日 = xi日
                            i日割3_終了日 = xi終
                        End If
                    End If
                    If (0 <= 対象_77_給付単位_日割3_開始日) Then
                        If (対象_77_給付単位_日割3_開始日 = i日割1_開始日) Then
                            xi日 = i日割3_開始日
                            xi終 = i日割3_終了日
                            i日割3_開始日 = i日割1_開始日
                            i日割3_終了日 = i日割1_終了日
                            i日割1_開始日 = xi日
                            i日割1_終了日 = xi終
                        ElseIf (対象_77_給付単位_日割3_開始日 = i日割2_開始日) Then
                            xi日 = i日割3_開始日
                            xi終 = i日割3_終了日
                            i日割3_開始日 = i日割2_開始日
                            i日割3_終了日 = i日割2_終了日
                            i日割2_開始日 = xi日
                            i日割2_終了日 = xi終
                        End If
                    End If
                    対象_77_給付単位_日割1_開始日 = i日割1_開始日
                    対象_77_給付単位_日割1_終了日 = i日割1_終了日
                    対象_77_給付単位_日割2_開始日 = i日割2_開始日
                    対象_77_給付単位_日割2_終了日 = i日割2_終了日
                    対象_77_給付単位_日割3_開始日 = i日割3_開始日
                    対象_77_給付単位_日割3_終了日 = i日割3_終了日
            End Select

            ' The A-kinds never reach the Select above because cod is not matched there, so their
            ' fields are stored here instead.
            If (iサービス種類 = "A1") Then
                対象_A1_給付単位_日割有無 = True
                対象_A1_給付単位_日割1_開始日 = i日割1_開始日
                対象_A1_給付単位_日割1_終了日 = i日割1_終了日
                対象_A1_給付単位_日割2_開始日 = i日割2_開始日
                対象_A1_給付単位_日割2_終了日 = i日割2_終了日
                対象_A1_給付単位_日割3_開始日 = i日割3_開始日
                対象_A1_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A2") Then
                対象_A2_給付単位_日割有無 = True
                対象_A2_給付単位_日割1_開始日 = i日割1_開始日
                対象_A2_給付単位_日割1_終了日 = i日割1_終了日
                対象_A2_給付単位_日割2_開始日 = i日割2_開始日
                対象_A2_給付単位_日割2_終了日 = i日割2_終了日
                対象_A2_給付単位_日割3_開始日 = i日割3_開始日
                対象_A2_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A3") Then
                対象_A3_給付単位_日割有無 = True
                対象_A3_給付単位_日割1_開始日 = i日割1_開始日
                対象_A3_給付単位_日割1_終了日 = i日割1_終了日
                対象_A3_給付単位_日割2_開始日 = i日割2_開始日
                対象_A3_給付単位_日割2_終了日 = i日割2_終了日
                対象_A3_給付単位_日割3_開始日 = i日割3_開始日
                対象_A3_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A4") Then
                対象_A4_給付単位_日割有無 = True
                対象_A4_給付単位_日割1_開始日 = i日割1_開始日
                対象_A4_給付単位_日割1_終了日 = i日割1_終了日
                対象_A4_給付単位_日割2_開始日 = i日割2_開始日
                対象_A4_給付単位_日割2_終了日 = i日割2_終了日
                対象_A4_給付単位_日割3_開始日 = i日割3_開始日
                対象_A4_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A5") Then
                対象_A5_給付単位_日割有無 = True
                対象_A5_給付単位_日割1_開始日 = i日割1_開始日
                対象_A5_給付単位_日割1_終了日 = i日割1_終了日
                対象_A5_給付単位_日割2_開始日 = i日割2_開始日
                対象_A5_給付単位_日割2_終了日 = i日割2_終了日
                対象_A5_給付単位_日割3_開始日 = i日割3_開始日
                対象_A5_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A6") Then
                対象_A6_給付単位_日割有無 = True
                対象_A6_給付単位_日割1_開始日 = i日割1_開始日
                対象_A6_給付単位_日割1_終了日 = i日割1_終了日
                対象_A6_給付単位_日割2_開始日 = i日割2_開始日
                対象_A6_給付単位_日割2_終了日 = i日割2_終了日
                対象_A6_給付単位_日割3_開始日 = i日割3_開始日
                対象_A6_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A7") Then
                対象_A7_給付単位_日割有無 = True
                対象_A7_給付単位_日割1_開始日 = i日割1_開始日
                対象_A7_給付単位_日割1_終了日 = i日割1_終了日
                対象_A7_給付単位_日割2_開始日 = i日割2_開始日
                対象_A7_給付単位_日割2_終了日 = i日割2_終了日
                対象_A7_給付単位_日割3_開始日 = i日割3_開始日
                対象_A7_給付単位_日割3_終了日 = i日割3_終了日

            ElseIf (iサービス種類 = "A8") Then
                対象_A8_給付単位_日割有無 = True
                対象_A8_給付単位_日割1_開始日 = i日割1_開始日
                対象_A8_給付単位_日割1_終了日 = i日割1_終了日
                対象_A8_給付単位_日割2_開始日 = i日割2_開始日
                対象_A8_給付単位_日割2_終了日 = i日割2_終了日
                対象_A8_給付単位_日割3_開始日 = i日割3_開始日
                対象_A8_給付単位_日割3_終了日 = i日割3_終了日

            End If
            ' Realigns each row of this kind to one of the final slots, using the day of its
            ' service start (ws計画日).
            For Each data In io月間DBリスト
                With data
                    If (Mid(.対象_サービス種類, 1, 2) <> iサービス種類) Then
                        Continue For
                    End If
                    Dim wBool As Boolean
                    wBool = True
                    Dim ws計画日 As Integer = fc.d日付関係.日付D_Int(.サービス開始日時)
                    ' A row keeps its current period only when that period equals a slot exactly
                    ' and the service day falls inside it.
                    If (.対象_XX_日割開始日 = i日割1_開始日) AndAlso (.対象_XX_日割終了日 = i日割1_終了日) AndAlso (i日割1_開始日 <= ws計画日 AndAlso ws計画日 <= i日割1_終了日) Then
                        wBool = False
                    ElseIf (.対象_XX_日割開始日 = i日割2_開始日) AndAlso (.対象_XX_日割終了日 = i日割2_終了日) AndAlso (i日割2_開始日 <= ws計画日 AndAlso ws計画日 <= i日割2_終了日) Then
                        wBool = False
                    ElseIf (.対象_XX_日割開始日 = i日割3_開始日) AndAlso (.対象_XX_日割終了日 = i日割3_終了日) AndAlso (i日割3_開始日 <= ws計画日 AndAlso ws計画日 <= i日割3_終了日) Then
                        wBool = False
                    End If

                    If (wBool) Then
                        ' Otherwise the row takes the latest slot (3, then 2, then 1) whose range
                        ' contains the service day.
                        If (0 <> Null2Int(i日割3_開始日)) AndAlso (i日割3_開始日 <= fc.d日付関係.日付D_Int(.サービス開始日時) AndAlso fc.d日付関係.日付D_Int(.サービス開始日時) <= i日割3_終了日) Then
                            .対象_XX_日割開始日 = i日割3_開始日
                            .対象_XX_日割終了日 = i日割3_終了日

                        ElseIf (0 <> Null2Int(i日割2_開始日)) AndAlso (i日割2_開始日 <= fc.d日付関係.日付D_Int(.サービス開始日時) AndAlso fc.d日付関係.日付D_Int(.サービス開始日時) <= i日割2_終了日) Then
                            .対象_XX_日割開始日 = i日割2_開始日
                            .対象_XX_日割終了日 = i日割2_終了日

                        ElseIf (0 <> Null2Int(i日割1_開始日)) AndAlso (i日割1_開始日 <= fc.d日付関係.日付D_Int(.サービス開始日時) AndAlso fc.d日付関係.日付D_Int(.サービス開始日時) <= i日割1_終了日) Then
                            .対象_XX_日割開始日 = i日割1_開始日
                            .対象_XX_日割終了日 = i日割1_終了日
                        Else
                            ' When no slot contains the day, the row falls back to slot 3, then
                            ' slot 2, when that slot's end is earlier than the day. If neither
                            ' applies, it takes slot 1.
                            If (0 <> Null2Int(i日割3_終了日)) AndAlso (i日割3_終了日 < ws計画日) Then
                                .対象_XX_日割開始日 = i日割3_開始日
                                .対象_XX_日割終了日 = i日割3_終了日

                            ElseIf (0 <> Null2Int(i日割2_終了日)) AndAlso (i日割2_終了日 < ws計画日) Then
                                .対象_XX_日割開始日 = i日割2_開始日
                                .対象_XX_日割終了日 = i日割2_終了日
                            Else
                                .対象_XX_日割開始日 = i日割1_開始日
                                .対象_XX_日割終了日 = i日割1_終了日
                            End If
                        End If
                    End If
                End With
            Next

        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Sets the slots from the insurance card's mid-month change days. If neither day is above 1,
    ''' the outputs keep the caller's values.
    ''' </summary>
    Private Sub ini日割情報(i利用者情報 As c請求_利用者情報 _
                        , ByRef o日割1_開始日 As Integer _
                        , ByRef o日割1_終了日 As Integer _
                        , ByRef o日割2_開始日 As Integer _
                        , ByRef o日割2_終了日 As Integer _
                        , ByRef o日割3_開始日 As Integer _
                        , ByRef o日割3_終了日 As Integer)
        With i利用者情報
            ' Two changes in the month: with a nearer day of 10, a change day of 20 and a
            ' month-end of 31, the slots become (1,9), (10,19) and (20,31).
            If (1 < .保険証情報.月途中_変更日_2回以上のときの月初に近い日) Then
                o日割1_開始日 = 1
                o日割1_終了日 = (.保険証情報.月途中_変更日_2回以上のときの月初に近い日 - 1)
                o日割2_開始日 = (.保険証情報.月途中_変更日_2回以上のときの月初に近い日)
                o日割2_終了日 = (.保険証情報.月途中_変更日 - 1)
                o日割3_開始日 = (.保険証情報.月途中_変更日)
                o日割3_終了日 = fc.d日付関係.日付D_Int(.請求年月_月末)

            ElseIf (1 < .保険証情報.月途中_変更日) Then
                o日割1_開始日 = 1
                o日割1_終了日 = (.保険証情報.月途中_変更日 - 1)
                o日割2_開始日 = (.保険証情報.月途中_変更日)
                o日割2_終了日 = fc.d日付関係.日付D_Int(.請求年月_月末)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Merges one period into three slots kept in order. The slots are passed ByRef and shared with
    ''' Make日割1_3 across calls, so each call sees the result of the previous ones.
    ''' </summary>
    Private Sub set日割情報(i利用者情報 As c請求_利用者情報 _
                        , i開始日 As Integer _
                        , i終了日 As Integer _
                        , ByRef o日割1_開始日 As Integer _
                        , ByRef o日割1_終了日 As Integer _
                        , ByRef o日割2_開始日 As Integer _
                        , ByRef o日割2_終了日 As Integer _
                        , ByRef o日割3_開始日 As Integer _
                        , ByRef o日割3_終了日 As Integer)
        Dim wBool As Boolean
        ' A zero start or end means the row has no period, so it is ignored.
        If (0 = i開始日) OrElse (0 = i終了日) Then
            Exit Sub
        End If
        ' Exact duplicates of any slot are ignored.
        If (i開始日 = o日割1_開始日) AndAlso (i終了日 = o日割1_終了日) Then
            Exit Sub
        End If
        If (i開始日 = o日割2_開始日) AndAlso (i終了日 = o日割2_終了日) Then
            Exit Sub
        End If
        If (i開始日 = o日割3_開始日) AndAlso (i終了日 = o日割3_終了日) Then
            Exit Sub
        End If

        ' A period lying wholly inside an existing slot is also ignored, so only new ranges are
        ' placed.
        If (o日割1_開始日 <= i開始日) AndAlso (i終了日 <= o日割1_終了日) Then
            Exit Sub
        End If
        If (o日割2_開始日 <= i開始日) AndAlso (i終了日 <= o日割2_終了日) Then
            Exit Sub
        End If
        If (o日割3_開始日 <= i開始日) AndAlso (i終了日 <= o日割3_終了日) Then
            Exit Sub
        End If
        ' When the card flags a mid-month change involving small-scale services, a period that
        ' ends on the next slot's start day counts as coming before it. This allows one-day
        ' overlap at boundaries.
        wBool = i利用者情報.保険証情報.Is月途中_自他小規模
        ' The new period lies before slot 1, so every slot shifts down one place and the old slot
        ' 3 is dropped.
        If (i終了日 < o日割1_開始日) OrElse (wBool AndAlso (i終了日 = o日割1_開始日)) Then
            o日割3_開始日 = o日割2_開始日
            o日割3_終了日 = o日割2_終了日
            o日割2_開始日 = o日割1_開始日
            o日割2_終了日 = o日割1_終了日
            o日割1_開始日 = i開始日
            o日割1_終了日 = i終了日

        ElseIf (i終了日 < o日割2_開始日) OrElse (wBool AndAlso (i終了日 = o日割2_開始日)) Then
            If (o日割1_終了日 < i開始日) OrElse (wBool AndAlso (o日割1_終了日 = i開始日)) Then
                o日割3_開始日 = o日割2_開始日
                o日割3_終了日 = o日割2_終了日

                o日割2_開始日 = i開始日
                o日割2_終了日 = i終了日
            Else
                o日割1_開始日 = i開始日
                o日割1_終了日 = i終了日
            End If

        Else
            ' The new period ends before slot 3. If it starts after slot 2's end, it overwrites
            ' slot 3. Otherwise it overwrites slot 2. Periods that end later still go into slot 3.
            If (i終了日 < o日割3_開始日) OrElse (wBool AndAlso (i終了日 = o日割3_開始日)) Then
                If (o日割2_終了日 < i開始日) OrElse (wBool AndAlso (o日割2_終了日 = i開始日)) Then
                    o日割3_開始日 = i開始日
                    o日割3_終了日 = i終了日
                Else
                    o日割2_開始日 = i開始日
                    o日割2_終了日 = i終了日
                End If
            Else
                o日割3_開始日 = i開始日
                o日割3_終了日 = i終了日
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Writes every public String, Int32, DateTime and Boolean field into adoObj under its DB
    ''' column name, adds the key, month and state columns for either the plan or the actual table,
    ''' then calls Update. Fields of other types are not written. Returns True whenever Update
    ''' returns normally.
    ''' </summary>
    Public Function SaveData_Ado(adoObj As cAdo, type As プランまたは実績) As Boolean
        Dim wType As System.Type = Me.GetType()
        ' An empty array means the field list has not been loaded yet, so it is fetched from the
        ' class pool once and reused.
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(wType)
        End If

        Dim Fld As Reflection.FieldInfo
        With adoObj
            For Each Fld In mPublicFieldList
                Dim nm As String
                nm = cデータ_基本.Convertフィールド名(フィールド名_変換モード.ソースをDB先に, Fld.Name)
                If (Fld.FieldType.Name = "String") Then
                    .SetString(nm, CStr(Fld.GetValue(Me)))
                ElseIf (Fld.FieldType.Name = "Int32") Then
                    .SetInt(nm, CInt(Fld.GetValue(Me)))
                ElseIf Fld.FieldType.Name = "DateTime" Then
                    .SetDate(nm, DateJp.CDate(Fld.GetValue(Me)))
                ElseIf Fld.FieldType.Name = "Boolean" Then
                    .SetBoolean(nm, CBool(Fld.GetValue(Me)))
                End If
            Next
            With adoObj
                If (type = プランまたは実績.プラン) Then
                    .SetString("PK_プラン_メイン", PK_XXメイン)
                    .SetInt("ケアプラン_対象年月", XX_対象年月)
                    .SetString("ケアプラン_状態", XX_状態)
                    ' A confirmed plan stamps its confirmation time with the current date, and an
                    ' empty state is saved as 暫定. Both change only the DB columns, not XX_状態.
                    If ("確定" = XX_状態) Then
                        .SetDate("最終確定日時", fc.d日付関係.当日(False))
                    ElseIf ("" = XX_状態) Then
                        .SetString("ケアプラン_状態", "暫定")
                    End If
                    ' The stored care-level override is cleared for every plan that is not a trial
                    ' calculation.
                    If Not ("試算" = XX_状態) Then
                        .SetString("試算時の指定_要介護度", "")
                    End If
                Else
                    .SetString("PK_実績_メイン", PK_XXメイン)
                    .SetInt("実績_対象年月", XX_対象年月)
                    .SetString("実績_状態", XX_状態)
                End If
                .Update()
            End With

            Return True
        End With

    End Function

    ''' <summary>
    ''' 全ての公開フィールドと、キー・年月・状態を iOrgデータ から写す（PK_XXメインと更新キーも上書きされる）。
    ''' 日割情報の対応表は写さず、次に使うときに作り直される。
    ''' </summary>
    Public Sub Clone(ByVal iOrgデータ As c請求_月単位情報)
        ' Uses the same lazily loaded field list as SaveData_Ado.
        If UBound(mPublicFieldList) < 0 Then
            mPublicFieldList = mClassPool.GetClassPool(Me.GetType())
        End If
        ' Field values are assigned as they are, so reference-type fields end up pointing to the
        ' same objects as in iOrgデータ.
        For Each Fld As Reflection.FieldInfo In mPublicFieldList
            Fld.SetValue(Me, Fld.GetValue(iOrgデータ))
        Next
        Me.PK_XXメイン = iOrgデータ.PK_XXメイン
        Me.XX_対象年月 = iOrgデータ.XX_対象年月
        Me.XX_状態 = iOrgデータ.XX_状態
        Me.Is自社 = iOrgデータ.Is自社
    End Sub

#Region "スタティック ------------------------"

    ''' <summary>
    ''' Returns the first record whose 更新キー equals the given key. An empty key returns Nothing
    ''' without scanning.
    ''' </summary>
    Public Shared Function Find(inList As List(Of c請求_月単位情報) _
                        , i更新キー As String) As c請求_月単位情報
        If (i更新キー = "") Then
            Return Nothing
        End If
        For Each co In inList
            If (co.更新キー = i更新キー) Then
                'すでにあり
                Return co
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first record for the year-month of i対象年月日. A 試算 request matches only the state
    ''' "試算", a 確定 request matches any other state, including empty, and any other request value
    ''' matches nothing.
    ''' </summary>
    Public Shared Function Find(inList As List(Of c請求_月単位情報) _
                        , i対象年月日 As DateTime _
                        , iプラン_状態 As プラン_状態) As c請求_月単位情報

        For Each co In inList
            With co
                If (.XX_対象年月 = fc.d日付関係.西暦YM_Int(i対象年月日)) Then
                    If (iプラン_状態 = プラン_状態.試算) AndAlso (.XX_状態 = "試算") Then
                        Return co
                    End If
                    If (iプラン_状態 = プラン_状態.確定) AndAlso (.XX_状態 <> "試算") Then
                        Return co
                    End If
                End If
            End With
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' The same search as the list overload, over an array.
    ''' </summary>
    Public Shared Function Find(inList() As c請求_月単位情報 _
                        , i対象年月日 As DateTime _
                        , iプラン_状態 As プラン_状態) As c請求_月単位情報

        For Each co In inList
            With co
                If (.XX_対象年月 = fc.d日付関係.西暦YM_Int(i対象年月日)) Then
                    If (iプラン_状態 = プラン_状態.試算) AndAlso (.XX_状態 = "試算") Then
                        Return co
                    End If
                    If (iプラン_状態 = プラン_状態.確定) AndAlso (.XX_状態 <> "試算") Then
                        Return co
                    End If
                End If
            End With
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a combo item whose text is the Japanese-era year-month followed by the state, and
    ''' whose value is 更新キー, the key the first Find overload matches on.
    ''' </summary>
    Public Function MakeCombo行情報() As cComboData
        Dim ret As cComboData
        With Me
            Dim str As String
            str = "   "
            ' "確定" follows three spaces and any other state follows five, while an empty state
            ' shows "(なし)".
            If (.XX_状態 = "確定") Then
                str = str & .XX_状態
            ElseIf (.XX_状態 <> "") Then
                str = str & "  " & .XX_状態
            Else
                str = str & "    (なし)"
            End If
            Dim s年月 As String
            s年月 = fc.d日付関係.和暦YM(.XX_対象年月_Date, False)

            ret = New FCLib.cComboData(s年月 & str, .更新キー)

        End With
        Return ret
    End Function

    ''' <summary>
    ''' Returns a new array in which this object appears before every element with the same 対象年月.
    ''' inList itself is not changed.
    ''' </summary>
    Public Function Add試算データInList(ByRef inList() As c請求_月単位情報) As c請求_月単位情報()
        '   対象月 が同一のデータの前に自分自身を追加する
        Dim i専用 As c請求_月単位情報
        ' The array holds inList.Length + 2 slots. With inputs A (April) and B (May) and this
        ' object for May, the result is A, this object, B, Nothing, and unused trailing slots stay
        ' Nothing.
        Dim wall(inList.Length + 1) As c請求_月単位情報

        Dim i付 As Integer
        i付 = 0
        For Each i専用 In inList
            With i専用
                If (.XX_対象年月 = Me.XX_対象年月) Then
                    wall(i付) = Me
                    i付 += 1
                End If
                wall(i付) = i専用
                i付 += 1
            End With
        Next
        Add試算データInList = wall
    End Function

    ''' <summary>
    ''' Turns the first characters of the first-visit addition code and the operating-standard
    ''' reduction code into a label and colour. Codes other than "2" or "3" leave "なし" in black.
    ''' </summary>
    Public Shared Sub Make加算減算_文字列(i初回加算 As String _
                                , i運営基準減算 As String _
                                , ByRef o結果文字列 As String _
                                , ByRef o表示色 As System.Drawing.Color)
        o結果文字列 = "なし"
        o表示色 = Color.Black
        Dim str As String = ""

        ' An early exit happens only when both codes are empty or start with "1". Otherwise the
        ' checks below decide the label.
        If (i初回加算 = "") OrElse (Mid(i初回加算, 1, 1) = "1") Then
            If (i運営基準減算 = "") OrElse (Mid(i運営基準減算, 1, 1) = "1") Then
                Exit Sub
            End If
        End If

        ' The first-visit addition wins over the reduction. For example, "1" with "2" yields
        ' 運営基準減算Ⅰ in dark red, while "3" with "2" yields 初回加算Ⅱ in blue.
        If (Mid(i初回加算, 1, 1) = "2") Then
            o結果文字列 = "初回加算Ⅰ"
            o表示色 = Color.Blue

        ElseIf (Mid(i初回加算, 1, 1) = "3") Then
            o結果文字列 = "初回加算Ⅱ"
            o表示色 = Color.Blue

        ElseIf (Mid(i運営基準減算, 1, 1) = "2") Then
            o結果文字列 = "運営基準減算Ⅰ"
            o表示色 = Color.FromArgb(192, 0, 0)

        ElseIf (Mid(i運営基準減算, 1, 1) = "3") Then
            o結果文字列 = "運営基準減算Ⅱ"
            o表示色 = Color.FromArgb(192, 0, 0)

        End If
    End Sub

    ''' <summary>
    ''' Groups the visits of service kinds 13 and 63 with 資格者区分 2 by service day, sorts each day by
    ''' start time, then tells every visit whether its day counts as more than two visits.
    ''' </summary>
    Public Shared Sub s_Set訪問看護_２回超スケジュール(io月間DBスケジュール_リスト As List(Of c月間DB_データ))
        Dim dic As List(Of c月間DB_データ)()
        Dim Is強制でリハビリ2超 As Boolean
        dic = Nothing
        ' ReDim dic(31) gives indexes 0 to 31, so the day number from 日付D_Int can be used as the
        ' index directly. Slot 0 is never read below.
        ReDim dic(31)

        For Each d月間DB_データ In io月間DBスケジュール_リスト
            With d月間DB_データ
                If (.Intサービス種類 <> 13) AndAlso (.Intサービス種類 <> 63) Then
                    Continue For
                End If

                If (2 <> ToInt(.対象_13_資格者区分, False)) Then
                    Continue For
                End If

                Dim i日 As Integer = fc.d日付関係.日付D_Int(.サービス開始日時)
                If (dic(i日) Is Nothing) Then
                    dic(i日) = New List(Of c月間DB_データ)
                    dic(i日).Add(d月間DB_データ)

                Else
                    Dim ic As cFor(Of c月間DB_データ)
                    ' Walks the day's visits from the front and inserts the new visit before the
                    ' first one that starts later. Equal start times therefore go after the
                    ' existing ones.
                    ic = New cFor(Of c月間DB_データ)(dic(i日), cFor(Of c月間DB_データ).en処理順.先頭から)
                    Dim b As Boolean = False
                    For Each d In ic
                        If (.サービス開始日時 < d.サービス開始日時) Then
                            dic(i日).Insert(ic._pInt処理中Index, d月間DB_データ)
                            b = True
                            Exit For
                        End If
                    Next
                    ' No later visit was found, so the new one goes at the end.
                    If (b = False) Then
                        dic(i日).Add(d月間DB_データ)
                    End If
                End If

            End With
        Next

        For i日 As Integer = 1 To 31
            If (dic(i日) IsNot Nothing) Then
                For i件数 As Integer = 0 To dic(i日).Count - 1
                    If (dic(i日)(i件数) IsNot Nothing) Then
                        ' The flag is the same for every visit on a day. For example, three visits
                        ' on day 5 are all flagged, while two are flagged only when the earliest
                        ' visit's 強制でリハビリ2超 is 2.
                        Is強制でリハビリ2超 = (2 < dic(i日).Count)
                        If (2 = ToInt(dic(i日)(0).対象_13_強制でリハビリ2超, False)) Then
                            Is強制でリハビリ2超 = True
                        End If
                        dic(i日)(i件数).s_Set対象_13_一日での２回超(Is強制でリハビリ2超)
                    End If
                Next
            End If
        Next

    End Sub

#End Region

End Class
