' Builds per-resident schedule snapshots for a date range: room assignment, contract state, and
' outings, overnight stays, visits and medical appointments at a given moment. Each constructor
' turns its arguments into a start and end date and calls init, which loads the outing records and
' room reservations overlapping that range into two private lists. Every later lookup searches
' only those lists, so a query outside the constructed range finds no reservation. get部屋予約と外出外泊情報
' is the core builder that Find利用者, makeスケジュール_リスト and the monthly checks all call, and cスケジュール情報
' carries its result.
Imports FCLib

Public Class cデータ_利用者_スケジュール情報
    Public Is予定_実績管理_スケジュール画面 As Boolean
    Public 対象年月_開始日 As Date

    Public 対象年月_終了日 As Date

    Private 外出外泊_リスト As New List(Of cデータ_外出外泊)
    Private 部屋予約情報_リスト As New List(Of cデータ_予約情報)
    ''' <summary>
    ''' Filters the cached users to valid ones flagged as senior-housing residents; the date
    ''' argument is not used in the filter.
    ''' </summary>
    Public Function Make居住者リスト(i対象年月日 As Date) As List(Of cCashRiyosya)
        Dim r As New List(Of cCashRiyosya)
        For Each Riyosya In mCashManager.mRiyosya
            If Riyosya Is Nothing Then Continue For
            If Riyosya.IsYuko = False Then Continue For
            If Riyosya.Is高齢者住宅版_入居の利用者 = False Then Continue For
            r.Add(Riyosya)
        Next
        Return r
    End Function
    Private Sub New()
    End Sub
    ''' <summary>
    ''' Takes an integer year-month and spans from its first day to the last moment of the same
    ''' month.
    ''' </summary>
    Public Sub New(i対象年月 As Integer, Optional is提供票月間データは読み込まない As Boolean = False)
        Dim i開始年月日 As Date = fc.d日付関係.西暦YM_Int2Date月初(i対象年月)
        Dim i終了年月日 As Date = fc.d日付関係.月末_最終時間(i開始年月日)

        init(i開始年月日, i終了年月日, "", is提供票月間データは読み込まない)
    End Sub
    Public Sub New(ByVal i対象年月_開始 As Integer, ByVal i対象年月_終了 As Integer, Optional iサービス種類 As String = "", Optional is提供票月間データは読み込まない As Boolean = False)
        Dim i開始年月日 As Date = fc.d日付関係.西暦YM_Int2Date月初(i対象年月_開始)
        Dim i終了年月日 As Date = fc.d日付関係.月末_最終時間(fc.d日付関係.西暦YM_Int2Date月初(i対象年月_終了))

        init(i開始年月日, i終了年月日, iサービス種類, True)
    End Sub

    Public Sub New(ByVal i対象年月日_開始 As Date, ByVal i対象年月日_終了 As Date, Optional iサービス種類 As String = "", Optional is提供票月間データは読み込まない As Boolean = False)

        init(i対象年月日_開始, i対象年月日_終了, iサービス種類, True)
    End Sub


    ''' <summary>
    ''' Records the range, then loads both lists once. The screen flag is true when the current
    ''' major tab is health management or usage management.
    ''' </summary>
    Private Sub init(ByVal i開始年月日 As Date, ByVal i終了年月日 As Date, ByVal iサービス種類 As String, is提供票月間データは読み込まない As Boolean)
        Is予定_実績管理_スケジュール画面 = (Run.MajorNo = en.タブボタン_番号.健康管理 Or Run.MajorNo = en.タブボタン_番号.利用管理)

        対象年月_開始日 = i開始年月日
        対象年月_終了日 = i終了年月日

        ' The key list is used only to decide whether any valid user remains whose
        ' facility-leaving date is unset or falls on or after the range start. If none remains,
        ' init returns early and both lists stay empty.
        Dim sql As New FCLib.cSqlString
        For Each riyosya In mCashManager.mRiyosya
            If riyosya Is Nothing Then Continue For
            If riyosya.IsYuko = False Then Continue For

            If FCLib.mAdo.isNullDate(riyosya.SisetuTaisyoBi) = False Then
                If riyosya.SisetuTaisyoBi < i開始年月日 Then
                    Continue For
                End If
            End If

            sql.Add(riyosya.PK_Key, True)
        Next
        If sql.List.Length = 0 Then
            Return
        End If

        Dim 入居判定開始日 As Date = i開始年月日
        Dim 入居判定終了日 As Date = i終了年月日

        Me.外出外泊_リスト = New List(Of cデータ_外出外泊)
        ' Outings are loaded for the whole range up front, so per-day lookups later need no
        ' database access.
        Call cデータ_外出外泊.Loadデータ(Me.外出外泊_リスト, 入居判定開始日, 入居判定終了日)

        Me.部屋予約情報_リスト = New List(Of cデータ_予約情報)
        ' Only reservations whose start and end dates overlap the range are read; each row becomes
        ' one cデータ_予約情報 in query order.
        For Each Ado In New FCLib.SelectAll("T_入居管理_入居期間管理_部屋予約情報", mV4_Ado.SQL_検索_任意のキー_両方の範囲内("開始日", "終了日", 入居判定開始日, 入居判定終了日, True))
            Dim d As New cデータ_予約情報
            d.LoadData_Ado(Ado)
            Me.部屋予約情報_リスト.Add(d)
        Next
    End Sub

    Public Sub Make月間データ_スケジュールリスト(ByVal iFK_利用者 As String, ByVal i開始年月日 As Date, ByVal i終了年月日 As Date)
    End Sub

    ''' <summary>
    ''' Returns one entry per resident from Make居住者リスト. A resident counts as living in the facility
    ''' once a reservation supplied a bed type; if none matched, ベッドの種類 stays Nothing, which VB
    ''' treats as equal to "".
    ''' </summary>
    Private Function makeスケジュール_リスト(ByVal iFK_利用者 As String, ByVal i対象年月日_時分 As Date, ByVal is施設在所者のみ対象 As Boolean, Optional is外泊の初日と最終日は外泊としない As Boolean = False) As List(Of cスケジュール情報)
        Dim r As New List(Of cスケジュール情報)

        For Each riyosya In Me.Make居住者リスト(i対象年月日_時分)
            Dim o As cスケジュール情報 = Nothing
            Call Me.get部屋予約と外出外泊情報(o, riyosya.PK_Key, i対象年月日_時分, is外泊の初日と最終日は外泊としない)

            If "" = o.ベッドの種類 Then
                '未契約
            Else
                '入居の施設
                o.Is居住 = True
            End If
            r.Add(o)
        Next

        Return r
    End Function

    ''' <summary>
    ''' When passed Nothing, this creates the result from the cached user and starts it as
    ''' uncontracted. It then overlays room data and outing data, so the caller must pass the same
    ''' variable ByRef to receive the new object.
    ''' </summary>
    Private Sub get部屋予約と外出外泊情報(ByRef oスケジュール情報 As cスケジュール情報, ByVal iFK_利用者 As String, ByVal i対象年月日_時分 As Date, Optional is外泊の初日と最終日は外泊としない As Boolean = False)
        '全てのサービス共通
        If oスケジュール情報 Is Nothing Then
            oスケジュール情報 = New cスケジュール情報
            With oスケジュール情報
                .FK_利用者 = iFK_利用者
                Dim r As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
                .利用者名 = r.simei

                .サービス中止日 = r.ServiceSyuryoBi
                .退所日 = r.SisetuTaisyoBi
                .中止または退所理由 = r.serviceSyuryoRiyu
                .Is未契約 = True
            End With
        End If

        For Each RoomYoyaku In Me.部屋予約情報_リスト
            With RoomYoyaku
                If .FK_利用者 <> iFK_利用者 Then Continue For
                ' The reservation's end date is stretched to 23:59:59, so the end day counts in
                ' full: a reservation ending on day 10 still matches a query at 18:00 on day 10.
                If .開始日 > i対象年月日_時分 Then Continue For
                If i対象年月日_時分 > FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(.終了日) & " 23:59:59") Then Continue For

                Dim o部屋情報 As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(.FK_部屋コード)
                ' The building name is chosen by the third character of the room code and prefixed
                ' to the floor text.
                oスケジュール情報.フロア情報 = c登録_NewType_部屋情報画面.Get建物名称(Mid(.FK_部屋コード, 3, 1)) & " " & o部屋情報.フロア情報
                oスケジュール情報.ベッドの種類 = .ベッドの種類
                oスケジュール情報.表示用通番 = o部屋情報.表示用通番
                oスケジュール情報.家賃 = FCLib.mAdo.Null2Int(o部屋情報.家賃)
                oスケジュール情報.部屋名称 = o部屋情報.部屋名称
                oスケジュール情報.ヘッド名称 = o部屋情報(o部屋情報.コード)

                Dim 予約確定 As Boolean = .予約確定フラグ

                ' An unconfirmed reservation still fills the room fields but keeps the result
                ' marked as uncontracted.
                oスケジュール情報.Is未契約 = (予約確定 = False)

                oスケジュール情報.部屋情報_入所日 = .開始日
                oスケジュール情報.部屋情報_退所日 = .終了日

                ' Only the first matching reservation in list order is used.
                Exit For
            End With
        Next

        ' Without a matching reservation, フロア情報 is still Nothing (equal to ""), so outing data is
        ' never attached to a resident who has no room.
        If "" = oスケジュール情報.フロア情報 Then Exit Sub

        '外出外泊の期間
        Dim 外出外泊リスト As New List(Of cデータ_外出外泊)
        Dim o外出外泊 As cデータ_外出外泊 = cデータ_外出外泊.Find利用者(Me.外出外泊_リスト, iFK_利用者, i対象年月日_時分, 外出外泊リスト)

        If o外出外泊 IsNot Nothing Then

            ' Every outing record for this moment is applied in turn. Visits and appointments are
            ' checked before the same-day test, so a same-day visit sets only the visit fields,
            ' and a later record of the same kind overwrites an earlier one.
            For Each o外出外泊 In 外出外泊リスト

                If (False) Then

                ElseIf o外出外泊.Is面会 Then
                    oスケジュール情報.Is面会 = True
                    oスケジュール情報.面会_開始日時 = o外出外泊.開始日時
                    oスケジュール情報.面会_終了日時 = o外出外泊.終了日時
                    oスケジュール情報.面会者 = o外出外泊.外出外泊先

                ElseIf o外出外泊.Is受診 Then
                    oスケジュール情報.Is受診 = True
                    oスケジュール情報.受診_開始日時 = o外出外泊.開始日時
                    oスケジュール情報.受診_終了日時 = o外出外泊.終了日時
                    oスケジュール情報.受診先 = o外出外泊.外出外泊先
                    oスケジュール情報.受診料 = o外出外泊.受診料
                    oスケジュール情報.受診料_払い済みフラグ = o外出外泊.受診料_払い済みフラグ

                ElseIf (fc.d日付関係.西暦YMD(o外出外泊.開始日時) = fc.d日付関係.西暦YMD(o外出外泊.終了日時)) Then
                    '当日帰宅
                    oスケジュール情報.Is外出 = True
                    oスケジュール情報.外出_開始日時 = o外出外泊.開始日時
                    oスケジュール情報.外出_終了日時 = o外出外泊.終了日時
                    oスケジュール情報.外出先 = o外出外泊.外出外泊先

                Else
                    ' With this option, the departure day and the return day of a multi-day stay
                    ' count as present, and only the days strictly between them count as 外泊.
                    If (is外泊の初日と最終日は外泊としない) Then
                        If (fc.d日付関係.西暦YMD(i対象年月日_時分) = fc.d日付関係.西暦YMD(o外出外泊.開始日時)) OrElse (fc.d日付関係.西暦YMD(i対象年月日_時分) = fc.d日付関係.西暦YMD(o外出外泊.終了日時)) Then
                            oスケジュール情報.Is外泊 = False
                        Else
                            oスケジュール情報.Is外泊 = True
                            oスケジュール情報.外泊_開始日時 = o外出外泊.開始日時
                            oスケジュール情報.外泊_終了日時 = o外出外泊.終了日時
                            oスケジュール情報.外泊先 = o外出外泊.外出外泊先
                        End If
                    Else
                        oスケジュール情報.Is外泊 = True
                        oスケジュール情報.外泊_開始日時 = o外出外泊.開始日時
                        oスケジュール情報.外泊_終了日時 = o外出外泊.終了日時
                        oスケジュール情報.外泊先 = o外出外泊.外出外泊先
                    End If
                End If
            Next

            ' After the loop, o外出外泊 holds the last record iterated, so the two flags below
            ' reflect only that record.
            oスケジュール情報.Is未記録のため不在のはずが在宅中 = False
            oスケジュール情報.Is未記録のため在宅中のはずが不在 = False

            ' A stay that has begun with neither start nor end confirmed, or that is still running
            ' but already confirmed as ended, is flagged as recorded absent while actually at
            ' home.
            If o外出外泊.開始日時 < fc.d日付関係.当日 Then
                If Not o外出外泊.開始_確認済み AndAlso Not o外出外泊.終了_確認済み Then
                    oスケジュール情報.Is未記録のため不在のはずが在宅中 = True
                End If

                If fc.d日付関係.当日 < o外出外泊.終了日時 Then
                    If o外出外泊.終了_確認済み Then
                        oスケジュール情報.Is未記録のため不在のはずが在宅中 = True
                    End If
                End If
            End If


            ' A stay whose end has passed without confirmation clears the first flag and sets the
            ' opposite one, so this check takes precedence.
            If o外出外泊.終了日時 < fc.d日付関係.当日 Then
                If Not o外出外泊.終了_確認済み Then
                    oスケジュール情報.Is未記録のため不在のはずが在宅中 = False
                    oスケジュール情報.Is未記録のため在宅中のはずが不在 = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns the first reservation for the user that covers the given moment, using the same
    ''' whole-end-day rule as the schedule builder, or Nothing.
    ''' </summary>
    Public Function Find利用者_部屋情報データ(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As cデータ_予約情報
        For Each RoomYoyaku In Me.部屋予約情報_リスト
            With RoomYoyaku
                If .FK_利用者 <> iFK_利用者 Then Continue For
                If .開始日 > i対象年月日 Then Continue For
                If i対象年月日 > FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(.終了日) & " 23:59:59") Then Continue For

                Return RoomYoyaku
            End With
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first reservation for the user whose period overlaps the given range at all, or
    ''' Nothing.
    ''' </summary>
    Public Function Find利用者_部屋情報データ(ByVal iFK_利用者 As String, ByVal i開始年月日 As Date, ByVal i終了年月日 As Date) As cデータ_予約情報
        For Each RoomYoyaku In Me.部屋予約情報_リスト
            With RoomYoyaku
                If .FK_利用者 <> iFK_利用者 Then Continue For

                Dim is重なっている = fc.d日付関係.Isお互いの期間が重なっている(.開始日, .終了日, i開始年月日, i終了年月日, True)

                If is重なっている = False Then Continue For

                Return RoomYoyaku
            End With
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the snapshot for one user directly through get部屋予約と外出外泊情報 and returns it.
    ''' </summary>
    Public Function Find利用者(ByVal iFK_利用者 As String, ByVal i対象年月日_時分 As Date, Optional is施設在所者のみ対象 As Boolean = False, Optional is外泊の初日と最終日は外泊としない As Boolean = False) As cデータ_利用者_スケジュール情報.cスケジュール情報

        '高齢者住宅のケースを検証中（サービス中止の考慮もないが、そのケースは存在しないと思われる）------------------------->
        If (True) Then
            Dim o As cスケジュール情報 = Nothing
            Call Me.get部屋予約と外出外泊情報(o, iFK_利用者, i対象年月日_時分, is外泊の初日と最終日は外泊としない)
            Return o
        End If

        Dim s = Me.makeスケジュール_リスト(iFK_利用者, i対象年月日_時分, is施設在所者のみ対象, is外泊の初日と最終日は外泊としない)

        For Each schedule In s
            If schedule.FK_利用者 <> iFK_利用者 Then Continue For
            If is施設在所者のみ対象 Then
                'サービス中止など
                If schedule.Is施設利用中 = False Then Return Nothing
            End If

            'スケジュール情報について
            Return schedule
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Checks the first day of the month, then the last day if the first day has no room. A
    ''' confirmed room on either day wins. An unconfirmed room gives Nothing at once, even when the
    ''' full-month option is on.
    ''' </summary>
    Public Function Find入居中の利用者_対象年月分(ByVal iFK_利用者 As String, ByVal i対象年月 As Integer, Optional is月内の全ての日をチェックする As Boolean = False) As cデータ_利用者_スケジュール情報.cスケジュール情報

        Dim CS = Me.Find利用者(iFK_利用者, fc.d日付関係.月初(fc.d日付関係.西暦YM_Int2Date月初(i対象年月)))
        If CS Is Nothing OrElse "" = CS.部屋名称 Then
            CS = Me.Find利用者(iFK_利用者, fc.d日付関係.月末(fc.d日付関係.西暦YM_Int2Date月末(i対象年月)))

        End If
        If CS Is Nothing Then
            If is月内の全ての日をチェックする Then Return Me.find全ての日付で入居チェックする(iFK_利用者, i対象年月)

            Return Nothing
        End If
        If CS.Is未契約 AndAlso "" <> CS.部屋名称 Then Return Nothing

        If "" = CS.部屋名称 Then
            If is月内の全ての日をチェックする Then Return Me.find全ての日付で入居チェックする(iFK_利用者, i対象年月)

            Return Nothing
        End If

        Return CS
    End Function

    ''' <summary>
    ''' Walks days 1 to the last day of the month and returns the first day's snapshot that has both
    ''' a confirmed contract and a room name. For example, a resident moving in on day 12 is found
    ''' on day 12.
    ''' </summary>
    Private Function find全ての日付で入居チェックする(ByVal iFK_利用者 As String, ByVal i対象年月 As Integer) As cスケジュール情報
        Dim CS As cスケジュール情報 = Nothing
        For tsukihi As Integer = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(i対象年月))

            CS = Me.Find利用者(iFK_利用者, fc.d日付関係.西暦YM_Int2Date日指定(i対象年月, tsukihi))
            If CS IsNot Nothing Then
                If Not CS.Is未契約 Then
                    If "" <> CS.部屋名称 Then Return CS

                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Passes an empty user key, since the list covers all residents. The room-name filter applies
    ''' only when facility residents are requested, and uncontracted entries are dropped by default.
    ''' </summary>
    Public Function Getスケジュール情報リスト(ByVal i対象年月日_時分 As Date, Optional is施設在所者のみ対象 As Boolean = False, Optional is未契約は無視する As Boolean = True) As List(Of cスケジュール情報)
        Dim Lスケジュール = Me.makeスケジュール_リスト("", i対象年月日_時分, is施設在所者のみ対象)
        Dim r As New List(Of cスケジュール情報)
        For Each schedule In Lスケジュール
            If is施設在所者のみ対象 Then
                If "" = schedule.部屋名称 Then Continue For
            End If
            If is未契約は無視する Then
                If schedule.Is未契約 Then Continue For
            End If

            r.Add(schedule)
        Next
        Return r
    End Function

    Public Enum en居住日数計算方法
        最初の日から最終日までで途中不在でも関係なし
        正確に居住している日数
    End Enum

    ''' <summary>
    ''' Counts days in the month of 対象年月_開始日, from day 1 to the day number of 対象年月_終了日. Only days
    ''' with a confirmed reservation and a room code count.
    ''' </summary>
    Public Function Count居住日数_課金コード指定(ByVal i計算方法 As en居住日数計算方法, ByVal iFK_利用者 As String, ByVal i課金コード As String) As Integer

        Dim 課金コード指定された As Boolean = False

        Dim r As Integer = 0

        Dim n入居開始日 As Integer = 0
        Dim n入居終了日 As Integer = 0

        Dim n入居日数 As Integer = 0

        For nDay As Integer = 1 To fc.d日付関係.日付D_Int(Me.対象年月_終了日)

            Dim iTergetDate As Date = fc.d日付関係.西暦YMD_Date日指定(Me.対象年月_開始日, nDay)

            Dim 部屋予約情報 As cデータ_予約情報 = Me.Find利用者_部屋情報データ(iFK_利用者, iTergetDate)

            If 部屋予約情報 Is Nothing OrElse 部屋予約情報.FK_部屋コード = "" Then
                Continue For
            End If
            Dim 予約確定 As Boolean = 部屋予約情報.予約確定フラグ

            '-----------------------------------------------------
            If (予約確定 = False) Then
                Continue For
            End If

            Dim 施設 As String
            ' For months from 201910 onward, the _201910 variant of the initial-value lookup is
            ' used.
            If (fc.d日付関係.西暦YM_Int(Me.対象年月_終了日) < 201910) Then
                施設 = 部屋予約情報.f_GetString初期値項目(3, i課金コード, Nothing, Nothing)
            Else
                施設 = 部屋予約情報.f_GetString初期値項目_201910(3, i課金コード, Nothing, Nothing, Nothing)
            End If

            ' Confirmed days with no facility value for the charge code are tallied separately.
            ' That tally is the result only when no day in the month had a value.
            If "" = 施設 Then
                r += 1
                Continue For
            End If
            課金コード指定された = True
            If n入居開始日 = 0 Then n入居開始日 = nDay
            If 0 < n入居開始日 Then
                n入居終了日 = nDay
            End If
            n入居日数 += 1
        Next

        If 課金コード指定された = False Then Return r

        If 0 = n入居開始日 Then Return 0

        ' First-to-last counts the span regardless of gaps: with values on day 3 and days 5 to 10,
        ' it returns 10 - 3 + 1 = 8, while the exact method returns 7.
        If en居住日数計算方法.最初の日から最終日までで途中不在でも関係なし = i計算方法 Then
            Return (n入居終了日 - n入居開始日) + 1
        End If
        If en居住日数計算方法.正確に居住している日数 = i計算方法 Then
            Return n入居日数
        End If

        Return 0
    End Function

    ''' <summary>
    ''' Result of one schedule lookup. Fields left unset keep VB defaults: empty dates, False and
    ''' Nothing.
    ''' </summary>
    Public Class cスケジュール情報
        Public FK_利用者 As String
        Public 利用者名 As String

        Public Isその他_居宅 As Boolean
        Public Is通所 As Boolean
        Public Is短期 As Boolean
        Public Is入所 As Boolean
        Public Is生活介護 As Boolean

        Public Is居住 As Boolean

        Public Is未契約 As Boolean

        Public 表示用通番 As Integer
        Public フロア情報 As String

        Public 部屋名称 As String
        Public ヘッド名称 As String

        Public 家賃 As Integer

        Public Is外出 As Boolean
        Public 外出_開始日時 As Date
        Public 外出_終了日時 As Date
        Public 外出先 As String
        Public Is外泊 As Boolean
        Public 外泊_開始日時 As Date
        Public 外泊_終了日時 As Date
        Public 外泊先 As String

        Public Is面会 As Boolean
        Public 面会_開始日時 As Date
        Public 面会_終了日時 As Date
        Public 面会者 As String

        Public Is受診 As Boolean
        Public 受診_開始日時 As Date
        Public 受診_終了日時 As Date
        Public 受診先 As String
        Public 受診料 As String
        Public 受診料_払い済みフラグ As Boolean

        Public Is未記録のため不在のはずが在宅中 As Boolean
        Public Is未記録のため在宅中のはずが不在 As Boolean

        Public サービス中止日 As Date
        Public 退所日 As Date
        Public 中止または退所理由 As String


        Public ベッドの種類 As String

        Public 部屋情報_入所日 As Date
        Public 部屋情報_退所日 As Date

        ''' <summary>
        ''' Builds a one-line summary. A section is appended for each flag that is set, with dates
        ''' in Japanese era format; the fee is converted to an integer and shown as currency.
        ''' </summary>
        Public Function ToString() As String
            Dim le As String = ""

            le &= Me.利用者名 & "(" & Me.FK_利用者 & ")"

            le &= " " & Me.部屋名称 & "：" & Me.ヘッド名称

            If (Me.Is外泊) Then le &= " 《外泊》" & fc.d日付関係.和暦YMDHM(Me.外泊_開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(Me.外泊_終了日時) & "→" & Me.外泊先
            If (Me.Is外出) Then le &= " 《外出》" & fc.d日付関係.和暦YMDHM(Me.外出_開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(Me.外出_終了日時) & "→" & Me.外出先
            If (Me.Is面会) Then le &= " 《面会》" & fc.d日付関係.和暦YMDHM(Me.面会_開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(Me.面会_終了日時) & "：" & Me.面会者
            If (Me.Is受診) Then le &= " 《受診》" & fc.d日付関係.和暦YMDHM(Me.受診_開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(Me.受診_終了日時) & "→" & Me.受診先 & " 料金：" & String.Format("{0:C}", fc.ToInt(Me.受診料, True)) & " 済：" & CStr(IIf(Me.受診料_払い済みフラグ, "●", "×"))

            Return le
        End Function

        ''' <summary>
        ''' Only ever sets flags to True, so assigning several codes accumulates them. Codes absent
        ''' from the final chain return before Isその他_居宅 is set, even if an earlier line set another
        ''' flag.
        ''' </summary>
        Public WriteOnly Property サービス種類 As Integer
            Set(value As Integer)
                If (15 = value OrElse 65 = value) Then Me.Is通所 = True
                If (16 = value OrElse 66 = value) Then Me.Is通所 = True

                If (21 = value OrElse 24 = value) Then Me.Is短期 = True
                If (22 = value OrElse 25 = value) Then Me.Is短期 = True

                If (51 = value OrElse 52 = value) Then Me.Is入所 = True

                If (32 = value OrElse 37 = value) Then Me.Is生活介護 = True
                If (33 = value OrElse 35 = value) Then Me.Is生活介護 = True

                If (11 = value OrElse 61 = value) Then
                ElseIf (12 = value OrElse 62 = value) Then
                ElseIf (13 = value OrElse 63 = value) Then
                ElseIf (14 = value OrElse 64 = value) Then
                ElseIf (31 = value OrElse 34 = value) Then
                ElseIf (71 = value) Then
                ElseIf (72 = value) Then
                ElseIf (74 = value) Then
                ElseIf (73 = value) Then
                ElseIf (75 = value) Then
                Else
                    Return
                End If

                Me.Isその他_居宅 = True
            End Set
        End Property

        ''' <summary>
        ''' True only when the resident is not out or away overnight, has a confirmed contract, and
        ''' has at least one of the home-care, day-service, short-stay or admission flags set.
        ''' Is生活介護 alone gives False.
        ''' </summary>
        Public ReadOnly Property Is施設利用中 As Boolean
            Get
                '外出や外泊以外は施設にいることになる
                If Me.Is外泊 Then Return False
                If Me.Is外出 Then Return False


                'サービスごと
                If (Me.Is未契約) Then Return False

                If Me.Isその他_居宅 Then
                ElseIf Me.Is通所 OrElse Me.Is短期 Then
                ElseIf Me.Is入所 Then
                Else
                    Return False
                End If

                Return True
            End Get
        End Property

        Public ReadOnly Property Is個室 As Boolean
            Get
                ' A substring match on the bed type text; InStr returns 0 when the text is absent.
                Return 0 < InStr(Me.ベッドの種類, "個室")
            End Get
        End Property
        Public ReadOnly Property Is多床室 As Boolean
            Get
                Return 0 < InStr(Me.ベッドの種類, "多床")
            End Get
        End Property

    End Class


End Class
