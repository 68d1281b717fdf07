' Works out the day-based proration ranges for one monthly schedule row and records, day by day,
' which row of the month owns each day. Make日割情報 first screens the schedule's service-kind code.
' It then uses the per-code flags and stored ranges in io月単位情報 and the insurance-card mid-month
' change flags to decide whether the month is split, and builds up to three day segments, writing
' them back into io月単位情報 the first time they are computed. Finally it picks the segment holding
' the schedule's start day as the schedule's own range and fills o日割_月間テーブル with 更新キー values from
' i月間DBリスト and the schedule. io月単位情報 is state shared across calls: later calls for the same code
' reuse the segments an earlier call stored.
Imports FCLib

Partial Public Class c月間DB_データ
    Implements IComparable, I介護スケジュール_初回加算

#Region "日割り計算"

#Region "日割り計算"

    ''' <summary>
    ''' For service kinds it does not handle, the method only allocates the table. Otherwise it
    ''' updates in place ioスケジュール's 対象_XX_日割開始日/終了日 and io月単位情報's per-code proration flags and
    ''' segment fields. A caller-given start day above 0, with its end day, can replace a matching
    ''' segment or become the schedule's range when the schedule has no start date. isメッセージあり only
    ''' controls whether the switch-to-daily message box is shown.
    ''' </summary>
    Public Shared Sub Make日割情報(ByVal isメッセージあり As Boolean, _
                                  ByVal i請求_利用者情報 As c請求_利用者情報, _
                                  ByRef ioスケジュール As c月間DB_データ, _
                                  ByRef i月間DBリスト As List(Of c月間DB_データ), _
                                  ByRef o日割_月間テーブル() As String, _
                                  ByRef io月単位情報 As c請求_月単位情報, _
                                  ByVal i呼び元指定の日割り開始日 As Integer, _
                                  ByVal i呼び元指定の日割り終了日 As Integer)


        '■日割り計算
        Dim つなぎ日 As Integer = 0
        ' つなぎ日 and cntループ02 carry the schedule's own first and last day into the final table fill;
        ' they stay 0 when the schedule is not found among the same-kind rows of i月間DBリスト.
        Dim cntループ02 As Integer = 0

        ' Allocated before any early return, so the caller always receives a new 32-slot array
        ' (indexes 0 to 31) whose slots stay Nothing unless the fill step at the end runs; slots
        ' are addressed by day of month.
        o日割_月間テーブル = New String(31) {}

        Dim i要介護度の変わり目はあるか As Boolean

        Dim cnt As Integer

        With ioスケジュール
            ' fc.ToInt parses the whole kind string, while the A-prefixed kinds are matched
            ' separately by their first two characters through Mid.
            Dim iサービス種類コード As Integer = fc.ToInt(.対象_サービス種類, False)

            ' Only the listed numeric codes, kinds starting A1 to A8, and code 13 with a nonzero
            ' 対象_13_サービス種別 go on; anything else returns here with an empty table.
            If 61 <> iサービス種類コード AndAlso 65 <> iサービス種類コード AndAlso 66 <> iサービス種類コード AndAlso 71 <> iサービス種類コード AndAlso _
                73 <> iサービス種類コード AndAlso 75 <> iサービス種類コード AndAlso 76 <> iサービス種類コード AndAlso _
                77 <> iサービス種類コード AndAlso _
                "A1" <> Mid(.対象_サービス種類, 1, 2) AndAlso "A2" <> Mid(.対象_サービス種類, 1, 2) AndAlso _
                "A3" <> Mid(.対象_サービス種類, 1, 2) AndAlso "A4" <> Mid(.対象_サービス種類, 1, 2) AndAlso _
                "A5" <> Mid(.対象_サービス種類, 1, 2) AndAlso "A6" <> Mid(.対象_サービス種類, 1, 2) AndAlso _
                "A7" <> Mid(.対象_サービス種類, 1, 2) AndAlso "A8" <> Mid(.対象_サービス種類, 1, 2) AndAlso _
                (13 <> iサービス種類コード OrElse (13 = iサービス種類コード AndAlso 0 = fc.ToInt(ioスケジュール.対象_13_サービス種別, False))) Then
                Exit Sub
            End If

        End With

        ' Independent fixed-rate or fixed-amount kinds that are not on a per-day basis get both
        ' range fields set to Integer.MinValue and return with an empty table; per-day ones
        ' continue like any other kind.
        If c請求_基本.is総合事業_独自定率サービス(Mid(ioスケジュール.対象_サービス種類, 1, 2)) OrElse c請求_基本.is総合事業_独自定額サービス(Mid(ioスケジュール.対象_サービス種類, 1, 2)) Then
            If Not ioスケジュール.Is日単位_総合事業定率定額 Then
                ioスケジュール.対象_XX_日割開始日 = Integer.MinValue
                ioスケジュール.対象_XX_日割終了日 = Integer.MinValue
                Exit Sub
            End If
        End If

        ' Same parse as above; iサービス種類コード27 further down holds the same value again.
        Dim iサービス種類コード2 As Integer = fc.ToInt(ioスケジュール.対象_サービス種類, False)
        ' When this code's proration flag in io月単位情報 is still False, a mid-month insurance change
        ' is needed to go on. With a 居宅-to-居宅 change only 73, 76 and 77 continue. The other listed
        ' change kinds continue for every code, because their branch is empty and control falls
        ' through. With no change at all the method returns.
        If (61 = iサービス種類コード2 AndAlso io月単位情報.対象_61_給付単位_日割有無 = False) OrElse _
            (65 = iサービス種類コード2 AndAlso io月単位情報.対象_65_給付単位_日割有無 = False) OrElse _
            (66 = iサービス種類コード2 AndAlso io月単位情報.対象_66_給付単位_日割有無 = False) OrElse _
            (71 = iサービス種類コード2 AndAlso io月単位情報.対象_71_給付単位_日割有無 = False) OrElse _
            (73 = iサービス種類コード2 AndAlso io月単位情報.対象_73_給付単位_日割有無 = False) OrElse _
            (75 = iサービス種類コード2 AndAlso io月単位情報.対象_75_給付単位_日割有無 = False) OrElse _
            (76 = iサービス種類コード2 AndAlso io月単位情報.対象_76_給付単位_日割有無 = False) OrElse _
            (77 = iサービス種類コード2 AndAlso io月単位情報.対象_77_給付単位_日割有無 = False) OrElse _
            (13 = iサービス種類コード2 AndAlso io月単位情報.対象_13_給付単位_日割有無 = False) OrElse _
            ("A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A1_給付単位_日割有無 = False) OrElse _
            ("A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A2_給付単位_日割有無 = False) OrElse _
            ("A3" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A3_給付単位_日割有無 = False) OrElse _
            ("A4" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A4_給付単位_日割有無 = False) OrElse _
            ("A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A5_給付単位_日割有無 = False) OrElse _
            ("A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A6_給付単位_日割有無 = False) OrElse _
            ("A7" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A7_給付単位_日割有無 = False) OrElse _
            ("A8" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A8_給付単位_日割有無 = False) Then

            '居宅になって30日以降の判断は別の場所へ引っ越し 2015.4.13
            With i請求_利用者情報
                If .保険証情報.Is月途中_居宅_居宅 Then
                    If 76 <> iサービス種類コード2 AndAlso 77 <> iサービス種類コード2 AndAlso _
                        73 <> iサービス種類コード2 Then
                        Exit Sub
                    End If
                ElseIf .保険証情報.Is月途中_居宅_予防 OrElse .保険証情報.Is月途中_予防_居宅 OrElse _
                    .保険証情報.Is月途中_予防_予防 OrElse .保険証情報.Is月途中_事業_予防 OrElse _
                    .保険証情報.Is月途中_事業_居宅 Then
                Else
                    Exit Sub
                End If
            End With

        End If
        i要介護度の変わり目はあるか = False
        '上限に多い限度額もある！（介護だけ）
        Dim i上限要介護度位置 As Integer = 0

        ' Both start at 0, meaning not yet seen; _2 will hold the first day whose entry is 要介護
        ' followed by ５, and _1 the first day with any other 要介護 entry.
        Dim i日割対象_要介護度位置_1 As Integer
        Dim i日割対象_要介護度位置_2 As Integer
        '090610　限度額起因で末尾以外の変わり目がある
        If 13 = iサービス種類コード2 Then
            ' Days 1 to 31 of 要介護リスト are scanned, for code 13 only. Example: entries 要介護３ on days
            ' 1 to 11 and 要介護５ from day 12 give _1 = 1 and _2 = 12, so a level change is reported.
            For cnt = 1 To 31
                If "要介護" = Mid(i請求_利用者情報.保険証情報.要介護リスト(cnt), 1, 3) Then
                    If "５" = Mid(i請求_利用者情報.保険証情報.要介護リスト(cnt), 4) Then
                        If 0 = i日割対象_要介護度位置_2 Then
                            i日割対象_要介護度位置_2 = cnt
                        End If
                    Else
                        If 0 = i日割対象_要介護度位置_1 Then
                            i日割対象_要介護度位置_1 = cnt
                        End If
                    End If
                End If
            Next
            ' A change counts only when both kinds of entry occur in the month; which of the two
            ' came first is sorted out when the segments are built.
            If 0 < i日割対象_要介護度位置_1 AndAlso 0 < i日割対象_要介護度位置_2 Then
                i要介護度の変わり目はあるか = True
            End If
        End If

        ' Raised whenever this call has segments to apply. It drives the early return for
        ' schedules that already hold a range, the setting of the per-code proration flags, and
        ' the choice of the schedule's own range.
        Dim i日割り必要フラグ = False '20110719 ADD

        ' Used as day numbers: they bound the loops that index 要介護リスト and the 32-slot table by
        ' day.
        Dim i請求開始年月_月初2 As Integer = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月初)
        Dim i請求終了年月_月末2 As Integer = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末)

        ' Up to three segments of the month, each a start and end day. Integer.MinValue marks an
        ' unused segment, and a containment test against such a slot fails for any real day
        ' because its end is below every day number.
        Dim i上限_日割_開始日(2) As Integer : i上限_日割_開始日(0) = Integer.MinValue : i上限_日割_開始日(1) = Integer.MinValue : i上限_日割_開始日(2) = Integer.MinValue
        Dim i上限_日割_終了日(2) As Integer : i上限_日割_終了日(0) = Integer.MinValue : i上限_日割_終了日(1) = Integer.MinValue : i上限_日割_終了日(2) = Integer.MinValue

        ' True when none of this code's three stored segment starts is set yet (all read as 0
        ' through mAdo.Null2Int), that is, no earlier call has split the month for this code.
        Dim i月単位で計算される月か As Boolean = False

        Dim iサービス種類コード27 As Integer = fc.ToInt(ioスケジュール.対象_サービス種類, False)

        If 61 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_61_給付単位_日割1_開始日) AndAlso _
                0 = mAdo.Null2Int(io月単位情報.対象_61_給付単位_日割2_開始日) AndAlso _
                0 = mAdo.Null2Int(io月単位情報.対象_61_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If

        ElseIf 65 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_65_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_65_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_65_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 66 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_66_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_66_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_66_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 71 = iサービス種類コード27 Then
            ' For code 71 with service code 1112 the proration flag is forced True before the
            ' checks, so the flag-based exits below do not stop it.
            If "1112" = ioスケジュール.対象_サービスコード Then
                io月単位情報.対象_71_給付単位_日割有無 = True
            End If
            If 0 = mAdo.Null2Int(io月単位情報.対象_71_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_71_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_71_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 73 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_73_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_73_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_73_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 75 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_75_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_75_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_75_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 76 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_76_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_76_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_76_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 77 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_77_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_77_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_77_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf 13 = iサービス種類コード27 Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_13_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_13_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_13_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf "A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A1_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A1_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A1_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf "A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A2_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A2_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A2_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf "A3" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A3_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A3_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A3_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If

        ElseIf "A4" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A4_給付単位_日割1_開始日) AndAlso _
               0 = mAdo.Null2Int(io月単位情報.対象_A4_給付単位_日割2_開始日) AndAlso _
               0 = mAdo.Null2Int(io月単位情報.対象_A4_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If

        ElseIf "A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A5_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A5_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A5_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf "A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A6_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A6_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A6_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf "A7" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A7_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A7_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A7_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        ElseIf "A8" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            If 0 = mAdo.Null2Int(io月単位情報.対象_A8_給付単位_日割1_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A8_給付単位_日割2_開始日) AndAlso _
           0 = mAdo.Null2Int(io月単位情報.対象_A8_給付単位_日割3_開始日) Then
                i月単位で計算される月か = True
            End If
        End If

        ' In an unsplit month the method continues in these cases: a mid-month change (a 居宅-to-居宅
        ' change counting only for 73, 76 and 77), or, for code 13, a level change. In every other
        ' case it returns when this code's proration flag is False. The first two branches are
        ' empty, so control falls through.
        If i月単位で計算される月か = True Then
            '居宅31日判断
            If ((73 = iサービス種類コード27 OrElse 76 = iサービス種類コード27 OrElse _
               77 = iサービス種類コード27) AndAlso i請求_利用者情報.保険証情報.Is月途中_居宅_居宅) OrElse _
               i請求_利用者情報.保険証情報.Is月途中_居宅_予防 OrElse _
               i請求_利用者情報.保険証情報.Is月途中_予防_居宅 OrElse _
               i請求_利用者情報.保険証情報.Is月途中_予防_予防 OrElse _
               i請求_利用者情報.保険証情報.Is月途中_事業_予防 OrElse _
               i請求_利用者情報.保険証情報.Is月途中_事業_居宅 Then
            ElseIf 13 = iサービス種類コード27 AndAlso (i請求_利用者情報.保険証情報.Is月途中_居宅_予防 OrElse _
                            i請求_利用者情報.保険証情報.Is月途中_予防_居宅 OrElse i要介護度の変わり目はあるか) Then
            ElseIf 61 = iサービス種類コード27 AndAlso io月単位情報.対象_61_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 65 = iサービス種類コード27 AndAlso io月単位情報.対象_65_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A1_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A2_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A3" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A3_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A4" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A4_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A5_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A6_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A7" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A7_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf "A8" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A8_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 66 = iサービス種類コード27 AndAlso io月単位情報.対象_66_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 71 = iサービス種類コード27 AndAlso io月単位情報.対象_71_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 73 = iサービス種類コード27 AndAlso io月単位情報.対象_73_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 75 = iサービス種類コード27 AndAlso io月単位情報.対象_75_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 76 = iサービス種類コード27 AndAlso io月単位情報.対象_76_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 77 = iサービス種類コード27 AndAlso io月単位情報.対象_77_給付単位_日割有無 = False Then
                Exit Sub
            ElseIf 13 = iサービス種類コード27 AndAlso io月単位情報.対象_13_給付単位_日割有無 = False Then
                Exit Sub
            End If
        End If

        ' When this code is already flagged for proration, the three segments an earlier call
        ' stored in io月単位情報 are copied in and reused. Only the block matching the current kind
        ' applies, since each block tests a different code.
        If iサービス種類コード27 = 61 AndAlso io月単位情報.対象_61_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_61_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_61_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_61_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_61_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_61_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_61_給付単位_日割3_終了日
        End If

        If iサービス種類コード27 = 65 AndAlso io月単位情報.対象_65_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_65_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_65_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_65_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_65_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_65_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_65_給付単位_日割3_終了日

        End If
        If "A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A1_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A1_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A1_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A1_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A1_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A1_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A1_給付単位_日割3_終了日

        End If
        If "A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A2_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A2_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A2_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A2_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A2_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A2_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A2_給付単位_日割3_終了日
        End If
        If "A3" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A3_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A3_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A3_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A3_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A3_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A3_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A3_給付単位_日割3_終了日
        End If
        If "A4" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A4_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A4_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A4_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A4_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A4_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A4_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A4_給付単位_日割3_終了日
        End If
        If "A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A5_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A5_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A5_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A5_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A5_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A5_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A5_給付単位_日割3_終了日
        End If
        If "A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A6_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A6_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A6_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A6_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A6_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A6_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A6_給付単位_日割3_終了日
        End If
        If "A7" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A7_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A7_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A7_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A7_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A7_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A7_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A7_給付単位_日割3_終了日
        End If
        If "A8" = Mid(ioスケジュール.対象_サービス種類, 1, 2) AndAlso io月単位情報.対象_A8_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_A8_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_A8_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_A8_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_A8_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_A8_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_A8_給付単位_日割3_終了日
        End If

        If 66 = iサービス種類コード27 AndAlso io月単位情報.対象_66_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_66_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_66_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_66_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_66_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_66_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_66_給付単位_日割3_終了日
        End If

        If 71 = iサービス種類コード27 AndAlso io月単位情報.対象_71_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_71_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_71_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_71_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_71_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_71_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_71_給付単位_日割3_終了日
        End If

        If 73 = iサービス種類コード27 AndAlso io月単位情報.対象_73_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_73_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_73_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_73_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_73_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_73_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_73_給付単位_日割3_終了日
        End If

        If 75 = iサービス種類コード27 AndAlso io月単位情報.対象_75_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_75_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_75_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_75_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_75_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_75_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_75_給付単位_日割3_終了日
        End If

        If 76 = iサービス種類コード27 AndAlso io月単位情報.対象_76_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_76_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_76_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_76_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_76_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_76_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_76_給付単位_日割3_終了日
        End If

        If 77 = iサービス種類コード27 AndAlso io月単位情報.対象_77_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_77_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_77_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_77_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_77_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_77_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_77_給付単位_日割3_終了日
        End If
        If 13 = iサービス種類コード27 AndAlso io月単位情報.対象_13_給付単位_日割有無 = True Then
            i日割り必要フラグ = True '20110719 ADD
            i上限_日割_開始日(0) = io月単位情報.対象_13_給付単位_日割1_開始日 : i上限_日割_終了日(0) = io月単位情報.対象_13_給付単位_日割1_終了日
            i上限_日割_開始日(1) = io月単位情報.対象_13_給付単位_日割2_開始日 : i上限_日割_終了日(1) = io月単位情報.対象_13_給付単位_日割2_終了日
            i上限_日割_開始日(2) = io月単位情報.対象_13_給付単位_日割3_開始日 : i上限_日割_終了日(2) = io月単位情報.対象_13_給付単位_日割3_終了日
        End If

        ' A schedule that already holds a start day above 0 keeps it when stored segments exist,
        ' so repeated calls neither overwrite its range nor rebuild the table.
        If i日割り必要フラグ = True AndAlso 0 < mAdo.Null2Int(ioスケジュール.対象_XX_日割開始日) Then
            Exit Sub
        End If

        ' Set only by the mid-month branches below; when True, the segments are re-cut at every
        ' change in 要介護リスト.
        Dim i給付_回数単位を含む As Boolean = False
        Dim iA1A2単位を含む As Boolean = False
        ' For A1/A2 the list is checked for count-based units with isA1A2_回数単位を含む, and for A5/A6
        ' with isA5A6_回数単位を含む. When such units are found, the mid-month split below is skipped for
        ' that kind.
        If "A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            iA1A2単位を含む = isA1A2_回数単位を含む(i月間DBリスト, "A1")
        ElseIf "A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            iA1A2単位を含む = isA1A2_回数単位を含む(i月間DBリスト, "A2")
        ElseIf "A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            iA1A2単位を含む = isA5A6_回数単位を含む(i月間DBリスト, "A5")
        ElseIf "A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
            iA1A2単位を含む = isA5A6_回数単位を含む(i月間DBリスト, "A6")
        End If
        Dim i独自の定率定額サービス As Boolean = False
        If c請求_基本.is総合事業_独自定率サービス(Mid(ioスケジュール.対象_サービス種類, 1, 2)) OrElse c請求_基本.is総合事業_独自定額サービス(Mid(ioスケジュール.対象_サービス種類, 1, 2)) Then
            i独自の定率定額サービス = True
        End If
        ' For 73, 76 or 77 with a 居宅-to-居宅 change, the month splits at 月途中_変更日. Example: change
        ' day 15 in a 30-day month gives segment 0 = 1 to 14 and segment 1 = 15 to 30, with
        ' segment 2 unused. These values replace any segments copied in above.
        If (73 = iサービス種類コード27 OrElse 76 = iサービス種類コード27 OrElse _
            77 = iサービス種類コード27) AndAlso i請求_利用者情報.保険証情報.Is月途中_居宅_居宅 Then
            i日割り必要フラグ = True
            i給付_回数単位を含む = True
            i上限_日割_開始日(0) = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月初) : i上限_日割_終了日(0) = i請求_利用者情報.保険証情報.月途中_変更日 - 1
            i上限_日割_開始日(1) = i上限_日割_終了日(0) + 1 : i上限_日割_終了日(1) = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末)

        ElseIf (i請求_利用者情報.保険証情報.Is月途中_居宅_予防 OrElse _
           i請求_利用者情報.保険証情報.Is月途中_予防_居宅 OrElse _
           i請求_利用者情報.保険証情報.Is月途中_予防_予防 OrElse _
           i請求_利用者情報.保険証情報.Is月途中_事業_予防 OrElse _
           i請求_利用者情報.保険証情報.Is月途中_事業_居宅) AndAlso _
           iA1A2単位を含む = False AndAlso i独自の定率定額サービス = False Then
            i日割り必要フラグ = True
            i給付_回数単位を含む = True
            ' When the nearer-to-month-start change day is above 1, it adds a third segment.
            ' Example: that day 10 and 月途中_変更日 20 in a 31-day month give 1 to 9, 10 to 19 and 20
            ' to 31. Otherwise change day 20 gives 1 to 19 and 20 to 31.
            If 1 < i請求_利用者情報.保険証情報.月途中_変更日_2回以上のときの月初に近い日 Then
                i上限_日割_開始日(0) = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月初) : i上限_日割_終了日(0) = i請求_利用者情報.保険証情報.月途中_変更日_2回以上のときの月初に近い日 - 1
                i上限_日割_開始日(1) = i上限_日割_終了日(0) + 1 : i上限_日割_終了日(1) = i請求_利用者情報.保険証情報.月途中_変更日 - 1
                '前月のほうが広い場合もある
                i上限_日割_開始日(2) = i上限_日割_終了日(1) + 1 : i上限_日割_終了日(2) = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末)
            Else
                i上限_日割_開始日(0) = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月初) : i上限_日割_終了日(0) = i請求_利用者情報.保険証情報.月途中_変更日 - 1
                '前月のほうが広い場合もある
                i上限_日割_開始日(1) = i上限_日割_終了日(0) + 1 : i上限_日割_終了日(1) = fc.d日付関係.日付D_Int(i請求_利用者情報.請求年月_月末)
            End If

        ElseIf i要介護度の変わり目はあるか Then
            '月内上限チェック開始（介護だけ）
            i日割り必要フラグ = True
            ' Level-change split for code 13: the earlier first-seen day starts segment 0, and the
            ' later one starts segment 1, which runs to month end. Example in a 30-day month: _1 =
            ' 1 and _2 = 12 give 1 to 11 and 12 to 30, while _1 = 18 and _2 = 1 give 1 to 17 and
            ' 18 to 30. Segment 0 starts at the earlier first-seen day, which need not be day 1.
            If i日割対象_要介護度位置_1 < i日割対象_要介護度位置_2 Then
                i上限_日割_開始日(0) = i日割対象_要介護度位置_1 : i上限_日割_終了日(0) = i日割対象_要介護度位置_2 - 1
                i上限_日割_開始日(1) = i日割対象_要介護度位置_2 : i上限_日割_終了日(1) = i請求終了年月_月末2
            Else
                i上限_日割_開始日(0) = i日割対象_要介護度位置_2 : i上限_日割_終了日(0) = i日割対象_要介護度位置_1 - 1
                i上限_日割_開始日(1) = i日割対象_要介護度位置_1 : i上限_日割_終了日(1) = i請求終了年月_月末2
            End If
        End If

        ' The caller's range is ignored for the independent fixed-rate or fixed-amount kinds. If
        ' segment 0 starts at 0, the caller's range becomes segment 0 as given. Otherwise segments
        ' 0 and 1 are each replaced by the caller's range when Is期間の中に完全に含まれる holds for that
        ' segment's dates and the caller's dates. Both sets of dates are built by 西暦YMD_Date日指定
        ' from the billing month start and the day numbers.
        If 0 < i呼び元指定の日割り開始日 Then
            If c請求_基本.is総合事業_独自定率サービス(Mid(ioスケジュール.対象_サービス種類, 1, 2)) OrElse c請求_基本.is総合事業_独自定額サービス(Mid(ioスケジュール.対象_サービス種類, 1, 2)) Then
            ElseIf 0 = i上限_日割_開始日(0) Then
                i上限_日割_開始日(0) = i呼び元指定の日割り開始日 : i上限_日割_終了日(0) = i呼び元指定の日割り終了日
            Else
                Dim 請求開始年月_上限_D1 As Date = fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i上限_日割_開始日(0))
                Dim 請求終了年月_上限_D1 As Date = fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i上限_日割_終了日(0))
                Dim 呼び元_D1 As Date = fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i呼び元指定の日割り開始日)
                Dim 呼び元_D2 As Date = fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i呼び元指定の日割り終了日)
                If fc.d日付関係.Is期間の中に完全に含まれる(請求開始年月_上限_D1, 請求終了年月_上限_D1, 呼び元_D1, 呼び元_D2) = True Then
                    i上限_日割_開始日(0) = i呼び元指定の日割り開始日 : i上限_日割_終了日(0) = i呼び元指定の日割り終了日
                End If
                ' Segment 1 is tested only when both of its days are set; segment 2 is never
                ' replaced by the caller's range.
                If i上限_日割_開始日(1) <> Integer.MinValue AndAlso i上限_日割_終了日(1) <> Integer.MinValue Then
                    請求開始年月_上限_D1 = fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i上限_日割_開始日(1))
                    請求終了年月_上限_D1 = fc.d日付関係.西暦YMD_Date日指定(i請求_利用者情報.請求年月_月初, i上限_日割_終了日(1))
                    If fc.d日付関係.Is期間の中に完全に含まれる(請求開始年月_上限_D1, 請求終了年月_上限_D1, 呼び元_D1, 呼び元_D2) = True Then
                        i上限_日割_開始日(1) = i呼び元指定の日割り開始日 : i上限_日割_終了日(1) = i呼び元指定の日割り終了日
                    End If
                End If
            End If
        End If

        With ioスケジュール
            ' Only in a month not yet split for this code are the local segments written back to
            ' io月単位情報. Later calls for the same code then find nonzero starts, take the copy path
            ' above and share these segments. The stored values are those before the 要介護リスト re-cut
            ' below, which changes only the local arrays.
            If i月単位で計算される月か = True Then
                If 61 = iサービス種類コード27 Then
                    io月単位情報.対象_61_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_61_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_61_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_61_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_61_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_61_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 65 = iサービス種類コード27 Then
                    io月単位情報.対象_65_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_65_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_65_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_65_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_65_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_65_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 66 = iサービス種類コード27 Then
                    io月単位情報.対象_66_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_66_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_66_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_66_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_66_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_66_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 71 = iサービス種類コード27 Then
                    io月単位情報.対象_71_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_71_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_71_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_71_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_71_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_71_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 73 = iサービス種類コード27 Then
                    io月単位情報.対象_73_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_73_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_73_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_73_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_73_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_73_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 75 = iサービス種類コード27 Then
                    io月単位情報.対象_75_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_75_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_75_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_75_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_75_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_75_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 76 = iサービス種類コード27 Then
                    io月単位情報.対象_76_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_76_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_76_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_76_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_76_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_76_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 77 = iサービス種類コード27 Then
                    io月単位情報.対象_77_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_77_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_77_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_77_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_77_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_77_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf 13 = iサービス種類コード27 Then
                    io月単位情報.対象_13_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_13_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_13_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_13_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_13_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_13_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A1_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A1_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A1_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A1_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A1_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A1_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A2_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A2_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A2_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A2_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A2_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A2_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A3" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A3_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A3_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A3_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A3_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A3_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A3_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A4" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A4_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A4_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A4_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A4_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A4_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A4_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A5_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A5_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A5_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A5_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A5_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A5_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A6_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A6_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A6_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A6_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A6_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A6_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A7" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A7_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A7_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A7_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A7_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A7_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A7_給付単位_日割3_終了日 = i上限_日割_終了日(2)
                ElseIf "A8" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                    io月単位情報.対象_A8_給付単位_日割1_開始日 = i上限_日割_開始日(0)
                    io月単位情報.対象_A8_給付単位_日割1_終了日 = i上限_日割_終了日(0)
                    io月単位情報.対象_A8_給付単位_日割2_開始日 = i上限_日割_開始日(1)
                    io月単位情報.対象_A8_給付単位_日割2_終了日 = i上限_日割_終了日(1)
                    io月単位情報.対象_A8_給付単位_日割3_開始日 = i上限_日割_開始日(2)
                    io月単位情報.対象_A8_給付単位_日割3_終了日 = i上限_日割_終了日(2)

                End If

            End If
        End With

        ' i上限要介護度位置 starts at 0, so the re-cut begins from segment 0, and an unset start there
        ' becomes the month start day.
        If i給付_回数単位を含む Then
            If mAdo.isNullInt(i上限_日割_開始日(i上限要介護度位置)) Then
                i上限_日割_開始日(i上限要介護度位置) = i請求開始年月_月初2
            End If

            ' Each day is compared with the 要介護リスト entry on the current segment's start day. At a
            ' difference, that segment ends the day before and the next segment starts there.
            ' Example: one entry on days 1 to 9 and another from day 10 give segment 0 = 1 to 9
            ' and segment 1 starting at 10. With only three slots, the list can change at most
            ' twice in the month.
            For cnt = i請求開始年月_月初2 To i請求終了年月_月末2
                If i請求_利用者情報.保険証情報.要介護リスト(cnt) <> i請求_利用者情報.保険証情報.要介護リスト(i上限_日割_開始日(i上限要介護度位置)) Then
                    i上限_日割_終了日(i上限要介護度位置) = cnt - 1
                    i上限要介護度位置 = i上限要介護度位置 + 1
                    i上限_日割_開始日(i上限要介護度位置) = cnt
                End If
            Next

            ' The last segment reached keeps any end the mid-month branches already set; only an
            ' unset end is filled with the month end day.
            If Integer.MinValue = i上限_日割_終了日(i上限要介護度位置) Then
                i上限_日割_終了日(i上限要介護度位置) = i請求終了年月_月末2
            End If
        Else
            '超法規的月内上限ひっかかり対応（変わり目がないとき）
        End If


        '僅か、限度額やGHでない場合日割りを行う　2011.8.15
        If i日割り必要フラグ = True Then

            ' The flag for this code is recorded so later calls reuse the segments. Codes 61, A1
            ' and A2 record False instead when their 強制月単位 flag is set, which keeps them on
            ' monthly units.
            If iサービス種類コード27 = 61 Then
                If io月単位情報.対象_61_有無_強制月単位 = True Then
                    io月単位情報.対象_61_給付単位_日割有無 = False
                Else
                    io月単位情報.対象_61_給付単位_日割有無 = True
                End If
            End If

            If "A1" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                If io月単位情報.対象_A1_有無_強制月単位 = True Then
                    io月単位情報.対象_A1_給付単位_日割有無 = False
                Else
                    io月単位情報.対象_A1_給付単位_日割有無 = True
                End If
            End If

            If "A2" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                '"A2" 強制
                If io月単位情報.対象_A2_有無_強制月単位 = True Then
                    io月単位情報.対象_A2_給付単位_日割有無 = False
                Else
                    io月単位情報.対象_A2_給付単位_日割有無 = True
                End If
            End If

            ' A3 to A8 and the remaining numeric codes have no 強制月単位 check and are set True
            ' whenever segments were applied.
            If "A3" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                io月単位情報.対象_A3_給付単位_日割有無 = True
            End If
            If "A4" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                io月単位情報.対象_A4_給付単位_日割有無 = True
            End If
            If "A5" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                io月単位情報.対象_A5_給付単位_日割有無 = True
            End If
            If "A6" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                io月単位情報.対象_A6_給付単位_日割有無 = True
            End If
            If "A7" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                io月単位情報.対象_A7_給付単位_日割有無 = True
            End If
            If "A8" = Mid(ioスケジュール.対象_サービス種類, 1, 2) Then
                io月単位情報.対象_A8_給付単位_日割有無 = True
            End If

            If 65 = iサービス種類コード27 Then
                io月単位情報.対象_65_給付単位_日割有無 = True
            End If

            If 66 = iサービス種類コード27 Then
                io月単位情報.対象_66_給付単位_日割有無 = True
            End If

            If 71 = iサービス種類コード27 Then
                io月単位情報.対象_71_給付単位_日割有無 = True
            End If

            If 73 = iサービス種類コード27 Then
                io月単位情報.対象_73_給付単位_日割有無 = True
            End If

            If 75 = iサービス種類コード27 Then
                io月単位情報.対象_75_給付単位_日割有無 = True
            End If

            If 76 = iサービス種類コード27 Then
                io月単位情報.対象_76_給付単位_日割有無 = True
            End If

            If 77 = iサービス種類コード27 Then
                io月単位情報.対象_77_給付単位_日割有無 = True
            End If

            If 13 = iサービス種類コード27 Then
                io月単位情報.対象_13_給付単位_日割有無 = True
            End If

        End If

        ' The table is filled when any code's proration flag is True, not only the current one's.
        ' So the fill below can run even when this call set no flag and left the schedule's range
        ' unchanged.
        If io月単位情報.対象_61_給付単位_日割有無 OrElse io月単位情報.対象_A1_給付単位_日割有無 _
            OrElse io月単位情報.対象_A2_給付単位_日割有無 OrElse io月単位情報.対象_A3_給付単位_日割有無 OrElse _
            io月単位情報.対象_A4_給付単位_日割有無 OrElse io月単位情報.対象_65_給付単位_日割有無 OrElse _
            io月単位情報.対象_A5_給付単位_日割有無 OrElse io月単位情報.対象_A6_給付単位_日割有無 OrElse _
            io月単位情報.対象_A7_給付単位_日割有無 OrElse io月単位情報.対象_A8_給付単位_日割有無 OrElse _
            io月単位情報.対象_66_給付単位_日割有無 OrElse io月単位情報.対象_71_給付単位_日割有無 OrElse _
            io月単位情報.対象_73_給付単位_日割有無 OrElse io月単位情報.対象_75_給付単位_日割有無 OrElse _
            io月単位情報.対象_76_給付単位_日割有無 OrElse io月単位情報.対象_77_給付単位_日割有無 OrElse _
            io月単位情報.対象_13_給付単位_日割有無 Then

            If i日割り必要フラグ = True Then
                '月の一部
                If i月単位で計算される月か = True Then
                    ' The message appears only when this call splits a month that was unsplit for
                    ' this code and the caller asked for messages.
                    If isメッセージあり Then
                        'シミュレーションの場合出ると、邪魔である 20110410　return formから引っ越し
                        MsgBox("月単位ではなく、日割単位での指定となります。")
                    End If
                End If
                ' baseD1 is the day number of the schedule's service start, used to pick the
                ' segment it falls in.
                Dim baseD1 As Integer = fc.d日付関係.日付D_Int(ioスケジュール.サービス開始日時)
                ' A schedule whose start is empty, as judged by mAdo.isNull_YMD_WeekYMD, takes the
                ' caller's range directly when one is given.
                If mAdo.isNull_YMD_WeekYMD(ioスケジュール.サービス開始日時) AndAlso 0 < i呼び元指定の日割り開始日 Then
                    ioスケジュール.対象_XX_日割開始日 = i呼び元指定の日割り開始日
                    ioスケジュール.対象_XX_日割終了日 = i呼び元指定の日割り終了日
                Else

                    ' For 71, 76 and 77 with no start date and a 居宅/予防 switch, the segment is
                    ' chosen by the change kind: 居宅-to-予防 takes segment 0, and 予防-to-居宅 takes
                    ' segment 1.
                    If mAdo.isNullDate(ioスケジュール.サービス開始日時) AndAlso _
                        (i請求_利用者情報.保険証情報.Is月途中_予防_居宅 OrElse i請求_利用者情報.保険証情報.Is月途中_居宅_予防) AndAlso _
                        (76 = iサービス種類コード27 OrElse 77 = iサービス種類コード27 OrElse 71 = iサービス種類コード27) Then

                        If i請求_利用者情報.保険証情報.Is月途中_居宅_予防 Then
                            ioスケジュール.対象_XX_日割開始日 = i上限_日割_開始日(0) : ioスケジュール.対象_XX_日割終了日 = i上限_日割_終了日(0)
                        ElseIf i請求_利用者情報.保険証情報.Is月途中_予防_居宅 Then
                            ioスケジュール.対象_XX_日割開始日 = i上限_日割_開始日(1) : ioスケジュール.対象_XX_日割終了日 = i上限_日割_終了日(1)
                        End If

                    Else

                        ' Otherwise the segment containing the start day becomes the schedule's
                        ' range, tested in the order 0, 1, 2. Example: segments 1 to 14 and 15 to
                        ' 30 with a start on day 20 give 15 to 30. If no segment contains the day,
                        ' the range is left as it was.
                        If i上限_日割_開始日(0) <= baseD1 AndAlso baseD1 <= i上限_日割_終了日(0) Then
                            ioスケジュール.対象_XX_日割開始日 = i上限_日割_開始日(0) : ioスケジュール.対象_XX_日割終了日 = i上限_日割_終了日(0)
                        ElseIf i上限_日割_開始日(1) <= baseD1 AndAlso baseD1 <= i上限_日割_終了日(1) Then
                            ioスケジュール.対象_XX_日割開始日 = i上限_日割_開始日(1) : ioスケジュール.対象_XX_日割終了日 = i上限_日割_終了日(1)
                        ElseIf i上限_日割_開始日(2) <= baseD1 AndAlso baseD1 <= i上限_日割_終了日(2) Then
                            ioスケジュール.対象_XX_日割開始日 = i上限_日割_開始日(2) : ioスケジュール.対象_XX_日割終了日 = i上限_日割_終了日(2)
                        Else
                        End If
                    End If
                End If
            End If

            Dim iループ As Integer = 0
            Dim iループ_POS_From As Integer = 0
            Dim iループ_POS_To As Integer = 0

            ' Every row sharing the schedule's two-character kind prefix writes its 更新キー over its
            ' range. Where the rows overlap, later rows overwrite earlier ones on shared days.
            For Each w月間DBロー As c月間DB_データ In i月間DBリスト

                If Mid(ioスケジュール.対象_サービス種類, 1, 2) = Mid(w月間DBロー.対象_サービス種類, 1, 2) Then
                    ' The row carrying the schedule's 更新キー uses the schedule's newly set range
                    ' instead of the row's stored one, so keys are relied on to identify the
                    ' schedule within the list.
                    If w月間DBロー.更新キー = ioスケジュール.更新キー Then
                        iループ_POS_From = mAdo.Null2Int(ioスケジュール.対象_XX_日割開始日)
                        iループ_POS_To = mAdo.Null2Int(ioスケジュール.対象_XX_日割終了日)
                        つなぎ日 = iループ_POS_From : cntループ02 = iループ_POS_To
                    Else
                        iループ_POS_From = mAdo.Null2Int(w月間DBロー.対象_XX_日割開始日)
                        iループ_POS_To = mAdo.Null2Int(w月間DBロー.対象_XX_日割終了日)
                    End If

                    '月またぎ日割りの場合の終了日の丸め0515
                    iループ_POS_To = Math.Min(fc.d日付関係.日付D_Int(fc.d日付関係.月末(w月間DBロー.サービス開始日時)), iループ_POS_To)
                    ' The end was clamped to the month-end day of the row's service start, so a
                    ' range running past month end stays within the table's days.
                    For cnt = iループ_POS_From To iループ_POS_To
                        o日割_月間テーブル(cnt) = w月間DBロー.更新キー
                    Next
                End If
            Next
            '補正
            If 0 = mAdo.Null2Int(つなぎ日) Then
                つなぎ日 = mAdo.Null2Int(ioスケジュール.対象_XX_日割開始日)
                ' When the schedule was not found among the same-kind rows, its own range is taken
                ' here instead.
                cntループ02 = mAdo.Null2Int(ioスケジュール.対象_XX_日割終了日)
            End If
            '丸め
            cntループ02 = Math.Min(fc.d日付関係.日付D_Int(fc.d日付関係.月末(ioスケジュール.サービス開始日時)), cntループ02)
            ' The schedule's key is written last, after the same month-end clamp, so on
            ' overlapping days it wins over every other row.
            For cnt = つなぎ日 To cntループ02
                o日割_月間テーブル(cnt) = ioスケジュール.更新キー
            Next

        End If

    End Sub
#End Region

#End Region
End Class
