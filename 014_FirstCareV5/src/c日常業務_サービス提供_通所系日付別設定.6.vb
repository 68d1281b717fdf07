' Builds and queries the per-day data of the day-service date settings screen. s_Create記録データ_リスト
' loads every record and schedule list for a date range into shared properties of
' c通所系日付別設定DataSet. The f_Find and f_find methods then filter those in-memory lists by user key
' and day, and s_Clear記録データ_リスト empties them. f_Create本日の通所系サービス_利用者 makes one DataSet per user
' and day from the weekly, planned and actual schedules and counts the non-insurance charges of
' the actual one; 付帯サービス_個数 later reads those counts per column. The lists are shared by all
' instances, so s_Create記録データ_リスト must run before any lookup, and calling it again replaces what
' every lookup sees.
Option Strict On
Option Explicit On

Imports FCLib

Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス


    '出欠席,身体,介助,栄養,排泄
#Region "DataSet"

    Partial Public Class c通所系日付別設定DataSet

        ''' <summary>
        ''' Returns the count for the 1-based column i付帯サービスIdx of the chosen non-insurance master
        ''' list. It returns Nothing (a blank cell) when the column is past the list, when neither
        ''' the actual nor the planned schedule is a non-insurance one and the weekly schedule is of
        ''' type 99, or when the column's 課金コード is empty. Otherwise it returns the 回数 gathered in
        ''' 付帯サービス_リスト, or 0 when that code was not charged. Example: index 1 reads l(0); with a
        ''' three-entry list, index 4 gives Nothing.
        ''' </summary>
        Public Function 付帯サービス_個数(ByVal i付帯サービスIdx As Integer, Optional is旧保険外 As Boolean = False) As Integer? '空欄
            Dim l As List(Of cデータ_登録_保険外サービスBase) = Nothing

            If is旧保険外 Then
                l = _p通所系保険外サービス_リスト_旧
            Else
                l = _p通所系保険外サービス_リスト_新
            End If
            If i付帯サービスIdx > l.Count Then Return Nothing

            ' The two empty branches only make sure the weekly check below is skipped when the
            ' actual or planned schedule is itself a non-insurance schedule.
            If 実績スケジュール IsNot Nothing AndAlso 実績スケジュール.Is保険外_スケジュール Then
            ElseIf 予定スケジュール IsNot Nothing AndAlso 予定スケジュール.Is保険外_スケジュール Then
            Else
                If 週間スケジュール IsNot Nothing Then
                    If 99 = 週間スケジュール.Intサービス種類 Then Return Nothing
                End If
            End If

            Dim s課金コード As String = l(i付帯サービスIdx - 1).課金コード
            If String.IsNullOrEmpty(s課金コード) Then Return Nothing

            ' 付帯サービス_リスト holds one entry per distinct code, filled by f_Create本日の通所系サービス_利用者; the
            ' first matching code wins.
            For Each hs As cデータ_登録_保険外サービスBase In 付帯サービス_リスト
                If s課金コード = hs.課金コード Then
                    Return hs.回数
                End If
            Next
            Return 0
        End Function


        ''' <summary>
        ''' Makes the row data of one user for one day, or returns Nothing when the user has no
        ''' weekly, planned or actual schedule for that day, so callers can drop the user. Only the
        ''' actual schedule feeds 付帯サービス_リスト. Each charge line of its 課金情報_リスト is looked up in the
        ''' master of the day's period, and lines whose master entry has 介護保険サービス種類との関連 2 are
        ''' counted per 課金コード.
        ''' </summary>
        Public Shared Function f_Create本日の通所系サービス_利用者(i利用者キャッシュ As cCashRiyosya, ByVal i対象年月日 As Date) As c通所系日付別設定DataSet
            Dim ds As c通所系日付別設定DataSet = New c通所系日付別設定DataSet
            With ds
                ' Created first so that 付帯サービス_個数 can loop over it even when there is no actual
                ' schedule.
                .付帯サービス_リスト = New List(Of cデータ_登録_保険外サービスBase)

                ' Each lookup returns the first match in the shared lists loaded by
                ' s_Create記録データ_リスト, so these must have been loaded for a range that holds i対象年月日.
                .週間スケジュール = f_find週間スケジュール(i利用者キャッシュ.PK_Key, i対象年月日)
                .予定スケジュール = f_find予定スケジュール(i利用者キャッシュ.PK_Key, i対象年月日)
                .実績スケジュール = f_find実績スケジュール(i利用者キャッシュ.PK_Key, i対象年月日)
                If .週間スケジュール Is Nothing AndAlso
                    .予定スケジュール Is Nothing AndAlso
                    .実績スケジュール Is Nothing Then
                    Return Nothing
                End If
                .利用者キャッシュ = i利用者キャッシュ
                .対象年月日 = i対象年月日

                If .実績スケジュール IsNot Nothing Then

                    '保険外サービス情報 課金中か？
                    Dim s_ = Split(Replace(.実績スケジュール.課金情報_リスト, "&r_", vbCr), vbCr)
                    ' Both the "&r_" marker and a plain vbCr end a line, because the marker is
                    ' turned into vbCr before the split.
                    s_ = fc.s文字関係.RedimPreserve(s_, 8)
                    For Each s保険外 In s_
                        ' Each line is tab-separated; s(1), the second field, is the 課金コード looked
                        ' up below, and resizing to bound 1 lets a line without a tab still be
                        ' indexed.
                        Dim s = Split(s保険外, vbTab)
                        s = fc.s文字関係.RedimPreserve(s, 1)
                        Dim hBase As cデータ_登録_保険外サービスBase = Nothing
                        ' The row's own day decides the master: on or after the first day of
                        ' 2019-10 the 201910 master is used, before it the older one.
                        If .対象年月日 >= fc.d日付関係.西暦YM_Int2Date月初(201910) Then
                            hBase = mCashManager.Get保険外サービス情報_201910(s(1))

                        Else
                            hBase = mCashManager.Get保険外サービス情報(s(1))
                        End If


                        ' Only master entries with a non-empty 課金コード are counted; VB string
                        ' comparison treats Nothing as "", so a Nothing code is skipped too.
                        If "" <> hBase.課金コード Then
                            If 2 = fc.ToInt(hBase.介護保険サービス種類との関連, False) Then
                                Dim b付帯サービス As cデータ_登録_保険外サービスBase = Nothing
                                For Each hBASE付帯 As cデータ_登録_保険外サービスBase In .付帯サービス_リスト
                                    If hBASE付帯.課金コード = s(1) Then
                                        b付帯サービス = hBASE付帯
                                        Exit For
                                    End If
                                Next

                                ' The first occurrence of a code adds a new entry. Its public
                                ' fields are copied from hBase by reflection into a fresh instance
                                ' of the period's master type, so the increment below changes that
                                ' new object and not hBase.
                                If b付帯サービス Is Nothing Then
                                    Dim fis() As System.Reflection.FieldInfo = Nothing
                                    If .対象年月日 >= fc.d日付関係.西暦YM_Int2Date月初(201910) Then
                                        b付帯サービス = New cデータ_登録_保険外サービス_201910
                                        fis = GetType(cデータ_登録_保険外サービス_201910).GetFields()
                                    Else
                                        b付帯サービス = New cデータ_登録_保険外サービス
                                        fis = GetType(cデータ_登録_保険外サービス).GetFields()
                                    End If

                                    For Each fi As Reflection.FieldInfo In fis
                                        Dim objValue As Object = fi.GetValue(hBase)
                                        fi.SetValue(b付帯サービス, objValue)
                                    Next
                                    .付帯サービス_リスト.Add(b付帯サービス)
                                End If
                                ' Each line with the same code adds 1. If the copied master 回数 is
                                ' 0, three lines with code X leave X at 回数 3, and 付帯サービス_個数
                                ' returns 3 for X's column.
                                b付帯サービス.回数 += 1
                            End If
                        End If
                    Next
                End If

            End With
            Return ds
        End Function


#Region "データ取得"


        'おたより帳
        Public Shared Function f_Findおたより帳データ(ByVal iFK_利用者 As String) As cデータ_おたより帳
            ' Nothing as the date is taken by mAdo.isNullDate as no day filter, so the user's
            ' first record in list order (by 対象年月日) is returned.
            Return f_Findおたより帳データ(iFK_利用者, Nothing)
        End Function
        Public Shared Function f_Findおたより帳データ(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As cデータ_おたより帳
            For Each data As cデータ_おたより帳 In _pおたより帳データ_リスト
                If iFK_利用者 = data.FK_利用者 Then
                    ' The stored 対象年月日 is turned into a Date and compared for equality, so i対象年月日
                    ' must carry no time of day to match.
                    If mAdo.isNullDate(i対象年月日) OrElse
                        i対象年月日 = fc.d日付関係.西暦YMD_Date(data.対象年月日) Then
                        Return data
                    End If
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Looks up an おたより帳 record by service number through the filter object
        ''' cLinq_対象サービスの本日のおたよりデータ_説明, narrowed to the day when one is given. It returns the record
        ''' with the earliest 対象年月日, or Nothing.
        ''' </summary>
        Public Shared Function find対象サービスの本日のおたよりデータ(serviceNo As String, Optional i対象年月日 As Date = Nothing) As cデータ_おたより帳
            With New cLinq_対象サービスの本日のおたよりデータ_説明(serviceNo, i対象年月日)
                Dim WHERE = From d As cデータ_おたより帳 In _pおたより帳データ_リスト Where .WHERE対象サービス.ed(d)

                If Not mAdo.isNullDate(.i対象年月日) Then
                    WHERE = WHERE.Where(.subWHERE)
                End If
                ' The query in WHERE only runs at FirstOrDefault below, so this change of
                ' .serviceNo from 15 to 72, for a company with only 72, happens before any filter
                ' is evaluated.
                If mCashManager.is自社情報_通所介護系_72認知通所のみ Then
                    If .serviceNo = "15" Then
                        .serviceNo = "72"
                    End If
                End If

                Dim oおたより帳データ = (From d As cデータ_おたより帳 In WHERE Order By d.対象年月日).FirstOrDefault
                If oおたより帳データ IsNot Nothing Then Return oおたより帳データ

                If "78" = .serviceNo Then
                    Return (From d As cデータ_おたより帳 In WHERE).FirstOrDefault
                End If
            End With
            Return Nothing
        End Function


        '出欠席情報
        Private Shared Property _p対象年月日_出欠席記録_リスト As List(Of cデータ_サービス開始終了記録)

        ''' <summary>
        ''' Passing Nothing for the date returns records for all dates. No 区分 (or Nothing) keeps
        ''' every kind; the callers give one 区分 or several.
        ''' </summary>
        Public Shared Function f_Find出欠席記録リスト(ByVal iFK_利用者 As String, ByVal ParamArray i区分List() As en.サービス開始終了記録) As List(Of cデータ_サービス開始終了記録)
            Return f_Find出欠席記録リスト(iFK_利用者, Nothing, i区分List)
        End Function
        ''' <summary>
        ''' Returns, in loaded order, every record of the user (and of the day, if given) whose
        ''' _p記録区分 is one of i区分List; an empty or missing list keeps all kinds. Example: with two
        ''' kinds passed, a record of either kind is added and one of a third kind is not.
        ''' </summary>
        Public Shared Function f_Find出欠席記録リスト(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date, ByVal ParamArray i区分List() As en.サービス開始終了記録) As List(Of cデータ_サービス開始終了記録)
            Dim o_ As New List(Of cデータ_サービス開始終了記録)
            For Each d As cデータ_サービス開始終了記録 In _p対象年月日_出欠席記録_リスト
                If iFK_利用者 = d.FK_利用者 Then
                    If mAdo.isNullDate(i対象年月日) OrElse
                    i対象年月日 = fc.d日付関係.西暦YMD_Date(d.対象年月日) Then

                        Dim isAdd As Boolean = False
                        If i区分List Is Nothing OrElse i区分List.Length = 0 Then
                            isAdd = True
                        Else
                            For Each e区分 In i区分List
                                If d._p記録区分 = e区分 Then
                                    isAdd = True
                                    Exit For
                                End If
                            Next
                        End If

                        If isAdd Then
                            o_.Add(d)
                        End If
                    End If
                End If
            Next
            Return o_
        End Function

        '体温
        Private Shared Property _p対象年月日_バイタル記録_リスト As List(Of cデータ_バイタル)

        ''' <summary>
        ''' This instance overload takes no day and forwards Nothing, so records of all loaded days
        ''' are considered.
        ''' </summary>
        Public Function f_Findバイタル記録リスト(ByVal iFK_利用者 As String, Optional i対象カテゴリList() As String = Nothing, Optional ByVal is記録の古い順 As Boolean = True) As List(Of cデータ_バイタル)
            Return f_Findバイタル記録リスト(iFK_利用者, Nothing, i対象カテゴリList, is記録の古い順)
        End Function

        ''' <summary>
        ''' Keeps vital records that pass the type filter from f_Getバイタル記録用_サービス種類 and belong to the
        ''' user and day. When categories are given, a record must also have a value in at least one
        ''' of them. A Nothing list keeps all records, but an empty array keeps none, because no
        ''' category then sets isAdd.
        ''' </summary>
        Public Function f_Findバイタル記録リスト(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date, Optional i対象カテゴリList() As String = Nothing, Optional ByVal is記録の古い順 As Boolean = True) As List(Of cデータ_バイタル)
            Dim o_ As New List(Of cデータ_バイタル)
            With New c期間別記録用
                .sbサービス種類 = f_Getバイタル記録用_サービス種類()
                For Each d As cデータ_バイタル In From v As cデータ_バイタル In _p対象年月日_バイタル記録_リスト Where .sbサービス種類.ed(v)
                    If iFK_利用者 = d.FK_利用者 Then
                        If mAdo.isNullDate(i対象年月日) OrElse
                            i対象年月日 = fc.d日付関係.西暦YMD_Date(d.記録日時) Then

                            Dim isAdd As Boolean = False
                            If i対象カテゴリList Is Nothing Then
                                isAdd = True
                            Else
                                For Each s対象カテゴリ As String In i対象カテゴリList
                                    ' A value counts when it differs from ""; VB string equality
                                    ' treats Nothing as "", so a Nothing value counts as empty.
                                    ' Example: with {"体温","SpO2"}, a record with only 酸素 filled is
                                    ' kept.
                                    If "呼吸" = s対象カテゴリ Then
                                        If "" <> d.呼吸 Then isAdd = True

                                    ElseIf "体温" = s対象カテゴリ Then
                                        If "" <> d.体温 Then isAdd = True

                                    ElseIf "脈拍" = s対象カテゴリ Then
                                        If "" <> d.脈拍 Then isAdd = True

                                    ElseIf "血圧" = s対象カテゴリ Then
                                        ' Blood pressure is judged on 血圧_高 alone; SpO2 is matched
                                        ' without regard to case and maps to 酸素.
                                        If "" <> d.血圧_高 Then isAdd = True

                                    ElseIf LCase("SpO2") = LCase(s対象カテゴリ) Then
                                        If "" <> d.酸素 Then isAdd = True
                                    End If

                                    If isAdd Then
                                        Exit For
                                    End If
                                Next
                            End If

                            If isAdd Then
                                o_.Add(d)
                            End If
                        End If
                    End If
                Next
            End With
            Return o_
        End Function


        '入浴記録
        Private Shared Property _p対象年月日_入浴記録_リスト As List(Of cデータ_入浴記録)

        Public Shared Function f_Find入浴記録リスト(ByVal iFK_利用者 As String) As List(Of cデータ_入浴記録)
            Return f_Find入浴記録リスト(iFK_利用者, Nothing)
        End Function

        ''' <summary>
        ''' Returns the user's bath records (selected through .ed_利用者) in 入浴時刻 order, for the day if
        ''' one is given, leaving out those whose サービス種類 is not a day service.
        ''' </summary>
        Public Shared Function f_Find入浴記録リスト(ByVal iFK_利用者 As String, Optional ByVal i対象年月日 As Date = Nothing, Optional ByRef oIsサービス種類未設定あり As Boolean = False) As List(Of cデータ_入浴記録)
            With New c期間別記録用
                .iFK_利用者 = iFK_利用者
                Dim o_ As New List(Of cデータ_入浴記録)
                Dim WHERE = From d As cデータ_入浴記録 In _p対象年月日_入浴記録_リスト _
                            Where .ed_利用者(d) _
                            Order By d.入浴時刻
                ' The type check runs before the day check, so oIsサービス種類未設定あり becomes True when
                ' any of the user's loaded records has an empty type, even one on another day. It
                ' is never set back to False, so the caller must set it first.
                For Each d As cデータ_入浴記録 In WHERE
                    If Not Is通所系サービス種類(d.サービス種類, oIsサービス種類未設定あり) Then
                        Continue For
                    End If

                    If mAdo.isNullDate(i対象年月日) OrElse
                        i対象年月日 = fc.d日付関係.西暦YMD_Date(d.対象年月日) Then
                        o_.Add(d)
                    End If
                Next
                Return o_
            End With
        End Function


        '機能訓練_計画書
        Private Shared Property _p対象年月日_機能訓練計画書_リスト As List(Of cデータ_提供サービス計画_機能訓練計画01_基本)

        Public Shared Function f_Find機能訓練計画書リスト(ByVal iFK_利用者 As String) As List(Of cデータ_提供サービス計画_機能訓練計画01_基本)
            Return f_Find機能訓練計画書リスト(iFK_利用者, Nothing)
        End Function
        ''' <summary>
        ''' A plan is taken when the day lies within its period, both ends included; for example, a
        ''' plan running to the 30th still applies on the 30th. With no day given, all of the user's
        ''' loaded plans are kept.
        ''' </summary>
        Public Shared Function f_Find機能訓練計画書リスト(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As List(Of cデータ_提供サービス計画_機能訓練計画01_基本)
            Dim o_ As New List(Of cデータ_提供サービス計画_機能訓練計画01_基本)
            For Each d As cデータ_提供サービス計画_機能訓練計画01_基本 In _p対象年月日_機能訓練計画書_リスト
                If iFK_利用者 = d.FK_利用者 Then
                    If mAdo.isNullDate(i対象年月日) OrElse
                            (fc.d日付関係.西暦YMD_Date(d.開始日) <= i対象年月日 AndAlso
                            i対象年月日 <= fc.d日付関係.西暦YMD_Date(d.終了日)) Then
                        o_.Add(d)
                    End If
                End If
            Next
            Return o_
        End Function


        '機能訓練_記録用紙
        Private Shared Property _p対象年月日_機能訓練記録_リスト As List(Of cデータ_機能訓練記録01_基本)

        Public Shared Function f_Find機能訓練記録リスト(ByVal iFK_利用者 As String) As List(Of cデータ_機能訓練記録01_基本)
            Return f_Find機能訓練記録リスト(iFK_利用者, Nothing)
        End Function
        Public Shared Function f_Find機能訓練記録リスト(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As List(Of cデータ_機能訓練記録01_基本)
            Dim o_ As New List(Of cデータ_機能訓練記録01_基本)
            For Each d As cデータ_機能訓練記録01_基本 In _p対象年月日_機能訓練記録_リスト
                If iFK_利用者 = d.FK_利用者 Then
                    If mAdo.isNullDate(i対象年月日) OrElse
                            i対象年月日 = fc.d日付関係.西暦YMD_Date(d.対象年月日) Then
                        o_.Add(d)
                    End If
                End If
            Next
            Return o_
        End Function
        ''' <summary>
        ''' Puts i基本_データ in place of the loaded record with the same 更新キー, searching from the front,
        ''' so later finds return the new object. Returns True on the first replacement, or False
        ''' when no key matches and the list is left unchanged.
        ''' </summary>
        Public Shared Function f_Exchange機能訓練記録データ(ByVal i基本_データ As cデータ_機能訓練記録01_基本) As Boolean '元データと入れ替え
            '実データと入れ替え.
            Dim cfor_ = New cFor(Of cデータ_機能訓練記録01_基本)(_p対象年月日_機能訓練記録_リスト, cFor(Of cデータ_機能訓練記録01_基本).en処理順.先頭から)
            For Each データ As cデータ_機能訓練記録01_基本 In cfor_
                If i基本_データ.更新キー = データ.更新キー Then
                    ' cFor exposes the index of the element being visited, which lets the list
                    ' slot be set while looping.
                    _p対象年月日_機能訓練記録_リスト(cfor_._pInt処理中Index) = i基本_データ
                    Return True
                End If
            Next

            Return False
        End Function


        '食事
        Private Shared Property _p対象年月日_食事摂取記録_リスト As List(Of cデータ_食事摂取)

        Public Shared Function f_Find食事摂取記録リスト(ByVal iFK_利用者 As String, ByVal i食事摂取_区分 As String) As List(Of cデータ_食事摂取)
            Return f_Find食事摂取記録リスト(iFK_利用者, Nothing, i食事摂取_区分)
        End Function
        ''' <summary>
        ''' Records not of a day-service type are skipped first. For i食事摂取_区分, "" keeps all records.
        ''' "食事のみ" keeps records whose 食事摂取_区分 has no "水分"; the other records then fall to the
        ''' substring test. Any other text keeps records whose 区分 contains it, ignoring case.
        ''' Example: filter "水分" keeps a record whose 区分 contains 水分.
        ''' </summary>
        Public Shared Function f_Find食事摂取記録リスト(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date, ByVal i食事摂取_区分 As String) As List(Of cデータ_食事摂取)
            Dim o_ As New List(Of cデータ_食事摂取)
            For Each d As cデータ_食事摂取 In _p対象年月日_食事摂取記録_リスト
                If Not Is通所系サービス種類(d.サービス種類) Then
                    Continue For
                End If
                If iFK_利用者 = d.FK_利用者 Then
                    If mAdo.isNullDate(i対象年月日) OrElse
                            i対象年月日 = fc.d日付関係.西暦YMD_Date(d.対象年月日) Then
                        If "" = i食事摂取_区分 OrElse
                            ("食事のみ" = i食事摂取_区分 AndAlso 0 = InStr(d.食事摂取_区分, "水分")) Then
                        ElseIf 0 < InStr(LCase(d.食事摂取_区分), LCase(i食事摂取_区分)) Then
                        Else
                            Continue For
                        End If

                        o_.Add(d)
                    End If
                End If
            Next
            Return o_
        End Function


        '排泄
        Private Shared Property _p対象年月日_排泄記録_リスト As List(Of cデータ_排泄管理)

        Private Shared Function f_find排泄記録リスト(ByVal iFK_利用者 As String) As List(Of cデータ_排泄管理)
            Return f_find排泄記録リスト(iFK_利用者, Nothing)
        End Function
        ''' <summary>
        ''' Uses the same filter as the meal lookup, but matches on the day of 記録日時 and has no kind
        ''' filter.
        ''' </summary>
        Private Shared Function f_find排泄記録リスト(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As List(Of cデータ_排泄管理)
            Dim o_ As New List(Of cデータ_排泄管理)
            For Each d As cデータ_排泄管理 In _p対象年月日_排泄記録_リスト
                If Not Is通所系サービス種類(d.サービス種類) Then
                    Continue For
                End If
                If iFK_利用者 = d.FK_利用者 Then
                    If mAdo.isNullDate(i対象年月日) OrElse
                            i対象年月日 = fc.d日付関係.西暦YMD_Date(d.記録日時) Then
                        o_.Add(d)
                    End If
                End If
            Next
            Return o_
        End Function


        '週間スケジュール
        Private Shared Property _p対象曜日_週間スケジュール_リスト As List(Of c週間DB_データ)

        ''' <summary>
        ''' Matches by user, by the month tag _対象年月 set while loading, and by the weekday string of
        ''' the day, so the weekly plan of the day's own month is used; the first match in list
        ''' order wins.
        ''' </summary>
        Private Shared Function f_find週間スケジュール(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As c週間DB_データ
            For Each c_m As c週間DB_データ In _p対象曜日_週間スケジュール_リスト
                If c_m.FK_利用者 = iFK_利用者 AndAlso
                    c_m._対象年月 = fc.d日付関係.西暦YM_Int(i対象年月日) AndAlso
                    c_m.対象_曜日 = fc.d日付関係.曜日_String(i対象年月日) Then
                    Return c_m
                End If
            Next
            Return Nothing
        End Function

        '月間予定スケジュール
        Private Shared Property _p対象年月日_予定スケジュール_リスト As List(Of c月間DB_データ)

        ''' <summary>
        ''' The list is ordered by サービス開始日時, so when there are several planned entries on the same
        ''' day, the earliest is returned.
        ''' </summary>
        Private Shared Function f_find予定スケジュール(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As c月間DB_データ
            For Each c_m As c月間DB_データ In _p対象年月日_予定スケジュール_リスト
                If c_m.FK_利用者 = iFK_利用者 AndAlso
                    fc.d日付関係.西暦YMD_Date(c_m.サービス開始日時) = i対象年月日 Then
                    Return c_m
                End If
            Next

            Return Nothing
        End Function

        '月間実績スケジュール
        Private Shared Property _p対象年月日_実績スケジュール_リスト As List(Of c月間DB_データ)

        ''' <summary>
        ''' As with the planned schedule, the earliest actual entry of the day is returned.
        ''' </summary>
        Private Shared Function f_find実績スケジュール(ByVal iFK_利用者 As String, ByVal i対象年月日 As Date) As c月間DB_データ
            For Each c_m As c月間DB_データ In _p対象年月日_実績スケジュール_リスト
                If c_m.FK_利用者 = iFK_利用者 AndAlso
                    fc.d日付関係.西暦YMD_Date(c_m.サービス開始日時) = i対象年月日 Then
                    Return c_m
                End If
            Next

            Return Nothing
        End Function

        ''' <summary>
        ''' Sets oIs未設定 only to True, for an empty type, and leaves it unchanged otherwise; the
        ''' result comes from c請求_基本.Is通所系OrNot.
        ''' </summary>
        Private Shared Function Is通所系サービス種類(ByVal iサービス種類 As String, Optional ByRef oIs未設定 As Boolean = False) As Boolean
            If iサービス種類 = "" Then
                oIs未設定 = True
            End If
            Return c請求_基本.Is通所系OrNot(iサービス種類)
        End Function


        ''' <summary>
        ''' Reads, for the days p開始年月日 to p終了年月日 (both included), the records and schedules the day rows are
        ''' made from: the おたより帳, 出欠席, vital, bath, training and meal/excretion records of those days, the
        ''' training plans whose period takes in a day, and the weekly, planned and actual schedules of the own
        ''' day services (f_MakeSQL_自社サービス種類と事業所). The lists are replaced, not added to.
        ''' </summary>
        Public Shared Sub s_Create記録データ_リスト(ByVal p開始年月日 As Date, ByVal p終了年月日 As Date)
            ' The range is widened to whole days, from 00:00:00 of the first to 23:59:59 of the
            ' last, so time-stamped columns such as 記録日時 are included.
            Dim dFrom As String = p開始年月日.Date.ToString("yyyy/MM/dd 00:00:00")
            Dim dTo As String = p終了年月日.Date.ToString("yyyy/MM/dd 23:59:59")
            ' 日付条件 builds the Between condition over that range for whichever column it is given.
            Dim 日付条件 As Func(Of String, String) = Function(col) SQL_検索_任意のキー_Between(col, dFrom, dTo)

            _pおたより帳データ_リスト = load記録(Of cデータ_おたより帳)(cデータ_おたより帳._TBL名, 日付条件("対象年月日"), "[対象年月日]")
            _p対象年月日_出欠席記録_リスト = load記録(Of cデータ_サービス開始終了記録)(cデータ_サービス開始終了記録._TBL名, 日付条件("対象年月日"), "[対象年月日]")
            _p対象年月日_バイタル記録_リスト = load記録(Of cデータ_バイタル)("T_日常業務_バイタル", 日付条件("記録日時"), "[記録日時]")
            _p対象年月日_入浴記録_リスト = load記録(Of cデータ_入浴記録)("T_日常業務_入浴記録", 日付条件("対象年月日"), "[対象年月日]")
            _p対象年月日_機能訓練計画書_リスト = load記録(Of cデータ_提供サービス計画_機能訓練計画01_基本)(cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME(),
                SQL_検索_任意のキー_両方の範囲内("開始日", "終了日", dFrom, dTo, True), "[開始日]")
            _p対象年月日_機能訓練記録_リスト = load記録(Of cデータ_機能訓練記録01_基本)(cデータ_機能訓練記録01_基本._TBL名, 日付条件("対象年月日"), "[対象年月日]")
            _p対象年月日_食事摂取記録_リスト = load記録(Of cデータ_食事摂取)("T_日常業務_食事摂取記録", 日付条件("対象年月日"), "[対象年月日]")
            _p対象年月日_排泄記録_リスト = load記録(Of cデータ_排泄管理)("T_日常業務_排泄記録", 日付条件("記録日時"), "[記録日時]")

            ' Services from 2019-10 on take the 201910 non-insurance master, as f_自費サービス名称 does.
            Dim サービス条件 As String = f_MakeSQL_自社サービス種類と事業所(p開始年月日 < fc.d日付関係.西暦YM_Int2Date月初(201910), True)

            ' The weekly plan of a month is kept under FK_プラン_メイン "<user>_<YYYYMM>_<n>"; each row is tagged with
            ' its month, as f_find週間スケジュール compares 対象年月 and weekday.
            _p対象曜日_週間スケジュール_リスト = New List(Of c週間DB_データ)
            ' Runs one query per calendar month touched by the range; a range from the 20th of one
            ' month to the 5th of the next runs two. [_] is a literal underscore in the LIKE
            ' pattern, so only keys containing _<ym>_ match.
            Dim m As Date = fc.d日付関係.月初(p開始年月日)
            Do While m <= p終了年月日
                Dim ym As Integer = fc.d日付関係.西暦YM_Int(m)
                For Each ado As cAdo In New SelectAll("T_予定管理_居宅週間", String.Format("[FK_プラン_メイン] Like '%[_]{0}[_]%' And {1}", ym, サービス条件), "[FK_利用者]", Nothing)
                    Dim w As New c週間DB_データ()
                    w.LoadData_Ado(ado)
                    w._対象年月 = ym
                    _p対象曜日_週間スケジュール_リスト.Add(w)
                Next
                m = m.AddMonths(1)
            Loop

            ' サービス条件 is wrapped in parentheses, so appending it with And keeps its Or terms
            ' together.
            _p対象年月日_予定スケジュール_リスト = load月間(en.プランまたは実績.プラン, "T_予定管理_居宅月間", 日付条件("サービス開始日時") & " And " & サービス条件)
            _p対象年月日_実績スケジュール_リスト = load月間(en.プランまたは実績.実績, "T_実績管理_居宅_月間", 日付条件("サービス開始日時") & " And " & サービス条件)
        End Sub

        ''' <summary>
        ''' Makes one T per row of the query and loads it through LoadData_Ado, keeping the row
        ''' order given by order.
        ''' </summary>
        Private Shared Function load記録(Of T As {cデータ_基本, New})(ByVal tableName As String, ByVal where As String, ByVal order As String) As List(Of T)
            Dim list As New List(Of T)
            For Each ado As cAdo In New SelectAll(tableName, where, order, Nothing)
                Dim d As New T()
                d.LoadData_Ado(ado)
                list.Add(d)
            Next
            Return list
        End Function

        ''' <summary>
        ''' Works like load記録, but is always ordered by サービス開始日時, which the day lookups rely on to
        ''' pick the earliest entry. It passes kind so each row is read as plan or actual.
        ''' </summary>
        Private Shared Function load月間(ByVal kind As en.プランまたは実績, ByVal tableName As String, ByVal where As String) As List(Of c月間DB_データ)
            Dim list As New List(Of c月間DB_データ)
            For Each ado As cAdo In New SelectAll(tableName, where, "[サービス開始日時]", Nothing)
                Dim d As New c月間DB_データ()
                d.LoadData_Ado(ado, kind)
                list.Add(d)
            Next
            Return list
        End Function

        ''' <summary>
        ''' Empties the lists so later finds see no data. The lists are created in
        ''' s_Create記録データ_リスト, so that method must have run at least once before this.
        ''' </summary>
        Public Shared Sub s_Clear記録データ_リスト()
            _pおたより帳データ_リスト.Clear()

            _p対象年月日_出欠席記録_リスト.Clear()
            _p対象年月日_バイタル記録_リスト.Clear()
            _p対象年月日_入浴記録_リスト.Clear()
            _p対象年月日_機能訓練計画書_リスト.Clear()
            _p対象年月日_機能訓練記録_リスト.Clear()
            _p対象年月日_食事摂取記録_リスト.Clear()
            _p対象年月日_排泄記録_リスト.Clear()

            _p対象曜日_週間スケジュール_リスト.Clear()
            _p対象年月日_予定スケジュール_リスト.Clear()
            _p対象年月日_実績スケジュール_リスト.Clear()

        End Sub

#End Region

#Region "MakeSQL"

        ''' <summary>
        ''' The condition (for the WHERE of the monthly schedule tables) on this office's own day services:
        ''' each day-service type the office is authorised for, with its own office (FK_サービス事業所), and
        ''' the non-insurance services (99) when is保険外 (a master entry is shown on this screen). Types
        ''' appear quoted ('15'), which the callers look for. No type gives a condition nothing meets.
        ''' </summary>
        Public Shared Function f_MakeSQL_自社サービス種類と事業所_保険外も対象とする(ByVal is保険外 As Boolean, Optional ByVal is通所リハも含む As Boolean = True) As String
            ' Example: with an own office X for type 15 only and is保険外 False, the result is
            ' ((SubString([対象_サービス種類], 1, 2) = '15' And [FK_サービス事業所] = 'X')). Single quotes inside
            ' an office key are doubled so it stays one SQL string.
            Dim types As New List(Of String) From {"15", "65", "72", "74", "78", "A5", "A6", "A7", "A8"}
            If is通所リハも含む Then types.AddRange(New String() {"16", "66"})
            Dim conds As New List(Of String)
            For Each t As String In types
                Dim fk As String = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(t)
                If "" = fk Then Continue For
                conds.Add(String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' And [FK_サービス事業所] = '{1}')", t, Replace(fk, "'", "''")))
            Next
            If is保険外 Then conds.Add("(SubString([対象_サービス種類], 1, 2) = '99')")
            If conds.Count = 0 Then Return "(1 = 0)"
            Return "(" & String.Join(" Or ", conds) & ")"
        End Function

        ''' <summary>
        ''' Adds non-insurance type 99 to the condition when at least one non-Nothing entry of the
        ''' chosen master (the older one when is旧保険外, else 201910) has 通所日付別で表示対象とする set; the search
        ''' stops at the first such entry.
        ''' </summary>
        Public Shared Function f_MakeSQL_自社サービス種類と事業所(ByVal is旧保険外 As Boolean, Optional is通所リハも含む As Boolean = True) As String
            Dim b保険外を通所日付別設定で表示しない As Boolean = False

            Dim hsb() As cデータ_登録_保険外サービスBase = Nothing
            If is旧保険外 Then
                hsb = mCashManager.mHokengaiService
            Else
                hsb = mCashManager.mHokengaiService_201910
            End If
            For Each hsbBase As cデータ_登録_保険外サービスBase In hsb
                If hsbBase IsNot Nothing Then
                    If hsbBase.通所日付別で表示対象とする Then
                        b保険外を通所日付別設定で表示しない = True
                        Exit For
                    End If
                End If
            Next

            Return f_MakeSQL_自社サービス種類と事業所_保険外も対象とする(b保険外を通所日付別設定で表示しない, is通所リハも含む)
        End Function
#End Region


    End Class
#End Region

End Class
