' Holds one public-expense (公費) record for a billing month, along with shared helpers that build
' and query an ordered list of such records. Add drops records that do not overlap the target
' month. It merges a record into an existing one of the same 制度 when their periods touch, and
' otherwise inserts it by 項番. Positions 0 to 2 of the list then act as 公費1 to 公費3 for every query
' method. The queries take that list plus a service type cut to its first two characters, and
' report per slot whether a date is covered, how many days are covered, or on which day the slot
' combination changes. Get公費制度情報 copies 制度 master data into KOHI_INFX, and get公費本人負担額 picks the
' amount for one detail row from the 計算用 fields.
Imports FCLib
Imports FCLib.en
Imports FCLib.fc
Imports FCLib.fc.d日付関係

''' <summary>
''' Each instance is one slot of the list that Add maintains. The shared queries read its period,
''' rate and service list.
''' </summary>
Public Class c請求_公費情報
    Public Is該当公費 As Boolean
    ''' <summary>
    ''' Sort key used by Add, which compares it only against positions 0 and 1 when inserting.
    ''' </summary>
    Public 項番 As Integer
    Public 公費負担者番号 As String = ""
    Public 公費受給者番号 As String = ""
    Public 制度 As String = ""
    ''' <summary>
    ''' Both period bounds are inclusive in every date comparison below, and Add may widen or
    ''' replace them when merging a same-制度 record.
    ''' </summary>
    Public 有効期間_開始 As Date
    Public 有効期間_終了 As Date
    ''' <summary>
    ''' A value of 100 makes the date judgments stop at this slot, leaving later slots of the output
    ''' array as they were.
    ''' </summary>
    Public 公費の給付率 As Integer
    Public Is保険給付率摘要 As Boolean
    Public 本人負担額1 As Integer
    Public Is支払い額は自社を優先する As Boolean

    '-----------------------------------------
    ' 画面表示用
    '-----------------------------------------
    Public 公費対象_サービス種類リスト As New _SS(Of Boolean)(True)

    Public 様式第一計算用_公費請求額と本人負担額の合算集計値 As Integer
    ''' <summary>
    ''' Fallback amount returned by get公費本人負担額 when the per-service route does not apply.
    ''' </summary>
    Public 計算用_本人負担額 As Integer = 0
    Public 計算用_Debug_直前の本人負担額 As Integer = 0

    ''' <summary>
    ''' Set by Add only when the period starts on or before the first day and ends on or after the
    ''' last day of the target month.
    ''' </summary>
    Public Is月全体の適用 As Boolean

    'サービス種類ごとの本人負担額
    Public 利用者負担額_サービス毎 As New _SS(Of Integer)(True)

    ''' <summary>
    ''' Returned by get公費本人負担額 for own-office rows, keyed by the two-character service type.
    ''' </summary>
    Public 計算用_利用者負担額_サービス毎 As New _SS(Of Integer)(True)

    'Structureの方が参照渡しを行わなくても済むので負荷軽減になっていいかも
    Public Structure KOHI_INFX
        ''' <summary>
        ''' The fields of KOHI_INFX mirror m公費情報.KOHI_INF one to one and are filled by Get公費制度情報,
        ''' where service receives its own new _SS.
        ''' </summary>
        Public hyojiIndex As Integer
        Public caption As String
        Public caption_Yosiki_1 As String
        Public key As String
        Public ryakusyo As String ' 公費負担者番号
        Public hobetu As Integer
        Public percent As Integer
        Public service As _SS(Of Boolean)
        Public IsHokenKyufuritu As Boolean
    End Structure

    ''' <summary>
    ''' Drops the record when its period, with time parts removed via DateSerial, does not overlap
    ''' the month of i対象年月. Otherwise it looks for an existing same-制度 record whose period contains
    ''' the new start or end. That record absorbs the new data, and the call returns without adding
    ''' anything, even when neither merge branch applies. A record with no such match is built fresh
    ''' and inserted by 項番.
    ''' </summary>
    Public Shared Sub Add(ByRef io公費リスト As List(Of c請求_公費情報), ByVal i対象年月 As Date, ByVal i項番 As Integer, ByVal i公費負担者番号 As String, ByVal i公費受給者番号 As String, ByVal i制度 As String, ByVal i有効期間_開始 As Date, ByVal i有効期間_終了 As Date, ByVal i公費の給付率 As Integer, ByVal iIs保険給付率摘要 As Boolean, ByVal i本人負担額 As Integer, ByVal i利用者負担額_サービス毎 As _SS(Of Integer), ByVal is本人負担額は自社を優先する As Boolean, ByRef iサービス種類リスト As _SS(Of Boolean))
        '
        Dim M As c請求_公費情報
        Dim f As Date
        Dim s As Date

        Dim t As Date
        '
        s = DateSerial(西暦Y_Int(i有効期間_開始), 西暦M_Int(i有効期間_開始), 日付D_Int(i有効期間_開始))
        f = DateSerial(西暦Y_Int(i有効期間_終了), 西暦M_Int(i有効期間_終了), 日付D_Int(i有効期間_終了))
        '
        t = d日付関係.月初(i対象年月)
        Dim T_e As Date = d日付関係.月末(t)
        '
        If (s <= T_e) And (t <= f) Then Else Return

        '過去の公費データを確認
        For Each ko As c請求_公費情報 In io公費リスト
            If (ko.制度 = i制度) Then
                ' A match occurs when the new start lies in ko's period, or, failing that, when
                ' the new end does; anything else moves on to the next record.
                If (ko.有効期間_開始 <= i有効期間_開始) And (i有効期間_開始 <= ko.有効期間_終了) Then
                ElseIf (ko.有効期間_開始 > i有効期間_終了) OrElse (i有効期間_終了 > ko.有効期間_終了) Then
                    Continue For
                End If

                '判定対象年月に既に同じ制度の公費情報があり、
                '且つ、現在登録しようとしている症状が
                '判定対象年月の初日を含均等割「仕方なく外した」

                If ko.制度 = i制度 Then
                    ' When both periods span the whole target month, the one that starts later
                    ' replaces ko's numbers, period, amounts and rates. ko keeps its 項番 and
                    ' service list.
                    If (i有効期間_開始 <= t AndAlso ko.有効期間_開始 <= t) AndAlso
                       (T_e <= i有効期間_終了 AndAlso T_e <= ko.有効期間_終了) Then
                        Debug.Print(String.Format("{0} {1} {2} {3}", t, T_e, ko.有効期間_開始, ko.有効期間_終了))
                        If ko.有効期間_開始 < i有効期間_開始 Then
                            ko.公費負担者番号 = i公費負担者番号
                            ko.公費受給者番号 = i公費受給者番号
                            ko.有効期間_開始 = i有効期間_開始
                            ko.有効期間_終了 = i有効期間_終了
                            ko.本人負担額1 = i本人負担額
                            ko.利用者負担額_サービス毎 = i利用者負担額_サービス毎
                            '
                            ko.Is支払い額は自社を優先する = is本人負担額は自社を優先する
                            ko.Is保険給付率摘要 = iIs保険給付率摘要
                            ko.公費の給付率 = i公費の給付率
                        End If

                    Else
                        ' On a partial-month overlap, only a record with the same payer and
                        ' recipient numbers is widened to the union of both periods. For example,
                        ' ko on days 1 to 15 plus new days 10 to 31 becomes days 1 to 31.
                        If ko.公費負担者番号 = i公費負担者番号 AndAlso ko.公費受給者番号 = i公費受給者番号 Then
                            If i有効期間_開始 < ko.有効期間_開始 Then
                                ko.有効期間_開始 = i有効期間_開始
                            End If
                            If i有効期間_終了 > ko.有効期間_終了 Then
                                ko.有効期間_終了 = i有効期間_終了
                            End If
                        End If
                    End If
                End If

                ' Reached for the first matching same-制度 record, so at most one existing record is
                ' touched per call and the new data is never added as a second entry for that 制度.
                Return
            End If

        Next
        M = New c請求_公費情報
        With M
            .項番 = i項番
            .公費負担者番号 = i公費負担者番号
            .公費受給者番号 = i公費受給者番号
            .制度 = i制度
            .有効期間_開始 = i有効期間_開始
            .有効期間_終了 = i有効期間_終了
            .公費の給付率 = i公費の給付率
            .Is保険給付率摘要 = iIs保険給付率摘要
            .本人負担額1 = i本人負担額
            .利用者負担額_サービス毎 = i利用者負担額_サービス毎
            .Is支払い額は自社を優先する = is本人負担額は自社を優先する

            ' Copies each key-value pair into the instance's own list, which was created with New
            ' at field initialisation, rather than storing iサービス種類リスト itself.
            For Each kvp As KeyValuePair(Of String, Boolean) In iサービス種類リスト.GetList_ALL(True)
                .公費対象_サービス種類リスト(kvp.Key) = kvp.Value
            Next
            If .有効期間_開始 <= t AndAlso T_e <= .有効期間_終了 Then
                .Is月全体の適用 = True
            End If
        End With

        '------------------------------
        'ソート
        If io公費リスト.Count > 0 Then
            ' Only positions 0 and 1 are compared. With 項番 2 and 5 present, 3 goes to position 1;
            ' with 1, 2 and 5 present, 3 is appended after 5.
            If io公費リスト(0).項番 > M.項番 Then
                io公費リスト.Insert(0, M)
            Else
                If io公費リスト.Count > 1 Then
                    If io公費リスト(1).項番 > M.項番 Then
                        io公費リスト.Insert(1, M)
                    Else
                        io公費リスト.Add(M)
                    End If
                Else
                    io公費リスト.Add(M)
                End If

            End If
        Else
            io公費リスト.Add(M)
        End If

    End Sub


    ''' <summary>
    ''' Formats the service type as two digits, e.g. 5 becomes "05", so it matches the two-character
    ''' keys of 公費対象_サービス種類リスト.
    ''' </summary>
    Public Shared Sub Get公費対象判定リスト(ByRef i公費テーブル As List(Of c請求_公費情報),
                                           ByVal iサービス種類 As Integer, ByVal i対象日 As Date, ByRef o判定リスト() As Boolean)
        Get公費対象判定リスト(i公費テーブル, Format(iサービス種類, "00"), i対象日, o判定リスト)
    End Sub
    ''' <summary>
    ''' Fills o判定リスト(0 to 2), which must hold at least three elements, with whether slot ix covers
    ''' the service and i対象日 falls inside its period. Slots beyond the list's count come out False.
    ''' </summary>
    Public Shared Sub Get公費対象判定リスト(ByRef i公費テーブル As List(Of c請求_公費情報),
                                           ByVal iサービス種類 As String, ByVal i対象日 As Date, ByRef o判定リスト() As Boolean)
        Dim ix As Integer
        iサービス種類 = Mid(iサービス種類, 1, 2) '明細行には「予防」等が付加 ※この廻りの体制がもう一つ信頼出来ない 12/06
        For ix = 0 To 2
            o判定リスト(ix) = False
            Dim p As c請求_公費情報
            If ((0 < i公費テーブル.Count) And (ix < i公費テーブル.Count)) Then
                p = i公費テーブル.Item(ix)
                If p.公費対象_サービス種類リスト(iサービス種類) Then
                    If (p.有効期間_開始 <= i対象日) And
                    (i対象日 <= p.有効期間_終了) Then
                        o判定リスト(ix) = True
                        ' A 100 percent slot ends the loop, so the slots after it are not reset by
                        ' this call and keep the caller's earlier values.
                        If p.公費の給付率 = 100 Then Exit For
                    End If
                End If
            End If
        Next

    End Sub
    Public Shared Sub Get公費対象判定リスト_月単位(ByRef i公費テーブル As List(Of c請求_公費情報),
                                           ByVal iサービス種類 As Integer, ByVal i対象日 As Date, ByRef o判定リスト() As Boolean)
        Get公費対象判定リスト_月単位(i公費テーブル, Format(iサービス種類, "00"), i対象日, o判定リスト)
    End Sub
    ''' <summary>
    ''' Works like the daily judgment, except that a null date per isNullDate skips the period test,
    ''' so any slot covering the service counts for the month.
    ''' </summary>
    Public Shared Sub Get公費対象判定リスト_月単位(ByRef i公費テーブル As List(Of c請求_公費情報),
                                           ByVal iサービス種類 As String, ByVal i対象日 As Date, ByRef o判定リスト() As Boolean)
        Dim ix As Integer
        iサービス種類 = Mid(iサービス種類, 1, 2) '明細行には「予防」等が付加 ※この廻りの体制がもう一つ信頼出来ない 12/06
        For ix = 0 To 2
            o判定リスト(ix) = False
            Dim p As c請求_公費情報
            If ((0 < i公費テーブル.Count) And (ix < i公費テーブル.Count)) Then
                p = i公費テーブル.Item(ix)
                If p.公費対象_サービス種類リスト(iサービス種類) Then
                    If isNullDate(i対象日) OrElse ((p.有効期間_開始 <= i対象日) AndAlso (i対象日 <= p.有効期間_終了)) Then
                        o判定リスト(ix) = True
                        If p.公費の給付率 = 100 Then Exit For
                    End If
                End If
            End If
        Next

    End Sub
    Public Shared Function Get公費n_開始日(ByRef i公費テーブル As List(Of c請求_公費情報), ByVal n番目 As Integer, ByVal iサービス種類 As Integer, ByVal i基準日 As Date) As Integer
        Get公費n_開始日 = Get公費n_開始日(i公費テーブル, n番目, Format(iサービス種類, "00"), i基準日)
    End Function
    ''' <summary>
    ''' Returns the day of month on which slot n番目 starts when that start lies after i基準日, 1 when it
    ''' starts on or before i基準日, and 0 when the slot does not exist. Example: a start on the 12th
    ''' with i基準日 on the 1st returns 12.
    ''' </summary>
    Public Shared Function Get公費n_開始日(ByRef i公費テーブル As List(Of c請求_公費情報), ByVal n番目 As Integer, ByVal iサービス種類 As String, ByVal i基準日 As Date) As Integer

        iサービス種類 = Mid(iサービス種類, 1, 2) '明細行には「予防」等が付加

        If ((0 < i公費テーブル.Count) And (n番目 < i公費テーブル.Count)) Then
            If i基準日 < i公費テーブル(n番目).有効期間_開始 Then
                Return 日付D_Int(i公費テーブル(n番目).有効期間_開始)
            Else
                Return 1
            End If
        End If
        Return 0

    End Function
    Public Shared Sub Get公費対象日数リスト(ByRef i公費テーブル As List(Of c請求_公費情報),
                                           ByVal iサービス種類 As Integer,
                                           ByVal i対象_開始日 As Date, ByVal i対象_終了日 As Date,
                                           ByRef o日数リスト() As Integer)
        Get公費対象日数リスト(i公費テーブル, Format(iサービス種類, "00"), i対象_開始日, i対象_終了日, o日数リスト)
    End Sub
    ''' <summary>
    ''' For each of slots 0 to 2 that covers the service, counts the days of the month of i対象_開始日
    ''' that fall inside the slot's period; slots not covering the service stay 0.
    ''' </summary>
    Public Shared Sub Get公費対象日数リスト(ByRef i公費テーブル As List(Of c請求_公費情報),
                                           ByVal iサービス種類 As String,
                                           ByVal i対象_開始日 As Date, ByVal i対象_終了日 As Date,
                                           ByRef o日数リスト() As Integer)

        Dim flg_all_yuukou As Boolean
        Dim ix As Integer
        iサービス種類 = Mid(iサービス種類, 1, 2) '明細行には「予防」等が付加

        For ix = 0 To 2
            o日数リスト(ix) = 0
            flg_all_yuukou = True

            Dim p As c請求_公費情報
            If ((0 < i公費テーブル.Count) And (ix < i公費テーブル.Count)) Then
                p = i公費テーブル.Item(ix)
                If p.公費対象_サービス種類リスト(iサービス種類) Then
                    Dim d As Integer
                    Dim dt As Date
                    ' Walks the calendar month of i対象_開始日 from day 1 to its last day, whatever day
                    ' i対象_開始日 itself falls on.
                    For d = 1 To 日付D_Int(月末(i対象_開始日))
                        dt = DateSerial(西暦Y_Int(i対象_開始日), 西暦M_Int(i対象_開始日), d)
                        If (p.有効期間_開始 <= dt) And
                    (dt <= p.有効期間_終了) Then
                            o日数リスト(ix) += 1
                        Else
                            flg_all_yuukou = False
                        End If
                    Next
                    ' A slot valid on every day reports 99 instead of the day count. For example,
                    ' a full 30-day month gives 99, while days 11 to 30 give 20.
                    If flg_all_yuukou Then
                        '全日適用の場合
                        o日数リスト(ix) = 99
                    Else
                    End If
                End If
            End If
        Next
    End Sub

    '------------------------------------------------------------
    '   補正項目、変更項目において
    '   公費１のみの場合の日数
    '   公費２のみの場合の日数
    '   公費１と２の場合の日数
    '   を算出
    '   【戻り値】
    '   タイプal
    '   ⅰタイプ公費１のみ1
    '   ⅱタイプ公費２のみ2
    '   ⅲタイプ公費３のみ3
    '   ⅳタイプ公費１と２　4
    '   ⅴタイプ公費１と３　5
    '   ⅵタイプ公費１と２と３　 7
    '   ⅶタイプ公費２と３ 6
    '   ⅷタイプ未登録値0

    Public Shared Function Get日割用_公費対象日数(ByRef i公費リスト As List(Of c請求_公費情報),
                                            ByVal i対象_サービス種類 As Integer,
                                            ByVal i対象年月_開始日 As Date, ByVal i対象年月_終了日 As Date,
                                            ByVal i公費タイプ As Integer) As Integer
        Get日割用_公費対象日数 = Get日割用_公費対象日数(i公費リスト, Format(i対象_サービス種類, "00"), i対象年月_開始日, i対象年月_終了日, i公費タイプ)
    End Function
    ''' <summary>
    ''' Marks, per slot and day, whether the slot covers the service. It then counts the days from
    ''' the day of i対象年月_開始日 to that of i対象年月_終了日 whose exact slot combination matches i公費タイプ; a
    ''' type outside 1 to 7 yields 0.
    ''' </summary>
    Public Shared Function Get日割用_公費対象日数(ByRef i公費リスト As List(Of c請求_公費情報),
                                            ByVal i対象_サービス種類 As String,
                                            ByVal i対象年月_開始日 As Date, ByVal i対象年月_終了日 As Date,
                                            ByVal i公費タイプ As Integer) As Integer
        Dim ix As Integer
        Dim iDay As Integer
        Dim M As c請求_公費情報
        Dim sDate As Integer '公費の開始日
        Dim eDate As Integer '公費の終了日
        Dim YearMonth As Integer
        ' Rows 0 to 2 are the 公費1 to 3 slots, and days 1 to 31 are used as column indexes
        ' directly. Records after the third are not counted.
        Dim KOHI(2, 31) As Boolean '公費の日付毎にいずれかの公費を使用するか

        i対象_サービス種類 = Mid(i対象_サービス種類, 1, 2) '明細行には「予防」等が付加

        For ix = 0 To Math.Min(i公費リスト.Count - 1, 2)

            M = i公費リスト(ix)
            If M.公費対象_サービス種類リスト(i対象_サービス種類) Then
            Else
                Continue For
            End If
            ' Periods reaching outside the month of i対象年月_開始日 are clamped to day 1 and to that
            ' month's last day before marking.
            sDate = 日付D_Int(M.有効期間_開始)
            If M.有効期間_開始 < 月初(i対象年月_開始日) Then
                sDate = 1
            End If

            eDate = 日付D_Int(M.有効期間_終了)
            If 月末(i対象年月_開始日) < M.有効期間_終了 Then
                eDate = 日付D_Int(月末(i対象年月_開始日))
            End If

            For iDay = sDate To eDate
                '対象期間なのか？
                KOHI(ix, iDay) = True

            Next
        Next

        YearMonth = 0
        Dim targetD, targetTotal As Boolean
        Dim targetKOHI(2) As Boolean
        For iDay = 日付D_Int(i対象年月_開始日) To 日付D_Int(i対象年月_終了日)
            targetD = False : targetTotal = False
            targetKOHI(0) = KOHI(0, iDay)
            targetKOHI(1) = KOHI(1, iDay)
            targetKOHI(2) = KOHI(2, iDay)
            ' Each case requires the listed slots on and all others off, so a day counts toward
            ' one type only. Example: slot 1 on days 1 to 31 and slot 2 on days 16 to 31 give 15
            ' days for type 1 and 16 for type 4.
            Select Case i公費タイプ
                Case 1
                    If (targetKOHI(0)) AndAlso (Not targetKOHI(1)) AndAlso (Not targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
                Case 2
                    If (Not targetKOHI(0)) AndAlso (targetKOHI(1)) AndAlso (Not targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
                Case 3
                    If (Not targetKOHI(0)) AndAlso (Not targetKOHI(1)) AndAlso (targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
                Case 4
                    If (targetKOHI(0)) AndAlso (targetKOHI(1)) AndAlso (Not targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
                Case 5
                    If (targetKOHI(0)) AndAlso (Not targetKOHI(1)) AndAlso (targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
                Case 6
                    If (Not targetKOHI(0)) AndAlso (targetKOHI(1)) AndAlso (targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
                Case 7
                    If (targetKOHI(0)) AndAlso (targetKOHI(1)) AndAlso (targetKOHI(2)) Then
                        YearMonth += 1
                    Else
                    End If
            End Select


        Next
        Return YearMonth
    End Function
    ''' <summary>
    ''' Looks up the 制度 master by dictionary key for hobetu57SyuryoBi and copies it into ki.
    ''' ki.service and oDicサービス種類リスト are two separate new _SS instances, both filled from
    ''' Kohi.service by ToCopy.
    ''' </summary>
    Public Shared Sub Get公費制度情報(ByVal iKohiKey As String, hobetu57SyuryoBi As Date, ByRef ki As KOHI_INFX, ByRef oDicサービス種類リスト As _SS(Of Boolean))
        Dim Kohi As m公費情報.KOHI_INF

        Call m公費情報.GetKohiSeido(iKohiKey, hobetu57SyuryoBi, Kohi, 公費情報取得タイプ.辞書キーから公費情報取得)

        ki.caption = Kohi.caption
        ki.caption_Yosiki_1 = Kohi.caption_Yosiki_1
        ki.hobetu = Kohi.hobetu
        ki.hyojiIndex = Kohi.hyojiIndex
        ki.IsHokenKyufuritu = Kohi.IsHokenKyufuritu
        ki.key = Kohi.key
        ki.percent = Kohi.percent
        ki.ryakusyo = Kohi.ryakusyo
        ki.service = New _SS(Of Boolean)(True)
        ki.service.ToCopy(Kohi.service)

        oDicサービス種類リスト = New _SS(Of Boolean)(True)
        oDicサービス種類リスト.ToCopy(Kohi.service)
    End Sub

    ''' <summary>
    ''' Scans from the day of i対象年月_月初 to month end and returns the first day on which any of slots
    ''' 0 to 2 differs from its base-day status. Unlike the other queries, it ignores service types.
    ''' Example: slot 1 all month and slot 2 from the 10th returns 10; coverage that never changes
    ''' returns 0.
    ''' </summary>
    Public Shared Function f_Get公費月途中_日付(i公費リスト As List(Of c請求_公費情報), i対象年月_月初 As Date) As Integer
        '各日付が公費1~3のうちいずれのステータスを示しているかを調べ、
        '基準日から状態が変わる最初の日付を返す
        'ただし、無い場合にはゼロを返却
        Dim i基準_dd As Integer = 日付D_Int(i対象年月_月初)

        Dim i対象日付 As Boolean(,) = New Boolean(2, 31) {}

        Dim M As c請求_公費情報
        Dim s開始年月日 As Integer
        Dim e終了年月日 As Integer

        For ix = 0 To Math.Min(i公費リスト.Count - 1, 2)
            M = i公費リスト(ix)

            '公費の 開始 終了を取得する

            s開始年月日 = 日付D_Int(M.有効期間_開始)
            ' Starts before the month are clamped to the base day and ends after it to the month's
            ' last day, so the base-day status reflects the opening status of the month.
            If M.有効期間_開始 < i対象年月_月初 Then
                s開始年月日 = i基準_dd
            End If

            e終了年月日 = 日付D_Int(M.有効期間_終了)
            If 月末(i対象年月_月初) < M.有効期間_終了 Then
                e終了年月日 = 日付D_Int(月末(i対象年月_月初))
            End If

            For iDay = s開始年月日 To e終了年月日
                '対象期間なのか？
                i対象日付(ix, iDay) = True
            Next
        Next
        '初期化
        Dim iDay_kohi(2) As Boolean
        iDay_kohi(0) = i対象日付(0, i基準_dd)
        iDay_kohi(1) = i対象日付(1, i基準_dd)
        iDay_kohi(2) = i対象日付(2, i基準_dd)

        For iDay = i基準_dd To 日付D_Int(月末(i対象年月_月初))
            ' A change in slot 0 or 1, or else in slot 2, falls through to the Return; only a day
            ' matching the base day on all three slots continues.
            If (i対象日付(0, iDay) <> iDay_kohi(0) OrElse i対象日付(1, iDay) <> iDay_kohi(1)) Then
            ElseIf (i対象日付(2, iDay) <> iDay_kohi(2)) Then
            Else

                Continue For
            End If


            Return iDay
        Next

        Return 0
    End Function

    '1770: NO.42
    Public Function get公費本人負担額(i別表データ As c請求_基本) As Integer
        ' For own-office rows with a positive registered amount for the row's two-character
        ' service type, returns the 計算用 per-service value for that type. Otherwise it returns the
        ' record-wide 計算用_本人負担額.
        If i別表データ.Is自社事業所() AndAlso 利用者負担額_サービス毎(Left(i別表データ.サービス種類, 2)) > 0 Then
            Return (計算用_利用者負担額_サービス毎(Left(i別表データ.サービス種類, 2)))
        Else
            Return (計算用_本人負担額)
        End If
    End Function

End Class
