' Turns one monthly schedule row, either plan or actual, into a billing schedule object and
' appends it to this user's plan or actual billing list. The concrete class is chosen in three
' stages: first by a two-character prefix for the A1 to A8 kinds, then by the numeric type in a
' Select Case, then by the 2A and 2B prefixes. Before construction, most monthly-rated kinds write
' a proration start and end day into the row, so the constructors read ranges that are already
' trimmed. The 76 and 77 paths also look back at the month's rows and at entries already in the
' billing list, adding a synthetic monthly 76 entry or removing a monthly body entry. Because of
' this, the result depends on the order in which rows are fed in. A read-only property at the end
' reports a month that has only the terminal-care management addition and no actual schedule.
Option Strict Off
Option Explicit On

Partial Public Class c請求_利用者情報
#Region "月単位スケジュールの取り込み"
    ''' <summary>
    ''' Each call adds the final value of clsスケジュール to 予定_月間スケジュールリスト or 実績_月間スケジュールリスト, depending
    ''' on isプランor実績. is利用者請求計算 only changes how the 11 訪問介護 initial-addition value is obtained.
    ''' is国保連請求 is only forwarded to the 17 and 67 welfare-equipment constructors. The function
    ''' returns True on every path, so the return value tells a caller nothing about whether the
    ''' type matched any branch.
    ''' </summary>
    Public Function Makeサービス種類別スケジュール_リスト追加(i月単位Obj As c請求_月単位情報, iスケジュールObj As c月間DB_データ, isプランor実績 As FCLib.en.プランまたは実績,
                                                      Optional is利用者請求計算 As Boolean = False, Optional is国保連請求 As Boolean = False) As Boolean
        ' サービス種類 holds the numeric form of the type code that the Select Case uses. 日割開始日 and
        ' 日割終了日 are filled by Get日割_範囲日付, and every branch reads them only after that call, so
        ' their zero starting values only matter when no proration runs.
        Dim サービス種類, 日割開始日, 日割終了日 As Integer
        Dim o事業所 As cCashJigyosyo = Nothing
        Dim key As String = iスケジュールObj.更新キー
        Dim s事業所キー As String = iスケジュールObj.FK_サービス事業所
        Dim d開始日時, d終了日時 As Date
        Dim clsスケジュール As c請求_基本 = Nothing
        ' コード keeps the raw service code. Only the 11, 17 and 67 constructors receive it; every
        ' other kind works from the row's individual fields instead.
        Dim コード As String = iスケジュールObj.対象_サービスコード

        サービス種類 = FCLib.fc.ToInt(iスケジュールObj.対象_サービス種類, False)
        s事業所キー = iスケジュールObj.FK_サービス事業所
        ' o事業所 comes from the cache manager by the row's facility key. The 23, 26, 2A, 2B and 76
        ' paths dereference it directly, so for those types the key must resolve to a cached
        ' facility record.
        o事業所 = mCashManager.Get_サービス事業所情報_PK_Key(s事業所キー)
        d終了日時 = iスケジュールObj.サービス終了日時
        d開始日時 = iスケジュールObj.サービス開始日時
        コード = iスケジュールObj.対象_サービスコード

        日割開始日 = 0

        Dim 日付DW As Integer
        日付DW = FCLib.fc.d日付関係.日付D_Int(d開始日時)
        Dim Key日 As String
        Key日 = 保険証情報.要介護リスト(日付DW)

        日割終了日 = 0

        ' Plan rows read the month's plan list and actual rows read the actual list. This choice
        ' feeds every proration lookup, initial-addition check and month-wide helper below, so a
        ' run only consults rows of its own kind through this variable.
        Dim col月間スケジュールリスト As List(Of c月間DB_データ) = DB月間プラン_リスト
        If isプランor実績 = FCLib.en.プランまたは実績.実績 Then
            col月間スケジュールリスト = DB月間実績_リスト
        End If
        ' lst請求利用者 is the output list. The 76 and 77 cases also search it to find or remove
        ' monthly entries that earlier rows of the same month added.
        Dim lst請求利用者 As List(Of c請求_基本) = 予定_月間スケジュールリスト
        If isプランor実績 = FCLib.en.プランまたは実績.実績 Then
            lst請求利用者 = 実績_月間スケジュールリスト
        End If

        clsスケジュール = Nothing

        ' Mid(…, 1, 2) takes the first two characters of the type code. This If chain and the
        ' Select Case below are evaluated independently, so a match in the Select Case would
        ' overwrite any assignment made here before the single Add at the end.
        If Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A1" Then
            ' Proration runs only when the monthly record flags A1 as 日割. Otherwise the row's
            ' stored 日割 days go to the constructor unchanged.
            If i月単位Obj.対象_A1_給付単位_日割有無 Then

                ' Get日割_範囲日付 fills 日割開始日 and 日割終了日 for this start date, care-level key, facility
                ' and type, consulting the month's rows. It is called even when the row already
                ' has a start day, but its result is used only when the row's start is still null.
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)

                ' Only an empty 日割開始日 is filled. A start day already present on the row wins over
                ' the computed range, which keeps values that were set before this call.
                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    ' When the monthly record gives a day count shorter than the computed range,
                    ' the end becomes start + count − 1. For example, a range of 10 to 31 (22
                    ' days) with 日割日数 5 becomes 10 to 14. A null count, or a count of 22 or more,
                    ' keeps 10 to 31.
                    If FCLib.mAdo.isNullInt(i月単位Obj.対象_A1_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A1_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A1_給付単位_日割日数 - 1
                    Else
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                    End If
                End If
            End If

            ' 所要時間 is a fresh array of 32 elements (indexes 0 to 31) handed to the constructor.
            ' Each branch declares its own, so nothing carries over between rows or branches.
            Dim 所要時間(31) As String
            ' The row-level cost category wins. VB's = compares Nothing as an empty string, so
            ' both an empty and a missing value fall back to the monthly A1 category.
            Dim 労働時間 As String = iスケジュールObj.対象_A1_訪問型サービスみなし_介護費区分
            If "" = 労働時間 Then
                労働時間 = i月単位Obj.対象_A1_訪問介護費区分 '20171026
            End If
            ' The constructor reads 対象_XX_日割開始日 and 対象_XX_日割終了日 after the block above may have
            ' written them, so the proration step must stay before this call. The first-visit
            ' addition comes from get初回加算_初日以外はなしにする, evaluated against the month's rows of the
            ' same plan/actual kind.
            clsスケジュール = New c月間スケジュールA1_訪問型サービス(iスケジュールObj.対象_サービス種類, False, key, o事業所, 公費リスト, Key日,
                d開始日時, d終了日時, 労働時間,
                get初回加算_初日以外はなしにする("A1", iスケジュールObj, col月間スケジュールリスト),
                i月単位Obj.対象_A1_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_11_サービス提供責任者減算,
                iスケジュールObj.対象_11_生活機能向上連携加算,
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.Is同一建物居住減算,
                iスケジュールObj.FK_利用者,
                iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A2" Then
            ' A2 uses the same trimming rule as A1, with the A2 flag and day count from the
            ' monthly record. Example: a range of 1 to 30 with 日割日数 10 becomes 1 to 10.
            If i月単位Obj.対象_A2_給付単位_日割有無 Then

                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)

                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    If FCLib.mAdo.isNullInt(i月単位Obj.対象_A2_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A2_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A2_給付単位_日割日数 - 1
                    Else
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                    End If
                End If
            End If
            ' Fresh 32-slot array for the A2 constructor; it is not shared with the A1 branch.
            Dim 所要時間(31) As String
            ' Same fallback as A1: an empty or missing row-level category means the monthly A2
            ' category is used.
            Dim 労働時間 As String = iスケジュールObj.対象_A2_訪問型サービス独自_介護費区分
            If "" = 労働時間 Then
                労働時間 = i月単位Obj.対象_A2_訪問介護費区分 '20171026
            End If
            ' Besides the A1-style arguments, A2 adds the pattern from GetA2A6訪問型通所型サービス独自_パターン
            ' and the 総合事業 insurer number and start month. It passes Nothing as its last argument.
            clsスケジュール = New c月間スケジュールA2_訪問型サービス独自(iスケジュールObj.対象_サービス種類, False, key, o事業所, 公費リスト, Key日,
                d開始日時, d終了日時,
                iスケジュールObj.GetA2A6訪問型通所型サービス独自_パターン(),
                労働時間,
                get初回加算_初日以外はなしにする("A2", iスケジュールObj, col月間スケジュールリスト),
                i月単位Obj.対象_A2_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_11_サービス提供責任者減算,
                iスケジュールObj.対象_11_生活機能向上連携加算,
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.Is同一建物居住減算,
                iスケジュールObj.対象_総合事業_保険者番号,
                iスケジュールObj.対象_総合事業_適用開始年月,
                iスケジュールObj.FK_利用者,
                iスケジュールObj.対象_XX_介護職員等特定処遇改善加算,
                Nothing)

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A3" Then
            ' For A3 the range is fetched whenever the monthly flag is set. The row is trimmed
            ' only when it is marked Is日単位_総合事業定率定額; other A3 rows keep a null start and reach the
            ' constructor that way.
            If i月単位Obj.対象_A3_給付単位_日割有無 Then
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    ' Only day-unit rows are trimmed. Example: with a computed range of 1 to 30
                    ' and 日割日数 12, the row ends up with 1 to 12; with no day count it keeps 1 to
                    ' 30.
                    If iスケジュールObj.Is日単位_総合事業定率定額 Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_A3_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A3_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A3_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If
            End If

            Dim 所要時間(31) As String

            ' A3, A4, A7 and A8 share one class. The prefix passed first, together with the
            ' service code, its name and the option code, is what separates them. The care-level
            ' argument re-indexes 要介護リスト by the start date, which yields the same entry as Key日.
            clsスケジュール = New c月間スケジュールA3A4A7A8_総合事業独自定率定額(Mid(iスケジュールObj.対象_サービス種類, 1, 2), iスケジュールObj.対象_サービスコード, iスケジュールObj.対象_サービスコード名称,
                False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                d開始日時, d終了日時,
                i月単位Obj.対象_A3_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_総合事業_オプションサービスコード,
                iスケジュールObj.対象_総合事業_保険者番号,
                iスケジュールObj.対象_総合事業_適用開始年月,
                iスケジュールObj.FK_利用者)
            '20171026

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A4" Then
            ' A4 repeats the A3 rule with the A4 monthly flag and day count, trimming only 日単位
            ' 定率定額 rows.
            If i月単位Obj.対象_A4_給付単位_日割有無 Then
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)

                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    If iスケジュールObj.Is日単位_総合事業定率定額 Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_A4_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A4_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A4_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If
            End If

            Dim 所要時間(31) As String

            ' Same shared 定率定額 class as A3; the "A4" prefix is the only thing telling the
            ' constructor which kind it bills.
            clsスケジュール = New c月間スケジュールA3A4A7A8_総合事業独自定率定額(Mid(iスケジュールObj.対象_サービス種類, 1, 2), iスケジュールObj.対象_サービスコード, iスケジュールObj.対象_サービスコード名称,
                False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                d開始日時, d終了日時,
                i月単位Obj.対象_A4_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_総合事業_オプションサービスコード,
                iスケジュールObj.対象_総合事業_保険者番号,
                iスケジュールObj.対象_総合事業_適用開始年月,
                iスケジュールObj.FK_利用者)
            '20171026

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A5" Then
            ' For A5 the vacancy or over-capacity 減算 state is set first, keyed by prefix,
            ' facility, start time and the monthly A5 減算指定. The constructor then receives the
            ' row's 対象_XX_減算指定, so this call must stay ahead of construction for any value it
            ' leaves there to be seen.
            Call c月間DB_データ.Set欠員または超過_減算状況(Mid(iスケジュールObj.対象_サービス種類, 1, 2), iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, i月単位Obj.対象_A5_減算指定)
            If i月単位Obj.対象_A5_給付単位_日割有無 Then
                ' Here the prefix string, not the numeric サービス種類, is passed as the type argument
                ' to the range lookup; A1 and A2 pass the integer.
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, Mid(iスケジュールObj.対象_サービス種類, 1, 2), col月間スケジュールリスト)
                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    If FCLib.mAdo.isNullInt(i月単位Obj.対象_A5_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A5_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A5_給付単位_日割日数 - 1
                    Else
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                    End If
                End If
            End If

            ' The care level for the service-provision-system addition is derived across the whole
            ' month, from the user, target month, care-level list, type, facility and the month's
            ' rows, rather than from the single day's Key日. It is passed to the constructor just
            ' before the month's row list.
            Dim サービス提供体制強化加算用_要介護度 As String
            サービス提供体制強化加算用_要介護度 = f_get65予防通所介護または66予防通所リハのサービス提供体制強化加算のための要介護度(
                iスケジュールObj.FK_利用者,
                i月単位Obj.XX_対象年月,
                Me.保険証情報.要介護リスト,
                iスケジュールObj.対象_サービス種類,
                iスケジュールObj.FK_サービス事業所,
                col月間スケジュールリスト)

            Dim 所要時間(31) As String
            ' Besides the A-kind proration values, this passes the row's group-activity,
            ' multiple-service and screening flags. It also passes the 同一建物 value converted to
            ' Boolean by cVal.Is該当, the 通所 category and count flag, the satellite key and the
            ' month's rows.
            clsスケジュール = New c月間スケジュールA5_通所型サービス(Mid(iスケジュールObj.対象_サービス種類, 1, 2), False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                d開始日時, d終了日時,
                iスケジュールObj.対象_XX_減算指定,
                iスケジュールObj.対象_6X_運動器機能,
                iスケジュールObj.対象_6X_栄養改善,
                iスケジュールObj.対象_6X_口腔機能向上,
                iスケジュールObj.対象_6X_事業所評価,
                i月単位Obj.対象_A5_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_XX_サービス提供体制強化加算,   '20240303
                iスケジュールObj.Is若年性認知症受入加算,
                iスケジュールObj.対象_A5_生活機能向上グループ活動加算,
                iスケジュールObj.対象_6X_選択的サービス複数実施加算,
                cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.対象_XX_生活機能向上連携加算,
                iスケジュールObj.対象_XX_栄養スクリーニング加算,
                iスケジュールObj.get通所型サービス_区分,
                iスケジュールObj.Is通所型サービス_回数,
                iスケジュールObj.FK_利用者,
                iスケジュールObj.FK_サテライト,
                iスケジュールObj.対象_XX_介護職員等特定処遇改善加算, サービス提供体制強化加算用_要介護度, col月間スケジュールリスト)

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A6" Then
            ' A6 mirrors A5: the 減算 status is prepared first, using the monthly A6 setting, and
            ' proration follows with the prefix as the type argument.
            Call c月間DB_データ.Set欠員または超過_減算状況(Mid(iスケジュールObj.対象_サービス種類, 1, 2), iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, i月単位Obj.対象_A6_減算指定)
            If i月単位Obj.対象_A6_給付単位_日割有無 Then
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, Mid(iスケジュールObj.対象_サービス種類, 1, 2), col月間スケジュールリスト)
                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    If FCLib.mAdo.isNullInt(i月単位Obj.対象_A6_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A6_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A6_給付単位_日割日数 - 1
                    Else
                        iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                        iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                    End If
                End If
            End If

            ' Integer.MinValue is the starting value of the pattern slot. The helper below gets it
            ' as its last argument, and the constructor receives whatever it holds afterwards
            ' alongside the returned care level.
            Dim サービス提供体制強化加算用_要介護度Andパターン As Integer = Integer.MinValue
            Dim サービス提供体制強化加算用_要介護度 As String
            サービス提供体制強化加算用_要介護度 = f_getA6通所型独自_サービス提供体制強化加算用_要介護度Andパターン(
                iスケジュールObj.FK_利用者,
                i月単位Obj.XX_対象年月,
                Me.保険証情報.要介護リスト,
                iスケジュールObj.対象_サービス種類,
                iスケジュールObj.FK_サービス事業所,
                col月間スケジュールリスト,
                サービス提供体制強化加算用_要介護度Andパターン)

            Dim 所要時間(31) As String
            ' Like A5, but it also carries the A2/A6 pattern, the 総合事業 insurer number and start
            ' month, and the pattern value produced by the helper above.
            clsスケジュール = New c月間スケジュールA6_通所型サービス独自(Mid(iスケジュールObj.対象_サービス種類, 1, 2), False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                d開始日時, d終了日時,
                iスケジュールObj.GetA2A6訪問型通所型サービス独自_パターン(), iスケジュールObj.対象_XX_減算指定,
                iスケジュールObj.対象_6X_運動器機能,
                iスケジュールObj.対象_6X_栄養改善,
                iスケジュールObj.対象_6X_口腔機能向上,
                iスケジュールObj.対象_6X_事業所評価,
                i月単位Obj.対象_A6_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日, 所要時間,
                iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_XX_サービス提供体制強化加算,
                iスケジュールObj.Is若年性認知症受入加算,
                iスケジュールObj.対象_A6_生活機能向上グループ活動加算,
                iスケジュールObj.対象_6X_選択的サービス複数実施加算,
                cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.対象_XX_生活機能向上連携加算,
                iスケジュールObj.対象_XX_栄養スクリーニング加算,
                iスケジュールObj.get通所型サービス_区分,
                iスケジュールObj.Is通所型サービス_回数,
                iスケジュールObj.対象_総合事業_保険者番号,
                iスケジュールObj.対象_総合事業_適用開始年月,
                iスケジュールObj.FK_利用者,
                iスケジュールObj.対象_XX_介護職員等特定処遇改善加算,
                サービス提供体制強化加算用_要介護度, サービス提供体制強化加算用_要介護度Andパターン, col月間スケジュールリスト)

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A7" Then
            ' A7 goes through the shared 定率定額 path. Trimming to 日割日数 happens only for rows marked
            ' 日単位; other rows keep whatever start day they had.
            If i月単位Obj.対象_A7_給付単位_日割有無 Then
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, Mid(iスケジュールObj.対象_サービス種類, 1, 2), col月間スケジュールリスト)
                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    If iスケジュールObj.Is日単位_総合事業定率定額 Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_A7_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A7_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A7_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If
            End If

            Dim 所要時間(31) As String

            ' A7 instance of the shared class; it takes the same argument list as A3, A4 and A8,
            ' using the A7 monthly proration flag.
            clsスケジュール = New c月間スケジュールA3A4A7A8_総合事業独自定率定額(Mid(iスケジュールObj.対象_サービス種類, 1, 2),
                                                         iスケジュールObj.対象_サービスコード, iスケジュールObj.対象_サービスコード名称,
                False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                d開始日時, d終了日時,
                i月単位Obj.対象_A7_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_総合事業_オプションサービスコード,
                iスケジュールObj.対象_総合事業_保険者番号,
                iスケジュールObj.対象_総合事業_適用開始年月,
                iスケジュールObj.FK_利用者)
            '20171026

        ElseIf Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "A8" Then
            ' A8 uses the same proration rule as A7, with the A8 monthly flag and day count.
            If i月単位Obj.対象_A8_給付単位_日割有無 Then
                Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, Mid(iスケジュールObj.対象_サービス種類, 1, 2), col月間スケジュールリスト)
                If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                    If iスケジュールObj.Is日単位_総合事業定率定額 Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_A8_給付単位_日割日数) = False AndAlso i月単位Obj.対象_A8_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_A8_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If
            End If

            Dim 所要時間(31) As String

            ' A8 instance of the shared 定率定額 class; the "A8" prefix decides which kind it bills.
            clsスケジュール = New c月間スケジュールA3A4A7A8_総合事業独自定率定額(Mid(iスケジュールObj.対象_サービス種類, 1, 2),
                                                         iスケジュールObj.対象_サービスコード, iスケジュールObj.対象_サービスコード名称,
                False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                d開始日時, d終了日時,
                i月単位Obj.対象_A8_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                所要時間, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_総合事業_オプションサービスコード,
                iスケジュールObj.対象_総合事業_保険者番号,
                iスケジュールObj.対象_総合事業_適用開始年月,
                iスケジュールObj.FK_利用者)
        End If

        ' Numeric dispatch. Each Case assigns clsスケジュール, and the 76 and 77 cases also edit
        ' lst請求利用者 before the final Add.
        Select Case サービス種類
            Case 11 '訪問介護
                Dim 所要時間 As String = ""
                ' Customer-billing runs take the initial-addition value from the month-first
                ' physical/life-support helper. Other runs use the helper that drops it on every
                ' day but the first. The string result travels in the local named 所要時間 to the
                ' constructor.
                If is利用者請求計算 Then
                    所要時間 = get初回加算_月初日の身体生活で算定(iスケジュールObj, col月間スケジュールリスト)
                Else
                    所要時間 = get初回加算_初日以外はなしにする(11, iスケジュールObj, col月間スケジュールリスト)
                End If
                ' 11 is built per visit from the raw service code and the row's content,
                ' two-person, emergency and actual-hours fields. No 日割 step runs for this kind.
                clsスケジュール = New c月間スケジュール11_訪問介護(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, コード, iスケジュールObj.対象_11_介護内容区分,
             iスケジュールObj.対象_11_事業所加算, iスケジュールObj.対象_11_二人訪問, iスケジュールObj.対象_11_緊急時訪問加算, 所要時間, iスケジュールObj.対象_11_実サービス時間数, iスケジュールObj.対象_11_サービス提供責任者減算, iスケジュールObj.対象_11_生活機能向上連携加算,
             iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_XX_介護職員処遇改善加算, iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上, iスケジュールObj.対象_11_共生型,
             iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)

            Case 61 '予防訪問介護
                ' 61 follows the same trimming rule as A1, using the monthly 61 flag and day
                ' count. Example: a range of 5 to 31 with a count of 3 gives 5 to 7.
                If i月単位Obj.対象_61_給付単位_日割有無 Then

                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)

                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_61_給付単位_日割日数) = False AndAlso i月単位Obj.対象_61_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_61_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                Dim 所要時間(31) As String
                ' The row-level 61 cost category comes first; the monthly one is used when it is
                ' empty or missing.
                Dim 労働時間 As String = iスケジュールObj.対象_61_予防訪問介護_介護費区分
                If "" = 労働時間 Then
                    労働時間 = i月単位Obj.対象_61_訪問介護費区分 '20171026
                End If
                clsスケジュール = New c月間スケジュール61_予防訪問介護(サービス種類, False, key, o事業所, 公費リスト, Key日, d開始日時, d終了日時, 労働時間,
                                                             get初回加算_初日以外はなしにする(61, iスケジュールObj, col月間スケジュールリスト),
                                          i月単位Obj.対象_61_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                                          所要時間,
                iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_11_サービス提供責任者減算,
                iスケジュールObj.対象_11_生活機能向上連携加算,
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.Is同一建物居住減算)

            Case 12 '訪問入浴
                ' Bathing visits take per-visit fields only: partial bath, the three-staff flag
                ' and the additions and reductions on the row.
                clsスケジュール = New c月間スケジュール12_訪問入浴(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, iスケジュールObj.対象_12_清拭又は部分浴, iスケジュールObj.対象_12_介護職員3人,
                                            iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_XX_介護職員処遇改善加算, iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                                            iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)

            Case 13 '訪問看護
                ' The time-band category is derived from the service-code name and the start time,
                ' so changing either can move a visit into a different band.
                Dim 時間帯区分 As en.訪問看護_時間帯区分
                時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(iスケジュールObj.サービスコード名称, iスケジュールObj.サービス開始日時)
                ' The literal "1.非該当" fills one fixed slot. The emergency-visit slot becomes
                ' "2.該当" whenever the monthly 13 emergency field is non-empty. Discharge
                ' joint-guidance details for up to two occasions come from the monthly record.
                clsスケジュール = New c月間スケジュール13_訪問看護(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, 時間帯区分,
             iスケジュールObj.対象_13_資格者区分, iスケジュールObj.対象_13_ターミナルケア, "1.非該当", iスケジュールObj.対象_13_死亡日, iスケジュールObj.対象_13_二人訪問, iスケジュールObj.対象_13_二人訪問_複１, iスケジュールObj.対象_13_複数訪問,
             iスケジュールObj.対象_13_時間延長,
             IIf(i月単位Obj.対象_13_緊急時訪問 <> "", "2.該当", "1.非該当"),
                iスケジュールObj.対象_13_区分_特別管理, iスケジュールObj.対象_13_夜朝_深夜加算, i月単位Obj.対象_13_緊急時訪問, i月単位Obj.対象_13_特別管理, i月単位Obj.対象_13_特別管理加算区分,
                  i月単位Obj.対象_XX_退院時共同指導加算_FK_事業所_1回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_サービス種類_1回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_摘要_指導日_1回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_FK_事業所_2回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_サービス種類_2回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_摘要_指導日_2回目,
              i月単位Obj.対象_13_ターミナル, iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者,
             get初回加算_初日以外はなしにする(13, iスケジュールObj, col月間スケジュールリスト), iスケジュールObj.対象_13_看護介護連携強化加算, iスケジュールObj.対象_13_看護体制強化加算, iスケジュールObj.対象_13_一日での２回超,
                  iスケジュールObj.対象_13_強制でリハビリ2超,
                  iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                  iスケジュールObj.対象_13_介護連携強化加算_出席日, iスケジュールObj.FK_サテライト,
                  iスケジュールObj._医療_月間DB_データ)
                '20190917 医療訪問看護対応
                If 0 = FCLib.fc.ToInt(iスケジュールObj.対象_13_サービス種別, False) Then
                    '通常の訪問看護/医療訪問看護

                Else
                    '20200303 定期巡回随時訪問介護看護 訪問看護サービス type=13
                    Dim 定期巡回_スケジュール As New c介護保険_13訪問看護_定期巡回()
                    定期巡回_スケジュール.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, False, 保険証情報.要介護リスト, col月間スケジュールリスト, iスケジュールObj, i月単位Obj, Nothing)
                    ' When the row's 13 sub-type is non-zero, the per-visit object built above is
                    ' discarded. It is replaced by a wrapper around a 定期巡回 insurance object filled
                    ' from the user's care-level list, the month's rows, this row and the monthly
                    ' record.
                    clsスケジュール = New c月間スケジュール13_訪問看護_定期巡回(False, key, 公費リスト, 定期巡回_スケジュール)
                End If
            Case 14 '訪問リハ
                ' cVal.Isあり turns the social-participation flag into a Boolean. An empty string is
                ' passed in the slot just before the registration number.
                clsスケジュール = New c月間スケジュール14_訪問リハ(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, iスケジュールObj.対象_14_短期集中, i月単位Obj.対象_14_退院日,
                                               iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者,
                                               iスケジュールObj.対象_14_リハビリマネジメント加算, cVal.Isあり(iスケジュールObj.対象_14_社会参加支援加算),
                                               iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                                               iスケジュールObj.対象_14_医師が計画作成に関わっていない減算, "",  ''VISIT/CARE/VALDERIA
                iスケジュールObj.VISIT登録番号)  ''VISIT/CARE/VALDERIA
            Case 15 '通所介護
                Dim 所要時間 As String = ""
                ' For 15 the 減算 status call gets an empty local string as its last argument
                ' instead of a monthly setting. It runs before the constructor reads 対象_XX_減算指定.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, 所要時間)

                ' Day care also receives Key日 for the care level, the ADL value with its
                ' measurement date, and the month's rows, so results can depend on the other rows
                ' in the month.
                clsスケジュール = New c月間スケジュール15_通所介護(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
             iスケジュールObj.対象_通所_日常生活上の世話, iスケジュールObj.対象_通所_入浴, iスケジュールObj.対象_15_機能訓練, iスケジュールObj.対象_通所_栄養改善サービス, iスケジュールObj.対象_通所_口腔機能向上,
             iスケジュールObj.対象_15_認知症加算, iスケジュールObj.対象_15_中重度者ケア体制加算, iスケジュールObj.対象_15_個別送迎体制強化加算, iスケジュールObj.対象_15_入浴介助体制強化加算,
             iスケジュールObj.対象_XX_減算指定,   '20180401
             iスケジュールObj.対象_XX_サービス提供体制強化加算,
             iスケジュールObj.Is中山間地域利用者,
             iスケジュールObj.Is若年性認知症受入加算,
             iスケジュールObj.val通所_送迎減算,
             iスケジュールObj.対象_XX_介護職員処遇改善加算,
             iスケジュールObj.対象_15_生活相談員配置等加算,
             iスケジュールObj.対象_XX_生活機能向上連携加算,
             iスケジュールObj.対象_XX_栄養スクリーニング加算,
             iスケジュールObj.対象_15_ADL維持等加算, iスケジュールObj.対象_通所_ADL値, iスケジュールObj.対象_通所_ADL値測定日,
             iスケジュールObj.対象_15_共生型,
             cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
             iスケジュールObj.FK_サテライト,
                  iスケジュールObj.対象_XX_介護職員等特定処遇改善加算,
             col月間スケジュールリスト)
            Case 16 '通所リハビリテーション

                Dim 所要時間 As String = ""
                ' Same 減算 preparation as 15, again with an empty local string in place of a
                ' monthly setting.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, 所要時間)

                ' Day rehab takes the discharge date from the monthly 16 record; every other input
                ' comes from the row.
                clsスケジュール = New c月間スケジュール16_通所リハ(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
             iスケジュールObj.対象_通所_日常生活上の世話, iスケジュールObj.対象_通所_入浴, iスケジュールObj.対象_16_リハビリマネジメント加算,
             iスケジュールObj.対象_16_短期集中リハ, iスケジュールObj.対象_通所_栄養改善サービス, iスケジュールObj.対象_通所_口腔機能向上, iスケジュールObj.対象_XX_減算指定,
             i月単位Obj.対象_16_退院日, iスケジュールObj.対象_16_認知症短期集中, iスケジュールObj.対象_16_療法士体制強化,
             iスケジュールObj.対象_XX_サービス提供体制強化加算,
             iスケジュールObj.Is中山間地域利用者,
             iスケジュールObj.Is若年性認知症受入加算,
             iスケジュールObj.対象_16_重度療養管理加算,
             iスケジュールObj.val通所_送迎減算,
             iスケジュールObj.対象_XX_介護職員処遇改善加算,
             iスケジュールObj.対象_16_重度療養加算_摘要_利用者の状態,
             iスケジュールObj.対象_16_生活行為向上リハ加算,
             iスケジュールObj.対象_16_生活リハ後の継続減算,
             iスケジュールObj.対象_16_中重度者ケア体制加算,
                                            iスケジュールObj.対象_16_社会参加支援加算,  '20240303
             cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
             iスケジュールObj.対象_XX_栄養スクリーニング加算,  ' 201604
             iスケジュールObj.対象_16_リハ提供体制加算,
                  iスケジュールObj.VISIT登録番号,  ''VISIT/CARE/VALDERIA
                                            iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)


            Case 17 '福祉用具
                ' Null2Int turns the possibly-null rental price and transport fee into Integer
                ' values before construction. is国保連請求 is forwarded unchanged; this and case 67 are
                ' its only uses.
                clsスケジュール = New c月間スケジュール17_福祉用具(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日, コード,
                 iスケジュールObj.対象_17_貸与品の種類,
                                                              FCLib.mAdo.Null2Int(iスケジュールObj.対象_17_貸与品の価格),
                                                              FCLib.mAdo.Null2Int(iスケジュールObj.課金_17_運搬費),
                                            iスケジュールObj.対象_17_商品コード, iスケジュールObj.対象_17_連番,
                                            iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_17_登録コード, is国保連請求)

            Case 21 '短期生活
                ' Short-stay kinds carry their day-based information (療養食 and 個別機能訓練 date info,
                ' and the 30-day-over flag) on the row itself, so no 日割 step runs here. The
                ' month's rows are also passed in.
                clsスケジュール = New c月間スケジュール21_短期生活(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
              iスケジュールObj.対象_短期_居住の種類, iスケジュールObj.対象_21_機能訓練, iスケジュールObj.対象_21_在宅中重度者受入,
              iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎, iスケジュールObj.対象_21_看護体制ⅠorⅢ, iスケジュールObj.対象_21_看護体制ⅡorⅣ,
              iスケジュールObj.対象_短期_夜勤職員配置,
              iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
              iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,
              iスケジュールObj.対象_短期_夜勤勤務条件基準外,
              iスケジュールObj.対象_短期_ユニットケア体制未整備,
              iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is若年性認知症受入加算,
              iスケジュールObj.対象_短期_緊急短期入所受入加算,
              iスケジュールObj.対象_21_個別機能訓練加算,
              iスケジュールObj.対象_XX_個別機能訓練加算日付情報,
              iスケジュールObj.対象_21_医療連携強化加算,
              iスケジュールObj.対象_21_長期利用減算,
                                           iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                           iスケジュールObj.対象_短期_認知症専門ケア加算,
                                           iスケジュールObj.対象_短期_生活相談員配置等加算,
                                           iスケジュールObj.対象_XX_生活機能向上連携加算,
                                           iスケジュールObj.対象_短期_共生型,     'R03
                                           iスケジュールObj.対象_短期XX_療養食加算日付情報,
              iスケジュールObj.対象_短期_定員数区分,  '20200401
                                           iスケジュールObj.対象_XX_介護職員等特定処遇改善加算,
              col月間スケジュールリスト)
            Case 22 '短期老健

                ' The short-stay 老健 class takes the row's individual-rehab date info along with
                ' the usual short-stay flags; it does not receive the month's row list.
                clsスケジュール = New cNew月間スケジュール22_短期老健(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
              iスケジュールObj.対象_短期_居住の種類, iスケジュールObj.対象_22_個別リハ, iスケジュールObj.対象_短期老健_個別リハ日付情報, iスケジュールObj.対象_22_認知症ケア, iスケジュールObj.対象_短期_日帰りショート,
              iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎, iスケジュールObj.対象_短期_夜勤職員配置,
              iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
              iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,  ' 201604
              iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
              iスケジュールObj.対象_短期_ユニットケア体制未整備,  ' 201604
              iスケジュールObj.対象_22_療養体制維持特別加算Ⅰ,
              iスケジュールObj.対象_XX_サービス提供体制強化加算,
              iスケジュールObj.Is若年性認知症受入加算,
              iスケジュールObj.対象_短期_緊急短期入所受入加算,
              iスケジュールObj.対象_22_重度療養管理加算,
                                           iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                           iスケジュールObj.対象_短期_認知症専門ケア加算,
                                           iスケジュールObj.対象_22_療養体制維持特別加算Ⅱ,
                                           iスケジュールObj.対象_22_在宅復帰在宅療養支援機能加算,     'R03
                                           iスケジュールObj.対象_短期XX_療養食加算日付情報,
                                           iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 23 '短期医療
                ' o事業所 is dereferenced for the facility's short-stay-medical 施設区分, so this case
                ' needs the facility lookup at the top to have found a record.
                clsスケジュール = New c月間スケジュール23_短期医療(サービス種類, False, key, o事業所, 公費リスト, o事業所.詳細_短期医療_施設区分,
              d開始日時, d終了日時, Key日,
              iスケジュールObj.対象_短期_居住の種類,
              iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
              iスケジュールObj.対象_短期_日帰りショート,
              iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎,
              iスケジュールObj.対象_短期_30日超過フラグ,
              iスケジュールObj.対象_XX_減算指定,  ' 201604
              iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
              iスケジュールObj.対象_短期_ユニットケア体制未整備,
              iスケジュールObj.対象_XX_サービス提供体制強化加算,
              iスケジュールObj.Is若年性認知症受入加算,
              iスケジュールObj.対象_短期_緊急短期入所受入加算,
              iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                           iスケジュールObj.対象_短期_認知症専門ケア加算,
                                           iスケジュールObj.対象_短期XX_療養食加算日付情報,
                                           iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 24 '予防短期生活
                ' Preventive short-stay life care reuses the 21 fields for function training, and
                ' it also passes the month's rows.
                clsスケジュール = New c月間スケジュール24_予防短期生活(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
             iスケジュールObj.対象_短期_居住の種類, iスケジュールObj.対象_21_機能訓練, iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎, iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
             iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,  ' 201604
             iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
             iスケジュールObj.対象_短期_ユニットケア体制未整備,
             iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is若年性認知症受入加算, iスケジュールObj.対象_21_個別機能訓練加算,
             iスケジュールObj.対象_XX_個別機能訓練加算日付情報,
             iスケジュールObj.対象_XX_介護職員処遇改善加算,
             iスケジュールObj.対象_短期_認知症専門ケア加算,
             iスケジュールObj.対象_短期_生活相談員配置等加算,
             iスケジュールObj.対象_XX_生活機能向上連携加算,  'R03
             iスケジュールObj.対象_短期_共生型,  'R03
             iスケジュールObj.対象_短期XX_療養食加算日付情報, ''20200401
             iスケジュールObj.対象_XX_介護職員等特定処遇改善加算,  '20210201
             col月間スケジュールリスト)

            Case 25 '予防短期老健
                ' Preventive short-stay 老健 mirrors case 22, without the 認知症ケア, 日帰りショート,
                ' emergency-acceptance or severe-care arguments.
                clsスケジュール = New cNew月間スケジュール25_予防短期老健(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
              iスケジュールObj.対象_短期_居住の種類, iスケジュールObj.対象_22_個別リハ, iスケジュールObj.対象_短期老健_個別リハ日付情報, iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎, iスケジュールObj.対象_短期_夜勤職員配置,
              iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
              iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,  ' 201604
              iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
              iスケジュールObj.対象_短期_ユニットケア体制未整備,  ' 201604
              iスケジュールObj.対象_22_療養体制維持特別加算Ⅰ,
              iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is若年性認知症受入加算,
              iスケジュールObj.対象_XX_介護職員処遇改善加算,
              iスケジュールObj.対象_短期_認知症専門ケア加算,
              iスケジュールObj.対象_22_療養体制維持特別加算Ⅱ,
              iスケジュールObj.対象_22_在宅復帰在宅療養支援機能加算,
                                        iスケジュールObj.対象_短期XX_療養食加算日付情報,
                                           iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 26 '予防短期医療
                ' As in 23, the facility's preventive short-stay-medical 施設区分 is read from o事業所,
                ' which must therefore be present.
                clsスケジュール = New c月間スケジュール26_予防短期医療(サービス種類, False, key, o事業所, 公費リスト, o事業所.詳細_介護予防短期医療_施設区分,
              d開始日時, d終了日時, Key日,
              iスケジュールObj.対象_短期_居住の種類,
              iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
              iスケジュールObj.対象_短期_療養食,
              iスケジュールObj.対象_短期_送迎,
              iスケジュールObj.対象_短期_30日超過フラグ,
              iスケジュールObj.対象_XX_減算指定,  ' 201604
              iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
              iスケジュールObj.対象_短期_ユニットケア体制未整備,
              iスケジュールObj.対象_XX_サービス提供体制強化加算,
              iスケジュールObj.Is若年性認知症受入加算,
                                          iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                           iスケジュールObj.対象_短期_認知症専門ケア加算,
                                           iスケジュールObj.対象_短期XX_療養食加算日付情報,
                                           iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 27 '特定施設短期

                ' 27 and 28 take the same argument set: the 27 night-nursing flag, the 30-day
                ' flag, 減算, and the staff-related additions.
                clsスケジュール = New c月間スケジュール27_特定施設短期(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時,
                                               Key日,
                                               iスケジュールObj.対象_27_夜間看護体制加算,
                                               iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,
                 iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is若年性認知症受入加算,
                  iスケジュールObj.対象_XX_介護職員処遇改善加算,
                   iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 28 '地域密着特定施設短期
                clsスケジュール = New c月間スケジュール28_地域密着特定施設短期(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
                                               iスケジュールObj.対象_27_夜間看護体制加算,
                                               iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,
                  iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is若年性認知症受入加算,
                  iスケジュールObj.対象_XX_介護職員処遇改善加算,
                  iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 38 'GH短期入所
                ' Group-home short stay adds the 3X medical-cooperation and night-support flags to
                ' the common short-stay fields.
                clsスケジュール = New c月間スケジュール38_GH短期(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
                                           iスケジュールObj.対象_3X_医療連携,
                                           iスケジュールObj.対象_3X_夜間支援体制加算,
                                            iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
                                            iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,
                                            iスケジュールObj.対象_短期_夜勤勤務条件基準外,
                                           iスケジュールObj.対象_XX_サービス提供体制強化加算,
                                            iスケジュールObj.Is若年性認知症受入加算,
                                            iスケジュールObj.対象_XX_生活機能向上連携加算,     'R03
                                            iスケジュールObj.対象_XX_介護職員処遇改善加算,     'R03
                                            iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 39 '予防GH短期
                ' Preventive group-home short stay matches 38 but has no medical-cooperation
                ' argument.
                clsスケジュール = New c月間スケジュール39_予防GH短期(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日,
                                           iスケジュールObj.対象_3X_夜間支援体制加算,
                                           iスケジュールObj.対象_短期_認知症行動心理症状緊急対応,
                 iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,
                  iスケジュールObj.対象_短期_夜勤勤務条件基準外,
                   iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is若年性認知症受入加算,
                   iスケジュールObj.対象_XX_生活機能向上連携加算,   'R03
                   iスケジュールObj.対象_XX_介護職員処遇改善加算,   'R03
                   iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)  '20210201

            Case 31 '療養指導
                ' 31 and 34 share the argument list drawn from the 3X 療養管理 fields plus the
                ' mountain-area and 同一建物 settings.
                clsスケジュール = New c月間スケジュール31_療養指導(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時,
                                            iスケジュールObj.対象_3X_療養管理_資格者区分,
                                            iスケジュールObj.対象_3X_療養管理_指導費区分,
                                            iスケジュールObj.対象_3X_療養管理_薬学的管理指導,
                                            iスケジュールObj.対象_3X_療養管理_がん患者,
                                            iスケジュールObj.対象_3X_療養管理_医療機関または薬局の薬剤師,
                                       iスケジュールObj.対象_3X_療養管理_准看護師,
                iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                iスケジュールObj.対象_3X_療養管理_サポート薬局,
                iスケジュールObj.Is中山間地域事業所,
                iスケジュールObj.Is中山間地域利用者)
            Case 34 '予防療養指導
                clsスケジュール = New c月間スケジュール34_予防療養指導(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時,
                                            iスケジュールObj.対象_3X_療養管理_資格者区分,
                                            iスケジュールObj.対象_3X_療養管理_指導費区分,
                                            iスケジュールObj.対象_3X_療養管理_薬学的管理指導,
                                            iスケジュールObj.対象_3X_療養管理_がん患者,
                                            iスケジュールObj.対象_3X_療養管理_医療機関または薬局の薬剤師,
                                       iスケジュールObj.対象_3X_療養管理_准看護師,
                iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                iスケジュールObj.対象_3X_療養管理_サポート薬局,
                iスケジュールObj.Is中山間地域事業所,
                iスケジュールObj.Is中山間地域利用者)
            Case 62 '予防訪問入浴
                ' Preventive bathing uses the two-staff flag in the slot where 12 uses its
                ' three-staff flag.
                clsスケジュール = New c月間スケジュール62_予防訪問入浴(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, iスケジュールObj.対象_12_清拭又は部分浴, iスケジュールObj.対象_62_介護職員２人,
                iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_XX_介護職員処遇改善加算, iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)
            Case 63 '予防訪問看護
                Dim 時間帯区分 As en.訪問看護_時間帯区分
                時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(iスケジュールObj.サービスコード名称, iスケジュールObj.サービス開始日時)
                ' Same band and emergency handling as 13, reading the monthly 63 emergency and
                ' special-management fields. The last argument is Nothing.
                clsスケジュール = New c月間スケジュール63_予防訪問看護(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, 時間帯区分, iスケジュールObj.対象_13_資格者区分,
                 iスケジュールObj.対象_13_二人訪問, iスケジュールObj.対象_13_二人訪問_複１, iスケジュールObj.対象_13_複数訪問, iスケジュールObj.対象_13_時間延長,
                 IIf(i月単位Obj.対象_63_緊急時訪問 <> "", "2.該当", "1.非該当"),
                iスケジュールObj.対象_63_区分_特別管理, iスケジュールObj.対象_13_夜朝_深夜加算,
                  i月単位Obj.対象_63_緊急時訪問, i月単位Obj.対象_63_特別管理, i月単位Obj.対象_63_特別管理加算区分,
                  i月単位Obj.対象_XX_退院時共同指導加算_FK_事業所_1回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_サービス種類_1回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_摘要_指導日_1回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_FK_事業所_2回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_サービス種類_2回目,
                  i月単位Obj.対象_XX_退院時共同指導加算_摘要_指導日_2回目,
                iスケジュールObj.対象_XX_サービス提供体制強化加算,
                iスケジュールObj.Is中山間地域事業所,
                iスケジュールObj.Is中山間地域利用者,
                 get初回加算_初日以外はなしにする(63, iスケジュールObj, col月間スケジュールリスト), iスケジュールObj.対象_13_看護体制強化加算, iスケジュールObj.対象_13_一日での２回超, iスケジュールObj.対象_13_強制でリハビリ2超,
                 iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                iスケジュールObj.FK_サテライト, Nothing)
            Case 64 '予防訪問リハ
                ' Preventive home rehab takes the monthly 64 discharge date and the facility
                ' evaluation flag.
                clsスケジュール = New c月間スケジュール64_予防訪問リハ(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, iスケジュールObj.対象_64_集中リハビリ, i月単位Obj.対象_64_退院日,
                iスケジュールObj.対象_XX_サービス提供体制強化加算,
                iスケジュールObj.Is中山間地域事業所,
                iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_64_リハビリマネジメント加算,
                iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上,
                iスケジュールObj.対象_64_医師が計画作成に関わっていない減算,
                iスケジュールObj.対象_6X_事業所評価)
            Case 65 '予防通所介護・介護予防型通所サービス
                ' 65 passes the monthly 65 減算指定 to the 減算 status call, whereas 15, 72, 74 and 78
                ' pass an empty local string.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, i月単位Obj.対象_65_減算指定)

                ' Standard trimming: for example, a range of 12 to 31 with a monthly count of 4
                ' becomes 12 to 15, and a count of 20 or more keeps 12 to 31.
                If i月単位Obj.対象_65_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_65_給付単位_日割日数) = False AndAlso i月単位Obj.対象_65_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_65_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                ' The same month-wide care-level helper as A5 feeds the service-provision-system
                ' addition.
                Dim サービス提供体制強化加算用_要介護度 As String
                サービス提供体制強化加算用_要介護度 = f_get65予防通所介護または66予防通所リハのサービス提供体制強化加算のための要介護度(
                                                                iスケジュールObj.FK_利用者, i月単位Obj.XX_対象年月, Me.保険証情報.要介護リスト,
                                                                iスケジュールObj.対象_サービス種類, iスケジュールObj.FK_サービス事業所, col月間スケジュールリスト)

                Dim 所要時間(31) As String
                clsスケジュール = New c月間スケジュール65_予防通所介護(サービス種類, False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)), d開始日時, d終了日時,
                iスケジュールObj.対象_XX_減算指定,
                iスケジュールObj.対象_6X_運動器機能,
                iスケジュールObj.対象_6X_栄養改善,
                iスケジュールObj.対象_6X_口腔機能向上,
                iスケジュールObj.対象_6X_事業所評価,
                i月単位Obj.対象_65_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日, 所要時間, iスケジュールObj.Is中山間地域利用者,
                iスケジュールObj.対象_XX_サービス提供体制強化加算,
                iスケジュールObj.Is若年性認知症受入加算,
                iスケジュールObj.対象_65_生活機能向上グループ活動加算,
                iスケジュールObj.対象_6X_選択的サービス複数実施加算,
                cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.FK_サテライト, サービス提供体制強化加算用_要介護度)

            Case 66 '予防通所リハビリテーション
                ' 66 repeats the 65 preparation: 減算 status with the monthly 66 setting, then
                ' proration, then the month-wide care level.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, i月単位Obj.対象_66_減算指定)

                If i月単位Obj.対象_66_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_66_給付単位_日割日数) = False AndAlso i月単位Obj.対象_66_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_66_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                Dim サービス提供体制強化加算用_要介護度 As String
                サービス提供体制強化加算用_要介護度 = f_get65予防通所介護または66予防通所リハのサービス提供体制強化加算のための要介護度(
                                                                iスケジュールObj.FK_利用者, i月単位Obj.XX_対象年月, Me.保険証情報.要介護リスト,
                                                                iスケジュールObj.対象_サービス種類, iスケジュールObj.FK_サービス事業所, col月間スケジュールリスト)

                Dim 所要時間(31) As String

                clsスケジュール = New c月間スケジュール66_予防通所リハ(サービス種類, False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)), d開始日時, d終了日時,
                iスケジュールObj.対象_XX_減算指定,
                iスケジュールObj.対象_6X_運動器機能,
                iスケジュールObj.対象_6X_栄養改善,
                iスケジュールObj.対象_6X_口腔機能向上,
                iスケジュールObj.対象_6X_事業所評価,
                i月単位Obj.対象_66_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日, 所要時間,
                iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_XX_サービス提供体制強化加算,
                iスケジュールObj.Is若年性認知症受入加算,
                iスケジュールObj.対象_6X_選択的サービス複数実施加算,
                cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.対象_XX_栄養スクリーニング加算,    '20160401
                iスケジュールObj.対象_66_リハビリマネジメント加算, iスケジュールObj.対象_66_生活行為向上リハ実施加算,
                iスケジュールObj.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算,
                    iスケジュールObj.対象_XX_介護職員等特定処遇改善加算, サービス提供体制強化加算用_要介護度)

            Case 67 '予防福祉
                ' Preventive welfare equipment mirrors 17, including the null-to-integer price
                ' conversion and forwarding is国保連請求.
                clsスケジュール = New c月間スケジュール67_予防福祉用具(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時, Key日, コード,
                                            iスケジュールObj.対象_17_貸与品の種類,
                                                              FCLib.mAdo.Null2Int(iスケジュールObj.対象_17_貸与品の価格),
                                                              FCLib.mAdo.Null2Int(iスケジュールObj.課金_17_運搬費),
                                            iスケジュールObj.対象_17_商品コード, iスケジュールObj.対象_17_連番,
                                            iスケジュールObj.Is中山間地域事業所, iスケジュールObj.Is中山間地域利用者, iスケジュールObj.対象_17_登録コード, is国保連請求)

            Case 71 '予防夜訪介護
                ' 71 trims with the monthly 71 flag and day count like the other monthly-rated
                ' kinds.
                If i月単位Obj.対象_71_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_71_給付単位_日割日数) = False AndAlso i月単位Obj.対象_71_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_71_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                Dim 所要時間(31) As String
                ' Night home care passes the night-visit cost category, service category, 24-hour
                ' call addition and municipal addition together with the proration values.
                clsスケジュール = New c月間スケジュール71_夜間訪問介護(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時,
                iスケジュールObj.対象_71_夜間訪問_介護費区分,
                iスケジュールObj.対象_71_夜間訪問_サービス区分,
                iスケジュールObj.対象_71_夜間訪問_２４時間通報対応加算,
                iスケジュールObj.対象_71_夜間訪問_市町村独自加算,
                i月単位Obj.対象_71_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日, 所要時間,
                iスケジュールObj.対象_XX_サービス提供体制強化加算,
                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                iスケジュールObj.対象_XX_同一建物居住減算_20人以上or50人以上, iスケジュールObj.FK_利用者, iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)

            Case 72 '認知症通所介護
                Dim 所要時間 As String = ""
                ' 72 prepares 減算 status with an empty local string before construction, like 15.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, 所要時間)
                clsスケジュール = New c月間スケジュール72_認知症通所介護(サービス種類, False, key, o事業所, 公費リスト,
                                                 Key日,
                                                 iスケジュールObj.対象_通所_日常生活上の世話,
                                                 d開始日時, d終了日時,
                                                 iスケジュールObj.対象_XX_減算指定,
                                                 iスケジュールObj.対象_通所_入浴,
                                                 iスケジュールObj.対象_15_機能訓練,
                                                 iスケジュールObj.対象_通所_栄養改善サービス,
                                                 iスケジュールObj.対象_通所_口腔機能向上,
             iスケジュールObj.対象_XX_サービス提供体制強化加算,  '20180401
                                                 iスケジュールObj.Is若年性認知症受入加算,
                                                 iスケジュールObj.val通所_送迎減算,  '20160401
             iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                                 iスケジュールObj.対象_XX_生活機能向上連携加算,  '20180401
                                                 iスケジュールObj.対象_XX_栄養スクリーニング加算, cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
             iスケジュールObj.FK_利用者,
                    iスケジュールObj.対象_XX_介護職員等特定処遇改善加算, col月間スケジュールリスト)

            Case 74 '予防認知症通所介護
                Dim 所要時間 As String = ""
                ' 74 prepares 減算 status in the same way as 72 and passes the same argument shape
                ' to its own class.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, 所要時間)
                clsスケジュール = New c月間スケジュール74_予防認知症通所介護(サービス種類, False, key, o事業所, 公費リスト,
                                                 Key日,
                                                 iスケジュールObj.対象_通所_日常生活上の世話,
                                                 d開始日時, d終了日時,
                                                 iスケジュールObj.対象_XX_減算指定,
                                                 iスケジュールObj.対象_通所_入浴,
                                                 iスケジュールObj.対象_15_機能訓練,
                                                 iスケジュールObj.対象_通所_栄養改善サービス,
                                                 iスケジュールObj.対象_通所_口腔機能向上,
             iスケジュールObj.対象_XX_サービス提供体制強化加算,  '20180401
                                                 iスケジュールObj.Is若年性認知症受入加算,
                                                 iスケジュールObj.val通所_送迎減算,  '20160401
             iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                                 iスケジュールObj.対象_XX_生活機能向上連携加算,  '20180401
                                                  iスケジュールObj.対象_XX_栄養スクリーニング加算, cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
             iスケジュールObj.FK_利用者,
                    iスケジュールObj.対象_XX_介護職員等特定処遇改善加算, col月間スケジュールリスト)
            Case 76 '定期巡回随時訪問介護看護
                ' The sub-type read here drives both a constructor argument and the add/remove
                ' logic that follows construction.
                Dim 小規模多機能_訪問看護サービス種別 As en.定期巡回随時訪問介護看護サービス種別
                小規模多機能_訪問看護サービス種別 = CType(FCLib.fc.ToInt(iスケジュールObj.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別)

                If i月単位Obj.対象_76_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_76_給付単位_日割日数) = False AndAlso i月単位Obj.対象_76_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_76_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                ' 施設区分 and whether nursing is provided are first inferred from the service-code
                ' name. The branch below can replace 施設区分 with a facility-level value.
                Dim 施設区分 = c月間DB_データ.f_Get定期巡回随時訪問介護看護_施設区分(iスケジュールObj.対象_サービスコード名称)
                Dim 訪問看護サービスを行う As Boolean = c月間DB_データ.f_Is定期巡回随時訪問介護看護_訪問看護サービスを行う(iスケジュールObj.対象_サービスコード名称)

                ' The assistant-nurse information comes from the row's qualification category, the
                ' facility and the month's rows, and is passed to the constructor in place of a
                ' raw field.
                Dim 訪問看護准看護師級料 As String = c月間DB_データ.f_Get76_訪問介護看護_准看護師情報(iスケジュールObj.対象_76_訪問介護看護_資格者区分, iスケジュールObj.FK_サービス事業所, col月間スケジュールリスト)
                Dim 所要時間(31) As String

                ' The per-row 76 object receives the monthly emergency, special-management and
                ' discharge-guidance values and the trimmed proration days. It is added at the end
                ' like every other kind.
                clsスケジュール = New c月間スケジュール76_定期巡回随時訪問介護看護(サービス種類, False, key, o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                   d開始日時, d終了日時,
                    iスケジュールObj.対象_76_訪問介護看護_訪問介護看護費区分,
                    CType(FCLib.fc.ToInt(iスケジュールObj.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別),
                    iスケジュールObj.対象_76_訪問介護看護_看護サービス,
                    訪問看護准看護師級料,
                    iスケジュールObj.対象_7X_ターミナルケア, "1.非該当", iスケジュールObj.対象_7X_死亡日,
                    IIf(i月単位Obj.対象_76_緊急時訪問 <> "", "2.該当", "1.非該当"), iスケジュールObj.対象_7X_区分_特別管理,
                    i月単位Obj.対象_76_緊急時訪問, i月単位Obj.対象_76_特別管理, i月単位Obj.対象_76_特別管理加算区分,
                    i月単位Obj.対象_XX_退院時共同指導加算_FK_事業所_1回目,
                    i月単位Obj.対象_XX_退院時共同指導加算_サービス種類_1回目,
                    i月単位Obj.対象_XX_退院時共同指導加算_摘要_指導日_1回目,
                    i月単位Obj.対象_XX_退院時共同指導加算_FK_事業所_2回目,
                    i月単位Obj.対象_XX_退院時共同指導加算_サービス種類_2回目,
                    i月単位Obj.対象_XX_退院時共同指導加算_摘要_指導日_2回目,
                    i月単位Obj.対象_76_ターミナル, _
                    i月単位Obj.対象_76_給付単位_日割有無, iスケジュールObj.対象_XX_日割開始日, iスケジュールObj.対象_XX_日割終了日,
                    所要時間, iスケジュールObj.対象_7X_小規模多機能_市町村独自加算, iスケジュールObj.対象_76_訪問介護看護_通所利用減算,
                    iスケジュールObj.対象_7X_総合マネジメント体制強化加算,     ' 적용시작: 2018/04/01
                    iスケジュールObj.Is中山間地域事業所,
                    iスケジュールObj.Is中山間地域利用者, 施設区分, iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.対象_XX_介護職員処遇改善加算,
                    iスケジュールObj.対象_XX_生活機能向上連携加算, iスケジュールObj.対象_XX_同一建物居住減算, iスケジュールObj.FK_利用者,
                    iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)

                ' For 通所利用減算 and the two 同一建物 daily sub-types, a monthly 随時対応 entry is needed. It
                ' is created only when the month has no 定期巡回, 随時対応 or 随時訪問 row for the same type
                ' and facility.
                If 小規模多機能_訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 OrElse
                    小規模多機能_訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ OrElse
                    小規模多機能_訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
                    '通所利用減算、同一建物減算日割１ または 同一建物減算日割２ なら、定期巡回_日付情報を事前に追加する
                    Dim flgはあり As Boolean = False
                    ' The scan covers every row of the chosen plan/actual list and filters by type
                    ' and facility itself. It stops at the first qualifying row.
                    For Each obj As c月間DB_データ In If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                        If iスケジュールObj.Intサービス種類 = obj.Intサービス種類 AndAlso
                             iスケジュールObj.FK_サービス事業所 = obj.FK_サービス事業所 Then
                            Dim s = CType(FCLib.fc.ToInt(obj.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別)
                            If en.定期巡回随時訪問介護看護サービス種別.定期巡回 = s OrElse
                                en.定期巡回随時訪問介護看護サービス種別.随時対応 = s OrElse
                                en.定期巡回随時訪問介護看護サービス種別.随時訪問 = s Then
                                flgはあり = True
                                Exit For
                            End If
                        End If
                    Next
                    ' When no base row is found, the facility's event-priority 施設区分 for the start
                    ' year-month replaces the value taken from the code name before the synthetic
                    ' entry is built.
                    If flgはあり = False Then
                        施設区分 = o事業所.f_Get事象優先_事業所体制_施設区分(iスケジュールObj.Intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(iスケジュールObj.サービス開始日時), Nothing)
                        訪問看護サービスを行う = o事業所.Is施設区分_定期巡回随時訪問介護看護_訪問看護サービスを行う(FCLib.fc.d日付関係.西暦YM_Int(iスケジュールObj.サービス開始日時))

                        Dim flg As Boolean
                        Dim Start00, End00 As Integer
                        ' Start00 and End00 start from the row. When the row's monthly 日割 flag is
                        ' off, s_set日割情報 is asked for a range from the start date. A non-null
                        ' start then turns the flag on and is written back to the row.
                        flg = iスケジュールObj.対象_7X_月単位_給付単位_日割有無
                        Start00 = iスケジュールObj.対象_XX_日割開始日
                        End00 = iスケジュールObj.対象_XX_日割終了日
                        If flg = False Then
                            s_set日割情報(iスケジュールObj.サービス開始日時, Start00, End00)
                            If FCLib.mAdo.isNullInt(Start00) Then

                            Else
                                flg = True
                                iスケジュールObj.対象_7X_月単位_給付単位_日割有無 = flg
                                iスケジュールObj.対象_XX_日割開始日 = Start00
                                iスケジュールObj.対象_XX_日割終了日 = End00

                                ' 月score is the monthly record of the same kind, plan or actual.
                                ' Its 76 日割 flag and two spans are set only while that flag is
                                ' still False, so a later row in the month does not overwrite
                                ' them.
                                Dim 月score As c請求_月単位情報 '//AST12バグ-13
                                月score = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月単位情報_実績, DB月単位情報_プラン)
                                If 月score.対象_76_給付単位_日割有無 = False Then
                                    月score.対象_76_給付単位_日割有無 = True
                                    ' If the mid-month change day equals Start00 (for example both
                                    ' 15, with End00 31), span 1 runs from the month-start day to
                                    ' 14 and span 2 from 15 to 31. Otherwise span 1 is Start00 to
                                    ' End00 and span 2 runs from the change day to the month-end
                                    ' day.
                                    If 保険証情報.月途中_変更日 = Start00 Then
                                        月score.対象_76_給付単位_日割1_開始日 = FCLib.fc.d日付関係.日付D_Int(Me.請求年月_月初)
                                        月score.対象_76_給付単位_日割1_終了日 = 保険証情報.月途中_変更日 - 1
                                        月score.対象_76_給付単位_日割2_開始日 = Start00
                                        月score.対象_76_給付単位_日割2_終了日 = End00
                                    Else
                                        月score.対象_76_給付単位_日割1_開始日 = Start00
                                        月score.対象_76_給付単位_日割1_終了日 = End00
                                        月score.対象_76_給付単位_日割2_開始日 = 保険証情報.月途中_変更日
                                        月score.対象_76_給付単位_日割2_終了日 = FCLib.fc.d日付関係.日付D_Int(Me.請求年月_月末)
                                    End If
                                End If
                            End If
                        End If

                        ' A new GUID gives the synthetic entry a key that cannot repeat any row's
                        ' 更新キー. Its literal arguments fix the sub-type to 随時対応 with no nursing and
                        ' "00.正看護師", and give no-addition values for terminal care, emergency,
                        ' special management and discharge guidance. Proration uses flg, Start00
                        ' and End00 from above.
                        Dim clsスケジュール2 As New c月間スケジュール76_定期巡回随時訪問介護看護(サービス種類, False, System.Guid.NewGuid().ToString,
                                   o事業所, 公費リスト, 保険証情報.要介護リスト(FCLib.fc.d日付関係.日付D_Int(iスケジュールObj.サービス開始日時)),
                            d開始日時, d終了日時,
                                   iスケジュールObj.対象_76_訪問介護看護_訪問介護看護費区分,
                                   en.定期巡回随時訪問介護看護サービス種別.随時対応, False, "00.正看護師",
                                   "1.なし",
                                   "1.非該当", Nothing, "1.非該当", "1.なし", "", "", "", "", 0, Nothing, "", 0, Nothing, "",
                                   flg, Start00, End00, 所要時間,
                                   iスケジュールObj.対象_7X_小規模多機能_市町村独自加算,
                                   "1.なし",
                                   "1.なし",
                                   iスケジュールObj.Is中山間地域事業所,
                                   iスケジュールObj.Is中山間地域利用者, 施設区分, iスケジュールObj.対象_XX_サービス提供体制強化加算, iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                   iスケジュールObj.対象_XX_生活機能向上連携加算, iスケジュールObj.対象_XX_同一建物居住減算, iスケジュールObj.FK_利用者,
                                   iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)
                        ' Marking it 一月につき sets it apart from the per-visit 76 entries in later
                        ' scans of lst請求利用者, which match on the calculation unit.
                        clsスケジュール2.算定単位 = en.スケジュール_算定単位.一月につき

                        ' It is added immediately, so the output list holds the synthetic monthly
                        ' entry ahead of this row's own object, which is added at the end.
                        lst請求利用者.Add(clsスケジュール2)
                    End If
                Else
                    '余分なことをする。
                    If 小規模多機能_訪問看護サービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 Then      '//定期巡回なら今入れた月額処理を削除する
                        ' When the row is itself 定期巡回, the first earlier monthly 76 entry of
                        ' sub-type 定期巡回 for the same type and facility is removed. This row's own
                        ' object is added only at the end, so it is never the one removed.
                        For Each sche As c請求_基本 In lst請求利用者
                            If iスケジュールObj.Intサービス種類 = sche.intサービス種類 AndAlso
                                 iスケジュールObj.FK_サービス事業所 = sche.FK_事業所 Then
                                If en.定期巡回随時訪問介護看護サービス種別.定期巡回 = CType(sche, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 AndAlso
                                    sche.算定単位 = en.スケジュール_算定単位.一月につき Then
                                    ' Exit For right after Remove is required, because continuing
                                    ' a For Each over a List(Of T) after changing it throws
                                    ' InvalidOperationException.
                                    lst請求利用者.Remove(sche)
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If

            Case 77 '複合型サービス
                ' The 77 sub-type decides, after construction, whether a monthly body entry from
                ' an earlier row should be looked for or removed.
                Dim 小規模多機能_訪問看護サービス種別 As en.小規模多機能サービス種別
                小規模多機能_訪問看護サービス種別 = CType(FCLib.fc.ToInt(iスケジュールObj.対象_7X_小規模多機能_サービス種別, False), en.小規模多機能サービス種別)
                If i月単位Obj.対象_77_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_77_給付単位_日割日数) = False AndAlso i月単位Obj.対象_77_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_77_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                Dim 所要時間(31) As String
                ' The aggregate insurance object is filled from the user's care-level list, the
                ' month's rows, this row and the monthly record. The billing object then wraps it
                ' with the row's 更新キー and 公費リスト.
                Dim clsスケジュール_複合型 As New c介護保険_77複合型サービス
                Dim 今月_訪問などスケジュールは作成済 As Boolean = False
                ' Picked by plan/actual in the same way as col月間スケジュールリスト, so both refer to the
                ' same list for this run.
                Dim col月間スケジュールList_複合型 = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                clsスケジュール_複合型.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, 今月_訪問などスケジュールは作成済, 保険証情報.要介護リスト,
                                                               col月間スケジュールList_複合型, iスケジュールObj, i月単位Obj,
                                                               所要時間)

                ' The 77 wrapper is built before the list edits below, but it is added only at the
                ' end, so those edits see only entries from earlier rows.
                clsスケジュール = New c月間スケジュール77_複合型サービス(False, iスケジュールObj.更新キー, 公費リスト, clsスケジュール_複合型)

                ' For the two nursing-reduction sub-types, the code checks whether a monthly body
                ' entry for this type and facility is already in the output list.
                If 小規模多機能_訪問看護サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算 OrElse 小規模多機能_訪問看護サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
                    Dim 今月_複合型月額スケジュールは作成済 As Boolean = False
                    For Each 月額本体候補 As c請求_基本 In lst請求利用者
                        If iスケジュールObj.Intサービス種類 = 月額本体候補.intサービス種類 AndAlso
                             iスケジュールObj.FK_サービス事業所 = 月額本体候補.FK_事業所 Then
                            ' This cast is reached only after the type and facility match, so it
                            ' only runs on entries of this service type.
                            If CType(月額本体候補, c月間スケジュール77_複合型サービス).Is複合型サービス_訪問など本体スケジュール Then
                                今月_複合型月額スケジュールは作成済 = True
                                Exit For
                            End If
                        End If
                    Next

                    If 今月_複合型月額スケジュールは作成済 = False Then
                    End If

                ElseIf 小規模多機能_訪問看護サービス種別 = en.小規模多機能サービス種別.訪問 OrElse 小規模多機能_訪問看護サービス種別 = en.小規模多機能サービス種別.通所 OrElse
                    小規模多機能_訪問看護サービス種別 = en.小規模多機能サービス種別.宿泊 OrElse
                    小規模多機能_訪問看護サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護 Then  '//訪問か通所か宿泊か訪問看護なら　今入れた月額処理を削除する
                    ' For 訪問, 通所, 宿泊 or 複合型_訪問看護 rows, the first monthly body entry already in the
                    ' list for the same type and facility is removed. AndAlso makes the cast run
                    ' only after the type and facility checks pass.
                    For Each sche As c請求_基本 In lst請求利用者
                        If iスケジュールObj.Intサービス種類 = sche.intサービス種類 AndAlso
                             iスケジュールObj.FK_サービス事業所 = sche.FK_事業所 AndAlso
                             CType(sche, c月間スケジュール77_複合型サービス).Is複合型サービス_訪問など本体スケジュール AndAlso
                             sche.算定単位 = en.スケジュール_算定単位.一月につき Then     '//なんらか訪問系のスケジュールがある
                            ' Exit For straight after Remove keeps the enumeration from continuing
                            ' over a modified list, which would throw.
                            lst請求利用者.Remove(sche)
                            Exit For
                        End If
                    Next
                End If

            Case 73 '小規模多機能
                Dim 小規模多機能_訪問看護サービス種別 As en.小規模多機能サービス種別
                小規模多機能_訪問看護サービス種別 = CType(FCLib.fc.ToInt(iスケジュールObj.対象_7X_小規模多機能_サービス種別, False), en.小規模多機能サービス種別)
                ' 73 trims with the monthly 73 flag and day count before the aggregate object is
                ' filled.
                If i月単位Obj.対象_73_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_73_給付単位_日割日数) = False AndAlso i月単位Obj.対象_73_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_73_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                Dim 所要時間(31) As String
                ' Small-scale multi-function uses the same aggregate-then-wrap pattern as 77, but
                ' has no add/remove step afterwards.
                Dim clsスケジュール_複合型 As New c介護保険_73小規模多機能
                Dim 今月_訪問などスケジュールは作成済 As Boolean = False
                Dim col月間スケジュールList_複合型 = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                clsスケジュール_複合型.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, 今月_訪問などスケジュールは作成済, 保険証情報.要介護リスト,
                                                               col月間スケジュールList_複合型, iスケジュールObj, i月単位Obj,
                                                               所要時間)

                clsスケジュール = New c月間スケジュール73_小規模多機能(False, iスケジュールObj.更新キー, 公費リスト, clsスケジュール_複合型)

            Case 75 '予防小規模多機能
                Dim 小規模多機能_訪問看護サービス種別 As en.小規模多機能サービス種別
                小規模多機能_訪問看護サービス種別 = CType(FCLib.fc.ToInt(iスケジュールObj.対象_7X_小規模多機能_サービス種別, False), en.小規模多機能サービス種別)
                ' 75 trims with its own monthly flag and day count. Example: a range of 8 to 30
                ' with a count of 10 becomes 8 to 17.
                If i月単位Obj.対象_75_給付単位_日割有無 Then
                    Me.保険証情報.Get日割_範囲日付(d開始日時, Key日, True, 日割開始日, 日割終了日, s事業所キー, サービス種類, col月間スケジュールリスト)
                    If FCLib.mAdo.isNullInt(iスケジュールObj.対象_XX_日割開始日) Then
                        If FCLib.mAdo.isNullInt(i月単位Obj.対象_75_給付単位_日割日数) = False AndAlso i月単位Obj.対象_75_給付単位_日割日数 < 日割終了日 - 日割開始日 + 1 Then
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割開始日 + i月単位Obj.対象_75_給付単位_日割日数 - 1
                        Else
                            iスケジュールObj.対象_XX_日割開始日 = 日割開始日
                            iスケジュールObj.対象_XX_日割終了日 = 日割終了日
                        End If
                    End If
                End If

                Dim 所要時間(31) As String
                Dim clsスケジュール_複合型 As New c介護保険_75介護予防小規模多機能
                Dim 今月_訪問などスケジュールは作成済 As Boolean = False
                Dim col月間スケジュールList_複合型 = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                clsスケジュール_複合型.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, 今月_訪問などスケジュールは作成済, 保険証情報.要介護リスト,
                                                               col月間スケジュールList_複合型, iスケジュールObj, i月単位Obj,
                                                               所要時間)

                ' The 75 wrapper also receives the user key, unlike 73 and 77.
                clsスケジュール = New c月間スケジュール75_予防小規模多機能(False, iスケジュールObj.更新キー, 公費リスト, clsスケジュール_複合型, iスケジュールObj.FK_利用者)

            ' 68, 69 and 79 skip the 日割 step entirely; the short-stay aggregate object is filled
            ' from the month's rows and then wrapped.
            Case 68 '小規模多機能短期
                Dim 所要時間(31) As String
                Dim clsスケジュール_複合型 As New c介護保険_68小規模多機能_短期利用
                Dim 今月_訪問などスケジュールは作成済 As Boolean = False
                Dim col月間スケジュールList_複合型 = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                clsスケジュール_複合型.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, 今月_訪問などスケジュールは作成済, 保険証情報.要介護リスト,
                                                               col月間スケジュールList_複合型, iスケジュールObj, i月単位Obj,
                                                               所要時間)

                clsスケジュール = New c月間スケジュール68_小規模多機能_短期利用(False, iスケジュールObj.更新キー, 公費リスト, clsスケジュール_複合型)

            Case 69 '予防小規模多機能短期
                Dim 所要時間(31) As String
                Dim clsスケジュール_複合型 As New c介護保険_69予防小規模多機能_短期利用
                Dim 今月_訪問などスケジュールは作成済 As Boolean = False
                Dim col月間スケジュールList_複合型 = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                clsスケジュール_複合型.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, 今月_訪問などスケジュールは作成済, 保険証情報.要介護リスト,
                                                               col月間スケジュールList_複合型, iスケジュールObj, i月単位Obj,
                                                               所要時間)

                clsスケジュール = New c月間スケジュール69_予防小規模多機能_短期利用(False, iスケジュールObj.更新キー, 公費リスト, clsスケジュール_複合型)

            Case 79 '看護小規模多機能　短期
                Dim 所要時間(31) As String
                Dim clsスケジュール_複合型 As New c介護保険_79看護小規模多機能_短期利用
                Dim 今月_訪問などスケジュールは作成済 As Boolean = False
                Dim col月間スケジュールList_複合型 = If(isプランor実績 = FCLib.en.プランまたは実績.実績, DB月間実績_リスト, DB月間プラン_リスト)
                clsスケジュール_複合型.s_set月間スケジュール等To介護保険情報(iスケジュールObj.FK_利用者, 今月_訪問などスケジュールは作成済, 保険証情報.要介護リスト,
                                                               col月間スケジュールList_複合型, iスケジュールObj, i月単位Obj,
                                                               所要時間)

                clsスケジュール = New c月間スケジュール79_看護小規模多機能_短期利用(False, iスケジュールObj.更新キー, 公費リスト, clsスケジュール_複合型)

            Case 78 '地域密着型通所介護
                Dim 所要時間 As String = ""
                ' 78 prepares 減算 status with an empty local string before construction, the same
                ' way as 15.
                Call c月間DB_データ.Set欠員または超過_減算状況(サービス種類, iスケジュールObj.FK_サービス事業所, iスケジュールObj.サービス開始日時, iスケジュールObj.対象_XX_減算指定, 所要時間)
                ' Community day care mirrors 15, with the 78-specific function training, dementia,
                ' care-system, transport and bathing fields.
                clsスケジュール = New c月間スケジュール78_地域密着型通所介護(サービス種類, False, key, o事業所, 公費リスト,
                                                 d開始日時, d終了日時, Key日,
                                                 iスケジュールObj.対象_通所_日常生活上の世話, iスケジュールObj.対象_通所_入浴, iスケジュールObj.対象_78_機能訓練, iスケジュールObj.対象_通所_栄養改善サービス, iスケジュールObj.対象_通所_口腔機能向上,
                 iスケジュールObj.対象_78_認知症加算,
                 iスケジュールObj.対象_78_中重度者ケア体制加算,
                 iスケジュールObj.対象_78_個別送迎体制強化加算,
                 iスケジュールObj.対象_78_入浴介助体制強化加算,
                 iスケジュールObj.対象_XX_減算指定,   '20180401
                 iスケジュールObj.対象_XX_サービス提供体制強化加算,
                 iスケジュールObj.Is中山間地域利用者,
                 iスケジュールObj.Is若年性認知症受入加算,
                 iスケジュールObj.val通所_送迎減算,
                 iスケジュールObj.対象_XX_介護職員処遇改善加算,
                 iスケジュールObj.対象_78_生活相談員配置等加算,
                             iスケジュールObj.対象_XX_生活機能向上連携加算,
                             iスケジュールObj.対象_XX_栄養スクリーニング加算,
             iスケジュールObj.対象_78_ADL維持等加算, iスケジュールObj.対象_通所_ADL値, iスケジュールObj.対象_通所_ADL値測定日,
             iスケジュールObj.対象_78_共生型,
                         cVal.Is該当(iスケジュールObj.対象_XX_同一建物居住減算),
             iスケジュールObj.FK_利用者,
                         iスケジュールObj.対象_XX_介護職員等特定処遇改善加算, col月間スケジュールリスト)
            Case 99 '保険外
                ' Non-insurance rows are built from the row's own code, unit, time settings,
                ' overlap check, prices and provider name. Neither proration nor care level is
                ' involved.
                clsスケジュール = New c月間スケジュール99_保険外(サービス種類, False, key, o事業所, 公費リスト, d開始日時, d終了日時,
                             iスケジュールObj.対象_99_保険外コード, iスケジュールObj.対象_99_サービス単位, iスケジュールObj.対象_99_時間指定区分, iスケジュールObj.対象_99_時間重複チェック, iスケジュールObj.対象_99_単価本体, iスケジュールObj.対象_99_単価,
             iスケジュールObj.対象_99_保険外事業所名)

        End Select

        ' 2A and 2B are checked after the Select Case and overwrite clsスケジュール on a match. 2A reads
        ' the facility's 短期介護医療院 施設区分, so o事業所 must be present.
        If Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "2A" Then
            clsスケジュール = New c月間スケジュール2A_短期介護院(Mid(iスケジュールObj.対象_サービス種類, 1, 2), False, key, o事業所, 公費リスト, o事業所.詳細_短期介護医療院_施設区分,
                                                d開始日時, d終了日時, Key日,
                                                iスケジュールObj.対象_短期_居住の種類, iスケジュールObj.対象_短期_認知症行動心理症状緊急対応, iスケジュールObj.対象_短期_日帰りショート,
                                                iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎,
                                                iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,  ' 201604
                                                iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
                                                iスケジュールObj.対象_短期_ユニットケア体制未整備,
                                            iスケジュールObj.対象_XX_サービス提供体制強化加算,
                                            iスケジュールObj.Is若年性認知症受入加算,
                                            iスケジュールObj.対象_短期_緊急短期入所受入加算,
                                            iスケジュールObj.対象_XX_介護職員処遇改善加算,
                                            iスケジュールObj.対象_短期_認知症専門ケア加算,
                                            iスケジュールObj.対象_短期_重度認知症疾患療養体制加算,
                                            iスケジュールObj.対象_短期XX_療養食加算日付情報,
                                       iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)
        End If

        ' 2B reads the facility's preventive 介護医療院 施設区分 and otherwise passes the common short-stay
        ' fields.
        If Mid(iスケジュールObj.対象_サービス種類, 1, 2) = "2B" Then
            clsスケジュール = New c月間スケジュール2B_予防短期介護院(Mid(iスケジュールObj.対象_サービス種類, 1, 2), False, key, o事業所, 公費リスト, o事業所.詳細_介護予防短期介護医療院_施設区分,
                                                d開始日時, d終了日時, Key日,
                                                iスケジュールObj.対象_短期_居住の種類, iスケジュールObj.対象_短期_認知症行動心理症状緊急対応, iスケジュールObj.対象_短期_療養食, iスケジュールObj.対象_短期_送迎,
                                                iスケジュールObj.対象_短期_30日超過フラグ, iスケジュールObj.対象_XX_減算指定,  ' 201604
                                                iスケジュールObj.対象_短期_夜勤勤務条件基準外,  ' 201604
                                                iスケジュールObj.対象_短期_ユニットケア体制未整備,
                                            iスケジュールObj.対象_XX_サービス提供体制強化加算,
                                            iスケジュールObj.Is若年性認知症受入加算,
                                                iスケジュールObj.対象_XX_介護職員処遇改善加算,
                 iスケジュールObj.対象_短期_認知症専門ケア加算,
                                                iスケジュールObj.対象_短期XX_療養食加算日付情報,
                                           iスケジュールObj.対象_XX_介護職員等特定処遇改善加算)
        End If
        ' A single Add happens for every call, after any synthetic entry or removal made by the 76
        ' and 77 cases.
        lst請求利用者.Add(clsスケジュール)

        Return True
    End Function
#End Region

#Region "ターミナルケアマネジメント加算"
    ''' <summary>
    ''' True when the month has no actual schedule but the monthly record claims the terminal-care
    ''' management addition (居宅介護支援_ターミナルケア加算): 様式第七 is then made without 様式第十一.
    ''' </summary>
    Public ReadOnly Property isターミナルケアマネジメント加算単独算定 As Boolean
        Get
            ' A missing actual monthly record means the addition cannot be claimed at all, so this
            ' check comes before any field is read.
            If DB月単位情報_実績 Is Nothing Then Return False
            ' An empty or missing addition value counts as not claimed.
            If String.IsNullOrEmpty(DB月単位情報_実績.居宅介護支援_ターミナルケア加算) Then Return False
            ' A missing actual list counts the same as an empty one; either way the addition
            ' stands alone.
            Return DB月間実績_リスト Is Nothing OrElse 0 = DB月間実績_リスト.Count
        End Get
    End Property
#End Region
End Class
