' Builds the extra area-surcharge rows (special area, mountain-area office, mountain-area user)
' for a billing list and returns a new list with those rows merged in. The single method runs four
' passes in order. First it walks the billing rows, collects the surcharge service codes each row
' qualifies for, and keeps one cloned detail row per holder in a shared holder list. Next it fills
' the day lists and counts of the mountain-area user rows from the monthly schedule. Then it
' copies the billing rows into the result, adding welfare-equipment surcharge rows priced from
' transport cost right after their source row. Last it inserts each holder's detail row after the
' last result row with the same type prefix, office and satellite.
Option Strict Off
Option Explicit On

Imports FcBackup
Imports FCLib
Imports FCLib.AdoNETStyleExtensions

Partial Public Class c請求_利用者情報

#Region "   特地加算行      "
    ''' <summary>
    ''' ***   初期処理で、「特地加算行」を作る   ***
    ''' </summary>
    ''' <param name="iスケジュール_リスト">    [in]スケジュール情報
    ''' </param>
    ''' <param name="i提供票リスト">        [in] [out] 請求情報
    ''' </param>
    ''' <remarks></remarks>
    Public Function New_Remake特地加算行_国保連用(ByVal iスケジュール_リスト As List(Of c請求_基本), ByRef i提供票リスト As List(Of c請求_基本)) As List(Of c請求_基本)
        ' Holder list shared by all later passes: it is filled per code in the first loop, has its
        ' day lists completed in the second loop and has its rows inserted into the result at the
        ' end, so those passes must stay in this order.
        Dim w_特地加算行_データリスト As New List(Of 特地加算行_データ)

        For Each v As c請求_基本 In i提供票リスト

            ' Medical home-nursing codes are dropped before anything else, so they never produce
            ' surcharge rows, whatever their area flags say.
            If mAdo_Welnolio.Is医療訪問看護_サービスコード(v.サービス種類, v.サービスコード) Then Continue For

            Dim 特地加算行用フラグ = False
            ' The two-character prefix drives both dispatches below: the string form picks the
            ' A1/A2/A5/A6 branch and the integer form picks the Case of the Select.
            Dim サービス種類Code As String = Mid(v.サービス種類, 1, 2)
            Dim iサービス種類Code As Integer = fc.ToInt(サービス種類Code, False)

            Dim 事業所 As String = v.FK_事業所

            ' Scans the monthly schedule for a row with the same type prefix and office whose
            ' 対象_XX_中山間地域利用者 converts to 2; the first such row sets the flag and ends the scan.
            ' The flag both lets the row past the area filter below and, when the PropIni debug
            ' setting is on, decides the mountain-area user surcharge in place of the row's own
            ' mark.
            For Each w_月間スケジュールA1_訪問型サービス As c請求_基本 In iスケジュール_リスト
                If サービス種類Code = Mid(w_月間スケジュールA1_訪問型サービス.サービス種類, 1, 2) AndAlso 事業所 = w_月間スケジュールA1_訪問型サービス.FK_事業所 Then
                    If 2 = fc.ToInt(w_月間スケジュールA1_訪問型サービス.対象_XX_中山間地域利用者, False) Then
                        特地加算行用フラグ = True
                        Exit For
                    End If
                End If
            Next

            ' Welfare-equipment rows are not handled here; they get their surcharge rows in the
            ' result-building pass, priced from their transport cost.
            If v.Is福祉用具 Then
                Continue For
            End If

            ' A row goes on only if the schedule flag is set or it carries at least one of the
            ' three area marks; otherwise it gets no surcharge row.
            If 特地加算行用フラグ = False Then
                If v.Is特地加算事業所または中山間地域事業所または中山間地域利用者 = False Then
                    Continue For
                End If
            End If

            ' Terminal-care-only rows, special-instruction reduction rows and medical per-day
            ' reduction rows are excluded from all surcharges.
            If v.Isターミナルケア加算のみ算定 OrElse
                (v.Is訪問看護特別指示減算) Then
                Continue For
            ElseIf v.Is医療訪問看護減算日割 Then
                Continue For
            End If
            '  6-1) 居宅療養・看護師員2なら 次のレコードへ
            If v.Is居宅療養_看護職員 Then Continue For

            ' Codes this row qualifies for, in the order they are added; each code later becomes
            ' or reuses one holder. It can stay empty when no branch matches, and then nothing is
            ' added for the row.
            Dim w_特地加算行_内訳情報リスト As New List(Of String)

            ' Each A1 surcharge picks a daily, per-count or plain code variant. Is日割タイプ is tested
            ' first, so a row that is both daily and per-count gets the daily variant.
            If "A1" = Mid(v.サービス種類, 1, 2) Then
                ' サービス種類=総合事業 (A1)
                If v.Is特別地域_事業所加算 Then
                    ' 単位数 −− 特別地域 (A1)
                    If v.Is日割タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code特別地域加算_日割)
                    ElseIf v.Is回数タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code特別地域加算_回数)
                    Else
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code特別地域加算)
                    End If
                End If
                ' The office mountain-area surcharge is tested separately from the special-area
                ' one, so a row with both marks adds two codes.
                If v.Is中山間地域_事業所加算 Then
                    ' 単位数 −− 中山間地域（訪問(A1),通所(A5)）
                    If v.Is日割タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算_日割)
                    ElseIf v.Is回数タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算_回数)
                    Else
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算)
                    End If
                End If
                ' With the PropIni debug setting on, the user surcharge follows the
                ' schedule-derived flag; with it off, it follows the row's own Is中山間地域_利用者加算.
                ' Every branch below repeats this split.
                If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                    If 特地加算行用フラグ = True Then
                        ' 単位数 −− 中山間地域（訪問(A1),通所(A5)）
                        If v.Is日割タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_日割)
                        ElseIf v.Is回数タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_回数)
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算)
                        End If
                    End If
                Else
                    ' A row gets the user-surcharge code here only when it carries its own user
                    ' mark, even if the schedule flag let it past the filter.
                    If v.Is中山間地域_利用者加算 Then
                        ' 単位数 −− 中山間地域（訪問(A1),通所(A5)）
                        If v.Is日割タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_日割)
                        ElseIf v.Is回数タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_回数)
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算)
                        End If

                    End If
                End If

            ElseIf "A2" = Mid(v.サービス種類, 1, 2) Then
                ' サービス種類=総合事業 (A2)
                If v.Is特別地域_事業所加算 Then
                    ' 単位数 −− 特別地域 (A2)
                    If v.Is日割タイプ Then
                        ' A2 mirrors A1 exactly but takes its codes from the A2 class.
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code特別地域加算_日割)
                    ElseIf v.Is回数タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code特別地域加算_回数)
                    Else
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code特別地域加算)
                    End If
                End If
                If v.Is中山間地域_事業所加算 Then
                    ' 単位数 −− 中山間地域（訪問(A2),通所(A6)）
                    If v.Is日割タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算_日割)
                    ElseIf v.Is回数タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算_回数)
                    Else
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算)
                    End If
                End If
                ' Same debug-setting split as A1, with A2 codes.
                If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                    If 特地加算行用フラグ = True Then
                        ' 単位数 −− 中山間地域（訪問(A2),通所(A6)）
                        If v.Is日割タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_日割)
                        ElseIf v.Is回数タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_回数)
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算)
                        End If
                    End If
                Else
                    If v.Is中山間地域_利用者加算 Then
                        ' 単位数 −− 中山間地域（訪問(A2),通所(A6)）
                        If v.Is日割タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_日割)
                        ElseIf v.Is回数タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_回数)
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算)
                        End If

                    End If
                End If
            ElseIf "A5" = Mid(v.サービス種類, 1, 2) Then
                ' サービス種類=総合事業 (A5)
                If v.Is中山間地域_利用者加算 Then
                    ' 単位数 −− 中山間地域（訪問(A1),通所(A5)）
                    If v.Is日割タイプ Then
                        ' A5 and A6 only get the mountain-area user surcharge, and only from the
                        ' row's own mark, whatever the debug setting.
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算_日割)
                    ElseIf v.Is回数タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算_回数)
                    Else
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算)
                    End If
                End If
            ElseIf "A6" = Mid(v.サービス種類, 1, 2) Then
                ' サービス種類=総合事業 (A6)
                If v.Is中山間地域_利用者加算 Then
                    ' 単位数 −− 中山間地域（訪問(A2),通所(A6)）
                    If v.Is日割タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算_日割)
                    ElseIf v.Is回数タイプ Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算_回数)
                    Else
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算)
                    End If
                End If
            End If

            ' The numeric prefix picks the code set. Types not listed in any Case add nothing
            ' here. Some Cases share one class's codes: 12/62, 31/34, 73/75.
            Select Case iサービス種類Code
                ' Type 11 has no daily or per-count variants, so each surcharge adds a single
                ' plain code.
                Case 11
                    ' 単位数 −− 特別地域
                    If v.Is特別地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール11_訪問介護.Code特別地域加算)
                    End If
                    ' 単位数 −− 中山間地域
                    If v.Is中山間地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール11_訪問介護.Code中山間地域事業所加算)
                    End If
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール11_訪問介護.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール11_訪問介護.Code中山間地域利用者加算)
                        End If
                    End If
                ' Type 61 chooses only between daily and plain variants; there is no per-count
                ' check.
                Case 61
                    ' 単位数 −− 特別地域
                    If v.Is特別地域_事業所加算 Then
                        If v.Is日割タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code特別地域加算_日割)
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code特別地域加算)
                        End If
                    End If
                    ' 単位数 −− 中山間地域
                    If v.Is中山間地域_事業所加算 Then
                        If v.Is日割タイプ Then
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code中山間地域事業所加算_日割)
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code中山間地域事業所加算)
                        End If
                    End If
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算_日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算)
                            End If
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算_日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算)
                            End If
                        End If
                    End If
                ' Types 73 and 75 both use the 73 codes and get only the user surcharge.
                Case 73, 75
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール73_小規模多機能.Code中山間地域利用者加算日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール73_小規模多機能.Code中山間地域利用者加算)
                            End If
                        End If
                    Else
                        ' Outside the debug path only rows marked v.Is中山間地域_利用者加算 get the
                        ' user-surcharge code, except initial-add rows and 看取り連携体制加算 rows.
                        If v.Is地域密着型_7X_初期加算行 OrElse v.Is小規模多機能_73_看取り連携体制加算 OrElse v.Is中山間地域_利用者加算 = False Then
                        Else
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール73_小規模多機能.Code中山間地域利用者加算日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール73_小規模多機能.Code中山間地域利用者加算)
                            End If
                        End If
                    End If

                ' Type 77 works like 73 outside the debug path, except that only initial-add rows
                ' are excluded.
                Case 77
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール77_複合型サービス.Code中山間地域利用者加算日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール77_複合型サービス.Code中山間地域利用者加算)
                            End If
                        End If
                    Else
                        ' The empty Then branch is the exclusion; only the Else branch adds the
                        ' code.
                        If v.Is地域密着型_7X_初期加算行 OrElse v.Is中山間地域_利用者加算 = False Then
                        Else
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール77_複合型サービス.Code中山間地域利用者加算日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール77_複合型サービス.Code中山間地域利用者加算)
                            End If

                        End If
                    End If

                ' For type 76, initial-add rows and independent reduction rows are left out of all
                ' three surcharges by the empty Then branch.
                Case 76
                    If v.Is地域密着型_7X_初期加算行 OrElse v.Is地域密着型_7X_減算独立行 Then
                    Else
                        ' 単位数 −− 特別地域
                        If v.Is特別地域_事業所加算 Then
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code特別地域訪問看護加算日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code特別地域訪問看護加算)
                            End If
                        End If
                        ' 単位数 −− 中山間地域
                        If v.Is中山間地域_事業所加算 Then
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間事業所加算日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間事業所加算)
                            End If
                        End If
                        '2205 中山間地域の利用者加算対応
                        If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                            If 特地加算行用フラグ Then
                                ' 単位数 −− 中山間地域利用者
                                If v.Is日割タイプ Then
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間地域利用者加算日割)
                                Else
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間地域利用者加算)
                                End If
                            End If
                        Else
                            If v.Is中山間地域_利用者加算 Then
                                ' 単位数 −− 中山間地域利用者
                                If v.Is日割タイプ Then
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間地域利用者加算日割)
                                Else
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間地域利用者加算)
                                End If
                            End If
                        End If
                    End If

                ' Types 12 and 62 share the 12 codes, with no daily variants.
                Case 12, 62
                    ' 単位数 −− 特別地域
                    If v.Is特別地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール12_訪問入浴.Code特別地域加算)
                    End If
                    ' 単位数 −− 中山間地域
                    If v.Is中山間地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール12_訪問入浴.Code中山間地域事業所加算)
                    End If
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール12_訪問入浴.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール12_訪問入浴.Code中山間地域利用者加算)
                        End If
                    End If
                Case 13, 63    ' 3-訪問看護
                    ' A service name containing 定期巡回 selects the "２" code family, which has daily
                    ' variants. Otherwise the "１" code is used, with no daily variant.
                    Dim bIsチェック = InStr(v.サービス名称, "定期巡回") > 0
                    ' 単位数 −− 特別地域
                    If v.Is特別地域_事業所加算 Then
                        If bIsチェック Then
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code特別地域加算２日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code特別地域加算２)
                            End If
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code特別地域加算１)
                        End If
                    End If
                    ' 単位数 −− 中山間地域
                    If v.Is中山間地域_事業所加算 Then
                        If bIsチェック Then
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域事業所加算２日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域事業所加算２)
                            End If
                        Else
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域事業所加算１)
                        End If
                    End If
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            If bIsチェック Then
                                If v.Is日割タイプ Then
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域利用者加算２日割)
                                Else
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域利用者加算２)
                                End If
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域利用者加算１)
                            End If
                        End If
                    Else
                        ' 単位数 −− 中山間地域利用者
                        If v.Is中山間地域_利用者加算 Then
                            If bIsチェック Then
                                If v.Is日割タイプ Then
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域利用者加算２日割)
                                Else
                                    w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域利用者加算２)
                                End If
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール13_訪問看護.Code中山間地域利用者加算１)
                            End If
                        End If
                    End If
                ' Here the mountain-area office code is added before the special-area code, so its
                ' holder is created, and later inserted, first.
                Case 14, 64
                    ' 単位数 −− 中山間地域
                    If v.Is中山間地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール14_訪問リハ.Code中山間地域小規模事業所加算)
                    End If
                    ' 単位数 −− 特別地域
                    If v.Is特別地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール14_訪問リハ.Code特別地域加算)
                    End If
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール14_訪問リハ.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール14_訪問リハ.Code中山間地域利用者加算)
                        End If
                    End If
                ' Type 15 adds only the plain user-surcharge code, while 65 and 66 also have daily
                ' variants.
                Case 15
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール15_通所介護.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール15_通所介護.Code中山間地域利用者加算)
                        End If
                    End If
                Case 65
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール65_予防通所介護.Code中山間地域利用者加算_日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール65_予防通所介護.Code中山間地域利用者加算)
                            End If
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール65_予防通所介護.Code中山間地域利用者加算_日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール65_予防通所介護.Code中山間地域利用者加算)
                            End If
                        End If
                    End If
                Case 66
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算_日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算)
                            End If
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            If v.Is日割タイプ Then
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算_日割)
                            Else
                                w_特地加算行_内訳情報リスト.Add(c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算)
                            End If
                        End If
                    End If
                Case 16
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール16_通所リハ.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール16_通所リハ.Code中山間地域利用者加算)
                        End If
                    End If
                Case 78
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール78_地域密着型通所介護.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール78_地域密着型通所介護.Code中山間地域利用者加算)
                        End If
                    End If
                ' Types 31 and 34 share the 31 codes, with no daily variants.
                Case 31, 34
                    ' 単位数 −− 特別地域
                    If v.Is特別地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール31_療養指導.Code特別地域加算)
                    End If
                    ' 単位数 −− 中山間地域
                    If v.Is中山間地域_事業所加算 Then
                        w_特地加算行_内訳情報リスト.Add(c月間スケジュール31_療養指導.Code中山間地域事業所加算)
                    End If
                    '2205 中山間地域の利用者加算対応
                    If PropIni.IsDebug_中山間利用者加算設定ダイアログ表示 Then
                        If 特地加算行用フラグ Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール31_療養指導.Code中山間地域利用者加算)
                        End If
                    Else
                        If v.Is中山間地域_利用者加算 Then
                            ' 単位数 −− 中山間地域利用者
                            w_特地加算行_内訳情報リスト.Add(c月間スケジュール31_療養指導.Code中山間地域利用者加算)
                        End If
                    End If

            End Select

            ' *******************************
            '    ' *** データ設定 ***
            ' *******************************
            ' ==============================================
            '    ' *   明細行 （複数）
            '    ' ==============================================
            For Each w_内訳情報 As String In w_特地加算行_内訳情報リスト
                ' Gets the holder for this prefix, office and code, passing the source row along;
                ' several source rows can contribute to what it returns.
                Dim 行データ = add特地加算行_データ(w_特地加算行_データリスト, サービス種類Code, v.FK_事業所, w_内訳情報, v)
                ' The detail row is built only when the holder has none yet. A holder returned
                ' again keeps its first clone, and later source rows only update its counts below.
                If 行データ.請求_データ Is Nothing Then
                    行データ.請求_データ = c請求_基本.Clone完全(v)
                    ' The clone keeps the source row's type, office, satellite and day list, and
                    ' records the first source row as its parent.
                    With 行データ.請求_データ
                        .親データ = v
                        ' 項目情報(サービスコード、サービス名称(=0),単位数(=0),日付、サービス合計)
                        .サービスコード = w_内訳情報

                        ' Marks the row as a detail line, not a total line, so it is billed as a
                        ' separate item.
                        .Is明細行 = True
                        .Is合計行 = False

                        Dim w_サービス名称 As String = ""
                        Dim 単位数 As Integer = 0I
                        Dim 単位数パック As String = ""
                        ' The master lookup is keyed by the billing month start and the prefix
                        ' plus surcharge code, using the row's 総合事業 start month and insurer
                        ' number. Only the name is copied into the row; the units are then zeroed
                        ' rather than taken from the master.
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(請求年月_月初, Mid(.サービス種類, 1, 2) & .サービスコード, w_サービス名称, 単位数, ._対象_総合事業_適用開始年月, ._対象_総合事業_保険者番号)
                        .サービス名称 = w_サービス名称
                        .割引後単位数 = 0
                        .サービス単位数 = 0
                        ' Clears the times and update key so the row is treated as a new row, not
                        ' as the source row.
                        .サービス開始_日時 = Nothing
                        .サービス終了_日時 = Nothing
                        .更新キー = ""
                    End With
                End If
                ' Option rows leave the holder's counts untouched; the empty Then branch skips
                ' them.
                If v.Isオプション行 Then
                Else
                    ' Walks insurance/public-expense slots 0 through 8. Any slot where the source
                    ' row has a positive count gets count 1, and amounts and limit units are
                    ' zeroed. Since rows sharing a holder all pass through here, a slot once set
                    ' to 1 stays 1.
                    Dim iHoken As FCLib.en.保険分と公費分 = 0
                    Do
                        If 0 < v.公費含む回数(iHoken) Then
                            行データ.請求_データ.公費含む回数(iHoken) = 1
                        End If
                        行データ.請求_データ.公費含むサービス単位数_金額(iHoken) = 0

                        行データ.請求_データ.公費含む種類支給限度基準内単位数(iHoken) = 0
                        行データ.請求_データ.公費含む区分支給限度基準内単位数(iHoken) = 0
                        行データ.請求_データ.公費含む区分支給限度対象外_単位数(iHoken) = 0

                        iHoken += 1
                    Loop While iHoken <= 8
                End If
            Next
        Next
        ' 
        For Each v As 特地加算行_データ In w_特地加算行_データリスト
            ' Second pass: completes the day lists of the holder rows, using the monthly schedule
            ' rather than the billing rows.
            With v.請求_データ
                ' 中山間なら
                If .Is福祉用具 Then
                ' Only mountain-area user rows are processed here; welfare-equipment rows are
                ' passed over first, and other surcharge rows keep the day list of their clone.
                ElseIf .Is中山間地域_利用者加算 Then
                    ' 日付リスト（日割なら、終了日－開始日＋1）ですでにセット済み
                    If .Is日割タイプ Then
                        ' Daily rows collect one "start,end,days" string per daily schedule row
                        ' with the same prefix and office; the satellite is not compared in this
                        ' branch.
                        Dim cSql As New FCLib.cSqlString
                        For Each w_月間スケジュール As c請求_基本 In iスケジュール_リスト
                            If Mid(.サービス種類, 1, 2) = Mid(w_月間スケジュール.サービス種類, 1, 2) AndAlso
                                .FK_事業所 = w_月間スケジュール.FK_事業所 Then
                                If w_月間スケジュール.Is日割タイプ Then
                                    ' Days are end minus start plus one, with each day padded to
                                    ' width 2; a range from day 5 to day 14 gives " 5,14,10".
                                    cSql.Add(String.Format("{0,2},{1,2},{2}",
                                                           w_月間スケジュール.日割_サービス開始日付,
                                                           w_月間スケジュール.日割_サービス終了日付,
                                                           w_月間スケジュール.日割_サービス終了日付 - w_月間スケジュール.日割_サービス開始日付 + 1I),
                                             True, "", ",", "")
                                    ' Marks the schedule row's start day in day-list slots 0 and
                                    ' 8, once for each matching daily range.
                                    Dim w_開始日付 As Integer = fc.d日付関係.日付D_Int(w_月間スケジュール.サービス開始_日時)

                                    .日付リスト.サービス日(0, w_開始日付) = 1
                                    .日付リスト.サービス日(8, w_開始日付) = 1
                                End If
                            End If
                        Next
                        ' The day total in サービス日(0, 0) is the sum of the third fields. For
                        ' example, ranges 1–10 and 21–30 give 10 + 10 = 20. With no daily match,
                        ' the total already in the list is kept.
                        If cSql.IsEmpty = False Then
                            Dim iSum As Integer = 0
                            Dim w_split As String() = New String() {}
                            For Each w_item As String In cSql.List
                                w_split = Split(w_item, ",")
                                ' Pads the split result to three elements so index 2 always
                                ' exists, even for a short string.
                                ReDim Preserve w_split(2)   ' 配列の要素は３つ

                                iSum += fc.ToInt(w_split(2), False)
                            Next
                            .日付リスト.サービス日(0, 0) = iSum
                        End If
                    Else
                        ' Per-count rows recount from zero. Each schedule row with the same
                        ' prefix, office and satellite marks its start day and adds 1, so starts
                        ' on days 3, 10 and 10 give a count of 3 over two marked days. The total
                        ' row's count in slot 8 is then set to this counter.
                        .日付リスト.サービス日(8, 0) = 0

                        For Each w_月間スケジュール As c請求_基本 In iスケジュール_リスト
                            If Mid(.サービス種類, 1, 2) = Mid(w_月間スケジュール.サービス種類, 1, 2) AndAlso
                                .FK_事業所 = w_月間スケジュール.FK_事業所 AndAlso
                                .FK_サテライト = w_月間スケジュール.FK_サテライト Then
                                Dim wkfc As Integer = fc.d日付関係.日付D_Int(w_月間スケジュール.サービス開始_日時)

                                .日付リスト.サービス日(0, wkfc) = 1
                                .日付リスト.サービス日(8, wkfc) = 1
                                .日付リスト.サービス日(8, 0) += 1
                            End If
                        Next
                        ' 「合計行」の回数 ＝ 「日付リスト.サービス日(8, 0)」
                        .公費含む回数(8) = .日付リスト.サービス日(8, 0)
                    End If
                End If
            End With
        Next

        ' **************************************
        ' *** 「特地加算行」をリスト作成 ***
        ' **************************************
        Dim w_戻り値 As New List(Of c請求_基本)
        '
        For Each v As c請求_基本 In i提供票リスト
            ' Every billing row is copied in its original order; welfare-equipment surcharge rows
            ' are appended immediately after their source row.
            w_戻り値.Add(v)
            ' Welfare-equipment rows with an area mark and a positive transport cost get one row
            ' per mark. The code is the prefix 80, 81 or 82 plus characters 3–4 of the source
            ' service code, so a code of "1234" gives "8034", "8134" and "8234".
            If v.Is福祉用具 AndAlso
               v.Is特地加算事業所または中山間地域事業所または中山間地域利用者 AndAlso
               v.福祉用具用_特地加算のための運搬費 > 0I Then
                ' 特別地域加算 　／　中山間地域事業所加算　／　中山間地域利用者加算
                Dim w_特地加算行用 As New List(Of String)
                ' 単位数 −− 特別地域
                If v.Is特別地域_事業所加算 Then

                    ' サービス名称あり
                    w_特地加算行用.Add("80" & Mid(v.サービスコード, 3, 2))
                End If
                ' 単位数 −− 中山間地域
                If v.Is中山間地域_事業所加算 Then
                    ' サービス名称あり
                    w_特地加算行用.Add("81" & Mid(v.サービスコード, 3, 2))
                End If

                ' 単位数 −− 中山間地域利用者
                If v.Is中山間地域_利用者加算 Then
                    ' サービス名称なし
                    w_特地加算行用.Add("82" & Mid(v.サービスコード, 3, 2))
                End If

                ' Each code gets its own full clone of the source row, so its counts and amounts
                ' start from the source values.
                For Each w_コード As String In w_特地加算行用
                    Dim w_摘要行 As c請求_基本 = c請求_基本.Clone完全(v)
                    '          ' 摘要（サービス開始年月日）
                    With w_摘要行
                        ' The note field holds the service start date in the integer form returned
                        ' by 日付D_Int.
                        .摘要 = fc.d日付関係.日付D_Int(.サービス開始_日時)
                        ' 項目情報(サービスコード、サービス名称(=0),単位数(=0),日付、サービス合計)
                        .サービスコード = w_コード

                        ' Units are the transport cost in tens, rounded half up. The 81 code takes
                        ' 2/3 of that and the 82 code 1/3, each rounded the same way. For a cost
                        ' of 45 this gives 5, then 3 for 81 and 2 for 82.
                        Dim wTanniSu As Integer = Fix(v.福祉用具用_特地加算のための運搬費 / 10 + 0.5)      ' 端数は１切り上げ単位（45 ⇒ 5 ⇒ 1）
                        If "81" = Mid(w_コード, 1, 2) Then
                            ' 「2/3」※規約
                            wTanniSu = Fix(wTanniSu * 2 / 3 + 0.5)
                        ElseIf "82" = Mid(w_コード, 1, 2) Then
                            ' 「1/3」※規約
                            wTanniSu = Fix(wTanniSu * 1 / 3 + 0.5)
                        End If
                        Dim w_サービス名称 As String = ""
                        Dim w_単位数 As Integer = 0I
                        Dim w_算定情報適用開始年月 As Date = Nothing
                        ' The master lookup is keyed by the row's own start date and the prefix
                        ' plus code. Only the name is copied; the units come from the transport
                        ' cost, not the master.
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, Mid(.サービス種類, 1, 2) & .サービスコード, w_サービス名称, w_単位数, w_算定情報適用開始年月, "")
                        .サービス名称 = w_サービス名称
                        .サービス単位数 = wTanniSu
                        Dim iHoken As FCLib.en.保険分と公費分 = 0
                        ' In each slot where the source row has a positive amount, the amount
                        ' becomes the unit count and the count becomes 1. Slots the source row
                        ' leaves at zero keep the cloned values.
                        Do
                            If 0 < v.公費含むサービス単位数_金額(iHoken) Then
                                Dim lWrk日付回数 As Integer = .サービス単位数

                                ' In a public-expense slot whose count differs from slot 0, the
                                ' units are rescaled: the per-count rate is the units divided by
                                ' the slot 0 count, rounded, times this slot's count. For example,
                                ' 6 units, a slot 0 count of 3 and a slot count of 2 give a rate
                                ' of 2 and 4 units.
                                If iHoken <> 0 AndAlso (v.公費含む回数(0) <> v.公費含む回数(iHoken)) Then


                                    ' ***
                                    ' *** 回数が違う ***
                                    ' *** 　　　　⇒ サービス単位数は公費単位に合わせて、再計算する
                                    ' ***
                                    Dim wRate回数 As Integer = Fix(lWrk日付回数 / v.公費含む回数(0) + 0.5)
                                    lWrk日付回数 = wRate回数 * v.公費含む回数(iHoken)
                                End If


                                .公費含むサービス単位数_金額(iHoken) = lWrk日付回数
                                .公費含む回数(iHoken) = 1
                            End If

                            iHoken += 1
                        Loop While iHoken <= 8

                    End With
                    ' Added right after its source row, and before any later billing row.
                    w_戻り値.Add(w_摘要行)
                Next
            End If
        Next
        ' *   初期処理で、「特地加算行」を作る
        ' ***
        ' ************************************

        ' *************************************************
        ' *** サービス実施日を追加する ***
        ' *************************************************
        For Each x As 特地加算行_データ In w_特地加算行_データリスト
            ' Holders without a built row are skipped.
            If x Is Nothing OrElse x.請求_データ Is Nothing Then Continue For

            With w_戻り値
                ' Searches backward for the last result row with the same prefix, office and
                ' satellite, and inserts the holder's row just after it. A row inserted earlier
                ' matches as well, so holders with the same key keep their creation order. If no
                ' row matches, the holder's row is not added to the result.
                For i1 As Integer = .Count - 1 To 0 Step -1
                    If Mid(.Item(i1).サービス種類, 1, 2) = Mid(x.サービス種類, 1, 2) AndAlso
                       .Item(i1).FK_事業所 = x.FK_事業所 AndAlso
                       .Item(i1).FK_サテライト = x.請求_データ.FK_サテライト Then
                        If i1 = .Count - 1 Then
                            .Add(x.請求_データ)
                        Else
                            .Insert(i1 + 1I, x.請求_データ)
                        End If
                        Exit For
                    End If
                Next
            End With
        Next
        ' *************************************************
        ' *** サービス実施日を追加する ***
        ' *************************************************
        Return w_戻り値
    End Function

#End Region

End Class
