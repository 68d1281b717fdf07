' Builds the per-user, per-date cells and tooltips for a day-service list screen, along with a
' date-level status for the shared note-book comments. The nested data-set class turns each user's
' weekly, planned and actual schedules into display strings, together with their attendance,
' note-book, vital-sign and bath records. Wherever one schedule must be picked, the actual
' schedule wins over the planned one, and the planned one wins over the weekly one. The shared
' status function works out which service kinds are expected for the date and compares that count
' with the number of user-less comments registered. The CSV helpers write a field only when its
' column is shown, and the selection-change handler reloads the on-screen list.
Option Strict Off
Option Explicit On

Imports System.Linq
Imports FCLib
Imports System.Collections.Generic
Imports FirstCareV5.c日常業務_サービス提供_通所系準備
Imports System.Windows.Forms
Imports System.Runtime.InteropServices


Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' An empty column name writes the value unconditionally. Otherwise the value is written only
    ''' when is表示列_By初期値情報 reports the column as shown. The return value tells the caller whether a
    ''' field was actually added to the row.
    ''' </summary>
    Private Function WriteCsvField(ByRef writer As FCLib.CsvWriter, colName As String, value As String) As Boolean
        If String.IsNullOrEmpty(colName) Then
            writer.WriteField(value)
            Return True
        ElseIf is表示列_By初期値情報(colName) Then
            writer.WriteField(value)
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' One combined field is written when any of the four vital columns (temperature, blood
    ''' pressure, pulse or SpO2) is shown. It is skipped only when all four are hidden.
    ''' </summary>
    Private Function WriteCsvField_VitalKokyuTaiju(ByRef writer As FCLib.CsvWriter, value As String) As Boolean


        If is表示列_By初期値情報("バイタル記録_体温") _
            OrElse is表示列_By初期値情報("バイタル記録_血圧") _
            OrElse is表示列_By初期値情報("バイタル記録_脈拍") _
            OrElse is表示列_By初期値情報("バイタル記録_SpO2") Then
            writer.WriteField(value)
            Return True
        End If


        Return False
    End Function
    Private Sub クライアントForm_cmbサービス種類選択_SelectedIndexChanged(sender As Object, e As EventArgs)
        Reload画面上のリスト(False)
    End Sub

    ''' <summary>
    ''' Returns True with a status message when the date's comments need attention: "---" when no
    ''' service kind is expected, "未設定" when none are registered and "一部設定" when the count differs.
    ''' Returns False with an empty message when the count matches. For example, kinds {15, 78}
    ''' reduce to {15}, so one comment is expected; if two are registered, the result is "一部設定".
    ''' </summary>
    Public Shared Function get本日のお便り設定状態(list対象サービス As List(Of c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet), 対象年月日 As Date, ByRef msg As String) As Boolean

        ' When the DataSet class's shared lookup returns a record, the date is treated as set and
        ' no database count is made.
        If c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(String.Empty, Date.MinValue) Is Nothing = False Then
            msg = String.Empty  'サービス利用あり.コメントあり
            Return False
        Else

            '1利用者につき複数のコメントがあるかも…
            Dim list対象サービス_PK = (From d In list対象サービス Select d.f_Get記録用_サービス種類 Distinct).ToList

            ' Kinds 15 and 78 together count as a single kind, so 78 is dropped. Under the 72-only
            ' company setting, 15 is also rewritten to 72.
            If list対象サービス_PK.Contains("15") Then
                If list対象サービス_PK.Contains("78") Then
                    list対象サービス_PK.Remove("78")
                End If

                If mCashManager.is自社情報_通所介護系_72認知通所のみ Then

                    '15   地域密着型通所介護
                    '78   認知症対応型通所介護（共生）

                    '72   認知症対応型通所介護
                    '74   認知症対応型通所介護（予防）

                    list対象サービス_PK(list対象サービス_PK.IndexOf("15")) = "72"
                    ' Replacing 15 with 72 can duplicate a 72 already in the list, for example
                    ' {15, 72} becomes {72, 72}. Without Distinct the expected count would be one
                    ' too high.
                    list対象サービス_PK = list対象サービス_PK.Distinct.ToList

                End If
            End If

            ' The expected count is taken before 15 is added for a lone 78. A lone 78 therefore
            ' still expects one comment, while the query also matches comments stored under 15.
            Dim intList対象サービスCount As Integer = list対象サービス_PK.Count
            If intList対象サービスCount = 0 Then
                msg = "---"     'サービス利用なし.コメントなし
                Return True
            Else
                If intList対象サービスCount = 1 Then
                    If list対象サービス_PK.Contains("78") Then
                        list対象サービス_PK.Add("15")
                    End If
                End If
                ' Each kind is single-quoted, with embedded quotes doubled, and joined into the IN
                ' list; for example {"78", "15"} becomes IN ('78','15'). Only rows with a null
                ' user key for that date are counted.
                With FCLib.fc.AdoObj_Seq

                    '[表示サービス数]と同じ数のコメントがあればOK
                    '・あるべきサービス種別数が1
                    '　→0件なら未設定
                    '・あるべきサービス種別数が複数
                    '　→登録数と一致しなければ一部設定

                    Dim where As String =
                        String.Format("[対象年月日] = '{0}' And [FK_利用者] Is Null And [サービス種類] IN ({1})",
                                      fc.d日付関係.西暦YMD(対象年月日),
                                      Strings.Join((From s In list対象サービス_PK Select "'" & Replace(s, "'", "''") & "'").ToArray(), ",")
                        )

                    Dim list対象サービスの対象年月日のコメント登録数 As Integer
                    list対象サービスの対象年月日のコメント登録数 = .GetRs_SelectCount(cデータ_おたより帳._TBL名, where, "", False)

                    ' Zero gives "未設定"; a positive count that is lower or higher than expected
                    ' gives "一部設定"; an equal count means complete.
                    If list対象サービスの対象年月日のコメント登録数 = 0 Then
                        msg = "未設定"
                        Return True
                    ElseIf (list対象サービスの対象年月日のコメント登録数 > 0 AndAlso list対象サービスの対象年月日のコメント登録数 <> intList対象サービスCount) Then
                        msg = "一部設定"
                        Return True
                    ElseIf (list対象サービスの対象年月日のコメント登録数 = intList対象サービスCount) Then
                        msg = String.Empty  'サービス利用あり.コメントあり
                        Return False
                    End If

                    ' Any count not matched above, such as a negative one, is treated as complete.
                    msg = String.Empty  'サービス利用あり.コメントあり
                    Return False

                End With
            End If
        End If

    End Function

    Partial Public Class c通所系日付別設定DataSet

        ''' <summary>
        ''' These tooltip fields are filled as a side effect of the 出欠席, お便り and 入浴記録 getters. They
        ''' hold current text only after the matching property has been read.
        ''' </summary>
        Public ツールチップ_利用者名 As String
        Public ツールチップ_出欠席 As String
        Public ツールチップ_お便り As String
        Public ツールチップ_入浴記録 As String
        Private 加減算マーク_対象外 As String = "---"
        Private 加減算マーク_該当 As String = "○"
        Private 加減算マーク_非該当 As String = "×"
        Public 週間スケジュール As c週間DB_データ
        Public 予定スケジュール As c月間DB_データ
        Public 次回の予定_開始日時 As Date
        Public 次回の予定_終了日時 As Date
        Private 付帯サービス_リスト As List(Of cデータ_登録_保険外サービスBase)
        Public Is予防 As Boolean
        Public Is事業対象者 As Boolean
        Public 時間単位 As String
        Public 要介護度 As String

        ''' <summary>
        ''' Being Shared, this list is common to every row instance rather than held per user.
        ''' </summary>
        Public Shared _pおたより帳データ_リスト As New List(Of cデータ_おたより帳)
        ''' <summary>
        ''' A quick text summary. "([FK_利用者])" is literal text, not the key's value.
        ''' </summary>
        Public Function ToString() As String

            Dim a = ""
            Return a _
                & Me.利用者名 _
                & "([FK_利用者]) " _
                & "出：" & Me.出欠席 _
                & " お：" & Me.お便り _
                & ""
        End Function
        ''' <summary>
        ''' Kana name and name on separate lines, then the (予防) and (事業対象者) tags. "*" is appended
        ''' when the chosen service kind is 72 or 74; for example, a preventive user on kind 72 gets
        ''' "kana\rname\r(予防)*".
        ''' </summary>
        Public ReadOnly Property 利用者名() As String
            Get
                利用者名 = Me.利用者キャッシュ.simeiKana & vbCr _
                    & Me.利用者キャッシュ.simei & vbCr _
                    & IIf(Me.Is予防, "(予防)", "") _
                    & IIf(Me.Is事業対象者, "(事業対象者)", "")


                Dim i小規模に込な = 0
                If "72" = Me.f_Getサービス種類Str OrElse "74" = Me.f_Getサービス種類Str Then
                    利用者名 &= "*"
                End If

            End Get
        End Property

        ''' <summary>
        ''' Takes the out-of-insurance code from the highest-priority schedule. Dates from the first
        ''' day of the month built from 201910 onward use the _201910 lookup. A blank billing name
        ''' returns a single space rather than an empty string.
        ''' </summary>
        Public Function f_自費サービス名称() As String
            Dim wサービスコード$ = ""
            If Me.実績スケジュール IsNot Nothing Then
                wサービスコード = Me.実績スケジュール.対象_99_保険外コード
            ElseIf Me.予定スケジュール IsNot Nothing Then
                wサービスコード = Me.予定スケジュール.対象_99_保険外コード
            ElseIf Me.週間スケジュール IsNot Nothing Then
                wサービスコード = Me.週間スケジュール.対象_99_保険外コード
            End If


            Dim wサービス情報 As cデータ_登録_保険外サービスBase = Nothing
            If Me.対象年月日 >= fc.d日付関係.西暦YM_Int2Date月初(201910) Then
                wサービス情報 = mCashManager.Get保険外サービス情報_201910(wサービスコード)
            Else
                wサービス情報 = mCashManager.Get保険外サービス情報(wサービスコード)
            End If

            Return IIf("" = wサービス情報.課金名称, " ", wサービス情報.課金名称)
        End Function
        ''' <summary>
        ''' "○" or "×" marks whether a weekly schedule exists. The self-pay name is appended when
        ''' any of the three schedules is kind 99, even if the weekly one is absent.
        ''' </summary>
        Public ReadOnly Property 週間() As String
            Get
                週間 = "×"
                If Me.週間スケジュール IsNot Nothing Then
                    週間 = "○"
                End If

                If (Me.週間スケジュール IsNot Nothing AndAlso 99 = Me.週間スケジュール.Intサービス種類) _
                    OrElse (Me.予定スケジュール IsNot Nothing AndAlso 99 = Me.予定スケジュール.Intサービス種類) _
                    OrElse (Me.実績スケジュール IsNot Nothing AndAlso 99 = Me.実績スケジュール.Intサービス種類) Then
                    週間 &= vbCr & f_自費サービス名称()
                End If
            End Get
        End Property
        ''' <summary>
        ''' Same rule as 週間, keyed on the planned schedule.
        ''' </summary>
        Public ReadOnly Property 予定() As String
            Get
                予定 = "×"
                If Me.予定スケジュール IsNot Nothing Then
                    予定 = "○"
                End If

                If (Me.予定スケジュール IsNot Nothing AndAlso 99 = Me.予定スケジュール.Intサービス種類) _
                    OrElse (Me.週間スケジュール IsNot Nothing AndAlso 99 = Me.週間スケジュール.Intサービス種類) _
                    OrElse (Me.実績スケジュール IsNot Nothing AndAlso 99 = Me.実績スケジュール.Intサービス種類) Then
                    予定 &= vbCr & f_自費サービス名称()
                End If
            End Get
        End Property
        ''' <summary>
        ''' Same rule as 週間, keyed on the actual schedule.
        ''' </summary>
        Public ReadOnly Property 実績() As String
            Get
                実績 = "×"
                If Me.実績スケジュール IsNot Nothing Then
                    実績 = "○"
                End If

                If (Me.実績スケジュール IsNot Nothing AndAlso 99 = Me.実績スケジュール.Intサービス種類) _
                    OrElse (Me.予定スケジュール IsNot Nothing AndAlso 99 = Me.予定スケジュール.Intサービス種類) _
                    OrElse (Me.週間スケジュール IsNot Nothing AndAlso 99 = Me.週間スケジュール.Intサービス種類) Then
                    実績 &= vbCr & f_自費サービス名称()
                End If
            End Get
        End Property
        ''' <summary>
        ''' First two characters of the service kind from the highest-priority schedule; empty when
        ''' there is no schedule at all.
        ''' </summary>
        Public Function f_Getサービス種類Str() As String
            f_Getサービス種類Str = ""
            If Me.実績スケジュール IsNot Nothing Then
                f_Getサービス種類Str = Mid(Me.実績スケジュール.対象_サービス種類, 1, 2)
            ElseIf Me.予定スケジュール IsNot Nothing Then
                f_Getサービス種類Str = Mid(Me.予定スケジュール.対象_サービス種類, 1, 2)
            ElseIf Me.週間スケジュール IsNot Nothing Then
                f_Getサービス種類Str = Mid(Me.週間スケジュール.対象_サービス種類, 1, 2)
            End If
        End Function

        ''' <summary>
        ''' Uses the same schedule priority. The weekly schedule is converted without the target
        ''' date, unlike the other two.
        ''' </summary>
        Public Function f_Get記録用_サービス種類() As String
            f_Get記録用_サービス種類 = ""
            If Me.実績スケジュール IsNot Nothing Then
                f_Get記録用_サービス種類 = f_Get記録用_対象サービス種類(Me.実績スケジュール, Me.対象年月日)
            ElseIf Me.予定スケジュール IsNot Nothing Then
                f_Get記録用_サービス種類 = f_Get記録用_対象サービス種類(Me.予定スケジュール, Me.対象年月日)
            ElseIf Me.週間スケジュール IsNot Nothing Then
                f_Get記録用_サービス種類 = f_Get記録用_対象サービス種類(Me.週間スケジュール)
            End If
        End Function
        ''' <summary>
        ''' Starts from a new empty list, so a row with no schedule yields an empty list rather than
        ''' Nothing.
        ''' </summary>
        Public Function f_Getバイタル記録用_サービス種類() As List(Of String)
            f_Getバイタル記録用_サービス種類 = New List(Of String)
            If Me.実績スケジュール IsNot Nothing Then
                f_Getバイタル記録用_サービス種類 = f_Getバイタル記録用_対象サービス種類(Me.実績スケジュール, Me.対象年月日)
            ElseIf Me.予定スケジュール IsNot Nothing Then
                f_Getバイタル記録用_サービス種類 = f_Getバイタル記録用_対象サービス種類(Me.予定スケジュール, Me.対象年月日)
            ElseIf Me.週間スケジュール IsNot Nothing Then
                f_Getバイタル記録用_サービス種類 = f_Getバイタル記録用_対象サービス種類(Me.週間スケジュール)
            End If
        End Function

        ''' <summary>
        ''' Reads every attendance record for the user and date. The first record is used, unless it
        ''' is 〆 and a second record exists, in which case the second is used. Returns 未定義 when
        ''' there are no records.
        ''' </summary>
        Public Function f_Get記録区分(
            Optional ByRef oメモ As String = Nothing _
            , Optional ByRef o時間変更_開始時間 As String = Nothing _
            , Optional ByRef o時間変更_終了時間 As String = Nothing _
            ) As en.サービス開始終了記録

            Dim ret As en.サービス開始終了記録 = en.サービス開始終了記録.未定義
            Dim list = f_Find出欠席記録リスト(利用者キャッシュ.PK_Key, 対象年月日, Nothing)
            If 0 < list.Count Then
                Dim r = list(0)
                If r._p記録区分 = en.サービス開始終了記録.〆 AndAlso 1 < list.Count Then
                    r = list(1)
                End If
                ret = r._p記録区分
                ' An output is written only when the caller passes a non-Nothing string, which is
                ' why 出欠席 passes "" to receive the changed times.
                If oメモ Is Nothing = False Then
                    oメモ = r.メモ
                End If

                ' Changed start and end times are reported only for an 終了 record.
                If r._p記録区分 = en.サービス開始終了記録.終了 Then
                    If o時間変更_開始時間 Is Nothing = False Then
                        o時間変更_開始時間 = r.時間変更_開始時間
                    End If
                    If o時間変更_終了時間 Is Nothing = False Then
                        o時間変更_終了時間 = r.時間変更_終了時間
                    End If
                End If

            End If
            Return ret
        End Function
        ''' <summary>
        ''' Looks only at 〆 records and returns the enum name, or "---" when there is none.
        ''' </summary>
        Public ReadOnly Property 〆() As String
            Get
                Dim list = f_Find出欠席記録リスト(利用者キャッシュ.PK_Key, 対象年月日, New en.サービス開始終了記録() {en.サービス開始終了記録.〆})
                If 0 < list.Count Then
                    If list(0)._p記録区分 = en.サービス開始終了記録.〆 Then
                        Return en.サービス開始終了記録.〆.ToString
                    End If
                End If
                Return "---"
            End Get
        End Property

        '######################################################################
        Public ReadOnly Property 出欠席() As String
            Get
                ツールチップ_出欠席 = ""
                ' The tooltip lists the records from the last one to the first, one line each:
                ' era-style date and time, record kind and memo.
                Dim r As en.サービス開始終了記録
                Dim list As List(Of cデータ_サービス開始終了記録) = Me.f_Find出欠席記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日, Nothing)
                For i As Integer = list.Count - 1 To 0 Step -1
                    If "" <> ツールチップ_出欠席 Then
                        ツールチップ_出欠席 &= vbCrLf
                    End If
                    ツールチップ_出欠席 &= fc.d日付関係.和暦YMDHM(list(i).記録日時) _
                        & " " & list(i)._p記録区分.ToString _
                        & " " & list(i).メモ
                Next

                ' These must start as "" rather than Nothing, or f_Get記録区分 will not fill them.
                Dim 変更_開始 = "", 変更_終了 = ""
                r = Me.f_Get記録区分(, 変更_開始, 変更_終了)
                出欠席 = "---"

                ' 未定義 keeps "---", 開始 shows 提供中 and 終了 shows 帰所, with "(変)" added when a changed
                ' start time exists. Any other kind shows its enum name converted to narrow
                ' characters.
                If r = en.サービス開始終了記録.未定義 Then

                ElseIf r = en.サービス開始終了記録.開始 Then
                    出欠席 = "提供中"
                ElseIf r = en.サービス開始終了記録.終了 Then
                    出欠席 = "帰所"
                    If "" <> 変更_開始 Then
                        出欠席 &= vbCr & "(変)"
                    End If


                Else
                    出欠席 = StrConv(r.ToString, VbStrConv.Narrow)

                End If
            End Get
        End Property
        ''' <summary>
        ''' Shows "○" when a note-book record exists for the user and date, and puts its decoded
        ''' content into the tooltip.
        ''' </summary>
        Public ReadOnly Property お便り() As String
            Get
                Me.ツールチップ_お便り = ""

                Dim r As cデータ_おたより帳 = Me.f_Findおたより帳データ(Me.利用者キャッシュ.PK_Key, 対象年月日)
                If r IsNot Nothing Then
                    Me.ツールチップ_お便り = fc.s文字関係.DecodeChar(r.内容, True)


                    お便り = "○"
                Else
                    お便り = "---"
                End If
            End Get
        End Property

        '######################################################################
        Public ReadOnly Property 開始終了時間() As String
            Get
                開始終了時間 = ""
                ' Gives "start-end" from the highest-priority schedule, for example "09:30-16:00";
                ' empty when there is no schedule.
                Dim format$ = "{0}-{1}"


                If Me.実績スケジュール IsNot Nothing Then
                    開始終了時間 = String.Format(format, fc.d日付関係.時間HM(Me.実績スケジュール.サービス開始日時, False), fc.d日付関係.時間HM(Me.実績スケジュール.サービス終了日時, False))
                ElseIf Me.予定スケジュール IsNot Nothing Then
                    開始終了時間 = String.Format(format, fc.d日付関係.時間HM(Me.予定スケジュール.サービス開始日時, False), fc.d日付関係.時間HM(Me.予定スケジュール.サービス終了日時, False))
                ElseIf Me.週間スケジュール IsNot Nothing Then
                    開始終了時間 = String.Format(format, fc.d日付関係.時間HM(Me.週間スケジュール.サービス開始日時, False), fc.d日付関係.時間HM(Me.週間スケジュール.サービス終了日時, False))
                End If

                ' For a 中止 record, the range is replaced by the first 開始 record's start with an
                ' empty end, for example "10:00-". It is blank when that start is a null date.
                ' This lookup passes no date.
                If Me.f_Get記録区分 = en.サービス開始終了記録.中止 Then
                    '24年9月15日.追加
                    Dim list = Me.f_Find出欠席記録リスト(Me.利用者キャッシュ.PK_Key, New en.サービス開始終了記録() {en.サービス開始終了記録.開始})
                    If list.Count > 0 Then
                        If mAdo.isNullDate(list(0).サービス開始日時) Then
                            開始終了時間 = String.Empty
                        Else
                            開始終了時間 = String.Format(format, fc.d日付関係.時間HM(list(0).サービス開始日時, False), String.Empty)
                        End If
                    End If

                End If
                ' When a debugger is attached, the record service kind is prepended on its own
                ' line.
                If Debugger.IsAttached Then
                    開始終了時間 = Me.f_Get記録用_サービス種類 & vbCrLf & 開始終了時間
                End If

            End Get
        End Property

        '######################################################################
        Public Function f_バイタル記録_体重_Forお便りノート() As String
            ' Scans records from the last one backward and skips blank or zero weights, using Val.
            ' The first other value is returned with one decimal, for example "52" becomes "52.0";
            ' if none qualifies, the result is "".
            Dim list As List(Of cデータ_バイタル) _
            = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

            Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
            For Each s As cデータ_バイタル In r
                If "" = s.体重 OrElse 0 = Val(s.体重) Then
                Else

                    Return String.Format("{0:#0.0}", Val(s.体重))
                End If
            Next

            Return ""
        End Function
        ''' <summary>
        ''' Latest non-blank temperature. Numeric text is shown with one decimal, for example
        ''' "36.5".
        ''' </summary>
        Public ReadOnly Property バイタル記録_体温() As String
            Get
                Dim list As List(Of cデータ_バイタル) _
                    = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

                Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
                For Each s As cデータ_バイタル In r
                    If "" <> s.体温 Then
                        ' A number is shown with one decimal; other text is shown as entered.
                        If IsNumeric(s.体温) Then Return String.Format("{0:#0.0}", CDbl(s.体温))
                        Return s.体温
                    End If
                Next

                Return ""
            End Get
        End Property
        ''' <summary>
        ''' Latest record with either reading. High and low are joined by a line break, and either
        ''' one may be blank.
        ''' </summary>
        Public ReadOnly Property バイタル記録_血圧() As String
            Get
                Dim list As List(Of cデータ_バイタル) _
                = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

                Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
                For Each s As cデータ_バイタル In r
                    If "" <> s.血圧_高 OrElse "" <> s.血圧_低 Then
                        Return s.血圧_高 & vbCr & s.血圧_低
                    End If
                Next

                Return ""
            End Get
        End Property
        ''' <summary>
        ''' Latest non-blank pulse, returned as entered.
        ''' </summary>
        Public ReadOnly Property バイタル記録_脈拍() As String
            Get
                Dim list As List(Of cデータ_バイタル) _
                    = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

                Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
                For Each s As cデータ_バイタル In r
                    If "" <> s.脈拍 Then
                        Return s.脈拍
                    End If
                Next

                Return ""
            End Get
        End Property
        Public ReadOnly Property バイタル記録_SpO2() As String
            Get
                ' The grid form always includes the "%" unit.
                Return バイタル記録_SpO2_単位指定版(True)
            End Get
        End Property
        ''' <summary>
        ''' Latest non-blank SpO2, with "%" appended when is単位 is True.
        ''' </summary>
        Public Function バイタル記録_SpO2_単位指定版(is単位 As Boolean) As String
            Dim list As List(Of cデータ_バイタル) _
                = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

            Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
            For Each s As cデータ_バイタル In r
                If "" <> s.酸素 Then
                    Return If(is単位, s.酸素 & "%", s.酸素)
                End If
            Next

            Return ""
        End Function
        ''' <summary>
        ''' Latest non-blank respiration, with "回" appended when is単位 is True.
        ''' </summary>
        Public Function バイタル記録_呼吸(is単位 As Boolean) As String
            Dim list As List(Of cデータ_バイタル) _
                = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

            Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
            For Each s As cデータ_バイタル In r
                If "" <> s.呼吸 Then
                    Return If(is単位, s.呼吸 & "回", s.呼吸)
                End If
            Next

            Return ""
        End Function
        ''' <summary>
        ''' Uses the same skip rule as the note-book weight, with an optional unit; for example "60"
        ''' becomes "60.0kg".
        ''' </summary>
        Public Function バイタル記録_体重(is単位 As Boolean) As String
            Dim list As List(Of cデータ_バイタル) _
                = Me.f_Findバイタル記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, Nothing, True)

            Dim r = New cFor(Of cデータ_バイタル)(list, cFor(Of cデータ_バイタル).en処理順.最後から)
            For Each s As cデータ_バイタル In r
                If "" <> s.体重 AndAlso 0 <> Val(s.体重) Then
                    Dim wTaju As String = String.Format("{0:#0.0}", Val(s.体重))
                    Return If(is単位, wTaju & "kg", wTaju)
                End If
            Next

            Return ""
        End Function



        ''' <summary>
        ''' The default of two line breaks gives the same three-line shape as a filled cell.
        ''' </summary>
        Public ReadOnly Property 入浴記録() As String
            Get
                Me.ツールチップ_入浴記録 = ""
                Me.ツールチップ_入浴記録 = Me.f_Get入浴記録_印刷用_入浴方法(32768, False)

                入浴記録 = vbCr & vbCr

                Dim list = Me.f_Find入浴記録リスト(Me.利用者キャッシュ.PK_Key)
                If 0 < list.Count Then
                    ' Only the last bath record is shown: the method cut to 8 half-width
                    ' characters, 未実施 when the performed field is blank, and the time band,
                    ' falling back to the bath time.
                    Dim r = list(list.Count - 1)

                    入浴記録 = fc.s文字関係.Mid_半角文字数指定(r.入浴方法, 8, False) & vbCr _
                             & IIf("" = r.入浴実施, "未実施", r.入浴実施) & vbCr _
                             & IIf("" <> r.時間帯, r.時間帯, fc.d日付関係.時間HM(r.入浴時刻, False)) _
                             & ""
                End If

            End Get
        End Property

    End Class


End Class
